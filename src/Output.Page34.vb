Partial Module Output
    ''' <summary>
    ''' Draws one preview or printed page holding two tables. The first table has one row for each
    ''' Kai from FloorCount down to FirstKai; when Htairyoku is 2 it also computes Fa, Fb and Qr(0,
    ''' Kai, 0). When Htairyoku is 1, the second table lists rows by DirIdx and Side. Otherwise it
    ''' builds weight and moment rows per area and writes the resulting centres into G_JYUX and
    ''' G_JYUY. PKind 0 draws to the preview, PKind 1 to a new printer page, and PP is the page
    ''' number shown in the header.
    ''' </summary>
    Public Sub Page34(ByVal PP As Integer, ByVal PKind As Integer)
        ' Passed as the last argument of every Rectangle2 call in this routine; it stays Nothing
        ' throughout.
        Dim Dummy As Object = Nothing
        Dim s As String
        Dim Cnt, Clm, DirIdx, Kai As Integer
        Dim Pr As IPrint = Nothing
        Dim Row, RowH, RowCnt, ThinW, ThickW, Side As Integer
        ' GX and GY are indexed by v, the same index used for OutPCou and OutPoint, and have slots
        ' 0 to 3. The loop below writes them for each v from FirstKai to FloorCount, so those
        ' values must lie in that range. Later code reads indices 1 to 3 directly and divides them
        ' by 1000.
        Dim GX(3) As Double
        Dim GY(3) As Double
        Dim Calc As New mCalc()
        ' nKai is taken from FloorCount at the start and selects which family of Fa and Fb
        ' formulas applies in the first table.
        Dim nKai As Integer = FloorCount
        Dim v As Integer
        Dim Pts() As mCalc.Vec
        Dim MaxY, MinX As Double
        Dim pIdx As Integer
        Dim PtX, PtY As Double
        Dim Grav As mCalc.Vec
        Dim Row2, Y1, Y2, Y3, RowsCnt, FloorN As Integer
        Dim Fb, BaseArea, Fa As Single
        Dim Ratio1, Ratio2 As Double
        Dim FloorArea, ShapeCoef, UnitQ As Single
        Dim HdrOfs, PrintY As Integer
        Dim UnitW1, UnitW2 As Single
        Dim Wt, MomX, MomY, CenX, CenY As Double
        Dim LnLeft, LnRight, LnY As Single
        Dim WtA, WtB, WtC, WtD, MomA, MomB, MomC, MomD, MomAY, MomBY, MomCY, MomDY, WtSum, MomSum As Double

        ' Computes a centroid for each outline before any drawing. Points are scaled from stored
        ' units by Mod_mm / 480. X is then measured from MinX, and Y is measured downward from
        ' MaxY. Both reference values come from OutArea of FirstKai for every v, so all outlines
        ' share one origin. Example: with Mod_mm = 910, a stored X of 960 becomes 1820; with a
        ' stored reference of 480 (910 after scaling), the shifted X is 910.
        For v = FirstKai To FloorCount
            ' The array runs from 0 to OutPCou(v), so it holds one more element than there are
            ' points. Element 0 is never filled by the loop below and keeps its default value when
            ' the array is passed to CalGravity.
            Pts = New mCalc.Vec(OutPCou(v)) {}
            MaxY = OutArea(FirstKai, 1, 1) / 480.0F * Mod_mm
            MinX = OutArea(FirstKai, 0, 0) / 480.0F * Mod_mm
            For pIdx = 1 To OutPCou(v)
                PtX = OutPoint(v, 0, pIdx) / 480.0F * Mod_mm
                Pts(pIdx).X = PtX - MinX
                PtY = OutPoint(v, 1, pIdx) / 480.0F * Mod_mm
                ' Subtracting from MaxY reverses the stored Y direction, so a larger stored Y
                ' gives a smaller Pts Y.
                Pts(pIdx).Y = MaxY - PtY
            Next
            ' Length is OutPCou(v) + 1, so this test passes whenever the outline has at least one
            ' point. With no points, GX(v) and GY(v) fall back to 0, and those values later print
            ' as a centre of 0.
            If Pts.Length >= 2 Then
                Grav = Calc.CalGravity(Pts)
                GX(v) = Grav.X
                GY(v) = Grav.Y
            Else
                GX(v) = 0
                GY(v) = 0
            End If
        Next

        ' Picks the output target and the line widths. The preview uses fixed widths 1 and 2; the
        ' printer uses LWP1 and LWP2. PageNo is not advanced here, so the preview draws onto the
        ' KekkaPic element for the PageNo that is already current; GosubNewPageSub in this module
        ' loads such an element. For PKind values other than 0 and 1, Pr stays Nothing.
        If PKind = 0 Then
            Pr = New PreviewRenderer(My.Forms.frmOutput.KekkaPic(PageNo))
            ThinW = 1
            ThickW = 2
        ElseIf PKind = 1 Then
            Pr = New PrintRenderer()
            ThinW = LWP1
            ThickW = LWP2
            ' NewPage is called only for the printer; the preview draws on the control as it
            ' stands.
            Pr.NewPage()
        End If
        ' Forty-five rows share a 14400-unit band, so RowH = CInt(14400 / 45) = 320. Every row in
        ' both tables is placed at 989 + Row * RowH, so row 1 starts at 1309 and row 10 at 4189.
        RowCnt = 45
        RowH = CInt(14400 / RowCnt)

        With Pr
            ' Top and Left are set only for the preview, matching the 120 offsets GosubNewPageSub
            ' uses; the printer renderer does not get them.
            If PKind = 0 Then
                .Top = 120
                .Left = 120
            End If
            .FontBold = False
            .FontSize = 10.5
            .FontName = ""
            .FontItalic = True
            .SetFont()
            ' Page header: version and page number start at x=684, and the current time is
            ' right-aligned to 10764, the same layout GosubNewPageSub draws. 684 and 10764 (684 +
            ' 10080) are also the left and right edges of both tables.
            .CurrentX = 684
            .CurrentY = 600
            Pr.Print("≸≕≔∀∃∅∇∞≠≑≗∋∋∕∝∞≩∥∳" & My.Application.Info.Version.Major & "¸" & My.Application.Info.Version.Minor & "¸" & My.Application.Info.Version.Revision & "" & PP)
            s = CStr(Now)
            .CurrentX = 10764 - .TextWidth(s)
            .CurrentY = 600
            Pr.Print(s)
            .CurrentX = 684
            ' Heading font for the first table. As everywhere in this module, SetFont is called
            ' after each group of font property changes and before any text is printed with them.
            .CurrentY = 989
            .FontSize = 12
            .FontName = "∘∅" & ChrW(&HDD17) & "묶먤"
            .FontItalic = False
            .FontBold = True
            .SetFont()
            If Htairyoku = 1 Then
                Pr.Print("")
            Else
                Pr.Print("")
            End If
            ' Row starts at 1 and is handed to Hanreisub together with RowH. The grey header band
            ' below is then drawn at whatever Row holds after that call.
            Row = 1
            Hanreisub(Pr, Row, RowH)
            .DrawWidth = ThickW
            .DrawStyle = 0
            ' Header band: a solid light grey (&HE0E0E0) rectangle one row high across the full
            ' 10080 width. Fill is then reset to transparent white, so the next rectangle draws
            ' only an outline.
            .FillColor = 14737632
            .FillStyle = GDIConst.FillStyleType.vbFSSolid
            Pr.Rectangle2(684, 989 + Row * RowH, 10080, RowH, Dummy)
            .FillColor = 16777215
            .FillStyle = GDIConst.FillStyleType.vbFSTransparent
            ' Outline of the whole first table: one header row plus one row per Kai, hence
            ' (FloorCount - FirstKai) + 2 rows. With FirstKai = 1 and FloorCount = 3, that is 4
            ' rows, or 1280 units tall.
            Pr.Rectangle2(684, 989 + Row * RowH, 10080, ((FloorCount - FirstKai) + 2) * RowH, 0, Dummy)
            Row2 = Row + 1
            ' For the Htairyoku = 1 layout, the thick rules sit at the fixed rows 9 and 10 instead
            ' of being derived from Row. They line up with the rectangles above only when Row is 9
            ' at this point. The two vertical thick rules are shortened by LWOfst.
            If Htairyoku = 1 Then
                Pr.Line2(684, 989 + 10 * RowH, 10065, 0, 0)
                Pr.Line2(2304, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH - LWOfst, 0)
                Pr.Line2(9864, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH - LWOfst, 0)
            Else
                ' For any other Htairyoku, the thick rules follow Row and Row2 = Row + 1. One runs
                ' under the header row, and one runs vertically at x=1044 after the first column.
                Pr.Line2(684, 989 + Row2 * RowH, 10065, 0, 0)
                Pr.Line2(1044, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH - LWOfst, 0)
            End If
            .DrawWidth = ThinW
            .DrawStyle = 0
            ' Draws one thin rule under each data row except the last, whose bottom is the
            ' outline. With three Kai values this draws two rules, at Row2 + 1 and Row2 + 2.
            ' DoEvents lets the window keep processing messages during the loop.
            For Cnt = 1 To FloorCount - FirstKai
                Application.DoEvents()
                Pr.Line2(684, 989 + (Row2 + Cnt) * RowH, 10080, 0, 0)
            Next
            ' Thin column rules for each layout. Their x positions are the boundaries that the
            ' header and data text below are centred or aligned against.
            If Htairyoku = 1 Then
                Pr.Line2(3024, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(3384, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(4104, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(4464, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(5184, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(5544, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(6264, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(6624, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(7344, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(7704, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(8424, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(8784, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(9504, 989 + 9 * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
            Else
                ' Column rules for layouts other than Htairyoku = 1. Narrow 360-unit columns
                ' alternate with wider 720- or 540-unit columns, e.g. 1764 to 2124, then 2124 to
                ' 2844.
                Pr.Line2(1764, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(2124, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(2844, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(3204, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(3924, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(4284, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(4824, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(5184, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(5724, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(6084, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(6624, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(6984, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(7524, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(7884, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(8424, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(8784, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(9324, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
                Pr.Line2(9684, 989 + Row * RowH, 0, ((FloorCount - FirstKai) + 2) * RowH, 0)
            End If
            ' Row now points one row past the header. The text loops print at Row - 1, so this
            ' heading loop writes into the grey band. Each Kai iteration writes into the next data
            ' row after its own increment. The +55 moves the text slightly below the row's top
            ' edge.
            Row = Row + 1
            ' Column headings. Cnt runs over 18 column slots, but only some slots print; the rest
            ' fall through the Select without output. Centred headings use CurrentX = centre -
            ' TextWidth / 2. In the Htairyoku = 1 layout, the centres 2664, 3744, 4824 and so on
            ' are midpoints between rules, e.g. (2304 + 3024) / 2 = 2664.
            For Cnt = 1 To 18
                Application.DoEvents()
                .CurrentY = 989 + (Row - 1) * RowH + 55
                Select Case Cnt
                    Case 1
                        If Htairyoku = 1 Then .CurrentX = 1404 Else .CurrentX = 792
                        Pr.Print("㖭")
                    Case 2
                        s = "凕"
                        ' Worked example of the centring: text measuring 400 units starts at 2664
                        ' - 200 = 2464 and ends at 2864, centred between the rules at 2304 and
                        ' 3024.
                        If Htairyoku = 1 Then .CurrentX = CInt(2664 - .TextWidth(s) / 2) Else .CurrentX = CInt(1404 - .TextWidth(s) / 2)
                        Pr.Print(s)
                    Case 3
                        s = "鲪揥"
                        If Htairyoku = 1 Then .CurrentX = CInt(3744 - .TextWidth(s) / 2) Else .CurrentX = CInt(2484 - .TextWidth(s) / 2)
                        Pr.Print(s)
                    Case 4
                        s = "䷾늣"
                        If Htairyoku = 1 Then .CurrentX = CInt(4824 - .TextWidth(s) / 2) Else .CurrentX = CInt(3564 - .TextWidth(s) / 2)
                        Pr.Print(s)
                    Case 5
                        ' Slots 5 and 6 carry headings only when Htairyoku is exactly 2. For
                        ' Htairyoku 1, and for any other value, nothing prints here, matching data
                        ' slots 8 and 9, which are also filled only for 2.
                        If Htairyoku = 2 Then
                            s = "돬돕뎮"
                            .CurrentX = CInt(4572 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        End If
                    Case 6
                        If Htairyoku = 2 Then
                            s = "膤膝臥"
                            .CurrentX = CInt(5472 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        End If
                    Case 10
                        s = "糰"
                        If Htairyoku = 1 Then .CurrentX = CInt(5904 - .TextWidth(s) / 2) Else .CurrentX = CInt(6372 - .TextWidth(s) / 2)
                        Pr.Print(s)
                    Case 12
                        s = ChrW(&HF2C1)
                        If Htairyoku = 1 Then .CurrentX = CInt(6984 - .TextWidth(s) / 2) Else .CurrentX = CInt(7272 - .TextWidth(s) / 2)
                        Pr.Print(s)
                    Case 14
                        s = "͚"
                        If Htairyoku = 1 Then .CurrentX = CInt(8064 - .TextWidth(s) / 2) Else .CurrentX = CInt(8172 - .TextWidth(s) / 2)
                        Pr.Print(s)
                    Case 16
                        s = "㶠"
                        If Htairyoku = 1 Then .CurrentX = CInt(9144 - .TextWidth(s) / 2) Else .CurrentX = CInt(9072 - .TextWidth(s) / 2)
                        Pr.Print(s)
                    Case 18
                        s = "겜叜"
                        If Htairyoku = 1 Then .CurrentX = CInt(10314 - .TextWidth(s) / 2) Else .CurrentX = CInt(10260 - .TextWidth(s) / 2)
                        Pr.Print(s)
                End Select
            Next

            ' Data rows run from the highest Kai down to FirstKai, so the first data row is
            ' FloorCount. Fb is reset to 1 for every Kai, so one Kai's Fb never carries into the
            ' next; Fa is always assigned afresh inside slot 8 before it is used.
            For Kai = FloorCount To FirstKai Step -1
                Application.DoEvents()
                Fb = 1
                Row = Row + 1
                ' Uses the same 18 slots as the headings, and their order matters. Slot 8 computes
                ' Qr(0, Kai, 0) and leaves Fb set for slot 9. Slot 18 prints Qr(0, Kai, 0) after
                ' slot 8 has updated it for this Kai.
                For Clm = 1 To 18
                    Application.DoEvents()
                    .CurrentY = 989 + (Row - 1) * RowH + 55
                    Select Case Clm
                        Case 1
                            If Htairyoku = 1 Then .CurrentX = 1404 Else .CurrentX = 810
                            ' The Kai number is printed as text at a fixed x and is not centred.
                            Pr.Print(CStr(Kai))
                        Case 2
                            ' Area column, right-aligned against x=1692 or x=2934 depending on
                            ' layout. It uses the four-character format string shared by every
                            ' numeric column in this routine. On the printer the value is moved
                            ' 100 units further right; the preview keeps exact alignment.
                            s = Format(AreaA(0, Kai, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            If PKind = 1 Then
                                If Htairyoku = 1 Then .CurrentX = 2934 - .TextWidth(s) + 100 Else .CurrentX = 1692 - .TextWidth(s) + 100
                            Else
                                If Htairyoku = 1 Then .CurrentX = 2934 - .TextWidth(s) Else .CurrentX = 1692 - .TextWidth(s)
                            End If
                            Pr.Print(s)
                        Case 3
                            If Htairyoku = 1 Then .CurrentX = 3024 Else .CurrentX = 1764
                            Pr.Print("튥" & ChrW(&H2D7B))
                        Case 4
                            If Htairyoku = 1 Then .CurrentX = 3564 Else .CurrentX = 2304
                            ' Prints Qy for this Kai, using FloorCount and Omosa as the other two
                            ' indices. Slot 8 adds the same value to Qs to form UnitQ.
                            Pr.Print(Format(Qy(FloorCount, Kai, Omosa), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8)))
                        Case 5
                            If Htairyoku = 1 Then .CurrentX = 4194 Else .CurrentX = 2952
                            Pr.Print("ዉ")
                        Case 6
                            If Htairyoku = 1 Then .CurrentX = 4644 Else .CurrentX = 3384
                            ' Qs is a single value, so this column shows the same number on every
                            ' row.
                            s = Format(Qs, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            Pr.Print(s)
                        Case 7
                            If Htairyoku = 1 Then .CurrentX = 5238 Else .CurrentX = 3960
                            Pr.Print("区곣")
                        Case 8
                            ' This slot does work only for Htairyoku = 2: it chooses Fa and Fb,
                            ' computes and stores Qr(0, Kai, 0), and prints Fa. Under any other
                            ' Htairyoku, Qr(0, Kai, 0) is not written here, so slot 18 prints
                            ' whatever Qr already holds.
                            If Htairyoku = 2 Then
                                If PKind = 1 Then .CurrentX = 4306 Else .CurrentX = 4356
                                ' BaseArea is AreaA(0, 1, 0), unless Area1 is positive, in which
                                ' case Area1 replaces it. Fa is first seeded with the formula used
                                ' for the upper Kai of the two-level case. That seed stays the
                                ' result whenever no nKai, y_shiyou and Kai combination below
                                ' matches, e.g. nKai above 3 or y_shiyou outside 1 to 3.
                                BaseArea = AreaA(0, 1, 0)
                                If Area1 > 0 Then BaseArea = Area1
                                Fa = CSng(1.3 + 0.07 / (AreaA(0, 2, 0) / BaseArea))
                                ' When FloorCount is 1, no ratios are formed. Fa prints as blank,
                                ' and Qr(0, Kai, 0) is left as it was.
                                If FloorCount <> 1 Then
                                    ' Ratio1 compares the second area with BaseArea, and Ratio2
                                    ' compares the third area with the second. Each ratio is
                                    ' raised to at least 0.1 and rounded to 4 decimals by Round4.
                                    ' Example: areas 100, 80 and 60 give Ratio1 = 0.8 and Ratio2 =
                                    ' 0.75. Ratio2 is formed even when nKai is 2; a zero third
                                    ' area then gives 0, which the floor raises to 0.1.
                                    Ratio1 = AreaA(0, 2, 0) / BaseArea
                                    Ratio2 = AreaA(0, 3, 0) / AreaA(0, 2, 0)
                                    If Ratio1 < 0.1 Then Ratio1 = 0.1
                                    If Ratio2 < 0.1 Then Ratio2 = 0.1
                                    Ratio1 = Round4(Ratio1, 4)
                                    Ratio2 = Round4(Ratio2, 4)
                                    ' Formula table keyed by nKai, then y_shiyou, then Kai. For
                                    ' nKai = 2, y_shiyou 1 and 2 share the same formulas, 3 has
                                    ' its own, and Fb stays 1. With Ratio1 = 0.8 and y_shiyou = 1:
                                    ' Kai 1 gives Fa = 0.4 + 0.6 * 0.8 = 0.88, and Kai 2 gives Fa
                                    ' = 1.3 + 0.07 / 0.8 = 1.3875.
                                    Select Case nKai
                                        Case 1
                                            Fa = 1
                                            Fb = 1
                                        Case 2
                                            Select Case y_shiyou
                                                Case 1
                                                    Select Case Kai
                                                        Case 1
                                                            Fa = CSng(0.4 + 0.6 * Ratio1)
                                                            Fb = 1
                                                        Case 2
                                                            Fa = CSng(1.3 + 0.07 / Ratio1)
                                                            Fb = 1
                                                    End Select
                                                Case 2
                                                    Select Case Kai
                                                        Case 1
                                                            Fa = CSng(0.4 + 0.6 * Ratio1)
                                                            Fb = 1
                                                        Case 2
                                                            Fa = CSng(1.3 + 0.07 / Ratio1)
                                                            Fb = 1
                                                    End Select
                                                Case 3
                                                    Select Case Kai
                                                        Case 1
                                                            Fa = CSng(0.53 + 0.47 * Ratio1)
                                                            Fb = 1
                                                        Case 2
                                                            Fa = CSng(1.06 + 0.15 / Ratio1)
                                                            Fb = 1
                                                    End Select
                                            End Select
                                        ' For nKai = 3, only Kai 2 gets an Fb other than 1. With
                                        ' Ratio1 = 0.8, Ratio2 = 0.75 and y_shiyou = 1: Kai 1
                                        ' gives Fa = (0.25 + 0.6) * (0.65 + 0.2625) ≈ 0.776. Kai 2
                                        ' gives Fa = 0.85 and Fb = 1.03 + 0.125 + 0.107 ≈ 1.262.
                                        ' Kai 3 gives Fa = 1.23 + 0.125 + 0.307 ≈ 1.662.
                                        Case 3
                                            Select Case y_shiyou
                                                Case 1
                                                    Select Case Kai
                                                        Case 1
                                                            Fa = CSng((0.25 + 0.75 * Ratio1) * (0.65 + 0.35 * Ratio2))
                                                            Fb = 1
                                                        Case 2
                                                            Fa = CSng(0.4 + 0.6 * Ratio2)
                                                            Fb = CSng(1.03 + 0.1 / Ratio1 + 0.08 / Ratio2)
                                                        Case 3
                                                            Fa = CSng(1.23 + 0.1 / Ratio1 + 0.23 / Ratio2)
                                                            Fb = 1
                                                    End Select
                                                Case 2
                                                    Select Case Kai
                                                        Case 1
                                                            Fa = CSng((0.25 + 0.75 * Ratio1) * (0.65 + 0.35 * Ratio2))
                                                            Fb = 1
                                                        Case 2
                                                            Fa = CSng(0.4 + 0.6 * Ratio2)
                                                            Fb = CSng(1.03 + 0.1 / Ratio1 + 0.08 / Ratio2)
                                                        Case 3
                                                            Fa = CSng(1.23 + 0.1 / Ratio1 + 0.23 / Ratio2)
                                                            Fb = 1
                                                    End Select
                                                ' y_shiyou = 3 keeps the same three shapes of
                                                ' formula with its own coefficients; y_shiyou 1 and
                                                ' 2 above are identical.
                                                Case 3
                                                    Select Case Kai
                                                        Case 1
                                                            Fa = CSng((0.36 + 0.64 * Ratio1) * (0.68 + 0.32 * Ratio2))
                                                            Fb = 1
                                                        Case 2
                                                            Fa = CSng(0.53 + 0.47 * Ratio2)
                                                            Fb = CSng(0.98 + 0.1 / Ratio1 + 0.05 / Ratio2)
                                                        Case 3
                                                            Fa = CSng(1.04 + 0.13 / Ratio1 + 0.24 / Ratio2)
                                                            Fb = 1
                                                    End Select
                                            End Select
                                    End Select
                                    ' ShapeCoef is chosen from Keijo(Kai). A value of 3 gives 1.3
                                    ' only below the top Kai (Kai < FloorCount). A value of 2
                                    ' gives 1.15. Anything else, including 3 on the top Kai, gives
                                    ' 1.0. Slot 14 picks its label with the same tests, so both
                                    ' places must change together.
                                    FloorArea = AreaA(0, Kai, 0)
                                    If Kai < FloorCount And Keijo(Kai) = 3 Then
                                        ShapeCoef = 1.3F
                                    ElseIf Keijo(Kai) = 2 Then
                                        ShapeCoef = 1.15F
                                    ElseIf Keijo(Kai) = 1 Then
                                        ShapeCoef = 1.0F
                                    Else
                                        ShapeCoef = 1.0F
                                    End If
                                    ' Qr(0, Kai, 0) is the product of this row's values. Example:
                                    ' FloorArea 80, UnitQ 0.6, Fa 0.88, and Fb, Z, Jiban,
                                    ' ShapeCoef and SRC all 1, give 80 * 0.6 * 0.88 = 42.24. Slot
                                    ' 18 prints this stored value for the row.
                                    UnitQ = Qy(FloorCount, Kai, Omosa) + Qs
                                    Qr(0, Kai, 0) = FloorArea * UnitQ * Fa * Fb * Z * Jiban * ShapeCoef * SRC
                                    ' Fa is printed with a plain format. The cursor is then put
                                    ' back on the row before the separator at x=4932. Every slot
                                    ' here sets CurrentY before it prints rather than relying on
                                    ' where the previous Print left the cursor.
                                    s = Format(Fa, "")
                                Else
                                    s = ""
                                End If
                                Pr.Print(s)
                                .CurrentY = 989 + (Row - 1) * RowH + 55
                                .CurrentX = 4932
                                Pr.Print("⽲")
                            End If
                        Case 9
                            If Htairyoku = 2 Then
                                .CurrentX = 5256
                                ' Fb is the value set by this Kai's formula in slot 8, or 1 from
                                ' the reset at the top of the Kai loop.
                                s = Format(Fb, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                Pr.Print(s)
                                .CurrentY = 989 + (Row - 1) * RowH + 55
                                .CurrentX = 5832
                                Pr.Print("⽲")
                            End If
                        Case 10
                            If Htairyoku = 1 Then .CurrentX = 5814 Else .CurrentX = 6192
                            ' Z is printed with the plain format when rounding to one and to two
                            ' places gives the same result. Z = 1.0 rounds to 1.0 both ways and
                            ' takes the plain format. Z = 0.75 rounds to 0.8 and 0.75, so it takes
                            ' the shared format.
                            If Math.Round(Z, 1) = Math.Round(Z, 2) Then
                                Pr.Print(Format(Z, ""))
                            Else
                                Pr.Print(Format(Z, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8)))
                            End If
                        Case 11
                            If Htairyoku = 1 Then .CurrentX = 6354 Else .CurrentX = 6732
                            Pr.Print("⽲")
                        Case 12
                            If Htairyoku = 1 Then .CurrentX = 6894 Else .CurrentX = 7092
                            Pr.Print(Format(Jiban, ""))
                        Case 13
                            If Htairyoku = 1 Then .CurrentX = 7434 Else .CurrentX = 7632
                            Pr.Print("⽲")
                        Case 14
                            ' Label for the ShapeCoef column. In the second layout the tests match
                            ' the ShapeCoef choice in slot 8. In the Htairyoku = 1 layout, only
                            ' Keijo(Kai) = 2 below the top Kai gets the alternative label. Both
                            ' conditions use And, so Keijo(Kai) is evaluated even on the top row.
                            If Htairyoku = 1 Then
                                If Kai < FloorCount And Keijo(Kai) = 2 Then s = "觐觌角觗" Else s = ChrW(&H5EE) & ChrW(&H5CE) & "בג"
                            Else
                                If Kai < FloorCount And Keijo(Kai) = 3 Then
                                    s = "皜皀皜"
                                ElseIf Keijo(Kai) = 2 Then
                                    s = "췸췤췺췹"
                                Else
                                    s = "᭔ᭈ᭗"
                                End If
                            End If
                            If Htairyoku = 1 Then .CurrentX = 7884 Else .CurrentX = 7992
                            Pr.Print(s)
                        Case 15
                            If Htairyoku = 1 Then .CurrentX = 8514 Else .CurrentX = 8532
                            Pr.Print("⽲")
                        Case 16
                            If Htairyoku = 1 Then .CurrentX = 9054 Else .CurrentX = 8892
                            ' SRC is printed plainly; slot 8 multiplies the same value into Qr.
                            Pr.Print(Format(SRC, ""))
                        Case 17
                            If Htairyoku = 1 Then .CurrentX = 9594 Else .CurrentX = 9432
                            Pr.Print("㌙")
                        Case 18
                            ' Qr is right-aligned so that it ends at x=10674, 90 units inside the
                            ' table's right edge at 10764.
                            s = Format(Qr(0, Kai, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentX = 10674 - .TextWidth(s)
                            Pr.Print(s)
                    End Select
                Next
            Next

            ' Moves down past the last data row to place the second table's heading, which uses
            ' the same font settings as the first.
            Row = Row + 2
            .CurrentX = 684
            .CurrentY = 989 + Row * RowH
            .FontSize = 12
            .FontName = "∘∅" & ChrW(&HDD17) & "묶먤"
            .FontItalic = False
            .FontBold = True
            .SetFont()
            If Htairyoku = 1 Then
                Pr.Print("")
            Else
                Pr.Print("")
            End If
            ' The second table's legend comes from Hanreisub when Htairyoku is 1 and from
            ' Hanreisub2 otherwise. As for the first table, its grey header band is then drawn at
            ' Row.
            Row = Row + 1
            If Htairyoku = 1 Then
                Hanreisub(Pr, Row, RowH)
            Else
                Hanreisub2(Pr, Row, RowH)
            End If
            .DrawWidth = ThickW
            .DrawStyle = 0
            .FillColor = 14737632
            .FillStyle = GDIConst.FillStyleType.vbFSSolid
            ' Grey header band of the second table. Fill then returns to transparent white, so the
            ' body outline drawn next is not filled.
            Pr.Rectangle2(684, 989 + Row * RowH, 10080, RowH, Dummy)
            .FillColor = 16777215
            .FillStyle = GDIConst.FillStyleType.vbFSTransparent
            ' Y1 is the bottom of the grey header, which is the top of the body. Y2 and Y3 are set
            ' only in the branch for Htairyoku other than 1, where they centre its side labels.
            Y1 = 989 + Row * RowH + RowH
            Y2 = 0
            Y3 = 0
            FloorN = 1
            ' Body height in rows. For Htairyoku = 1, each Kai takes 4 rows, plus one header row:
            ' two Kai values give 2 * 4 + 1 = 9. Otherwise FloorN, the count of Kai values, maps
            ' to 2, 5 or 9 (9 also above 3), doubled to 4, 10 or 18. That covers a block using GX,
            ' a grey sub-header, and a block using GY.
            If Htairyoku = 1 Then
                RowsCnt = ((FloorCount - FirstKai) + 1) * 4 + 1
            Else
                FloorN = (FloorCount - FirstKai) + 1
                Select Case FloorN
                    Case 1
                        RowsCnt = 2
                    Case 2
                        RowsCnt = 5
                    Case 3
                        RowsCnt = 9
                    Case Else
                        RowsCnt = 9
                End Select
                RowsCnt = RowsCnt * 2
            End If

            ' Htairyoku = 1: the body is split into 4-row groups, one per Kai. Each group opens
            ' with a thick full-width rule. Thin rules divide it into four rows; the middle rule
            ' starts further left, at 1224, so each pair of rows shares the label printed at
            ' x=1440.
            If Htairyoku = 1 Then
                Pr.Rectangle2(684, 989 + Row * RowH, 10080, RowsCnt * RowH, 0, Dummy)
                Pr.Line2(2304, 989 + Row * RowH, 0, RowsCnt * RowH - LWOfst, 0)
                Pr.Line2(9864, 989 + Row * RowH, 0, RowsCnt * RowH - LWOfst, 0)
                For Cnt = 0 To FloorCount - FirstKai
                    Application.DoEvents()
                    .DrawWidth = ThickW
                    .DrawStyle = 0
                    ' Thick rule at the top of each group, at Row + 1 + Cnt * 4. For Row = 20, the
                    ' groups open at rows 21, 25, 29 and so on.
                    Pr.Line2(684, 989 + (Row + 1 + Cnt * 4) * RowH, 10065, 0, 0)
                    .DrawWidth = ThinW
                    .DrawStyle = 0
                    Pr.Line2(1764, 989 + (Row + 2 + Cnt * 4) * RowH, 9000, 0, 0)
                    Pr.Line2(1224, 989 + (Row + 3 + Cnt * 4) * RowH, 9540, 0, 0)
                    Pr.Line2(1764, 989 + (Row + 4 + Cnt * 4) * RowH, 9000, 0, 0)
                Next
                ' The vertical rules span the full body height RowsCnt * RowH. The one at 1224
                ' separates the Kai number (x=864) from the paired labels (x=1440).
                Pr.Line2(1224, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(1764, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(3024, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(3384, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(4104, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(4464, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(5184, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(5544, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(6264, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(6624, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(7344, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(7704, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(8424, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(8784, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(9504, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                ' Header row for this layout, using the same slot scheme as the first table.
                ' Headings are centred on the midpoints between the rules.
                Row = Row + 1
                For Cnt = 1 To 18
                    Application.DoEvents()
                    .CurrentY = 989 + (Row - 1) * RowH + 55
                    Select Case Cnt
                        Case 1
                            .CurrentX = 864
                            Pr.Print("㖭")
                        Case 2
                            .CurrentX = 1314
                            Pr.Print("㊷̞")
                        Case 3
                            .CurrentX = 1854
                            Pr.Print("䬧蒟")
                        Case 4
                            s = "凕"
                            .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 6
                            s = "鲪揥"
                            .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 8
                            s = "䷾늣"
                            .CurrentX = CInt(4824 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 10
                            s = "糰"
                            .CurrentX = CInt(5904 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 12
                            s = ChrW(&HF2C1)
                            .CurrentX = CInt(6984 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 14
                            s = "͚"
                            .CurrentX = CInt(8064 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 16
                            s = "㶠"
                            .CurrentX = CInt(9144 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 18
                            s = "겜叜"
                            .CurrentX = CInt(10314 - .TextWidth(s) / 2)
                            Pr.Print(s)
                    End Select
                Next
                ' Each Kai, from the top down, fills four rows. Its number is printed once, near
                ' the vertical middle of its group. The inner loop advances Row by one per
                ' sub-row, so the next Kai starts directly below.
                For Kai = FloorCount To FirstKai Step -1
                    Application.DoEvents()
                    .CurrentY = CInt(989 + (Row + 1.5) * RowH + 55)
                    .CurrentX = 864
                    Pr.Print(CStr(Kai))
                    ' Labels at x=1440 are printed only for sub-rows 1 and 3. Placed at Row + 0.5
                    ' plus 110, each sits near the boundary between its sub-row and the next,
                    ' covering the pair.
                    For Cnt = 1 To 4
                        .CurrentY = CInt(989 + (Row + 0.5) * RowH + 110)
                        .CurrentX = 1440
                        Select Case Cnt
                            Case 1
                                Pr.Print("톿")
                            Case 3
                                Pr.Print("ᠢ")
                        End Select
                        Row = Row + 1
                        For Clm = 3 To 18
                            .CurrentY = 989 + (Row - 1) * RowH + 55
                            Select Case Clm
                                ' Slot 3 sets Side and DirIdx before slots 4, 6 and 18 read them.
                                ' Sub-rows 1 to 4 map to (Side, DirIdx) = (0, 1), (0, 3), (1, 1)
                                ' and (1, 3). If this slot came after those, they would use the
                                ' previous sub-row's indices.
                                Case 3
                                    .CurrentX = 2034
                                    Select Case Cnt
                                        Case 1
                                            Pr.Print("죋")
                                            Side = 0
                                            DirIdx = 1
                                        Case 2
                                            Pr.Print("鳧")
                                            Side = 0
                                            DirIdx = 3
                                        Case 3
                                            Pr.Print("桧")
                                            Side = 1
                                            DirIdx = 1
                                        Case 4
                                            Pr.Print("Ꚏ")
                                            Side = 1
                                            DirIdx = 3
                                    End Select
                                Case 4
                                    ' AreaA, Qyab and Qr are looked up with (DirIdx, Kai, Side)
                                    ' for this sub-row. On the printer the value is again moved
                                    ' 100 units right.
                                    s = Format(AreaA(DirIdx, Kai, Side), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    If PKind = 1 Then .CurrentX = 2934 - .TextWidth(s) + 100 Else .CurrentX = 2934 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 5
                                    .CurrentX = 3024
                                    Pr.Print("튥" & ChrW(&H2D7B))
                                Case 6
                                    .CurrentX = 3564
                                    s = Format(Qyab(DirIdx, Kai, Side), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    Pr.Print(s)
                                Case 7
                                    .CurrentX = 4194
                                    Pr.Print("ዉ")
                                Case 8
                                    .CurrentX = 4644
                                    s = Format(Qs, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    Pr.Print(s)
                                Case 9
                                    .CurrentX = 5238
                                    Pr.Print("区곣")
                                Case 10
                                    .CurrentX = 5814
                                    If Math.Round(Z, 1) = Math.Round(Z, 2) Then
                                        Pr.Print(Format(Z, ""))
                                    Else
                                        Pr.Print(Format(Z, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8)))
                                    End If
                                Case 11
                                    .CurrentX = 6354
                                    Pr.Print("⽲")
                                Case 12
                                    .CurrentX = 6894
                                    Pr.Print(Format(Jiban, ""))
                                Case 13
                                    .CurrentX = 7434
                                    Pr.Print("⽲")
                                Case 14
                                    ' Uses only the Keijo(Kai) = 2 test, as in the Htairyoku = 1
                                    ' layout of the first table.
                                    If Kai < FloorCount And Keijo(Kai) = 2 Then s = "觐觌角觗" Else s = ChrW(&H5EE) & ChrW(&H5CE) & "בג"
                                    .CurrentX = 7884
                                    Pr.Print(s)
                                Case 15
                                    .CurrentX = 8514
                                    Pr.Print("⽲")
                                Case 16
                                    .CurrentX = 9054
                                    Pr.Print(Format(SRC, ""))
                                Case 17
                                    .CurrentX = 9594
                                    Pr.Print("㌙")
                                Case 18
                                    ' This routine writes only Qr(0, Kai, 0); the values printed
                                    ' here with other indices are read as they stand.
                                    s = Format(Qr(DirIdx, Kai, Side), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 10674 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                    Next
                Next
            Else
                ' For Htairyoku other than 1, one outline surrounds the whole body, and Y3 is its
                ' bottom edge. HdrOfs is the row offset, from the top of the body, of the grey
                ' sub-header between the GX block and the GY block. It is 1, 4 or 8 for FloorN 1,
                ' 2 or 3, equal to the size of the GX block.
                Pr.Rectangle2(684, 989 + Row * RowH, 10080, RowsCnt * RowH, 0, Dummy)
                Y3 = 989 + Row * RowH + RowsCnt * RowH
                HdrOfs = 1
                ' For FloorN above 3, HdrOfs stays 1 and no sub-header band is drawn, while
                ' RowsCnt is 18.
                Select Case FloorN
                    Case 1
                        HdrOfs = 1
                        .DrawWidth = ThickW
                        .DrawStyle = 0
                        .FillColor = 14737632
                        .FillStyle = GDIConst.FillStyleType.vbFSSolid
                        Pr.Rectangle2(684, 989 + (Row + HdrOfs + 1) * RowH, 10080, RowH, Dummy)
                        .FillColor = 16777215
                        .FillStyle = GDIConst.FillStyleType.vbFSTransparent
                    Case 2
                        HdrOfs = 4
                        .DrawWidth = ThickW
                        .DrawStyle = 0
                        .FillColor = 14737632
                        .FillStyle = GDIConst.FillStyleType.vbFSSolid
                        Pr.Rectangle2(684, 989 + (Row + HdrOfs + 1) * RowH, 10080, RowH, Dummy)
                        .FillColor = 16777215
                        .FillStyle = GDIConst.FillStyleType.vbFSTransparent
                    Case 3
                        HdrOfs = 8
                        .DrawWidth = ThickW
                        .DrawStyle = 0
                        .FillColor = 14737632
                        .FillStyle = GDIConst.FillStyleType.vbFSSolid
                        Pr.Rectangle2(684, 989 + (Row + HdrOfs + 1) * RowH, 10080, RowH, Dummy)
                        .FillColor = 16777215
                        .FillStyle = GDIConst.FillStyleType.vbFSTransparent
                End Select
                ' Y2 is the bottom of the sub-header band. The two side labels are centred on the
                ' spans Y1 to Y2 and Y2 to Y3.
                Y2 = 989 + (Row + HdrOfs) * RowH + RowH
                Pr.Line2(1224, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                .DrawWidth = ThinW
                .DrawStyle = 0
                Pr.Line2(1764, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(2304, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(3024, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(3384, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(4104, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(4464, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(5184, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(5544, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(6624, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(6984, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(7704, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(8064, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                Pr.Line2(10044, 989 + Row * RowH, 0, RowsCnt * RowH, 0)
                ' After this increment, the first heading loop prints at Row - 1, the main header
                ' band. The second prints at Row + HdrOfs, the sub-header band. Example: with the
                ' header at row 12 and HdrOfs = 4, the band is drawn at 12 + 4 + 1 = 17, and after
                ' the increment 13 + 4 also gives 17.
                Row = Row + 1
                ' Headings for the GX block. The sub-header loop below repeats them and differs
                ' only in slots 12, 14 and 16.
                For Cnt = 1 To 20
                    Application.DoEvents()
                    .CurrentY = 989 + (Row - 1) * RowH + 55
                    Select Case Cnt
                        Case 1
                            .CurrentX = 792
                            Pr.Print("㊷̞")
                        Case 2
                            .CurrentX = 1404
                            Pr.Print("㖭")
                        Case 3
                            .CurrentX = 1854
                            Pr.Print(ChrW(&HED54) & "μ")
                        Case 4
                            s = "鴤"
                            .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 6
                            s = "͚"
                            .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 8
                            s = "凕"
                            .CurrentX = CInt(4824 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 10
                            s = "翦罥簁罣翴"
                            .CurrentX = CInt(6084 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 12
                            s = "촆"
                            .CurrentX = CInt(7344 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 14
                            s = ""
                            .CurrentX = CInt(9144 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 16
                            s = "൞ൠ"
                            .CurrentX = CInt(10404 - .TextWidth(s) / 2)
                            Pr.Print(s)
                    End Select
                Next
                For Cnt = 1 To 20
                    Application.DoEvents()
                    ' Second set of headings, printed in the sub-header band at Row + HdrOfs.
                    .CurrentY = 989 + (Row + HdrOfs) * RowH + 55
                    Select Case Cnt
                        Case 1
                            .CurrentX = 792
                            Pr.Print("㊷̞")
                        Case 2
                            .CurrentX = 1404
                            Pr.Print("㖭")
                        Case 3
                            .CurrentX = 1854
                            Pr.Print(ChrW(&HED54) & "μ")
                        Case 4
                            s = "鴤"
                            .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 6
                            s = "͚"
                            .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 8
                            s = "凕"
                            .CurrentX = CInt(4824 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 10
                            s = "翦罥簁罣翴"
                            .CurrentX = CInt(6084 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 12
                            s = ChrW(&HE63C)
                            .CurrentX = CInt(7344 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 14
                            s = ""
                            .CurrentX = CInt(9054 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        Case 16
                            s = "Ꙑꙭ"
                            .CurrentX = CInt(10404 - .TextWidth(s) / 2)
                            Pr.Print(s)
                    End Select
                Next
                ' Side labels at x=900. The first is centred vertically between Y1 and Y2. The
                ' second uses the row two below Row when FloorN is 1, and otherwise the midpoint
                ' between Y2 and Y3.
                s = "촆"
                PrintY = CInt(Y1 + (Y2 - Y1) / 2 - .TextHeight(s) / 2)
                Application.DoEvents()
                .CurrentY = PrintY
                .CurrentX = 900
                Pr.Print(s)
                s = "촆"
                If FloorN = 1 Then PrintY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2) Else PrintY = CInt(Y2 + (Y3 - Y2) / 2)
                .CurrentY = PrintY
                .CurrentX = 900
                Pr.Print(ChrW(&HE63C))
                ' UnitW1 and UnitW2 depend on y_shiyou. A positive Sekisetu adds 0.0105 *
                ' (Sekisetu * 100) to UnitW1. Example: y_shiyou = 2 and Sekisetu = 1 give UnitW1 =
                ' 2 + 1.05 = 3.05 and UnitW2 = 2.6. For y_shiyou outside 1 to 3, both stay 0, so
                ' every weight below is 0 and each centre is a 0 / 0 division, which gives NaN for
                ' Double.
                Select Case y_shiyou
                    Case 3
                        If Sekisetu > 0 Then UnitW1 = CSng(3.23 + 0.0105 * (Sekisetu * 100)) Else UnitW1 = 3.23F
                        UnitW2 = 2.85F
                    Case 2
                        If Sekisetu > 0 Then UnitW1 = CSng(2 + 0.0105 * (Sekisetu * 100)) Else UnitW1 = 2.0F
                        UnitW2 = 2.6F
                    Case 1
                        If Sekisetu > 0 Then UnitW1 = CSng(1.43 + 0.0105 * (Sekisetu * 100)) Else UnitW1 = 1.43F
                        UnitW2 = 2.15F
                End Select
                ' The weight rows are laid out only for FloorCount 1, 2 or 3. For any other
                ' FloorCount, nothing is printed in the body, and G_JYUX and G_JYUY are not
                ' updated. Since FloorN = FloorCount - FirstKai + 1, the test FloorCount = FloorN
                ' in Cases 2 and 3 holds exactly when FirstKai is 1. That case adds the rows using
                ' AreaA(0, 1, 0), GX(1) and GY(1).
                Select Case FloorCount
                    Case 1
                        ' FloorCount = 1: one GX row at Row and one GY row at Row + 2, with the
                        ' sub-header between them. Both get the same side label.
                        s = "攗"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(1512 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "攗"
                        .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(1512 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        ' Slots run in order because slot 8 sets Wt, slot 12 uses it for MomX, and
                        ' slot 13 divides by it. Example: UnitW1 = 2, AreaA(0, 1, 0) = 50 and
                        ' GX(1) = 4550 give Wt = 100, GX(1) / 1000 = 4.55, MomX = 455 and CenX =
                        ' 4.55. With a single contributor, the stored centre equals GX(1) / 1000
                        ' whenever Wt is non-zero.
                        For Cnt = 1 To 14
                            .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    .CurrentX = 1836
                                    s = "栳局"
                                    Pr.Print(s)
                                Case 2
                                    s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 3
                                    s = "⽲"
                                    .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 4
                                    s = "邥"
                                    .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 5
                                    s = "⽲"
                                    .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 6
                                    s = Format(AreaA(0, 1, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 5184 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 7
                                    s = "㌙"
                                    .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 8
                                    Wt = UnitW1 * AreaA(0, 1, 0)
                                    s = Format(Wt, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 9
                                    s = "⽲"
                                    .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 10
                                    s = Format(GX(1) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 7704 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 11
                                    s = "㌙"
                                    .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 12
                                    MomX = Wt * (GX(1) / 1000)
                                    s = Format(MomX, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 13
                                    CenX = MomX / Wt
                                    G_JYUX(1) = CenX
                                    s = Format(CenX, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 10674 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' The same row for GY(1), two rows lower, storing its centre in G_JYUY(1).
                        ' Wt is recomputed in slot 8 with the same value.
                        For Cnt = 1 To 14
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    .CurrentX = 1836
                                    s = "栳局"
                                    Pr.Print(s)
                                Case 2
                                    s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 3
                                    s = "⽲"
                                    .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 4
                                    s = "邥"
                                    .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 5
                                    s = "⽲"
                                    .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 6
                                    s = Format(AreaA(0, 1, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 5184 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 7
                                    s = "㌙"
                                    .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 8
                                    Wt = UnitW1 * AreaA(0, 1, 0)
                                    s = Format(Wt, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 9
                                    s = "⽲"
                                    .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 10
                                    s = Format(GY(1) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 7704 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 11
                                    s = "㌙"
                                    .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 12
                                    MomY = Wt * (GY(1) / 1000)
                                    s = Format(MomY, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 13
                                    CenY = MomY / Wt
                                    G_JYUY(1) = CenY
                                    s = Format(CenY, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 10674 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                    ' FloorCount = 3. A full-width rule is drawn under the first row. If FirstKai
                    ' is 1, six more rules follow (LineCnt = 6), and the third starts at 1224 to
                    ' close the first group. Otherwise only two follow (LineCnt = 2). The GY
                    ' block's first rule is at Row + LineCnt + 4, one row below its first row, and
                    ' the GY block repeats the same pattern.
                    Case 3
                        LnLeft = 1224
                        LnRight = 10764
                        LnY = 989 + (Row + 1) * RowH
                        Pr.Line2(LnLeft, LnY, LnRight - LnLeft, 0, 0)
                        ' LineCnt counts the rules drawn inside the GX block and so decides where
                        ' the GY block's rules begin.
                        Dim LineCnt As Integer = 0
                        For Cnt = 1 To 6
                            If FloorCount = FloorN Then
                                If Cnt = 3 Then LnLeft = 1224 Else LnLeft = 1764
                                LnY = 989 + (Row + (1 + Cnt)) * RowH
                                Pr.Line2(LnLeft, LnY, LnRight - LnLeft, 0, 0)
                                LineCnt = LineCnt + 1
                            Else
                                If Cnt <= 2 Then
                                    LnLeft = 1764
                                    LnY = 989 + (Row + (1 + Cnt)) * RowH
                                    Pr.Line2(LnLeft, LnY, LnRight - LnLeft, 0, 0)
                                    LineCnt = LineCnt + 1
                                End If
                            End If
                        Next
                        LnLeft = 1224
                        LnY = 989 + (Row + LineCnt + 4) * RowH
                        Pr.Line2(LnLeft, LnY, LnRight - LnLeft, 0, 0)
                        For Cnt = 1 To 6
                            If FloorCount = FloorN Then
                                If Cnt = 3 Then LnLeft = 1224 Else LnLeft = 1764
                                LnY = 989 + (Row + (LineCnt + 4 + Cnt)) * RowH
                                Pr.Line2(LnLeft, LnY, LnRight - LnLeft, 0, 0)
                            Else
                                If Cnt <= 2 Then
                                    LnLeft = 1764
                                    LnY = 989 + (Row + (LineCnt + 4 + Cnt)) * RowH
                                    Pr.Line2(LnLeft, LnY, LnRight - LnLeft, 0, 0)
                                End If
                            End If
                        Next
                        ' Group labels at x=1512 for the GX block: one on the first row, one two
                        ' rows lower, and, when FirstKai is 1, a third centred on the boundary at
                        ' Row + 6. RowOfs then becomes the GY block's first row: 9 with the extra
                        ' group, otherwise 5, which is HdrOfs + 1 for the matching FloorN.
                        s = "唧"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(1512 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "硴"
                        .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(1512 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        Dim RowOfs As Integer = 5
                        If FloorCount = FloorN Then
                            s = "攗"
                            .CurrentY = CInt(989 + (Row + 6) * RowH - .TextHeight(s) / 2)
                            .CurrentX = CInt(1512 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            RowOfs = 9
                        End If
                        s = "唧"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(1512 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "硴"
                        .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(1512 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        If FloorCount = FloorN Then
                            s = "攗"
                            .CurrentY = CInt(989 + (Row + RowOfs + 6) * RowH - .TextHeight(s) / 2)
                            .CurrentX = CInt(1512 - .TextWidth(s) / 2)
                            Pr.Print(s)
                        End If
                        Dim CoefStr As String
                        ' First GX row: weight and moment of the third area at GX(3). WtD is set
                        ' in slot 8 before slots 12 and 13 use it. The centre MomD / WtD, equal to
                        ' GX(3) / 1000 when WtD is non-zero, goes to G_JYUX(3).
                        For Cnt = 1 To 14
                            .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    .CurrentX = 1836
                                    s = "栳局"
                                    Pr.Print(s)
                                Case 2
                                    s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 3
                                    s = "⽲"
                                    .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 4
                                    s = "邥"
                                    .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 5
                                    s = "⽲"
                                    .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 6
                                    s = Format(AreaA(0, 3, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 5184 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 7
                                    s = "㌙"
                                    .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 8
                                    WtD = UnitW1 * AreaA(0, 3, 0)
                                    s = Format(WtD, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 9
                                    s = "⽲"
                                    .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 10
                                    s = Format(GX(3) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 7704 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 11
                                    s = "㌙"
                                    .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 12
                                    MomD = WtD * (GX(3) / 1000)
                                    s = Format(MomD, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 13
                                    ' Cen is declared inside this Case; later Cases declare their
                                    ' own Cen, each scoped to its own branch.
                                    Dim Cen As Double = MomD / WtD
                                    G_JYUX(3) = Cen
                                    s = Format(Cen, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 10674 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' Second GX row: UnitW1 times the second area at GX(2), giving WtA and
                        ' MomA. No centre is printed on this row; WtA and MomA feed the sum row
                        ' two rows down.
                        For Cnt = 1 To 14
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    s = "栳局"
                                    .CurrentX = 1836
                                    Pr.Print(s)
                                Case 2
                                    s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 3
                                    s = "⽲"
                                    .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 4
                                    s = "邥"
                                    .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 5
                                    s = "⽲"
                                    .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 6
                                    s = Format(AreaA(0, 2, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 5184 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 7
                                    s = "㌙"
                                    .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 8
                                    WtA = UnitW1 * AreaA(0, 2, 0)
                                    s = Format(WtA, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 9
                                    s = "⽲"
                                    .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 10
                                    s = Format(GX(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 7704 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 11
                                    s = "㌙"
                                    .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 12
                                    MomA = WtA * (GX(2) / 1000)
                                    s = Format(MomA, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' The third GX row uses UnitW2 times a multiplier taken from the text in
                        ' CoefStr. CoefStr starts as a default label and is replaced according to
                        ' Keijo(2). The chosen text is printed in slot 4 and converted with Val in
                        ' slot 8, so label and weight always agree. Val reads only a leading
                        ' number, so a label without one gives 0.
                        CoefStr = "᭔ᭈ᭗"
                        For Cnt = 1 To 14
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    s = "펫"
                                    .CurrentX = 1944
                                    Pr.Print(s)
                                Case 2
                                    s = Format(UnitW2, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 3
                                    s = "⽲"
                                    .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 4
                                    ' Kai is not assigned in this part of the routine. After the
                                    ' first table's For loop runs down to FirstKai, Kai holds
                                    ' FirstKai - 1, so Kai < FloorCount is true here.
                                    If Kai < FloorCount And Keijo(2) = 3 Then
                                        CoefStr = "皜皀皜"
                                    ElseIf Keijo(2) = 2 Then
                                        CoefStr = "췸췤췺췹"
                                    End If
                                    s = CoefStr
                                    .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 5
                                    s = "⽲"
                                    .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 6
                                    s = Format(AreaA(0, 3, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 5184 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 7
                                    s = "㌙"
                                    .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 8
                                    ' Coef is declared inside this Case, so each row's Val result
                                    ' stands on its own.
                                    Dim Coef As Single = Val(CoefStr)
                                    WtB = UnitW2 * Coef * AreaA(0, 3, 0)
                                    s = Format(WtB, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 9
                                    s = "⽲"
                                    .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 10
                                    s = Format(GX(3) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 7704 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 11
                                    s = "㌙"
                                    .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 12
                                    MomB = WtB * (GX(3) / 1000)
                                    s = Format(MomB, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' Sum row for the second area: WtSum = WtA + WtB and MomSum = MomA + MomB.
                        ' G_JYUX(2) is therefore the weighted mean of GX(2) / 1000 and GX(3) /
                        ' 1000. Example: WtA = 160 at 4.0 and WtB = 40 at 6.0 give (640 + 240) /
                        ' 200 = 4.4.
                        For Cnt = 1 To 6
                            .CurrentY = CInt(989 + (Row + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    s = "ᓠ黁ᓣ"
                                    .CurrentX = 1872
                                    Pr.Print(s)
                                Case 2
                                    WtSum = WtA + WtB
                                    s = Format(WtSum, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 3
                                    MomSum = MomA + MomB
                                    s = Format(MomSum, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 4
                                    ' If both weights are 0, e.g. with UnitW1 and UnitW2 left at
                                    ' 0, the Double division gives NaN, and that value is stored
                                    ' and printed.
                                    Dim Cen As Double = MomSum / WtSum
                                    G_JYUX(2) = Cen
                                    s = Format(Cen, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 10674 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' RowOfs is reset to 5 and raised to 9 only if the first-area group is
                        ' printed. That way the GY block always starts just after the sub-header,
                        ' whichever GX block was drawn.
                        RowOfs = 5
                        If FloorCount = FloorN Then
                            ' When FirstKai is 1, a second group covers the first area. It has one
                            ' UnitW1 row at GX(1), then UnitW2 rows for the third and second
                            ' areas, with multipliers chosen by Keijo(1), then a three-way sum.
                            For Cnt = 1 To 14
                                .CurrentY = CInt(989 + (Row + 4) * RowH + RowH / 2 - .TextHeight(s) / 2)
                                Select Case Cnt
                                    Case 1
                                        s = "栳局"
                                        .CurrentX = 1836
                                        Pr.Print(s)
                                    Case 2
                                        s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 3
                                        s = "⽲"
                                        .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 4
                                        s = "邥"
                                        .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 5
                                        s = "⽲"
                                        .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 6
                                        s = Format(AreaA(0, 1, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 5184 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 7
                                        s = "㌙"
                                        .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 8
                                        ' WtA is reassigned here to the first-area weight. The sum
                                        ' row above has already printed the second-area value it
                                        ' held.
                                        WtA = UnitW1 * AreaA(0, 1, 0)
                                        s = Format(WtA, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 6444 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 9
                                        s = "⽲"
                                        .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 10
                                        s = Format(GX(1) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 7704 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 11
                                        s = "㌙"
                                        .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 12
                                        MomA = WtA * (GX(1) / 1000)
                                        s = Format(MomA, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 9684 - .TextWidth(s)
                                        Pr.Print(s)
                                End Select
                            Next
                            ' CoefStr is reset before each UnitW2 row, so that when neither Keijo
                            ' test matches, the row gets the default label rather than the
                            ' previous row's choice.
                            CoefStr = "᭔ᭈ᭗"
                            For Cnt = 1 To 14
                                .CurrentY = CInt(989 + (Row + 5) * RowH + RowH / 2 - .TextHeight(s) / 2)
                                Select Case Cnt
                                    Case 1
                                        s = "펫"
                                        .CurrentX = 1944
                                        Pr.Print(s)
                                    Case 2
                                        s = Format(UnitW2, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 3
                                        s = "⽲"
                                        .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 4
                                        ' The Keijo(1) tests pick the label and multiplier for the
                                        ' rows of this group; the group above used Keijo(2).
                                        If Kai < FloorCount And Keijo(1) = 3 Then
                                            CoefStr = "皜皀皜"
                                        ElseIf Keijo(1) = 2 Then
                                            CoefStr = "췸췤췺췹"
                                        End If
                                        s = CoefStr
                                        .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 5
                                        s = "⽲"
                                        .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 6
                                        s = Format(AreaA(0, 3, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 5184 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 7
                                        s = "㌙"
                                        .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 8
                                        Dim Coef As Single = Val(CoefStr)
                                        WtB = UnitW2 * Coef * AreaA(0, 3, 0)
                                        s = Format(WtB, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 6444 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 9
                                        s = "⽲"
                                        .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 10
                                        s = Format(GX(3) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 7704 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 11
                                        s = "㌙"
                                        .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 12
                                        MomB = WtB * (GX(3) / 1000)
                                        s = Format(MomB, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 9684 - .TextWidth(s)
                                        Pr.Print(s)
                                End Select
                            Next
                            CoefStr = "᭔ᭈ᭗"
                            For Cnt = 1 To 14
                                .CurrentY = CInt(989 + (Row + 6) * RowH + RowH / 2 - .TextHeight(s) / 2)
                                Select Case Cnt
                                    Case 1
                                        s = "펫"
                                        .CurrentX = 1944
                                        Pr.Print(s)
                                    Case 2
                                        s = Format(UnitW2, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 3
                                        s = "⽲"
                                        .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 4
                                        If Kai < FloorCount And Keijo(1) = 3 Then
                                            CoefStr = "皜皀皜"
                                        ElseIf Keijo(1) = 2 Then
                                            CoefStr = "췸췤췺췹"
                                        End If
                                        s = CoefStr
                                        .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 5
                                        s = "⽲"
                                        .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 6
                                        s = Format(AreaA(0, 2, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 5184 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 7
                                        s = "㌙"
                                        .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 8
                                        Dim Coef As Single = Val(CoefStr)
                                        WtC = UnitW2 * Coef * AreaA(0, 2, 0)
                                        s = Format(WtC, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 6444 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 9
                                        s = "⽲"
                                        .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 10
                                        s = Format(GX(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 7704 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 11
                                        s = "㌙"
                                        .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 12
                                        MomC = WtC * (GX(2) / 1000)
                                        s = Format(MomC, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 9684 - .TextWidth(s)
                                        Pr.Print(s)
                                End Select
                            Next
                            ' Three-way sum for the first-area group: G_JYUX(1) = (MomA + MomB +
                            ' MomC) / (WtA + WtB + WtC), all from the three rows just printed.
                            For Cnt = 1 To 6
                                .CurrentY = CInt(989 + (Row + 7) * RowH + RowH / 2 - .TextHeight(s) / 2)
                                Select Case Cnt
                                    Case 1
                                        s = "ᓠ黁ᓣ"
                                        .CurrentX = 1872
                                        Pr.Print(s)
                                    Case 2
                                        WtSum = WtA + WtB + WtC
                                        s = Format(WtSum, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 6444 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 3
                                        MomSum = MomA + MomB + MomC
                                        s = Format(MomSum, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 9684 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 4
                                        Dim Cen As Double = MomSum / WtSum
                                        G_JYUX(1) = Cen
                                        s = Format(Cen, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 10674 - .TextWidth(s)
                                        Pr.Print(s)
                                End Select
                            Next
                            ' RowOfs 9 places the GY block below the eight GX rows and the
                            ' sub-header.
                            RowOfs = 9
                        End If
                        ' GY block: the same rows as the GX block, placed from Row + RowOfs and
                        ' using GY instead of GX. Separate moment variables (MomDY, MomAY, MomBY,
                        ' MomCY) are used, while WtD, WtA, WtB and WtC are recomputed from the
                        ' same areas and units.
                        For Cnt = 1 To 14
                            .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    .CurrentX = 1836
                                    s = "栳局"
                                    Pr.Print(s)
                                Case 2
                                    s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 3
                                    s = "⽲"
                                    .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 4
                                    s = "邥"
                                    .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 5
                                    s = "⽲"
                                    .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 6
                                    s = Format(AreaA(0, 3, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 5184 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 7
                                    s = "㌙"
                                    .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 8
                                    WtD = UnitW1 * AreaA(0, 3, 0)
                                    s = Format(WtD, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 9
                                    s = "⽲"
                                    .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 10
                                    s = Format(GY(3) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 7704 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 11
                                    s = "㌙"
                                    .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 12
                                    ' The third-area centre, MomDY / WtD, goes to G_JYUY(3).
                                    MomDY = WtD * (GY(3) / 1000)
                                    s = Format(MomDY, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 13
                                    Dim Cen As Double = MomDY / WtD
                                    G_JYUY(3) = Cen
                                    s = Format(Cen, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 10674 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' Second GY row: second area at GY(2), with its moment kept in MomAY for
                        ' the sum row.
                        For Cnt = 1 To 14
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    s = "栳局"
                                    .CurrentX = 1836
                                    Pr.Print(s)
                                Case 2
                                    s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 3
                                    s = "⽲"
                                    .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 4
                                    s = "邥"
                                    .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 5
                                    s = "⽲"
                                    .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 6
                                    s = Format(AreaA(0, 2, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 5184 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 7
                                    s = "㌙"
                                    .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 8
                                    WtA = UnitW1 * AreaA(0, 2, 0)
                                    s = Format(WtA, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 9
                                    s = "⽲"
                                    .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 10
                                    s = Format(GY(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 7704 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 11
                                    s = "㌙"
                                    .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 12
                                    MomAY = WtA * (GY(2) / 1000)
                                    s = Format(MomAY, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' Third GY row mirrors the GX row, again taking its multiplier from
                        ' Keijo(2).
                        CoefStr = "᭔ᭈ᭗"
                        For Cnt = 1 To 14
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    s = "펫"
                                    .CurrentX = 1944
                                    Pr.Print(s)
                                Case 2
                                    s = Format(UnitW2, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 3
                                    s = "⽲"
                                    .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 4
                                    If Kai < FloorCount And Keijo(2) = 3 Then
                                        CoefStr = "皜皀皜"
                                    ElseIf Keijo(2) = 2 Then
                                        CoefStr = "췸췤췺췹"
                                    End If
                                    s = CoefStr
                                    .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 5
                                    s = "⽲"
                                    .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 6
                                    s = Format(AreaA(0, 3, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = CInt(4824 - .TextWidth(s) / 2)
                                    .CurrentX = 5184 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 7
                                    s = "㌙"
                                    .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 8
                                    Dim Coef As Single = Val(CoefStr)
                                    WtB = UnitW2 * Coef * AreaA(0, 3, 0)
                                    s = Format(WtB, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 9
                                    s = "⽲"
                                    .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 10
                                    s = Format(GY(3) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 7704 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 11
                                    s = "㌙"
                                    .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                    Pr.Print(s)
                                Case 12
                                    MomBY = WtB * (GY(3) / 1000)
                                    s = Format(MomBY, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' Sum row for the second area in Y. WtA and WtB were just recomputed by
                        ' the two GY rows above, so G_JYUY(2) uses the same weights as G_JYUX(2).
                        For Cnt = 1 To 6
                            .CurrentY = CInt(989 + (Row + RowOfs + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            Select Case Cnt
                                Case 1
                                    s = "ᓠ黁ᓣ"
                                    .CurrentX = 1872
                                    Pr.Print(s)
                                Case 2
                                    WtSum = WtA + WtB
                                    s = Format(WtSum, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 6444 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 3
                                    MomSum = MomAY + MomBY
                                    s = Format(MomSum, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 9684 - .TextWidth(s)
                                    Pr.Print(s)
                                Case 4
                                    Dim Cen As Double = MomSum / WtSum
                                    G_JYUY(2) = Cen
                                    s = Format(Cen, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                    .CurrentX = 10674 - .TextWidth(s)
                                    Pr.Print(s)
                            End Select
                        Next
                        ' First-area GY group, printed only when FirstKai is 1, ending with
                        ' G_JYUY(1) from its three rows.
                        If FloorCount = FloorN Then
                            For Cnt = 1 To 14
                                .CurrentY = CInt(989 + (Row + RowOfs + 4) * RowH + RowH / 2 - .TextHeight(s) / 2)
                                Select Case Cnt
                                    Case 1
                                        s = "栳局"
                                        .CurrentX = 1836
                                        Pr.Print(s)
                                    Case 2
                                        s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 3
                                        s = "⽲"
                                        .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 4
                                        s = "邥"
                                        .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 5
                                        s = "⽲"
                                        .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 6
                                        s = Format(AreaA(0, 1, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 5184 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 7
                                        s = "㌙"
                                        .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 8
                                        WtA = UnitW1 * AreaA(0, 1, 0)
                                        s = Format(WtA, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 6444 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 9
                                        s = "⽲"
                                        .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 10
                                        s = Format(GY(1) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 7704 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 11
                                        s = "㌙"
                                        .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 12
                                        ' MomAY is overwritten with the first-area moment; the Y
                                        ' sum row for the second area has already used the earlier
                                        ' value.
                                        MomAY = WtA * (GY(1) / 1000)
                                        s = Format(MomAY, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 9684 - .TextWidth(s)
                                        Pr.Print(s)
                                End Select
                            Next
                            CoefStr = "᭔ᭈ᭗"
                            For Cnt = 1 To 14
                                .CurrentY = CInt(989 + (Row + RowOfs + 5) * RowH + RowH / 2 - .TextHeight(s) / 2)
                                Select Case Cnt
                                    Case 1
                                        s = "펫"
                                        .CurrentX = 1944
                                        Pr.Print(s)
                                    Case 2
                                        s = Format(UnitW2, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 3
                                        s = "⽲"
                                        .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 4
                                        If Kai < FloorCount And Keijo(1) = 3 Then
                                            CoefStr = "皜皀皜"
                                        ElseIf Keijo(1) = 2 Then
                                            CoefStr = "췸췤췺췹"
                                        End If
                                        s = CoefStr
                                        .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 5
                                        s = "⽲"
                                        .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 6
                                        s = Format(AreaA(0, 3, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 5184 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 7
                                        s = "㌙"
                                        .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 8
                                        Dim Coef As Single = Val(CoefStr)
                                        WtB = UnitW2 * Coef * AreaA(0, 3, 0)
                                        s = Format(WtB, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 6444 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 9
                                        s = "⽲"
                                        .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 10
                                        s = Format(GY(3) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 7704 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 11
                                        s = "㌙"
                                        .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 12
                                        MomBY = WtB * (GY(3) / 1000)
                                        s = Format(MomBY, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 9684 - .TextWidth(s)
                                        Pr.Print(s)
                                End Select
                            Next
                            CoefStr = "᭔ᭈ᭗"
                            For Cnt = 1 To 14
                                .CurrentY = CInt(989 + (Row + RowOfs + 6) * RowH + RowH / 2 - .TextHeight(s) / 2)
                                Select Case Cnt
                                    Case 1
                                        s = "펫"
                                        .CurrentX = 1944
                                        Pr.Print(s)
                                    Case 2
                                        s = Format(UnitW2, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 3
                                        s = "⽲"
                                        .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 4
                                        If Kai < FloorCount And Keijo(1) = 3 Then
                                            CoefStr = "皜皀皜"
                                        ElseIf Keijo(1) = 2 Then
                                            CoefStr = "췸췤췺췹"
                                        End If
                                        s = CoefStr
                                        .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 5
                                        s = "⽲"
                                        .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 6
                                        s = Format(AreaA(0, 2, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 5184 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 7
                                        s = "㌙"
                                        .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 8
                                        Dim Coef As Single = Val(CoefStr)
                                        WtC = UnitW2 * Coef * AreaA(0, 2, 0)
                                        s = Format(WtC, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 6444 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 9
                                        s = "⽲"
                                        .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 10
                                        s = Format(GY(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 7704 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 11
                                        s = "㌙"
                                        .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                                        Pr.Print(s)
                                    Case 12
                                        MomCY = WtC * (GY(2) / 1000)
                                        s = Format(MomCY, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 9684 - .TextWidth(s)
                                        Pr.Print(s)
                                End Select
                            Next
                            For Cnt = 1 To 6
                                .CurrentY = CInt(989 + (Row + RowOfs + 7) * RowH + RowH / 2 - .TextHeight(s) / 2)
                                Select Case Cnt
                                    Case 1
                                        s = "ᓠ黁ᓣ"
                                        .CurrentX = 1872
                                        Pr.Print(s)
                                    Case 2
                                        WtSum = WtA + WtB + WtC
                                        s = Format(WtSum, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 6444 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 3
                                        MomSum = MomAY + MomBY + MomCY
                                        s = Format(MomSum, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 9684 - .TextWidth(s)
                                        Pr.Print(s)
                                    Case 4
                                        ' G_JYUY(1) = (MomAY + MomBY + MomCY) / (WtA + WtB + WtC),
                                        ' taken from the three GY rows just printed.
                                        Dim Cen As Double = MomSum / WtSum
                                        G_JYUY(1) = Cen
                                        s = Format(Cen, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                                        .CurrentX = 10674 - .TextWidth(s)
                                        Pr.Print(s)
                                End Select
                            Next
                        End If
                    ' FloorCount = 2. Interior rules are drawn only when FirstKai is 1. Otherwise
                    ' the body is a single GX row, the sub-header and a single GY row, separated
                    ' only by the outline and the sub-header band.
                    Case 2
                        Dim L2Left As Single = 1224
                        Dim L2Right As Single = 10764
                        Dim L2Y As Single = 989 + (Row + 1) * RowH
                        If FloorCount = FloorN Then
                            Pr.Line2(L2Left, L2Y, L2Right - L2Left, 0, 0)
                            L2Left = 1764
                            L2Y = 989 + (Row + 2) * RowH
                            Pr.Line2(L2Left, L2Y, L2Right - L2Left, 0, 0)
                            L2Left = 1764
                            L2Y = 989 + (Row + 3) * RowH
                            Pr.Line2(L2Left, L2Y, L2Right - L2Left, 0, 0)
                            L2Left = 1224
                            L2Y = 989 + (Row + 6) * RowH
                            Pr.Line2(L2Left, L2Y, L2Right - L2Left, 0, 0)
                            L2Left = 1764
                            L2Y = 989 + (Row + 7) * RowH
                            Pr.Line2(L2Left, L2Y, L2Right - L2Left, 0, 0)
                            L2Y = 989 + (Row + 8) * RowH
                            Pr.Line2(L2Left, L2Y, L2Right - L2Left, 0, 0)
                        End If
                        ' Labels of the GX and GY blocks are printed at x=1476. The extra labels
                        ' at Row + 2 and Row + 7 mark the first-area group when FirstKai is 1.
                        s = "硴"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 1476
                        Pr.Print(s)
                        ' RowOfs is the first row of the GY block: 2 without the first-area group
                        ' and 5 with it, again HdrOfs + 1 for FloorN 1 or 2.
                        Dim RowOfs As Integer = 2
                        If FloorCount = FloorN Then
                            s = "攗"
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 1476
                            Pr.Print(s)
                            RowOfs = 5
                        End If
                        s = "硴"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 1476
                        Pr.Print(s)
                        If FloorCount = FloorN Then
                            s = "攗"
                            .CurrentY = CInt(989 + (Row + 7) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 1476
                            Pr.Print(s)
                        End If
                        ' Accumulators for the first-area rows; they start at 0 and are filled
                        ' only when FirstKai is 1.
                        Dim WtP As Double = 0
                        Dim MomP As Double = 0
                        Dim CoefStr As String = ""
                        Dim Coef As Single = 0
                        Dim WtQ As Double = 0
                        Dim MomQ As Double = 0
                        Dim WtTot As Double = 0
                        Dim MomTot As Double = 0
                        Dim CenXv As Double = 0
                        ' First GX row: the second area alone. Each Print gets its own vertical
                        ' centring: RowH / 2 below the row's top, less half the text height. With
                        ' a single contributor, the centre is GX(2) / 1000, stored in G_JYUX(2)
                        ' without dividing by WtR.
                        s = "栳局"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 1836
                        Pr.Print(s)
                        s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "⽲"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "邥"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "⽲"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = Format(AreaA(0, 2, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 5184 - .TextWidth(s)
                        Pr.Print(s)
                        s = "㌙"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        ' WtR, UnitW1 times the second area, is printed and multiplied by GX(2) /
                        ' 1000 for the moment column, but it is not kept for any sum.
                        Dim WtR As Double = UnitW1 * AreaA(0, 2, 0)
                        s = Format(WtR, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 6444 - .TextWidth(s)
                        Pr.Print(s)
                        s = "⽲"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = Format(GX(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 7704 - .TextWidth(s)
                        Pr.Print(s)
                        s = "㌙"
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = Format(WtR * (GX(2) / 1000), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 9684 - .TextWidth(s)
                        Pr.Print(s)
                        G_JYUX(2) = GX(2) / 1000
                        s = Format(GX(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + Row * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 10674 - .TextWidth(s)
                        Pr.Print(s)
                        RowOfs = 2
                        ' With FirstKai = 1, three more GX rows follow. The first is UnitW1 times
                        ' the first area at GX(1). The second is UnitW2 times a Keijo(1)-dependent
                        ' multiplier times the second area at GX(2). The third is their sum, which
                        ' stores (MomP + MomQ) / (WtP + WtQ) in G_JYUX(1).
                        If FloorCount = FloorN Then
                            s = "栳局"
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 1836
                            Pr.Print(s)
                            s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "邥"
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = Format(AreaA(0, 1, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 5184 - .TextWidth(s)
                            Pr.Print(s)
                            s = "㌙"
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            WtP = UnitW1 * AreaA(0, 1, 0)
                            s = Format(WtP, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 6444 - .TextWidth(s)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = Format(GX(1) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 7704 - .TextWidth(s)
                            Pr.Print(s)
                            s = "㌙"
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            MomP = WtP * (GX(1) / 1000)
                            s = Format(MomP, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 9684 - .TextWidth(s)
                            Pr.Print(s)
                            s = "펫"
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 1944
                            Pr.Print(s)
                            s = Format(UnitW2, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            ' CoefStr is reset to the default label before the Keijo(1) tests. As
                            ' in the FloorCount = 3 case, Kai holds FirstKai - 1 here.
                            CoefStr = "᭔ᭈ᭗"
                            If Kai < FloorCount And Keijo(1) = 3 Then
                                CoefStr = "皜皀皜"
                            ElseIf Keijo(1) = 2 Then
                                CoefStr = "췸췤췺췹"
                            End If
                            s = CoefStr
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = Format(AreaA(0, 2, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 5184 - .TextWidth(s)
                            Pr.Print(s)
                            s = "㌙"
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            ' Val turns the label into the multiplier, so the printed label and
                            ' the weight agree. Example: UnitW2 = 2.6, a multiplier of 1 and an
                            ' area of 80 give WtQ = 208.
                            Coef = Val(CoefStr)
                            WtQ = UnitW2 * Coef * AreaA(0, 2, 0)
                            s = Format(WtQ, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 6444 - .TextWidth(s)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = Format(GX(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 7704 - .TextWidth(s)
                            Pr.Print(s)
                            s = "㌙"
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            MomQ = WtQ * (GX(2) / 1000)
                            s = Format(MomQ, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 9684 - .TextWidth(s)
                            Pr.Print(s)
                            s = "ᓠ黁ᓣ"
                            .CurrentY = CInt(989 + (Row + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 1872
                            Pr.Print(s)
                            WtTot = WtP + WtQ
                            s = Format(WtTot, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 6444 - .TextWidth(s)
                            Pr.Print(s)
                            MomTot = MomP + MomQ
                            s = Format(MomTot, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 9684 - .TextWidth(s)
                            Pr.Print(s)
                            ' Example: WtP = 100 at 4.55 and WtQ = 208 at 5.0 give MomTot = 455 +
                            ' 1040 = 1495, and a centre of 1495 / 308 ≈ 4.854.
                            CenXv = MomTot / WtTot
                            G_JYUX(1) = CenXv
                            s = Format(CenXv, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 10674 - .TextWidth(s)
                            Pr.Print(s)
                            RowOfs = 5
                        End If
                        ' GY block, placed from Row + RowOfs. Its first row repeats the
                        ' second-area row using GY(2). WtP and MomP are reused for it.
                        s = "栳局"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 1836
                        Pr.Print(s)
                        s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "⽲"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "邥"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = "⽲"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = Format(AreaA(0, 2, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 5184 - .TextWidth(s)
                        Pr.Print(s)
                        s = "㌙"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        WtP = UnitW1 * AreaA(0, 2, 0)
                        s = Format(WtP, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 6444 - .TextWidth(s)
                        Pr.Print(s)
                        s = "⽲"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        s = Format(GY(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 7704 - .TextWidth(s)
                        Pr.Print(s)
                        s = "㌙"
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                        Pr.Print(s)
                        MomP = WtP * (GY(2) / 1000)
                        s = Format(MomP, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 9684 - .TextWidth(s)
                        Pr.Print(s)
                        s = Format(GY(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                        ' G_JYUY(2) is set directly as GY(2) / 1000, like G_JYUX(2) above, because
                        ' this row has a single contributor.
                        G_JYUY(2) = GY(2) / 1000
                        .CurrentY = CInt(989 + (Row + RowOfs) * RowH + RowH / 2 - .TextHeight(s) / 2)
                        .CurrentX = 10674 - .TextWidth(s)
                        Pr.Print(s)
                        ' First-area GY rows, printed only when FirstKai is 1. WtP, MomP, WtQ and
                        ' MomQ are overwritten with values based on GY before the sum row stores
                        ' G_JYUY(1).
                        If FloorCount = FloorN Then
                            s = "栳局"
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 1836
                            Pr.Print(s)
                            s = Format(UnitW1, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "邥"
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = Format(AreaA(0, 1, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 5184 - .TextWidth(s)
                            Pr.Print(s)
                            s = "㌙"
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            WtP = UnitW1 * AreaA(0, 1, 0)
                            s = Format(WtP, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 6444 - .TextWidth(s)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = Format(GY(1) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 7704 - .TextWidth(s)
                            Pr.Print(s)
                            s = "㌙"
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            MomP = WtP * (GY(1) / 1000)
                            s = Format(MomP, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 1) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 9684 - .TextWidth(s)
                            Pr.Print(s)
                            s = "펫"
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 1944
                            Pr.Print(s)
                            s = Format(UnitW2, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(2664 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(3204 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            CoefStr = "᭔ᭈ᭗"
                            If Kai < FloorCount And Keijo(1) = 3 Then
                                CoefStr = "皜皀皜"
                            ElseIf Keijo(1) = 2 Then
                                CoefStr = "췸췤췺췹"
                            End If
                            s = CoefStr
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(3744 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(4284 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = Format(AreaA(0, 2, 0), ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 5184 - .TextWidth(s)
                            Pr.Print(s)
                            s = "㌙"
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(5364 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            Coef = Val(CoefStr)
                            WtQ = UnitW2 * Coef * AreaA(0, 2, 0)
                            s = Format(WtQ, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 6444 - .TextWidth(s)
                            Pr.Print(s)
                            s = "⽲"
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(6804 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            s = Format(GY(2) / 1000, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 7704 - .TextWidth(s)
                            Pr.Print(s)
                            s = "㌙"
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = CInt(7884 - .TextWidth(s) / 2)
                            Pr.Print(s)
                            MomQ = WtQ * (GY(2) / 1000)
                            s = Format(MomQ, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 2) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 9684 - .TextWidth(s)
                            Pr.Print(s)
                            s = "ᓠ黁ᓣ"
                            .CurrentY = CInt(989 + (Row + RowOfs + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 1872
                            Pr.Print(s)
                            ' WtTot is recomputed from the GY rows. Because the weights match the
                            ' GX rows, the Y centre differs from the X centre only through GY(1)
                            ' and GY(2).
                            WtTot = WtP + WtQ
                            s = Format(WtTot, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 6444 - .TextWidth(s)
                            Pr.Print(s)
                            MomTot = MomP + MomQ
                            s = Format(MomTot, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 9684 - .TextWidth(s)
                            Pr.Print(s)
                            Dim CenYv As Double = MomTot / WtTot
                            G_JYUY(1) = CenYv
                            s = Format(CenYv, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))
                            .CurrentY = CInt(989 + (Row + RowOfs + 3) * RowH + RowH / 2 - .TextHeight(s) / 2)
                            .CurrentX = 10674 - .TextWidth(s)
                            Pr.Print(s)
                        End If
                End Select
            End If
        End With
    End Sub
End Module
