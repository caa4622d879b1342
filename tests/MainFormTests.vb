''' <summary>
''' Checks a freshly loaded frmMain: it is an MDI container, the wall-kind lists are filled, the
''' panels and toolbar are hidden, and the menus for calculation and floors are disabled while the
''' general-data menus are enabled.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub MainFormLoadsWithWallKindsMenusLockedAndPanelsHidden()
        ' Assigning Nothing to the default instance makes the next access create a new form, so
        ' state from other tests does not carry over.
        Global.Ellero.My.MyProject.Forms.frmMain = Nothing
        Dim f As frmMain = Global.Ellero.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()
        Assert.True(f.IsMdiContainer)
        Assert.Equal(34, f.WallSize_1.Items.Count)
        Assert.Equal(20, f.WallSize_2.Items.Count)
        Assert.StartsWith("10", f.WallSize_2.Items(2).ToString)
        Assert.StartsWith("60", f.WallSize_3.Items(33).ToString)
        Assert.EndsWith(WallNam(60) & "", f.WallSize_3.Items(33).ToString)
        Assert.False(f.Toolbar1.Visible Or f.FrameWall.Visible Or f.FrameCol.Visible Or f.FrameTWall.Visible)
        Assert.False(f.mnuanalysisanalysis.Enabled Or f.計算.Enabled Or f.mnu1F.Enabled)
        Assert.True(f.mnuGeneral.Enabled And f.概要の入力.Enabled)
        f.Hide()
    End Sub

End Class
