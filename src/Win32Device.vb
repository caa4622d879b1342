Public Module Win32Device
    Public Declare Function SelectObject Lib "gdi32.dll" (ByVal dcHandle As IntPtr, ByVal obj As IntPtr) As IntPtr
    Public Declare Function DeleteObject Lib "gdi32.dll" (ByVal obj As IntPtr) As Boolean
    Public Declare Function GetCurrentPositionEx Lib "gdi32.dll" (ByVal dcHandle As IntPtr, ByRef point As W32POINT) As Boolean
End Module
