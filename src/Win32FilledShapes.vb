''' <summary>
''' Declares user32 and GDI calls that fill in rectangle bounds and draw outlined, framed, filled
''' and elliptical shapes on a device context.
''' </summary>
Public Module Win32FilledShapes

    'Sets a rectangle width and height
    Public Declare Function SetRect Lib "user32.dll" _
      (<Runtime.InteropServices.Out(), Runtime.InteropServices.[In]()> ByRef bounds As W32RECT, ByVal xLeft As Integer, _
        ByVal yTop As Integer, ByVal xRight As Integer, _
        ByVal yBottom As Integer) As Boolean

    '==================================================================================
    '= GDI DRAWING API'S ==============================================================

    Public Declare Function Rectangle Lib "gdi32.dll" _
        (ByVal dcHandle As IntPtr, ByVal topLeftX As Integer, ByVal topLeftY As Integer, _
        ByVal lowRightX As Integer, ByVal lowRightY As Integer) As Boolean

    '==================================================================================
    '= USER DRAWING API'S =============================================================

    Public Declare Function FrameRect Lib "user32.dll" _
        (ByVal dcHandle As IntPtr, ByRef bounds As W32RECT, ByVal brushHandle As IntPtr) As Int32

    ''' <summary>
    ''' Fills with the given brush only, not the selected pen. The right and bottom edges of the
    ''' bounds are not painted. The rectangle is passed ByRef, so it reaches the native call by
    ''' pointer.
    ''' </summary>
    Public Declare Function FillRect Lib "user32.dll" _
        (ByVal dcHandle As IntPtr, ByRef bounds As W32RECT, ByVal brushHandle As IntPtr) As Int32

    ''' <summary>
    ''' Draws inside the given bounding box, outlining with the current pen and filling with the
    ''' current brush. It returns an Integer that is nonzero on success.
    ''' </summary>
    Public Declare Function Ellipse Lib "gdi32.dll" _
        (ByVal dcHandle As IntPtr, ByVal xLeft As Integer, ByVal yTop As Integer, _
        ByVal xRight As Integer, ByVal yBottom As Integer) As Integer

End Module
