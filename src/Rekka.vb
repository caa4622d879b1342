' Dialog with two parallel rows of 13 check boxes, each captioned with the matching RConst value.
' Ticking a first-row box reveals its second-row partner. LabelS shows the sum of the ticked
' first-row values, LabelR the sum of the ticked second-row values, and LabelD a ratio derived
' from the two. OK writes the tick states into Rekkado and the ratio into RekkaD/RekkaDH. Load
' reads those shared values back to rebuild the same state.
Option Strict Off
Option Explicit On
Friend Class Rekka
    Inherits System.Windows.Forms.Form
    Private Sub Check_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check.CheckStateChanged
        Dim index As Short = Check.GetIndex(eventSender)
        Dim i As Object
        Dim S As Single

        ' A second-row box is usable only while its partner is ticked; clearing it here keeps it
        ' out of the LabelR sum.
        If Check(index).CheckState = CheckState.Checked Then
            CheckR(index).Visible = True
        Else
            CheckR(index).Visible = False
            CheckR(index).CheckState = CheckState.Unchecked
        End If
        For i = 1 To 13
            If Check(i).CheckState = CheckState.Checked Then
                S = S + Val(Check(i).Text)
            End If
        Next i
        LabelS.Text = S
        ' Recomputes LabelR and LabelD because LabelS has changed, even when the partner box's
        ' state did not change.
        CheckR_CheckStateChanged(CheckR.Item(index), New System.EventArgs())
    End Sub

    Private Sub CheckR_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckR.CheckStateChanged
        Dim index As Short = CheckR.GetIndex(eventSender)
        Dim i As Object
        Dim N, R As Single


        For i = 1 To 13
            If CheckR(i).CheckState = CheckState.Checked Then
                N = N + Val(CheckR(i).Text)
            End If
        Next i
        LabelR.Text = N
        If Val(LabelS.Text) <> 0 Then
            ' Example: S=10 and N=2 give R=0.8; N=5 gives 0.5, which the next step raises to 0.7.
            R = 1 - N / Val(LabelS.Text)
        Else
            ' With nothing ticked in the first row, R becomes 0 and is then raised to the 0.7
            ' floor.
            R = 0
        End If
        If R < 0.7F Then R = 0.7F
        ' When ProCHK is 1, R is capped at 0.9 or at RekkaD if that is higher. For example, R=0.95
        ' with RekkaD=0.92 yields 0.92, and with RekkaD=0.85 yields 0.9.
        If ProCHK = 1 Then
            If R > 0.9 Then
                If RekkaD > 0.9 Then
                    R = RekkaD
                Else
                    R = 0.9F
                End If
            End If
        End If
        LabelD.Text = Format(R, (StringHolder.GetString(2862, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
    End Sub

    Private Sub CommandCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCancel.Click
        Me.Close()
    End Sub

    Private Sub CommandOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandOK.Click
        Dim i As Object

        RekkaCHK = False
        ' ProCHK 0 sets both RekkaD and RekkaDH; ProCHK 1 sets only RekkaDH, so RekkaD keeps
        ' serving as the cap above. Any other value sets neither.
        If ProCHK = 0 Then
            RekkaD = Val(LabelD.Text)
            RekkaDH = RekkaD
        ElseIf ProCHK = 1 Then
            RekkaDH = Val(LabelD.Text)
        End If

        ' Second-row states are stored only for ticked first-row boxes; every other slot is
        ' zeroed.
        For i = 1 To 13
            If Check(i).CheckState = CheckState.Checked Then
                Rekkado(0, i) = Check(i).CheckState
                Rekkado(1, i) = CheckR(i).CheckState
                RekkaCHK = True
            Else
                Rekkado(0, i) = 0
                Rekkado(1, i) = 0
            End If
        Next i

        ' The dialog stays open unless at least one first-row box is ticked, but SaveCHK is
        ' cleared either way.
        If RekkaCHK Then Me.Close()
        SaveCHK = False
    End Sub

    Private Sub Rekka_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Object

        For i = 1 To 13
            Check(i).Text = CStr(RConst(i))
            CheckR(i).Text = CStr(RConst(i))
        Next i

        ' Syunkou values other than 1 or 2 leave the caption and line visibility as designed.
        If Syunkou = 1 Then
            Label10.Text = (StringHolder.GetString(2863, 1879051501, ""))
            Line1.Visible = True
            Line2.Visible = True
            Line3.Visible = True
            Line4.Visible = True
            Label1.Visible = True
        ElseIf Syunkou = 2 Then
            Label10.Text = (StringHolder.GetString(2864, 1879051469, ""))
            Line1.Visible = False
            Line2.Visible = False
            Line3.Visible = False
            Line4.Visible = False
            Label1.Visible = False
        End If

        ' With no stored selection, the second row is hidden and the three result labels are
        ' reset.
        If Not RekkaCHK Then
            For i = 1 To 13
                CheckR(i).Visible = False
            Next i
            LabelS.Text = (StringHolder.GetString(2865, 1879048243, ""))
            LabelR.Text = (StringHolder.GetString(2866, 1879048243, ""))
            LabelD.Text = (StringHolder.GetString(2867, 1879048243, ""))
        Else
            For i = 1 To 13
                ' Each restored tick fires the first-row handler, which may hide and clear the
                ' partner, so the partner's state is reapplied afterwards.
                Check(i).CheckState = Rekkado(0, i)
                If Check(i).CheckState = CheckState.Checked Then
                    CheckR(i).Visible = True
                    CheckR(i).CheckState = Rekkado(1, i)
                End If
            Next i
            ' After all states are restored, both totals and the ratio are recomputed once.
            Check_CheckStateChanged(Check.Item(1), New System.EventArgs())
            CheckR_CheckStateChanged(CheckR.Item(1), New System.EventArgs())
        End If
    End Sub

    Private Sub _LC_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _LC_1.Click
        ' Opens its dialog modally, so this form waits until that dialog closes.
        Rmaru1.ShowDialog()
    End Sub

    Private Sub _LC_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _LC_2.Click
        Rmaru2.ShowDialog()
    End Sub

    Private Sub _LC_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _LC_3.Click
        Rmaru3.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
