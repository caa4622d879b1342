Imports System.Drawing.Printing

Partial Friend Class frmMain

    ''' <summary>
    ''' Runs the calculation and shows its pages in frmOutput: Page34 on page 1, Page5 from page 2,
    ''' and the last page, which frmOutput shows from KekkaPic(0).
    ''' </summary>
    Public Sub mnuanalysisanalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuanalysisanalysis.Click, 計算.Click
        Keisan()
        My.Forms.frmOutput = Nothing
        PageNo = 1
        PageCount = 1
        frmOutput.KekkaPic.Load(PageNo)
        Page34(PageNo, 0)
        Page5(PageNo, 0)
        PageNo += 1
        PageCount += 1
        PageLast(PageNo, 0)
        frmOutput.WindowState = FormWindowState.Maximized
        frmOutput.Show()
        frmOutput.r_set()
    End Sub

    ''' <summary>Asks for the printer, then prints the same pages into one print job.</summary>
    Public Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click, 印刷.Click
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        PrintPages(PrintDocument1)
    End Sub

    ''' <summary>Prints Page34, Page5 and the last page through doc; returns the number of pages.</summary>
    Public Function PrintPages(ByVal doc As PrintDocument) As Integer
        Keisan()
        PrintRenderer.StartDoc(doc)
        PageNo = 1
        Page34(PageNo, 1)
        Page5(PageNo, 1)
        PageNo += 1
        PageLast(PageNo, 1)
        Return PrintRenderer.EndDoc()
    End Function

End Class
