Imports System.Runtime.InteropServices.Marshal

Public Module Win32PaintDraw
    ''' <summary>
    ''' With TRANSPARENT, the gaps in text, hatches and styled lines are left unfilled.
    ''' </summary>
    Public Const OPAQUE = 2
    Public Const TRANSPARENT = 1
    Public Enum BinaryRasterOpMode
        R2_BLACK = 1       '  Pixel is always 0.
        R2_COPYPEN = 13    '  Pixel is the pen color.
        ''' <summary>
        ''' Equals R2_WHITE and marks the upper bound of the modes.
        ''' </summary>
        R2_LAST = 16
        R2_MASKNOTPEN = 3  '  Pixel is a combination of the colors common to both the screen and the inverse of the pen.
        R2_MASKPEN = 9     '  Pixel is a combination of the colors common to both the pen and the screen.
        R2_MASKPENNOT = 5  '  Pixel is a combination of the colors common to both the pen and the inverse of the screen.
        R2_MERGENOTPEN = 12  ' Pixel is a combination of the screen color and the inverse of the pen color.
        R2_MERGEPEN = 15     ' Pixel is a combination of the pen color and the screen color.
        R2_MERGEPENNOT = 14  ' Pixel is a combination of the pen color and the inverse of the screen color.
        R2_NOP = 11          ' Pixel remains unchanged.
        R2_NOT = 6           ' Pixel is the inverse of the screen color.
        R2_NOTCOPYPEN = 4    ' Pixel is the inverse of the pen color.
        R2_NOTMASKPEN = 8    ' Pixel is the inverse of the R2_MASKPEN color.
        R2_NOTMERGEPEN = 2   ' Pixel is the inverse of the R2_MERGEPEN color.
        R2_NOTXORPEN = 10    ' Pixel is the inverse of the R2_XORPEN color.
        R2_WHITE = 16        ' Pixel is always 1.
        ''' <summary>
        ''' Drawing the same shape twice with this mode restores the original pixels.
        ''' </summary>
        R2_XORPEN = 7        ' Pixel is a combination of the colors, but not in both the pen and in the screen.
    End Enum

    Public Declare Function SetBkMode Lib "gdi32.dll" _
       (ByVal dcHandle As IntPtr, ByVal mode As Integer) As Integer

    ''' <summary>
    ''' Returns the previous color, or CLR_INVALID on failure.
    ''' </summary>
    Public Declare Function SetTextColor Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, ByVal rgb As RGB) As RGB

    Public Declare Function SetBkColor Lib "gdi32.dll" _
      (ByVal dcHandle As IntPtr, ByVal rgb As RGB) As RGB

    '===================================================================================
    '= CARET API'S =====================================================================

    Public Declare Function WindowFromDC Lib "user32.dll" _
      (ByVal dcHandle As IntPtr) As IntPtr

    ''' <summary>
    ''' The DC covers the whole window, title bar and borders included, and must be freed with
    ''' ReleaseDC.
    ''' </summary>
    Public Declare Function GetWindowDC Lib "user32.dll" _
      (ByVal windowHandle As IntPtr) As IntPtr

    ''' <summary>
    ''' There is one caret per message queue, and creating one destroys the old one. A new caret
    ''' stays hidden until ShowCaret.
    ''' </summary>
    Public Declare Function CreateCaret Lib "user32.dll" _
       (ByVal windowHandle As IntPtr, ByVal bitmapHandle As IntPtr, ByVal width As Integer, ByVal height As Integer) As Boolean

    Public Declare Function DestroyCaret Lib "user32.dll" () As Boolean

    Public Declare Function GetCaretPos Lib "user32.dll" _
       (<Runtime.InteropServices.Out(), Runtime.InteropServices.[In]()> ByRef pos As W32POINT) As Boolean

    ''' <summary>
    ''' Takes client coordinates of the window that owns the caret.
    ''' </summary>
    Public Declare Function SetCaretPos Lib "user32.dll" _
       (ByVal x As Integer, ByVal y As Integer) As Boolean

    ''' <summary>
    ''' Hiding nests, so each HideCaret needs a matching ShowCaret.
    ''' </summary>
    Public Declare Function HideCaret Lib "user32.dll" _
       (ByVal windowHandle As IntPtr) As Boolean

    Public Declare Function ShowCaret Lib "user32.dll" _
      (ByVal windowHandle As IntPtr) As Boolean

    Public Declare Function ValidateRect Lib "user32.dll" _
       (ByVal windowHandle As IntPtr, ByRef rect As W32RECT) As Boolean


    ''' <summary>
    ''' Returns the previous mode, or 0 on failure.
    ''' </summary>
    Declare Function SetROP2 Lib "gdi32.dll" (ByVal dcHandle As IntPtr, ByVal drawMode As BinaryRasterOpMode) As Integer
    Declare Function GetROP2 Lib "gdi32.dll" (ByVal dcHandle As IntPtr) As Integer

End Module
