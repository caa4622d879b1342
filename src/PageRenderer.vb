Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

''' <summary>
''' IPrint drawn with System.Drawing, taking twips on an A4 page (11906 x 16838), y downward. Colours
''' are OLE (BGR); DrawWidth counts device dots; text has a transparent background and is measured
''' with the font of the last SetFont. The derived classes say where the drawing goes.
''' </summary>
Public MustInherit Class PageRenderer
    Implements IPrint

    ''' <summary>
    ''' Read only by SetFont, as are fSize, fBold and fItalic; setting FontName, FontSize, FontBold
    ''' or FontItalic changes nothing drawn or measured until SetFont runs again.
    ''' </summary>
    Private fName As String = ""
    Private fSize As Double = 10.5
    Private fBold, fItalic As Boolean
    Private fnt As Font
    ''' <summary>
    ''' The current point in twips; Print, Line and Rectangle move it, and Line2 with three
    ''' arguments starts from it.
    ''' </summary>
    Private cx, cy As Single
    ''' <summary>
    ''' In device dots, because pens are made on Graphics whose PageUnit is Pixel; MakePen raises 0
    ''' or less to 1.
    ''' </summary>
    Private dWidth As Integer = 1
    Private dStyle As Integer
    ''' <summary>
    ''' Starts transparent, so Rectangle and Circle draw outlines only until FillStyle is set to the
    ''' solid value.
    ''' </summary>
    Private fStyle As Short = GDIConst.FillStyleType.vbFSTransparent
    Private fColor As Long
    ''' <summary>
    ''' Shared by drawing and measuring so that TextWidth agrees with what Print puts on the page.
    ''' </summary>
    Protected Shared ReadOnly TextFormat As StringFormat = MakeTextFormat()

    ''' <summary>Runs a drawing on the page's Graphics (units as D converts).</summary>
    Protected MustOverride Sub Draw(ByVal d As Action(Of Graphics))
    ''' <summary>A Graphics that measures text as the page draws it.</summary>
    Protected MustOverride Function Measure() As Graphics

    Private Shared Function MakeTextFormat() As StringFormat
        ' The typographic format leaves out the extra padding GDI+ adds around measured strings;
        ' it is cloned so the shared GenericTypographic instance is not changed.
        Dim f As StringFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
        ' Without this flag, trailing spaces would be dropped from measurements, so "ab " would
        ' measure no wider than "ab".
        f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        Return f
    End Function

    ''' <summary>Pages are drawn on images, in dots (libgdiplus misplaces text in other page units).</summary>
    Protected Shared Sub SetUp(ByVal g As Graphics)
        g.PageUnit = GraphicsUnit.Pixel
    End Sub

    ''' <summary>Twips to dots of g.</summary>
    Private Shared Function D(ByVal g As Graphics, ByVal v As Single) As Single
        ' For example, 1440 twips on a 96 dpi Graphics give 96 dots, and 11906 twips at 300 dpi
        ' give about 2480.4 dots.
        Return v * g.DpiX / 1440
    End Function

    Public WriteOnly Property FillStyle As Short Implements IPrint.FillStyle
        Set(value As Short)
            fStyle = value
        End Set
    End Property

    ''' <summary>
    ''' The base class ignores page placement; PreviewRenderer overrides it to move its box.
    ''' </summary>
    Public Overridable WriteOnly Property Top As Integer Implements IPrint.Top
        Set(value As Integer)
        End Set
    End Property

    Public Overridable WriteOnly Property Left As Integer Implements IPrint.Left
        Set(value As Integer)
        End Set
    End Property

    Public WriteOnly Property FontSize As Double Implements IPrint.FontSize
        Set(value As Double)
            fSize = value
        End Set
    End Property

    Public WriteOnly Property FontName As String Implements IPrint.FontName
        Set(value As String)
            fName = value
        End Set
    End Property

    Public WriteOnly Property FontBold As Boolean Implements IPrint.FontBold
        Set(value As Boolean)
            fBold = value
        End Set
    End Property

    Public WriteOnly Property FontItalic As Boolean Implements IPrint.FontItalic
        Set(value As Boolean)
            fItalic = value
        End Set
    End Property

    Public WriteOnly Property CurrentX As Integer Implements IPrint.CurrentX
        Set(value As Integer)
            cx = value
        End Set
    End Property

    Public WriteOnly Property CurrentY As Integer Implements IPrint.CurrentY
        Set(value As Integer)
            cy = value
        End Set
    End Property

    Public WriteOnly Property DrawWidth As Integer Implements IPrint.DrawWidth
        Set(value As Integer)
            dWidth = value
        End Set
    End Property

    Public WriteOnly Property DrawStyle As Integer Implements IPrint.DrawStyle
        Set(value As Integer)
            dStyle = value
        End Set
    End Property

    Public WriteOnly Property FillColor As Long Implements IPrint.FillColor
        Set(value As Long)
            fColor = value
        End Set
    End Property

    Public Overridable ReadOnly Property ScaleWidth As Integer Implements IPrint.ScaleWidth
        Get
            ' The width of the A4 page in twips.
            Return 11906
        End Get
    End Property

    ''' <summary>The font of the last SetFont; a default font until then.</summary>
    Private ReadOnly Property CurrentFont As Font
        Get
            ' Lazily builds a font from the current settings when SetFont has never been called.
            If fnt Is Nothing Then SetFont()
            Return fnt
        End Get
    End Property

    ''' <summary>Falls back to the default sans-serif family for "" or a name not installed.</summary>
    Public Sub SetFont() Implements IPrint.SetFont
        ' Regular is 0 in FontStyle, so this combines only the bold and italic bits.
        Dim style As FontStyle = If(fBold, FontStyle.Bold, FontStyle.Regular) Or If(fItalic, FontStyle.Italic, FontStyle.Regular)
        Dim family As FontFamily
        Try
            ' The FontFamily constructor raises ArgumentException for a name it cannot find, which
            ' sends "" and uninstalled names to the generic sans-serif family.
            family = New FontFamily(fName)
        Catch ex As ArgumentException
            family = FontFamily.GenericSansSerif
        End Try
        ' Creating a Font in a style the family lacks would fail, so the bold or italic request is
        ' dropped instead.
        If Not family.IsStyleAvailable(style) Then style = FontStyle.Regular
        ' The size is in points whatever the PageUnit of the Graphics that later draws it.
        fnt = New Font(family, CSng(fSize), style, GraphicsUnit.Point)
    End Sub

    ''' <summary>Prints at CurrentX, CurrentY, then moves to the start of the next line.</summary>
    Public Sub Print(ByVal str As String) Implements IPrint.Print
        Dim f As Font = CurrentFont
        ' Copies of the font and position are captured because PrintRenderer runs the drawing
        ' later, at EndDoc, after cx, cy and the font may have changed.
        Dim x As Single = cx, y As Single = cy
        Draw(Sub(g) g.DrawString(str, f, Brushes.Black, D(g, x), D(g, y), TextFormat))
        cx = 0
        ' Moves down by one line height of the current font, whatever the string holds.
        cy += TextHeight(str)
    End Sub

    Public Function TextWidth(ByVal str As String) As Integer Implements IPrint.TextWidth
        Dim g As Graphics = Measure()
        ' Dots are turned back into twips: a 100-dot width on a 96 dpi Graphics gives 100 * 1440 /
        ' 96 = 1500.
        Return CInt(g.MeasureString(str, CurrentFont, PointF.Empty, TextFormat).Width * 1440 / g.DpiX)
    End Function

    Public Function TextHeight(ByVal str As String) As Integer Implements IPrint.TextHeight
        Dim f As Font = CurrentFont
        ' Points times 20 give twips, scaled by the family's line spacing over its em height; a
        ' 10.5 pt font whose family has 2355 spacing units per 2048 em units gives 210 * 2355 /
        ' 2048, about 241.
        Return CInt(f.Size * 20 * f.FontFamily.GetLineSpacing(f.Style) / f.FontFamily.GetEmHeight(f.Style))
    End Function

    Private Function MakePen(ByVal iColor As Long, ByVal w As Integer, ByVal st As Integer) As Pen
        ' CInt raises OverflowException for a colour outside the Integer range; FromOle reads the
        ' value as BGR.
        Dim p As New Pen(ColorTranslator.FromOle(CInt(iColor)), Math.Max(w, 1))
        ' Styles 1 to 4 pick a dash pattern, 5 makes the pen invisible, and 0 or any other value
        ' leaves it solid.
        Select Case st
            Case 1 : p.DashStyle = DashStyle.Dash
            Case 2 : p.DashStyle = DashStyle.Dot
            Case 3 : p.DashStyle = DashStyle.DashDot
            Case 4 : p.DashStyle = DashStyle.DashDotDot
            Case 5 : p.Color = Color.Transparent
        End Select
        Return p
    End Function

    Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long) Implements IPrint.Line
        ' Width and style are copied before the lambda so a deferred drawing keeps the settings in
        ' force at the time of the call.
        Dim w As Integer = dWidth, st As Integer = dStyle
        Draw(Sub(g)
                 Using p As Pen = MakePen(iColor, w, st)
                     g.DrawLine(p, D(g, x1), D(g, y1), D(g, x2), D(g, y2))
                 End Using
             End Sub)
        ' The current point ends at the second end, so a following three-argument Line2 continues
        ' the path from there.
        cx = x2
        cy = y2
    End Sub

    Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single) Implements IPrint.Line
        Line(x1, y1, x2, y2, 0)
    End Sub

    Public Sub Line2(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long) Implements IPrint.Line2
        ' The second pair is an offset: Line2(100, 200, 50, 0) draws from (100, 200) to (150,
        ' 200).
        Line(x1, y1, x1 + x2, y1 + y2, iColor)
    End Sub

    Public Sub Line2(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single) Implements IPrint.Line2
        Line(x1, y1, x1 + x2, y1 + y2, 0)
    End Sub

    ''' <summary>From the current point by (xTo, yTo).</summary>
    Public Sub Line2(ByVal xTo As Single, ByVal yTo As Single, ByVal iColor As Long) Implements IPrint.Line2
        ' Starts from cx, cy and, through Line, leaves the current point at the far end, so
        ' repeated calls draw a connected path.
        Line(cx, cy, cx + xTo, cy + yTo, iColor)
    End Sub

    ''' <summary>Corners (x1, y1), (x2, y2); filled with FillColor when FillStyle is 0.</summary>
    Public Sub Rectangle(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long, ByVal B As Object) Implements IPrint.Rectangle
        ' Fill state and colour are read now, not inside the lambda, for the same deferred-drawing
        ' reason as in Line.
        Dim w As Integer = dWidth, st As Integer = dStyle, fill As Boolean = (fStyle = GDIConst.FillStyleType.vbFSSolid), fc As Color = ColorTranslator.FromOle(CInt(fColor))
        ' Corners may come in any order: x1 = 500, x2 = 200 gives X = 200 and Width = 300.
        Dim r As New RectangleF(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x2 - x1), Math.Abs(y2 - y1))
        Draw(Sub(g)
                 ' The fill is painted before the outline so the border stays on top of it.
                 If fill Then
                     Using br As New SolidBrush(fc)
                         g.FillRectangle(br, D(g, r.X), D(g, r.Y), D(g, r.Width), D(g, r.Height))
                     End Using
                 End If
                 Using p As Pen = MakePen(iColor, w, st)
                     g.DrawRectangle(p, D(g, r.X), D(g, r.Y), D(g, r.Width), D(g, r.Height))
                 End Using
             End Sub)
        ' The current point becomes the second corner as passed, not the lower-right corner of r.
        cx = x2
        cy = y2
    End Sub

    Public Sub Rectangle(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal B As Object) Implements IPrint.Rectangle
        Rectangle(x1, y1, x2, y2, 0, B)
    End Sub

    Public Sub Rectangle2(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long, ByVal B As Object) Implements IPrint.Rectangle2
        ' Width and height are added to the first corner to get the opposite corner.
        Rectangle(x1, y1, x1 + x2, y1 + y2, iColor, B)
    End Sub

    Public Sub Rectangle2(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal B As Object) Implements IPrint.Rectangle2
        Rectangle(x1, y1, x1 + x2, y1 + y2, 0, B)
    End Sub

    ''' <summary>A circle of radius size (as PictureBoxHelper.Circle).</summary>
    Public Sub Circle(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long) Implements IPrint.Circle
        Dim w As Integer = dWidth, st As Integer = dStyle, fill As Boolean = (fStyle = GDIConst.FillStyleType.vbFSSolid), fc As Color = ColorTranslator.FromOle(CInt(fColor))
        Draw(Sub(g)
                 If fill Then
                     Using br As New SolidBrush(fc)
                         ' The bounding box is the square of side 2 * size centred on (x, y).
                         g.FillEllipse(br, D(g, x - size), D(g, y - size), D(g, 2 * size), D(g, 2 * size))
                     End Using
                 End If
                 ' The outline is drawn after the fill; Circle leaves cx and cy as they were.
                 Using p As Pen = MakePen(iColor, w, st)
                     g.DrawEllipse(p, D(g, x - size), D(g, y - size), D(g, 2 * size), D(g, 2 * size))
                 End Using
             End Sub)
    End Sub

    ''' <summary>A circle of 0.6 size crossed by the diagonals of its size square (as PictureBoxHelper.Circle2).</summary>
    Public Sub Circle2(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long) Implements IPrint.Circle2
        ' With size 100 the circle has radius 60, and each diagonal runs from one corner of the
        ' 200-twip square to the opposite one; the second Line leaves the current point at (x +
        ' size, y - size).
        Circle(x, y, size * 0.6F, iColor)
        Line(x - size, y - size, x + size, y + size, iColor)
        Line(x - size, y + size, x + size, y - size, iColor)
    End Sub

    Public Sub Circle3(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long) Implements IPrint.Circle3
        Circle(x, y, size, iColor)
    End Sub

    Public MustOverride Sub NewPage() Implements IPrint.NewPage

    ''' <summary>
    ''' Nothing to release in the base class; PreviewRenderer overrides this to dispose its
    ''' Graphics.
    ''' </summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

''' <summary>Draws into the PictureBox's Image (a white page of the box's size, made when it has none).</summary>
Public Class PreviewRenderer
    Inherits PageRenderer

    Private ReadOnly pic As PictureBox
    Private ReadOnly g As Graphics

    Public Sub New(ByVal box As PictureBox)
        pic = box
        If pic.Image Is Nothing Then
            ' The new bitmap is sized in pixels to match the box.
            Dim bmp As New Bitmap(pic.Width, pic.Height)
            ' Fixing 96 dpi sets the scale D uses for this page; an Image already in the box keeps
            ' its own resolution.
            bmp.SetResolution(96, 96)
            Using w As Graphics = Graphics.FromImage(bmp)
                w.Clear(Color.White)
            End Using
            pic.Image = bmp
        End If
        ' One Graphics serves every drawing and measurement for the life of this renderer, and
        ' Dispose releases it.
        g = Graphics.FromImage(pic.Image)
        SetUp(g)
    End Sub

    Protected Overrides Sub Draw(ByVal d As Action(Of Graphics))
        ' Draws at once rather than deferring; Invalidate makes the box repaint with the changed
        ' image.
        d(g)
        pic.Invalidate()
    End Sub

    Protected Overrides Function Measure() As Graphics
        Return g
    End Function

    ''' <summary>Places the page box in its frame, in twips.</summary>
    Public Overrides WriteOnly Property Top As Integer
        Set(value As Integer)
            pic.Top = Twips2Pixels(value)
        End Set
    End Property

    Public Overrides WriteOnly Property Left As Integer
        Set(value As Integer)
            pic.Left = Twips2Pixels(value)
        End Set
    End Property

    Public Overrides ReadOnly Property ScaleWidth As Integer
        Get
            ' The box's pixel width converted back to twips, in place of the fixed A4 width.
            Return Pixels2Twips(pic.Width)
        End Get
    End Property

    ''' <summary>A preview page is one box: nothing to start.</summary>
    Public Overrides Sub NewPage()
    End Sub

    Public Overrides Sub Dispose()
        g.Dispose()
    End Sub

End Class

''' <summary>
''' All instances write into one print job: StartDoc names the PrintDocument, each NewPage starts a
''' page, EndDoc prints the pages in order (their drawings are kept until then). Each page is drawn
''' on a 300 dpi image, on which its text is also measured, and the image is printed.
''' </summary>
Public Class PrintRenderer
    Inherits PageRenderer

    ''' <summary>
    ''' Shared, so every PrintRenderer instance adds to the same job between StartDoc and EndDoc.
    ''' </summary>
    Private Shared Job As PrintDocument
    ''' <summary>
    ''' One list of deferred drawings per page, in the order NewPage created them.
    ''' </summary>
    Private Shared ReadOnly Pages As New List(Of List(Of Action(Of Graphics)))
    Private Shared Measurer As Graphics
    Private Const Dpi As Integer = 300

    Public Shared Sub StartDoc(ByVal doc As PrintDocument)
        Job = doc
        Pages.Clear()
        ' A new Measurer is created on the next Measure call.
        Measurer = Nothing
    End Sub

    ''' <summary>Prints the pages of the job and returns their number.</summary>
    Public Shared Function EndDoc() As Integer
        Dim n As Integer = 0
        ' PrintPage is raised once per page; n is shared with the enclosing function, so after
        ' Print returns it holds the count of pages printed.
        Dim h As PrintPageEventHandler = Sub(sender As Object, e As PrintPageEventArgs)
                                             ' Each page's drawings are replayed onto a fresh
                                             ' white 300 dpi image, so measurement and drawing use
                                             ' the same resolution.
                                             Using bmp As Bitmap = PageImage(), g As Graphics = Graphics.FromImage(bmp)
                                                 g.Clear(Color.White)
                                                 SetUp(g)
                                                 For Each d As Action(Of Graphics) In Pages(n)
                                                     d(g)
                                                 Next
                                                 ' Sizing the image in inches prints the whole A4
                                                 ' page at 11906 / 1440 by 16838 / 1440 inches, about
                                                 ' 8.27 by 11.69, whatever the printer's resolution.
                                                 e.Graphics.PageUnit = GraphicsUnit.Inch
                                                 e.Graphics.DrawImage(bmp, New RectangleF(0, 0, 11906 / 1440.0F, 16838 / 1440.0F))
                                             End Using
                                             n += 1
                                             ' Asks for another PrintPage event while recorded
                                             ' pages remain.
                                             e.HasMorePages = n < Pages.Count
                                         End Sub
        ' With no pages, nothing is printed and 0 is returned.
        If Pages.Count > 0 Then
            AddHandler Job.PrintPage, h
            Try
                Job.Print()
            Finally
                ' The handler is removed even when printing fails, so a later EndDoc on the same
                ' document does not add a second handler.
                RemoveHandler Job.PrintPage, h
            End Try
        End If
        Pages.Clear()
        Return n
    End Function

    Public Overrides Sub NewPage()
        Pages.Add(New List(Of Action(Of Graphics)))
    End Sub

    Protected Overrides Sub Draw(ByVal d As Action(Of Graphics))
        ' Drawing before any NewPage opens the first page implicitly.
        If Pages.Count = 0 Then NewPage()
        Pages(Pages.Count - 1).Add(d)
    End Sub

    Private Shared Function PageImage() As Bitmap
        ' Integer division gives 2480 by 3507 pixels for A4 at 300 dpi.
        Dim bmp As New Bitmap(11906 * Dpi \ 1440, 16838 * Dpi \ 1440)
        bmp.SetResolution(Dpi, Dpi)
        Return bmp
    End Function

    Protected Overrides Function Measure() As Graphics
        If Measurer Is Nothing Then
            ' A 1-by-1 bitmap is enough because it is used only for measuring, and its 300 dpi
            ' matches the page images.
            Dim bmp As New Bitmap(1, 1)
            bmp.SetResolution(Dpi, Dpi)
            Measurer = Graphics.FromImage(bmp)
            SetUp(Measurer)
        End If
        Return Measurer
    End Function

End Class
