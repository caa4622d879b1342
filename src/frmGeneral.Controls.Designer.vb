Partial Class frmGeneral
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents ComboYno As System.Windows.Forms.ComboBox
    Public WithEvents Txt_Hnam As System.Windows.Forms.TextBox
    Public WithEvents Opt_Old10 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_Old9 As System.Windows.Forms.RadioButton
    Public WithEvents _Label9_0 As System.Windows.Forms.Label
    Public WithEvents Frame15 As System.Windows.Forms.GroupBox
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents _Label9_1 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _Label5_2 As System.Windows.Forms.Label
    Public WithEvents Lbli As System.Windows.Forms.Label
    Public WithEvents _Label_M9_1 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label_M12 As System.Windows.Forms.Label
    Public WithEvents Label_M11 As System.Windows.Forms.Label
    Public WithEvents _Label_M10_0 As System.Windows.Forms.Label
    Public WithEvents Label_M8 As System.Windows.Forms.Label
    Public WithEvents Label_M7 As System.Windows.Forms.Label
    Public WithEvents Label_M6 As System.Windows.Forms.Label
    Public WithEvents Label_M5 As System.Windows.Forms.Label
    Public WithEvents Label_M4 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label_M3 As System.Windows.Forms.Label
    Public WithEvents Label_M2 As System.Windows.Forms.Label
    Public WithEvents Label_M1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame14 As System.Windows.Forms.GroupBox
    Public WithEvents Opt_M2 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_M1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Txt_M As System.Windows.Forms.TextBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Frame13 As System.Windows.Forms.GroupBox
    Public WithEvents Opt_p2 As System.Windows.Forms.RadioButton
    Public WithEvents Opt_P1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame12 As System.Windows.Forms.GroupBox
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
#End Region
End Class
