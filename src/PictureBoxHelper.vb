' Draws lines, rectangles and circles onto a PictureBox through Win32 calls, passing every
' coordinate through Twips2Pixels before it reaches the device. Each public drawing method opens a
' GDIHelper for the device context, applies the stored DrawMode with SetROP2, and calls the
' private overload of the same name, which selects a temporary AttachedPen and, for shapes, an
' AttachedBrush, draws, and disposes them in Finally. The Draw and Fill properties are shared
' state read at each call, so set them before drawing. Disposing the GDIHelper is what stores the
' result back into PictureBox.Image in copy mode.
Imports System.Drawing.Color

Public Class PictureBoxHelper
    Implements IDisposable

#Region "IDisposable Support"
    Protected disposed As Boolean = False

    Protected Overridable Overloads Sub Dispose(disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                'dispose managed object
                'note: PictureBoxHelper is designed not mangaging PictureBox.
                '       so not calls PictureBox.Dispose here.
            End If

            'dispose unmanaged object

        End If

        Me.disposed = True
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

    ''' <summary>
    ''' Raster operation passed to SetROP2 before every draw; GDIHelper also reads it to choose
    ''' between drawing on the window and on the bitmap.
    ''' </summary>
    Private _DrawMode As Integer = BinaryRasterOpMode.R2_COPYPEN
    ''' <summary>
    ''' Pen width handed to every AttachedPen created here.
    ''' </summary>
    Private _DrawWidth As Integer = 1
    ''' <summary>
    ''' Pen style for Line, LineTo and the Circle methods; starts at 0, the Integer default.
    ''' Rectangle ignores it.
    ''' </summary>
    Public _DrawStyle As Integer
    ''' <summary>
    ''' Any value other than vbFSSolid makes CreateFillBrush select a null brush, so shapes are
    ''' outlined only.
    ''' </summary>
    Public _FillStyle As Integer = GDIConst.FillStyleType.vbFSTransparent
    ''' <summary>
    ''' OLE color for the solid fill brush, stored as an Integer with red in the low byte; black is
    ''' 0.
    ''' </summary>
    Public _FillColor As Integer = ColorTranslator.ToOle(Color.Black)
    Public _PictureBox As PictureBox

    Public Property DrawMode As Integer
        Set(value As Integer)
            _DrawMode = value
        End Set
        Get
            Return _DrawMode
        End Get
    End Property

    Public Property DrawWidth As Integer
        Set(value As Integer)
            _DrawWidth = value
        End Set
        Get
            Return _DrawWidth
        End Get
    End Property

    Public Property DrawStyle As Integer
        Set(value As Integer)
            _DrawStyle = value
        End Set
        Get
            Return _DrawStyle
        End Get
    End Property

    Public Property FillStyle As Integer
        Set(value As Integer)
            _FillStyle = value
        End Set
        Get
            Return _FillStyle
        End Get
    End Property

    Public Property FillColor As Integer
        Set(value As Integer)
            _FillColor = value
        End Set
        Get
            Return _FillColor
        End Get
    End Property

    Public ReadOnly Property PictureBox As PictureBox
        Get
            Return _PictureBox
        End Get
    End Property

    ''' <summary>
    ''' Only the reference is stored; no image is created until a GDIHelper is opened.
    ''' </summary>
    Public Sub New(ByVal dst As PictureBox)
        _PictureBox = dst
    End Sub

    ''' <summary>
    ''' Converts both end points with Twips2Pixels, selects a pen of the given color using
    ''' _DrawStyle and _DrawWidth, and draws from the first point to the second. Any exception is
    ''' swallowed, and Finally disposes the pen so the context gets its original pen back.
    ''' </summary>
    Private Sub Line(ByVal hdc As IntPtr, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal color As System.Drawing.Color)

        Dim selectedPen As AttachedPen = Nothing
        x1 = Twips2Pixels(x1)
        y1 = Twips2Pixels(y1)
        x2 = Twips2Pixels(x2)
        y2 = Twips2Pixels(y2)
        Try
            selectedPen = New AttachedPen(hdc, _DrawStyle, _DrawWidth, color)
            ' Receives the previous current position, which is not used afterwards.
            Dim orgPoint As New W32POINT
            Win32LinesCurves.MoveToEx(hdc, x1, y1, orgPoint)
            Win32LinesCurves.LineTo(hdc, x2, y2)
        Catch ex As Exception
        Finally
            If Not IsNothing(selectedPen) Then
                selectedPen.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Draws from the context's current position to the converted end point; nothing here moves
    ''' that position first.
    ''' </summary>
    Private Sub LineTo(ByVal hdc As IntPtr, ByVal endX As Single, ByVal endY As Single, ByVal iColor As Long)

        Dim color As System.Drawing.Color = System.Drawing.ColorTranslator.FromOle(iColor)
        Dim selectedPen As AttachedPen = Nothing
        endX = Twips2Pixels(endX)
        endY = Twips2Pixels(endY)
        Try
            selectedPen = New AttachedPen(hdc, _DrawStyle, _DrawWidth, color)
            Win32LinesCurves.LineTo(hdc, endX, endY)
        Catch ex As Exception
        Finally
            If Not IsNothing(selectedPen) Then
                selectedPen.Dispose()
            End If
        End Try
    End Sub

    Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal color As System.Drawing.Color)
        ' The raster mode must be set on this context before drawing; leaving the Using block
        ' releases the HDC and, in R2_COPYPEN mode, puts the bitmap back into the PictureBox so
        ' the change shows.
        Using g As New GDIHelper(Me)
            Win32PaintDraw.SetROP2(g._Hdc, _DrawMode)
            Me.Line(g._Hdc, x1, y1, x2, y2, color)
        End Using
    End Sub

    Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long)
        ' The Long is narrowed with CInt before FromOle, so &HFF yields a color with R 255, G 0, B
        ' 0.
        Dim color As System.Drawing.Color = System.Drawing.ColorTranslator.FromOle(CInt(iColor))
        Me.Line(x1, y1, x2, y2, color)
    End Sub

    Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        Me.Line(x1, y1, x2, y2, Me.GetForeColor)
    End Sub

    Public Sub LineTo(ByVal endX As Single, ByVal endY As Single)
        Me.LineTo(endX, endY, Me.GetForeColor)
    End Sub

    Public Sub LineTo(ByVal endX As Single, ByVal endY As Single, ByVal iColor As Long)
        Using g As New GDIHelper(Me)
            Win32PaintDraw.SetROP2(g._Hdc, _DrawMode)
            Me.LineTo(g._Hdc, endX, endY, iColor)
        End Using
    End Sub

    ''' <summary>
    ''' x2 and y2 are offsets from the first point: (100, 200, 50, -20) draws from (100, 200) to
    ''' (150, 180).
    ''' </summary>
    Public Sub LineRelativeTo(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long)
        Me.Line(x1, y1, x1 + x2, y1 + y2, iColor)
    End Sub

    Public Sub LineRelativeTo(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        Me.LineRelativeTo(x1, y1, x2, y2, GetForeColor())
    End Sub

    ''' <summary>
    ''' Uses a fixed pen style 0 rather than _DrawStyle, and takes the fill from CreateFillBrush;
    ''' Finally disposes the brush before the pen, and each wrapper restores the object it replaced.
    ''' </summary>
    Private Sub Rectangle(ByVal hdc As IntPtr, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long)
        Dim selectedBrush As AttachedBrush = Nothing
        Dim selectedPen As AttachedPen = Nothing
        x1 = Twips2Pixels(x1)
        y1 = Twips2Pixels(y1)
        x2 = Twips2Pixels(x2)
        y2 = Twips2Pixels(y2)
        Try
            selectedPen = New AttachedPen(hdc, 0, _DrawWidth, System.Drawing.ColorTranslator.FromOle(iColor))
            selectedBrush = CreateFillBrush(hdc)
            Win32FilledShapes.Rectangle(hdc, x1, y1, x2, y2)
        Catch ex As Exception
        Finally
            If Not IsNothing(selectedBrush) Then
                selectedBrush.Dispose()
            End If
            If Not IsNothing(selectedPen) Then
                selectedPen.Dispose()
            End If
        End Try
    End Sub

    Public Sub Rectangle(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long)
        Using g As New GDIHelper(Me)
            Win32PaintDraw.SetROP2(g._Hdc, _DrawMode)
            Me.Rectangle(g._Hdc, x1, y1, x2, y2, iColor)
        End Using
    End Sub

    Public Sub Rectangle(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        Me.Rectangle(x1, y1, x2, y2, GetForeColor())
    End Sub

    ''' <summary>
    ''' x2 and y2 act as width and height: (10, 20, 30, 40) gives corners (10, 20) and (40, 60).
    ''' </summary>
    Public Sub RectangleTo(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long)
        Me.Rectangle(x1, y1, x1 + x2, y1 + y2, iColor)
    End Sub

    Public Sub RectangleTo(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        Me.Rectangle(x1, y1, x1 + x2, y1 + y2)
    End Sub

    ''' <summary>
    ''' size is a radius: the bounding box spans centerX - size to centerX + size, so center (50,
    ''' 50) with size 20 fills the box (30, 30) to (70, 70).
    ''' </summary>
    Private Sub Circle(ByVal hdc As IntPtr, ByVal centerX As Single, ByVal centerY As Single, ByVal size As Single, ByVal iColor As Long)
        Dim selectedBrush As AttachedBrush = Nothing
        Dim selectedPen As AttachedPen = Nothing

        centerX = Twips2Pixels(centerX)
        centerY = Twips2Pixels(centerY)
        size = Twips2Pixels(size)
        Try
            selectedPen = New AttachedPen(hdc, _DrawStyle, _DrawWidth, iColor)
            selectedBrush = CreateFillBrush(hdc)
            ' Left and top are stored as Integer, which rounds the converted Single to the nearest
            ' whole number with ties to even, while right and bottom are passed on as computed.
            Dim x1 As Integer = centerX - size
            Dim y1 As Integer = centerY - size
            Win32FilledShapes.Ellipse(hdc, x1, y1, centerX + size, centerY + size)

        Catch ex As Exception
        Finally
            If Not IsNothing(selectedPen) Then
                selectedPen.Dispose()
            End If
            If Not IsNothing(selectedBrush) Then
                selectedBrush.Dispose()
            End If
        End Try

    End Sub

    Public Sub Circle(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long)
        Using g As New GDIHelper(Me)
            Win32PaintDraw.SetROP2(g._Hdc, _DrawMode)
            Me.Circle(g._Hdc, x, y, size, iColor)
        End Using
    End Sub

    ''' <summary>
    ''' Draws a filled ellipse with radius 0.6 times size and, over it, an X of two diagonals
    ''' spanning the full square of plus or minus size, all with the same pen. With size 10 the
    ''' ellipse box reaches 6 from the center and the lines run corner to corner at 10.
    ''' </summary>
    Private Sub Circle2(ByVal hdc As IntPtr, ByVal centerX As Single, ByVal centerY As Single, ByVal size As Single, ByVal iColor As Long)
        Dim selectedBrush As AttachedBrush = Nothing
        Dim selectedPen As AttachedPen = Nothing

        centerX = Twips2Pixels(centerX)
        centerY = Twips2Pixels(centerY)
        size = Twips2Pixels(size)
        Try
            selectedPen = New AttachedPen(hdc, _DrawStyle, _DrawWidth, iColor)
            selectedBrush = CreateFillBrush(hdc)
            Dim orgPoint As New W32POINT
            Dim x1 As Integer = centerX - (size * 0.6)
            Dim y1 As Integer = centerY - (size * 0.6)
            Dim x2 As Integer = centerX + (size * 0.6)
            Dim y2 As Integer = centerY + (size * 0.6)

            Win32FilledShapes.Ellipse(hdc, x1, y1, x2, y2)
            Dim xx1 As Integer = centerX - size
            Dim yy1 As Integer = centerY - size
            Dim xx2 As Integer = centerX + size
            Dim yy2 As Integer = centerY + size

            ' The first diagonal runs from top-left to bottom-right, the second from bottom-left
            ' to top-right; the MoveToEx before each keeps the two strokes from joining.
            Win32LinesCurves.MoveToEx(hdc, xx1, yy1, orgPoint)
            Win32LinesCurves.LineTo(hdc, xx2, yy2)
            Win32LinesCurves.MoveToEx(hdc, xx1, yy2, orgPoint)
            Win32LinesCurves.LineTo(hdc, xx2, yy1)
        Catch ex As Exception
        Finally
            If Not IsNothing(selectedPen) Then
                selectedPen.Dispose()
            End If
            If Not IsNothing(selectedBrush) Then
                selectedBrush.Dispose()
            End If
        End Try
    End Sub
    Public Sub Circle2(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long)
        Using g As New GDIHelper(Me)
            Win32PaintDraw.SetROP2(g._Hdc, _DrawMode)
            Me.Circle2(g._Hdc, x, y, size, iColor)
        End Using
    End Sub

    ''' <summary>
    ''' Same steps as Circle: pen, fill brush, and an ellipse whose radius is size.
    ''' </summary>
    Private Sub Circle3(ByVal hdc As IntPtr, ByVal centerX As Single, ByVal centerY As Single, ByVal size As Single, ByVal iColor As Long)
        Dim selectedBrush As AttachedBrush = Nothing
        Dim selectedPen As AttachedPen = Nothing

        centerX = Twips2Pixels(centerX)
        centerY = Twips2Pixels(centerY)
        size = Twips2Pixels(size)
        Try
            selectedPen = New AttachedPen(hdc, _DrawStyle, _DrawWidth, iColor)
            selectedBrush = CreateFillBrush(hdc)
            Dim x1 As Integer = centerX - size
            Dim y1 As Integer = centerY - size
            Win32FilledShapes.Ellipse(hdc, x1, y1, centerX + size, centerY + size)
        Catch ex As Exception
        Finally
            If Not IsNothing(selectedPen) Then
                selectedPen.Dispose()
            End If
            If Not IsNothing(selectedBrush) Then
                selectedBrush.Dispose()
            End If
        End Try
    End Sub

    Public Sub Circle3(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long)
        Using g As New GDIHelper(Me)
            Win32PaintDraw.SetROP2(g._Hdc, _DrawMode)
            Me.Circle3(g._Hdc, x, y, size, iColor)
        End Using
    End Sub

    ''' <summary>
    ''' Opens its own GDIHelper, reads that context's current position, and converts both
    ''' coordinates back with Pixels2Twips after the context is released.
    ''' </summary>
    Public Function GetCurrentPosition() As W32POINT
        Dim point As W32POINT
        Using g As New GDIHelper(Me)
            Win32Device.GetCurrentPositionEx(g._Hdc, point)
        End Using
        point.x = Pixels2Twips(point.x)
        point.y = Pixels2Twips(point.y)
        Return point
    End Function


    ''' <summary>
    ''' Disposes the image before dropping it, so the next GDIHelper starts from a fresh Bitmap the
    ''' size of the PictureBox.
    ''' </summary>
    Public Sub Clear()
        If Not IsNothing(PictureBox.Image) Then
            PictureBox.Image.Dispose()
        End If
        PictureBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Solid style builds a brush from FillColor; every other value selects a null brush so the
    ''' interior is left untouched. The brush handle is given to AttachedBrush, whose Dispose
    ''' deletes it.
    ''' </summary>
    Private Function CreateFillBrush(ByVal handle As IntPtr) As AttachedBrush


        If Me.FillStyle = GDIConst.FillStyleType.vbFSSolid Then
            Return New AttachedBrush(handle, Win32Brush.CreateColorBrush(Me.FillColor))
        End If
        Return New AttachedBrush(handle, Win32Brush.CreateNullBrush)
    End Function

    ''' <summary>
    ''' Always Control.DefaultForeColor as an OLE integer; the PictureBox's own ForeColor is not
    ''' consulted.
    ''' </summary>
    Private Function GetForeColor() As Integer
        Return ColorTranslator.ToOle(Control.DefaultForeColor)
    End Function

    ''' <summary>
    ''' Does nothing when there is no image; otherwise a throwaway helper clears it, and disposing
    ''' that helper leaves the PictureBox itself alive.
    ''' </summary>
    Public Shared Sub CLS(ByRef obj As PictureBox)
        If IsNothing(obj.Image) Then
            Return
        End If
        Using helper As New PictureBoxHelper(obj)
            helper.Clear()
        End Using
    End Sub

End Class
