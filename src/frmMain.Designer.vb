Partial Class frmMain
	Inherits System.Windows.Forms.Form
	Public Opt_SH(2) As System.Windows.Forms.RadioButton
	Public WallSize(3) As System.Windows.Forms.ComboBox
	Public OptionCol(6) As System.Windows.Forms.RadioButton
	Public OptionTW(6) As System.Windows.Forms.RadioButton
	Public OptionTK(2) As System.Windows.Forms.RadioButton
	Public WNi(3) As System.Windows.Forms.TextBox
	Public frmFloor(3) As Heimen
	Dim bLoaded As Boolean = False
	Dim watch As New System.Diagnostics.Stopwatch()
	Dim bitct As Integer = 0
	Dim w As Integer = 139
	Dim h As Integer = 39
	Dim Page_NO As Integer = 1
	Dim MAX_PAGE As Integer = 0
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public WithEvents _sbStatusBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _sbStatusBar_Date As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _sbStatusBar_Time As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents sbStatusBar As System.Windows.Forms.StatusStrip
	Public WithEvents ButtonList As System.Windows.Forms.ImageList
	Public WithEvents _tbToolBar_Button2 As System.Windows.Forms.ToolStripButton
	Public WithEvents 保存 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolBar_Button4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents 印刷 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolBar_Button6 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents 再表示 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolBar_Button8 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents 概要の入力 As System.Windows.Forms.ToolStripButton
	Public WithEvents 劣化度の入力 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolBar_Button11 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents 階_１ As System.Windows.Forms.ToolStripButton
	Public WithEvents 階_２ As System.Windows.Forms.ToolStripButton
	Public WithEvents 階_３ As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolBar_Button15 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents 外周の入力 As System.Windows.Forms.ToolStripButton
	Public WithEvents 壁の入力 As System.Windows.Forms.ToolStripButton
	Public WithEvents 柱の入力 As System.Windows.Forms.ToolStripButton
	Public WithEvents 腰壁の入力 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolBar_Button20 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents 計算 As System.Windows.Forms.ToolStripButton
	Public WithEvents tbToolBar As System.Windows.Forms.ToolStrip
	Public WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileBar0 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileBar1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFilekankyou As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileBar2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileBar3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _mnuFileMRU_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuFileMRU_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnuFileMRU_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileBar4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuReShow As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEditBar1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnu1F As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu2F As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu3F As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGeneral As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuRekka As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
Partial Class frmMain
	Private Sub InitializeComponent()
	End Sub
End Class
