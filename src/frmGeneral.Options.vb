Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmGeneral
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Declared WithEvents so the Handles clauses in this class can attach to these controls.
	''' </summary>
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents NGB2 As System.Windows.Forms.GroupBox
	Public WithEvents NGB2_3 As System.Windows.Forms.RadioButton
	Public WithEvents NGB2_1 As System.Windows.Forms.RadioButton
	Public WithEvents NGB2_2 As System.Windows.Forms.RadioButton
	Public WithEvents NGB3 As System.Windows.Forms.GroupBox
	Public WithEvents NGB3_3 As System.Windows.Forms.RadioButton
	Public WithEvents NGB3_1 As System.Windows.Forms.RadioButton
	Public WithEvents NGB3_2 As System.Windows.Forms.RadioButton
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents RD2 As System.Windows.Forms.RadioButton
	Public WithEvents RD1 As System.Windows.Forms.RadioButton
    Public WithEvents LA_2 As System.Windows.Forms.Label
    Public WithEvents LA_1 As System.Windows.Forms.Label
    Public WithEvents LA_3 As System.Windows.Forms.Label
	Public WithEvents lbl_area1_1 As System.Windows.Forms.Label
    Public WithEvents lbl_area1_2 As System.Windows.Forms.Label
		Public WithEvents Text_area1 As System.Windows.Forms.TextBox
    Public WithEvents NGB1 As System.Windows.Forms.GroupBox
    Public WithEvents NGB1_3 As System.Windows.Forms.RadioButton
    Public WithEvents NGB1_1 As System.Windows.Forms.RadioButton
    Public WithEvents NGB1_2 As System.Windows.Forms.RadioButton

	''' <summary>
	''' Clears every Opt_K option and all nine NGB buttons, then shows Frame_1F and Frame_2F again.
	''' </summary>
	Sub RD_INIT()
        Opt_K10.Checked = False
        Opt_K11.Checked = False
        Opt_K20.Checked = False
        Opt_K21.Checked = False
        Opt_K30.Checked = False
        Opt_K31.Checked = False
		NGB1_1.Checked = False
		NGB1_2.Checked = False
		NGB1_3.Checked = False
		NGB2_1.Checked = False
		NGB2_2.Checked = False
		NGB2_3.Checked = False
		NGB3_1.Checked = False
		NGB3_2.Checked = False
		NGB3_3.Checked = False
        Frame_1F.Visible = True
        Frame_2F.Visible = True
	End Sub
    ''' <summary>
    ''' Reapplies the CheckSRC layout without touching the area entry fields. With Htairyoku = 1,
    ''' checking CheckSRC hides Frame_1F and Frame1 and unchecking shows them. Otherwise checking
    ''' hides NGB1, Frame1 and Frame_1F, and unchecking shows NGB1 and Frame1.
    ''' </summary>
    Sub SCC_Click()
        If Htairyoku = 1 Then
            If CheckSRC.CheckState = CheckState.Checked Then
                Frame_1F.Visible = False
                Frame1.Visible = False
            ElseIf Opt_1F.Checked = 1 Then
            Else
                Frame_1F.Visible = True
                Frame1.Visible = True
            End If
        Else
            If CheckSRC.CheckState = CheckState.Checked Then
                NGB1.Visible = False
                Frame1.Visible = False
                Frame_1F.Visible = False
            ElseIf Opt_1F.Checked = 1 Then
            Else
                NGB1.Visible = True
                Frame1.Visible = True
            End If
        End If

        ' Label19 and Label20 are only ever hidden here: when CheckSRC is checked with Opt_2F, or
        ' when it is unchecked.
        If CheckSRC.CheckState = CheckState.Checked And Opt_2F.Checked = True Then
            Label19.Visible = False
            Label20.Visible = False
        End If
        If CheckSRC.CheckState = CheckState.Unchecked Then
            Label19.Visible = False
            Label20.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Neither RD1 nor RD2 checked: only Frame1 follows the box. Htairyoku = 1: the Frame_1F/Frame1
    ''' pair follows it. Otherwise, checking replaces NGB1, Frame1 and Frame_1F with Text_area1 and
    ''' its two labels. The area entry is hidden in every case except that last checked one.
    ''' </summary>
    Private Sub CheckSRC_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckSRC.CheckStateChanged
        If (RD1.Checked = False) And (RD2.Checked = False) Then
            If CheckSRC.Checked = True Then
                Frame1.Visible = False
            Else
                Frame1.Visible = True
            End If

            Text_area1.Visible = False
            lbl_area1_1.Visible = False
            lbl_area1_2.Visible = False
        Else
            ' Htairyoku, not which of RD1 or RD2 is checked, selects between the two layouts
            ' below; RD1_CheckedChanged sets it to 1.
            If Htairyoku = 1 Then
                If CheckSRC.CheckState = CheckState.Checked Then
                    Frame_1F.Visible = False
                    Frame1.Visible = False
                ElseIf Opt_1F.Checked = 1 Then
                Else
                    Frame_1F.Visible = True
                    Frame1.Visible = True
                End If

                Text_area1.Visible = False
                lbl_area1_1.Visible = False
                lbl_area1_2.Visible = False
            Else
                If CheckSRC.CheckState = CheckState.Checked Then
                    NGB1.Visible = False
                    Frame1.Visible = False
                    Frame_1F.Visible = False

                    Text_area1.Visible = True
                    lbl_area1_1.Visible = True
                    lbl_area1_2.Visible = True
                ElseIf Opt_1F.Checked = 1 Then
                    Text_area1.Visible = False
                    lbl_area1_1.Visible = False
                    lbl_area1_2.Visible = False
                Else
                    NGB1.Visible = True
                    Frame1.Visible = True
                    Text_area1.Visible = False
                    lbl_area1_1.Visible = False
                    lbl_area1_2.Visible = False
                End If
            End If

            If CheckSRC.CheckState = CheckState.Checked And Opt_2F.Checked = True Then
                Label19.Visible = False
                Label20.Visible = False
            End If
            If CheckSRC.CheckState = CheckState.Unchecked Then
                Label19.Visible = False
                Label20.Visible = False
            End If
        End If
    End Sub

    Private Sub Opt_F10_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_F10.CheckedChanged
        ' eventSender is read late-bound under Option Strict Off, and only the option that became
        ' checked acts.
        If eventSender.Checked Then
            Text_Jiban.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Shows Text_Jiban and fills it from Jiban when Jiban lies within 1.1 to 1.5 inclusive. For
    ''' example, 1.2 is shown as is, while 2.0 is replaced by a fixed string.
    ''' </summary>
    Private Sub Opt_F15_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_F15.CheckedChanged
        If eventSender.Checked Then
            If Opt_F15.Checked Then
                Text_Jiban.Visible = True
                If Jiban >= 1.1F And Jiban <= 1.5F Then
                    Text_Jiban.Text = Jiban
                Else
                    Text_Jiban.Text = StringHolder.GetString(409, 1879053596, "칿칡칥")
                End If
            Else
                Text_Jiban.Visible = False
            End If
        End If
    End Sub

    Private Sub Text_Jiban_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text_Jiban.TextChanged
        ' Val reads only the leading number, so an empty or non-numeric box counts as 0 and is
        ' replaced, as is any value above 1.5. Each replacement raises this handler again.
        If Val(Text_Jiban.Text) < 1 Then
            Text_Jiban.Text = StringHolder.GetString(410, 1879050135, "᭔ᭈ᭗")
        End If
        If Val(Text_Jiban.Text) > 1.5 Then
            Text_Jiban.Text = StringHolder.GetString(411, 1879053596, "칿칡칥")
        End If
    End Sub

    Private Sub Text_snow_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text_snow.TextChanged

    End Sub
	
	''' <summary>
	''' Rebuilds ComboYno from scratch on every selection. Two cases derive YearCount from the
	''' current year and four use fixed counts. Text matched by none of the six gives YearCount 0.
	''' </summary>
	Private Sub ComboYnam_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboYnam.SelectedIndexChanged
        Dim YearCount As Short
        Dim i As Object
        Dim ThisYear As Short
        ComboYno.Items.Clear()
        ThisYear = VB.Year(Now)
        Select Case ComboYnam.Text
            Case StringHolder.GetString(412, 1879053604, "桘螎")
                ' The first case below lists one entry per year from 1900 through ThisYear, which
                ' is why the count is ThisYear - 1899.
                YearCount = ThisYear - 1899

            Case StringHolder.GetString(413, 1879053610, ChrW(&HE1C6) & "ﮯ")
                ' The count here is the number of years since 2018, listed below as 1 upward.
                YearCount = ThisYear - 2018

            Case StringHolder.GetString(414, 1879053616, "⒘" & ChrW(&H18FC))
                YearCount = 30

            Case StringHolder.GetString(415, 1879053622, "ꙉ铩")
                YearCount = 63

            Case StringHolder.GetString(416, 1879053628, "ཥ㴠")
                YearCount = 14

            Case StringHolder.GetString(417, 1879053634, ChrW(&HF0E6) & "禍")
                YearCount = 44

            Case Else
                YearCount = 0

        End Select
        Select Case ComboYnam.Text
            Case StringHolder.GetString(418, 1879053604, "桘螎")
                ' Each item goes in at index i - 1, the current end of the list, so the years stay
                ' in ascending order.
                For i = 1 To YearCount
                    ComboYno.Items.Insert(i - 1, 1899 + i)
                Next i
            Case StringHolder.GetString(419, 1879053640, "ᙧ㹥")
                ' This case adds a single entry instead of a numbered range.
                ComboYno.Items.Insert(0, StringHolder.GetString(420, 1879053640, "ᙧ㹥"))
            Case Else
                ' Other selections list the plain numbers 1 to YearCount. With YearCount 0 the
                ' loop runs no times and the list stays empty.
                For i = 1 To YearCount
                    ComboYno.Items.Insert(i - 1, i)
                Next i
        End Select
    End Sub

    Private Sub CommandCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCancel.Click
        Me.Close()
    End Sub
End Class
