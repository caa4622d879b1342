''' <summary>
''' Checks the Rekka dialog. Ticking items in Check and CheckR updates the LabelS and LabelR totals,
''' OK stores the ticks in Rekkado rows 0 and 1 and sets RekkaCHK, and a new dialog shows them
''' again. With ProCHK 1, OK stores the LabelD value in RekkaDH and leaves RekkaD unchanged.
''' </summary>
Public Class RekkaTests

    <Fact>
    Public Sub TickedItemsAreSummedKeptAndShownAgain()
        Init()
        ProCHK = 0
        RekkaCHK = False
        Dim r As New Rekka
        r.Show()
        r.Check(1).CheckState = CheckState.Checked
        r.Check(4).CheckState = CheckState.Checked
        r.CheckR(1).CheckState = CheckState.Checked
        r.CheckR(4).CheckState = CheckState.Checked
        ' Items 1 and 4 give 6 and item 4 alone gives 4, so item 1 counts 2 on each side.
        Assert.Equal({"6", "6"}, {r.LabelS.Text, r.LabelR.Text})
        r.Check(1).CheckState = CheckState.Unchecked
        Assert.Equal({"4", "4"}, {r.LabelS.Text, r.LabelR.Text})
        r.CommandOK.PerformClick()
        Assert.True(RekkaCHK)
        Assert.Equal({0S, 1S, 0S, 1S}, {Rekkado(0, 1), Rekkado(0, 4), Rekkado(1, 1), Rekkado(1, 4)})
        r = New Rekka
        r.Show()
        Assert.Equal({CheckState.Unchecked, CheckState.Checked, CheckState.Checked}, {r.Check(1).CheckState, r.Check(4).CheckState, r.CheckR(4).CheckState})
        Assert.Equal({"4", "4"}, {r.LabelS.Text, r.LabelR.Text})
        r.Close()
    End Sub

    <Fact>
    Public Sub ProfessionalLevelStoresOnlyRekkaDH()
        ProCHK = 1
        RekkaCHK = False
        RekkaD = 0.95F
        RekkaDH = 5
        Dim r As New Rekka
        r.Show()
        r.Check(2).CheckState = CheckState.Checked
        Dim d As String = r.LabelD.Text
        r.CommandOK.PerformClick()
        Assert.Equal({0.95F, CSng(Val(d))}, {RekkaD, RekkaDH})
        ProCHK = 0
    End Sub

End Class
