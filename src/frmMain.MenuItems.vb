' Declares the main form's menu strip, its menu items and one separator as public, event-bound
' fields that every partial piece of frmMain can use and handle.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' WithEvents lets any frmMain method receive these items' events through a Handles clause, and
	''' assigning a new item to a field moves those handlers to it.
	''' </summary>
	Public WithEvents mnumakeOutline As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnumakeWall As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnumakeColumn As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnumakeTWall As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnumake As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuanalysisanalysis As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuanalysis As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuWindowCascade As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuWindowTileHorizontal As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuWindowTileVertical As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpmanual As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpBar0 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' The strip and its items are separate fields, so nothing here fixes which items the strip
	''' contains.
	''' </summary>
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
