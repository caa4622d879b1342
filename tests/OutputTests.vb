''' <summary>
''' Checks Output.Round4, where halves round upward (-2.5 gives -2) and -1 places rounds to tens,
''' and Output.RoundDown, which cuts digits (129 gives 120).
''' </summary>
Public Class OutputTests

    <Fact>
    Public Sub Round4RoundsHalvesUpAndToTensOnNegativePlaces()
        Assert.Equal(2.35, Output.Round4(2.345, 2), 9)
        Assert.Equal(-2.0, Output.Round4(-2.5, 0), 9)
        Assert.Equal(130.0, Output.Round4(125, -1), 9)
    End Sub

    <Fact>
    Public Sub RoundDownCutsDigitsAndLeavesShortValues()
        Assert.Equal(1.23, Output.RoundDown(1.239, 2), 9)
        Assert.Equal(1.2, Output.RoundDown(1.2, 2), 9)
        Assert.Equal(120.0, Output.RoundDown(129, -1), 9)
    End Sub

End Class
