Option Strict Off
Option Explicit On
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "手動で変更"
#End Region

#Region "印刷"
    Public Sub mnumakeTWall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnumakeTWall.Click, 腰壁の入力.Click

        'UPGRADE_WARNING: On Error ステートメントが見つかりました。メソッド内で on error を使用する場合、'デフォルトのエラー処理の範囲を変更します。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="24EAF422-30D0-4171-92D8-DA43A856FBAE"' をクリックしてください。
        On Error Resume Next
        ' Error trapping is switched off only around this caption test, so it raises nothing when
        ' there is no active child window. A window whose caption is any of these three names
        ' refuses this mode and has its check mark cleared.
        If ActiveMdiChild.Text = "WEE2013" Or ActiveMdiChild.Text = "ELLERO" Or ActiveMdiChild.Text = "WEE2011" Then
            腰壁の入力.Checked = False
            Exit Sub
        End If
        'UPGRADE_WARNING: On Error ステートメントが見つかりました。メソッド内で on error を使用する場合、'デフォルトのエラー処理の範囲を変更します。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="24EAF422-30D0-4171-92D8-DA43A856FBAE"' をクリックしてください。
        On Error GoTo 0
        ' Unlike the outline and wall handlers, this guard does not look at OutCheck or WallCheck.
        ' The mode is refused whenever outline mode or wall mode is on and the current floor
        ' already has entries of that kind, and both check marks are then cleared.
        If (OutLineInput And OutLineCou(GKai) > 0) = False Then
            If (WallInput And WallCou(GKai) > 0) = False Then
                ' Turning the mode on shows the toolbar, OLEWall, FrameCol and an enabled
                ' FrameTWall. A click while the mode is on only calls AllFalse.
                If TWallInput = False Then
                    Call AllFalse()
                    Call FrameInput()
                    Toolbar1.Visible = True
                    OLEWall.Visible = True
                    腰壁の入力.Checked = True
                    mnumakeTWall.Checked = True
                    FrameCol.Visible = True
                    FrameTWall.Visible = True
                    FrameTWall.Enabled = True
                    TWallInput = True
                Else
                    Call AllFalse()
                End If
            Else
                腰壁の入力.Checked = False
                mnumakeTWall.Checked = False
            End If
        Else
            腰壁の入力.Checked = False
            mnumakeTWall.Checked = False
        End If
        ' SaveCHK is cleared on every path here, including a refused click.
        SaveCHK = False
    End Sub
#End Region
#Region "障子格子"
    Public Sub mnuRekka_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRekka.Click, 劣化度の入力.Click
        ' Any existing Rekka form is closed and disposed first. The dialog is then shown modally,
        ' so this handler returns only after it closes.
        If (IsNothing(Rekka) = False) Then
            Rekka.Close()
            Rekka.Dispose()
        End If
        Call Rekka.ShowDialog()
    End Sub
#End Region
#Region "全体表示"


    ''' <summary>
    ''' Any error while clearing or redrawing jumps to L0 and ends the handler without a message.
    ''' The picture is cleared only when a window exists for the current floor; FloorLineShow then
    ''' draws the plan again.
    ''' </summary>
    Public Sub mnuReShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReShow.Click, 再表示.Click
        'UPGRADE_WARNING: On Error ステートメントが見つかりました。メソッド内で on error を使用する場合、'デフォルトのエラー処理の範囲を変更します。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="24EAF422-30D0-4171-92D8-DA43A856FBAE"' をクリックしてください。
        On Error GoTo L0

        '平面図
        If (frmFloor(GKai) Is Nothing = False) Then
            'UPGRADE_WARNING: オブジェクト frmFloor(GKai).HeimenPic.Cls に既定のプロパティが存在するかどうかを確認できません。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
            PictureBoxHelper.CLS(frmFloor(GKai).HeimenPic)
        End If
        Call FloorLineShow()
        'UPGRADE_WARNING: On Error ステートメントが見つかりました。メソッド内で on error を使用する場合、'デフォルトのエラー処理の範囲を変更します。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="24EAF422-30D0-4171-92D8-DA43A856FBAE"' をクリックしてください。
        On Error GoTo 0
        ' Exit Sub keeps the normal path from running into the error label.
        Exit Sub
L0:
    End Sub
#End Region

    Private Sub Option2_Click()

    End Sub

    Private Sub Opt_SH_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_SH_1.CheckedChanged, Opt_SH_2.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as for the one being set.
        ' Acting only when Checked is True runs the handler once per choice.
        If eventSender.Checked Then
            Dim Index As Short = 0
            'UPGRADE_WARNING: イベント Opt_SH.CheckedChanged はコントロールが初期コントロールとして最初に作成されるときに発生します。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' をクリックしてください。
            Dim eventSenderTmp As System.Windows.Forms.RadioButton = CType(eventSender, System.Windows.Forms.RadioButton)
            Dim Opt_SHElm As System.Windows.Forms.RadioButton
            For	Each Opt_SHElm In  Opt_SH
                If Opt_SHElm.Equals(eventSenderTmp) Then Exit For
                Index = Index + 1
            Next Opt_SHElm

            ' The first Opt_SH button means SinHo is False, and any other button means True.
            If Me.Opt_SH(0).Checked = True Then
                SinHo = False
            Else
                SinHo = True
            End If

            ' In change mode the element being edited is redrawn with the new SinHo by rerunning
            ' the current mode's handler. Walls use WallNN. Columns and TWall elements call their
            ' option handler with the checked button, because those handlers act only when the
            ' sender is checked.
            If ChangeInput Then
                If WallInput Then
                    Call WallNN()
                ElseIf ColInput Then
                    Dim i As Short
                    For i = 0 To 5
                        If OptionCol(i).Checked = True Then Exit For
                    Next i
                    Call OptionCol_CheckedChanged(OptionCol(i), New System.EventArgs())
                ElseIf TWallInput Then
                    Dim i As Short
                    For i = 0 To 5
                        If OptionTW(i).Checked = True Then Exit For
                    Next i
                    Call OptionTW_CheckedChanged(OptionTW(i), New System.EventArgs())
                End If
            End If
        End If
    End Sub

    Private Sub OptionCol_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionCol_1.CheckedChanged, OptionCol_2.CheckedChanged, OptionCol_3.CheckedChanged, OptionCol_4.CheckedChanged, OptionCol_5.CheckedChanged, OptionCol_6.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = 0
            'UPGRADE_WARNING: イベント OptionCol.CheckedChanged はコントロールが初期コントロールとして最初に作成されるときに発生します。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' をクリックしてください。
            Dim eventSenderTmp As System.Windows.Forms.RadioButton = CType(eventSender, System.Windows.Forms.RadioButton)
            Dim OptionColElm As System.Windows.Forms.RadioButton
            For	Each OptionColElm In  OptionCol
                If OptionColElm.Equals(eventSenderTmp) Then Exit For
                Index = Index + 1
            Next OptionColElm

            Dim i As Object
            ' ColSize becomes the index 0..5 of the checked column option.
            For	i = 0 To 5
                If OptionCol(i).Checked = True Then
                    ColSize = CShort(i)
                    Exit For
                End If
            Next i

            ' Only in change mode with column input is column ChangeIndex of floor GKai redrawn,
            ' at its stored centre ColLine(GKai,0,…) and ColLine(GKai,1,…).
            If ChangeInput And ColInput Then
                'UPGRADE_WARNING: オブジェクト x の下限を設定できません。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="B68FB4EF-2E0E-4AAA-BB1B-E46716810CAD"' をクリックしてください。
                Dim x As Object = ColLine(GKai, 0, ChangeIndex)
                'UPGRADE_WARNING: オブジェクト y の下限を設定できません。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="B68FB4EF-2E0E-4AAA-BB1B-E46716810CAD"' をクリックしてください。
                Dim y As Short = ColLine(GKai, 1, ChangeIndex)
                With frmFloor(GKai)
                    ' Field 17 is -1 when the column was stored with SinHo True. Drawing the same
                    ' 95-unit circle again with the NOTXOR pen removes the old one, because
                    ' applying that raster operation twice restores the original pixels. The pen
                    ' then goes back to copy mode.
                    If ColLine(GKai, 17, ChangeIndex) = -1 Then
                        .HeimenDraw.DrawMode = BinaryRasterOpMode.R2_NOTXORPEN
                        .HeimenDraw.DrawWidth = 1
                        .HeimenDraw.DrawStyle = 6
                        .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSTransparent
                        .HeimenDraw.Circle(x, y, 95, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                        .HeimenDraw.DrawMode = BinaryRasterOpMode.R2_COPYPEN
                    End If
                    ' Each case first paints a white-filled, white-edged square from x-60,y-60 to
                    ' x+60,y+60, which wipes the previous symbol. It then draws its own mark: 0 a
                    ' cross, 1 a black outline, 2 an outline with a 22-unit circle, 3 an outline
                    ' with a cross, 4 an outline filled with &HC0C0C0, and 5 an outline filled
                    ' black.
                    Select Case ColSize
                        Case 0 '外柱無し
                            .HeimenDraw.DrawWidth = 2
                            .HeimenDraw.DrawStyle = 6
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
                            .HeimenDraw.FillColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
                            .HeimenDraw.Line(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                            .HeimenDraw.Line(x + 60, y - 60, x - 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))

                        Case 1 '土間仕舞
                            .HeimenDraw.DrawWidth = 2
                            .HeimenDraw.DrawStyle = 6
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
                            .HeimenDraw.FillColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))

                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSTransparent
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                        Case 2 '柱
                            .HeimenDraw.DrawWidth = 2
                            .HeimenDraw.DrawStyle = 6
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
                            .HeimenDraw.FillColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSTransparent
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                            .HeimenDraw.DrawWidth = 2
                            .HeimenDraw.Circle(x, y, 22, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                        Case 3 '洋室仕舞
                            .HeimenDraw.DrawWidth = 2
                            .HeimenDraw.DrawStyle = 6
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
                            .HeimenDraw.FillColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))

                            .HeimenDraw.FillColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSTransparent

                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                            .HeimenDraw.Line(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                            .HeimenDraw.Line(x + 60, y - 60, x - 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                        Case 4 '洋風仕舞（洋）
                            .HeimenDraw.DrawWidth = 2
                            .HeimenDraw.DrawStyle = 6
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
                            .HeimenDraw.FillColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
                            .HeimenDraw.FillColor = &HC0C0C0
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                        Case 5 '洋風仕舞（和）
                            .HeimenDraw.DrawWidth = 2
                            .HeimenDraw.DrawStyle = 6
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
                            .HeimenDraw.FillColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
                            .HeimenDraw.FillColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                            .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSSolid
                            .HeimenDraw.Rectangle(x - 60, y - 60, x + 60, y + 60, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                    End Select

                    '新用印表示の場合
                    If SinHo Then
                        ' With SinHo the 95-unit circle is drawn around the symbol. This is the
                        ' same circle the NOTXOR step above removes on the next change.
                        .HeimenDraw.DrawWidth = 1 '枠線1mm
                        .HeimenDraw.FillStyle = GDIConst.FillStyleType.vbFSTransparent
                        .HeimenDraw.Circle(x, y, 95, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black))
                    End If
                    ' The new size goes in field 2. SinHo goes in field 17 as -1 for True or 0 for
                    ' False, which the -1 test above reads on the next redraw.
                    ColLine(GKai, 2, ChangeIndex) = ColSize
                    ColLine(GKai, 17, ChangeIndex) = CShort(SinHo)
                End With
            End If
        End If
    End Sub

    Private Sub OptionTK_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionTK_1.CheckedChanged, OptionTK_2.CheckedChanged
        If eventSender.Checked Then
            Dim i As Short
            ' The two OptionTK buttons choose the range. TWallSize is the checked OptionTW index i
            ' as it is (0..5) or i+10 (10..15). For example, the third OptionTW button with
            ' OptionTK(1) gives 12.
            For	i = 0 To 5
                If OptionTW(i).Checked = True Then
                    If OptionTK(0).Checked = True Then
                        TWallSize = i
                    ElseIf OptionTK(1).Checked = True Then

                        TWallSize = i + 10
                    End If
                    Exit For
                End If
            Next i

            ' In change mode the TWall handler is rerun with the checked OptionTW button. It
            ' recomputes TWallSize the same way and redraws the element.
            If ChangeInput And TWallInput Then
                Call OptionTW_CheckedChanged(OptionTW(i), New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub OptionTW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionTW_1.CheckedChanged, OptionTW_2.CheckedChanged, OptionTW_3.CheckedChanged, OptionTW_4.CheckedChanged, OptionTW_5.CheckedChanged, OptionTW_6.CheckedChanged
        If eventSender.Checked Then
            Dim i As Object
            For	i = 0 To 5
                If OptionTW(i).Checked = True Then
                    If OptionTK(0).Checked = True Then
                        TWallSize = CShort(i)
                    ElseIf OptionTK(1).Checked = True Then
                        TWallSize = CShort(i + 10)
                    End If
                    Exit For
                End If
            Next i
            Dim no As Short
            Dim Index As Object
            ' Only in change mode with TWall input is element ChangeIndex of the current floor
            ' redrawn, between its stored end points TWallLine(no,0..3,Index).
            If ChangeInput And TWallInput Then
                no = GKai
                Index = ChangeIndex
                With frmFloor(no)
                    .HeimenDraw.DrawMode = BinaryRasterOpMode.R2_NOTXORPEN
                    .HeimenDraw.DrawWidth = 5
                    .HeimenDraw.DrawStyle = 0
                    Dim x1, x2, y1 As Object
                    Dim y2 As Short
                    'UPGRADE_WARNING: オブジェクト x1 の下限を設定できません。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="B68FB4EF-2E0E-4AAA-BB1B-E46716810CAD"' をクリックしてください。
                    x1 = TWallLine(no, 0, Index)
                    'UPGRADE_WARNING: オブジェクト y1 の下限を設定できません。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="B68FB4EF-2E0E-4AAA-BB1B-E46716810CAD"' をクリックしてください。
                    y1 = TWallLine(no, 1, Index)
                    'UPGRADE_WARNING: オブジェクト x2 の下限を設定できません。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="B68FB4EF-2E0E-4AAA-BB1B-E46716810CAD"' をクリックしてください。
                    x2 = TWallLine(no, 2, Index)
                    'UPGRADE_WARNING: オブジェクト y2 の下限を設定できません。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="B68FB4EF-2E0E-4AAA-BB1B-E46716810CAD"' をクリックしてください。
                    y2 = TWallLine(no, 3, Index)
                    ' The line is drawn 5 units wide, first with the NOTXOR pen and then again in
                    ' copy mode in the same colour, so it ends up solid whatever lay beneath it.
                    .HeimenDraw.Line(x1, y1, x2, y2, &H80000002)
                    .HeimenDraw.DrawMode = BinaryRasterOpMode.R2_COPYPEN
                    .HeimenDraw.Line(x1, y1, x2, y2, &H80000002)

                    ' With SinHo a 1-unit white line runs along the thick line, and the label
                    ' LNTK(Index) shows white text on black. Without SinHo the label is black text
                    ' on white.
                    If SinHo Then
                        .HeimenDraw.DrawWidth = 1 '枠線1mm
                        .HeimenDraw.Line(x1, y1, x2, y2, System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White))
                        .LNTK(CShort(Index)).BackColor = System.Drawing.Color.Black
                        .LNTK(CShort(Index)).ForeColor = System.Drawing.Color.White
                    Else
                        .LNTK(CShort(Index)).BackColor = System.Drawing.Color.White
                        .LNTK(CShort(Index)).ForeColor = System.Drawing.Color.Black

                    End If

                    ' Both ranges give the same label number. TWallSize 2 gives 2+1 and TWallSize
                    ' 12 gives 12-10+1, so both labels read 階段下3帖間.
                    If TWallSize < 10 Then
                        frmFloor(no).LNTK(CShort(Index)).Text = "階段下" & CStr(TWallSize + 1) & "帖間"
                    Else
                        frmFloor(no).LNTK(CShort(Index)).Text = "階段下" & CStr(TWallSize - 10 + 1) & "帖間"
                    End If

                    ' Field 4 keeps the size with its range offset. Field 5 holds SinHo as -1 or
                    ' 0, the same convention as column field 17.
                    TWallLine(no, 4, Index) = TWallSize

                    If SinHo Then
                        TWallLine(no, 5, Index) = -1
                    Else
                        TWallLine(no, 5, Index) = 0
                    End If
                End With
                ' ColShow runs only after the stored fields are updated.
                Call ColShow()
            End If
        End If
    End Sub

End Class
