''' <summary>
''' Device-context calls of gdi32 used by AttachedGDI, AttachedPen, AttachedBrush and
''' PictureBoxHelper. Under Mono, gdi32.dll is mapped by App.config to the stand-in built from
''' stubs/gdi32.
''' </summary>
Public Module Win32Device

    ''' <summary>
    ''' Selects a pen or brush into the DC and returns the object of the same kind it replaces.
    ''' </summary>
    Public Declare Function SelectObject Lib "gdi32.dll" _
        (ByVal dcHandle As IntPtr, ByVal objectHandle As IntPtr) As IntPtr

    ''' <summary>
    ''' Frees a pen or brush; it must not be selected into a DC any more.
    ''' </summary>
    Public Declare Function DeleteObject Lib "gdi32.dll" _
        (ByVal objectHandle As IntPtr) As Boolean

    Public Declare Function GetCurrentPositionEx Lib "gdi32.dll" _
        (ByVal dcHandle As IntPtr, <Runtime.InteropServices.Out()> ByRef point As W32POINT) As Boolean

End Module
