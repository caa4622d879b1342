<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rekka
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides the Dispose method to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _CheckR_13 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_12 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_11 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_10 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_9 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_8 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_7 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_6 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_5 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_4 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_3 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_2 As System.Windows.Forms.CheckBox
	Public WithEvents _CheckR_1 As System.Windows.Forms.CheckBox
	Public WithEvents CommandCancel As System.Windows.Forms.Button
	Public WithEvents CommandOK As System.Windows.Forms.Button
	Public WithEvents _Check_13 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_12 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_11 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_10 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_9 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_8 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_7 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_6 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_5 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_4 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_3 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_2 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_1 As System.Windows.Forms.CheckBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _LC_3 As System.Windows.Forms.Label
	Public WithEvents _LC_2 As System.Windows.Forms.Label
	Public WithEvents _LC_1 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents LabelD As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents LabelR As System.Windows.Forms.Label
	Public WithEvents LabelS As System.Windows.Forms.Label
	Public WithEvents Check As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents CheckR As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rekka))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me._CheckR_13 = New System.Windows.Forms.CheckBox()
		Me._CheckR_12 = New System.Windows.Forms.CheckBox()
		Me._CheckR_11 = New System.Windows.Forms.CheckBox()
		Me._CheckR_10 = New System.Windows.Forms.CheckBox()
		Me._CheckR_9 = New System.Windows.Forms.CheckBox()
		Me._CheckR_8 = New System.Windows.Forms.CheckBox()
		Me._CheckR_7 = New System.Windows.Forms.CheckBox()
		Me._CheckR_6 = New System.Windows.Forms.CheckBox()
		Me._CheckR_5 = New System.Windows.Forms.CheckBox()
		Me._CheckR_4 = New System.Windows.Forms.CheckBox()
		Me._CheckR_3 = New System.Windows.Forms.CheckBox()
		Me._CheckR_2 = New System.Windows.Forms.CheckBox()
		Me._CheckR_1 = New System.Windows.Forms.CheckBox()
		Me.CommandCancel = New System.Windows.Forms.Button()
		Me.CommandOK = New System.Windows.Forms.Button()
		Me._Check_13 = New System.Windows.Forms.CheckBox()
		Me._Check_12 = New System.Windows.Forms.CheckBox()
		Me._Check_11 = New System.Windows.Forms.CheckBox()
		Me._Check_10 = New System.Windows.Forms.CheckBox()
		Me._Check_9 = New System.Windows.Forms.CheckBox()
		Me._Check_8 = New System.Windows.Forms.CheckBox()
		Me._Check_7 = New System.Windows.Forms.CheckBox()
		Me._Check_6 = New System.Windows.Forms.CheckBox()
		Me._Check_5 = New System.Windows.Forms.CheckBox()
		Me._Check_4 = New System.Windows.Forms.CheckBox()
		Me._Check_3 = New System.Windows.Forms.CheckBox()
		Me._Check_2 = New System.Windows.Forms.CheckBox()
		Me._Check_1 = New System.Windows.Forms.CheckBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me._LC_3 = New System.Windows.Forms.Label()
		Me._LC_2 = New System.Windows.Forms.Label()
		Me._LC_1 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.LabelD = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.LabelR = New System.Windows.Forms.Label()
		Me.LabelS = New System.Windows.Forms.Label()
		Me.Check = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.CheckR = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.Line2 = New System.Windows.Forms.PictureBox()
		Me.Line1 = New System.Windows.Forms.PictureBox()
		Me.Line3 = New System.Windows.Forms.PictureBox()
		Me.Line4 = New System.Windows.Forms.PictureBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		CType(Me.Check, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CheckR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Line3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Line4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'_CheckR_13
		'
		Me._CheckR_13.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_13, CType(13, Short))
		Me._CheckR_13.Location = New System.Drawing.Point(594, 507)
		Me._CheckR_13.Name = (StringHolder.GetString(2793, 1879077965, "㏛㏆㏮㏢㏫㏢㏘㏔㎽㎾"))
		Me._CheckR_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_13.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_13.TabIndex = 33
		Me._CheckR_13.UseVisualStyleBackColor = False
		Me._CheckR_13.Visible = False
		'
		'_CheckR_12
		'
		Me._CheckR_12.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_12, CType(12, Short))
		Me._CheckR_12.Location = New System.Drawing.Point(594, 483)
		Me._CheckR_12.Name = (StringHolder.GetString(2794, 1879077987, ""))
		Me._CheckR_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_12.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_12.TabIndex = 32
		Me._CheckR_12.UseVisualStyleBackColor = False
		Me._CheckR_12.Visible = False
		'
		'_CheckR_11
		'
		Me._CheckR_11.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_11, CType(11, Short))
		Me._CheckR_11.Location = New System.Drawing.Point(594, 460)
		Me._CheckR_11.Name = (StringHolder.GetString(2795, 1879078009, ""))
		Me._CheckR_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_11.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_11.TabIndex = 31
		Me._CheckR_11.UseVisualStyleBackColor = False
		Me._CheckR_11.Visible = False
		'
		'_CheckR_10
		'
		Me._CheckR_10.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_10, CType(10, Short))
		Me._CheckR_10.Location = New System.Drawing.Point(594, 428)
		Me._CheckR_10.Name = (StringHolder.GetString(2796, 1879078031, "ᎩᎴ᎐" & ChrW(&H139C) & "᎙᎐ᎮᎢᏏᏏ"))
		Me._CheckR_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_10.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_10.TabIndex = 30
		Me._CheckR_10.UseVisualStyleBackColor = False
		Me._CheckR_10.Visible = False
		'
		'_CheckR_9
		'
		Me._CheckR_9.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_9, CType(9, Short))
		Me._CheckR_9.Location = New System.Drawing.Point(594, 390)
		Me._CheckR_9.Name = (StringHolder.GetString(2797, 1879078053, "јыѡѯѨѧџёж"))
		Me._CheckR_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_9.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_9.TabIndex = 29
		Me._CheckR_9.UseVisualStyleBackColor = False
		Me._CheckR_9.Visible = False
		'
		'_CheckR_8
		'
		Me._CheckR_8.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_8, CType(8, Short))
		Me._CheckR_8.Location = New System.Drawing.Point(594, 367)
		Me._CheckR_8.Name = (StringHolder.GetString(2798, 1879078073, ""))
		Me._CheckR_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_8.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_8.TabIndex = 28
		Me._CheckR_8.UseVisualStyleBackColor = False
		Me._CheckR_8.Visible = False
		'
		'_CheckR_7
		'
		Me._CheckR_7.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_7, CType(7, Short))
		Me._CheckR_7.Location = New System.Drawing.Point(594, 341)
		Me._CheckR_7.Name = (StringHolder.GetString(2799, 1879078093, ""))
		Me._CheckR_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_7.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_7.TabIndex = 27
		Me._CheckR_7.UseVisualStyleBackColor = False
		Me._CheckR_7.Visible = False
		'
		'_CheckR_6
		'
		Me._CheckR_6.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_6, CType(6, Short))
		Me._CheckR_6.Location = New System.Drawing.Point(594, 293)
		Me._CheckR_6.Name = (StringHolder.GetString(2800, 1879078113, "ڸګځڏڈڇڿڱۙ"))
		Me._CheckR_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_6.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_6.TabIndex = 26
		Me._CheckR_6.UseVisualStyleBackColor = False
		Me._CheckR_6.Visible = False
		'
		'_CheckR_5
		'
		Me._CheckR_5.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_5, CType(5, Short))
		Me._CheckR_5.Location = New System.Drawing.Point(594, 247)
		Me._CheckR_5.Name = (StringHolder.GetString(2801, 1879078133, ""))
		Me._CheckR_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_5.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_5.TabIndex = 25
		Me._CheckR_5.UseVisualStyleBackColor = False
		Me._CheckR_5.Visible = False
		'
		'_CheckR_4
		'
		Me._CheckR_4.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_4, CType(4, Short))
		Me._CheckR_4.Location = New System.Drawing.Point(594, 186)
		Me._CheckR_4.Name = (StringHolder.GetString(2802, 1879078153, ""))
		Me._CheckR_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_4.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_4.TabIndex = 24
		Me._CheckR_4.UseVisualStyleBackColor = False
		Me._CheckR_4.Visible = False
		'
		'_CheckR_3
		'
		Me._CheckR_3.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_3.Font = New System.Drawing.Font(StringHolder.GetString(2803, 1879053516, ""), 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._CheckR_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_3, CType(3, Short))
		Me._CheckR_3.Location = New System.Drawing.Point(594, 130)
		Me._CheckR_3.Name = (StringHolder.GetString(2804, 1879078173, ""))
		Me._CheckR_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_3.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_3.TabIndex = 23
		Me._CheckR_3.UseVisualStyleBackColor = False
		Me._CheckR_3.Visible = False
		'
		'_CheckR_2
		'
		Me._CheckR_2.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_2, CType(2, Short))
		Me._CheckR_2.Location = New System.Drawing.Point(594, 107)
		Me._CheckR_2.Name = (StringHolder.GetString(2805, 1879078193, ""))
		Me._CheckR_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_2.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_2.TabIndex = 22
		Me._CheckR_2.UseVisualStyleBackColor = False
		Me._CheckR_2.Visible = False
		'
		'_CheckR_1
		'
		Me._CheckR_1.BackColor = System.Drawing.SystemColors.Menu
		Me._CheckR_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._CheckR_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckR.SetIndex(Me._CheckR_1, CType(1, Short))
		Me._CheckR_1.Location = New System.Drawing.Point(594, 72)
		Me._CheckR_1.Name = (StringHolder.GetString(2806, 1879078213, ""))
		Me._CheckR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._CheckR_1.Size = New System.Drawing.Size(33, 17)
		Me._CheckR_1.TabIndex = 21
		Me._CheckR_1.UseVisualStyleBackColor = False
		Me._CheckR_1.Visible = False
		'
		'CommandCancel
		'
		Me.CommandCancel.BackColor = System.Drawing.SystemColors.Control
		Me.CommandCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandCancel.Location = New System.Drawing.Point(643, 67)
		Me.CommandCancel.Name = (StringHolder.GetString(2807, 1879049881, ""))
		Me.CommandCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandCancel.Size = New System.Drawing.Size(81, 25)
		Me.CommandCancel.TabIndex = 19
		Me.CommandCancel.Text = (StringHolder.GetString(2808, 1879049909, "ॣबण४ह"))
		Me.CommandCancel.UseVisualStyleBackColor = False
		'
		'CommandOK
		'
		Me.CommandOK.BackColor = System.Drawing.SystemColors.Control
		Me.CommandOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.CommandOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CommandOK.Location = New System.Drawing.Point(643, 24)
		Me.CommandOK.Name = (StringHolder.GetString(2809, 1879049921, "㌹㌔㌑㌐㌟㌑㏤㏎㏉"))
		Me.CommandOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CommandOK.Size = New System.Drawing.Size(81, 25)
		Me.CommandOK.TabIndex = 18
		Me.CommandOK.Text = (StringHolder.GetString(2810, 1879049113, "왛왞"))
		Me.CommandOK.UseVisualStyleBackColor = False
		'
		'_Check_13
		'
		Me._Check_13.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_13, CType(13, Short))
		Me._Check_13.Location = New System.Drawing.Point(536, 507)
		Me._Check_13.Name = (StringHolder.GetString(2811, 1879078233, ""))
		Me._Check_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_13.Size = New System.Drawing.Size(33, 17)
		Me._Check_13.TabIndex = 13
		Me._Check_13.UseVisualStyleBackColor = False
		'
		'_Check_12
		'
		Me._Check_12.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_12, CType(12, Short))
		Me._Check_12.Location = New System.Drawing.Point(536, 483)
		Me._Check_12.Name = (StringHolder.GetString(2812, 1879078253, ""))
		Me._Check_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_12.Size = New System.Drawing.Size(33, 17)
		Me._Check_12.TabIndex = 12
		Me._Check_12.UseVisualStyleBackColor = False
		'
		'_Check_11
		'
		Me._Check_11.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_11, CType(11, Short))
		Me._Check_11.Location = New System.Drawing.Point(536, 460)
		Me._Check_11.Name = (StringHolder.GetString(2813, 1879078273, ""))
		Me._Check_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_11.Size = New System.Drawing.Size(33, 17)
		Me._Check_11.TabIndex = 11
		Me._Check_11.UseVisualStyleBackColor = False
		'
		'_Check_10
		'
		Me._Check_10.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_10, CType(10, Short))
		Me._Check_10.Location = New System.Drawing.Point(536, 428)
		Me._Check_10.Name = (StringHolder.GetString(2814, 1879078293, ""))
		Me._Check_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_10.Size = New System.Drawing.Size(33, 17)
		Me._Check_10.TabIndex = 10
		Me._Check_10.UseVisualStyleBackColor = False
		'
		'_Check_9
		'
		Me._Check_9.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_9, CType(9, Short))
		Me._Check_9.Location = New System.Drawing.Point(536, 390)
		Me._Check_9.Name = (StringHolder.GetString(2815, 1879078313, ""))
		Me._Check_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_9.Size = New System.Drawing.Size(33, 17)
		Me._Check_9.TabIndex = 9
		Me._Check_9.UseVisualStyleBackColor = False
		'
		'_Check_8
		'
		Me._Check_8.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_8, CType(8, Short))
		Me._Check_8.Location = New System.Drawing.Point(536, 367)
		Me._Check_8.Name = (StringHolder.GetString(2816, 1879078331, ""))
		Me._Check_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_8.Size = New System.Drawing.Size(33, 17)
		Me._Check_8.TabIndex = 8
		Me._Check_8.UseVisualStyleBackColor = False
		'
		'_Check_7
		'
		Me._Check_7.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_7, CType(7, Short))
		Me._Check_7.Location = New System.Drawing.Point(536, 341)
		Me._Check_7.Name = (StringHolder.GetString(2817, 1879078349, "⭣⭾⭖⭚⬣⬪⬝" & ChrW(&H2B74)))
		Me._Check_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_7.Size = New System.Drawing.Size(33, 17)
		Me._Check_7.TabIndex = 7
		Me._Check_7.UseVisualStyleBackColor = False
		'
		'_Check_6
		'
		Me._Check_6.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_6, CType(6, Short))
		Me._Check_6.Location = New System.Drawing.Point(536, 290)
		Me._Check_6.Name = (StringHolder.GetString(2818, 1879078367, "ዲይ" & ChrW(&H12C7) & "ዕዒዙዬኂ"))
		Me._Check_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_6.Size = New System.Drawing.Size(33, 17)
		Me._Check_6.TabIndex = 6
		Me._Check_6.UseVisualStyleBackColor = False
		'
		'_Check_5
		'
		Me._Check_5.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_5, CType(5, Short))
		Me._Check_5.Location = New System.Drawing.Point(536, 247)
		Me._Check_5.Name = (StringHolder.GetString(2819, 1879078385, ""))
		Me._Check_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_5.Size = New System.Drawing.Size(33, 17)
		Me._Check_5.TabIndex = 5
		Me._Check_5.UseVisualStyleBackColor = False
		'
		'_Check_4
		'
		Me._Check_4.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_4, CType(4, Short))
		Me._Check_4.Location = New System.Drawing.Point(536, 186)
		Me._Check_4.Name = (StringHolder.GetString(2820, 1879078403, ""))
		Me._Check_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_4.Size = New System.Drawing.Size(33, 17)
		Me._Check_4.TabIndex = 4
		Me._Check_4.UseVisualStyleBackColor = False
		'
		'_Check_3
		'
		Me._Check_3.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_3, CType(3, Short))
		Me._Check_3.Location = New System.Drawing.Point(536, 130)
		Me._Check_3.Name = (StringHolder.GetString(2821, 1879078421, "⥮⥱⥛⥑⥖⥝⥨⤋"))
		Me._Check_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_3.Size = New System.Drawing.Size(33, 17)
		Me._Check_3.TabIndex = 3
		Me._Check_3.UseVisualStyleBackColor = False
		'
		'_Check_2
		'
		Me._Check_2.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_2, CType(2, Short))
		Me._Check_2.Location = New System.Drawing.Point(536, 107)
		Me._Check_2.Name = (StringHolder.GetString(2822, 1879078439, ""))
		Me._Check_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_2.Size = New System.Drawing.Size(33, 17)
		Me._Check_2.TabIndex = 2
		Me._Check_2.UseVisualStyleBackColor = False
		'
		'_Check_1
		'
		Me._Check_1.BackColor = System.Drawing.SystemColors.Menu
		Me._Check_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Check_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check.SetIndex(Me._Check_1, CType(1, Short))
		Me._Check_1.Location = New System.Drawing.Point(536, 72)
		Me._Check_1.Name = (StringHolder.GetString(2823, 1879078457, "ჩჴანკაუႌ"))
		Me._Check_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Check_1.Size = New System.Drawing.Size(33, 17)
		Me._Check_1.TabIndex = 1
		Me._Check_1.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Menu
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.Color.Red
		Me.Label1.Location = New System.Drawing.Point(2, 592)
		Me.Label1.Name = (StringHolder.GetString(2824, 1879048925, "ダレレリー゠"))
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(281, 14)
		Me.Label1.TabIndex = 37
		Me.Label1.Text = (StringHolder.GetString(2825, 1879078475, "⏞뀭⪤㋣罔" & ChrW(&H243F) & "罒휸㧐罐ᷣ᱗缎缁翏⤇缨缸羉翮羉翤缕翆罌"))
		'
		'_LC_3
		'
		Me._LC_3.AutoSize = True
		Me._LC_3.BackColor = System.Drawing.SystemColors.Menu
		Me._LC_3.Cursor = System.Windows.Forms.Cursors.Help
		Me._LC_3.Font = New System.Drawing.Font(StringHolder.GetString(2826, 1879050041, "隻隤榸隩央夬奟夲"), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._LC_3.ForeColor = System.Drawing.Color.Blue
		Me._LC_3.Location = New System.Drawing.Point(600, 564)
		Me._LC_3.Name = (StringHolder.GetString(2827, 1879078527, "ﰳﰡﰭﰰﱃ"))
		Me._LC_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LC_3.Size = New System.Drawing.Size(20, 13)
		Me._LC_3.TabIndex = 36
		Me._LC_3.Text = (StringHolder.GetString(2828, 1879078539, "☥"))
		'
		'_LC_2
		'
		Me._LC_2.AutoSize = True
		Me._LC_2.BackColor = System.Drawing.SystemColors.Menu
		Me._LC_2.Cursor = System.Windows.Forms.Cursors.Help
		Me._LC_2.Font = New System.Drawing.Font(StringHolder.GetString(2829, 1879050041, "隻隤榸隩央夬奟夲"), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._LC_2.ForeColor = System.Drawing.Color.Blue
		Me._LC_2.Location = New System.Drawing.Point(379, 24)
		Me._LC_2.Name = (StringHolder.GetString(2830, 1879078543, ""))
		Me._LC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LC_2.Size = New System.Drawing.Size(20, 13)
		Me._LC_2.TabIndex = 35
		Me._LC_2.Text = (StringHolder.GetString(2831, 1879078555, "㸟"))
		'
		'_LC_1
		'
		Me._LC_1.AutoSize = True
		Me._LC_1.BackColor = System.Drawing.SystemColors.Menu
		Me._LC_1.Cursor = System.Windows.Forms.Cursors.Help
		Me._LC_1.Font = New System.Drawing.Font(StringHolder.GetString(2832, 1879050041, "隻隤榸隩央夬奟夲"), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._LC_1.ForeColor = System.Drawing.Color.Blue
		Me._LC_1.Location = New System.Drawing.Point(570, 12)
		Me._LC_1.Name = (StringHolder.GetString(2833, 1879078559, ""))
		Me._LC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LC_1.Size = New System.Drawing.Size(20, 13)
		Me._LC_1.TabIndex = 34
		Me._LC_1.Text = (StringHolder.GetString(2834, 1879078571, "ƽ"))
		Me._LC_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Menu
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font(StringHolder.GetString(2835, 1879050041, "隻隤榸隩央夬奟夲"), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.Blue
		Me.Label5.Location = New System.Drawing.Point(289, 592)
		Me.Label5.Name = (StringHolder.GetString(2836, 1879078575, ""))
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(177, 17)
		Me.Label5.TabIndex = 20
		Me.Label5.Text = (StringHolder.GetString(2837, 1879078589, "눦쓌잜絞紳楓뉪楗綤綘緒緺綕絜絥紿눷"))
		'
		'LabelD
		'
		Me.LabelD.BackColor = System.Drawing.SystemColors.Menu
		Me.LabelD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelD.ForeColor = System.Drawing.Color.Red
		Me.LabelD.Location = New System.Drawing.Point(536, 564)
		Me.LabelD.Name = (StringHolder.GetString(2838, 1879078625, ""))
		Me.LabelD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelD.Size = New System.Drawing.Size(33, 17)
		Me.LabelD.TabIndex = 17
		Me.LabelD.Text = (StringHolder.GetString(2839, 1879078625, ""))
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Menu
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(519, 35)
		Me.Label10.Name = (StringHolder.GetString(2840, 1879051539, ""))
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(65, 17)
		Me.Label10.TabIndex = 16
		Me.Label10.Text = (StringHolder.GetString(2841, 1879051539, ""))
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LabelR
		'
		Me.LabelR.BackColor = System.Drawing.SystemColors.Menu
		Me.LabelR.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelR.ForeColor = System.Drawing.Color.Red
		Me.LabelR.Location = New System.Drawing.Point(592, 534)
		Me.LabelR.Name = (StringHolder.GetString(2842, 1879078639, ""))
		Me.LabelR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelR.Size = New System.Drawing.Size(25, 17)
		Me.LabelR.TabIndex = 15
		Me.LabelR.Text = (StringHolder.GetString(2843, 1879078639, ""))
		Me.LabelR.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LabelS
		'
		Me.LabelS.BackColor = System.Drawing.SystemColors.Menu
		Me.LabelS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelS.ForeColor = System.Drawing.Color.Red
		Me.LabelS.Location = New System.Drawing.Point(534, 534)
		Me.LabelS.Name = (StringHolder.GetString(2844, 1879078653, ""))
		Me.LabelS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelS.Size = New System.Drawing.Size(25, 17)
		Me.LabelS.TabIndex = 14
		Me.LabelS.Text = (StringHolder.GetString(2845, 1879078653, ""))
		Me.LabelS.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.Color.Transparent
		Me.Line2.Image = CType(resources.GetObject((StringHolder.GetString(2846, 1879078667, ""))), System.Drawing.Image)
		Me.Line2.Location = New System.Drawing.Point(516, 270)
		Me.Line2.Name = (StringHolder.GetString(2847, 1879078691, ""))
		Me.Line2.Size = New System.Drawing.Size(72, 65)
		Me.Line2.TabIndex = 39
		Me.Line2.TabStop = False
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.Transparent
		Me.Line1.Image = CType(resources.GetObject((StringHolder.GetString(2848, 1879078703, ""))), System.Drawing.Image)
		Me.Line1.Location = New System.Drawing.Point(516, 340)
		Me.Line1.Name = (StringHolder.GetString(2849, 1879078727, ""))
		Me.Line1.Size = New System.Drawing.Size(72, 20)
		Me.Line1.TabIndex = 40
		Me.Line1.TabStop = False
		'
		'Line3
		'
		Me.Line3.BackColor = System.Drawing.Color.Transparent
		Me.Line3.Image = CType(resources.GetObject((StringHolder.GetString(2850, 1879078739, "᳔᳞᳴᳐" & ChrW(&H1C8F) & "Დ᳷᳒ᲡᲦᲧ"))), System.Drawing.Image)
		Me.Line3.Location = New System.Drawing.Point(516, 364)
		Me.Line3.Name = (StringHolder.GetString(2851, 1879078763, ""))
		Me.Line3.Size = New System.Drawing.Size(72, 20)
		Me.Line3.TabIndex = 41
		Me.Line3.TabStop = False
		'
		'Line4
		'
		Me.Line4.BackColor = System.Drawing.Color.Transparent
		Me.Line4.Image = CType(resources.GetObject((StringHolder.GetString(2852, 1879078775, ""))), System.Drawing.Image)
		Me.Line4.Location = New System.Drawing.Point(516, 483)
		Me.Line4.Name = (StringHolder.GetString(2853, 1879078799, ""))
		Me.Line4.Size = New System.Drawing.Size(72, 20)
		Me.Line4.TabIndex = 42
		Me.Line4.TabStop = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Menu
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font(StringHolder.GetString(2854, 1879050041, "隻隤榸隩央夬奟夲"), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(519, 8)
		Me.Label2.Name = (StringHolder.GetString(2855, 1879048975, "ڵڛڙڙڑی"))
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(65, 17)
		Me.Label2.TabIndex = 43
		Me.Label2.Text = (StringHolder.GetString(2856, 1879067720, ""))
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject((StringHolder.GetString(2857, 1879063101, ""))), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(4, 3)
		Me.PictureBox1.Name = (StringHolder.GetString(2858, 1879063137, ""))
		Me.PictureBox1.Size = New System.Drawing.Size(637, 585)
		Me.PictureBox1.TabIndex = 38
		Me.PictureBox1.TabStop = False
		'
		'Rekka
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Menu
		Me.ClientSize = New System.Drawing.Size(734, 613)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me._LC_1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me._Check_12)
		Me.Controls.Add(Me.Line4)
		Me.Controls.Add(Me._Check_8)
		Me.Controls.Add(Me.Line3)
		Me.Controls.Add(Me._Check_7)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me._Check_6)
		Me.Controls.Add(Me.Line2)
		Me.Controls.Add(Me._CheckR_13)
		Me.Controls.Add(Me._CheckR_12)
		Me.Controls.Add(Me._CheckR_11)
		Me.Controls.Add(Me._CheckR_10)
		Me.Controls.Add(Me._CheckR_9)
		Me.Controls.Add(Me._CheckR_8)
		Me.Controls.Add(Me._CheckR_7)
		Me.Controls.Add(Me._CheckR_6)
		Me.Controls.Add(Me._CheckR_5)
		Me.Controls.Add(Me._CheckR_4)
		Me.Controls.Add(Me._CheckR_3)
		Me.Controls.Add(Me._CheckR_2)
		Me.Controls.Add(Me._CheckR_1)
		Me.Controls.Add(Me.CommandCancel)
		Me.Controls.Add(Me.CommandOK)
		Me.Controls.Add(Me._Check_13)
		Me.Controls.Add(Me._Check_11)
		Me.Controls.Add(Me._Check_10)
		Me.Controls.Add(Me._Check_9)
		Me.Controls.Add(Me._Check_5)
		Me.Controls.Add(Me._Check_4)
		Me.Controls.Add(Me._Check_3)
		Me.Controls.Add(Me._Check_2)
		Me.Controls.Add(Me._Check_1)
		Me.Controls.Add(Me._LC_3)
		Me.Controls.Add(Me._LC_2)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.LabelD)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.LabelR)
		Me.Controls.Add(Me.LabelS)
		Me.Controls.Add(Me.PictureBox1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject((StringHolder.GetString(2859, 1879049823, ""))), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = (StringHolder.GetString(2860, 1879054902, ""))
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = (StringHolder.GetString(2861, 1879055236, ""))
		CType(Me.Check, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CheckR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Line3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Line2 As System.Windows.Forms.PictureBox
	Friend WithEvents Line1 As System.Windows.Forms.PictureBox
	Friend WithEvents Line3 As System.Windows.Forms.PictureBox
	Friend WithEvents Line4 As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
#End Region
End Class
