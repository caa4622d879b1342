' STAND-IN for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (not the real
' library), written from the way the forms in src/ use them. Only those members exist.
Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' Elements by index. SetIndex adds a designer-made control; Load makes a new element like the
''' lowest one (same parent, size, location, colours, font, text; hidden, unchecked, no picture);
''' Unload removes an element from its parent and the array and disposes it. The event handlers
''' of each element are hooked by the derived class, which raises its events with the element as
''' sender.
''' </summary>
Public MustInherit Class ControlArray(Of T As {Control, New})
    Inherits Component
    Implements ISupportInitialize

    Private ReadOnly elements As New SortedDictionary(Of Short, T)

    Protected Sub New(ByVal container As IContainer)
        If container IsNot Nothing Then container.Add(Me)
    End Sub

    ''' <summary>Throws KeyNotFoundException for an index that is not loaded.</summary>
    Default Public ReadOnly Property Item(ByVal index As Short) As T
        Get
            Return elements(index)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return elements.Count
        End Get
    End Property

    Public Sub SetIndex(ByVal element As T, ByVal index As Short)
        elements(index) = element
        Hook(element)
    End Sub

    Public Function GetIndex(ByVal element As T) As Short
        For Each pair As KeyValuePair(Of Short, T) In elements
            If pair.Value Is element Then Return pair.Key
        Next
        Throw New ArgumentException("The control is not an element of this array.")
    End Function

    ''' <summary>Throws InvalidOperationException when the index is already loaded.</summary>
    Public Sub Load(ByVal index As Short)
        If elements.ContainsKey(index) Then
            Throw New InvalidOperationException("Element " & index & " is already loaded.")
        End If
        If elements.Count = 0 Then
            Throw New InvalidOperationException("The array has no element to copy.")
        End If
        Dim model As T = Nothing
        For Each lowest As T In elements.Values
            model = lowest
            Exit For
        Next
        Dim element As New T()
        element.Size = model.Size
        element.Location = model.Location
        element.Anchor = model.Anchor
        element.BackColor = model.BackColor
        element.ForeColor = model.ForeColor
        element.Font = model.Font
        element.Cursor = model.Cursor
        element.RightToLeft = model.RightToLeft
        element.Enabled = model.Enabled
        element.TabStop = model.TabStop
        element.Text = model.Text
        CopyProperties(model, element)
        element.Visible = False
        elements(index) = element
        Hook(element)
        If model.Parent IsNot Nothing Then
            model.Parent.Controls.Add(element)
            element.BringToFront()
        End If
    End Sub

    ''' <summary>Throws KeyNotFoundException for an index that is not loaded.</summary>
    Public Sub Unload(ByVal index As Short)
        Dim element As T = elements(index)
        Unhook(element)
        elements.Remove(index)
        If element.Parent IsNot Nothing Then element.Parent.Controls.Remove(element)
        element.Dispose()
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ''' <summary>Copies what is particular to the kind of control.</summary>
    Protected MustOverride Sub CopyProperties(ByVal model As T, ByVal element As T)
    Protected MustOverride Sub Hook(ByVal element As T)
    Protected MustOverride Sub Unhook(ByVal element As T)

End Class

Public Class CheckBoxArray
    Inherits ControlArray(Of CheckBox)

    Public Event CheckStateChanged As EventHandler

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub

    Protected Overrides Sub CopyProperties(ByVal model As CheckBox, ByVal element As CheckBox)
        element.Appearance = model.Appearance
        element.CheckAlign = model.CheckAlign
        element.TextAlign = model.TextAlign
        element.FlatStyle = model.FlatStyle
        element.UseVisualStyleBackColor = model.UseVisualStyleBackColor
    End Sub

    Protected Overrides Sub Hook(ByVal element As CheckBox)
        AddHandler element.CheckStateChanged, AddressOf OnCheckStateChanged
    End Sub

    Protected Overrides Sub Unhook(ByVal element As CheckBox)
        RemoveHandler element.CheckStateChanged, AddressOf OnCheckStateChanged
    End Sub

    Private Sub OnCheckStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent CheckStateChanged(sender, e)
    End Sub

End Class

Public Class RadioButtonArray
    Inherits ControlArray(Of RadioButton)

    Public Event CheckedChanged As EventHandler

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub

    Protected Overrides Sub CopyProperties(ByVal model As RadioButton, ByVal element As RadioButton)
        element.Appearance = model.Appearance
        element.CheckAlign = model.CheckAlign
        element.TextAlign = model.TextAlign
        element.FlatStyle = model.FlatStyle
        element.UseVisualStyleBackColor = model.UseVisualStyleBackColor
    End Sub

    Protected Overrides Sub Hook(ByVal element As RadioButton)
        AddHandler element.CheckedChanged, AddressOf OnCheckedChanged
    End Sub

    Protected Overrides Sub Unhook(ByVal element As RadioButton)
        RemoveHandler element.CheckedChanged, AddressOf OnCheckedChanged
    End Sub

    Private Sub OnCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent CheckedChanged(sender, e)
    End Sub

End Class

Public Class PictureBoxArray
    Inherits ControlArray(Of PictureBox)

    Public Event MouseDown As MouseEventHandler

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub

    Protected Overrides Sub CopyProperties(ByVal model As PictureBox, ByVal element As PictureBox)
        element.BorderStyle = model.BorderStyle
        element.SizeMode = model.SizeMode
    End Sub

    Protected Overrides Sub Hook(ByVal element As PictureBox)
        AddHandler element.MouseDown, AddressOf OnMouseDown
    End Sub

    Protected Overrides Sub Unhook(ByVal element As PictureBox)
        RemoveHandler element.MouseDown, AddressOf OnMouseDown
    End Sub

    Private Sub OnMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        RaiseEvent MouseDown(sender, e)
    End Sub

End Class
