''' <summary>The floor plans: input panels and redrawing of the floor windows.</summary>
Public Module mFloor

    Public Sub FrameInput()
    End Sub

    Public Sub FloorLineShow()
    End Sub

    Public Sub ColShow()
    End Sub

    Public Sub WallNN()
    End Sub

End Module
