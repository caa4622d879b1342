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
	Private Sub InitializeComponent()
	End Sub
End Class
