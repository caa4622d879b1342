<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutput
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMain
        frmMain.Show()
	End Sub
	'Form overrides dispose to clean up the component list.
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
	Public WithEvents CommandLast As System.Windows.Forms.Button
	Public WithEvents CommandNext As System.Windows.Forms.Button
	Public WithEvents HScroll1 As System.Windows.Forms.HScrollBar
	Public WithEvents VScroll1 As System.Windows.Forms.VScrollBar
	Public WithEvents _OptK_0 As System.Windows.Forms.RadioButton
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents _KekkaPic_0 As System.Windows.Forms.PictureBox
	Public WithEvents Frame1 As System.Windows.Forms.Panel
	Public WithEvents LabelPage As System.Windows.Forms.Label
	Public WithEvents KekkaPic As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents OptK As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutput))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommandLast = New System.Windows.Forms.Button
        Me.CommandNext = New System.Windows.Forms.Button
        Me.HScroll1 = New System.Windows.Forms.HScrollBar
        Me.VScroll1 = New System.Windows.Forms.VScrollBar
        Me.Frame1 = New System.Windows.Forms.Panel
        Me.Pic = New System.Windows.Forms.PictureBox
        Me._KekkaPic_0 = New System.Windows.Forms.PictureBox
        Me._OptK_0 = New System.Windows.Forms.RadioButton
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.LabelPage = New System.Windows.Forms.Label
        Me.KekkaPic = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.OptK = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Frame1.SuspendLayout()
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._KekkaPic_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._KekkaPic_0.SuspendLayout()
        CType(Me.KekkaPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CommandLast
        '
        Me.CommandLast.BackColor = System.Drawing.SystemColors.Control
        Me.CommandLast.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandLast.Location = New System.Drawing.Point(504, 56)
        Me.CommandLast.Name = "CommandLast"
        Me.CommandLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandLast.Size = New System.Drawing.Size(81, 25)
        Me.CommandLast.TabIndex = 4
        Me.CommandLast.Text = "CommandLast"
        Me.CommandLast.UseVisualStyleBackColor = False
        '
        'CommandNext
        '
        Me.CommandNext.BackColor = System.Drawing.SystemColors.Control
        Me.CommandNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandNext.Location = New System.Drawing.Point(504, 16)
        Me.CommandNext.Name = "CommandNext"
        Me.CommandNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandNext.Size = New System.Drawing.Size(81, 25)
        Me.CommandNext.TabIndex = 3
        Me.CommandNext.Text = "CommandNext"
        Me.CommandNext.UseVisualStyleBackColor = False
        '
        'HScroll1
        '
        Me.HScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HScroll1.LargeChange = 1
        Me.HScroll1.Location = New System.Drawing.Point(32, 320)
        Me.HScroll1.Maximum = 32767
        Me.HScroll1.Name = "HScroll1"
        Me.HScroll1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScroll1.Size = New System.Drawing.Size(305, 17)
        Me.HScroll1.TabIndex = 2
        Me.HScroll1.TabStop = True
        Me.HScroll1.Visible = False
        '
        'VScroll1
        '
        Me.VScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScroll1.LargeChange = 1
        Me.VScroll1.Location = New System.Drawing.Point(456, 32)
        Me.VScroll1.Maximum = 32767
        Me.VScroll1.Name = "VScroll1"
        Me.VScroll1.Size = New System.Drawing.Size(17, 265)
        Me.VScroll1.TabIndex = 1
        Me.VScroll1.TabStop = True
        Me.VScroll1.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Frame1.Controls.Add(Me.Pic)
        Me.Frame1.Controls.Add(Me._KekkaPic_0)
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(433, 305)
        Me.Frame1.TabIndex = 0
        '
        'Pic
        '
        Me.Pic.BackColor = System.Drawing.Color.White
        Me.Pic.Location = New System.Drawing.Point(242, 164)
        Me.Pic.Name = "Pic"
        Me.Pic.Size = New System.Drawing.Size(211, 173)
        Me.Pic.TabIndex = 6
        Me.Pic.TabStop = False
        '
        '_KekkaPic_0
        '
        Me._KekkaPic_0.BackColor = System.Drawing.SystemColors.Window
        Me._KekkaPic_0.Controls.Add(Me._OptK_0)
        Me._KekkaPic_0.Controls.Add(Me.Text1)
        Me._KekkaPic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._KekkaPic_0.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._KekkaPic_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KekkaPic.SetIndex(Me._KekkaPic_0, CType(0, Short))
        Me._KekkaPic_0.Location = New System.Drawing.Point(-1, 0)
        Me._KekkaPic_0.Name = "_KekkaPic_0"
        Me._KekkaPic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._KekkaPic_0.Size = New System.Drawing.Size(794, 1123)
        Me._KekkaPic_0.TabIndex = 6
        Me._KekkaPic_0.TabStop = False
        Me._KekkaPic_0.Visible = False
        '
        '_OptK_0
        '
        Me._OptK_0.BackColor = System.Drawing.SystemColors.Window
        Me._OptK_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptK_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptK.SetIndex(Me._OptK_0, CType(0, Short))
        Me._OptK_0.Location = New System.Drawing.Point(13, 8)
        Me._OptK_0.Name = "_OptK_0"
        Me._OptK_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptK_0.Size = New System.Drawing.Size(14, 14)
        Me._OptK_0.TabIndex = 8
        Me._OptK_0.TabStop = True
        Me._OptK_0.UseVisualStyleBackColor = False
        Me._OptK_0.Visible = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("ＭＳ 明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(32, 24)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(145, 105)
        Me.Text1.TabIndex = 7
        Me.Text1.Visible = False
        '
        'LabelPage
        '
        Me.LabelPage.BackColor = System.Drawing.SystemColors.Control
        Me.LabelPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPage.Location = New System.Drawing.Point(520, 96)
        Me.LabelPage.Name = "LabelPage"
        Me.LabelPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPage.Size = New System.Drawing.Size(49, 17)
        Me.LabelPage.TabIndex = 5
        Me.LabelPage.Text = "LabelPage"
        Me.LabelPage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ClientSize = New System.Drawing.Size(584, 414)
        Me.Controls.Add(Me.CommandLast)
        Me.Controls.Add(Me.CommandNext)
        Me.Controls.Add(Me.HScroll1)
        Me.Controls.Add(Me.VScroll1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.LabelPage)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(-700, 23)
        Me.Name = "frmOutput"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        Me.Frame1.ResumeLayout(False)
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._KekkaPic_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._KekkaPic_0.ResumeLayout(False)
        Me._KekkaPic_0.PerformLayout()
        CType(Me.KekkaPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents Pic As System.Windows.Forms.PictureBox
#End Region 
End Class
