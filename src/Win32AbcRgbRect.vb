''' <summary>
''' Plain value structures for Win32 interop: ABC holds three integer widths, RGB stores red, green
''' and blue bytes followed by a reserved byte that the constructor leaves at zero, and W32RECT
''' keeps the left, top, right and bottom edges in that field order.
''' </summary>
Public Structure ABC
    Public abcA As Integer
    Public abcB As Integer
    Public abcC As Integer
    Public Sub New(ByVal a As Integer, ByVal b As Long, ByVal c As Integer)
        Me.abcA = a
        Me.abcB = b
        Me.abcC = c
    End Sub
End Structure
Public Structure RGB
    Public r As Byte
    Public g As Byte
    Public b As Byte
    Public reserved As Byte
    Public Sub New(ByVal r As Byte, ByVal g As Byte, ByVal b As Byte)
        Me.r = r
        Me.g = g
        Me.b = b
    End Sub
End Structure
Public Structure W32RECT
    Public left As Integer
    Public top As Integer
    Public right As Integer
    Public bottom As Integer

    Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer)
        Me.left = left
        Me.top = top
        Me.right = right
        Me.bottom = bottom
    End Sub
End Structure
