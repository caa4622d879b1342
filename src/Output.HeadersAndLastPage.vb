Partial Module Output

    ''' <summary>The header row of Page5's grid for Htairyoku 1, at row WC; columns as its rows draw them.</summary>
    Private Sub HeaderPrint(ByRef pch As IPrint, ByVal WC As Short, ByVal LineH As Short, ByVal ThickW As Short, ByVal ThinW As Short, ByVal PKind As Integer)
        ' The 15 boundaries make 14 cells, one per heading. An empty heading leaves its cell blank
        ' beside a neighbouring heading. The borders at 2304 and 9684 are drawn thick.
        HeaderRow(pch, WC, LineH, ThickW, ThinW,
                  New Integer() {684, 1224, 1764, 2304, 3204, 4104, 4464, 5364, 5724, 6624, 6984, 7884, 8784, 9684, 10584},
                  New String() {"階", "方向", "区分", "記号", "基準耐力", "", "低減係数", "", "長さ", "", "耐力", "無開口", "有開口", "合計"},
                  New Integer() {2304, 9684})
    End Sub

    ''' <summary>The header row of Page5's grids for Htairyoku 2; Midashi names the axis of the distances.</summary>
    Private Sub HeaderPrint2(ByRef pch As IPrint, ByVal WC As Short, ByVal LineH As Short, ByVal ThickW As Short, ByVal ThinW As Short, ByVal Midashi As String, ByVal PKind As Integer)
        ' The same header layout is used but with no thick inner borders; the distance heading
        ' gets Midashi appended.
        HeaderRow(pch, WC, LineH, ThickW, ThinW,
                  New Integer() {684, 1224, 1764, 2664, 3564, 3924, 4824, 5184, 6084, 6444, 7344, 8064, 8784, 9324, 10584},
                  New String() {"階", "方向", "記号", "基準耐力", "", "低減係数", "", "長さ", "", "耐力", "距離" & Midashi, "積", "中心", "ねじり"},
                  New Integer() {})
    End Sub

    Private Sub HeaderRow(ByVal pch As IPrint, ByVal WC As Short, ByVal LineH As Short, ByVal thick As Short, ByVal thin As Short, ByVal cols() As Integer, ByVal heads() As String, ByVal thickCols() As Integer)
        Dim Dummy As Object = Nothing
        ' Rows are LineH apart below 989. Example: WC = 2 and LineH = 360 put the row top at 989 +
        ' 720 = 1709.
        Dim y As Integer = 989 + WC * LineH
        Dim c As Integer
        With pch
            .DrawWidth = thick
            .DrawStyle = 0
            ' This fill colour is the same one PageLast uses for its heading bars.
            .FillColor = 14737632
            .FillStyle = GDIConst.FillStyleType.vbFSSolid
            ' One filled rectangle spans the first to the last boundary and supplies the outer
            ' border.
            pch.Rectangle2(cols(0), y, cols(cols.Length - 1) - cols(0), LineH, 0, Dummy)
            .FillStyle = GDIConst.FillStyleType.vbFSTransparent
            .FontSize = 9
            .FontBold = False
            .SetFont()
            ' Only the inner boundaries get separator lines, because the outer ones come from the
            ' rectangle's border.
            For c = 1 To cols.Length - 2
                .DrawWidth = If(Array.IndexOf(thickCols, cols(c)) >= 0, thick, thin)
                pch.Line2(cols(c), y, 0, LineH, 0)
            Next
            For c = 0 To heads.Length - 1
                ' Each heading is centred in its cell. Example: cell 684..1224 and a text width of
                ' 200 give x = (684 + 1224 − 200) / 2 = 854. cols must have one more entry than
                ' heads.
                .CurrentX = CInt((cols(c) + cols(c + 1) - .TextWidth(heads(c))) / 2)
                .CurrentY = CInt(y + (LineH - .TextHeight(heads(c))) / 2)
                pch.Print(heads(c))
            Next
            ' The font goes back to 10.5 points for the grid rows printed after the header.
            .FontSize = 10.5
            .SetFont()
        End With
    End Sub

    ''' <summary>
    ''' The last page: the three entries of option marks (KinyuB) and texts (KinyuC 0..2) and the
    ''' free text (KinyuC 3), in the boxes frmOutput's mouse regions use. kind 0 draws KekkaPic(0),
    ''' 1 a page of the print job.
    ''' </summary>
    Public Sub PageLast(ByVal PP As Short, ByVal kind As Short)
        Dim obj As IPrint
        Dim Dummy As Object = Nothing
        Dim s As String
        Dim BC, K, y As Integer
        Dim firstRow() As Single = {4.5, 11.5, 17.5}
        Dim nOpt() As Integer = {5, 4, 8}
        Dim textRows() As Integer = {5, 4, 7}
        Dim heads() As String = {"所属", "氏名", "本部"}
        ' kind 0 draws into the preview picture with a 120-twip offset. Any other kind starts a
        ' new printer page.
        If kind = 0 Then
            obj = New PreviewRenderer(frmOutput.KekkaPic(0))
            obj.Top = 120
            obj.Left = 120
        Else
            obj = New PrintRenderer
            obj.NewPage()
        End If
        With obj
            .FontSize = 10.5
            .FontName = StringHolder.GetString(2115, 1879066474, "ＭＳ ゴシック")
            .FontItalic = True
            .SetFont()
            .CurrentX = 684
            .CurrentY = 600
            ' The top line is built from StringHolder strings, the application version parts, and
            ' the page number PP.
            obj.Print(StringHolder.GetString(2116, 1879066506, "≸≕≔∀∃∅∇∞≠≑≗∋∋∕∝∞≩∥∳") &
                My.Application.Info.Version.Major & StringHolder.GetString(2117, 1879049485, "¸") &
                My.Application.Info.Version.Minor & StringHolder.GetString(2118, 1879049485, "¸") &
                My.Application.Info.Version.Revision & StringHolder.GetString(2119, 1879066546, "　第") &
                PP & StringHolder.GetString(2058, 1879066541, "頁"))
            s = CStr(Now)
            ' The timestamp is right-aligned to x = 10764 by subtracting its text width.
            .CurrentX = 10764 - .TextWidth(s)
            .CurrentY = 600
            obj.Print(s)
            .FontItalic = False
            .FontBold = True
            .FontSize = 12
            .FontName = StringHolder.GetString(2120, 1879050683, "ＭＳ 明朝")
            .SetFont()
            .CurrentX = 684
            .CurrentY = 989
            obj.Print("診断者")
            .FontBold = False
            .FontSize = 10.5
            .SetFont()
            ' The three entry blocks use parallel arrays. firstRow is the block's starting row
            ' (rows 360 twips apart from 989), nOpt the number of option rows, and textRows the
            ' height of the text area in rows.
            For BC = 0 To 2
                ' A block's heading row starts at 989 + (firstRow − 1) × 360. Example: 4.5 gives
                ' 2249, and the block is (5 + 1) × 360 = 2160 high, ending at 4409, half a row
                ' before the next block at 11.5 → 4589.
                y = CInt(989 + (firstRow(BC) - 1) * 360)
                ' The preview uses width 1; printing uses the thin-line width LWP1 from the
                ' settings dialog.
                .DrawWidth = If(kind = 0, 1, LWP1)
                .FillColor = 14737632
                .FillStyle = GDIConst.FillStyleType.vbFSSolid
                obj.Rectangle2(684, y, 10080, 360, 0, Dummy)
                .FillStyle = GDIConst.FillStyleType.vbFSTransparent
                obj.Rectangle2(684, y, 10080, (nOpt(BC) + 1) * 360, 0, Dummy)
                ' These two verticals split each block into a label column (684..5484), a mark
                ' column (5484..6444) and a free-text column (6444..10764).
                obj.Line2(5484, y, 0, (nOpt(BC) + 1) * 360, 0)
                obj.Line2(6444, y, 0, (nOpt(BC) + 1) * 360, 0)
                .CurrentX = 804
                .CurrentY = y + 60
                obj.Print(heads(BC))
                .CurrentX = 5724
                .CurrentY = y + 60
                obj.Print("選択")
                .CurrentX = 6564
                .CurrentY = y + 60
                obj.Print("記入")
                For K = 1 To nOpt(BC)
                    y = CInt(989 + (firstRow(BC) - 1 + K) * 360)
                    ' Row lines are drawn only across the label and mark columns, so the text
                    ' column stays open for wrapped text.
                    obj.Line2(684, y, 4800, 0, 0)
                    obj.Line2(5484, y, 960, 0, 0)
                    .CurrentX = 804
                    .CurrentY = y + 60
                    obj.Print("区分" & StrConv(CStr(K), VbStrConv.Wide))
                    ' KinyuB(BC) is the chosen option number. A value of 0 or above nOpt(BC) draws
                    ' no mark.
                    If KinyuB(BC) = K Then
                        .FillColor = 0
                        .FillStyle = GDIConst.FillStyleType.vbFSSolid
                        ' The filled dot sits at the centre of the mark cell: x 5964 is midway
                        ' between 5484 and 6444, and y + 180 is half a row down.
                        obj.Circle(5964, y + 180, 80, 0)
                        .FillStyle = GDIConst.FillStyleType.vbFSTransparent
                    End If
                Next
                ' The text may use as many 270-twip lines as fit in textRows rows: 5 × 360 \ 270 =
                ' 6, 4 → 5 and 7 → 9. It starts one row below the block's heading row plus 45
                ' twips.
                PageLastPrintDocument(CShort(textRows(BC) * 360 \ 270), 6504, CShort(989 + firstRow(BC) * 360 + 45), KinyuC(BC), obj)
            Next
            .FillColor = 14737632
            .FillStyle = GDIConst.FillStyleType.vbFSSolid
            ' The remarks box is fixed at 13013 with a 1296-twip frame, and below its heading its
            ' text gets 3 lines starting at 13418.
            obj.Rectangle2(684, 13013, 10080, 360, 0, Dummy)
            .FillStyle = GDIConst.FillStyleType.vbFSTransparent
            obj.Rectangle2(684, 13013, 10080, 1296, 0, Dummy)
            .CurrentX = 804
            .CurrentY = 13073
            obj.Print("備考")
            PageLastPrintDocument(3, 744, 13418, KinyuC(3), obj)
        End With
    End Sub

End Module
