''' <summary>
''' Pen creation of gdi32, used by AttachedPen.
''' </summary>
Public Module Win32Pens

    ''' <summary>
    ''' penStyle: 0 solid, 1 dash, 2 dot, 3 dash-dot, 4 dash-dot-dot, 5 null, 6 inside frame.
    ''' The RGB structure (r, g, b, reserved) has the layout of a COLORREF and goes as one.
    ''' The pen is freed with Win32Device.DeleteObject.
    ''' </summary>
    Public Declare Function CreatePen Lib "gdi32.dll" _
        (ByVal penStyle As Integer, ByVal width As Integer, ByVal color As RGB) As IntPtr

End Module
