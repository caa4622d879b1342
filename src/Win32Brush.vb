Public Module Win32Brush
    Private Declare Function CreateSolidBrush Lib "gdi32.dll" (ByVal color As Integer) As IntPtr
    Private Declare Function GetStockObject Lib "gdi32.dll" (ByVal index As Integer) As IntPtr

    Public Function CreateColorBrush(ByVal color As RGB) As IntPtr
        Return CreateSolidBrush(color.r Or (CInt(color.g) << 8) Or (CInt(color.b) << 16))
    End Function

    Public Function CreateColorBrush(ByVal color As Long) As IntPtr
        Return CreateSolidBrush(CInt(color))
    End Function

    Public Function CreateNullBrush() As IntPtr
        Return GetStockObject(5)
    End Function
End Module
