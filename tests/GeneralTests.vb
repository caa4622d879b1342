''' <summary>
''' Drives the frmGeneral dialog through its controls, presses OK, and checks that a newly opened
''' dialog shows the same choices and that the globals hold the expected codes. State walks the
''' control tree and builds a string of visible checked radio buttons and check boxes and of text
''' and combo box contents. OkAndReopen compares that snapshot taken before OK with one taken from a
''' new dialog. Each test first sets TableCHK to False so the dialog starts as on first entry.
''' </summary>
Public Class GeneralTests

    ''' <summary>The checked buttons and the texts that a form shows, in control order.</summary>
    Private Shared Function State(ByVal c As Control) As String
        Dim s As String = ""
        For Each x As Control In c.Controls
            ' Skipping a hidden control also skips its children, so choices that the form hides
            ' for the current options stay out of the comparison.
            If Not x.Visible Then Continue For
            If (TypeOf x Is RadioButton AndAlso CType(x, RadioButton).Checked) OrElse (TypeOf x Is CheckBox AndAlso CType(x, CheckBox).Checked) Then s &= x.Name & " "
            If TypeOf x Is TextBox OrElse TypeOf x Is ComboBox Then s &= x.Name & "=" & x.Text & " "
            ' Recurses into containers so options nested in group boxes are captured in control
            ' order.
            s &= State(x)
        Next
        Return s
    End Function

    ''' <summary>Presses OK on the entered form, then opens a new one: it must show the same.</summary>
    Private Shared Sub OkAndReopen(ByVal frm As frmGeneral)
        Dim entered As String = State(frm)
        frm.CommandOK.PerformClick()
        ' OK must dispose the form and set TableCHK to True before a new dialog can be expected to
        ' show the stored values.
        Assert.True(frm.IsDisposed)
        Assert.True(TableCHK)
        Dim again As New frmGeneral
        again.Show()
        Assert.Equal(entered, State(again))
        again.Close()
    End Sub

    <Fact>
    Public Sub TwoStoreysWithSnowAndCustomZComeBack()
        TableCHK = False
        Dim frm As New frmGeneral
        frm.Show()
        frm.Opt_M2.Checked = True
        frm.Opt_p2.Checked = True
        frm.Txt_M.Text = "910"
        frm.Txt_Hnam.Text = "テスト邸"
        frm.Txt_Add.Text = "東京都"
        frm.Irainame.Text = "山田"
        frm.ComboYnam.SelectedIndex = 3
        frm.ComboYno.SelectedIndex = 10
        frm.Combo_Roof.SelectedIndex = 0
        frm.Combo_Wall.SelectedIndex = 1
        frm.Opt_Old10.Checked = True
        frm.RD1.Checked = True
        frm.Opt_2F.Checked = True
        frm.Opt_K10.Checked = True
        frm.Opt_H.Checked = True
        frm.Opt_Z12.Checked = True
        frm.TextZ.Text = "1.1"
        frm.Opt_F15.Checked = True
        frm.Text_Jiban.Text = "1.2"
        frm._Opt_snow_1.Checked = True
        frm.Text_snow.Text = "100"
        frm.Opt_JJ2.Checked = True
        frm.Opt_F1.Checked = True
        frm.Opt_S2.Checked = True
        frm.M4nuke.Checked = True
        frm.Opt_C150.Checked = True
        frm.InvY.Text = "2024"
        frm.InvM.Text = "5"
        frm.InvD.Text = "10"
        OkAndReopen(frm)
        ' Expected codes are in the order of the globals on the next line; the custom Z text 1.1
        ' gives Z 1.1, the snow text 100 gives Sekisetu 1.0, and Txt_M 910 comes back as Mod_mm.
        Assert.Equal(New Object() {1S, 2S, 2S, 1S, 2S, 2S, 1.1F, 1.2F, 1.0F, 1.0F, 2S, 2S, 1S, 2.0F, True, 2S, "910"},
                     New Object() {ProCHK, HouhouCHK, Syunkou, Htairyoku, FloorCount, Omosa, Z, Jiban, Sekisetu, SRC, Keijo(1), Setsugou, Kiso, Yuka, M4open, Column, CStr(Mod_mm)})
    End Sub

    <Fact>
    Public Sub ThreeStoreysByTheDetailedMethodComeBack()
        TableCHK = False
        Dim frm As New frmGeneral
        frm.Show()
        frm.Opt_M1.Checked = True
        frm.Opt_P1.Checked = True
        frm.Txt_M.Text = "1000"
        frm.RD2.Checked = True
        frm.Opt_3F.Checked = True
        frm.NGB2_3.Checked = True
        frm.CheckSRC.CheckState = CheckState.Checked
        frm.Text_area1.Text = "55.5"
        frm.Opt_HH.Checked = True
        frm.Opt_Z08.Checked = True
        frm.Opt_F10.Checked = True
        frm._Opt_snow_0.Checked = True
        frm.Opt_JJ4.Checked = True
        frm.Opt_F3.Checked = True
        frm.Opt_S3.Checked = True
        frm.Opt_C140.Checked = True
        frm.Opt_Old9.Checked = True
        OkAndReopen(frm)
        ' Here the SRC check box gives 1.2, Text_area1 55.5 lands in Area1, the first snow option
        ' gives Sekisetu 0, and with three storeys Keijo(1) and Keijo(2) both read 3.
        Assert.Equal(New Object() {0S, 1S, 1S, 2S, 3S, 3S, 0.8F, 1.0F, 0.0F, 1.2F, 55.5F, 3S, 3S, 4S, 3S, 3.0F, 1S},
                     New Object() {ProCHK, HouhouCHK, Syunkou, Htairyoku, FloorCount, Omosa, Z, Jiban, Sekisetu, SRC, Area1, Keijo(1), Keijo(2), Setsugou, Kiso, Yuka, Column})
    End Sub

    <Fact>
    Public Sub AFloorWhoseShapeChoiceIsHiddenKeepsNoShapeFactor()
        TableCHK = False
        Dim frm As New frmGeneral
        frm.Show()
        frm.RD1.Checked = True
        frm.Opt_2F.Checked = True
        frm.Opt_K11.Checked = True
        ' The first pass stores a shape factor for floor 1, chosen while two storeys are selected.
        frm.CommandOK.PerformClick()
        frm = New frmGeneral
        frm.Show()
        frm.RD2.Checked = True
        frm.NGB1_1.Checked = True
        frm.CommandOK.PerformClick()
        ' After switching to RD2 and choosing NGB1_1, both floors read 1.
        Assert.Equal({1S, 1S}, {Keijo(1), Keijo(2)})
        frm = New frmGeneral
        frm.Show()
        frm.NGB1_2.Checked = True
        frm.Opt_1F.Checked = True
        frm.CommandOK.PerformClick()
        ' NGB1_2 was picked before switching to one storey, and Keijo(1) must stay 1, so the
        ' choice hidden by the switch is not stored.
        Assert.Equal(1S, Keijo(1))
    End Sub

End Class
