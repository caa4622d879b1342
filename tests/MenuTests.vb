''' <summary>
''' Checks the Window menu's tile and cascade commands on two plain MDI children, and checks that
''' line widths set in the settings dialog reach LWP1 and LWP2 and are read again by Init.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub WindowMenuArrangesTheChildWindows()
        Dim f As New frmMain
        f.Show()
        Dim a As New Form With {.MdiParent = f}
        Dim b As New Form With {.MdiParent = f}
        a.Show()
        b.Show()
        f.mnuWindowTileVertical.PerformClick()
        Assert.True(a.Top = b.Top And a.Left <> b.Left)
        f.mnuWindowTileHorizontal.PerformClick()
        Assert.True(a.Left = b.Left And a.Top <> b.Top)
        f.mnuWindowCascade.PerformClick()
        Assert.True(a.Left <> b.Left And a.Top <> b.Top And a.Width = b.Width)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SettingsKeepTheLineWidthsForTheNextStart()
        Kankyou.FileName = IO.Path.GetTempFileName()
        ' The click does not return while the settings dialog is open, so a timer finds the
        ' topmost Kankyou, fills it and presses OK.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim k As Kankyou = TryCast(Application.OpenForms(Application.OpenForms.Count - 1), Kankyou)
                               If k Is Nothing Then Exit Sub
                               t.Stop()
                               k.NumLWP1.Value = 3
                               k.NumLWP2.Value = 5
                               k.CommandOK.PerformClick()
                           End Sub
        t.Start()
        Dim f As New frmMain
        f.mnuFilekankyou.PerformClick()
        Assert.Equal({3, 5}, {LWP1, LWP2})
        ' The globals are changed before Init, so the 3 and 5 must come from the settings file.
        LWP1 = 1
        LWP2 = 2
        Init()
        Assert.Equal({3, 5}, {LWP1, LWP2})
        IO.File.Delete(Kankyou.FileName)
        LWP1 = 1
        LWP2 = 2
        f.Dispose()
    End Sub

End Class
