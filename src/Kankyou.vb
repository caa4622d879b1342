''' <summary>
''' 環境設定: the values the program reads and nothing else sets, the printer line widths LWP1
''' (thin) and LWP2 (thick). They are kept as two lines in FileName and read back by Init.
''' </summary>
Friend Class Kankyou
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The settings file has a fixed name inside the current user's ApplicationData folder.
    ''' </summary>
    Public Shared FileName As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Ellero.ini")

    ''' <summary>
    ''' Both values must lie in 1..10. The constructor assigns LWP1 and LWP2 to these controls, and
    ''' NumericUpDown throws ArgumentOutOfRangeException for a value outside Minimum..Maximum.
    ''' </summary>
    Friend WithEvents NumLWP1 As New NumericUpDown With {.Location = New Point(160, 12), .Width = 60, .Minimum = 1, .Maximum = 10}
    Friend WithEvents NumLWP2 As New NumericUpDown With {.Location = New Point(160, 42), .Width = 60, .Minimum = 1, .Maximum = 10}
    Friend WithEvents CommandOK As New Button With {.Text = "OK", .Location = New Point(30, 80), .Size = New Size(90, 26)}
    Friend WithEvents CommandCancel As New Button With {.Text = "キャンセル", .Location = New Point(130, 80), .Size = New Size(90, 26)}

    Public Sub New()
        Text = "環境設定"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(250, 120)
        Controls.AddRange(New Control() {New Label With {.Text = "印刷の細線の太さ", .Location = New Point(12, 14), .AutoSize = True}, NumLWP1,
            New Label With {.Text = "印刷の太線の太さ", .Location = New Point(12, 44), .AutoSize = True}, NumLWP2, CommandOK, CommandCancel})
        NumLWP1.Value = LWP1
        NumLWP2.Value = LWP2
    End Sub

    Private Sub CommandOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandOK.Click
        LWP1 = NumLWP1.Value
        LWP2 = NumLWP2.Value
        ' CreateDirectory makes the folder when it is missing and does nothing when it already
        ' exists, so the write below has a place to go.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FileName))
        ' One value per line, thin width first, then thick.
        IO.File.WriteAllLines(FileName, New String() {CStr(LWP1), CStr(LWP2)})
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel closes without writing, so LWP1, LWP2 and the file keep their previous values.
    ''' </summary>
    Private Sub CommandCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCancel.Click
        Me.Close()
    End Sub

End Class
