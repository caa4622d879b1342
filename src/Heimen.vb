''' <summary>A floor window: the plan of one floor, drawn in twips on HeimenPic.</summary>
Friend Class Heimen
    Inherits System.Windows.Forms.Form

    '平面の大きさ (モジュール数, 1モジュール = 480 twips)
    Public Const PlanX As Integer = 36
    ''' <summary>
    ''' With PlanX, the plan is 36 × 480 = 17280 twips wide and 26 × 480 = 12480 twips high. The
    ''' constructor converts these to pixels to size HeimenPic, and every click and drawing
    ''' coordinate in this class is in the same twips.
    ''' </summary>
    Public Const PlanY As Integer = 26

    Public WithEvents HeimenPic As New PictureBox
    ''' <summary>
    ''' The handlers below switch HeimenDraw to R2_NOTXORPEN for temporary marks (rubber band,
    ''' selection line, column ring). They set it back to R2_COPYPEN straight after, so later
    ''' drawing on the picture is ordinary.
    ''' </summary>
    Public HeimenDraw As New PictureBoxHelper(HeimenPic)
    ''' <summary>
    ''' LN and LNTK are indexed by element number, from 1 up to MaxElm. An entry stays Nothing until
    ''' NumLabel first needs it, then the same label is reused.
    ''' </summary>
    Public LN(MaxElm) As Label
    Public LNTK(MaxElm) As Label

    '腰壁の始点 (1点目を入力済みの時 TWPending = True)
    Private TWPending As Boolean
    ''' <summary>
    ''' The first click of a low wall lives only here, not in TWallLine. So a low wall exists in the
    ''' floor data only after its second click.
    ''' </summary>
    Private TWX, TWY As Single

    Public Sub New()
        MdiParent = My.Forms.frmMain
        ' The picture can be larger than the 1000 × 750 window, so AutoScroll lets the form scroll
        ' over it.
        AutoScroll = True
        Size = New Size(1000, 750)
        HeimenPic.BackColor = Color.White
        HeimenPic.SetBounds(0, 0, Twips2Pixels(PlanX * 480), Twips2Pixels(PlanY * 480))
        Controls.Add(HeimenPic)
    End Sub

    ''' <summary>The label of wall (LN) or low wall (LNTK) i, made on first use, with text T centred at (x, y).</summary>
    Public Function NumLabel(ByVal L() As Label, ByVal i As Integer, ByVal T As String, ByVal x As Single, ByVal y As Single) As Label
        ' A label is created and added to HeimenPic only once per slot; later calls just move it
        ' and change its text.
        If L(i) Is Nothing Then
            L(i) = New Label With {.AutoSize = True}
            ' Clicks on a number label would otherwise not reach the plan. The handler shifts the
            ' label-local point by the label's Left and Top into picture pixels and replays it as
            ' a HeimenPic click, so a click on a label acts like one on the plan beneath it.
            AddHandler L(i).MouseDown, Sub(s, e) HeimenPic_MouseDown(HeimenPic, New MouseEventArgs(e.Button, e.Clicks, e.X + s.Left, e.Y + s.Top, 0))
            HeimenPic.Controls.Add(L(i))
        End If
        L(i).Text = T
        ' The label is centred on (x, y) by subtracting half its preferred size in pixels, after
        ' the twips point is converted to pixels.
        L(i).Location = New Point(Twips2Pixels(x) - L(i).PreferredWidth \ 2, Twips2Pixels(y) - L(i).PreferredHeight \ 2)
        Return L(i)
    End Function

    ''' <summary>
    ''' The array index of this window in frmFloor is its floor number, compared with the current
    ''' floor GKai. Only then does the click go to the point-entry and selection branches below,
    ''' which all work on floor GKai.
    ''' </summary>
    Public Sub HeimenPic_MouseDown(ByVal eventSender As Object, ByVal e As MouseEventArgs) Handles HeimenPic.MouseDown
        '(Mono では子ウィンドウのクリックで MdiChildActivate が起きない: 別の階なら Activate で起こす)
        If Array.IndexOf(My.Forms.frmMain.frmFloor, Me) <> GKai Then
            '外周線・壁の入力途中は 階_１..３ と同じく階を替えない
            If (OutLineInput And OutLineCou(GKai) > 0 And Not OutCheck(GKai)) Or (WallInput And WallCou(GKai) > 0 And Not WallCheck(GKai)) Then Exit Sub
            ' The rest of the handler works on GKai, so the click acts on whichever floor GKai
            ' names after this activation.
            Activate()
        End If
        Dim x As Single = Pixels2Twips(e.X)
        Dim y As Single = Pixels2Twips(e.Y)
        ' The snap rounds to the nearest module corner. Example: x = 1050 gives 1050 / 480 = 2.19,
        ' so gx = 960; 90 twips off, within the 120 limit, so the click counts as on the grid. x =
        ' 1100 also snaps to 960 but is 140 off, so it is a selection click.
        Dim gx As Single = Math.Round(x / 480) * 480
        Dim gy As Single = Math.Round(y / 480) * 480
        'モジュールの格子点から 1/4 モジュール以内なら点の入力、それ以外は要素の選択
        Dim OnGrid As Boolean = Math.Abs(x - gx) <= 120 And Math.Abs(y - gy) <= 120
        ' Leaving low-wall mode drops a pending first point, so coming back to it later cannot
        ' join a stale point.
        If Not TWallInput Then TWPending = False
        ' Point entry is tested before selection. An off-grid wall click selects only when no wall
        ' is half entered; an off-grid low-wall click selects only when no first point is pending.
        ' Otherwise the click is ignored.
        If OutLineInput And OnGrid Then
            OutClick(gx, gy)
        ElseIf WallInput And OnGrid Then
            WallClick(gx, gy)
        ElseIf WallInput And (WallCheck(GKai) Or WallCou(GKai) = 0) Then
            WallSelect(x, y)
        ElseIf ColInput And OnGrid Then
            ColClick(gx, gy)
        ElseIf TWallInput And OnGrid Then
            TWallClick(gx, gy)
        ElseIf TWallInput And Not TWPending Then
            TWallSelect(x, y)
        End If
    End Sub

    'ゴム紐 (DrawMode 10: 画面にだけ描く)
    Private Sub HeimenPic_MouseMove(ByVal eventSender As Object, ByVal e As MouseEventArgs) Handles HeimenPic.MouseMove
        ' The rubber band starts from the last outline point, the start of the open wall, or the
        ' pending low-wall point, in that priority. Without an open entry there is nothing to
        ' draw.
        Dim n As Integer = OutPCou(GKai)
        Dim i As Integer = WallCou(GKai)
        Dim x, y As Single
        If OutLineInput And n > 0 And Not OutCheck(GKai) Then
            x = OutPoint(GKai, 0, n) : y = OutPoint(GKai, 1, n)
        ElseIf WallInput And i > 0 And Not WallCheck(GKai) Then
            x = WallLine(GKai, 0, i) : y = WallLine(GKai, 1, i)
        ElseIf TWallInput And TWPending Then
            x = TWX : y = TWY
        Else
            Exit Sub
        End If
        ' Refresh repaints the picture and so erases the previous band before the new one is
        ' drawn.
        HeimenPic.Refresh()
        HeimenDraw.DrawMode = BinaryRasterOpMode.R2_NOTXORPEN
        HeimenDraw.DrawWidth = 1
        HeimenDraw.DrawStyle = 0
        ' The moving end is snapped to the nearest module corner with no 120-twip tolerance,
        ' matching where an on-grid click would land.
        HeimenDraw.Line(x, y, Math.Round(Pixels2Twips(e.X) / 480) * 480, Math.Round(Pixels2Twips(e.Y) / 480) * 480, 0)
        HeimenDraw.DrawMode = BinaryRasterOpMode.R2_COPYPEN
    End Sub

    '外周: 角を順にクリックし、最初の角で閉じる (最初の点を最後にもう一度記録)
    Private Sub OutClick(ByVal x As Single, ByVal y As Single)
        Dim n As Integer = OutPCou(GKai)
        ' A click after a closed outline, or with none, starts a new outline. Its first corner is
        ' stored at index 1 (index 0 is not used), and the line count goes back to 0.
        If OutCheck(GKai) Or n = 0 Then
            OutPCou(GKai) = 1
            OutLineCou(GKai) = 0
            OutCheck(GKai) = False
            OutPoint(GKai, 0, 1) = x
            OutPoint(GKai, 1, 1) = y
            ' The old outline is wiped from the screen and the floor redrawn only when one existed
            ' (n > 0).
            If n > 0 Then
                PictureBoxHelper.CLS(HeimenPic)
                FloorLineShow()
            End If
            Exit Sub
        End If
        Dim Closing As Boolean = x = OutPoint(GKai, 0, 1) And y = OutPoint(GKai, 1, 1)
        ' A click on the last corner again is ignored. So is closing on the first corner while
        ' fewer than 3 corners exist. With 3 corners, clicking the first stores a 4th point equal
        ' to the 1st and gives 3 sides.
        If (x = OutPoint(GKai, 0, n) And y = OutPoint(GKai, 1, n)) Or (Closing And n < 3) Then Exit Sub
        n = n + 1
        OutPoint(GKai, 0, n) = x
        OutPoint(GKai, 1, n) = y
        OutPCou(GKai) = n
        ' There is one line fewer than points, because a closed outline repeats its first point at
        ' the end.
        OutLineCou(GKai) = n - 1
        HeimenPic.Refresh()
        OutShow(GKai, n)
        If Closing Then
            OutCheck(GKai) = True
            ' The closed outline's bounding box is stored: OutArea(., 0, k) is the minimum and
            ' OutArea(., 1, k) the maximum, for k = 0 (x) and k = 1 (y). Example: (0,0), (4800,0),
            ' (4800,2880), (0,0) gives x 0..4800 and y 0..2880.
            For k As Integer = 0 To 1
                OutArea(GKai, 0, k) = OutPoint(GKai, k, 1)
                OutArea(GKai, 1, k) = OutPoint(GKai, k, 1)
                For p As Integer = 2 To n
                    OutArea(GKai, 0, k) = Math.Min(OutArea(GKai, 0, k), OutPoint(GKai, k, p))
                    OutArea(GKai, 1, k) = Math.Max(OutArea(GKai, 1, k), OutPoint(GKai, k, p))
                Next
            Next
        End If
        ' SaveCHK = False marks the data as changed since the last save.
        SaveCHK = False
    End Sub

    '壁: 2点のクリック (2点目は1点目から水平か垂直)
    Private Sub WallClick(ByVal x As Single, ByVal y As Single)
        Dim i As Integer = WallCou(GKai)
        ChangeInput = False
        ' WallCou already counts the wall being entered. The first click opens wall i + 1 with
        ' WallCheck False, and the second click completes that same index.
        If WallCheck(GKai) Or i = 0 Then
            i = i + 1
            WallCou(GKai) = i
            WallCheck(GKai) = False
            WallLine(GKai, 0, i) = x
            WallLine(GKai, 1, i) = y
            Exit Sub
        End If
        ' The second point is forced horizontal or vertical along the larger offset, and ties
        ' become horizontal. Example: start (960,960) and click (2400,1440) give dx = 1440 and dy
        ' = 480, so y becomes 960 and the wall runs to (2400,960).
        If Math.Abs(x - WallLine(GKai, 0, i)) >= Math.Abs(y - WallLine(GKai, 1, i)) Then y = WallLine(GKai, 1, i) Else x = WallLine(GKai, 0, i)
        ' A second click that collapses onto the start is ignored, and the wall stays open for
        ' another try.
        If x = WallLine(GKai, 0, i) And y = WallLine(GKai, 1, i) Then Exit Sub
        WallLine(GKai, 2, i) = x
        WallLine(GKai, 3, i) = y
        ' WallStore runs before the wall is marked complete and drawn. The Refresh then erases the
        ' rubber band, and ColShow redraws the columns over the new wall.
        WallStore(GKai, i)
        WallCheck(GKai) = True
        HeimenPic.Refresh()
        WallShow(GKai, i)
        ColShow()
        SaveCHK = False
    End Sub

    '柱: 1点のクリック。既にある柱のクリックはその柱の選択
    Private Sub ColClick(ByVal x As Single, ByVal y As Single)
        Dim i As Integer
        ChangeInput = False
        ' Columns are matched by exact snapped position, so each grid point holds at most one
        ' column. Clicking an existing one selects it instead of adding another.
        For i = 1 To ColCou(GKai)
            If ColLine(GKai, 0, i) = x And ColLine(GKai, 1, i) = y Then
                My.Forms.frmMain.OptionCol(ColLine(GKai, 2, i)).Checked = True
                ChangeIndex = i
                ChangeInput = True
                HeimenDraw.DrawMode = BinaryRasterOpMode.R2_NOTXORPEN
                HeimenDraw.DrawWidth = 2
                HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSTransparent
                ' The selected column gets a red ring of radius 120 twips, drawn in NOT-XOR mode
                ' and on screen only.
                HeimenDraw.Circle(x, y, 120, ColorTranslator.ToOle(Color.Red))
                HeimenDraw.DrawMode = BinaryRasterOpMode.R2_COPYPEN
                Exit Sub
            End If
        Next
        ' A new column is appended with its size in field 2 and SinHo in field 17.
        i = ColCou(GKai) + 1
        ColCou(GKai) = i
        ColLine(GKai, 0, i) = x
        ColLine(GKai, 1, i) = y
        ColLine(GKai, 2, i) = ColSize
        ColLine(GKai, 17, i) = CShort(SinHo)
        '18, 19: 外周の X 方向 (18)・Y 方向 (19) の辺の上にある柱
        For p As Integer = 1 To OutPCou(GKai) - 1
            ' Each pair of consecutive outline points is one side. When the outline is closed, the
            ' last pair ends at the first point, so every side is tested.
            Dim x1 As Single = OutPoint(GKai, 0, p), y1 As Single = OutPoint(GKai, 1, p)
            Dim x2 As Single = OutPoint(GKai, 0, p + 1), y2 As Single = OutPoint(GKai, 1, p + 1)
            ' A column lying on a horizontal side, including its end corners, gets -1 in field 18.
            ' One on a vertical side gets -1 in field 19, so a corner column can get both.
            If y1 = y2 And y = y1 And x >= Math.Min(x1, x2) And x <= Math.Max(x1, x2) Then ColLine(GKai, 18, i) = -1
            If x1 = x2 And x = x1 And y >= Math.Min(y1, y2) And y <= Math.Max(y1, y2) Then ColLine(GKai, 19, i) = -1
        Next
        ColShow()
        SaveCHK = False
    End Sub

    '腰壁: 2点のクリック
    Private Sub TWallClick(ByVal x As Single, ByVal y As Single)
        ChangeInput = False
        If Not TWPending Then
            TWX = x
            TWY = y
            TWPending = True
            Exit Sub
        End If
        ' The same horizontal/vertical rule as for walls applies: the larger offset from the first
        ' point decides, and ties go horizontal.
        If Math.Abs(x - TWX) >= Math.Abs(y - TWY) Then y = TWY Else x = TWX
        If x = TWX And y = TWY Then Exit Sub
        TWPending = False
        ' The low wall is appended only now, once both ends are known.
        Dim i As Integer = TWallCou(GKai) + 1
        TWallCou(GKai) = i
        TWallLine(GKai, 0, i) = TWX
        TWallLine(GKai, 1, i) = TWY
        TWallLine(GKai, 2, i) = x
        TWallLine(GKai, 3, i) = y
        ' TWallLine field 4 holds TWallSize, which TWallSelect reads back as tens and units.
        ' Example: 23 checks OptionTK(2) and OptionTW(3).
        TWallLine(GKai, 4, i) = TWallSize
        TWallLine(GKai, 5, i) = CShort(SinHo)
        HeimenPic.Refresh()
        TWallShow(GKai, i)
        ColShow()
        SaveCHK = False
    End Sub

    ''' <summary>The element of lines L (f 0..3 = x1, y1, x2, y2) of this floor within 120 twips of (x, y), or 0.</summary>
    Private Function Nearest(ByVal L(,,) As Single, ByVal Cou As Integer, ByVal x As Single, ByVal y As Single) As Integer
        ' Elements are searched from the last entered back to the first, so where boxes overlap
        ' the newest one wins. Index 0 is never used by the lists, so 0 means no hit.
        For i As Integer = Cou To 1 Step -1
            ' The test is the line's bounding box grown by 120 twips on every side. Example: a
            ' wall (960,960)–(2400,960) is hit anywhere in x 840..2520 and y 840..1080.
            If x >= Math.Min(L(GKai, 0, i), L(GKai, 2, i)) - 120 And x <= Math.Max(L(GKai, 0, i), L(GKai, 2, i)) + 120 And
               y >= Math.Min(L(GKai, 1, i), L(GKai, 3, i)) - 120 And y <= Math.Max(L(GKai, 1, i), L(GKai, 3, i)) + 120 Then Return i
        Next
        Return 0
    End Function

    '壁の選択: 壁パネルにその壁の仕様を表示し、以後のパネルの変更をその壁に反映 (WallNN)
    Private Sub WallSelect(ByVal x As Single, ByVal y As Single)
        Dim i As Integer = Nearest(WallLine, WallCou(GKai), x, y)
        ' ChangeInput stays False while the panel is filled with this wall's values and turns True
        ' only after it shows them.
        ChangeInput = False
        If i = 0 Then Exit Sub
        With My.Forms.frmMain
            For f As Integer = 0 To 2
                For k As Integer = 0 To .WallSize(f).Items.Count - 1
                    ' Each size list is set to the item whose numeric value equals fields 4..6. If
                    ' no item matches, that list keeps its current selection.
                    If Val(.WallSize(f).Items(k)) = WallLine(GKai, 4 + f, i) Then .WallSize(f).SelectedIndex = k
                Next
                ' Fields 7..9 are shown as text in the WNi boxes.
                .WNi(f).Text = CStr(WallLine(GKai, 7 + f, i))
            Next
            '選択のない欄は 0 番 (CommandClear の既定) と同じ
            If Math.Max(.WallSetsu.SelectedIndex, 0) <> WallLine(GKai, 10, i) Then .WallSetsu.SelectedIndex = WallLine(GKai, 10, i)
            If Math.Max(.Wallkiso.SelectedIndex, 0) <> WallLine(GKai, 12, i) Then .Wallkiso.SelectedIndex = WallLine(GKai, 12, i)
        End With
        ChangeIndex = i
        ChangeInput = True
        Mark(WallLine(GKai, 0, i), WallLine(GKai, 1, i), WallLine(GKai, 2, i), WallLine(GKai, 3, i))
    End Sub

    '腰壁の選択: 選択肢にその腰壁の種類を表示し、以後の変更をその腰壁に反映 (OptionTW/OptionTK)
    Private Sub TWallSelect(ByVal x As Single, ByVal y As Single)
        Dim i As Integer = Nearest(TWallLine, TWallCou(GKai), x, y)
        ChangeInput = False
        If i = 0 Then Exit Sub
        With My.Forms.frmMain
            .OptionTK(TWallLine(GKai, 4, i) \ 10).Checked = True
            .OptionTW(TWallLine(GKai, 4, i) Mod 10).Checked = True
        End With
        ChangeIndex = i
        ChangeInput = True
        Mark(TWallLine(GKai, 0, i), TWallLine(GKai, 1, i), TWallLine(GKai, 2, i), TWallLine(GKai, 3, i))
    End Sub

    '選択した線を赤で示す (画面のみ)
    Private Sub Mark(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        ' Refresh removes any earlier mark first. The red line is 3 wide and drawn in NOT-XOR
        ' mode, so it exists only on screen until the next repaint.
        HeimenPic.Refresh()
        HeimenDraw.DrawMode = BinaryRasterOpMode.R2_NOTXORPEN
        HeimenDraw.DrawWidth = 3
        HeimenDraw.DrawStyle = 0
        HeimenDraw.Line(x1, y1, x2, y2, ColorTranslator.ToOle(Color.Red))
        HeimenDraw.DrawMode = BinaryRasterOpMode.R2_COPYPEN
    End Sub

End Class
