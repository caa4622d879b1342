' Declares the controls and class-level state for the main form, which is a partial class whose
' layout comes from the Windows Forms designer. The controls cover wall-size combo boxes and text
' boxes, several radio-button groups, a picture box, a timer, printing components, and file
' dialogs. Most controls are declared WithEvents, so handlers elsewhere in the class can bind to
' them with Handles clauses. The form also keeps a Win32 SendMessage import for edit-control
' messages, plus a bitmap array and saved integer coordinates.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    'Windows フォーム デザイナで必要です。
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The three common dialogs are Public and not WithEvents, so other code can reach them, but
    ''' they cannot be the target of Handles clauses.
    ''' </summary>
    Public dlgCommonDialogOpen As System.Windows.Forms.OpenFileDialog
    Public dlgCommonDialogSave As System.Windows.Forms.SaveFileDialog
    Public dlgCommonDialogPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents FrameSH As System.Windows.Forms.Panel
    Friend WithEvents LabelWin As System.Windows.Forms.Label
    Friend WithEvents Opt_SH_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_SH_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Toolbar1 As System.Windows.Forms.Panel
    Friend WithEvents FrameWall As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The numbered combo boxes and text boxes are separate fields rather than a control array, so
    ''' code must name each one individually.
    ''' </summary>
    Friend WithEvents WallSize_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents WallSize_3 As System.Windows.Forms.ComboBox
    Friend WithEvents WNi_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents WallSize_2 As System.Windows.Forms.ComboBox
    Friend WithEvents WNi_2 As System.Windows.Forms.TextBox
    Friend WithEvents WNi_1 As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents CommandClear As System.Windows.Forms.Button
    Friend WithEvents Wallkiso As System.Windows.Forms.ComboBox
    Friend WithEvents Labelkiso As System.Windows.Forms.Label
    Friend WithEvents LabelH As System.Windows.Forms.Label
    Friend WithEvents WallSetsu As System.Windows.Forms.ComboBox
    Friend WithEvents WallNNN As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FrameCol As System.Windows.Forms.GroupBox
    Friend WithEvents OptionCol_6 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionCol_5 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionCol_4 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionCol_3 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionCol_2 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionCol_1 As System.Windows.Forms.RadioButton
    Friend WithEvents FrameTWall As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OptionTK_2 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionTK_1 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionTW_5 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionTW_6 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionTW_3 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionTW_4 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionTW_2 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionTW_1 As System.Windows.Forms.RadioButton
    Friend WithEvents OLEWall As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The timer is WithEvents so a Tick handler can attach to it, and it raises nothing until it
    ''' is enabled.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
#End Region

    ''' <summary>
    ''' 0xC7 is the Win32 EM_UNDO message, which asks an edit control to undo its last change when
    ''' sent with zero wParam and lParam.
    ''' </summary>
    Private Const EM_UNDO As Short = &HC7S
    ''' <summary>
    ''' This binds to the ANSI entry point, and each argument is a 32-bit Integer, so callers pass a
    ''' control handle converted with ToInt32.
    ''' </summary>
    Private Declare Function SendMessage Lib "User32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Private Movecolor As Integer
    ''' <summary>
    ''' The array is declared without bounds and stays Nothing until ReDim, so indexing it earlier
    ''' throws.
    ''' </summary>
    Public savibitmap() As Bitmap

    ''' <summary>
    ''' Dim at class level makes the field Private, and it starts at 0 until assigned.
    ''' </summary>
    Dim mTop As Integer
    Dim mLeft As Integer

End Class
