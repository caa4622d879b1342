' Creates a pen through Win32Pens.CreatePen from a style, a width and a color, passes it to
' Win32Device.SelectObject and keeps the returned original; the inherited Dispose restores that
' and deletes the pen. The OLE and Color constructors only reduce the color to an RGB before
' Initialize.
Imports System.Drawing.Color

Public Class AttachedPen
    Inherits AttachedGDI

    Public Sub New(ByVal handle As IntPtr, ByVal penStyle As Integer, ByVal logicalWidth As Integer, ByVal iColor As Long)
        ' OLE colors keep red in the low byte, so &HFF gives r 255, g 0, b 0.
        Dim c As Color = System.Drawing.ColorTranslator.FromOle(iColor)
        Dim tColor As RGB
        tColor.r = c.R
        tColor.g = c.G
        tColor.b = c.B
        Me.Initialize(handle, penStyle, logicalWidth, tColor)
    End Sub

    Public Sub New(ByVal handle As IntPtr, ByVal penStyle As Integer, ByVal logicalWidth As Integer, ByVal color As Color)
        Dim tColor As RGB
        tColor.r = color.R
        tColor.g = color.G
        tColor.b = color.B
        Me.Initialize(handle, penStyle, logicalWidth, tColor)
    End Sub

    Public Sub New(ByVal handle As IntPtr, ByVal penStyle As Integer, ByVal logicalWidth As Integer, ByVal color As RGB)
        Me.Initialize(handle, penStyle, logicalWidth, color)
    End Sub

    Private Sub Initialize(ByVal handle As IntPtr, ByVal penStyle As Integer, ByVal logicalWidth As Integer, ByVal color As RGB)
        mHandle = handle
        Dim tColor As RGB
        tColor.r = color.r
        tColor.g = color.g
        tColor.b = color.b
        mNewObj = Win32Pens.CreatePen(penStyle, logicalWidth, tColor)
        mOrgObj = Win32Device.SelectObject(handle, mNewObj)
    End Sub

End Class
