Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents ToolStripSeparator1 As ToolStripSeparator
    Public WithEvents ToolStripButton1 As ToolStripButton

    ''' <summary>
    ''' Leaves the main form with no input mode active. It hides Toolbar1 and the wall, column and
    ''' TWall frames, unchecks the 外周の入力 and 柱の入力 items, two keyed toolbar buttons and the four
    ''' mnumake menus, and clears the four input flags that the floor-switch guards in mnu1F_Click
    ''' and its siblings read.
    ''' </summary>
    Public Sub AllFalse()
        'AllFalse ツール
        Toolbar1.Visible = False
        外周の入力.Checked = False
        CType(tbToolBar.Items(StringHolder.GetString(754, &H70001C1E, "榛ĵ怹揆")), ToolStripButton).Checked = False
        柱の入力.Checked = False
        CType(tbToolBar.Items(StringHolder.GetString(756, &H70001C4A, "禣ꀕ좻꦳ꩌ")), ToolStripButton).Checked = False
        mnumakeOutline.Checked = False
        mnumakeWall.Checked = False
        mnumakeColumn.Checked = False
        mnumakeTWall.Checked = False

        FrameWall.Visible = False
        OLEWall.Visible = False
        FrameCol.Visible = False
        FrameTWall.Visible = False

        FrameCol.Enabled = False
        FrameTWall.Enabled = False

        OutLineInput = False
        WallInput = False
        TWallInput = False
        ColInput = False

        ' With ProCHK = 1 the Opt_SH options are set checked, ending on Opt_SH(1). Otherwise
        ' LabelWin is shown and both are unchecked.
        If ProCHK = 1 Then
            LabelWin.Visible = False
            Opt_SH(0).Checked = True
            Opt_SH(1).Checked = True
            Opt_SH(1).Checked = True
        Else
            LabelWin.Visible = True
            Opt_SH(0).Checked = False
            Opt_SH(1).Checked = False
        End If

    End Sub

End Class
