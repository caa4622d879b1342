Partial Module Output

    ''' <summary>
    ''' Starts a new page and draws the header shared by every page. PageNo is advanced and copied
    ''' into PP. For PKind 0, a KekkaPic element is loaded for that page and wrapped in a
    ''' PreviewRenderer, which is returned through obj. For PKind 1, the obj passed in starts a new
    ''' page. For other values, obj is used as passed. Gyo is reset to 1 for the caller's row
    ''' counting.
    ''' </summary>
    Private Sub GosubNewPageSub(ByRef PP As Short, ByRef PKind As Short, ByRef obj As IPrint, ByVal dateText As String, ByRef Gyo As Short)

        PageNo += 1
        PP = PageNo
        If PKind = 0 Then
            PageCount += 1
            ' Any error raised by Load is ignored, and normal error handling resumes on the next
            ' line.
            On Error Resume Next
            frmOutput.KekkaPic.Load(PageNo)
            On Error GoTo 0
            obj = New PreviewRenderer(frmOutput.KekkaPic(PageNo))
            obj.Top = 120
            obj.Left = 120
        ElseIf PKind = 1 Then
            obj.NewPage()
        End If
        With obj
            .FontSize = 10.5
            .FontName = StringHolder.GetString(2115, 1879066474,
            "ＭＳ ゴシック")
            .FontItalic = True
            .SetFont()
            .CurrentX = 684
            .CurrentY = 600
            obj.Print(StringHolder.GetString(2116, 1879066506,
            "≸≕≔∀∃∅∇∞≠≑≗∋∋∕∝∞≩∥∳") &
            My.Application.Info.Version.Major &
            StringHolder.GetString(2117, 1879049485, "¸") &
            My.Application.Info.Version.Minor &
            StringHolder.GetString(2118, 1879049485, "¸") &
            My.Application.Info.Version.Revision &
            StringHolder.GetString(2119, 1879066546,
            "　第") & PP & _
                     StringHolder.GetString(2058, 1879066541,
            "頁"))
            dateText = CStr(Now)
            ' Right-aligns the date so that it ends at x=10764, the right edge of the tables.
            .CurrentX = 10764 - .TextWidth(dateText)
            .CurrentY = 600
            obj.Print(dateText)
            .FontItalic = False
            .FontName = StringHolder.GetString(2120, 1879050683,
            "ＭＳ 明朝")
            .SetFont()
            Gyo = 1
        End With
    End Sub
End Module
