''' <summary>
''' Brush creation of gdi32, used by AttachedBrush and PictureBoxHelper. Brushes are freed with
''' Win32Device.DeleteObject (a stock brush is left alone by it).
''' </summary>
Public Module Win32Brush

    Private Const NULL_BRUSH As Integer = 5

    ''' <summary>
    ''' The RGB structure (r, g, b, reserved) has the layout of a COLORREF and goes as one.
    ''' </summary>
    Private Declare Function CreateSolidBrush Lib "gdi32.dll" (ByVal color As RGB) As IntPtr

    Private Declare Function GetStockObject Lib "gdi32.dll" (ByVal index As Integer) As IntPtr

    Public Function CreateColorBrush(ByVal color As RGB) As IntPtr
        Return CreateSolidBrush(color)
    End Function

    ''' <summary>
    ''' iColor is an OLE colour (BGR, or a system colour such as &amp;H80000005).
    ''' </summary>
    Public Function CreateColorBrush(ByVal iColor As Long) As IntPtr
        Dim c As Color = System.Drawing.ColorTranslator.FromOle(CInt(iColor))
        Return CreateSolidBrush(New RGB(c.R, c.G, c.B))
    End Function

    ''' <summary>
    ''' The stock hollow brush: shapes drawn with it are not filled.
    ''' </summary>
    Public Function CreateNullBrush() As IntPtr
        Return GetStockObject(NULL_BRUSH)
    End Function

End Module
