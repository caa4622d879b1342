Option Strict Off
Option Explicit On


Partial Module Output
	
	''' <summary>
	''' Gyo is ByRef and advances by one per legend row, so the caller continues below the legend.
	''' Each row sits at 989 + (Gyo − 1) × GyoSpace, with the symbol at x 1104 and its text at x
	''' 1524.
	''' </summary>
	Private Sub Hanreisub(ByRef Obj As IPrint, ByRef Gyo As Short, ByVal GyoSpace As Short)
		
		Dim k As Integer
		
		With Obj
			' The font name is fetched from StringHolder like the legend texts.
			.FontName = StringHolder.GetString(2524, 1879050683, "")
			.FontBold = False
            .FontSize = 10.5
            .SetFont()
		End With
		
		' Htairyoku 1 prints 8 rows and any other value 10.
		If Htairyoku = 1 Then
			For k = 1 To 8 Step 1
				' Gyo is raised before each row is drawn, so the first row lands one line below
				' where Gyo stood on entry.
				Gyo = Gyo + 1
				Select Case k
					Case 1
						Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2525, 1879074724, "焎踎"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2526, 1879074730, ""))
					Case 2
						Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2527, 1879074462, "鲪揥"))
						Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2528, 1879074750, ""))
                    Case 3
						Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2529, 1879074468, "䷾늣"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2530, 1879074790, ""))
                    Case 4
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2531, 1879074824, ChrW(&HD7CA) & "⣑"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2532, 1879074830, ""))
                    Case 5
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2533, 1879074494, ChrW(&HF2C1)))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2534, 1879074844, ""))
					Case 6
						Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2535, 1879074498, "͚"))
						Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2536, 1879074868, ""))
                    Case 7
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2537, 1879074502, "㶠"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2538, 1879074886, ""))
                    Case 8
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2539, 1879074506, "겜叜"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2540, 1879074906, ""))
				End Select
			Next k
		Else
			' In this 10-row list, rows 1..3 and rows 6..10 pass the same second arguments and
			' default texts as rows 1..8 of the 8-row list. Rows 4 and 5 are the only ones with
			' their own entries.
			For k = 1 To 10 Step 1
				Gyo = Gyo + 1
				Select Case k
                    Case 1
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2541, 1879074724, "焎踎"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2542, 1879074730, ""))
					Case 2
						Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2543, 1879074462, "鲪揥"))
						Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2544, 1879074750, ""))
					Case 3
						Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2545, 1879074468, "䷾늣"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2546, 1879074790, ""))
                    Case 4
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2547, 1879074474, "돬돕뎮"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2548, 1879074930, ""))
                    Case 5
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2549, 1879074482, "膤膝臥"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2550, 1879075016, ""))
                    Case 6
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2551, 1879074824, ChrW(&HD7CA) & "⣑"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2552, 1879074830, ""))
                    Case 7
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2553, 1879074494, ChrW(&HF2C1)))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2554, 1879074844, ""))
					Case 8
						Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2555, 1879074498, "͚"))
						Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2556, 1879074868, ""))
                    Case 9
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2557, 1879074502, "㶠"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2558, 1879074886, ""))
                    Case 10
                        Obj.CurrentX = 1104
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                        Obj.Print(StringHolder.GetString(2559, 1879074506, "겜叜"))
                        Obj.CurrentX = 1524
                        Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
						Obj.Print(StringHolder.GetString(2560, 1879074906, ""))
				End Select
			Next k
		End If
		
	End Sub

	''' <summary>
	''' Nine legend rows are printed with the same Gyo and GyoSpace rules as Hanreisub. Row 2 also
	''' draws a three-row table that rows 3 and 4 fill in.
	''' </summary>
	Private Sub Hanreisub2(ByRef Obj As IPrint, ByRef Gyo As Short, ByVal GyoSpace As Short)
		
		Dim Dummy As Object
		Dim k As Integer
		
		Dummy = Nothing
		
		With Obj
            .FontName = StringHolder.GetString(2561, 1879050683, "")
            .FontBold = False
            .FontSize = 10.5
            .SetFont()
		End With

		' The Select Case per k fixes the row order, so the table drawn at k = 2 lines up with the
		' texts printed at k = 3 and 4.
		For k = 1 To 9 Step 1
			Gyo = Gyo + 1
			Select Case k
                Case 1
                    Obj.CurrentX = 1104
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2562, 1879075098, ChrW(&HE5F2) & "᫤"))
                    Obj.CurrentX = 1524
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2563, 1879075104, ""))
                Case 2
                    ' The weight text for row 2 starts at 2196, just right of the table's divider
                    ' at 2154.
                    Obj.CurrentX = 2196
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Dim strHinmei As String = String.Empty
                    ' Omosa 1..3 picks the text; any other value prints an empty string.
                    Select Case Omosa
                        Case 1
                            strHinmei = StringHolder.GetString(2564, 1879075134, "")
                        Case 2
                            strHinmei = StringHolder.GetString(2565, 1879075146, "")
                        Case 3
                            strHinmei = StringHolder.GetString(2566, 1879050879, "")
                    End Select
                    Obj.Print(strHinmei)

                    Dim LEFTMARGIN As Single = 1524
                    Dim RIGHTMARGIN As Single = 4044
                    Dim DIVIDERX As Single = 2154
                    Dim BOXTOP As Single = 989 + (Gyo - 1) * GyoSpace - 50
                    Dim BOXBOTTOM As Single = 989 + (Gyo + 2) * GyoSpace - 50
                    Dim LINE1 As Single = 989 + Gyo * GyoSpace - 50
                    Dim LINE2 As Single = 989 + (Gyo + 1) * GyoSpace - 50
                    Obj.Rectangle2(LEFTMARGIN, BOXTOP, RIGHTMARGIN - LEFTMARGIN, BOXBOTTOM - BOXTOP, 0, Dummy)
                    Obj.Line2(LEFTMARGIN, LINE1, RIGHTMARGIN - LEFTMARGIN, 0, 0)
                    Obj.Line2(LEFTMARGIN, LINE2, RIGHTMARGIN - LEFTMARGIN, 0, 0)
                    ' The divider at 2154 splits the box into a narrow left cell (1524..2154) for
                    ' row captions and a wider right cell for the values.
                    Obj.Line2(DIVIDERX, BOXTOP, 0, BOXBOTTOM - BOXTOP, 0)
                Case 3
                    ' The caption goes in the left cell at 1629 and the value chosen by Omosa in
                    ' the right cell at 2259, the same layout row 4 uses.
                    Obj.CurrentX = 1629
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2567, 1879067808, "栳局"))
                    Obj.CurrentX = 2259
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Dim front As String = String.Empty
                    Select Case Omosa
                        Case 1
                            front = StringHolder.GetString(2568, 1879075158, "ﰤﰸﰣﰫ̒ﰪﰵﰬﰬﰮﰪﳷﱕ")
                        Case 2
                            front = StringHolder.GetString(2569, 1879075186, "肯肰肯肐羪肒肍肔肔肖肒聿胝")
                        Case 3
                            front = StringHolder.GetString(2570, 1879075214, "蹥蹹蹪蹪煑蹫蹲蹭蹯蹯蹕躶踖")
                    End Select
                    Obj.Print(front)
                Case 4
                    Obj.CurrentX = 1629
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2571, 1879075242, "ꈥﲌ"))
                    Obj.CurrentX = 2259
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Dim back As String = String.Empty
                    Select Case Omosa
                        Case 1
                            back = StringHolder.GetString(2572, 1879075248, "߮߳߯ߪ")
                        Case 2
                            back = StringHolder.GetString(2573, 1879075258, "")
                        Case 3
                            back = StringHolder.GetString(2574, 1879075268, "")
                    End Select
                    Obj.Print(back)
                Case 5
                    ' Row 5 has no symbol; its text starts at 1524, below the table.
                    Obj.CurrentX = 1524
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2575, 1879075278, ""))
                Case 6
                    Obj.CurrentX = 1104
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    ' Rows 6..9 return to the symbol-and-text layout of Hanreisub, with the symbol
                    ' at 1104 and text at 1524.
                    Obj.Print(StringHolder.GetString(2576, 1879074724, "焎踎"))
                    Obj.CurrentX = 1524
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2577, 1879074730, ""))
                Case 7
                    Obj.CurrentX = 1104
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2578, 1879075336, "⪡⤰"))
                    Obj.CurrentX = 1524
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2579, 1879074868, ""))
                Case 8
                    Obj.CurrentX = 1104
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2580, 1879075342, "옿" & ChrW(&HF669) & "옰"))
                    Obj.CurrentX = 1524
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2581, 1879075350, "莯粖⩄⍻∞ᚣ粓糑粔"))
                Case 9
                    Obj.CurrentX = 1104
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2582, 1879067580, "搤ꨩ"))
                    Obj.CurrentX = 1524
                    Obj.CurrentY = 989 + (Gyo - 1) * GyoSpace
                    Obj.Print(StringHolder.GetString(2583, 1879075370, "䓱믌뮵뮉䓲롓믙뮅묤롆묢뮷묠뮠믐䓵롘믔뮊묩롍볗뱀밫调谄谅뱟뱠䌕뾪밢뱼볛뾿볙뱎볇뱈밻䌜뾷밽뱡변뾪볎뱛밲"))
            End Select
		Next k
		
	End Sub
End Module
