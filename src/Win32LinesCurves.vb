'http://msdn.microsoft.com/en-us/library/windows/desktop/dd317354(v=vs.85).aspx
Public Module Win32LinesCurves
    ''' <summary>
    ''' PT_ values fill PolyDraw's flags array, one flag per point; PT_CLOSEFIGURE is combined with
    ''' PT_LINETO or PT_BEZIERTO.
    ''' </summary>
    Public Const PT_BEZIERTO = 4
    Public Const PT_CLOSEFIGURE = 1
    Public Const PT_LINETO = 2
    Public Const PT_MOVETO = 6

    Public Declare Function LineTo Lib "gdi32.dll" _
       (ByVal dcHandle As IntPtr, ByVal xEnd As Integer, _
        ByVal yEnd As Integer) As Boolean

    ''' <summary>
    ''' The previous current position is returned through point.
    ''' </summary>
    Public Declare Function MoveToEx Lib "gdi32.dll" _
        (ByVal dcHandle As IntPtr, ByVal x As Integer, ByVal y As Integer, <Runtime.InteropServices.Out()> ByRef point As W32POINT) As Boolean

    Public Declare Function Polyline Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, ByVal points() As W32POINT, ByVal numPoints As Integer) As Boolean

    ''' <summary>
    ''' The flags array must hold one entry for each point.
    ''' </summary>
    Public Declare Function PolyDraw Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, ByVal points() As W32POINT, ByVal flags() As Byte, ByVal numPoints As Integer) As Boolean

End Module
