Imports System.Drawing

''' <summary>
''' Each test opens a floor window on the shared frmMain through OpenFloor, which empties that
''' floor's plan globals. The test then either draws directly with HeimenDraw, fills the wall and
''' column arrays and redraws, or sends mouse clicks and checks the arrays and labels they produce.
''' </summary>
Public Class HeimenTests

    ''' <summary>The main window loaded as the program loads it, method 1 (no marks), floor kai open and active, its plan empty.</summary>
    Private Shared Function OpenFloor(ByVal kai As Integer) As Heimen
        Dim m As frmMain = Global.Ellero.My.MyProject.Forms.frmMain
        If Not m.Visible Then m.Show()
        ' Only this floor's counters and flags are reset, so data on the other floor stays as
        ' earlier tests left it; ChangeInput is cleared because the tests check that it turns True
        ' only when an existing element is clicked.
        ProCHK = 0 : SinHo = False
        OutPCou(kai) = 0 : OutCheck(kai) = False : OutLineCou(kai) = 0
        WallCou(kai) = 0 : WallCheck(kai) = False : ColCou(kai) = 0 : TWallCou(kai) = 0
        ChangeInput = False
        m.AllFalse()
        ' Any kai other than 1 opens the 2F window.
        If kai = 1 Then m.mnu1F_Click(m.mnu1F, EventArgs.Empty) Else m.mnu2F_Click(m.mnu2F, EventArgs.Empty)
        ' Lets the child window load and lay out before its picture is used.
        Application.DoEvents()
        Return m.frmFloor(kai)
    End Function

    ''' <summary>A click on the plan at module (x, y), 32 pixels a module.</summary>
    Private Shared Sub Click(ByVal f As Heimen, ByVal x As Single, ByVal y As Single)
        ' Pixels are 15 twips, so a module is 480 twips; for example, the click at (6, 2) is pixel
        ' (192, 64), which is twips (2880, 960).
        f.HeimenPic_MouseDown(f.HeimenPic, New MouseEventArgs(MouseButtons.Left, 1, CInt(x * 32), CInt(y * 32), 0))
    End Sub

    Private Shared Function Pixel(ByVal f As Heimen, ByVal x As Integer, ByVal y As Integer) As Integer
        ' Reads the backing bitmap rather than the screen, so a pixel never drawn reads as 0,
        ' which is transparent.
        Return CType(f.HeimenPic.Image, Bitmap).GetPixel(x, y).ToArgb()
    End Function

    ''' <summary>
    ''' Gathers fields 0 to n-1 of element i, the middle dimension, so a whole record can be
    ''' compared at once.
    ''' </summary>
    Private Shared Function Row(ByVal L(,,) As Single, ByVal kai As Integer, ByVal i As Integer, ByVal n As Integer) As Single()
        Dim r(n - 1) As Single
        For k As Integer = 0 To n - 1
            r(k) = L(kai, k, i)
        Next
        Return r
    End Function

    <Fact>
    Public Sub LineRectangleAndCircleDrawIntoThePlanImage()
        Dim f As Heimen = OpenFloor(1)
        PictureBoxHelper.CLS(f.HeimenPic)
        With f.HeimenDraw
            .DrawMode = BinaryRasterOpMode.R2_COPYPEN : .DrawWidth = 1 : .DrawStyle = 0
            ' In twips, 480 to 1440 at y 480 becomes pixels 32 to 96 on row 32, so pixel (64, 32)
            ' lies on the red line.
            .Line(480, 480, 1440, 480, ColorTranslator.ToOle(Color.Red))
            .FillStyle = GDIConst.FillStyleType.vbFSSolid : .FillColor = ColorTranslator.ToOle(Color.Blue)
            ' With solid fill, the box spans pixels 128 to 192; its inside at (160, 160) takes the
            ' fill colour and its edge at x 128 takes the black border.
            .Rectangle(1920, 1920, 2880, 2880, ColorTranslator.ToOle(Color.Black))
            .FillStyle = GDIConst.FillStyleType.vbFSTransparent
            ' With transparent fill, the left edge at pixel 256 is black, but the inside at 288
            ' stays 0.
            .Rectangle(3840, 1920, 4800, 2880, ColorTranslator.ToOle(Color.Black))
            ' The centre is pixel (128, 320) and the radius is 32, so the top of the ring at (128,
            ' 288) is lime and the unfilled centre stays 0.
            .Circle(1920, 4800, 480, ColorTranslator.ToOle(Color.Lime))
        End With
        Assert.Equal(Color.Red.ToArgb(), Pixel(f, 64, 32))
        Assert.Equal(Color.Blue.ToArgb(), Pixel(f, 160, 160))
        Assert.Equal(Color.Black.ToArgb(), Pixel(f, 128, 160))
        Assert.Equal(Color.Black.ToArgb(), Pixel(f, 256, 160))
        Assert.Equal(0, Pixel(f, 288, 160))
        Assert.Equal(Color.Lime.ToArgb(), Pixel(f, 128, 288))
        Assert.Equal(0, Pixel(f, 128, 320))
    End Sub

    <Fact>
    Public Sub FloorLineShowRedrawsWallsAndColumnsFromTheData()
        Dim f As Heimen = OpenFloor(2)
        WallCou(2) = 1 : WallCheck(2) = True
        ' One wall runs from (960, 960) to (2880, 960) twips, which is pixels 64 to 192 on row 64,
        ' with field 11 set to -1.
        WallLine(2, 0, 1) = 960 : WallLine(2, 1, 1) = 960 : WallLine(2, 2, 1) = 2880 : WallLine(2, 3, 1) = 960 : WallLine(2, 11, 1) = -1
        ColCou(2) = 1
        ColLine(2, 0, 1) = 2880 : ColLine(2, 1, 1) = 2880 : ColLine(2, 2, 1) = 5
        Global.Ellero.My.MyProject.Forms.frmMain.mnuReShow_Click(Nothing, EventArgs.Empty)
        ' The wall line is drawn just above row 64, and the row itself stays white.
        Assert.Equal(Color.Black.ToArgb(), Pixel(f, 80, 64 - 2))
        Assert.Equal(Color.White.ToArgb(), Pixel(f, 80, 64))
        ' The column at (2880, 2880) twips is drawn at pixel (192, 192).
        Assert.Equal(Color.Black.ToArgb(), Pixel(f, 192, 192))
        Assert.Equal("1", f.LN(1).Text)
        Assert.Equal(Color.Black, f.LN(1).BackColor)
    End Sub

    <Fact>
    Public Sub ClicksBuildOutlineAndWallAndASelectedWallTakesThePanel()
        Dim m As frmMain = Global.Ellero.My.MyProject.Forms.frmMain
        Dim f As Heimen = OpenFloor(1)
        ' In outline mode, each click adds a corner snapped to the grid; (6.1, 5) is stored at
        ' module 6, and returning to (2, 2) closes the outline.
        m.mnumakeOutline_Click(m.mnumakeOutline, EventArgs.Empty)
        Assert.True(OutLineInput)
        For Each p As PointF In {New PointF(2, 2), New PointF(6, 2), New PointF(6.1, 5), New PointF(2, 5), New PointF(2, 2)}
            Click(f, p.X, p.Y)
        Next
        Assert.True(OutCheck(1))
        Assert.Equal(5, OutPCou(1))
        Assert.Equal(4, OutLineCou(1))
        ' Five points make four lines because the closing point repeats the first; OutArea holds
        ' the bounding box, with corners (960, 960) and (2880, 2400).
        Assert.Equal(960.0F, OutPoint(1, 0, 5))
        Assert.Equal(2400.0F, OutPoint(1, 1, 3))
        Assert.Equal({960.0F, 960.0F, 2880.0F, 2400.0F}, {OutArea(1, 0, 0), OutArea(1, 0, 1), OutArea(1, 1, 0), OutArea(1, 1, 1)})

        m.mnumakeWall_Click(m.mnumakeWall, EventArgs.Empty)
        m.WallSize(0).SelectedIndex = 10
        Click(f, 2, 2)
        ' The first wall click only starts a wall, so nothing is counted yet.
        Assert.False(WallCheck(1))
        ' (6, 2.2) snaps to row 2, so the wall is horizontal from (2, 2) to (6, 2); field 4 holds
        ' 25 from the list index 10, and field 7 holds the count 1.
        Click(f, 6, 2.2)
        Assert.True(WallCheck(1))
        Assert.Equal(1, WallCou(1))
        Assert.Equal({960.0F, 960.0F, 2880.0F, 960.0F, 25, 0, 0, 1, 0, 0}, Row(WallLine, 1, 1, 10))
        Assert.Equal("1", f.LN(1).Text)

        ' A click on an existing wall selects it instead of starting a new one, and ChangeIndex
        ' gives the selected wall.
        Click(f, 4.5, 2)
        Assert.True(ChangeInput)
        Assert.Equal(1, ChangeIndex)
        ' While a wall is selected, the kind lists and count boxes write straight into that wall's
        ' fields and recompute the total shown in WallNNN.
        m.WallSize(1).SelectedIndex = 7
        Assert.Equal(15.0F, WallLine(1, 5, 1))
        Assert.Equal(1.0F, WallLine(1, 8, 1))
        Assert.Equal("7.80", m.WallNNN.Text)
        m.WNi(0).Text = "2"
        Assert.Equal(2.0F, WallLine(1, 7, 1))
        Assert.Equal("10.00", m.WallNNN.Text)
    End Sub

    <Fact>
    Public Sub ClicksBuildColumnsAndALowWallAndAClickedColumnIsSelected()
        Dim m As frmMain = Global.Ellero.My.MyProject.Forms.frmMain
        Dim f As Heimen = OpenFloor(1)
        ' Writes the outline that the clicks above build, modules 2 to 6 by 2 to 5, so the column
        ' test does not depend on outline input.
        Dim r() As Single = {960, 960, 2880, 960, 2880, 2400, 960, 2400, 960, 960}
        For p As Integer = 1 To 5
            OutPoint(1, 0, p) = r(2 * p - 2) : OutPoint(1, 1, p) = r(2 * p - 1)
        Next
        OutPCou(1) = 5 : OutLineCou(1) = 4 : OutCheck(1) = True
        m.mnumakeColumn_Click(m.mnumakeColumn, EventArgs.Empty)
        Assert.True(ColInput)
        m.OptionCol(0).Checked = True
        Click(f, 4, 2)
        Click(f, 4, 4)
        Assert.Equal(2, ColCou(1))
        ' The first column stores (1920, 960) with field 2 at 0 from OptionCol(0), and fields 18
        ' and 19 read -1 and 0.
        Assert.Equal({1920.0F, 960.0F, 0, -1, 0}, {ColLine(1, 0, 1), ColLine(1, 1, 1), ColLine(1, 2, 1), ColLine(1, 18, 1), ColLine(1, 19, 1)})
        Assert.Equal({0.0F, 0.0F}, {ColLine(1, 18, 2), ColLine(1, 19, 2)})
        ' Clicking an existing column selects it rather than adding a third, and the option chosen
        ' next is written into it.
        Click(f, 4, 2)
        Assert.Equal(2, ColCou(1))
        Assert.True(ChangeInput)
        m.OptionCol(2).Checked = True
        Assert.Equal(2.0F, ColLine(1, 2, 1))

        m.mnumakeTWall_Click(m.mnumakeTWall, EventArgs.Empty)
        Assert.True(TWallInput)
        m.OptionTW(2).Checked = True
        Click(f, 2, 3)
        ' (4, 3.1) snaps to row 3, so the low wall is horizontal at 1440 twips, and OptionTW(2) is
        ' stored in field 4.
        Click(f, 4, 3.1)
        Assert.Equal(1, TWallCou(1))
        Assert.Equal({960.0F, 1440.0F, 1920.0F, 1440.0F, 2, 0}, Row(TWallLine, 1, 1, 6))
        Assert.Equal("階段下3帖間", f.LNTK(1).Text)
    End Sub

End Class
