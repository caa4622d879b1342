Partial Friend Class frmGeneral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when RD1 becomes checked, and unchecking it does nothing here. It hides the NGB
    ''' option groups and their LA labels and brings back Frame6 and CheckSRC if hidden. It then
    ''' lays out the floor frames for whichever of Opt_1F, Opt_2F or Opt_3F is selected.
    ''' </summary>
    Private Sub RD1_CheckedChanged(sender As Object, e As EventArgs) Handles RD1.CheckedChanged
        If RD1.Checked Then

            NGB1.Visible = False
            NGB2.Visible = False
            NGB3.Visible = False
            LA_1.Visible = False
            LA_2.Visible = False
            LA_3.Visible = False
            If Opt_1F.Checked = True Or Opt_2F.Checked = True Or Opt_3F.Checked = True Then
                Label19.Visible = False
                Label20.Visible = False
            End If
            If Frame6.Visible = False Then
                Frame6.Visible = True
                CheckSRC.Visible = True
                Text_area1.Visible = False
                lbl_area1_1.Visible = False
                lbl_area1_2.Visible = False

            End If
            ' Htairyoku must be 1 before CheckSRC is unchecked below. That change, when it
            ' happens, raises CheckSRC_CheckStateChanged, which picks its layout from Htairyoku in
            ' the same way SCC_Click does.
            Htairyoku = 1
            ' With Opt_1F every floor frame is hidden and CheckSRC is forced off. Opt_JJ3 is
            ' disabled, so a selection on it is moved to Opt_JJ4.
            If Opt_1F.Checked Then
                CheckSRC.CheckState = CheckState.Unchecked
                CheckSRC.Visible = False
                Text_area1.Visible = False
                lbl_area1_1.Visible = False
                lbl_area1_2.Visible = False
                Label19.Visible = False
                Label20.Visible = False
                Frame_1F.Visible = False
                Frame_2F.Visible = False
                Frame_3F.Visible = False
                Opt_JJ3.Enabled = False
                If Opt_JJ3.Checked Then Opt_JJ4.Checked = True
            End If
            ' With Opt_2F, Frame_1F appears only while CheckSRC is unchecked. The Opt_3F branch
            ' does the same and also shows Frame_2F. So with CheckSRC off, the floor options show
            ' none, one or two floor frames.
            If Opt_2F.Checked Then
                If CheckSRC.CheckState = CheckState.Unchecked Then
                    Frame_1F.Visible = True
                Else
                    Frame_1F.Visible = False
                End If
                Frame_2F.Visible = False
                Frame_3F.Visible = False
                CheckSRC.Visible = True
                Text_area1.Visible = False
                lbl_area1_1.Visible = False
                lbl_area1_2.Visible = False
                Label19.Visible = False
                Label20.Visible = False
                Opt_JJ3.Enabled = True
                If CheckSRC.CheckState = CheckState.Checked Then
                    Label19.Visible = False
                    Label20.Visible = False
                End If
            End If
            If Opt_3F.Checked Then
                If CheckSRC.CheckState = CheckState.Unchecked Then
                    Frame_1F.Visible = True
                Else
                    Frame_1F.Visible = False
                End If
                Frame_2F.Visible = True
                Frame_3F.Visible = False
                CheckSRC.Visible = True
                Text_area1.Visible = False
                lbl_area1_1.Visible = False
                lbl_area1_2.Visible = False
                Label19.Visible = False
                Label20.Visible = False
                Opt_JJ3.Enabled = True
            End If
            ' The Opt_1F branch has just unchecked CheckSRC, so SCC_Click is never reapplied for
            ' that layout.
            If CheckSRC.Checked Then Call SCC_Click()
        End If

    End Sub

    Private Sub Opt_P1_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_P1.CheckedChanged
        ' frmGeneral_Shown sets C_BOO to True. While it is still False, a change to Opt_P1 clears
        ' both Opt_P1 and Opt_p2 and then sets the flag, so this clearing happens once before the
        ' flag is set.
        If Not C_BOO Then
            Opt_P1.Checked = False
            Opt_p2.Checked = False
            C_BOO = True
        End If
    End Sub
    Private Sub frmGeneral_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        C_BOO = True
    End Sub
    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click
        ' help3 is disposed by hand because a form closed after ShowDialog is hidden, not
        ' disposed.
        Dim object_help3 As New help3
        object_help3.ShowDialog()
        object_help3.Dispose()
    End Sub


    ''' <summary>
    ''' Clears all three NGB2 buttons. Only when RD2 and Opt_3F are both checked does it copy the
    ''' sender's Checked value to the NGB2 button whose suffix matches the sender's name. Any other
    ''' name leaves all three cleared.
    ''' </summary>
    Private Sub NGB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NGB2_1.Checked = False
        NGB2_2.Checked = False
        NGB2_3.Checked = False
        If RD2.Checked And Opt_3F.Checked = True Then
            Dim b As Boolean = CType(sender, RadioButton).Checked

            Select Case CType(sender, RadioButton).Name
                Case "NGB1_1"
                    NGB2_1.Checked = b

                Case "NGB1_2"
                    NGB2_2.Checked = b
                Case "NGB1_3"
                    NGB2_3.Checked = b
            End Select
        End If

    End Sub

    Private Sub Text_area1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_area1.TextChanged
        If (IsNumeric(Text_area1.Text)) Then

            ' Rejects a third decimal place. With "1.234", 123.4 is below its ceiling of 124, so
            ' the last character is dropped, giving "1.23". The new text raises this handler
            ' again, which stops once the value times 100 is whole.
            If (CDec(Text_area1.Text) * 100 < Math.Ceiling(CDec(Text_area1.Text) * 100)) Then
                Text_area1.Text = Text_area1.Text.Remove(Text_area1.Text.Length() - 1, 1)
                ' Assigning Text puts the caret at the start, so it is moved back to the end for
                ' further typing.
                Text_area1.SelectionStart = Text_area1.Text.Length
            End If
        End If
    End Sub

    Private Sub Text_area1_Leave(sender As Object, e As EventArgs) Handles Text_area1.Leave
        ' Anything IsNumeric rejects, including an empty box, becomes 0 when focus leaves.
        If Not IsNumeric(Text_area1.Text) Then
            Text_area1.Text = 0
        End If
    End Sub

    Private Sub NGB1_CheckedChanged(sender As Object, e As EventArgs) Handles NGB1_3.CheckedChanged, NGB1_1.CheckedChanged, NGB1_2.CheckedChanged
        ' Keeps NGB1 and NGB2 selections paired. Checking NGB2_x raises NGB2_CheckedChanged, which
        ' sets NGB1_x again. That button is already checked, so no further event follows and the
        ' pair does not loop.
        If NGB1_1.Checked Then
            NGB2_1.Checked = True
        ElseIf NGB1_2.Checked Then
            NGB2_2.Checked = True
        ElseIf NGB1_3.Checked Then
            NGB2_3.Checked = True
        End If
    End Sub
    Private Sub NGB2_CheckedChanged(sender As Object, e As EventArgs) Handles NGB2_3.CheckedChanged, NGB2_1.CheckedChanged, NGB2_2.CheckedChanged
        If NGB2_1.Checked Then
            NGB1_1.Checked = True
        ElseIf NGB2_2.Checked Then
            NGB1_2.Checked = True
        ElseIf NGB2_3.Checked Then
            NGB1_3.Checked = True
        End If
    End Sub

End Class
