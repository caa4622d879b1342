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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.dlgCommonDialogOpen = New System.Windows.Forms.OpenFileDialog()
		Me.dlgCommonDialogSave = New System.Windows.Forms.SaveFileDialog()
		Me.dlgCommonDialogPrint = New System.Windows.Forms.PrintDialog()
		Me.FrameSH = New System.Windows.Forms.Panel()
		Me.LabelWin = New System.Windows.Forms.Label()
		Me.Opt_SH_2 = New System.Windows.Forms.RadioButton()
		Me.Opt_SH_1 = New System.Windows.Forms.RadioButton()
		Me.Toolbar1 = New System.Windows.Forms.Panel()
		Me.FrameWall = New System.Windows.Forms.GroupBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.WallSize_1 = New System.Windows.Forms.ComboBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.WallSize_3 = New System.Windows.Forms.ComboBox()
		Me.WNi_3 = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.WallSize_2 = New System.Windows.Forms.ComboBox()
		Me.WNi_2 = New System.Windows.Forms.TextBox()
		Me.WNi_1 = New System.Windows.Forms.TextBox()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.CommandClear = New System.Windows.Forms.Button()
		Me.Wallkiso = New System.Windows.Forms.ComboBox()
		Me.Labelkiso = New System.Windows.Forms.Label()
		Me.LabelH = New System.Windows.Forms.Label()
		Me.WallSetsu = New System.Windows.Forms.ComboBox()
		Me.WallNNN = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.FrameCol = New System.Windows.Forms.GroupBox()
		Me.OptionCol_6 = New System.Windows.Forms.RadioButton()
		Me.OptionCol_5 = New System.Windows.Forms.RadioButton()
		Me.OptionCol_4 = New System.Windows.Forms.RadioButton()
		Me.OptionCol_3 = New System.Windows.Forms.RadioButton()
		Me.OptionCol_2 = New System.Windows.Forms.RadioButton()
		Me.OptionCol_1 = New System.Windows.Forms.RadioButton()
		Me.FrameTWall = New System.Windows.Forms.GroupBox()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.OptionTK_2 = New System.Windows.Forms.RadioButton()
		Me.OptionTK_1 = New System.Windows.Forms.RadioButton()
		Me.OptionTW_5 = New System.Windows.Forms.RadioButton()
		Me.OptionTW_6 = New System.Windows.Forms.RadioButton()
		Me.OptionTW_3 = New System.Windows.Forms.RadioButton()
		Me.OptionTW_4 = New System.Windows.Forms.RadioButton()
		Me.OptionTW_2 = New System.Windows.Forms.RadioButton()
		Me.OptionTW_1 = New System.Windows.Forms.RadioButton()
		Me.OLEWall = New System.Windows.Forms.PictureBox()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
		Me.sbStatusBar = New System.Windows.Forms.StatusStrip()
		Me._sbStatusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._sbStatusBar_Date = New System.Windows.Forms.ToolStripStatusLabel()
		Me._sbStatusBar_Time = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ButtonList = New System.Windows.Forms.ImageList(Me.components)
		Me.tbToolBar = New System.Windows.Forms.ToolStrip()
		Me._tbToolBar_Button2 = New System.Windows.Forms.ToolStripButton()
		Me.保存 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolBar_Button4 = New System.Windows.Forms.ToolStripSeparator()
		Me.印刷 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolBar_Button6 = New System.Windows.Forms.ToolStripSeparator()
		Me.再表示 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolBar_Button8 = New System.Windows.Forms.ToolStripSeparator()
		Me.概要の入力 = New System.Windows.Forms.ToolStripButton()
		Me.劣化度の入力 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolBar_Button11 = New System.Windows.Forms.ToolStripSeparator()
		Me.階_１ = New System.Windows.Forms.ToolStripButton()
		Me.階_２ = New System.Windows.Forms.ToolStripButton()
		Me.階_３ = New System.Windows.Forms.ToolStripButton()
		Me._tbToolBar_Button15 = New System.Windows.Forms.ToolStripSeparator()
		Me.外周の入力 = New System.Windows.Forms.ToolStripButton()
		Me.壁の入力 = New System.Windows.Forms.ToolStripButton()
		Me.柱の入力 = New System.Windows.Forms.ToolStripButton()
		Me.腰壁の入力 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolBar_Button20 = New System.Windows.Forms.ToolStripSeparator()
		Me.計算 = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileBar0 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileBar1 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFilekankyou = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileBar2 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileBar3 = New System.Windows.Forms.ToolStripSeparator()
		Me._mnuFileMRU_1 = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuFileMRU_2 = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuFileMRU_3 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileBar4 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuReShow = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuEditBar1 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnu1F = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnu2F = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnu3F = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnumake = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuGeneral = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuRekka = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnumakeOutline = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnumakeWall = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnumakeColumn = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnumakeTWall = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuanalysis = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuanalysisanalysis = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuWindowCascade = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuWindowTileHorizontal = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuWindowTileVertical = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpmanual = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpBar0 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.FrameSH.SuspendLayout()
		Me.Toolbar1.SuspendLayout()
		Me.FrameWall.SuspendLayout()
		Me.FrameCol.SuspendLayout()
		Me.FrameTWall.SuspendLayout()
		Me.Panel1.SuspendLayout()
		CType(Me.OLEWall, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.sbStatusBar.SuspendLayout()
		Me.tbToolBar.SuspendLayout()
		Me.MainMenu1.SuspendLayout()
		Me.SuspendLayout()
		'
		'FrameSH
		'
		Me.FrameSH.Controls.Add(Me.LabelWin)
		Me.FrameSH.Controls.Add(Me.Opt_SH_2)
		Me.FrameSH.Controls.Add(Me.Opt_SH_1)
		Me.FrameSH.Location = New System.Drawing.Point(850, 30)
		Me.FrameSH.Name = "FrameSH"
		Me.FrameSH.Size = New System.Drawing.Size(150, 26)
		'
		'LabelWin
		'
		Me.LabelWin.Location = New System.Drawing.Point(4, 3)
		Me.LabelWin.Name = "LabelWin"
		Me.LabelWin.Size = New System.Drawing.Size(142, 20)
		Me.LabelWin.Text = "印なし"
		'
		'Opt_SH_1
		'
		Me.Opt_SH_1.Location = New System.Drawing.Point(4, 3)
		Me.Opt_SH_1.Name = "Opt_SH_1"
		Me.Opt_SH_1.Size = New System.Drawing.Size(70, 20)
		Me.Opt_SH_1.Text = "印なし"
		'
		'Opt_SH_2
		'
		Me.Opt_SH_2.Location = New System.Drawing.Point(76, 3)
		Me.Opt_SH_2.Name = "Opt_SH_2"
		Me.Opt_SH_2.Size = New System.Drawing.Size(70, 20)
		Me.Opt_SH_2.Text = "印あり"
		'
		'Toolbar1
		'
		Me.Toolbar1.Controls.Add(Me.FrameWall)
		Me.Toolbar1.Controls.Add(Me.FrameCol)
		Me.Toolbar1.Controls.Add(Me.FrameTWall)
		Me.Toolbar1.Controls.Add(Me.OLEWall)
		Me.Toolbar1.Dock = System.Windows.Forms.DockStyle.Left
		Me.Toolbar1.Name = "Toolbar1"
		Me.Toolbar1.Size = New System.Drawing.Size(200, 600)
		Me.Toolbar1.Visible = False
		'
		'FrameWall
		'
		Me.FrameWall.Controls.Add(Me.Label2)
		Me.FrameWall.Controls.Add(Me.WallSize_1)
		Me.FrameWall.Controls.Add(Me.WNi_1)
		Me.FrameWall.Controls.Add(Me.Label1)
		Me.FrameWall.Controls.Add(Me.WallSize_2)
		Me.FrameWall.Controls.Add(Me.WNi_2)
		Me.FrameWall.Controls.Add(Me.Label3)
		Me.FrameWall.Controls.Add(Me.WallSize_3)
		Me.FrameWall.Controls.Add(Me.WNi_3)
		Me.FrameWall.Controls.Add(Me.Label4)
		Me.FrameWall.Controls.Add(Me.WallNNN)
		Me.FrameWall.Controls.Add(Me.LabelH)
		Me.FrameWall.Controls.Add(Me.WallSetsu)
		Me.FrameWall.Controls.Add(Me.Labelkiso)
		Me.FrameWall.Controls.Add(Me.Wallkiso)
		Me.FrameWall.Controls.Add(Me.Command1)
		Me.FrameWall.Controls.Add(Me.CommandClear)
		Me.FrameWall.Location = New System.Drawing.Point(4, 4)
		Me.FrameWall.Name = "FrameWall"
		Me.FrameWall.Size = New System.Drawing.Size(192, 322)
		Me.FrameWall.Text = "壁の仕様"
		Me.FrameWall.Visible = False
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(176, 20)
		Me.Label2.Text = "仕様１"
		'
		'WallSize_1
		'
		Me.WallSize_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.WallSize_1.DropDownWidth = 320
		Me.WallSize_1.Location = New System.Drawing.Point(8, 36)
		Me.WallSize_1.Name = "WallSize_1"
		Me.WallSize_1.Size = New System.Drawing.Size(130, 20)
		'
		'WNi_1
		'
		Me.WNi_1.Location = New System.Drawing.Point(142, 36)
		Me.WNi_1.Name = "WNi_1"
		Me.WNi_1.Size = New System.Drawing.Size(42, 19)
		Me.WNi_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 62)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(176, 20)
		Me.Label1.Text = "仕様２"
		'
		'WallSize_2
		'
		Me.WallSize_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.WallSize_2.DropDownWidth = 320
		Me.WallSize_2.Location = New System.Drawing.Point(8, 82)
		Me.WallSize_2.Name = "WallSize_2"
		Me.WallSize_2.Size = New System.Drawing.Size(130, 20)
		'
		'WNi_2
		'
		Me.WNi_2.Location = New System.Drawing.Point(142, 82)
		Me.WNi_2.Name = "WNi_2"
		Me.WNi_2.Size = New System.Drawing.Size(42, 19)
		Me.WNi_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 108)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(176, 20)
		Me.Label3.Text = "仕様３"
		'
		'WallSize_3
		'
		Me.WallSize_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.WallSize_3.DropDownWidth = 320
		Me.WallSize_3.Location = New System.Drawing.Point(8, 128)
		Me.WallSize_3.Name = "WallSize_3"
		Me.WallSize_3.Size = New System.Drawing.Size(130, 20)
		'
		'WNi_3
		'
		Me.WNi_3.Location = New System.Drawing.Point(142, 128)
		Me.WNi_3.Name = "WNi_3"
		Me.WNi_3.Size = New System.Drawing.Size(42, 19)
		Me.WNi_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(8, 158)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(130, 20)
		Me.Label4.Text = "耐力合計"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'WallNNN
		'
		Me.WallNNN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.WallNNN.Location = New System.Drawing.Point(142, 158)
		Me.WallNNN.Name = "WallNNN"
		Me.WallNNN.Size = New System.Drawing.Size(42, 20)
		Me.WallNNN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LabelH
		'
		Me.LabelH.Location = New System.Drawing.Point(8, 184)
		Me.LabelH.Name = "LabelH"
		Me.LabelH.Size = New System.Drawing.Size(176, 20)
		Me.LabelH.Text = "接合部"
		'
		'WallSetsu
		'
		Me.WallSetsu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.WallSetsu.DropDownWidth = 320
		Me.WallSetsu.Location = New System.Drawing.Point(8, 204)
		Me.WallSetsu.Name = "WallSetsu"
		Me.WallSetsu.Size = New System.Drawing.Size(176, 20)
		'
		'Labelkiso
		'
		Me.Labelkiso.Location = New System.Drawing.Point(8, 230)
		Me.Labelkiso.Name = "Labelkiso"
		Me.Labelkiso.Size = New System.Drawing.Size(176, 20)
		Me.Labelkiso.Text = "基礎"
		'
		'Wallkiso
		'
		Me.Wallkiso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Wallkiso.DropDownWidth = 320
		Me.Wallkiso.Location = New System.Drawing.Point(8, 250)
		Me.Wallkiso.Name = "Wallkiso"
		Me.Wallkiso.Size = New System.Drawing.Size(176, 20)
		'
		'Command1
		'
		Me.Command1.Location = New System.Drawing.Point(8, 284)
		Me.Command1.Name = "Command1"
		Me.Command1.Size = New System.Drawing.Size(84, 28)
		Me.Command1.Text = "初期値"
		'
		'CommandClear
		'
		Me.CommandClear.Location = New System.Drawing.Point(100, 284)
		Me.CommandClear.Name = "CommandClear"
		Me.CommandClear.Size = New System.Drawing.Size(84, 28)
		Me.CommandClear.Text = "クリア"
		'
		'FrameCol
		'
		Me.FrameCol.Controls.Add(Me.OptionCol_1)
		Me.FrameCol.Controls.Add(Me.OptionCol_2)
		Me.FrameCol.Controls.Add(Me.OptionCol_3)
		Me.FrameCol.Controls.Add(Me.OptionCol_4)
		Me.FrameCol.Controls.Add(Me.OptionCol_5)
		Me.FrameCol.Controls.Add(Me.OptionCol_6)
		Me.FrameCol.Location = New System.Drawing.Point(4, 4)
		Me.FrameCol.Name = "FrameCol"
		Me.FrameCol.Size = New System.Drawing.Size(192, 160)
		Me.FrameCol.Text = "柱"
		Me.FrameCol.Visible = False
		'
		'OptionCol_1
		'
		Me.OptionCol_1.Location = New System.Drawing.Point(8, 18)
		Me.OptionCol_1.Name = "OptionCol_1"
		Me.OptionCol_1.Size = New System.Drawing.Size(176, 22)
		Me.OptionCol_1.Text = "外柱無し"
		'
		'OptionCol_2
		'
		Me.OptionCol_2.Location = New System.Drawing.Point(8, 40)
		Me.OptionCol_2.Name = "OptionCol_2"
		Me.OptionCol_2.Size = New System.Drawing.Size(176, 22)
		Me.OptionCol_2.Text = "土間仕舞"
		'
		'OptionCol_3
		'
		Me.OptionCol_3.Location = New System.Drawing.Point(8, 62)
		Me.OptionCol_3.Name = "OptionCol_3"
		Me.OptionCol_3.Size = New System.Drawing.Size(176, 22)
		Me.OptionCol_3.Text = "柱"
		'
		'OptionCol_4
		'
		Me.OptionCol_4.Location = New System.Drawing.Point(8, 84)
		Me.OptionCol_4.Name = "OptionCol_4"
		Me.OptionCol_4.Size = New System.Drawing.Size(176, 22)
		Me.OptionCol_4.Text = "洋室仕舞"
		'
		'OptionCol_5
		'
		Me.OptionCol_5.Location = New System.Drawing.Point(8, 106)
		Me.OptionCol_5.Name = "OptionCol_5"
		Me.OptionCol_5.Size = New System.Drawing.Size(176, 22)
		Me.OptionCol_5.Text = "洋風仕舞（洋）"
		'
		'OptionCol_6
		'
		Me.OptionCol_6.Location = New System.Drawing.Point(8, 128)
		Me.OptionCol_6.Name = "OptionCol_6"
		Me.OptionCol_6.Size = New System.Drawing.Size(176, 22)
		Me.OptionCol_6.Text = "洋風仕舞（和）"
		'
		'FrameTWall
		'
		Me.FrameTWall.Controls.Add(Me.OptionTW_1)
		Me.FrameTWall.Controls.Add(Me.OptionTW_2)
		Me.FrameTWall.Controls.Add(Me.OptionTW_3)
		Me.FrameTWall.Controls.Add(Me.OptionTW_4)
		Me.FrameTWall.Controls.Add(Me.OptionTW_5)
		Me.FrameTWall.Controls.Add(Me.OptionTW_6)
		Me.FrameTWall.Controls.Add(Me.Panel1)
		Me.FrameTWall.Location = New System.Drawing.Point(4, 170)
		Me.FrameTWall.Name = "FrameTWall"
		Me.FrameTWall.Size = New System.Drawing.Size(192, 124)
		Me.FrameTWall.Text = "腰壁"
		Me.FrameTWall.Visible = False
		'
		'OptionTW_1
		'
		Me.OptionTW_1.Location = New System.Drawing.Point(8, 18)
		Me.OptionTW_1.Name = "OptionTW_1"
		Me.OptionTW_1.Size = New System.Drawing.Size(84, 22)
		Me.OptionTW_1.Text = "1帖"
		'
		'OptionTW_2
		'
		Me.OptionTW_2.Location = New System.Drawing.Point(8, 40)
		Me.OptionTW_2.Name = "OptionTW_2"
		Me.OptionTW_2.Size = New System.Drawing.Size(84, 22)
		Me.OptionTW_2.Text = "2帖"
		'
		'OptionTW_3
		'
		Me.OptionTW_3.Location = New System.Drawing.Point(8, 62)
		Me.OptionTW_3.Name = "OptionTW_3"
		Me.OptionTW_3.Size = New System.Drawing.Size(84, 22)
		Me.OptionTW_3.Text = "3帖"
		'
		'OptionTW_4
		'
		Me.OptionTW_4.Location = New System.Drawing.Point(100, 18)
		Me.OptionTW_4.Name = "OptionTW_4"
		Me.OptionTW_4.Size = New System.Drawing.Size(84, 22)
		Me.OptionTW_4.Text = "4帖"
		'
		'OptionTW_5
		'
		Me.OptionTW_5.Location = New System.Drawing.Point(100, 40)
		Me.OptionTW_5.Name = "OptionTW_5"
		Me.OptionTW_5.Size = New System.Drawing.Size(84, 22)
		Me.OptionTW_5.Text = "5帖"
		'
		'OptionTW_6
		'
		Me.OptionTW_6.Location = New System.Drawing.Point(100, 62)
		Me.OptionTW_6.Name = "OptionTW_6"
		Me.OptionTW_6.Size = New System.Drawing.Size(84, 22)
		Me.OptionTW_6.Text = "6帖"
		'
		'Panel1
		'
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.OptionTK_1)
		Me.Panel1.Controls.Add(Me.OptionTK_2)
		Me.Panel1.Location = New System.Drawing.Point(8, 88)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(176, 28)
		'
		'OptionTK_1
		'
		Me.OptionTK_1.Location = New System.Drawing.Point(4, 2)
		Me.OptionTK_1.Name = "OptionTK_1"
		Me.OptionTK_1.Size = New System.Drawing.Size(80, 22)
		Me.OptionTK_1.Text = "種類１"
		'
		'OptionTK_2
		'
		Me.OptionTK_2.Location = New System.Drawing.Point(92, 2)
		Me.OptionTK_2.Name = "OptionTK_2"
		Me.OptionTK_2.Size = New System.Drawing.Size(80, 22)
		Me.OptionTK_2.Text = "種類２"
		'
		'OLEWall
		'
		Me.OLEWall.BackColor = System.Drawing.Color.White
		Me.OLEWall.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.OLEWall.Location = New System.Drawing.Point(4, 332)
		Me.OLEWall.Name = "OLEWall"
		Me.OLEWall.Size = New System.Drawing.Size(192, 150)
		Me.OLEWall.TabStop = False
		Me.OLEWall.Visible = False
		'
		'sbStatusBar
		'
		Me.sbStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._sbStatusBar_Panel1, Me._sbStatusBar_Date, Me._sbStatusBar_Time})
		Me.sbStatusBar.Name = "sbStatusBar"
		'
		'_sbStatusBar_Panel1
		'
		Me._sbStatusBar_Panel1.Name = "_sbStatusBar_Panel1"
		Me._sbStatusBar_Panel1.Spring = True
		Me._sbStatusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_sbStatusBar_Date
		'
		Me._sbStatusBar_Date.AutoSize = False
		Me._sbStatusBar_Date.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._sbStatusBar_Date.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
		Me._sbStatusBar_Date.Name = "_sbStatusBar_Date"
		Me._sbStatusBar_Date.Size = New System.Drawing.Size(96, 17)
		'
		'_sbStatusBar_Time
		'
		Me._sbStatusBar_Time.AutoSize = False
		Me._sbStatusBar_Time.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._sbStatusBar_Time.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
		Me._sbStatusBar_Time.Name = "_sbStatusBar_Time"
		Me._sbStatusBar_Time.Size = New System.Drawing.Size(96, 17)
		'
		'ButtonList
		'
		Me.ButtonList.TransparentColor = System.Drawing.Color.Transparent
		'
		'tbToolBar
		'
		Me.tbToolBar.ImageList = Me.ButtonList
		Me.tbToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._tbToolBar_Button2, Me.保存, Me._tbToolBar_Button4, Me.印刷, Me._tbToolBar_Button6, Me.再表示, Me._tbToolBar_Button8, Me.概要の入力, Me.劣化度の入力, Me._tbToolBar_Button11, Me.階_１, Me.階_２, Me.階_３, Me._tbToolBar_Button15, Me.外周の入力, Me.壁の入力, Me.柱の入力, Me.腰壁の入力, Me._tbToolBar_Button20, Me.計算, Me.ToolStripSeparator1, Me.ToolStripButton1})
		Me.tbToolBar.Name = "tbToolBar"
		'
		'_tbToolBar_Button2
		'
		Me._tbToolBar_Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me._tbToolBar_Button2.Name = "_tbToolBar_Button2"
		Me._tbToolBar_Button2.Text = "開く"
		'
		'保存
		'
		Me.保存.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.保存.Name = "保存"
		Me.保存.Text = "保存"
		'
		'_tbToolBar_Button4
		'
		Me._tbToolBar_Button4.Name = "_tbToolBar_Button4"
		'
		'印刷
		'
		Me.印刷.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.印刷.Name = "印刷"
		Me.印刷.Text = "印刷"
		'
		'_tbToolBar_Button6
		'
		Me._tbToolBar_Button6.Name = "_tbToolBar_Button6"
		'
		'再表示
		'
		Me.再表示.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.再表示.Name = "再表示"
		Me.再表示.Text = "再表示"
		'
		'_tbToolBar_Button8
		'
		Me._tbToolBar_Button8.Name = "_tbToolBar_Button8"
		'
		'概要の入力
		'
		Me.概要の入力.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.概要の入力.Name = "概要の入力"
		Me.概要の入力.Text = "概要の入力"
		'
		'劣化度の入力
		'
		Me.劣化度の入力.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.劣化度の入力.Name = "劣化度の入力"
		Me.劣化度の入力.Text = "劣化度の入力"
		'
		'_tbToolBar_Button11
		'
		Me._tbToolBar_Button11.Name = "_tbToolBar_Button11"
		'
		'階_１
		'
		Me.階_１.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.階_１.Name = StringHolder.GetString(800, 1879055298, "韝ċ﹄")
		Me.階_１.Text = "階_１"
		'
		'階_２
		'
		Me.階_２.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.階_２.Name = StringHolder.GetString(801, 1879055306, "钛ɉﴅ")
		Me.階_２.Text = "階_２"
		'
		'階_３
		'
		Me.階_３.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.階_３.Name = StringHolder.GetString(802, 1879055314, "冉읗㠚")
		Me.階_３.Text = "階_３"
		'
		'_tbToolBar_Button15
		'
		Me._tbToolBar_Button15.Name = "_tbToolBar_Button15"
		'
		'外周の入力
		'
		Me.外周の入力.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.外周の入力.Name = "外周の入力"
		Me.外周の入力.Text = "外周の入力"
		'
		'壁の入力
		'
		Me.壁の入力.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.壁の入力.Name = StringHolder.GetString(754, &H70001C1E, "榛ĵ怹揆")
		Me.壁の入力.Text = "壁の入力"
		'
		'柱の入力
		'
		Me.柱の入力.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.柱の入力.Name = "柱の入力"
		Me.柱の入力.Text = "柱の入力"
		'
		'腰壁の入力
		'
		Me.腰壁の入力.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.腰壁の入力.Name = StringHolder.GetString(756, &H70001C4A, "禣ꀕ좻꦳ꩌ")
		Me.腰壁の入力.Text = "腰壁の入力"
		'
		'_tbToolBar_Button20
		'
		Me._tbToolBar_Button20.Name = "_tbToolBar_Button20"
		'
		'計算
		'
		Me.計算.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.計算.Name = "計算"
		Me.計算.Text = "計算"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		'
		'ToolStripButton1
		'
		Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.ToolStripButton1.Name = "ToolStripButton1"
		Me.ToolStripButton1.Text = "ToolStripButton1"
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnumake, Me.mnuanalysis, Me.mnuWindow, Me.mnuHelp})
		Me.MainMenu1.MdiWindowListItem = Me.mnuWindow
		Me.MainMenu1.Name = "MainMenu1"
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileClose, Me.mnuFileBar0, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileBar1, Me.mnuFilekankyou, Me.mnuFileBar2, Me.mnuFilePrint, Me.mnuFileBar3, Me._mnuFileMRU_1, Me._mnuFileMRU_2, Me._mnuFileMRU_3, Me.mnuFileBar4, Me.mnuFileExit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Text = "ファイル(&F)"
		'
		'mnuFileNew
		'
		Me.mnuFileNew.Name = "mnuFileNew"
		Me.mnuFileNew.Text = "新規作成(&N)"
		'
		'mnuFileOpen
		'
		Me.mnuFileOpen.Name = "mnuFileOpen"
		Me.mnuFileOpen.Text = "開く(&O)..."
		'
		'mnuFileClose
		'
		Me.mnuFileClose.Name = "mnuFileClose"
		Me.mnuFileClose.Text = "閉じる(&C)"
		'
		'mnuFileBar0
		'
		Me.mnuFileBar0.Name = "mnuFileBar0"
		'
		'mnuFileSave
		'
		Me.mnuFileSave.Name = "mnuFileSave"
		Me.mnuFileSave.Text = "上書き保存(&S)"
		'
		'mnuFileSaveAs
		'
		Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
		Me.mnuFileSaveAs.Text = "名前を付けて保存(&A)..."
		'
		'mnuFileBar1
		'
		Me.mnuFileBar1.Name = "mnuFileBar1"
		'
		'mnuFilekankyou
		'
		Me.mnuFilekankyou.Name = "mnuFilekankyou"
		Me.mnuFilekankyou.Text = "環境設定(&K)..."
		'
		'mnuFileBar2
		'
		Me.mnuFileBar2.Name = "mnuFileBar2"
		'
		'mnuFilePrint
		'
		Me.mnuFilePrint.Name = "mnuFilePrint"
		Me.mnuFilePrint.Text = "印刷(&P)..."
		'
		'mnuFileBar3
		'
		Me.mnuFileBar3.Name = "mnuFileBar3"
		'
		'_mnuFileMRU_1
		'
		Me._mnuFileMRU_1.Name = "_mnuFileMRU_1"
		Me._mnuFileMRU_1.Visible = False
		'
		'_mnuFileMRU_2
		'
		Me._mnuFileMRU_2.Name = "_mnuFileMRU_2"
		Me._mnuFileMRU_2.Visible = False
		'
		'_mnuFileMRU_3
		'
		Me._mnuFileMRU_3.Name = "_mnuFileMRU_3"
		Me._mnuFileMRU_3.Visible = False
		'
		'mnuFileBar4
		'
		Me.mnuFileBar4.Name = "mnuFileBar4"
		Me.mnuFileBar4.Visible = False
		'
		'mnuFileExit
		'
		Me.mnuFileExit.Name = "mnuFileExit"
		Me.mnuFileExit.Text = "終了(&X)"
		'
		'mnuEdit
		'
		Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReShow, Me.mnuEditBar1, Me.mnu1F, Me.mnu2F, Me.mnu3F})
		Me.mnuEdit.Name = "mnuEdit"
		Me.mnuEdit.Text = "編集(&E)"
		'
		'mnuReShow
		'
		Me.mnuReShow.Name = "mnuReShow"
		Me.mnuReShow.Text = "再表示(&R)"
		'
		'mnuEditBar1
		'
		Me.mnuEditBar1.Name = "mnuEditBar1"
		'
		'mnu1F
		'
		Me.mnu1F.Name = "mnu1F"
		Me.mnu1F.Text = "1階(&1)"
		'
		'mnu2F
		'
		Me.mnu2F.Name = "mnu2F"
		Me.mnu2F.Text = "2階(&2)"
		'
		'mnu3F
		'
		Me.mnu3F.Name = "mnu3F"
		Me.mnu3F.Text = "3階(&3)"
		'
		'mnumake
		'
		Me.mnumake.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGeneral, Me.mnuRekka, Me.mnumakeOutline, Me.mnumakeWall, Me.mnumakeColumn, Me.mnumakeTWall})
		Me.mnumake.Name = "mnumake"
		Me.mnumake.Text = "入力(&I)"
		'
		'mnuGeneral
		'
		Me.mnuGeneral.Name = "mnuGeneral"
		Me.mnuGeneral.Text = "概要の入力(&G)..."
		'
		'mnuRekka
		'
		Me.mnuRekka.Name = "mnuRekka"
		Me.mnuRekka.Text = "劣化度の入力(&D)..."
		'
		'mnumakeOutline
		'
		Me.mnumakeOutline.Name = "mnumakeOutline"
		Me.mnumakeOutline.Text = "外周の入力(&O)"
		'
		'mnumakeWall
		'
		Me.mnumakeWall.Name = "mnumakeWall"
		Me.mnumakeWall.Text = "壁の入力(&W)"
		'
		'mnumakeColumn
		'
		Me.mnumakeColumn.Name = "mnumakeColumn"
		Me.mnumakeColumn.Text = "柱の入力(&C)"
		'
		'mnumakeTWall
		'
		Me.mnumakeTWall.Name = "mnumakeTWall"
		Me.mnumakeTWall.Text = "腰壁の入力(&T)"
		'
		'mnuanalysis
		'
		Me.mnuanalysis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuanalysisanalysis})
		Me.mnuanalysis.Name = "mnuanalysis"
		Me.mnuanalysis.Text = "計算(&A)"
		'
		'mnuanalysisanalysis
		'
		Me.mnuanalysisanalysis.Name = "mnuanalysisanalysis"
		Me.mnuanalysisanalysis.Text = "計算実行(&R)"
		'
		'mnuWindow
		'
		Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWindowCascade, Me.mnuWindowTileHorizontal, Me.mnuWindowTileVertical})
		Me.mnuWindow.Name = "mnuWindow"
		Me.mnuWindow.Text = "ウィンドウ(&W)"
		'
		'mnuWindowCascade
		'
		Me.mnuWindowCascade.Name = "mnuWindowCascade"
		Me.mnuWindowCascade.Text = "重ねて表示(&C)"
		'
		'mnuWindowTileHorizontal
		'
		Me.mnuWindowTileHorizontal.Name = "mnuWindowTileHorizontal"
		Me.mnuWindowTileHorizontal.Text = "上下に並べて表示(&H)"
		'
		'mnuWindowTileVertical
		'
		Me.mnuWindowTileVertical.Name = "mnuWindowTileVertical"
		Me.mnuWindowTileVertical.Text = "左右に並べて表示(&V)"
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpmanual, Me.mnuHelpBar0, Me.mnuHelpAbout})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Text = "ヘルプ(&H)"
		'
		'mnuHelpmanual
		'
		Me.mnuHelpmanual.Name = "mnuHelpmanual"
		Me.mnuHelpmanual.Text = "マニュアル(&M)"
		'
		'mnuHelpBar0
		'
		Me.mnuHelpBar0.Name = "mnuHelpBar0"
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Text = "バージョン情報(&A)"
		'
		'frmMain
		'
		Me.ClientSize = New System.Drawing.Size(1024, 700)
		Me.Controls.Add(Me.FrameSH)
		Me.Controls.Add(Me.Toolbar1)
		Me.Controls.Add(Me.tbToolBar)
		Me.Controls.Add(Me.MainMenu1)
		Me.Controls.Add(Me.sbStatusBar)
		Me.IsMdiContainer = True
		Me.MainMenuStrip = Me.MainMenu1
		Me.Name = "frmMain"
		Me.Text = "Ellero"
		Me.FrameSH.ResumeLayout(False)
		Me.Toolbar1.ResumeLayout(False)
		Me.FrameWall.ResumeLayout(False)
		Me.FrameWall.PerformLayout()
		Me.FrameCol.ResumeLayout(False)
		Me.FrameTWall.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		CType(Me.OLEWall, System.ComponentModel.ISupportInitialize).EndInit()
		Me.sbStatusBar.ResumeLayout(False)
		Me.sbStatusBar.PerformLayout()
		Me.tbToolBar.ResumeLayout(False)
		Me.tbToolBar.PerformLayout()
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class
