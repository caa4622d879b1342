Partial Friend Class frmMain

#Region "ウィンドウ"
    ''' <summary>
    ''' LayoutMdi arranges the open MDI child windows, here in a cascade. The two handlers below
    ''' tile them horizontally or vertically.
    ''' </summary>
    Public Sub mnuWindowCascade_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWindowCascade.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Public Sub mnuWindowTileHorizontal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWindowTileHorizontal.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Public Sub mnuWindowTileVertical_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWindowTileVertical.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub
#End Region

#Region "ヘルプ"
    ''' <summary>The manual is the file manual.pdf in the program's folder.</summary>
    Public Sub mnuHelpmanual_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpmanual.Click
        ' The path is built from the program's startup folder. Process.Start opens the file with
        ' the program the system associates with PDF files. A missing file is reported with its
        ' full path instead.
        Dim f As String = IO.Path.Combine(Application.StartupPath, "manual.pdf")
        If IO.File.Exists(f) Then
            Process.Start(f)
        Else
            MsgBox("マニュアルがありません: " & f, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        MsgBox(My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
    End Sub
#End Region

    Public Sub mnuFilekankyou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilekankyou.Click
        ' Using disposes the Kankyou dialog once it closes, so each menu click opens a new
        ' instance.
        Using f As New Kankyou
            f.ShowDialog()
        End Using
    End Sub

End Class
