Public Module Win32Pens
    Public Declare Function CreatePen Lib "gdi32.dll" (ByVal style As Integer, ByVal width As Integer, ByVal color As RGB) As IntPtr
End Module
