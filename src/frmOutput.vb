' Shows a multi-page result with one picture control per page, lets the user page and scroll
' through it, and takes entries on the last page. PageNo is 1-based and picks the visible picture:
' a page before PageCount uses KekkaPic(PageNo), and the last page uses KekkaPic(0), a mapping
' each handler works out again. The paging buttons, the mouse wheel and the scroll bars all hide
' one picture, show another and place it from the bar values, and LabelPage_Click then refreshes
' the counter and the button states. On the last page, clicks in fixed twip regions open option
' buttons or a text box whose values go to KinyuB and KinyuC at index BC, and SubFalse closes them
' and redraws the page through PageLast.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmOutput
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Current page, 1-based, from 1 to PageCount; it is set to 1 on load and changed only by the
    ''' paging code.
    ''' </summary>
    Dim PageNo As Short
    ''' <summary>
    ''' Index of the entry group being edited. KekkaPic_MouseDown sets it before it opens an editor,
    ''' and the option and text handlers use it as the index into KinyuB and KinyuC.
    ''' </summary>
    Dim BC As Short

	''' <summary>
	''' Steps back one page. With PageCount 3, going from page 3 to page 2 hides KekkaPic(0) and
	''' shows KekkaPic(2); on page 1 nothing happens.
	''' </summary>
	Private Sub CommandLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandLast.Click
		
        Dim I As Short
        If PageNo < PageCount Then
            I = PageNo
        Else
            I = 0
        End If
        If PageNo > 1 Then
            If PageNo < PageCount Then
                I = PageNo
            Else
                I = 0
            End If
            KekkaPic(I).Visible = False
            PageNo = PageNo - 1
            If PageNo < PageCount Then
                I = PageNo
            Else
                I = 0
            End If
            ' The new page starts 120 twips from the top and keeps the horizontal offset that
            ' HScroll1 already has.
            KekkaPic(I).Visible = True
            KekkaPic(I).Top = Twips2Pixels(120)
            KekkaPic(I).Left = Twips2Pixels(0 - HScroll1.Value + 120)
            'ADD 2011/07/19
            If VScroll1.Visible Then VScroll1.Value = 1
            LabelPage_Click(LabelPage, New System.EventArgs())
        End If

	End Sub
	
	''' <summary>
	''' Steps forward one page, doing the reverse of CommandLast_Click. On the last page nothing
	''' happens, so the wheel and the bottom of the vertical bar stop there.
	''' </summary>
	Private Sub CommandNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandNext.Click
        Dim I As Short
        If PageNo < PageCount Then
            I = PageNo
        Else
            I = 0
        End If
        If PageNo < PageCount Then
            If PageNo < PageCount Then
                I = PageNo
            Else
                I = 0
            End If
            KekkaPic(I).Visible = False
            PageNo = PageNo + 1
            If PageNo < PageCount Then
                I = PageNo
            Else
                I = 0
            End If
            KekkaPic(I).Visible = True
            KekkaPic(I).Top = Twips2Pixels(120)
            KekkaPic(I).Left = Twips2Pixels(0 - HScroll1.Value + 120)
            'ADD 2011/07/19
            If VScroll1.Visible Then VScroll1.Value = 1
            LabelPage_Click(LabelPage, New System.EventArgs())
        End If
	End Sub
	
	Private Sub ctlHookWheel2_HookWheel(ByRef Direct As Short, ByRef Button As Short, ByRef midButton As Short)
        
	End Sub

	Private Sub frmOutput_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
	End Sub
	
	Private Sub frmOutput_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        ' Turns the input method editor on for Text1, the entry box opened on the last page.
        Text1.ImeMode = System.Windows.Forms.ImeMode.[On]
        ' The counter and button states must be set before the first display, because later code
        ' acts on the enabled buttons and on PageNo.
        PageNo = 1 : LabelPage_Click(LabelPage, New System.EventArgs())
        ' The handler goes on the form and, through MouseWheelSetting, on every nested control, so
        ' the wheel works wherever the pointer is.
        AddHandler Me.MouseWheel, AddressOf MouseWheelHandling
        Call MouseWheelSetting(Me)
        '-------------------------------------------------------------------
        '描画領域の設定
        '-------------------------------------------------------------------
        Pic.Left = 8
        Pic.Top = 8
        Pic.Width = _KekkaPic_0.Width
        Pic.Height = _KekkaPic_0.Height
        Pic.SendToBack()
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first and attaches MouseWheelHandling to each control, so one
    ''' rotation can reach the handler from a child and again from its parent.
    ''' </summary>
    Private Sub MouseWheelSetting(ByVal parentCtr As Control)

        ' ページ上の各コントロールにスクロールイベントを登録する
        For Each ctr As Control In parentCtr.Controls

            AddHandler ctr.MouseWheel, AddressOf MouseWheelHandling
            '子オブジェクトが存在する場合は再帰的に呼び出し
            MouseWheelSetting(ctr)
        Next

    End Sub
    Private WheelDone As Boolean
    ''' <summary>
    ''' Clears the once-per-rotation flag. It is queued through BeginInvoke, so it runs only after
    ''' every event raised by the current rotation has been handled.
    ''' </summary>
    Private Sub WheelEnd()
        WheelDone = False
    End Sub
    Private Sub MouseWheelHandling(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' An out-of-range assignment to VScroll1.Value raises an error, and the X1 handler turns
        ' that into a move to the top or bottom end.
        On Error GoTo X1
        '親へ回された同じ回転は一度だけ扱う
        If WheelDone Then Exit Sub
        WheelDone = True : BeginInvoke(New MethodInvoker(AddressOf WheelEnd))

        Dim w1 As Integer
        ' Only the sign of Delta counts, so each notch is one step whatever its size.
        w1 = If(e.Delta > 0, 1, -1)
        If VScroll1.Visible Then
            With VScroll1
                Select Case w1
                    Case -1
                        ' Wheel down moves 100 scroll units (twips of picture) further down the
                        ' page, and wheel up moves back.
                        .Value += 100
                    Case 1
                        .Value -= 100
                End Select
                ' Setting Value does not run VScroll1_Change, so it is called here to move the
                ' picture and to page at either end.
                VScroll1_Change(.Value)
            End With
        Else
            ' With no vertical bar the whole page fits, so the wheel pages instead: down goes
            ' forward and up goes back.
            Select Case w1
                Case -1
                    CommandNext_Click(CommandNext, New System.EventArgs())
                Case 1
                    CommandLast_Click(CommandLast, New System.EventArgs())
            End Select
        End If

        Exit Sub
' At the top end the value becomes 0, which makes VScroll1_Change go to the previous page. At the
' bottom it becomes the highest value the thumb can reach, which makes VScroll1_Change go to the
' next page.
X1:
        If w1 = 1 Then
            If VScroll1.Visible Then VScroll1.Value = 0
        Else
            If VScroll1.Visible Then VScroll1.Value = VScroll1.Maximum - VScroll1.LargeChange + 1
        End If
        VScroll1_Change(VScroll1.Value)
    End Sub

    ''' <summary>
    ''' Lays out the frame, the buttons and both scroll bars for the current page picture, working
    ''' in twips and converting to pixels only for assignment. It does the same work as
    ''' frmOutput_Resize, so other code can run the layout without a resize.
    ''' </summary>
    Public Sub r_set()
        Dim I As Short
        Dim rate As Short
        If PageNo < PageCount Then
            I = PageNo
        Else
            I = 0
        End If
        '-------------------------------------------------------------------
        'エラー時は無視
        On Error Resume Next
        '-------------------------------------------------------------------
        '描画領域の設定
        With Frame1
            '-------------------------------------------------------------------
            'フレーム内のオブジェクトを表示するための適正な大きさを求める
            .Top = 0
            .Left = 0
            ' The frame leaves 1920 twips on the right for the paging buttons and the counter, but
            ' is never wider than the picture plus a 120-twip margin on each side.
            .Width = Twips2Pixels(Pixels2Twips(ClientRectangle.Width) - 120 * 16)
            If Pixels2Twips(.Width) > Pixels2Twips(KekkaPic(I).Width) + 120 * 2 Then .Width = Twips2Pixels(Pixels2Twips(KekkaPic(I).Width) + 120 * 2)
            .Height = Twips2Pixels(Pixels2Twips(ClientRectangle.Height) - Pixels2Twips(HScroll1.Height))
            '-------------------------------------------------------------------
            'コントロールボタンの位置の決定
            CommandNext.Left = Twips2Pixels(Pixels2Twips(Frame1.Width) + 120 * 4)
            CommandLast.Left = Twips2Pixels(Pixels2Twips(Frame1.Width) + 120 * 4)
            LabelPage.Left = Twips2Pixels(Pixels2Twips(Frame1.Width) + 120 * 6)
        End With
        '-------------------------------------------------------------------
        'スクロールバーの設定
        With HScroll1
            .Top = Frame1.Height
            .Left = Frame1.Left
            .Width = Frame1.Width

            '----------------------------------------
            .Maximum = Pixels2Twips(KekkaPic(I).Width) - Pixels2Twips(Frame1.Width) + 120 * 2 + .LargeChange - 1
            ' The next three lines keep the reachable range unchanged while making LargeChange one
            ' fifth of it. With 3240, rate is 648, Maximum becomes 3240 plus 648 minus 1, which is
            ' 3887, and the range is still 3887 minus 648 plus 1, which is 3240.
            rate = (.Maximum - .LargeChange + 1) / 5
            .Maximum = .Maximum + rate - .LargeChange
            .LargeChange = rate
            .SmallChange = .LargeChange / 2
            ' If there is no overflow, the bar is hidden and the frame takes the full client
            ' height.
            If .Maximum - .LargeChange + 1 > 0 Then
                .Visible = True
                Frame1.Height = Twips2Pixels(Pixels2Twips(ClientRectangle.Height) - Pixels2Twips(.Height))
            Else
                .Visible = False
                Frame1.Height = ClientRectangle.Height
            End If
            '----------------------------------------
        End With
        '-------------------------------------------------------------------
        'スクロールバーの設定
        With VScroll1
            .Visible = True
            .Top = 0
            .Left = Frame1.Width
            .Height = Frame1.Height
            '------------------------------------------------------
            .Maximum = Pixels2Twips(KekkaPic(I).Height) + 120 * 2 - Pixels2Twips(Frame1.Height) + .LargeChange - 1
            ' The vertical page step is one tenth of the overflow, using the same arrangement as
            ' the horizontal bar.
            rate = (.Maximum - .LargeChange + 1) / 10
            .Maximum = .Maximum + rate - .LargeChange
            .LargeChange = rate
            .SmallChange = .LargeChange / 2
            If .Maximum - .LargeChange + 1 > 0 Then
                .Visible = True
            Else
                .Visible = False
                ' Without a vertical bar, the frame widens by 240 twips into the space the bar
                ' would have used.
                Frame1.Width = Twips2Pixels(Pixels2Twips(Frame1.Width) + 120 * 2)
            End If

        End With
        ' On page 1, stepping forward and then back leaves PageNo at 1 but shows and places page 1
        ' again and refreshes the counter. With a single page, both calls do nothing.
        If PageNo = 1 Then CommandNext_Click(CommandNext, New System.EventArgs()) : CommandLast_Click(CommandLast, New System.EventArgs())
        KekkaPic(I).Focus()

    End Sub
    ''' <summary>
    ''' Runs the same layout as r_set each time the form changes size, so the frame, the buttons and
    ''' the scroll bars follow the client area.
    ''' </summary>
    Private Sub frmOutput_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        Dim I As Short
        Dim rate As Short
        '-------------------------------------------------------------------
        If PageNo < PageCount Then
            I = PageNo
        Else
            I = 0
        End If
        '-------------------------------------------------------------------
        'エラー時は無視
        On Error Resume Next
        '-------------------------------------------------------------------
        '描画領域の設定
        With Frame1
            '-------------------------------------------------------------------
            'フレーム内のオブジェクトを表示するための適正な大きさを求める
            .Top = 0
            .Left = 0
            .Width = Twips2Pixels(Pixels2Twips(ClientRectangle.Width) - 120 * 16)
            If Pixels2Twips(.Width) > Pixels2Twips(KekkaPic(I).Width) + 120 * 2 Then .Width = Twips2Pixels(Pixels2Twips(KekkaPic(I).Width) + 120 * 2)
            .Height = Twips2Pixels(Pixels2Twips(ClientRectangle.Height) - Pixels2Twips(HScroll1.Height))
            '-------------------------------------------------------------------
            'コントロールボタンの位置の決定
            CommandNext.Left = Twips2Pixels(Pixels2Twips(Frame1.Width) + 120 * 4)
            CommandLast.Left = Twips2Pixels(Pixels2Twips(Frame1.Width) + 120 * 4)
            LabelPage.Left = Twips2Pixels(Pixels2Twips(Frame1.Width) + 120 * 6)
        End With
        '-------------------------------------------------------------------
        'スクロールバーの設定
        With HScroll1
            .Top = Frame1.Height
            .Left = Frame1.Left
            .Width = Frame1.Width

            '----------------------------------------
            .Maximum = Pixels2Twips(KekkaPic(I).Width) - Pixels2Twips(Frame1.Width) + 120 * 2 + .LargeChange - 1
            rate = (.Maximum - .LargeChange + 1) / 5
            .Maximum = .Maximum + rate - .LargeChange
            .LargeChange = rate
            .SmallChange = .LargeChange / 2
            If .Maximum - .LargeChange + 1 > 0 Then
                .Visible = True
                Frame1.Height = Twips2Pixels(Pixels2Twips(ClientRectangle.Height) - Pixels2Twips(.Height))
            Else
                .Visible = False
                Frame1.Height = ClientRectangle.Height
            End If
            '----------------------------------------
        End With
        '-------------------------------------------------------------------
        'スクロールバーの設定
        With VScroll1
            .Visible = True
            .Top = 0
            .Left = Frame1.Width
            .Height = Frame1.Height
            '------------------------------------------------------
            .Maximum = Pixels2Twips(KekkaPic(I).Height) + 120 * 2 - Pixels2Twips(Frame1.Height) + .LargeChange - 1
            rate = (.Maximum - .LargeChange + 1) / 10
            .Maximum = .Maximum + rate - .LargeChange
            .LargeChange = rate
            .SmallChange = .LargeChange / 2
            If .Maximum - .LargeChange + 1 > 0 Then
                .Visible = True
            Else
                .Visible = False
                Frame1.Width = Twips2Pixels(Pixels2Twips(Frame1.Width) + 120 * 2)
            End If

        End With
        If PageNo = 1 Then CommandNext_Click(CommandNext, New System.EventArgs()) : CommandLast_Click(CommandLast, New System.EventArgs())
        KekkaPic(I).Focus()
    End Sub

	Private Sub frmOutput_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
	End Sub
	
	''' <summary>
	''' Moves the current picture left by the bar value, keeping a 120-twip margin. For example, a
	''' value of 600 puts its left edge at minus 480 twips.
	''' </summary>
	Private Sub HScroll1_Change(ByVal newScrollValue As Integer)
		
        Dim I As Short
        If PageNo < PageCount Then
            I = PageNo
        Else
            I = 0
        End If
        KekkaPic(I).Left = Twips2Pixels(0 - newScrollValue + 120)
        KekkaPic(I).Focus()
		
	End Sub
	
	''' <summary>
	''' The mouse position is converted to twips and tested against fixed regions of the last page,
	''' which is drawn in KekkaPic(0). Clicks on earlier pages are ignored.
	''' </summary>
	Private Sub KekkaPic_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles KekkaPic.MouseDown
        Dim X As Single = Pixels2Twips(eventArgs.X)
        Dim Y As Single = Pixels2Twips(eventArgs.Y)
        Dim I As Short = KekkaPic.GetIndex(eventSender)
        Dim J As Short
        If PageNo <> PageCount Then Exit Sub
        ' Left-column regions list choices. Each opens option buttons for a group: 5 for group 0,
        ' 4 for group 1 and 8 for group 2.
        If X > 5484 And X < 6444 And Y > 2609 And Y < 4409 Then
            SubFalse()
            BC = 0
            For J = 1 To 5
                On Error Resume Next
                ' Loading an element that already exists raises an error, which is skipped, so the
                ' existing button is reused.
                OptK.Load(J)
                On Error GoTo 0
                OptK(J).Visible = True
                OptK(J).Left = Twips2Pixels(5892)
                ' Buttons are placed on a 360-twip grid. In group 0, J=1 gives 989 plus 4.5 times
                ' 360 plus 120, which is 2729 twips, just inside that group's band of 2609 to
                ' 4409.
                OptK(J).Top = Twips2Pixels(989 + (3.5 + J) * 360 + 120) - 3
            Next J
            ' Checks the button stored for this group, so earlier choices show again when the
            ' group reopens.
            J = KinyuB(BC)
            OptK(J).Checked = True
        ElseIf X > 5484 And X < 6444 And Y > 5129 And Y < 6569 Then
            SubFalse()
            BC = 1
            For J = 1 To 4
                On Error Resume Next
                OptK.Load(J)
                On Error GoTo 0
                OptK(J).Visible = True
                OptK(J).Left = Twips2Pixels(5892)
                OptK(J).Top = Twips2Pixels(989 + (10.5 + J) * 360 + 120) - 3
            Next J
            J = KinyuB(BC)
            OptK(J).Checked = True
        ElseIf X > 5484 And X < 6444 And Y > 7289 And Y < 10169 Then
            SubFalse()
            BC = 2
            For J = 1 To 8
                On Error Resume Next
                OptK.Load(J)
                On Error GoTo 0
                OptK(J).Visible = True
                OptK(J).Left = Twips2Pixels(5892)
                OptK(J).Top = Twips2Pixels(989 + (16.5 + J) * 360 + 120) - 3
            Next J
            J = KinyuB(BC)
            OptK(J).Checked = True

        ElseIf X > 6444 And X < 10764 And Y > 2609 And Y < 4409 Then
            SubFalse()
            BC = 0
            ToolTip1.SetToolTip(Text1, "勤務先名や住所など")
            Text1.Top = Twips2Pixels(2609)
            Text1.Left = Twips2Pixels(6444)
            Text1.Width = Twips2Pixels(120 * 36)
            Text1.Height = Twips2Pixels(120 * 15)
            Text1.Visible = True
            ' The text is loaded before Focus, so the TextChanged that it raises does not clear
            ' SaveCHK.
            Text1.Text = KinyuC(BC)
            Text1.Focus()
        ElseIf X > 6444 And X < 10764 And Y > 5129 And Y < 6569 Then
            SubFalse()
            BC = 1
            ToolTip1.SetToolTip(Text1, "お名前")
            Text1.Top = Twips2Pixels(5129)
            Text1.Left = Twips2Pixels(6444)
            Text1.Width = Twips2Pixels(120 * 36)
            Text1.Height = Twips2Pixels(120 * 12)
            Text1.Visible = True
            Text1.Text = KinyuC(BC)
            Text1.Focus()
        ElseIf X > 6444 And X < 10764 And Y > 7289 And Y < 9809 Then
            SubFalse()
            BC = 2
            ToolTip1.SetToolTip(Text1, "本部などの勤務先")
            Text1.Top = Twips2Pixels(7289)
            Text1.Left = Twips2Pixels(6444)
            Text1.Width = Twips2Pixels(120 * 36)
            Text1.Height = Twips2Pixels(120 * 24)
            Text1.Visible = True
            Text1.Text = KinyuC(BC)
            Text1.Focus()
        ElseIf X > 684 And X < 10764 And Y > 13373 And Y < 14309 Then
            SubFalse()
            BC = 3
            ToolTip1.SetToolTip(Text1, "テスト中です")
            Text1.Top = Twips2Pixels(13373)
            Text1.Left = Twips2Pixels(683.9)
            Text1.Width = Twips2Pixels(120 * 84)
            Text1.Height = Twips2Pixels(120 * 7.5)
            Text1.Visible = True
            Text1.Text = KinyuC(BC)
            Text1.Focus()
        Else
            SubFalse()
        End If
    End Sub
    ''' <summary>
    ''' Closes any open editor. If option buttons were loaded or Text1 was visible, it clears
    ''' KekkaPic(0) and redraws the last page with PageLast, so the entered values appear on the
    ''' picture. If nothing was open, it returns without redrawing.
    ''' </summary>
    Private Sub SubFalse()
        Dim JFLG As Boolean
        Dim CY As Integer, CX As Integer

        JFLG = False
        '---------------------------------
        On Error Resume Next
        ' A count of 1 means that only the design-time element exists. Otherwise elements 1 to 8
        ' are unloaded, and errors for indexes never loaded are skipped.
        If OptK.Count <> 1 Then
            Dim I As Integer

            For I = 1 To 8
                OptK.Unload(I)
            Next I
            JFLG = True
        End If
        On Error GoTo 0
        If Not JFLG Then JFLG = Text1.Visible
        '---------------------------------
        Text1.Visible = False
        If Not JFLG Then Exit Sub

        ' The position is saved before the clear and redraw and put back after them, so the page
        ' stays where the user had scrolled it.
        CY = KekkaPic(0).Top
        CX = KekkaPic(0).Left
        PictureBoxHelper.CLS(KekkaPic(0))
        '強制書き込み
        PageLast(PageNo, 0)
        KekkaPic(0).Top = CY
        KekkaPic(0).Left = CX


    End Sub
    ''' <summary>
    ''' Shows the counter as PageNo/PageCount, for example 2/5. Back is disabled on page 1 and Next
    ''' on the last page, so both are disabled when there is only one page.
    ''' </summary>
    Private Sub LabelPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabelPage.Click
        LabelPage.Text = CStr(PageNo) & "/" & CStr(PageCount)
        If PageNo = 1 Then
            CommandLast.Enabled = False
        Else
            CommandLast.Enabled = True
        End If
        If PageNo = PageCount Then
            CommandNext.Enabled = False
        Else
            CommandNext.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the button being checked records its index, so the uncheck event of the button losing
    ''' its check changes nothing. Any change marks the data as unsaved through SaveCHK.
    ''' </summary>
    Private Sub OptK_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptK.CheckedChanged

        If eventSender.Checked Then
            Dim Index As Short = OptK.GetIndex(eventSender)
            KinyuB(BC) = Index
            SaveCHK = False
        End If
	End Sub
	
	''' <summary>
	''' Unchecking a checked button stores 0 for the group, meaning that no choice is selected.
	''' </summary>
	Private Sub OptK_DblClick(ByRef Index As Short)
        If OptK(Index).Checked Then
            OptK(Index).Checked = False
            KinyuB(BC) = 0
        End If
	End Sub
	
	Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
		
        ' Each edit is copied at once into the slot of the group that is open.
        KinyuC(BC) = Text1.Text
        If Text1.Focused Then SaveCHK = False '欄を開いて書き込んだだけでは変えない
	End Sub
	
	Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
		'隠れた後の Leave では BC が既に別の欄を指す
        If Text1.Visible Then KinyuC(BC) = Text1.Text
	End Sub
	
	''' <summary>
	''' Places the current picture 350 twips below the frame top, minus the scroll value. Reaching
	''' either end pages instead.
	''' </summary>
	Private Sub VScroll1_Change(ByVal newScrollValue As Integer)
        Dim I As Short
        If PageNo < PageCount Then
            I = PageNo
        Else
            I = 0
        End If
        Dim MVHGT As Integer = 350

        On Error Resume Next
        If newScrollValue = 0 And PageNo > 1 Then
            If PageNo > 1 Then
                If PageNo < PageCount Then
                    I = PageNo
                Else
                    I = 0
                End If
                KekkaPic(I).Visible = False
                PageNo = PageNo - 1
                If PageNo < PageCount Then
                    I = PageNo
                Else
                    I = 0
                End If
                KekkaPic(I).Visible = True
                ' The previous page is shown at its bottom: Top is set from the highest reachable
                ' value, so scrolling up continues upward through that page.
                KekkaPic(I).Top = Twips2Pixels(0 - (VScroll1.Maximum - VScroll1.LargeChange + 1) + MVHGT)
                KekkaPic(I).Left = Twips2Pixels(0 - HScroll1.Value + 120)
                'ADD START 2011/07/27
                newScrollValue = VScroll1.Maximum - VScroll1.LargeChange + 1 - 1
                VScroll1.Value = newScrollValue
                'ADD END 2011/07/27
                LabelPage_Click(LabelPage, New System.EventArgs())

            End If
        ElseIf newScrollValue = VScroll1.Maximum - VScroll1.LargeChange + 1 And PageNo < PageCount Then
            ' At the reachable bottom of any page but the last, CommandNext_Click shows the next
            ' page from its top.
            CommandNext_Click(CommandNext, New System.EventArgs())
        Else
            KekkaPic(I).Top = Twips2Pixels(0 - newScrollValue + MVHGT)
            KekkaPic(I).Left = Twips2Pixels(0 - HScroll1.Value + 120)
        End If
        KekkaPic(I).Focus()
        On Error GoTo 0
	End Sub


	''' <summary>
	''' Only EndScroll is acted on, so the picture moves once, when the thumb is released or a step
	''' ends, not during a drag.
	''' </summary>
	Private Sub HScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll
		Dim newScrollValue As Integer = eventArgs.NewValue
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				HScroll1_Change(newScrollValue)
		End Select
	End Sub
	
	''' <summary>
	''' As with HScroll1, only EndScroll moves the picture, and because VScroll1_Change can page at
	''' either end, paging happens when the scroll ends.
	''' </summary>
	Private Sub VScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles VScroll1.Scroll
		Dim newScrollValue As Integer = eventArgs.NewValue
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				VScroll1_Change(newScrollValue)
		End Select
	End Sub
End Class
