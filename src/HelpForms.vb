''' <summary>The help windows that the dialogs' help labels open: a page (a blank picture for now) and a button that closes it.</summary>
Friend Class HelpForm
    Inherits Form
    Public Sub New(ByVal title As String)
        Dim CommandClose As New Button With {.Text = "閉じる", .Location = New Point(388, 328), .Size = New Size(84, 25), .DialogResult = DialogResult.Cancel}
        Controls.Add(New PictureBox With {.Size = New Size(480, 320), .BackColor = Color.White})
        Controls.Add(CommandClose)
        CancelButton = CommandClose
        ClientSize = New Size(480, 360)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = title
    End Sub
End Class
Friend Class Maru3
    Inherits HelpForm
    Public Sub New()
        MyBase.New("③ 建物の重さ")
    End Sub
End Class
Friend Class Maru4
    Inherits HelpForm
    Public Sub New()
        MyBase.New("④ 地域係数 Z")
    End Sub
End Class
Friend Class Maru5
    Inherits HelpForm
    Public Sub New()
        MyBase.New("⑤ 地盤による割増")
    End Sub
End Class
Friend Class Maru6
    Inherits HelpForm
    Public Sub New()
        MyBase.New("⑥ 形状割増")
    End Sub
End Class
Friend Class Maru7
    Inherits HelpForm
    Public Sub New()
        MyBase.New("⑦ 積雪")
    End Sub
End Class
Friend Class Maru8
    Inherits HelpForm
    Public Sub New()
        MyBase.New("⑧ 接合部の仕様")
    End Sub
End Class
Friend Class Pro12
    Inherits HelpForm
    Public Sub New()
        MyBase.New("操作レベル")
    End Sub
End Class
Friend Class Method12
    Inherits HelpForm
    Public Sub New()
        MyBase.New("診断方法")
    End Sub
End Class
Friend Class ModuleSet
    Inherits HelpForm
    Public Sub New()
        MyBase.New("モジュール")
    End Sub
End Class
Friend Class help3
    Inherits HelpForm
    Public Sub New()
        MyBase.New("必要耐力の算出")
    End Sub
End Class
Friend Class Rmaru1
    Inherits Form
End Class
Friend Class Rmaru2
    Inherits Form
End Class
Friend Class Rmaru3
    Inherits Form
End Class
