''' <summary>
''' Coordinates are logical, and the right and bottom edges are excluded. Returns the resulting
''' region type, or 0 on error.
''' </summary>
Public Module Win32Clipping

    'Defines a new clipping region by intersecting the current clipping region with the specified rectangle.
    Public Declare Function IntersectClipRect Lib "gdi32.dll" _
        (ByVal hdc As IntPtr, ByVal ulx As Integer, ByVal uly As Integer, _
           ByVal lrx As Integer, ByVal lry As Integer) As Integer

End Module
