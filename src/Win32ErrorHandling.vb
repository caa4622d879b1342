Public Module Win32ErrorHandling
    ''' <summary>
    ''' Marshal.GetLastWin32Error holds the code saved right after each Declare call.
    ''' </summary>
    Declare Function GetLastError Lib "kernel32.dll" () As UInt32
End Module
