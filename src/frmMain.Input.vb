Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub mnumakeOutline_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnumakeOutline.Click, 外周の入力.Click
        ' Outside a floor-plan (Heimen) window the check mark is simply cleared. Otherwise the
        ' switch is refused while the current floor GKai is in outline mode with outline entries
        ' not yet checked (OutCheck False), or in wall mode with wall entries not yet checked
        ' (WallCheck False). A refused click sets both check marks back to the current
        ' OutLineInput state.
        If Not TypeOf ActiveMdiChild Is Heimen Then
            外周の入力.Checked = False
        ElseIf Not (OutLineInput = True And OutLineCou(GKai) > 0 And OutCheck(GKai) = False) And Not (WallInput = True And WallCou(GKai) > 0 And WallCheck(GKai) = False) Then
            ' The first click turns outline mode on after AllFalse and FrameInput. A click while
            ' the mode is on only calls AllFalse, which is how the mode is left. Both menu items
            ' share this handler, so their check marks are always set together.
            If OutLineInput = False Then
                Call AllFalse()
                Call FrameInput()
                外周の入力.Checked = True
                mnumakeOutline.Checked = True
                OutLineInput = True
            Else
                Call AllFalse()
            End If
            SaveCHK = False
        Else
            外周の入力.Checked = OutLineInput
            mnumakeOutline.Checked = OutLineInput
        End If
    End Sub

    Public Sub mnumakeWall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnumakeWall.Click, 壁の入力.Click
        If Not TypeOf ActiveMdiChild Is Heimen Then
            壁の入力.Checked = False
        ElseIf Not (OutLineInput = True And OutLineCou(GKai) > 0 And OutCheck(GKai) = False) And Not (WallInput = True And WallCou(GKai) > 0 And WallCheck(GKai) = False) Then
            ' This uses the same guard and toggle as the outline handler. Turning wall mode on
            ' also shows the toolbar and the FrameWall panel.
            If WallInput = False Then
                Call AllFalse()
                Call FrameInput()
                Toolbar1.Visible = True
                FrameWall.Visible = True
                壁の入力.Checked = True
                mnumakeWall.Checked = True
                WallInput = True
            Else
                Call AllFalse()
            End If
            SaveCHK = False
        Else
            壁の入力.Checked = WallInput
            mnumakeWall.Checked = WallInput
        End If
    End Sub

    '壁パネル: CList(0..2) は選んだ仕様の番号 (項目の先頭), 3 = 接合部, 4 = 基礎
    '(Mono raises no TextChanged when a DropDownList's choice changes: SelectedIndexChanged too)
    Private Sub WallSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WallSize_1.TextChanged, WallSize_2.TextChanged, WallSize_3.TextChanged, WallSize_1.SelectedIndexChanged, WallSize_2.SelectedIndexChanged, WallSize_3.SelectedIndexChanged
        If Not bLoaded Then Exit Sub
        ' The sender's position in the WallSize array (0..2) picks both its CList slot and its WNi
        ' count box.
        Dim n As Integer = Array.IndexOf(WallSize, eventSender)
        ' Val reads only the leading number, as the choice starts with its number. An entry like
        ' "3 ..." gives 3, and text without a leading number gives 0.
        CList(n) = Val(WallSize(n).Text)
        WNi(n).Enabled = CList(n) > 0
        ' No choice keeps a count of 0, and a chosen one gets at least 1. Setting WNi's text also
        ' raises WNi_TextChanged. The count is fixed before WallNN runs here, so WallNN sees a
        ' matching pair.
        If CList(n) = 0 Then
            WNi(n).Text = CStr(0)
        ElseIf Val(WNi(n).Text) = 0 Then
            WNi(n).Text = CStr(1)
        End If
        Call WallNN()
    End Sub

    Private Sub WNi_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WNi_1.TextChanged, WNi_2.TextChanged, WNi_3.TextChanged
        If bLoaded Then Call WallNN()
    End Sub

    Private Sub WallSetsu_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WallSetsu.SelectedIndexChanged
        If Not bLoaded Then Exit Sub
        CList(3) = WallSetsu.SelectedIndex
        Call WallNN()
    End Sub

    Private Sub Wallkiso_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Wallkiso.SelectedIndexChanged
        If Not bLoaded Then Exit Sub
        CList(4) = Wallkiso.SelectedIndex
        Call WallNN()
    End Sub

    '階のチェックと GKai はアクティブな平面ウィンドウに従う
    Private Sub frmMain_MdiChildActivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.MdiChildActivate
        ' k is -1 when the active child is not in frmFloor, including when no child is active.
        ' Index 0 is skipped too, so floors count from 1. Activating frmFloor(2), for example,
        ' sets GKai to 2 and checks only the 2F items. FrameInput then refreshes the input panel
        ' for that floor.
        Dim k As Integer = Array.IndexOf(frmFloor, ActiveMdiChild)
        If k < 1 Then Exit Sub
        GKai = k
        mnu1F.Checked = (k = 1)
        mnu2F.Checked = (k = 2)
        mnu3F.Checked = (k = 3)
        階_１.Checked = mnu1F.Checked
        階_２.Checked = mnu2F.Checked
        階_３.Checked = mnu3F.Checked
        Call FrameInput()
    End Sub

End Class
