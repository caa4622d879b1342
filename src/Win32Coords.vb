''' <summary>
''' Declares user32 and GDI calls that convert points between screen, client, logical and device
''' coordinates. They also read and set a device context's window and viewport origins and extents,
''' its mapping mode and its graphics mode. The constants are the mode values these calls accept.
''' </summary>
Public Module Win32Coords
    ''' <summary>
    ''' MM_ values are passed to SetMapMode; the window and viewport extents only take effect under
    ''' MM_ISOTROPIC and MM_ANISOTROPIC.
    ''' </summary>
    Public Const MM_ANISOTROPIC = 8
    Public Const MM_HIENGLISH = 5
    Public Const MM_HIMETRIC = 3
    Public Const MM_ISOTROPIC = 7
    Public Const MM_LOENGLISH = 4
    Public Const MM_LOMETRIC = 2
    Public Const MM_TEXT = 1
    Public Const MM_TWIPS = 6
    ''' <summary>
    ''' GM_ values are passed to SetGraphicsMode; GM_ADVANCED is needed before world transforms can
    ''' be used.
    ''' </summary>
    Public Const GM_COMPATIBLE = 1
    Public Const GM_ADVANCED = 2

    ''' <summary>
    ''' The point is converted in place, so the caller's W32POINT holds the result when the call
    ''' returns.
    ''' </summary>
    Public Declare Function ClientToScreen Lib "user32.dll" _
       (ByVal winHandle As IntPtr, <Runtime.InteropServices.Out(), Runtime.InteropServices.[In]()> ByRef pt As W32POINT) As Boolean

    Public Declare Function ScreenToClient Lib "user32.dll" _
       (ByVal winHandle As IntPtr, <Runtime.InteropServices.Out(), Runtime.InteropServices.[In]()> ByRef pt As W32POINT) As Boolean

    ''' <summary>
    ''' The array is passed ByVal, but its In and Out attributes make the marshaller copy the
    ''' converted points back. numPoints must not exceed the array length.
    ''' </summary>
    Public Declare Function LPtoDP Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, <Runtime.InteropServices.Out(), Runtime.InteropServices.[In]()> ByVal points() As W32POINT, ByVal numPoints As Integer) As Boolean

    Public Declare Function DPtoLP Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, <Runtime.InteropServices.Out(), Runtime.InteropServices.[In]()> ByVal points() As W32POINT, ByVal numPoints As Integer) As Boolean

    Public Declare Function GetWindowOrgEx Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, <Runtime.InteropServices.Out()> ByRef pt As W32POINT) As Boolean

    Public Declare Function GetWindowExtEx Lib "gdi32.dll" _
      (ByVal dchandle As IntPtr, <Runtime.InteropServices.Out()> ByRef sz As W32SIZE) As Boolean

    ''' <summary>
    ''' The previous origin comes back through pt, so a caller can save it and restore it later.
    ''' </summary>
    Public Declare Function SetWindowOrgEx Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, ByVal x As Integer, ByVal y As Integer, <Runtime.InteropServices.Out()> ByRef pt As W32POINT) As Boolean

    ''' <summary>
    ''' Extents set here are ignored unless the mapping mode allows them.
    ''' </summary>
    Public Declare Function SetWindowExtEx Lib "gdi32.dll" _
       (ByVal dcHandle As IntPtr, ByVal x As Integer, ByVal y As Integer, <Runtime.InteropServices.Out()> ByRef sz As W32SIZE) As Boolean

    Public Declare Function GetViewportOrgEx Lib "gdi32.dll" _
       (ByVal dcHandle As IntPtr, <Runtime.InteropServices.Out()> ByRef pt As W32POINT) As Boolean

    Public Declare Function GetViewportExtEx Lib "gdi32.dll" _
      (ByVal dchandle As IntPtr, <Runtime.InteropServices.Out()> ByRef sz As W32SIZE) As Boolean

    Public Declare Function SetViewportOrgEx Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, ByVal x As Integer, ByVal y As Integer, <Runtime.InteropServices.Out()> ByRef pt As W32POINT) As Boolean

    Public Declare Function SetViewportExtEx Lib "gdi32.dll" _
        (ByVal dcHandle As IntPtr, ByVal x As Integer, ByVal y As Integer, <Runtime.InteropServices.Out()> ByRef sz As W32SIZE) As Boolean

    Public Declare Function GetMapMode Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Integer

    ''' <summary>
    ''' Returns the previous mapping mode, or zero on failure.
    ''' </summary>
    Public Declare Function SetMapMode Lib "gdi32.dll" _
        (ByVal dcHandle As IntPtr, ByVal mapMode As Integer) As Integer

    Public Declare Function GetGraphicsMode Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr) As Integer

    Public Declare Function SetGraphicsMode Lib "gdi32.dll" _
        (ByVal dcHandle As IntPtr, ByVal graphicMode As Integer) As Integer


End Module
