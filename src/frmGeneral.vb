' Declares the form's public fields (a tooltip, two Boolean flags and a radio-button array), which
' other code can read and set directly.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmGeneral
    Inherits System.Windows.Forms.Form
    #Region "Windows フォーム デザイナーで生成されたコード "
    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region

	Public C_BOO As Boolean
	
	''' <summary>
	''' Declared without bounds, so it stays Nothing until an array is assigned, and indexing it
	''' before then throws a NullReferenceException.
	''' </summary>
	Public Opt_snow() As System.Windows.Forms.RadioButton
	Public DEF_CHK As Boolean
	
End Class
