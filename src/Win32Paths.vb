''' <summary>
''' Declares GDI path calls for a device context. BeginPath opens a path, drawing calls made after
''' it are recorded into the path, and EndPath closes it. A consuming call (fill, stroke, widen,
''' flatten or convert to region) then uses the path, or AbortPath discards it.
''' </summary>
Public Module Win32Paths
    Public Declare Function BeginPath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Boolean

    Public Declare Function EndPath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Boolean

    Public Declare Function AbortPath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Boolean

    Public Declare Function CloseFigure Lib "gdi32.dll" _
       (ByVal dcHandle As IntPtr) As Boolean

    ''' <summary>
    ''' Widens using the pen selected at the time of the call.
    ''' </summary>
    Public Declare Function WidenPath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Boolean

    Public Declare Function FillPath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Boolean

    Public Declare Function StrokePath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Boolean

    Public Declare Function StrokeAndFillPath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Boolean

    Public Declare Function FlattenPath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Boolean

    ''' <summary>
    ''' The miter limit is returned through an Out parameter.
    ''' </summary>
    Public Declare Function GetMiterLimit Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, <Runtime.InteropServices.Out()> ByRef miterLimit As Single) As Boolean

    Public Declare Function SetMiterLimit Lib "gdi32.dll" _
       (ByVal dcHandle As IntPtr, ByVal newMiterLimit As Single, <Runtime.InteropServices.Out()> ByRef oldMiterLimit As Single) As Boolean

    ''' <summary>
    ''' Passing numPoints as zero returns the number of points needed. With arrays of that size, the
    ''' In and Out attributes copy the filled values back.
    ''' </summary>
    Public Declare Function GetPath Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, <Runtime.InteropServices.[In]()> <Runtime.InteropServices.Out()> ByVal points() As W32POINT, <Runtime.InteropServices.[In]()> <Runtime.InteropServices.Out()> ByVal flags() As Byte, ByVal numPoints As Integer) As Integer

    ''' <summary>
    ''' Returns a new region handle and discards the path; the caller owns the handle.
    ''' </summary>
    Public Declare Function PathToRegion Lib "gdi32.dll" _
     (ByVal dcHandle As IntPtr) As IntPtr

End Module
