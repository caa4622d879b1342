Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Drawing.Printing

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws wall line i of floor Kai on that floor's HeimenDraw surface and hands its end points
    ''' back through BX, BY, EX and EY, read from WallLine rows 0 to 3.
    ''' </summary>
    Private Sub Sinline(ByVal Kai As Integer, ByVal i As Integer, ByRef BX As Short, ByRef BY As Short, ByRef EX As Short, ByRef EY As Short)

        ' The NOT-XOR passes come first. The final COPYPEN pass paints the same segment solid
        ' black at width 5 over whatever they left, so the line always ends black.
        frmFloor(Kai).HeimenDraw.DrawMode = BinaryRasterOpMode.R2_NOTXORPEN
        'white box
        frmFloor(Kai).HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
        BX = WallLine(Kai, 0, i)
        BY = WallLine(Kai, 1, i)
        EX = WallLine(Kai, 2, i)
        EY = WallLine(Kai, 3, i)
        frmFloor(Kai).HeimenDraw.DrawWidth = 5
        frmFloor(Kai).HeimenDraw.Line(BX, BY, EX, EY, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
        '            下地を黒にする
        frmFloor(Kai).HeimenDraw.DrawWidth = 1
        frmFloor(Kai).HeimenDraw.Line(BX, BY, EX, EY, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
        '白く塗る
        frmFloor(Kai).HeimenDraw.Line(BX, BY, EX, EY, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
        '                        白く塗る
        'black line
        frmFloor(Kai).HeimenDraw.DrawMode = BinaryRasterOpMode.R2_COPYPEN
        frmFloor(Kai).HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
        frmFloor(Kai).HeimenDraw.DrawWidth = 5
        frmFloor(Kai).HeimenDraw.Line(BX, BY, EX, EY, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
        ' The LN control matching this line is set to black on white.
        frmFloor(Kai).LN(i).BackColor = System.Drawing.Color.White '白色にする。
        frmFloor(Kai).LN(i).ForeColor = System.Drawing.Color.Black

    End Sub


    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Index 1 is code 1 in all three lists as frmMain_Load fills them.
        WallSize(0).SelectedIndex = 1
        WallSize(1).SelectedIndex = 1
        WallSize(2).SelectedIndex = 1
    End Sub



    Private Sub Command2_Click()

    End Sub

    Private Sub CommandClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandClear.Click

        ' -1 leaves the wall size combos with no selection, unlike WallSetsu and Wallkiso, which
        ' go back to their first entry.
        WallSize(0).SelectedIndex = -1
        WallSize(1).SelectedIndex = -1
        WallSize(2).SelectedIndex = -1
        WNi(0).Text = CStr(0)
        WNi(1).Text = CStr(0)
        WNi(2).Text = CStr(0)
        WallSetsu.SelectedIndex = 0
        ' CList(3) and CList(4) are zeroed together with resetting WallSetsu and Wallkiso.
        CList(3) = 0
        Wallkiso.SelectedIndex = 0
        CList(4) = 0

    End Sub


    Private Sub frmMain_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Btn As System.Windows.Forms.ToolStripButton
        ' bLoaded is set at the end of frmMain_Load, so activations before setup finishes do
        ' nothing.
        If Not bLoaded Then
            Exit Sub
        End If
        If TableCHK = True Then
            MenuTrue()
        End If
        ' Any error while syncing the floor checks jumps to MenuErr. That ends the handler and
        ' also skips the ProCHK and WallInput steps below.
        On Error GoTo MenuErr
        If Not IsNothing(ActiveMdiChild) Then '（アクティブ・ビジュアル・コンポーネントが当該する時
            ' The active child's caption, set by the floor handlers, tells which floor is showing.
            ' The three keyed floor toolbar buttons and the three floor menu items are checked to
            ' match, exactly one of each.
            If ActiveMdiChild.Text = StringHolder.GetString(799, 1879050007, "Ì楐") Then
                Btn = tbToolBar.Items.Item(StringHolder.GetString(800, 1879055298, "韝ċ﹄"))
                Btn.Checked = True
                Btn = tbToolBar.Items.Item(StringHolder.GetString(801, 1879055306, "钛ɉﴅ"))
                Btn.Checked = False
                Btn = tbToolBar.Items.Item(StringHolder.GetString(802, 1879055314, "冉읗㠚"))
                Btn.Checked = False
                mnu1F.Checked = True '「1階」メニュー.checked = True
                mnu2F.Checked = False '「2階」メニュー.checked = False
                mnu3F.Checked = False '「3階」メニュー.checked = False
            ElseIf ActiveMdiChild.Text = StringHolder.GetString(803, 1879050365, "鷊" & ChrW(&HF457)) Then
                Btn = tbToolBar.Items.Item(StringHolder.GetString(804, 1879055298, "韝ċ﹄"))
                Btn.Checked = False
                Btn = tbToolBar.Items.Item(StringHolder.GetString(805, 1879055306, "钛ɉﴅ"))
                Btn.Checked = True
                Btn = tbToolBar.Items.Item(StringHolder.GetString(806, 1879055314, "冉읗㠚"))
                Btn.Checked = False
                mnu1F.Checked = False '「1階」メニュー.checked = False
                mnu2F.Checked = True '「2階」メニュー.checked = True
                mnu3F.Checked = False '「3階」メニュー.checked = False
            ElseIf ActiveMdiChild.Text = StringHolder.GetString(807, 1879050423, "랂" & ChrW(&HDE1C)) Then
                Btn = tbToolBar.Items.Item(StringHolder.GetString(808, 1879055298, "韝ċ﹄"))
                Btn.Checked = False
                Btn = tbToolBar.Items.Item(StringHolder.GetString(809, 1879055306, "钛ɉﴅ"))
                Btn.Checked = False
                Btn = tbToolBar.Items.Item(StringHolder.GetString(810, 1879055314, "冉읗㠚"))
                Btn.Checked = True
                mnu1F.Checked = False '「1階」メニュー.checked = False
                mnu2F.Checked = False '「2階」メニュー.checked = False
                mnu3F.Checked = True '「3階」メニュー.checked = True
            End If
        End If
        On Error GoTo 0
        ' ProCHK = 0 hides both Opt_SH options and clears SinHo. Any other value shows them,
        ' selects Opt_SH(1) and sets SinHo, the same step frmMain_Load runs.
        If ProCHK = 0 Then '（操作レベル.value = 0の時

            LabelWin.Visible = True
            Opt_SH(0).Visible = False
            Opt_SH(1).Visible = False
            SinHo = False '    信号有有無_FLAG = False
        Else
            LabelWin.Visible = False
            Opt_SH(0).Visible = True
            Opt_SH(1).Visible = True
            Opt_SH(1).Checked = True
            SinHo = True '    信号有有無_FLAG = True
        End If
        ' While wall input is active, Wallkiso and Labelkiso appear only when GKai is 1.
        If WallInput = True Then
            If GKai = 1 Then
                Wallkiso.Visible = True
                Labelkiso.Visible = True
            Else
                Wallkiso.Visible = False
                Labelkiso.Visible = False
            End If
        End If
        Exit Sub
MenuErr:
    End Sub


    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim i As Object

        ' Designer controls are placed in arrays so later code can address them by index. This
        ' must come before any use of Opt_SH, WallSize, OptionCol, OptionTW, OptionTK or WNi.
        Opt_SH(0) = Opt_SH_1
        Opt_SH(1) = Opt_SH_2
        WallSize(0) = WallSize_1
        WallSize(1) = WallSize_2
        WallSize(2) = WallSize_3
        OptionCol(0) = OptionCol_1
        OptionCol(1) = OptionCol_2
        OptionCol(2) = OptionCol_3
        OptionCol(3) = OptionCol_4
        OptionCol(4) = OptionCol_5
        OptionCol(5) = OptionCol_6
        OptionTW(0) = OptionTW_1
        OptionTW(1) = OptionTW_2
        OptionTW(2) = OptionTW_3
        OptionTW(3) = OptionTW_4
        OptionTW(4) = OptionTW_5
        OptionTW(5) = OptionTW_6
        OptionTK(0) = OptionTK_1
        OptionTK(1) = OptionTK_2
        WNi(0) = WNi_1
        WNi(1) = WNi_2
        WNi(2) = WNi_3

        Init()    '様々なサブの初期化をコール

    ' MenuFault and ToolbarOn are plain labels; control falls straight through them.
    MenuFault:   'メニューの初期化
        MenuFalse()

    ToolbarOn:   'メニュー開始時にtoolbar利用可能とする
        tbToolBar.Enabled = True
        ' The toolbar height is given as 500 twips and converted to pixels.
        tbToolBar.Height = Twips2Pixels(500)

        ' Each entry is the numeric code, a separator string and WallNam(code). WallSize(0) and
        ' WallSize(2) get codes 0-9 at indexes 0-9, 25-45 at 10-30 and 58-60 at 31-33, 34 entries
        ' in all. The offsets keep each Insert index equal to the current count, as Insert
        ' requires. List index and code differ: index 10 holds code 25.
        WallSize(0).Items.Clear()
        WallSize(2).Items.Clear()
        For i = 0 To 9
            WallSize(0).Items.Insert(i, i & StringHolder.GetString(811, 1879058712, "㊯") & WallNam(i))
            WallSize(2).Items.Insert(i, i & StringHolder.GetString(812, 1879058712, "㊯") & WallNam(i))
        Next i
        For i = 25 To 45
            WallSize(0).Items.Insert(i - 15, i & StringHolder.GetString(813, 1879058712, "㊯") & WallNam(i))
            WallSize(2).Items.Insert(i - 15, i & StringHolder.GetString(814, 1879058712, "㊯") & WallNam(i))
        Next i
        For i = 58 To 60
            WallSize(0).Items.Insert(i - 27, i & StringHolder.GetString(815, 1879058712, "㊯") & WallNam(i))
            WallSize(2).Items.Insert(i - 27, i & StringHolder.GetString(816, 1879058712, "㊯") & WallNam(i))
        Next i

        ' WallSize(1) gets codes 0-1 at indexes 0-1, 10-24 at 2-16 and 58-60 at 17-19, 20 entries
        ' in all. For example, index 17 holds code 58.
        WallSize(1).Items.Clear()
        For i = 0 To 1
            WallSize(1).Items.Insert(i, i & StringHolder.GetString(817, 1879058712, "㊯") & WallNam(i))
        Next
        For i = 10 To 24
            WallSize(1).Items.Insert(i - 8, i & StringHolder.GetString(818, 1879058712, "㊯") & WallNam(i))
        Next i
        For i = 58 To 60
            WallSize(1).Items.Insert(i - 41, i & StringHolder.GetString(819, 1879058712, "㊯") & WallNam(i))
        Next i

        ' WallSetsu gets five entries and Wallkiso four, so index 0, which CommandClear selects,
        ' exists once loading is done.
        WallSetsu.Items.Clear()
        WallSetsu.Items.Add(StringHolder.GetString(820, 1879058786, "뛯밞邌譤武튆腌뛢爃갹謵"))
        WallSetsu.Items.Add(StringHolder.GetString(821, 1879052994, ""))
        WallSetsu.Items.Add(StringHolder.GetString(822, 1879058810, "曨䞪㠶᳜" & ChrW(&H20F2) & "睒睤睘瞐ᯣᣱ睃睹睪睟䟎䟉瞛矐矵홌㗷䟜䟰䞌䟮瞢젘矚⾵"))
        WallSetsu.Items.Add(StringHolder.GetString(823, 1879052828, ""))
        WallSetsu.Items.Add(StringHolder.GetString(824, 1879052778, ""))

        Wallkiso.Items.Clear()
        Wallkiso.Items.Add(StringHolder.GetString(825, 1879058872, ""))
        Wallkiso.Items.Add(StringHolder.GetString(826, 1879058894, "炨凩Ư£憦쎉⪅慼愣慾愸愯愜쇵࿕ح⣖憧憅憴憥憂ؤ⣑"))
        Wallkiso.Items.Add(StringHolder.GetString(827, 1879058944, "疳哳撦撦ڤ摛撶撛摑욟⾗摮搭摰搊搝搪撍૧̟ⷨܯ撇撐撵̑ⷢ擬●⾤摃搂摝搙搈搽쓖撙ૻ̃ⷴ擺㌍헧撕" & ChrW(&HD94C) & "Ϻ斀斐" & ChrW(&HDF2E) & "敕읁⹍斴旻斦无旷旄" & ChrW(&HB98) & "⏪敤㋡퐋敬敌敻" & ChrW(&HD8A6) & "Ϭ斖敲数斈⣑⡌敊敁⚖⋓˛Ⱜ攢" & ChrW(&HDBD9) & "ઋ敌敕敛ݛ斦故敮斦␏" & ChrW(&H2E64) & "斃旂斝旙旈旽씖教˂ⰷ"))
        Wallkiso.Items.Add(StringHolder.GetString(828, 1879059155, "䁬愯ኙᛢ儓ᛠ᭙儔净出凛冶㛠᠕儝兯六㍭冬兏兠冨စᩮ冕凔冇凃凖凣" & ChrW(&HF10C) & "元㛔ᠡ党兘"))


        ' Each option array starts on its first entry.
        OptionCol(0).Checked = True
        OptionTW(0).Checked = True
        OptionTK(0).Checked = True

        WallNNN.Text = CStr(0)
        ' The three WNi boxes are disabled display fields starting at 0, the same value
        ' CommandClear restores.
        For i = 0 To 2
            WNi(i).Enabled = False
            WNi(i).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            WNi(i).BackColor = System.Drawing.Color.White
            WNi(i).ForeColor = System.Drawing.Color.Black
            WNi(i).Text = CStr(0)
        Next i

        If ProCHK = 0 Then '（操作レベル.value = 0の時
            LabelWin.Visible = True
            Opt_SH(0).Visible = False
            Opt_SH(1).Visible = False
            SinHo = False '    信号有有無_FLAG = False
        Else
            LabelWin.Visible = False
            Opt_SH(0).Visible = True
            Opt_SH(1).Visible = True
            Opt_SH(1).Checked = True
            SinHo = True '    信号有有無_FLAG = True
        End If


        ' Set last so frmMain_Activated runs its full body only after every control above is
        ' filled.
        bLoaded = True 'フォームロード完了

        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub

    Private Sub frmMain_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        ' Works in twips so FrameSH's right edge sits 300 twips inside the form's right edge, then
        ' converts back to pixels.
        FrameSH.Left = Twips2Pixels(Pixels2Twips(Me.Width) - Pixels2Twips(FrameSH.Width) - 300)

    End Sub

    Private Sub frmMain_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Answer As Short
        If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then '（表示方法<>縮小の時

        End If

        ' Asks only when TableCHK is set and SaveCHK is False. On Yes, a cancelled save dialog
        ' leaves SaveOK False and cancels the close; otherwise End stops the program at once. No
        ' ends it without saving, and Cancel keeps the form open.
        If TableCHK = True And SaveCHK = False Then '（表操作bool = Trueかつ保存許可.value = Falseの時
            Answer = MsgBox(StringHolder.GetString(829, 1879059229, ""), MsgBoxStyle.YesNoCancel, StringHolder.GetString(830, 1879059261, "㵓㺬峿峅岅展ᒆ" & ChrW(&HE6B0)))

            If Answer = MsgBoxResult.Yes Then '「保存」選択の時
                SaveOK = False '保存
                mnuFileSave_Click(mnuFileSave, New System.EventArgs()) '保存処理を実行
                If SaveOK = False Then eventArgs.Cancel = True : Exit Sub '保存キャンセル
                End
            ElseIf Answer = MsgBoxResult.No Then
                End
            ElseIf Answer = MsgBoxResult.Cancel Then
                eventArgs.Cancel = True
            End If
        End If
    End Sub

    Public Sub mnu1F_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu1F.Click, 階_１.Click
        Dim Btn As System.Windows.Forms.ToolStripButton
        ' The switch is refused while outline or wall input on the current floor GKai has entries
        ' with OutCheck or WallCheck still False. GKai is read here before it changes. When
        ' refused, the else branch unchecks this floor's button and menu item.
        If Not (OutLineInput = True And OutLineCou(GKai) > 0 And OutCheck(GKai) = False) And Not (WallInput = True And WallCou(GKai) > 0 And WallCheck(GKai) = False) Then
            GKai = 1
            Call AllFalse()
            Btn = tbToolBar.Items.Item(StringHolder.GetString(831, 1879055298, "韝ċ﹄"))
            Btn.Checked = True '「1階」メニュー.checked = True
            Btn = tbToolBar.Items.Item(StringHolder.GetString(832, 1879055306, "钛ɉﴅ"))
            Btn.Checked = False '「2階」メニュー.checked = False
            Btn = tbToolBar.Items.Item(StringHolder.GetString(833, 1879055314, "冉읗㠚"))
            Btn.Checked = False '「3階」メニュー.checked = False
            mnu1F.Checked = True '「1階」メニュー.checked = True
            mnu2F.Checked = False '「2階」メニュー.checked = False
            mnu3F.Checked = False '「3階」メニュー.checked = False
            ' lDocumentCount grows on every accepted switch, even to a floor that is already open.
            lDocumentCount = lDocumentCount + 1
            CreateFloor(1)

            frmFloor(1).Show()
            ' frmMain_Activated compares this caption to decide which floor is active, so the two
            ' must stay in step.
            frmFloor(1).Text = StringHolder.GetString(834, 1879050007, "Ì楐")

            frmFloor(1).BringToFront()
            Call FloorLineShow()
        Else
            Btn = tbToolBar.Items.Item(StringHolder.GetString(835, 1879055298, "韝ċ﹄"))
            Btn.Checked = False '「1階」メニュー.checked = False
            mnu1F.Checked = False '「1階」メニュー.checked = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps one Heimen per floor index. A new one is made only when the slot is Nothing or its
    ''' window is disposed, for example after the user closed that MDI child.
    ''' </summary>
    Public Sub CreateFloor(ByVal i As Integer)
        If IsNothing(frmFloor(i)) Then
            frmFloor(i) = New Heimen
        ElseIf frmFloor(i).IsDisposed Then
            frmFloor(i) = New Heimen
        End If
    End Sub

    Public Sub mnu2F_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu2F.Click, 階_２.Click
        Dim Btn As System.Windows.Forms.ToolStripButton

        If Not (OutLineInput = True And OutLineCou(GKai) > 0 And OutCheck(GKai) = False) And Not (WallInput = True And WallCou(GKai) > 0 And WallCheck(GKai) = False) Then
            GKai = 2
            Call AllFalse()
            Btn = tbToolBar.Items.Item(StringHolder.GetString(836, 1879055298, "韝ċ﹄"))
            Btn.Checked = False '「1階」メニュー.checked = False
            Btn = tbToolBar.Items.Item(StringHolder.GetString(837, 1879055306, "钛ɉﴅ"))
            Btn.Checked = True '「2階」メニュー.checked = True
            Btn = tbToolBar.Items.Item(StringHolder.GetString(838, 1879055314, "冉읗㠚"))
            Btn.Checked = False '「3階」メニュー.checked = False
            mnu1F.Checked = False '「1階」メニュー.checked = False
            mnu2F.Checked = True '「2階」メニュー.checked = True
            mnu3F.Checked = False '「3階」メニュー.checked = False
            lDocumentCount = lDocumentCount + 1
            CreateFloor(2)

            frmFloor(2).Show()
            frmFloor(2).Text = StringHolder.GetString(839, 1879050365, "鷊" & ChrW(&HF457))
            frmFloor(2).BringToFront()
            Call FloorLineShow()
        Else
            Btn = tbToolBar.Items.Item(StringHolder.GetString(840, 1879055306, "钛ɉﴅ"))
            Btn.Checked = False '「2階」メニュー.checked = False
            mnu2F.Checked = False '「2階」メニュー.checked = False
        End If
    End Sub

    Public Sub mnu3F_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu3F.Click, 階_３.Click
        Dim Btn As System.Windows.Forms.ToolStripButton
        If Not (OutLineInput = True And OutLineCou(GKai) > 0 And OutCheck(GKai) = False) And Not (WallInput = True And WallCou(GKai) > 0 And WallCheck(GKai) = False) Then
            GKai = 3
            Call AllFalse()
            Btn = tbToolBar.Items.Item(StringHolder.GetString(841, 1879055298, "韝ċ﹄"))
            Btn.Checked = False '「1階」メニュー.checked = False
            Btn = tbToolBar.Items.Item(StringHolder.GetString(842, 1879055306, "钛ɉﴅ"))
            Btn.Checked = False '「2階」メニュー.checked = False
            Btn = tbToolBar.Items.Item(StringHolder.GetString(843, 1879055314, "冉읗㠚"))
            Btn.Checked = True '「3階」メニュー.checked = True
            mnu1F.Checked = False '「1階」メニュー.checked = False
            mnu2F.Checked = False '「2階」メニュー.checked = False
            mnu3F.Checked = True '「3階」メニュー.checked = True
            lDocumentCount = lDocumentCount + 1
            ' Only floor 3 guards its window set-up. A failure resets lDocumentCount to 0 and
            ' leaves the floor 3 checks already set above.
            Try
                CreateFloor(3)

                frmFloor(3).Show()
                frmFloor(3).Text = StringHolder.GetString(844, 1879050423, "랂" & ChrW(&HDE1C))
                frmFloor(3).BringToFront()
                Call FloorLineShow()
            Catch ex As Exception
                lDocumentCount = 0
            End Try

        Else
            Btn = tbToolBar.Items.Item(StringHolder.GetString(845, 1879055314, "冉읗㠚"))
            Btn.Checked = False '「3階」メニュー.checked = False
            mnu3F.Checked = False '「3階」メニュー.checked = False
        End If
    End Sub

    Public Sub mnuGeneral_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGeneral.Click, 概要の入力.Click
        ' Shows the default frmGeneral instance modally. After mnuFileNew sets it to Nothing, this
        ' creates a new one.
        frmGeneral.ShowDialog()

    End Sub

    Public Sub mnumakeColumn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnumakeColumn.Click, 柱の入力.Click
        Dim Btn As System.Windows.Forms.ToolStripButton
        ' Resume Next lets the caption test pass over errors such as there being no active child.
        ' Trapping is switched off once a floor window is confirmed.
        On Error Resume Next
        ' Only the three floor captions count; with any other active child the column button is
        ' simply unchecked.
        If Not (ActiveMdiChild.Text = StringHolder.GetString(846, 1879050007, "Ì楐") Or ActiveMdiChild.Text = StringHolder.GetString(847, 1879050365, "鷊" & ChrW(&HF457)) Or ActiveMdiChild.Text = StringHolder.GetString(848, 1879050423, "랂" & ChrW(&HDE1C))) Then
            Btn = 柱の入力
            Btn.Checked = False
        Else
            On Error GoTo 0
            If Not (OutLineInput = True And OutLineCou(GKai) > 0 And OutCheck(GKai) = False) And Not (WallInput = True And WallCou(GKai) > 0 And WallCheck(GKai) = False) Then
                ' Each click toggles column input. From off, it resets every mode, shows Toolbar1
                ' and the column frames and sets ColInput. From on, AllFalse switches it off.
                If ColInput = False Then
                    Call AllFalse()
                    Call FrameInput()
                    Toolbar1.Visible = True
                    Btn = 柱の入力
                    Btn.Checked = True
                    mnumakeColumn.Checked = True
                    FrameCol.Visible = True
                    FrameTWall.Visible = True
                    FrameCol.Enabled = True
                    ColInput = True '    変列.value = True
                Else
                    Call AllFalse()
                End If
            Else
                Btn = 柱の入力
                Btn.Checked = False
                mnumakeColumn.Checked = False
            End If
            ' Any click while a floor is active marks the data unsaved, so AskSave and FormClosing
            ' prompt whenever TableCHK is also set.
            SaveCHK = False '    セーブ可.Value = False
        End If


    End Sub

End Class
