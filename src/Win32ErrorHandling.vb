''' <summary>
''' Exposes the last native error code saved by the marshaller.
''' </summary>
Public Module Win32ErrorHandling
    ''' <summary>
    ''' CUInt throws OverflowException if the saved code is negative.
    ''' </summary>
    Public Function GetLastError() As UInt32
        Return CUInt(Runtime.InteropServices.Marshal.GetLastWin32Error())
    End Function
End Module
