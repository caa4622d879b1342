''' <summary>The splash screen shown while the program starts.</summary>
Friend NotInheritable Class frmSplash1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The layout is built in code: a borderless 400 by 220 white window, centred on screen, filled
    ''' by one label. The label shows the title and version at 14 points in the form's font family.
    ''' </summary>
    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(400, 220)
        BackColor = Color.White
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(Font.FontFamily, 14),
            .Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString})
    End Sub

End Class
