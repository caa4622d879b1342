Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection

Public Class OutputPagesTests

    ''' <summary>One storey, 8 x 6 modules of 910 mm, walls on its four sides.</summary>
    Private Shared Sub SmallPlan()
        Init()
        ' All multipliers are 1, so the results depend only on the plan.
        FloorCount = 1 : Htairyoku = 1 : HouhouCHK = 1 : Mod_mm = 910
        Omosa = 1 : Z = 1 : Jiban = 1 : SRC = 1 : Keijo(1) = 1
        ' The corners 3840 by 2880 twips are 8 by 6 modules; wall i runs from corner i to corner
        ' i+1, with kind 2 and count 1.
        Dim xs() As Single = {0, 3840, 3840, 0, 0}
        Dim ys() As Single = {0, 0, 2880, 2880, 0}
        OutPCou(1) = 5
        For i As Integer = 1 To 5
            OutPoint(1, 0, i) = xs(i - 1)
            OutPoint(1, 1, i) = ys(i - 1)
        Next
        OutArea(1, 0, 0) = 0 : OutArea(1, 0, 1) = 0 : OutArea(1, 1, 0) = 3840 : OutArea(1, 1, 1) = 2880
        WallCou(1) = 4
        For i As Integer = 1 To 4
            WallLine(1, 0, i) = xs(i - 1) : WallLine(1, 1, i) = ys(i - 1)
            WallLine(1, 2, i) = xs(i) : WallLine(1, 3, i) = ys(i)
            WallLine(1, 4, i) = 2 : WallLine(1, 7, i) = 1
        Next
    End Sub

    Private Shared Function HasInk(ByVal img As Image) As Boolean
        Dim b As Bitmap = CType(img, Bitmap)
        ' Samples every third pixel each way; any pixel darker than half brightness counts as ink,
        ' so a blank white page fails.
        For y As Integer = 0 To b.Height - 1 Step 3
            For x As Integer = 0 To b.Width - 1 Step 3
                If b.GetPixel(x, y).GetBrightness() < 0.5 Then Return True
            Next
        Next
        Return False
    End Function

    Private Shared Sub Calculate()
        SmallPlan()
        Global.Ellero.My.MyProject.Forms.frmMain.IsMdiContainer = True
        Global.Ellero.My.MyProject.Forms.frmMain.mnuanalysisanalysis_Click(Nothing, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub CalculationShowsThePagesEachDrawn()
        Calculate()
        ' This plan must give at least three result pages, and each is checked for ink.
        Assert.True(PageCount >= 3)
        Assert.True(Global.Ellero.My.MyProject.Forms.frmOutput.Visible)
        For n As Short = 0 To CShort(PageCount - 1)
            Assert.True(HasInk(Global.Ellero.My.MyProject.Forms.frmOutput.KekkaPic(n).Image), "page " & n)
        Next
        ' one notch of the wheel, sent to the page's frame, scrolls once though it passes on to the parents
        Dim f As frmOutput = Global.Ellero.My.MyProject.Forms.frmOutput
        Dim top As Integer = f.VScroll1.Value
        ' Sends WM_MOUSEWHEEL (0x20A) with a delta of -120 in the high word of wParam, one notch
        ' down, directly to f.Pic; the scroll bar must move by exactly 100.
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Pic, {Message.Create(f.Pic.Handle, &H20A, New IntPtr(-120 << 16), IntPtr.Zero)})
        Assert.Equal(top + 100, f.VScroll1.Value)
    End Sub

    ''' <summary>Calculates, turns to the last page and gives a click on it at (x, y) in twips.</summary>
    Private Shared Function LastPage() As Action(Of Integer, Integer)
        Calculate()
        Dim f As frmOutput = Global.Ellero.My.MyProject.Forms.frmOutput
        Dim down As MethodInfo = GetType(frmOutput).GetMethod("KekkaPic_MouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Pressing Next PageCount - 1 times moves from the first page to the last, and the
        ' returned action converts twips to pixels and clicks KekkaPic(0).
        For n As Integer = 2 To PageCount
            f.CommandNext.PerformClick()
        Next
        Return Sub(x As Integer, y As Integer) down.Invoke(f, New Object() {f.KekkaPic(0), New MouseEventArgs(MouseButtons.Left, 1, Twips2Pixels(x), Twips2Pixels(y), 0)})
    End Function

    <Fact>
    Public Sub LastPageEntriesAreKeptAndDrawn()
        Dim click = LastPage()
        Dim f As frmOutput = Global.Ellero.My.MyProject.Forms.frmOutput
        ' A click at (8000, 5500) shows the entry box, and a click elsewhere hides it.
        click(8000, 5500)
        Assert.True(f.Text1.Visible)
        f.Text1.Text = "山田"
        click(6000, 3000)
        Assert.False(f.Text1.Visible)
        f.OptK(3).Checked = True
        ' With OptK(3) chosen, this click stores 3 in KinyuB(0), and the text typed earlier has
        ' reached KinyuC(1).
        click(3000, 15000)
        Assert.Equal("山田", KinyuC(1))
        Assert.Equal(3S, KinyuB(0))
        ' The mark is checked at x 5964 and y 989 + 6.5 x 360 + 180 = 3509 twips, where a dark
        ' pixel shows the choice was drawn.
        Dim mark As Color = CType(f.KekkaPic(0).Image, Bitmap).GetPixel(Twips2Pixels(5964), Twips2Pixels(989 + 6.5 * 360 + 180))
        Assert.True(mark.GetBrightness() < 0.5)
        click(8000, 5500)
        ' Opening the same box again shows the kept text.
        Assert.Equal("山田", f.Text1.Text)
    End Sub

    <Fact>
    Public Sub AnEntryStaysInItsBoxWhenAnotherBoxsChoiceIsOpened()
        Dim click = LastPage()
        Dim f As frmOutput = Global.Ellero.My.MyProject.Forms.frmOutput
        ' Each box gets its own text, then another box's options are opened and one is focused and
        ' checked; both texts must stay in their own KinyuC slots.
        click(8000, 3000)
        f.Text1.Text = "本社"
        click(8000, 5500)
        f.Text1.Text = "山田"
        click(6000, 3000)
        f.OptK(3).Focus()
        f.OptK(3).Checked = True
        Application.DoEvents()
        Assert.Equal({"本社", "山田"}, {KinyuC(0), KinyuC(1)})
    End Sub

    <Fact>
    Public Sub PrintingGivesThePreviewPagesEachInked()
        Calculate()
        Dim doc As New PrintDocument()
        ' PreviewPrintController keeps each page as an image instead of printing it, so the count
        ' PrintPages returns and the preview page count can both be checked against PageCount.
        Dim ctl As New PreviewPrintController()
        doc.PrintController = ctl
        Assert.Equal(CInt(PageCount), Global.Ellero.My.MyProject.Forms.frmMain.PrintPages(doc))
        Assert.Equal(CInt(PageCount), ctl.GetPreviewPageInfo().Length)
        For Each p As PreviewPageInfo In ctl.GetPreviewPageInfo()
            Assert.True(HasInk(p.Image))
        Next
    End Sub

End Class
