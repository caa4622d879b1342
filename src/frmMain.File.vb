Partial Friend Class frmMain

    ''' <summary>
    ''' Dialog filter pairs: data files with the wsd extension, then all files.
    ''' </summary>
    Private Const DataFilter As String = "診断データ (*.wsd)|*.wsd|すべてのファイル (*.*)|*.*"

    ''' <summary>
    ''' Clears everything once AskSave allows it. Emptying the save file name makes the next Save
    ''' ask for a name.
    ''' </summary>
    Public Sub mnuFileNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Click
        If Not AskSave() Then Exit Sub
        For Each f As Form In MdiChildren
            f.Close()
        Next
        DataClear()
        ' Setting the My.Forms entry to Nothing disposes the settings form, so the next use of
        ' frmGeneral builds a fresh instance.
        My.Forms.frmGeneral = Nothing
        dlgCommonDialogSave.FileName = ""
        AllFalse()
        MenuFalse()
    End Sub

    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click, _tbToolBar_Button2.Click
        If Not AskSave() Then Exit Sub
        dlgCommonDialogOpen.Filter = DataFilter
        If dlgCommonDialogOpen.ShowDialog() = DialogResult.OK Then DataOpen(dlgCommonDialogOpen.FileName)
    End Sub

    ''' <summary>Reads the data file and opens the floor windows, as Open does after its dialog.</summary>
    Public Sub DataOpen(ByVal path As String)
        ' A file that DataRead rejects leaves the open floor windows as they are.
        If Not DataRead(path) Then
            MsgBox(path & vbCrLf & "は診断データのファイルではありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        For Each f As Form In MdiChildren
            f.Close()
        Next
        dlgCommonDialogSave.FileName = path
        ' AllFalse clears the input flags, so the guards in the floor handlers below pass. Floors
        ' open from highest to lowest, so floor 1 ends as the front window with GKai = 1.
        AllFalse()
        If FloorCount >= 3 Then mnu3F_Click(mnu3F, New System.EventArgs())
        If FloorCount >= 2 Then mnu2F_Click(mnu2F, New System.EventArgs())
        mnu1F_Click(mnu1F, New System.EventArgs())
        MenuTrue()
        ' A freshly opened file counts as saved.
        SaveCHK = True
    End Sub

    ''' <summary>Asks to save unsaved changes; False when the user cancels.</summary>
    Private Function AskSave() As Boolean
        ' Prompts only when TableCHK is set and SaveCHK is False. Yes returns SaveOK, which stays
        ' False if the Save As dialog is cancelled. No falls through to True, and Cancel returns
        ' False.
        If TableCHK = True And SaveCHK = False Then
            Select Case MsgBox(StringHolder.GetString(829, 1879059229, ""), MsgBoxStyle.YesNoCancel, StringHolder.GetString(830, 1879059261, "㵓㺬峿峅岅展ᒆ" & ChrW(&HE6B0)))
                Case MsgBoxResult.Yes
                    SaveOK = False
                    mnuFileSave_Click(mnuFileSave, New System.EventArgs())
                    Return SaveOK
                Case MsgBoxResult.Cancel
                    Return False
            End Select
        End If
        Return True
    End Function

    ''' <summary>Saves under the last name; asks a name the first time.</summary>
    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click, 保存.Click
        ' With no file name yet, Save As asks for one and, on OK, calls back into this method with
        ' the name now set.
        If dlgCommonDialogSave.FileName = "" Then
            mnuFileSaveAs_Click(eventSender, eventArgs)
            Exit Sub
        End If
        DataWrite(dlgCommonDialogSave.FileName)
        SaveCHK = True
        SaveOK = True
    End Sub

    Public Sub mnuFileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Click
        dlgCommonDialogSave.Filter = DataFilter
        dlgCommonDialogSave.DefaultExt = "wsd"
        If dlgCommonDialogSave.ShowDialog() = DialogResult.OK Then mnuFileSave_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuFileClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileClose.Click
        If Not IsNothing(ActiveMdiChild) Then ActiveMdiChild.Close()
    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

End Class
