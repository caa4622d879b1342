Partial Class frmGeneral
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        C_BOO = False
        DEF_CHK = False
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents CommandCancel As System.Windows.Forms.Button
    Public WithEvents CommandOK As System.Windows.Forms.Button
    Public WithEvents InvD As System.Windows.Forms.TextBox
    Public WithEvents InvM As System.Windows.Forms.TextBox
    Public WithEvents InvY As System.Windows.Forms.TextBox
    Public WithEvents ComboYnam As System.Windows.Forms.ComboBox
    Public WithEvents Text_snow As System.Windows.Forms.TextBox
    Public WithEvents Opt_F1 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_F2 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_F3 As System.Windows.Forms.RadioButton
    Public WithEvents _Line1_1 As System.Windows.Forms.Label
    Public WithEvents _Label5_1 As System.Windows.Forms.Label
    Public WithEvents _Line1_0 As System.Windows.Forms.Label
    Public WithEvents _Label5_0 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents M4nuke As System.Windows.Forms.CheckBox
    Public WithEvents Opt_S1 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_S2 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_S3 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _Opt_snow_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Opt_snow_1 As System.Windows.Forms.RadioButton
    Public WithEvents CheckSRC As System.Windows.Forms.CheckBox
    Public WithEvents Combo_Wall As System.Windows.Forms.ComboBox
    Public WithEvents Combo_Roof As System.Windows.Forms.ComboBox
    Public WithEvents Opt_HH As System.Windows.Forms.RadioButton
    Public WithEvents Opt_H As System.Windows.Forms.RadioButton
    Public WithEvents Opt_L As System.Windows.Forms.RadioButton
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Frame16 As System.Windows.Forms.GroupBox
    Public WithEvents Opt_1F As System.Windows.Forms.RadioButton
    Public WithEvents Opt_2F As System.Windows.Forms.RadioButton
    Public WithEvents Opt_3F As System.Windows.Forms.RadioButton
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents Irainame As System.Windows.Forms.TextBox
    Public WithEvents Opt_C140 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_C150 As System.Windows.Forms.RadioButton
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents Opt_JJ4 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_JJ3 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_JJ2 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_JJ1 As System.Windows.Forms.RadioButton
    Public WithEvents JJ As System.Windows.Forms.GroupBox
    Public WithEvents TextZ As System.Windows.Forms.TextBox
    Public WithEvents Opt_Z12 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_Z10 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_Z09 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_Z08 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_Z07 As System.Windows.Forms.RadioButton
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Txt_Add As System.Windows.Forms.TextBox
    Public WithEvents Text_Jiban As System.Windows.Forms.TextBox
    Public WithEvents Opt_F10 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_F15 As System.Windows.Forms.RadioButton
    Public WithEvents Frame17 As System.Windows.Forms.GroupBox
    Public WithEvents Opt_K11 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_K10 As System.Windows.Forms.RadioButton
    Public WithEvents Frame_1F As System.Windows.Forms.GroupBox
    Public WithEvents Opt_K21 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_K20 As System.Windows.Forms.RadioButton
    Public WithEvents Frame_2F As System.Windows.Forms.GroupBox
    Public WithEvents Opt_K31 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_K30 As System.Windows.Forms.RadioButton
    Public WithEvents Frame_3F As System.Windows.Forms.GroupBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
End Class
Partial Class frmGeneral
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame11 = New System.Windows.Forms.GroupBox()
        Me.Frame12 = New System.Windows.Forms.GroupBox()
        Me.Opt_P1 = New System.Windows.Forms.RadioButton()
        Me.Opt_p2 = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.Opt_M1 = New System.Windows.Forms.RadioButton()
        Me.Opt_M2 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Frame13 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Txt_M = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RD1 = New System.Windows.Forms.RadioButton()
        Me.RD2 = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Frame14 = New System.Windows.Forms.GroupBox()
        Me.Label_M1 = New System.Windows.Forms.Label()
        Me.Txt_Hnam = New System.Windows.Forms.TextBox()
        Me.Label_M2 = New System.Windows.Forms.Label()
        Me.Txt_Add = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Irainame = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboYnam = New System.Windows.Forms.ComboBox()
        Me.ComboYno = New System.Windows.Forms.ComboBox()
        Me._Label9_1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.InvY = New System.Windows.Forms.TextBox()
        Me.Lbli = New System.Windows.Forms.Label()
        Me.InvM = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.InvD = New System.Windows.Forms.TextBox()
        Me._Label5_2 = New System.Windows.Forms.Label()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.Opt_1F = New System.Windows.Forms.RadioButton()
        Me.Opt_2F = New System.Windows.Forms.RadioButton()
        Me.Opt_3F = New System.Windows.Forms.RadioButton()
        Me.CheckSRC = New System.Windows.Forms.CheckBox()
        Me.lbl_area1_1 = New System.Windows.Forms.Label()
        Me.Text_area1 = New System.Windows.Forms.TextBox()
        Me.lbl_area1_2 = New System.Windows.Forms.Label()
        Me.Label_M3 = New System.Windows.Forms.Label()
        Me.Frame16 = New System.Windows.Forms.GroupBox()
        Me.Opt_L = New System.Windows.Forms.RadioButton()
        Me.Opt_H = New System.Windows.Forms.RadioButton()
        Me.Opt_HH = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Combo_Roof = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Combo_Wall = New System.Windows.Forms.ComboBox()
        Me.Label_M4 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Opt_Z10 = New System.Windows.Forms.RadioButton()
        Me.Opt_Z09 = New System.Windows.Forms.RadioButton()
        Me.Opt_Z08 = New System.Windows.Forms.RadioButton()
        Me.Opt_Z07 = New System.Windows.Forms.RadioButton()
        Me.Opt_Z12 = New System.Windows.Forms.RadioButton()
        Me.TextZ = New System.Windows.Forms.TextBox()
        Me.Label_M5 = New System.Windows.Forms.Label()
        Me.Frame17 = New System.Windows.Forms.GroupBox()
        Me.Opt_F10 = New System.Windows.Forms.RadioButton()
        Me.Opt_F15 = New System.Windows.Forms.RadioButton()
        Me.Text_Jiban = New System.Windows.Forms.TextBox()
        Me.Label_M6 = New System.Windows.Forms.Label()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NGB1 = New System.Windows.Forms.GroupBox()
        Me.NGB1_1 = New System.Windows.Forms.RadioButton()
        Me.NGB1_2 = New System.Windows.Forms.RadioButton()
        Me.NGB1_3 = New System.Windows.Forms.RadioButton()
        Me.NGB2 = New System.Windows.Forms.GroupBox()
        Me.NGB2_1 = New System.Windows.Forms.RadioButton()
        Me.NGB2_2 = New System.Windows.Forms.RadioButton()
        Me.NGB2_3 = New System.Windows.Forms.RadioButton()
        Me.NGB3 = New System.Windows.Forms.GroupBox()
        Me.NGB3_1 = New System.Windows.Forms.RadioButton()
        Me.NGB3_2 = New System.Windows.Forms.RadioButton()
        Me.NGB3_3 = New System.Windows.Forms.RadioButton()
        Me.Frame_1F = New System.Windows.Forms.GroupBox()
        Me.Opt_K11 = New System.Windows.Forms.RadioButton()
        Me.Opt_K10 = New System.Windows.Forms.RadioButton()
        Me.Frame_2F = New System.Windows.Forms.GroupBox()
        Me.Opt_K21 = New System.Windows.Forms.RadioButton()
        Me.Opt_K20 = New System.Windows.Forms.RadioButton()
        Me.Frame_3F = New System.Windows.Forms.GroupBox()
        Me.Opt_K31 = New System.Windows.Forms.RadioButton()
        Me.Opt_K30 = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LA_1 = New System.Windows.Forms.Label()
        Me.LA_2 = New System.Windows.Forms.Label()
        Me.LA_3 = New System.Windows.Forms.Label()
        Me.Label_M7 = New System.Windows.Forms.Label()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me._Opt_snow_0 = New System.Windows.Forms.RadioButton()
        Me._Opt_snow_1 = New System.Windows.Forms.RadioButton()
        Me.Text_snow = New System.Windows.Forms.TextBox()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me.Label_M8 = New System.Windows.Forms.Label()
        Me.JJ = New System.Windows.Forms.GroupBox()
        Me.Opt_JJ1 = New System.Windows.Forms.RadioButton()
        Me.Opt_JJ2 = New System.Windows.Forms.RadioButton()
        Me.Opt_JJ3 = New System.Windows.Forms.RadioButton()
        Me.Opt_JJ4 = New System.Windows.Forms.RadioButton()
        Me._Label_M9_1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Opt_F1 = New System.Windows.Forms.RadioButton()
        Me._Line1_0 = New System.Windows.Forms.Label()
        Me.Opt_F2 = New System.Windows.Forms.RadioButton()
        Me._Label5_0 = New System.Windows.Forms.Label()
        Me._Line1_1 = New System.Windows.Forms.Label()
        Me.Opt_F3 = New System.Windows.Forms.RadioButton()
        Me._Label5_1 = New System.Windows.Forms.Label()
        Me._Label_M10_0 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Opt_S1 = New System.Windows.Forms.RadioButton()
        Me.Opt_S2 = New System.Windows.Forms.RadioButton()
        Me.Opt_S3 = New System.Windows.Forms.RadioButton()
        Me.M4nuke = New System.Windows.Forms.CheckBox()
        Me.Label_M11 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.Opt_C140 = New System.Windows.Forms.RadioButton()
        Me.Opt_C150 = New System.Windows.Forms.RadioButton()
        Me.Label_M12 = New System.Windows.Forms.Label()
        Me.Frame15 = New System.Windows.Forms.GroupBox()
        Me.Opt_Old9 = New System.Windows.Forms.RadioButton()
        Me.Opt_Old10 = New System.Windows.Forms.RadioButton()
        Me._Label9_0 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CommandOK = New System.Windows.Forms.Button()
        Me.CommandCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Frame11
        '
        Me.Frame11.Controls.Add(Me.Frame12)
        Me.Frame11.Controls.Add(Me.Label12)
        Me.Frame11.Controls.Add(Me.Frame4)
        Me.Frame11.Controls.Add(Me.Label11)
        Me.Frame11.Controls.Add(Me.Frame13)
        Me.Frame11.Controls.Add(Me.Label13)
        Me.Frame11.Controls.Add(Me.GroupBox1)
        Me.Frame11.Controls.Add(Me.Label14)
        Me.Frame11.Location = New System.Drawing.Point(8, 8)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Size = New System.Drawing.Size(432, 124)
        Me.Frame11.TabIndex = 0
        Me.Frame11.Text = "診断の条件"
        '
        'Frame12
        '
        Me.Frame12.Controls.Add(Me.Opt_P1)
        Me.Frame12.Controls.Add(Me.Opt_p2)
        Me.Frame12.Location = New System.Drawing.Point(8, 18)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.Size = New System.Drawing.Size(190, 46)
        Me.Frame12.TabIndex = 0
        Me.Frame12.Text = "診断方法"
        '
        'Opt_P1
        '
        Me.Opt_P1.Location = New System.Drawing.Point(12, 20)
        Me.Opt_P1.Name = "Opt_P1"
        Me.Opt_P1.Size = New System.Drawing.Size(58, 20)
        Me.Opt_P1.TabIndex = 0
        Me.Opt_P1.Text = "方法1"
        '
        'Opt_p2
        '
        Me.Opt_p2.Location = New System.Drawing.Point(100, 20)
        Me.Opt_p2.Name = "Opt_p2"
        Me.Opt_p2.Size = New System.Drawing.Size(58, 20)
        Me.Opt_p2.TabIndex = 1
        Me.Opt_p2.Text = "方法2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(200, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "？"
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.Opt_M1)
        Me.Frame4.Controls.Add(Me.Opt_M2)
        Me.Frame4.Location = New System.Drawing.Point(222, 18)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(186, 46)
        Me.Frame4.TabIndex = 1
        Me.Frame4.Text = "操作レベル"
        '
        'Opt_M1
        '
        Me.Opt_M1.Location = New System.Drawing.Point(12, 20)
        Me.Opt_M1.Name = "Opt_M1"
        Me.Opt_M1.Size = New System.Drawing.Size(74, 20)
        Me.Opt_M1.TabIndex = 0
        Me.Opt_M1.Text = "耐震診断"
        '
        'Opt_M2
        '
        Me.Opt_M2.Location = New System.Drawing.Point(100, 20)
        Me.Opt_M2.Name = "Opt_M2"
        Me.Opt_M2.Size = New System.Drawing.Size(74, 20)
        Me.Opt_M2.TabIndex = 1
        Me.Opt_M2.Text = "補強計画"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(410, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "？"
        '
        'Frame13
        '
        Me.Frame13.Controls.Add(Me.Label21)
        Me.Frame13.Controls.Add(Me.Txt_M)
        Me.Frame13.Controls.Add(Me.Label22)
        Me.Frame13.Location = New System.Drawing.Point(8, 70)
        Me.Frame13.Name = "Frame13"
        Me.Frame13.Size = New System.Drawing.Size(190, 46)
        Me.Frame13.TabIndex = 2
        Me.Frame13.Text = "モジュール"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "1モジュール"
        '
        'Txt_M
        '
        Me.Txt_M.Location = New System.Drawing.Point(86, 18)
        Me.Txt_M.Name = "Txt_M"
        Me.Txt_M.Size = New System.Drawing.Size(56, 19)
        Me.Txt_M.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(146, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "mm"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(200, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "？"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RD1)
        Me.GroupBox1.Controls.Add(Me.RD2)
        Me.GroupBox1.Location = New System.Drawing.Point(222, 70)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(186, 46)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.Text = "必要耐力の算出"
        '
        'RD1
        '
        Me.RD1.Location = New System.Drawing.Point(12, 20)
        Me.RD1.Name = "RD1"
        Me.RD1.Size = New System.Drawing.Size(62, 20)
        Me.RD1.TabIndex = 0
        Me.RD1.Text = "略算法"
        '
        'RD2
        '
        Me.RD2.Location = New System.Drawing.Point(100, 20)
        Me.RD2.Name = "RD2"
        Me.RD2.Size = New System.Drawing.Size(62, 20)
        Me.RD2.TabIndex = 1
        Me.RD2.Text = "精算法"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(410, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "？"
        '
        'Frame14
        '
        Me.Frame14.Controls.Add(Me.Label_M1)
        Me.Frame14.Controls.Add(Me.Txt_Hnam)
        Me.Frame14.Controls.Add(Me.Label_M2)
        Me.Frame14.Controls.Add(Me.Txt_Add)
        Me.Frame14.Controls.Add(Me.Label2)
        Me.Frame14.Controls.Add(Me.Irainame)
        Me.Frame14.Controls.Add(Me.Label4)
        Me.Frame14.Controls.Add(Me.ComboYnam)
        Me.Frame14.Controls.Add(Me.ComboYno)
        Me.Frame14.Controls.Add(Me._Label9_1)
        Me.Frame14.Controls.Add(Me.Label6)
        Me.Frame14.Controls.Add(Me.InvY)
        Me.Frame14.Controls.Add(Me.Lbli)
        Me.Frame14.Controls.Add(Me.InvM)
        Me.Frame14.Controls.Add(Me.Label1)
        Me.Frame14.Controls.Add(Me.InvD)
        Me.Frame14.Controls.Add(Me._Label5_2)
        Me.Frame14.Location = New System.Drawing.Point(8, 138)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.Size = New System.Drawing.Size(432, 156)
        Me.Frame14.TabIndex = 1
        Me.Frame14.Text = "建物概要"
        '
        'Label_M1
        '
        Me.Label_M1.AutoSize = True
        Me.Label_M1.Location = New System.Drawing.Point(10, 25)
        Me.Label_M1.Name = "Label_M1"
        Me.Label_M1.Text = "① 建物名称"
        '
        'Txt_Hnam
        '
        Me.Txt_Hnam.Location = New System.Drawing.Point(100, 22)
        Me.Txt_Hnam.Name = "Txt_Hnam"
        Me.Txt_Hnam.Size = New System.Drawing.Size(320, 19)
        Me.Txt_Hnam.TabIndex = 0
        '
        'Label_M2
        '
        Me.Label_M2.AutoSize = True
        Me.Label_M2.Location = New System.Drawing.Point(10, 51)
        Me.Label_M2.Name = "Label_M2"
        Me.Label_M2.Text = "② 所在地"
        '
        'Txt_Add
        '
        Me.Txt_Add.Location = New System.Drawing.Point(100, 48)
        Me.Txt_Add.Name = "Txt_Add"
        Me.Txt_Add.Size = New System.Drawing.Size(320, 19)
        Me.Txt_Add.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "依頼者"
        '
        'Irainame
        '
        Me.Irainame.Location = New System.Drawing.Point(100, 74)
        Me.Irainame.Name = "Irainame"
        Me.Irainame.Size = New System.Drawing.Size(320, 19)
        Me.Irainame.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "建築年"
        '
        'ComboYnam
        '
        Me.ComboYnam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboYnam.Location = New System.Drawing.Point(100, 100)
        Me.ComboYnam.Name = "ComboYnam"
        Me.ComboYnam.Size = New System.Drawing.Size(80, 19)
        Me.ComboYnam.TabIndex = 3
        '
        'ComboYno
        '
        Me.ComboYno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboYno.Location = New System.Drawing.Point(186, 100)
        Me.ComboYno.Name = "ComboYno"
        Me.ComboYno.Size = New System.Drawing.Size(60, 19)
        Me.ComboYno.TabIndex = 4
        '
        '_Label9_1
        '
        Me._Label9_1.AutoSize = True
        Me._Label9_1.Location = New System.Drawing.Point(250, 103)
        Me._Label9_1.Name = "_Label9_1"
        Me._Label9_1.Text = "年"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "調査日"
        '
        'InvY
        '
        Me.InvY.Location = New System.Drawing.Point(100, 126)
        Me.InvY.Name = "InvY"
        Me.InvY.Size = New System.Drawing.Size(50, 19)
        Me.InvY.TabIndex = 5
        '
        'Lbli
        '
        Me.Lbli.AutoSize = True
        Me.Lbli.Location = New System.Drawing.Point(152, 129)
        Me.Lbli.Name = "Lbli"
        Me.Lbli.Text = "年"
        '
        'InvM
        '
        Me.InvM.Location = New System.Drawing.Point(174, 126)
        Me.InvM.Name = "InvM"
        Me.InvM.Size = New System.Drawing.Size(36, 19)
        Me.InvM.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(212, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "月"
        '
        'InvD
        '
        Me.InvD.Location = New System.Drawing.Point(234, 126)
        Me.InvD.Name = "InvD"
        Me.InvD.Size = New System.Drawing.Size(36, 19)
        Me.InvD.TabIndex = 7
        '
        '_Label5_2
        '
        Me._Label5_2.AutoSize = True
        Me._Label5_2.Location = New System.Drawing.Point(272, 129)
        Me._Label5_2.Name = "_Label5_2"
        Me._Label5_2.Text = "日"
        '
        'Frame6
        '
        Me.Frame6.Controls.Add(Me.Opt_1F)
        Me.Frame6.Controls.Add(Me.Opt_2F)
        Me.Frame6.Controls.Add(Me.Opt_3F)
        Me.Frame6.Controls.Add(Me.CheckSRC)
        Me.Frame6.Controls.Add(Me.lbl_area1_1)
        Me.Frame6.Controls.Add(Me.Text_area1)
        Me.Frame6.Controls.Add(Me.lbl_area1_2)
        Me.Frame6.Location = New System.Drawing.Point(8, 300)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(432, 100)
        Me.Frame6.TabIndex = 2
        Me.Frame6.Text = "階数"
        Me.Frame6.Visible = False
        '
        'Opt_1F
        '
        Me.Opt_1F.Location = New System.Drawing.Point(12, 20)
        Me.Opt_1F.Name = "Opt_1F"
        Me.Opt_1F.Size = New System.Drawing.Size(50, 20)
        Me.Opt_1F.TabIndex = 0
        Me.Opt_1F.Text = "平屋"
        '
        'Opt_2F
        '
        Me.Opt_2F.Location = New System.Drawing.Point(100, 20)
        Me.Opt_2F.Name = "Opt_2F"
        Me.Opt_2F.Size = New System.Drawing.Size(58, 20)
        Me.Opt_2F.TabIndex = 1
        Me.Opt_2F.Text = "2階建"
        '
        'Opt_3F
        '
        Me.Opt_3F.Location = New System.Drawing.Point(190, 20)
        Me.Opt_3F.Name = "Opt_3F"
        Me.Opt_3F.Size = New System.Drawing.Size(58, 20)
        Me.Opt_3F.TabIndex = 2
        Me.Opt_3F.Text = "3階建"
        '
        'CheckSRC
        '
        Me.CheckSRC.Location = New System.Drawing.Point(12, 46)
        Me.CheckSRC.Name = "CheckSRC"
        Me.CheckSRC.Size = New System.Drawing.Size(158, 20)
        Me.CheckSRC.TabIndex = 3
        Me.CheckSRC.Text = "1階がRC造などの混構造"
        '
        'lbl_area1_1
        '
        Me.lbl_area1_1.AutoSize = True
        Me.lbl_area1_1.Location = New System.Drawing.Point(12, 74)
        Me.lbl_area1_1.Name = "lbl_area1_1"
        Me.lbl_area1_1.Text = "1階の床面積"
        '
        'Text_area1
        '
        Me.Text_area1.Location = New System.Drawing.Point(100, 71)
        Me.Text_area1.Name = "Text_area1"
        Me.Text_area1.Size = New System.Drawing.Size(70, 19)
        Me.Text_area1.TabIndex = 4
        '
        'lbl_area1_2
        '
        Me.lbl_area1_2.AutoSize = True
        Me.lbl_area1_2.Location = New System.Drawing.Point(174, 74)
        Me.lbl_area1_2.Name = "lbl_area1_2"
        Me.lbl_area1_2.Text = "㎡"
        '
        'Label_M3
        '
        Me.Label_M3.AutoSize = True
        Me.Label_M3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_M3.ForeColor = System.Drawing.Color.Blue
        Me.Label_M3.Location = New System.Drawing.Point(8, 410)
        Me.Label_M3.Name = "Label_M3"
        Me.Label_M3.Text = "③"
        '
        'Frame16
        '
        Me.Frame16.Controls.Add(Me.Opt_L)
        Me.Frame16.Controls.Add(Me.Opt_H)
        Me.Frame16.Controls.Add(Me.Opt_HH)
        Me.Frame16.Controls.Add(Me.Label7)
        Me.Frame16.Controls.Add(Me.Combo_Roof)
        Me.Frame16.Controls.Add(Me.Label8)
        Me.Frame16.Controls.Add(Me.Combo_Wall)
        Me.Frame16.Location = New System.Drawing.Point(30, 406)
        Me.Frame16.Name = "Frame16"
        Me.Frame16.Size = New System.Drawing.Size(410, 100)
        Me.Frame16.TabIndex = 3
        Me.Frame16.Text = "建物の重さ"
        '
        'Opt_L
        '
        Me.Opt_L.Location = New System.Drawing.Point(12, 20)
        Me.Opt_L.Name = "Opt_L"
        Me.Opt_L.Size = New System.Drawing.Size(74, 20)
        Me.Opt_L.TabIndex = 0
        Me.Opt_L.Text = "軽い建物"
        '
        'Opt_H
        '
        Me.Opt_H.Location = New System.Drawing.Point(130, 20)
        Me.Opt_H.Name = "Opt_H"
        Me.Opt_H.Size = New System.Drawing.Size(74, 20)
        Me.Opt_H.TabIndex = 1
        Me.Opt_H.Text = "重い建物"
        '
        'Opt_HH
        '
        Me.Opt_HH.Location = New System.Drawing.Point(248, 20)
        Me.Opt_HH.Name = "Opt_HH"
        Me.Opt_HH.Size = New System.Drawing.Size(110, 20)
        Me.Opt_HH.TabIndex = 2
        Me.Opt_HH.Text = "非常に重い建物"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "屋根"
        '
        'Combo_Roof
        '
        Me.Combo_Roof.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Roof.Location = New System.Drawing.Point(60, 47)
        Me.Combo_Roof.Name = "Combo_Roof"
        Me.Combo_Roof.Size = New System.Drawing.Size(338, 19)
        Me.Combo_Roof.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "外壁"
        '
        'Combo_Wall
        '
        Me.Combo_Wall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Wall.Location = New System.Drawing.Point(60, 73)
        Me.Combo_Wall.Name = "Combo_Wall"
        Me.Combo_Wall.Size = New System.Drawing.Size(338, 19)
        Me.Combo_Wall.TabIndex = 4
        '
        'Label_M4
        '
        Me.Label_M4.AutoSize = True
        Me.Label_M4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_M4.ForeColor = System.Drawing.Color.Blue
        Me.Label_M4.Location = New System.Drawing.Point(8, 516)
        Me.Label_M4.Name = "Label_M4"
        Me.Label_M4.Text = "④"
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.Opt_Z10)
        Me.Frame3.Controls.Add(Me.Opt_Z09)
        Me.Frame3.Controls.Add(Me.Opt_Z08)
        Me.Frame3.Controls.Add(Me.Opt_Z07)
        Me.Frame3.Controls.Add(Me.Opt_Z12)
        Me.Frame3.Controls.Add(Me.TextZ)
        Me.Frame3.Location = New System.Drawing.Point(30, 512)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(410, 50)
        Me.Frame3.TabIndex = 4
        Me.Frame3.Text = "地域係数 Z"
        '
        'Opt_Z10
        '
        Me.Opt_Z10.Location = New System.Drawing.Point(12, 20)
        Me.Opt_Z10.Name = "Opt_Z10"
        Me.Opt_Z10.Size = New System.Drawing.Size(50, 20)
        Me.Opt_Z10.TabIndex = 0
        Me.Opt_Z10.Text = "1.0"
        '
        'Opt_Z09
        '
        Me.Opt_Z09.Location = New System.Drawing.Point(66, 20)
        Me.Opt_Z09.Name = "Opt_Z09"
        Me.Opt_Z09.Size = New System.Drawing.Size(50, 20)
        Me.Opt_Z09.TabIndex = 1
        Me.Opt_Z09.Text = "0.9"
        '
        'Opt_Z08
        '
        Me.Opt_Z08.Location = New System.Drawing.Point(120, 20)
        Me.Opt_Z08.Name = "Opt_Z08"
        Me.Opt_Z08.Size = New System.Drawing.Size(50, 20)
        Me.Opt_Z08.TabIndex = 2
        Me.Opt_Z08.Text = "0.8"
        '
        'Opt_Z07
        '
        Me.Opt_Z07.Location = New System.Drawing.Point(174, 20)
        Me.Opt_Z07.Name = "Opt_Z07"
        Me.Opt_Z07.Size = New System.Drawing.Size(50, 20)
        Me.Opt_Z07.TabIndex = 3
        Me.Opt_Z07.Text = "0.7"
        '
        'Opt_Z12
        '
        Me.Opt_Z12.Location = New System.Drawing.Point(228, 20)
        Me.Opt_Z12.Name = "Opt_Z12"
        Me.Opt_Z12.Size = New System.Drawing.Size(62, 20)
        Me.Opt_Z12.TabIndex = 4
        Me.Opt_Z12.Text = "その他"
        '
        'TextZ
        '
        Me.TextZ.Location = New System.Drawing.Point(306, 18)
        Me.TextZ.Name = "TextZ"
        Me.TextZ.Size = New System.Drawing.Size(60, 19)
        Me.TextZ.TabIndex = 5
        Me.TextZ.Visible = False
        '
        'Label_M5
        '
        Me.Label_M5.AutoSize = True
        Me.Label_M5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_M5.ForeColor = System.Drawing.Color.Blue
        Me.Label_M5.Location = New System.Drawing.Point(8, 572)
        Me.Label_M5.Name = "Label_M5"
        Me.Label_M5.Text = "⑤"
        '
        'Frame17
        '
        Me.Frame17.Controls.Add(Me.Opt_F10)
        Me.Frame17.Controls.Add(Me.Opt_F15)
        Me.Frame17.Controls.Add(Me.Text_Jiban)
        Me.Frame17.Location = New System.Drawing.Point(30, 568)
        Me.Frame17.Name = "Frame17"
        Me.Frame17.Size = New System.Drawing.Size(410, 50)
        Me.Frame17.TabIndex = 5
        Me.Frame17.Text = "地盤による割増"
        '
        'Opt_F10
        '
        Me.Opt_F10.Location = New System.Drawing.Point(12, 20)
        Me.Opt_F10.Name = "Opt_F10"
        Me.Opt_F10.Size = New System.Drawing.Size(98, 20)
        Me.Opt_F10.TabIndex = 0
        Me.Opt_F10.Text = "なし（1.0）"
        '
        'Opt_F15
        '
        Me.Opt_F15.Location = New System.Drawing.Point(130, 20)
        Me.Opt_F15.Name = "Opt_F15"
        Me.Opt_F15.Size = New System.Drawing.Size(50, 20)
        Me.Opt_F15.TabIndex = 1
        Me.Opt_F15.Text = "あり"
        '
        'Text_Jiban
        '
        Me.Text_Jiban.Location = New System.Drawing.Point(190, 18)
        Me.Text_Jiban.Name = "Text_Jiban"
        Me.Text_Jiban.Size = New System.Drawing.Size(60, 19)
        Me.Text_Jiban.TabIndex = 2
        '
        'Label_M6
        '
        Me.Label_M6.AutoSize = True
        Me.Label_M6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_M6.ForeColor = System.Drawing.Color.Blue
        Me.Label_M6.Location = New System.Drawing.Point(476, 12)
        Me.Label_M6.Name = "Label_M6"
        Me.Label_M6.Text = "⑥"
        '
        'Frame7
        '
        Me.Frame7.Controls.Add(Me.NGB1)
        Me.Frame7.Controls.Add(Me.NGB2)
        Me.Frame7.Controls.Add(Me.NGB3)
        Me.Frame7.Controls.Add(Me.Frame_1F)
        Me.Frame7.Controls.Add(Me.Frame_2F)
        Me.Frame7.Controls.Add(Me.Frame_3F)
        Me.Frame7.Controls.Add(Me.Label20)
        Me.Frame7.Controls.Add(Me.Label19)
        Me.Frame7.Controls.Add(Me.LA_1)
        Me.Frame7.Controls.Add(Me.LA_2)
        Me.Frame7.Controls.Add(Me.LA_3)
        Me.Frame7.Location = New System.Drawing.Point(498, 8)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(430, 118)
        Me.Frame7.TabIndex = 6
        Me.Frame7.Text = "形状割増（平面の短辺の長さ）"
        '
        'NGB1
        '
        Me.NGB1.Controls.Add(Me.NGB1_1)
        Me.NGB1.Controls.Add(Me.NGB1_2)
        Me.NGB1.Controls.Add(Me.NGB1_3)
        Me.NGB1.Location = New System.Drawing.Point(10, 20)
        Me.NGB1.Name = "NGB1"
        Me.NGB1.Size = New System.Drawing.Size(132, 90)
        Me.NGB1.TabIndex = 0
        Me.NGB1.Text = "1階"
        Me.NGB1.Visible = False
        '
        'NGB1_1
        '
        Me.NGB1_1.Location = New System.Drawing.Point(10, 18)
        Me.NGB1_1.Name = "NGB1_1"
        Me.NGB1_1.Size = New System.Drawing.Size(66, 20)
        Me.NGB1_1.TabIndex = 0
        Me.NGB1_1.Text = "6m以上"
        '
        'NGB1_2
        '
        Me.NGB1_2.Location = New System.Drawing.Point(10, 41)
        Me.NGB1_2.Name = "NGB1_2"
        Me.NGB1_2.Size = New System.Drawing.Size(106, 20)
        Me.NGB1_2.TabIndex = 1
        Me.NGB1_2.Text = "4m以上6m未満"
        '
        'NGB1_3
        '
        Me.NGB1_3.Location = New System.Drawing.Point(10, 64)
        Me.NGB1_3.Name = "NGB1_3"
        Me.NGB1_3.Size = New System.Drawing.Size(66, 20)
        Me.NGB1_3.TabIndex = 2
        Me.NGB1_3.Text = "4m未満"
        '
        'NGB2
        '
        Me.NGB2.Controls.Add(Me.NGB2_1)
        Me.NGB2.Controls.Add(Me.NGB2_2)
        Me.NGB2.Controls.Add(Me.NGB2_3)
        Me.NGB2.Location = New System.Drawing.Point(148, 20)
        Me.NGB2.Name = "NGB2"
        Me.NGB2.Size = New System.Drawing.Size(132, 90)
        Me.NGB2.TabIndex = 1
        Me.NGB2.Text = "2階"
        Me.NGB2.Visible = False
        '
        'NGB2_1
        '
        Me.NGB2_1.Location = New System.Drawing.Point(10, 18)
        Me.NGB2_1.Name = "NGB2_1"
        Me.NGB2_1.Size = New System.Drawing.Size(66, 20)
        Me.NGB2_1.TabIndex = 0
        Me.NGB2_1.Text = "6m以上"
        '
        'NGB2_2
        '
        Me.NGB2_2.Location = New System.Drawing.Point(10, 41)
        Me.NGB2_2.Name = "NGB2_2"
        Me.NGB2_2.Size = New System.Drawing.Size(106, 20)
        Me.NGB2_2.TabIndex = 1
        Me.NGB2_2.Text = "4m以上6m未満"
        '
        'NGB2_3
        '
        Me.NGB2_3.Location = New System.Drawing.Point(10, 64)
        Me.NGB2_3.Name = "NGB2_3"
        Me.NGB2_3.Size = New System.Drawing.Size(66, 20)
        Me.NGB2_3.TabIndex = 2
        Me.NGB2_3.Text = "4m未満"
        '
        'NGB3
        '
        Me.NGB3.Controls.Add(Me.NGB3_1)
        Me.NGB3.Controls.Add(Me.NGB3_2)
        Me.NGB3.Controls.Add(Me.NGB3_3)
        Me.NGB3.Location = New System.Drawing.Point(286, 20)
        Me.NGB3.Name = "NGB3"
        Me.NGB3.Size = New System.Drawing.Size(132, 90)
        Me.NGB3.TabIndex = 2
        Me.NGB3.Text = "3階"
        Me.NGB3.Visible = False
        '
        'NGB3_1
        '
        Me.NGB3_1.Location = New System.Drawing.Point(10, 18)
        Me.NGB3_1.Name = "NGB3_1"
        Me.NGB3_1.Size = New System.Drawing.Size(66, 20)
        Me.NGB3_1.TabIndex = 0
        Me.NGB3_1.Text = "6m以上"
        '
        'NGB3_2
        '
        Me.NGB3_2.Location = New System.Drawing.Point(10, 41)
        Me.NGB3_2.Name = "NGB3_2"
        Me.NGB3_2.Size = New System.Drawing.Size(106, 20)
        Me.NGB3_2.TabIndex = 1
        Me.NGB3_2.Text = "4m以上6m未満"
        '
        'NGB3_3
        '
        Me.NGB3_3.Location = New System.Drawing.Point(10, 64)
        Me.NGB3_3.Name = "NGB3_3"
        Me.NGB3_3.Size = New System.Drawing.Size(66, 20)
        Me.NGB3_3.TabIndex = 2
        Me.NGB3_3.Text = "4m未満"
        '
        'Frame_1F
        '
        Me.Frame_1F.Controls.Add(Me.Opt_K11)
        Me.Frame_1F.Controls.Add(Me.Opt_K10)
        Me.Frame_1F.Location = New System.Drawing.Point(10, 20)
        Me.Frame_1F.Name = "Frame_1F"
        Me.Frame_1F.Size = New System.Drawing.Size(132, 90)
        Me.Frame_1F.TabIndex = 3
        Me.Frame_1F.Text = "1階"
        '
        'Opt_K11
        '
        Me.Opt_K11.Location = New System.Drawing.Point(10, 20)
        Me.Opt_K11.Name = "Opt_K11"
        Me.Opt_K11.Size = New System.Drawing.Size(66, 20)
        Me.Opt_K11.TabIndex = 0
        Me.Opt_K11.Text = "4m以上"
        '
        'Opt_K10
        '
        Me.Opt_K10.Location = New System.Drawing.Point(10, 44)
        Me.Opt_K10.Name = "Opt_K10"
        Me.Opt_K10.Size = New System.Drawing.Size(66, 20)
        Me.Opt_K10.TabIndex = 1
        Me.Opt_K10.Text = "4m未満"
        '
        'Frame_2F
        '
        Me.Frame_2F.Controls.Add(Me.Opt_K21)
        Me.Frame_2F.Controls.Add(Me.Opt_K20)
        Me.Frame_2F.Location = New System.Drawing.Point(148, 20)
        Me.Frame_2F.Name = "Frame_2F"
        Me.Frame_2F.Size = New System.Drawing.Size(132, 90)
        Me.Frame_2F.TabIndex = 4
        Me.Frame_2F.Text = "2階"
        '
        'Opt_K21
        '
        Me.Opt_K21.Location = New System.Drawing.Point(10, 20)
        Me.Opt_K21.Name = "Opt_K21"
        Me.Opt_K21.Size = New System.Drawing.Size(66, 20)
        Me.Opt_K21.TabIndex = 0
        Me.Opt_K21.Text = "4m以上"
        '
        'Opt_K20
        '
        Me.Opt_K20.Location = New System.Drawing.Point(10, 44)
        Me.Opt_K20.Name = "Opt_K20"
        Me.Opt_K20.Size = New System.Drawing.Size(66, 20)
        Me.Opt_K20.TabIndex = 1
        Me.Opt_K20.Text = "4m未満"
        '
        'Frame_3F
        '
        Me.Frame_3F.Controls.Add(Me.Opt_K31)
        Me.Frame_3F.Controls.Add(Me.Opt_K30)
        Me.Frame_3F.Location = New System.Drawing.Point(286, 20)
        Me.Frame_3F.Name = "Frame_3F"
        Me.Frame_3F.Size = New System.Drawing.Size(132, 90)
        Me.Frame_3F.TabIndex = 5
        Me.Frame_3F.Text = "3階"
        '
        'Opt_K31
        '
        Me.Opt_K31.Location = New System.Drawing.Point(10, 20)
        Me.Opt_K31.Name = "Opt_K31"
        Me.Opt_K31.Size = New System.Drawing.Size(66, 20)
        Me.Opt_K31.TabIndex = 0
        Me.Opt_K31.Text = "4m以上"
        '
        'Opt_K30
        '
        Me.Opt_K30.Location = New System.Drawing.Point(10, 44)
        Me.Opt_K30.Name = "Opt_K30"
        Me.Opt_K30.Size = New System.Drawing.Size(66, 20)
        Me.Opt_K30.TabIndex = 1
        Me.Opt_K30.Text = "4m未満"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "該当なし"
        Me.Label20.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(150, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "該当なし"
        Me.Label19.Visible = False
        '
        'LA_1
        '
        Me.LA_1.AutoSize = True
        Me.LA_1.Location = New System.Drawing.Point(12, 56)
        Me.LA_1.Name = "LA_1"
        Me.LA_1.Text = "該当なし"
        Me.LA_1.Visible = False
        '
        'LA_2
        '
        Me.LA_2.AutoSize = True
        Me.LA_2.Location = New System.Drawing.Point(150, 56)
        Me.LA_2.Name = "LA_2"
        Me.LA_2.Text = "該当なし"
        Me.LA_2.Visible = False
        '
        'LA_3
        '
        Me.LA_3.AutoSize = True
        Me.LA_3.Location = New System.Drawing.Point(288, 56)
        Me.LA_3.Name = "LA_3"
        Me.LA_3.Text = "該当なし"
        Me.LA_3.Visible = False
        '
        'Label_M7
        '
        Me.Label_M7.AutoSize = True
        Me.Label_M7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_M7.ForeColor = System.Drawing.Color.Blue
        Me.Label_M7.Location = New System.Drawing.Point(476, 136)
        Me.Label_M7.Name = "Label_M7"
        Me.Label_M7.Text = "⑦"
        '
        'Frame8
        '
        Me.Frame8.Controls.Add(Me._Opt_snow_0)
        Me.Frame8.Controls.Add(Me._Opt_snow_1)
        Me.Frame8.Controls.Add(Me.Text_snow)
        Me.Frame8.Controls.Add(Me._Label3_1)
        Me.Frame8.Location = New System.Drawing.Point(498, 132)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(430, 50)
        Me.Frame8.TabIndex = 7
        Me.Frame8.Text = "積雪"
        '
        '_Opt_snow_0
        '
        Me._Opt_snow_0.Location = New System.Drawing.Point(12, 20)
        Me._Opt_snow_0.Name = "_Opt_snow_0"
        Me._Opt_snow_0.Size = New System.Drawing.Size(74, 20)
        Me._Opt_snow_0.TabIndex = 0
        Me._Opt_snow_0.Text = "一般地域"
        '
        '_Opt_snow_1
        '
        Me._Opt_snow_1.Location = New System.Drawing.Point(110, 20)
        Me._Opt_snow_1.Name = "_Opt_snow_1"
        Me._Opt_snow_1.Size = New System.Drawing.Size(122, 20)
        Me._Opt_snow_1.TabIndex = 1
        Me._Opt_snow_1.Text = "多雪区域　積雪深"
        '
        'Text_snow
        '
        Me.Text_snow.Location = New System.Drawing.Point(250, 18)
        Me.Text_snow.Name = "Text_snow"
        Me.Text_snow.Size = New System.Drawing.Size(60, 19)
        Me.Text_snow.TabIndex = 2
        '
        '_Label3_1
        '
        Me._Label3_1.AutoSize = True
        Me._Label3_1.Location = New System.Drawing.Point(314, 22)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.Text = "cm"
        '
        'Label_M8
        '
        Me.Label_M8.AutoSize = True
        Me.Label_M8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_M8.ForeColor = System.Drawing.Color.Blue
        Me.Label_M8.Location = New System.Drawing.Point(476, 192)
        Me.Label_M8.Name = "Label_M8"
        Me.Label_M8.Text = "⑧"
        '
        'JJ
        '
        Me.JJ.Controls.Add(Me.Opt_JJ1)
        Me.JJ.Controls.Add(Me.Opt_JJ2)
        Me.JJ.Controls.Add(Me.Opt_JJ3)
        Me.JJ.Controls.Add(Me.Opt_JJ4)
        Me.JJ.Location = New System.Drawing.Point(498, 188)
        Me.JJ.Name = "JJ"
        Me.JJ.Size = New System.Drawing.Size(430, 106)
        Me.JJ.TabIndex = 8
        Me.JJ.Text = "接合部の仕様"
        '
        'Opt_JJ1
        '
        Me.Opt_JJ1.Location = New System.Drawing.Point(12, 18)
        Me.Opt_JJ1.Name = "Opt_JJ1"
        Me.Opt_JJ1.Size = New System.Drawing.Size(166, 20)
        Me.Opt_JJ1.TabIndex = 0
        Me.Opt_JJ1.Text = "I：告示に適合する接合部"
        '
        'Opt_JJ2
        '
        Me.Opt_JJ2.Location = New System.Drawing.Point(12, 39)
        Me.Opt_JJ2.Name = "Opt_JJ2"
        Me.Opt_JJ2.Size = New System.Drawing.Size(234, 20)
        Me.Opt_JJ2.TabIndex = 1
        Me.Opt_JJ2.Text = "II：羽子板ボルト・山形プレートなど"
        '
        'Opt_JJ3
        '
        Me.Opt_JJ3.Location = New System.Drawing.Point(12, 60)
        Me.Opt_JJ3.Name = "Opt_JJ3"
        Me.Opt_JJ3.Size = New System.Drawing.Size(242, 20)
        Me.Opt_JJ3.TabIndex = 2
        Me.Opt_JJ3.Text = "III：ほぞ差し・釘打ち・かすがいなど"
        '
        'Opt_JJ4
        '
        Me.Opt_JJ4.Location = New System.Drawing.Point(12, 81)
        Me.Opt_JJ4.Name = "Opt_JJ4"
        Me.Opt_JJ4.Size = New System.Drawing.Size(90, 20)
        Me.Opt_JJ4.TabIndex = 3
        Me.Opt_JJ4.Text = "IV：その他"
        '
        '_Label_M9_1
        '
        Me._Label_M9_1.AutoSize = True
        Me._Label_M9_1.Location = New System.Drawing.Point(476, 304)
        Me._Label_M9_1.Name = "_Label_M9_1"
        Me._Label_M9_1.Text = "⑨"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Opt_F1)
        Me.Frame1.Controls.Add(Me._Line1_0)
        Me.Frame1.Controls.Add(Me.Opt_F2)
        Me.Frame1.Controls.Add(Me._Label5_0)
        Me.Frame1.Controls.Add(Me._Line1_1)
        Me.Frame1.Controls.Add(Me.Opt_F3)
        Me.Frame1.Controls.Add(Me._Label5_1)
        Me.Frame1.Location = New System.Drawing.Point(498, 300)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(430, 104)
        Me.Frame1.TabIndex = 9
        Me.Frame1.Text = "基礎の仕様"
        '
        'Opt_F1
        '
        Me.Opt_F1.Location = New System.Drawing.Point(12, 18)
        Me.Opt_F1.Name = "Opt_F1"
        Me.Opt_F1.Size = New System.Drawing.Size(166, 20)
        Me.Opt_F1.TabIndex = 0
        Me.Opt_F1.Text = "I：鉄筋コンクリート基礎"
        '
        '_Line1_0
        '
        Me._Line1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Line1_0.Location = New System.Drawing.Point(8, 42)
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.Size = New System.Drawing.Size(414, 1)
        '
        'Opt_F2
        '
        Me.Opt_F2.Location = New System.Drawing.Point(12, 46)
        Me.Opt_F2.Name = "Opt_F2"
        Me.Opt_F2.Size = New System.Drawing.Size(174, 20)
        Me.Opt_F2.TabIndex = 1
        Me.Opt_F2.Text = "II：無筋コンクリート基礎"
        '
        '_Label5_0
        '
        Me._Label5_0.AutoSize = True
        Me._Label5_0.Location = New System.Drawing.Point(200, 48)
        Me._Label5_0.Name = "_Label5_0"
        Me._Label5_0.Text = "（ひび割れのあるRC基礎を含む）"
        '
        '_Line1_1
        '
        Me._Line1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Line1_1.Location = New System.Drawing.Point(8, 72)
        Me._Line1_1.Name = "_Line1_1"
        Me._Line1_1.Size = New System.Drawing.Size(414, 1)
        '
        'Opt_F3
        '
        Me.Opt_F3.Location = New System.Drawing.Point(12, 76)
        Me.Opt_F3.Name = "Opt_F3"
        Me.Opt_F3.Size = New System.Drawing.Size(134, 20)
        Me.Opt_F3.TabIndex = 2
        Me.Opt_F3.Text = "III：その他の基礎"
        '
        '_Label5_1
        '
        Me._Label5_1.AutoSize = True
        Me._Label5_1.Location = New System.Drawing.Point(200, 78)
        Me._Label5_1.Name = "_Label5_1"
        Me._Label5_1.Text = "（玉石・石積・ブロックなど）"
        '
        '_Label_M10_0
        '
        Me._Label_M10_0.AutoSize = True
        Me._Label_M10_0.Location = New System.Drawing.Point(476, 414)
        Me._Label_M10_0.Name = "_Label_M10_0"
        Me._Label_M10_0.Text = "⑩"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Opt_S1)
        Me.Frame2.Controls.Add(Me.Opt_S2)
        Me.Frame2.Controls.Add(Me.Opt_S3)
        Me.Frame2.Controls.Add(Me.M4nuke)
        Me.Frame2.Location = New System.Drawing.Point(498, 410)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(430, 78)
        Me.Frame2.TabIndex = 10
        Me.Frame2.Text = "床の仕様"
        '
        'Opt_S1
        '
        Me.Opt_S1.Location = New System.Drawing.Point(12, 20)
        Me.Opt_S1.Name = "Opt_S1"
        Me.Opt_S1.Size = New System.Drawing.Size(70, 20)
        Me.Opt_S1.TabIndex = 0
        Me.Opt_S1.Text = "I：合板"
        '
        'Opt_S2
        '
        Me.Opt_S2.Location = New System.Drawing.Point(110, 20)
        Me.Opt_S2.Name = "Opt_S2"
        Me.Opt_S2.Size = New System.Drawing.Size(126, 20)
        Me.Opt_S2.TabIndex = 1
        Me.Opt_S2.Text = "II：火打ち＋荒板"
        '
        'Opt_S3
        '
        Me.Opt_S3.Location = New System.Drawing.Point(260, 20)
        Me.Opt_S3.Name = "Opt_S3"
        Me.Opt_S3.Size = New System.Drawing.Size(122, 20)
        Me.Opt_S3.TabIndex = 2
        Me.Opt_S3.Text = "III：火打ちなし"
        '
        'M4nuke
        '
        Me.M4nuke.Location = New System.Drawing.Point(12, 48)
        Me.M4nuke.Name = "M4nuke"
        Me.M4nuke.Size = New System.Drawing.Size(150, 20)
        Me.M4nuke.TabIndex = 3
        Me.M4nuke.Text = "4m以上の吹抜けがある"
        '
        'Label_M11
        '
        Me.Label_M11.AutoSize = True
        Me.Label_M11.Location = New System.Drawing.Point(476, 498)
        Me.Label_M11.Name = "Label_M11"
        Me.Label_M11.Text = "⑪"
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.Opt_C140)
        Me.Frame5.Controls.Add(Me.Opt_C150)
        Me.Frame5.Location = New System.Drawing.Point(498, 494)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(430, 50)
        Me.Frame5.TabIndex = 11
        Me.Frame5.Text = "柱の小径"
        '
        'Opt_C140
        '
        Me.Opt_C140.Location = New System.Drawing.Point(12, 20)
        Me.Opt_C140.Name = "Opt_C140"
        Me.Opt_C140.Size = New System.Drawing.Size(90, 20)
        Me.Opt_C140.TabIndex = 0
        Me.Opt_C140.Text = "140mm未満"
        '
        'Opt_C150
        '
        Me.Opt_C150.Location = New System.Drawing.Point(150, 20)
        Me.Opt_C150.Name = "Opt_C150"
        Me.Opt_C150.Size = New System.Drawing.Size(90, 20)
        Me.Opt_C150.TabIndex = 1
        Me.Opt_C150.Text = "140mm以上"
        '
        'Label_M12
        '
        Me.Label_M12.AutoSize = True
        Me.Label_M12.Location = New System.Drawing.Point(476, 554)
        Me.Label_M12.Name = "Label_M12"
        Me.Label_M12.Text = "⑫"
        '
        'Frame15
        '
        Me.Frame15.Controls.Add(Me.Opt_Old9)
        Me.Frame15.Controls.Add(Me.Opt_Old10)
        Me.Frame15.Controls.Add(Me._Label9_0)
        Me.Frame15.Location = New System.Drawing.Point(498, 550)
        Me.Frame15.Name = "Frame15"
        Me.Frame15.Size = New System.Drawing.Size(430, 50)
        Me.Frame15.TabIndex = 12
        Me.Frame15.Text = "築年数"
        '
        'Opt_Old9
        '
        Me.Opt_Old9.Location = New System.Drawing.Point(12, 20)
        Me.Opt_Old9.Name = "Opt_Old9"
        Me.Opt_Old9.Size = New System.Drawing.Size(78, 20)
        Me.Opt_Old9.TabIndex = 0
        Me.Opt_Old9.Text = "10年未満"
        '
        'Opt_Old10
        '
        Me.Opt_Old10.Location = New System.Drawing.Point(110, 20)
        Me.Opt_Old10.Name = "Opt_Old10"
        Me.Opt_Old10.Size = New System.Drawing.Size(78, 20)
        Me.Opt_Old10.TabIndex = 1
        Me.Opt_Old10.Text = "10年以上"
        '
        '_Label9_0
        '
        Me._Label9_0.AutoSize = True
        Me._Label9_0.Location = New System.Drawing.Point(210, 22)
        Me._Label9_0.Name = "_Label9_0"
        Me._Label9_0.Text = "（劣化度の入力に使います）"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 636)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "③～⑧と？をクリックすると説明が開きます"
        '
        'CommandOK
        '
        Me.CommandOK.Location = New System.Drawing.Point(736, 628)
        Me.CommandOK.Name = "CommandOK"
        Me.CommandOK.Size = New System.Drawing.Size(92, 28)
        Me.CommandOK.TabIndex = 13
        Me.CommandOK.Text = "OK"
        '
        'CommandCancel
        '
        Me.CommandCancel.Location = New System.Drawing.Point(836, 628)
        Me.CommandCancel.Name = "CommandCancel"
        Me.CommandCancel.Size = New System.Drawing.Size(92, 28)
        Me.CommandCancel.TabIndex = 14
        Me.CommandCancel.Text = "キャンセル"
        '
        'frmGeneral
        '
        Me.CancelButton = Me.CommandCancel
        Me.ClientSize = New System.Drawing.Size(936, 666)
        Me.Controls.Add(Me.Frame11)
        Me.Controls.Add(Me.Frame14)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Label_M3)
        Me.Controls.Add(Me.Frame16)
        Me.Controls.Add(Me.Label_M4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Label_M5)
        Me.Controls.Add(Me.Frame17)
        Me.Controls.Add(Me.Label_M6)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Label_M7)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Label_M8)
        Me.Controls.Add(Me.JJ)
        Me.Controls.Add(Me._Label_M9_1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me._Label_M10_0)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label_M11)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Label_M12)
        Me.Controls.Add(Me.Frame15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CommandOK)
        Me.Controls.Add(Me.CommandCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGeneral"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "概要の入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
