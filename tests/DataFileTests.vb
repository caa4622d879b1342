''' <summary>
''' Exercises saving and reopening project data through frmMain's menu handlers and DataRead, using
''' the shared module-level globals as both input and result. The first test fills globals for a
''' two-floor project, saves, clears them with File New, reopens the file, checks the values and the
''' window state, and then saves again to compare the two files as text. Two tests give DataRead
''' files it must refuse and check that FloorCount keeps its earlier value. One test checks that
''' File New also resets the general-data dialog.
''' </summary>
Public Class DataFileTests

    <Fact>
    Public Sub ProjectOnTwoFloorsComesBackAfterSaveNewAndOpen()
        Dim path As String = IO.Path.GetTempFileName(), again As String = IO.Path.GetTempFileName()
        Dim f = Ellero.My.MyProject.Forms.frmMain
        f.Show()
        ' The values cover a single-precision fraction and non-ASCII text; the next lines add a
        ' negative field and a text with an embedded CrLf, so the round trip must keep sign,
        ' precision and line breaks.
        TableCHK = True : FloorCount = 2 : Z = 0.9F : Homeinfo(0) = "木造 太郎" : TsY = "2024"
        Rekkado(1, 3) = 1 : RekkaD = 0.9F : RekkaCHK = True
        WallLine(1, 2, 0) = 960 : WallLine(2, 11, 4) = -1 : WallCou(2) = 5 : OutPoint(2, 1, 3) = 1440 : OutCheck(1) = True
        ColLine(2, 2, 1) = 3 : TWallLine(1, 4, 0) = 2 : KinyuB(1) = 2 : KinyuC(0) = "A" & vbCrLf & "B"
        f.dlgCommonDialogSave.FileName = path
        f.mnuFileSave_Click(f.mnuFileSave, EventArgs.Empty)
        ' The save handler writes to the file name already set in the dialog, and both flags must
        ' be True afterwards.
        Assert.True(SaveCHK And SaveOK)

        f.mnuFileNew_Click(f.mnuFileNew, EventArgs.Empty)
        Assert.False(TableCHK)
        Assert.Equal(0!, WallLine(1, 2, 0))
        ' New clears the remembered file name as well as the data.
        Assert.Equal("", f.dlgCommonDialogSave.FileName)

        f.DataOpen(path)
        Assert.Equal(2S, FloorCount)
        Assert.Equal(0.9F, Z)
        Assert.Equal(-1.0F, WallLine(2, 11, 4))
        Assert.Equal("A" & vbCrLf & "B", KinyuC(0))
        ' Because FloorCount is 2 after loading, the 2F menu is enabled, 3F stays disabled and two
        ' floor child windows are open.
        Assert.True(f.mnu2F.Enabled And Not f.mnu3F.Enabled)
        Assert.Equal(2, f.MdiChildren.Length)
        f.dlgCommonDialogSave.FileName = again
        f.mnuFileSave_Click(f.mnuFileSave, EventArgs.Empty)
        ' The reloaded data saved to a second file must give identical text, so every field
        ' written is read back unchanged.
        Assert.Equal(IO.File.ReadAllText(path), IO.File.ReadAllText(again))
        f.Close()
        IO.File.Delete(path) : IO.File.Delete(again)
    End Sub

    <Fact>
    Public Sub FileNotOursIsRefusedAndTheDataStay()
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "FloorCount=3")
        FloorCount = 2
        ' The file lacks the expected header line, so it is refused, and FloorCount must not take
        ' the 3 from the file.
        Assert.False(DataRead(path))
        Assert.Equal(2S, FloorCount)
    End Sub

    <Fact>
    Public Sub NewLeavesTheGeneralDialogAsOnTheFirstStart()
        Dim f = Ellero.My.MyProject.Forms.frmMain
        f.Show()
        TableCHK = False
        Dim g As frmGeneral = Ellero.My.MyProject.Forms.frmGeneral
        AddHandler g.Shown, Sub()
                                g.Txt_Hnam.Text = "木造 太郎"
                                g.CommandOK.PerformClick()
                            End Sub
        f.mnuGeneral_Click(f.mnuGeneral, EventArgs.Empty)
        Assert.Equal("木造 太郎", Homeinfo(0))
        SaveCHK = True
        f.mnuFileNew_Click(f.mnuFileNew, EventArgs.Empty)
        ' A fresh general dialog after New must not show the name entered before.
        Assert.NotEqual("木造 太郎", Ellero.My.MyProject.Forms.frmGeneral.Txt_Hnam.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub BrokenFileOfOursIsRefusedAndTheDataStay()
        Dim path As String = IO.Path.GetTempFileName()
        ' The header is present but an unknown field follows, so the whole read fails and the
        ' FloorCount=3 read before it must not stick.
        IO.File.WriteAllLines(path, {"WoodSeismicData 1", "FloorCount=3", "NoSuchField=5"})
        FloorCount = 2
        Assert.False(DataRead(path))
        Assert.Equal(2S, FloorCount)
        IO.File.Delete(path)
    End Sub

End Class
