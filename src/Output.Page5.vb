Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Module Output
	
	''' <summary>
	''' Draws one results section onto the renderer chosen by PKind. It prints a heading block of up
	''' to ten numbered items. Then it prints either a per-floor wall table (Htairyoku = 1) or a
	''' grouped table that also computes the sums stored in the G_QWi arrays. Every row is addressed
	''' by the counter WC, and GosubNewPageSub plus HeaderPrint or HeaderPrint2 are called whenever
	''' WC would pass GyouMax.
	''' </summary>
	Public Sub Page5(ByVal PP As Integer, ByVal PKind As Integer)
		
		Dim j As Integer
		Dim i As Integer
		Dim ESymb As String
		Dim l As Integer
		Dim LineNo As Integer
		Dim S As String
		Dim A As Single
		Dim k As Integer
		Dim m As Integer
		Dim f As Integer
		Dim t As Integer
		
		Dim WC As Integer
		
		' S and ESymb are seeded from StringHolder. S is then reused as scratch text for every
		' formatted cell and is also handed to each GosubNewPageSub call.
		S = StringHolder.GetString(2584, 1879048243, "")
		ESymb = StringHolder.GetString(2585, 1879048243, "")
		
		' Clears entries 1 to 3 of the four G_QWi moment arrays before the non-Htairyoku branch
		' refills them per floor. G_QWi_X and G_QWi_Y are not cleared here, and indices above 3
		' are not touched.
		For i = 1 To 3
			G_QWiXX(i) = 0
			G_QWiYY(i) = 0
			
			G_QWiX(i) = 0
			G_QWiY(i) = 0
		Next 
		
		Dim pch As IPrint = Nothing
		
		Dim ThinW As Integer
		Dim ThickW As Integer
		
		' PKind 0 draws into the preview picture box for page PP with line widths 1 and 2. PKind 1
		' sends output to the printer with widths LWP1 and LWP2. Every ruling below uses ThickW
		' for outer and group borders and ThinW for inner cell borders.
		If PKind = 0 Then
			pch = New PreviewRenderer(frmOutput.KekkaPic(PP))
			ThinW = 1
			ThickW = 2
		ElseIf PKind = 1 Then 
			pch = New PrintRenderer
			ThinW = LWP1
			ThickW = LWP2
		End If
		
		
		'１頁のページあたりの行数設定　'
		Dim GyouMax As Integer
		GyouMax = 45
		'行の高さ（単位：twips） '
		Dim LineH As Integer
		' 14400 twips is ten inches, so with 45 rows each row is 14400 / 45 = 320 twips high. The
		' quotient is stored as an Integer.
		LineH = 14400 / GyouMax
		
		Dim gh As Integer
		' Top y of the row grid in twips. The heading block places row WC at gh + (WC - 1) *
		' LineH, while the tables use gh + WC * LineH. For example, WC = 3 puts heading text at
		' 989 + 2 * 320 = 1629, and table text at 989 + 3 * 320 + 55 = 2004.
		gh = 989
		Dim Kai As Integer
		' Starts the page before anything is drawn; the same call is repeated wherever the row
		' counter would run past GyouMax.
		Call GosubNewPageSub(PP, PKind, pch, S, WC)
		
		With pch
			' The bold 12-point title is printed at x 684. Its text depends on HouhouCHK, and
			' nothing is printed for values other than 1 or 2.
			.CurrentX = 684
			.CurrentY = gh
			.FontSize = 12
			.FontName = StringHolder.GetString(2586, 1879059935, "∘∅" & ChrW(&HDD17) & "묶먤")
			.FontItalic = False
			.FontBold = True
			.SetFont()
			If HouhouCHK = 1 Then
				pch.Print(StringHolder.GetString(2587, 1879075470, ""))
			ElseIf HouhouCHK = 2 Then 
				pch.Print(StringHolder.GetString(2588, 1879075490, ""))
			End If
			' WC = 1 marks the title row. Each heading item first increments WC, so item j starts
			' on row j + 1 or later, depending on how many extra lines earlier items used.
			WC = 1
			.FontName = StringHolder.GetString(2589, 1879050683, "")
			.FontBold = False
			.FontSize = 10.5
			.SetFont()
			
			Dim FH As Integer
			' Htairyoku = 1 runs items 1 to 8. Any other value also runs items 9 and 10, but those
			' print text only when Htairyoku = 2. For other values their two rows stay blank while
			' WC still advances.
			If Htairyoku = 1 Then
				FH = 8
			Else
				FH = 10
			End If
			
			For j = 1 To FH
				WC = WC + 1
				' Each case prints a label at x 1104 and its text at x 1524 on the current row.
				' For example, WC = 2 gives y = 989 + 320 = 1309. A case needing several lines
				' increments WC itself, so the next item starts below them.
				Select Case j
					'(A)耐力壁の長さの集計　'
					Case 1
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2590, 1879075534, "湙渴渔湒"))
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						If HouhouCHK = 1 Then
							pch.Print(StringHolder.GetString(2591, 1879075544, ""))
						ElseIf HouhouCHK = 2 Then 
							pch.Print(StringHolder.GetString(2592, 1879075556, ""))
						End If
						
					Case 2
						'２項目目　'
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2593, 1879075630, ChrW(&HEC3F) & ChrW(&HEC66) & ChrW(&HEC56)))
						
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						If HouhouCHK = 1 Then
							pch.Print(StringHolder.GetString(2594, 1879075638, ""))
						ElseIf HouhouCHK = 2 Then 
							pch.Print(StringHolder.GetString(2595, 1879075666, ""))
						End If
						'プレートを使っての筋違いのチャックをはずす　'
						If ProCHK = 1 And HumeiW = True And Hoan = True Then
							WC = WC + 1
							.CurrentX = 1684
							.CurrentY = gh + (WC - 1) * LineH
							pch.Print(StringHolder.GetString(2596, 1879075746, ""))
						End If
						
					Case 3
						'３項目目　'
						If Sekisetu = 0 Then
							.CurrentX = 1104
							.CurrentY = gh + (WC - 1) * LineH
							pch.Print(StringHolder.GetString(2597, 1879075802, "筂笨笎"))
						Else
							.CurrentX = 1104
							.CurrentY = gh + (WC - 1) * LineH
							pch.Print(StringHolder.GetString(2598, 1879075810, "푩퐹퐀퐦"))
						End If
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2599, 1879075820, ""))
						' Item 3 spans fourteen rows: its first line plus thirteen more, each
						' taking the next WC.
						WC = WC + 1
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2600, 1879075888, ""))
						WC = WC + 1
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2601, 1879075958, ""))
						WC = WC + 1
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2602, 1879076030, "䦳禔䦵禖㛹ឣ㙻" & ChrW(&H1CCA) & "禛禜禝禞禟秠秡秢禈禮秴秦秧秨秩秪秫秬禖禅禥禍秱秲秳秴秵秶秷禓禳秨"))
						WC = WC + 1
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2603, 1879076112, "鴧괈鴩괊굠굆괍刳괏굻굛괃괓刿괕굍괗괐굲교괉贩굶굔괎굩굡前굣구괃괱굵赝괏괽굺굥국괳굯궇굱굺괕괣赀괐괠굩군"))
						WC = WC + 1
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2604, 1879076216, ""))
						WC = WC + 1
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2605, 1879076288, ""))
						WC = WC + 1
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2606, 1879076366, "꧞駿駀駁駂횭" & ChrW(&HF7FF) & "혧ﲖ駇駈駉駊駋駌駍駎馜馻馛駃駓駔駕駖駗駘駙馡馈馷馗馣駟騠騡騢騣驷驎马騵騨騩騪騫騬騭騮騯騰騱騲騳騴騵騶騷騸騹騺騻騼" & ChrW(&HF6F5) & "騷马驫驋ꩍ싢ᨴ좾ꩁዻྻꩾꩵ쌱ೆ줗췱ꩁ핾" & ChrW(&HF42A) & "헰ｃ"))
						WC = WC + 1
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2607, 1879076541, ""))
						'筋違いの長さ　'
						WC = WC + 1
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2608, 1879076649, "枑柱柚枕"))
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2609, 1879076659, ""))
						
						WC = WC + 1
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2610, 1879076711, ""))
						
						WC = WC + 1
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2611, 1879076777, "銞銟鋠݊섡쨂ꊪ˦" & ChrW(&HEF5C) & "ްꊝꊅ鋹銦ꉞὈꊆꉄ쫤웙ꊽꋒ銟銴鋫鋤鋨鋩鋪鋴銐"))
						WC = WC + 1
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2612, 1879076841, ""))
						WC = WC + 1
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2613, 1879076925, "댯댰댱숳⚘" & ChrW(&HE0F7) & ChrW(&HEBD4) & "荾▴킽荎荰荟" & ChrW(&HEB28) & ChrW(&HE715) & "荱茞덫덀댟댓"))
					Case 4
						'(B)横揺れの釣合　'
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						' Items 4, 5 and 7 choose their text by HouhouCHK like items 1 and 2; item
						' 8 always prints the same text.
						pch.Print(StringHolder.GetString(2614, 1879076969, "ೋೌಡ"))
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						If HouhouCHK = 1 Then
							pch.Print(StringHolder.GetString(2615, 1879076977, "駜曧㸉" & ChrW(&HF3BE) & "曪曣暡暠曧"))
						ElseIf HouhouCHK = 2 Then 
							pch.Print(StringHolder.GetString(2616, 1879076997, ""))
						End If
					Case 5
						'(C)床組の剛性　'
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2617, 1879077029, ChrW(&HE4BD) & ChrW(&HE49A) & ChrW(&HE487)))
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						If HouhouCHK = 1 Then
							pch.Print(StringHolder.GetString(2618, 1879077037, ""))
						ElseIf HouhouCHK = 2 Then 
							pch.Print(StringHolder.GetString(2619, 1879077063, ChrW(&HEE98) & "ᆣ䖀䥄䉎⇨䘊䥈ⅱ郻䥍录⇃捣歛癠⇼醃䌏ᆵᆾᇼᇖᆰ"))
						End If
						
					Case 6
						'(D)上下階の耐力比　'
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2620, 1879077113, "骱髃髤"))
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						' Item 6 chooses its text by Htairyoku rather than by HouhouCHK.
						If Htairyoku = 1 Then
							pch.Print(StringHolder.GetString(2621, 1879077121, ""))
						Else
							pch.Print(StringHolder.GetString(2622, 1879077159, ""))
						End If
						
					Case 7
						'(F)　筋違い端部及び接合準則　'
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2623, 1879077189, "쳾첎첅"))
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						If HouhouCHK = 1 Then
							pch.Print(StringHolder.GetString(2624, 1879077197, ""))
						ElseIf HouhouCHK = 2 Then 
							pch.Print(StringHolder.GetString(2625, 1879077235, ""))
						End If
						
					Case 8
						'(G)　柱等の脚部　'
						.CurrentX = 1104
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2626, 1879077283, "缗罩罌"))
						.CurrentX = 1524
						.CurrentY = gh + (WC - 1) * LineH
						pch.Print(StringHolder.GetString(2627, 1879077291, ""))
					Case 9
						'CSJ規準 第１の２-(3) 二　アンカー部分の接合部'
						If Htairyoku = 2 Then
							.CurrentX = 1104
							.CurrentY = gh + (WC - 1) * LineH
							pch.Print(StringHolder.GetString(2628, 1879077337, "婛娨婜"))
							.CurrentX = 1524
							.CurrentY = gh + (WC - 1) * LineH
							pch.Print(StringHolder.GetString(2629, 1879077345, ""))
						End If
					Case 10
						If Htairyoku = 2 Then
							.CurrentX = 1104
							.CurrentY = gh + (WC - 1) * LineH
							pch.Print(StringHolder.GetString(2630, 1879077367, ""))
							.CurrentX = 1524
							.CurrentY = gh + (WC - 1) * LineH
							pch.Print(StringHolder.GetString(2631, 1879077379, ""))
						End If
				End Select
			Next 
			
		End With
		
		' One table with a block per floor and direction. Each block lists the AWinfo rows of
		' categories m = 1 to 3, adds the ACinfo rows for HouhouCHK = 2, and ends in a total row.
		If Htairyoku = 1 Then
			' HeaderPrint draws the column header at row WC, and WC then moves past it. The same
			' pair, preceded by GosubNewPageSub, is repeated wherever a data row would land past
			' GyouMax.
			Call HeaderPrint(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), PKind)
			WC = WC + 1
			For Kai = FirstKai To FloorCount
				' l is the direction, 0 or 1. The floor number and a direction label go on the
				' block's first row, and the first data row is printed on that same row.
				For l = 0 To 1
					' Text is set 55 twips below the row top so it sits inside the 320-twip row
					' between the ruled lines.
					pch.CurrentY = gh + WC * LineH + 55
					pch.CurrentX = 864
					pch.Print(Kai)
					pch.CurrentY = gh + WC * LineH + 55
					pch.CurrentX = 1440
					Select Case l
						Case 0
							pch.Print(StringHolder.GetString(2632, 1879064360, "톿"))
						Case 1
							pch.Print(StringHolder.GetString(2633, 1879064364, "ᠢ"))
					End Select
					For m = 1 To 3
						' An AWcount of zero skips the loop, so a category with no AWinfo rows
						' prints nothing here.
						For k = 1 To AWcount(m, Kai, l)
							
							' Checked before drawing, so row 45 is the last one used on a page. At
							' WC = 46 a new page and header are emitted first.
							If WC > GyouMax Then
								Call GosubNewPageSub(PP, PKind, pch, S, WC)
								Call HeaderPrint(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), PKind)
								WC = WC + 1
							End If
							
							'罫線
							pch.DrawWidth = ThickW
							pch.DrawStyle = 0
							
							' These calls have a zero third argument and LineH as the fourth, so
							' they draw the row's vertical rules. Thick ones at 684, 2304, 9684
							' and 10584 frame the row and its groups, and thin ones divide the
							' cells.
							Call pch.Line2(684, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(2304, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(9684, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(10584, gh + WC * LineH, 0, LineH, &H0)
							
							pch.DrawWidth = ThinW
							pch.DrawStyle = 0
							Call pch.Line2(1224, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(1764, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(3204, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(4104, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(4464, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(5364, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(5724, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(6624, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(6984, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(7884, gh + WC * LineH, 0, LineH, &H0)
							Call pch.Line2(8784, gh + WC * LineH, 0, LineH, &H0)
							
							' The category label for m is printed only on the category's first
							' row. Each direction has its own set of three labels.
							If k = 1 Then
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 1944
								If l = 1 Then
									Select Case m
										Case 1
											pch.Print(StringHolder.GetString(2634, 1879071737, "뤢"))
										Case 2
											pch.CurrentX = 1944
											pch.Print(StringHolder.GetString(2635, 1879077397, ChrW(&HE279)))
										Case 3
											pch.Print(StringHolder.GetString(2636, 1879071741, "贄"))
									End Select
								ElseIf l = 0 Then 
									Select Case m
										Case 1
											pch.Print(StringHolder.GetString(2637, 1879071729, ChrW(&H2072)))
										Case 2
											pch.CurrentX = 1944
											pch.Print(StringHolder.GetString(2638, 1879077397, ChrW(&HE279)))
										Case 3
											pch.Print(StringHolder.GetString(2639, 1879071733, "駣"))
									End Select
								End If
							End If
							pch.CurrentY = gh + WC * LineH + 55
							LineNo = CInt(AWinfo(0, m, Kai, l, k))
							' WallLine(Kai, 11, LineNo) = -1 chooses which of two prefixes goes
							' before the line number.
							If WallLine(Kai, 11, LineNo) = -1 Then
								S = StringHolder.GetString(2640, 1879071162, "媯媿") & LineNo
							Else
								S = StringHolder.GetString(2641, 1879071172, "ꁱ") & LineNo
							End If
							pch.CurrentX = 2574
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							S = Format$(AWinfo(1, m, Kai, l, k), (StringHolder.GetString(2642, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							' Right alignment: the text starts TextWidth(S) to the left of 3924 so
							' that it ends there. For example, a 400-twip-wide value starts at
							' 3524.
							pch.CurrentX = 3924 - pch.TextWidth(S)
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 4194
							pch.Print(StringHolder.GetString(2643, 1879074540, "⽲"))
							' When AWinfo(5) is 1, the AWinfo(4) value is wrapped in a prefix and
							' suffix and started at 4680 instead of 4734 to make room for them.
							If AWinfo(5, m, Kai, l, k) = 1 Then
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 4680
								pch.Print(StringHolder.GetString(2644, 1879071168, "瘗") & Format$(AWinfo(4, m, Kai, l, k), (StringHolder.GetString(2645, 1879067616, ""))) & StringHolder.GetString(2646, 1879058642, ChrW(&HE6C4)))
							Else
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 4734
								pch.Print(Format$(AWinfo(4, m, Kai, l, k), (StringHolder.GetString(2647, 1879067616, ""))))
							End If
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 5454
							pch.Print(StringHolder.GetString(2648, 1879074540, "⽲"))
							pch.CurrentY = gh + WC * LineH + 55
							S = Format$(AWinfo(2, m, Kai, l, k), (StringHolder.GetString(2649, 1879077401, "")))
							pch.CurrentX = 6444 - pch.TextWidth(S)
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 6714
							pch.Print(StringHolder.GetString(2650, 1879067612, "㌙"))
							pch.CurrentY = gh + WC * LineH + 55
							S = Format$(AWinfo(3, m, Kai, l, k), (StringHolder.GetString(2651, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							pch.CurrentX = 7614 - pch.TextWidth(S)
							pch.Print(S)
							' Between rows of one category, a thin rule from 2304 to 7884 (2304 +
							' 5580) separates them. The last row either closes the category with
							' its subtotals, or, when ACinfo rows for the category follow, draws
							' only that short rule.
							If k < AWcount(m, Kai, l) Then
								Call pch.Line2(2304, gh + (WC + 1) * LineH, 5580, 0, &H0)
							Else
								' HouhouCHK = 1 never prints ACinfo rows, so the subtotals go
								' here. With HouhouCHK = 2 they go here only when ACcount is 0;
								' otherwise the last ACinfo row carries them.
								If HouhouCHK = 1 Or ACcount(m, Kai, l) = 0 Then 
									pch.CurrentY = gh + WC * LineH + 55
									S = Format$(AWPw(m, Kai, l), (StringHolder.GetString(2652, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
									pch.CurrentX = 8694 - pch.TextWidth(S)
									pch.Print(S)
									pch.CurrentY = gh + WC * LineH + 55
									S = Format$(AWPe(m, Kai, l), (StringHolder.GetString(2653, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
									pch.CurrentX = 9594 - pch.TextWidth(S)
									pch.Print(S)
									pch.CurrentY = gh + WC * LineH + 55
									S = Format$(AWP(m, Kai, l), (StringHolder.GetString(2654, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
									pch.CurrentX = 10494 - pch.TextWidth(S)
									pch.Print(S)
									pch.DrawWidth = ThickW
									pch.DrawStyle = 0
									' A thick rule from 1764 to 10584 (1764 + 8820) closes the
									' category, spanning the subtotal columns as well.
									Call pch.Line2(1764, gh + (WC + 1) * LineH, 8820, 0, &H0)
								Else
									pch.DrawWidth = ThickW
									pch.DrawStyle = 0
									Call pch.Line2(2304, gh + (WC + 1) * LineH, 5580, 0, &H0)
								End If
							End If
							WC = WC + 1
						Next 
						' ACinfo rows follow the AWinfo rows of the same category, with the same
						' page-break check and the same cell rulings.
						If HouhouCHK = 2 Then
							For k = 1 To ACcount(m, Kai, l)
								If WC > GyouMax Then
									Call GosubNewPageSub(PP, PKind, pch, S, WC)
									Call HeaderPrint(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), PKind)
									WC = WC + 1
								End If
								'罫線  '
								
								pch.DrawWidth = ThickW
								pch.DrawStyle = 0
								pch.Line2(684, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(2304, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(9684, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(10584, gh + WC * LineH, 0, LineH, &H0)
								pch.DrawWidth = ThinW
								pch.DrawStyle = 0
								pch.Line2(1224, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(1764, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(3204, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(4104, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(4464, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(5364, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(5724, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(6624, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(6984, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(7884, gh + WC * LineH, 0, LineH, &H0)
								pch.Line2(8784, gh + WC * LineH, 0, LineH, &H0)
								' If the category had no AWinfo rows, its label was never printed,
								' so the first ACinfo row prints it.
								If AWcount(m, Kai, l) = 0 Then
									If k = 1 Then
										pch.CurrentY = gh + WC * LineH + 55
										pch.CurrentX = 1944
										If l = 1 Then
											Select Case m
												Case 1
													pch.Print(StringHolder.GetString(2655, 1879071737, "뤢"))
												Case 2
													pch.CurrentX = 1944
													pch.Print(StringHolder.GetString(2656, 1879077397, ChrW(&HE279)))
												Case 3
													pch.Print(StringHolder.GetString(2657, 1879071741, "贄"))
											End Select
										ElseIf l = 0 Then 
											Select Case m
												Case 1
													pch.Print(StringHolder.GetString(2658, 1879071729, ChrW(&H2072)))
												Case 2
													pch.CurrentX = 1944
													pch.Print(StringHolder.GetString(2659, 1879077397, ChrW(&HE279)))
												Case 3
													pch.Print(StringHolder.GetString(2660, 1879071733, "駣"))
											End Select
										End If
									End If
								End If
								LineNo = CInt(ACinfo(0, m, Kai, l, k))
								'裏面の壁の場合プレートが必要'
								If l = 0 And ColLine(Kai, 18, LineNo) = -1 Or l = 1 And ColLine(Kai, 19, LineNo) = -1 Then
									ESymb = StringHolder.GetString(2661, 1879077417, "帄帇帇")
								Else
									ESymb = StringHolder.GetString(2662, 1879048243, "")
								End If
								pch.CurrentY = gh + WC * LineH + 55
								If ColLine(Kai, 17, LineNo) = -1 Then
									S = StringHolder.GetString(2663, 1879071190, "슱승") & LineNo & ESymb
								Else
									S = StringHolder.GetString(2664, 1879071196, "↻") & LineNo & ESymb
								End If
								
								pch.CurrentX = 2574
								pch.Print(S)
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 3564
								
								' ACinfo(1) is printed left-aligned at 3564. The same value is
								' printed again right-aligned at 7614, and the columns between get
								' fixed text.
								pch.Print(Format$(ACinfo(1, m, Kai, l, k), (StringHolder.GetString(2665, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8)))))
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 4194
								pch.Print(StringHolder.GetString(2666, 1879074540, "⽲"))
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 4824
								pch.Print(StringHolder.GetString(2667, 1879074544, ChrW(&H5EE) & ChrW(&H5CE) & "בג"))
								
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 5454
								pch.Print(StringHolder.GetString(2668, 1879074540, "⽲"))
								pch.CurrentY = gh + WC * LineH + 55
								' Fixed text is right-aligned at 6444 the same way the formatted
								' numbers are.
								pch.CurrentX = 6444 - pch.TextWidth(StringHolder.GetString(2669, 1879060911, "攗"))
								S = StringHolder.GetString(2670, 1879060911, "攗")
								pch.Print(StringHolder.GetString(2671, 1879060911, "攗"))
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 6714
								pch.Print(StringHolder.GetString(2672, 1879067612, "㌙"))
								pch.CurrentY = gh + WC * LineH + 55
								S = Format$(ACinfo(1, m, Kai, l, k), (StringHolder.GetString(2673, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
								pch.CurrentX = 7614 - pch.TextWidth(S)
								pch.Print(S)
								If k < ACcount(m, Kai, l) Then
									Call pch.Line2(2304, gh + (WC + 1) * LineH, 5580, 0, &H0)
								Else
									' The last ACinfo row carries the AWPw, AWPe and AWP subtotals
									' of the category. They are printed once, below both the
									' AWinfo and ACinfo rows of the category.
									pch.CurrentY = gh + WC * LineH + 55
									S = Format$(AWPw(m, Kai, l), (StringHolder.GetString(2674, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
									pch.CurrentX = 8694 - pch.TextWidth(S)
									pch.Print(S)
									pch.CurrentY = gh + WC * LineH + 55
									S = Format$(AWPe(m, Kai, l), (StringHolder.GetString(2675, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
									pch.CurrentX = 9594 - pch.TextWidth(S)
									pch.Print(S)
									pch.CurrentY = gh + WC * LineH + 55
									S = Format$(AWP(m, Kai, l), (StringHolder.GetString(2676, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
									pch.CurrentX = 10494 - pch.TextWidth(S)
									pch.Print(S)
									pch.DrawWidth = ThickW
									pch.DrawStyle = 0
									Call pch.Line2(1764, gh + (WC + 1) * LineH, 8820, 0, &H0)
								End If
								WC = WC + 1
							Next 
						End If
					Next 
					' The total row for the floor and direction uses index 0 of AWPw, AWPe and
					' AWP, where the rows above used m = 1 to 3. It sits on the row after the last
					' data row and is closed by a thick rule from 684 to 10584 (684 + 9900).
					pch.CurrentY = gh + WC * LineH + 55
					pch.CurrentX = 1944
					pch.Print(StringHolder.GetString(2677, 1879077425, "홮"))
					'壁量  '
					pch.CurrentY = gh + WC * LineH + 55
					S = Format$(AWPw(0, Kai, l), (StringHolder.GetString(2678, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
					pch.CurrentX = 8694 - pch.TextWidth(S)
					pch.Print(S)
					pch.CurrentY = gh + WC * LineH + 55
					S = Format$(AWPe(0, Kai, l), (StringHolder.GetString(2679, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
					pch.CurrentX = 9594 - pch.TextWidth(S)
					pch.Print(S)
					pch.CurrentY = gh + WC * LineH + 55
					S = Format$(AWP(0, Kai, l), (StringHolder.GetString(2680, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
					pch.CurrentX = 10494 - pch.TextWidth(S)
					pch.Print(S)
					pch.DrawWidth = ThickW
					pch.DrawStyle = 0
					Call pch.Line2(684, gh + (WC + 1) * LineH, 9900, 0, &H0)
					'罫線  '
					Call pch.Line2(684, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(2304, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(9684, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(10584, gh + WC * LineH, 0, LineH, &H0)
					pch.DrawWidth = ThinW
					pch.DrawStyle = 0
					Call pch.Line2(1224, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(1764, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(7884, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(8784, gh + WC * LineH, 0, LineH, &H0)
					WC = WC + 1
				Next 
			Next 
		Else
			'必要壁量算出用　'
			Dim QWix(FloorCount) As Double
			' QWix and QWiy run from 0 to FloorCount and hold the computed centre per floor for
			' directions 0 and 1.
			Dim QWiy(FloorCount) As Double
			
			For Kai = FirstKai To FloorCount
				Dim P1 As Double
				P1 = 0
				'portal frame areaを求める　'
				Dim AWLy As Double
				Dim AWRx As Double
				' Reference offsets on the same scale as the distances below, since a stored value
				' is converted by / 480 * Mod_mm. For example, 960 with Mod_mm = 910 gives 1820.
				' Both are read at FirstKai, so every floor measures from the same reference.
				AWLy = OutArea(FirstKai, 1, 1) / 480 * Mod_mm
				AWRx = OutArea(FirstKai, 0, 0) / 480 * Mod_mm
				
				
				' WC + 1 > GyouMax breaks the page unless at least one row fits after the header.
				' For example, WC = 45 breaks, while WC = 44 puts the header at 44 and the data
				' from 45.
				If WC + 1 > GyouMax Then
					Call GosubNewPageSub(PP, PKind, pch, S, WC)
					Call HeaderPrint2(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), StringHolder.GetString(2681, 1879064364, "ᠢ"), PKind)
					WC = WC + 1
				Else
					Call HeaderPrint2(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), StringHolder.GetString(2682, 1879064364, "ᠢ"), PKind)
					WC = WC + 1
				End If
				
				For l = 0 To 1
					' P1 collects, for this direction only, the summed values of groups whose flag
					' in FukuinoWaColCHK is 1.
					P1 = 0
					
					Select Case l
						Case 0
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 1440
							pch.Print(StringHolder.GetString(2683, 1879064360, "톿"))
						' Direction 1 gets its own header before its rows, with the same spare-row
						' check. Direction 0 uses the header printed before the l loop.
						Case 1
							
							If WC + 1 > GyouMax Then
								Call GosubNewPageSub(PP, PKind, pch, S, WC)
								Call HeaderPrint2(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), StringHolder.GetString(2684, 1879064360, "톿"), PKind)
								WC = WC + 1
							Else
								Call HeaderPrint2(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), StringHolder.GetString(2685, 1879064360, "톿"), PKind)
								WC = WC + 1
							End If
							
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 1440
							pch.Print(StringHolder.GetString(2686, 1879064364, "ᠢ"))
					End Select
					
					
					pch.CurrentY = gh + WC * LineH + 55
					pch.CurrentX = 864
					'階'
					pch.Print(Kai)
					
					' These are parallel arrays with one slot per group: the line number, the
					' kind, the flag, AWinfo(1) and AWinfo(4) of the group's first row, the sums
					' of AWinfo(2) and AWinfo(3), and the distance. Kind 0 comes from AWinfo and
					' kind 1 from ACinfo. The = Nothing initializers reset them on each pass of l;
					' a local declared in a loop body without one would keep the previous
					' direction's arrays.
					Dim FukuinoWaSikkake() As Integer = Nothing
					Dim FukuinoWaAWCHK() As Integer = Nothing
					Dim FukuinoWaColCHK() As Integer = Nothing
					Dim FukuinoWaL() As Double = Nothing
					Dim FukuinoWaW() As Double = Nothing
					Dim FukuinoWaMatomeEnbukei() As Double = Nothing
					Dim FukuinoWaMatomeL() As Double = Nothing
					Dim FukuinoWaMatomewara() As Double = Nothing
					
					
					For m = 1 To 3
						For k = 1 To AWcount(m, Kai, l)
							Dim Enbukei As Integer
							Enbukei = AWinfo(0, m, Kai, l, k)
							
							Dim MatomeATCHK As Boolean
							Dim tekisuu As Integer
							MatomeATCHK = False
							tekisuu = 0
							'既に抽出された偏芯が同じか調べる'
							If FukuinoWaSikkake IsNot Nothing Then
								For f = 0 To FukuinoWaSikkake.Length - 1
									If Enbukei = FukuinoWaSikkake(f) And FukuinoWaAWCHK(f) = 0 Then
										
										FukuinoWaMatomeL(f) += AWinfo(2, m, Kai, l, k)
										FukuinoWaMatomewara(f) += AWinfo(3, m, Kai, l, k)
										MatomeATCHK = True
									End If
								Next 
								' tekisuu is the current length, which is the index a new group
								' will get; it is 0 while the arrays are still Nothing.
								tekisuu = FukuinoWaSikkake.Length
							Else
								tekisuu = 0
							End If
							
							If MatomeATCHK = False Then
								' Every parallel array is grown to the same length here, so any
								' index t is valid in all of them in the loops below.
								ReDim Preserve FukuinoWaSikkake(tekisuu)
								FukuinoWaSikkake(tekisuu) = Enbukei
								ReDim Preserve FukuinoWaAWCHK(tekisuu)
								FukuinoWaAWCHK(tekisuu) = 0
								ReDim Preserve FukuinoWaColCHK(tekisuu)
								If AWinfo(5, m, Kai, l, k) = 1 Then
									FukuinoWaColCHK(tekisuu) = 1
								Else
									FukuinoWaColCHK(tekisuu) = 0
								End If
								ReDim Preserve FukuinoWaL(tekisuu)
								FukuinoWaL(tekisuu) = AWinfo(1, m, Kai, l, k)
								ReDim Preserve FukuinoWaW(tekisuu)
								FukuinoWaW(tekisuu) = AWinfo(4, m, Kai, l, k)
								ReDim Preserve FukuinoWaMatomeL(tekisuu)
								FukuinoWaMatomeL(tekisuu) = AWinfo(2, m, Kai, l, k)
								ReDim Preserve FukuinoWaMatomewara(tekisuu)
								FukuinoWaMatomewara(tekisuu) = AWinfo(3, m, Kai, l, k)
								
								ReDim Preserve FukuinoWaMatomeEnbukei(tekisuu)
								' Direction 0 measures from AWLy back to the wall's ends taken
								' from WallLine columns 1 and 3. Direction 1 measures from AWRx to
								' columns 0 and 2. The group's distance is the mean of the two
								' ends; for example, ends of 3640 and 2730 give 3185.
								If l = 0 Then
									Dim StartDist As Double
									Dim EndDist As Double
									StartDist = AWLy - WallLine(Kai, 1, Enbukei) / 480 * Mod_mm
									EndDist = AWLy - WallLine(Kai, 3, Enbukei) / 480 * Mod_mm
									'平均値の算定'
									
									FukuinoWaMatomeEnbukei(tekisuu) = (StartDist + EndDist) / 2
								Else
									
									Dim StartDist As Double
									Dim EndDist As Double
									StartDist = WallLine(Kai, 0, Enbukei) / 480 * Mod_mm - AWRx
									EndDist = WallLine(Kai, 2, Enbukei) / 480 * Mod_mm - AWRx
									'平均値の算定'
									
									FukuinoWaMatomeEnbukei(tekisuu) = (StartDist + EndDist) / 2
									
									
								End If
							End If
						Next 
					Next 
					' With HouhouCHK = 2, ACinfo rows are grouped the same way as kind 1 groups.
					' An ACinfo row therefore never merges into an AWinfo group on the same line
					' number.
					If HouhouCHK = 2 Then
						'壁要素がある場合'
						For m = 1 To 3
							For k = 1 To ACcount(m, Kai, l)
								Dim Enbukei As Integer
								Enbukei = ACinfo(0, m, Kai, l, k)
								
								Dim MatomeATCHK As Boolean
								Dim tekisuu As Integer
								MatomeATCHK = False
								tekisuu = 0
								'既に抽出された偏芯が同じか調べる'
								If FukuinoWaSikkake IsNot Nothing Then
									For f = 0 To FukuinoWaSikkake.Length - 1
										If Enbukei = FukuinoWaSikkake(f) And FukuinoWaAWCHK(f) = 1 Then
											
											FukuinoWaMatomeL(f) += ACinfo(2, m, Kai, l, k)
											FukuinoWaMatomewara(f) += ACinfo(3, m, Kai, l, k)
											MatomeATCHK = True
										End If
									Next 
									tekisuu = FukuinoWaSikkake.Length
								Else
									tekisuu = 0
								End If
								
								If MatomeATCHK = False Then
									ReDim Preserve FukuinoWaSikkake(tekisuu)
									FukuinoWaSikkake(tekisuu) = Enbukei
									ReDim Preserve FukuinoWaAWCHK(tekisuu)
									FukuinoWaAWCHK(tekisuu) = 1
									ReDim Preserve FukuinoWaColCHK(tekisuu)
									' Kind 1 groups get flag 1, W = 1 and length sum 1, so the
									' value sum starts as ACinfo(1) * 1 * 1, which is ACinfo(1)
									' itself. A later ACinfo row on the same line adds its
									' ACinfo(2) and ACinfo(3) to these sums.
									FukuinoWaColCHK(tekisuu) = 1
									
									ReDim Preserve FukuinoWaL(tekisuu)
									FukuinoWaL(tekisuu) = ACinfo(1, m, Kai, l, k)
									ReDim Preserve FukuinoWaW(tekisuu)
									FukuinoWaW(tekisuu) = 1
									ReDim Preserve FukuinoWaMatomeL(tekisuu)
									FukuinoWaMatomeL(tekisuu) = 1
									ReDim Preserve FukuinoWaMatomewara(tekisuu)
									FukuinoWaMatomewara(tekisuu) = FukuinoWaL(tekisuu) * FukuinoWaW(tekisuu) * FukuinoWaMatomeL(tekisuu)
									
									ReDim Preserve FukuinoWaMatomeEnbukei(tekisuu)
									' Kind 1 distances use a single ColLine point, column 1 or
									' column 0, rather than the mean of two ends.
									If l = 0 Then
										FukuinoWaMatomeEnbukei(tekisuu) = AWLy - ColLine(Kai, 1, Enbukei) / 480 * Mod_mm
										
									Else
										FukuinoWaMatomeEnbukei(tekisuu) = ColLine(Kai, 0, Enbukei) / 480 * Mod_mm - AWRx
										
									End If
								End If
							Next 
						Next 
					End If
					'１つも無かったときの対策'
					If FukuinoWaSikkake Is Nothing Then
						Dim FukuinoWaSikkake2(0) As Integer
						Dim FukuinoWaAWCHK2(0) As Integer
						Dim FukuinoWaColCHK2(0) As Integer
						
						Dim FukuinoWaL2(0) As Double
						Dim FukuinoWaW2(0) As Double
						Dim FukuinoWaMatomeL2(0) As Double
						Dim FukuinoWaMatomewara2(0) As Double
						Dim FukuinoWaMatomeEnbukei2(0) As Double
						
						FukuinoWaSikkake = FukuinoWaSikkake2
						FukuinoWaAWCHK = FukuinoWaAWCHK2
						FukuinoWaColCHK = FukuinoWaColCHK2
						
						FukuinoWaL = FukuinoWaL2
						FukuinoWaW = FukuinoWaW2
						FukuinoWaMatomeL = FukuinoWaMatomeL2
						FukuinoWaMatomewara = FukuinoWaMatomewara2
						FukuinoWaMatomeEnbukei = FukuinoWaMatomeEnbukei2
						
					End If
					
					'まとめた調査方向面積の算出'
					Dim FukuinoWaMatomeArea() As Double
					' A group's moment is its value sum times its distance in thousandths. For
					' example, 2.5 at 3640 gives 2.5 * 3.64 = 9.1. Both kinds use the same
					' formula.
					ReDim FukuinoWaMatomeArea(FukuinoWaSikkake.Length - 1)
					
					For t = 0 To FukuinoWaSikkake.Length - 1
						If FukuinoWaAWCHK(t) = 0 Then
							FukuinoWaMatomeArea(t) = FukuinoWaMatomewara(t) * (FukuinoWaMatomeEnbukei(t) / 1000)
							
							
						Else
							
							FukuinoWaMatomeArea(t) = FukuinoWaMatomewara(t) * (FukuinoWaMatomeEnbukei(t) / 1000)
							
						End If
					Next 
					
					Dim MatomeQWiL As Double
					MatomeQWiL = 0
					'キー要素の重心位置に集約する'
					For t = 0 To FukuinoWaMatomeArea.Length - 1
						' MatomeQWiL sums the moments, while MatomeQWi_area sums the values
						' themselves.
						MatomeQWiL = MatomeQWiL + FukuinoWaMatomeArea(t)
					Next 
					'内外周の合計面積の算出 '
					Dim MatomeQWi_area As Double
					MatomeQWi_area = 0
					For t = 0 To FukuinoWaMatomewara.Length - 1
						MatomeQWi_area = MatomeQWi_area + FukuinoWaMatomewara(t)
						'耐震設計用
						If FukuinoWaColCHK(t) = 1 Then
							P1 = P1 + FukuinoWaMatomewara(t)
						End If
					Next 
					
					'平面重心の算定'
					Dim Heimenjyuushin As Double
					
					Heimenjyuushin = 0
					
					If l = 0 Then
						' Centre = sum of moments / sum of values, or 0 when the sum of values is
						' 0, so no division by zero occurs. For example, 2.5 at 3.64 and 1.5 at
						' 1.82 give 11.83 / 4.0 = 2.9575.
						QWix(Kai) = If(MatomeQWi_area = 0, 0, MatomeQWiL / MatomeQWi_area)
						Heimenjyuushin = QWix(Kai)
					Else
						QWiy(Kai) = If(MatomeQWi_area = 0, 0, MatomeQWiL / MatomeQWi_area)
						Heimenjyuushin = QWiy(Kai)
					End If
					
					Dim QWiL1() As Double
					ReDim QWiL1(FukuinoWaMatomeArea.Length - 1)
					
					Dim MatomeQWiLL As Double
					MatomeQWiLL = 0
					For t = 0 To FukuinoWaMatomeArea.Length - 1
						Dim Length1 As Double
						Length1 = FukuinoWaMatomeEnbukei(t) / 1000
						
						Dim wara As Double
						wara = FukuinoWaMatomewara(t)
						
						' Second moment about the centre: value times squared offset. Continuing
						' the example, 2.5 * (3.64 - 2.9575)^2 = 1.1645 and 1.5 * (1.82 -
						' 2.9575)^2 = 1.9409, so MatomeQWiLL = 3.1054.
						QWiL1(t) = wara * (Length1 - Heimenjyuushin) ^ 2
						MatomeQWiLL = MatomeQWiLL + QWiL1(t)
					Next 
					
					'平面重心の算定'
					If l = 0 Then
						' Direction 0 results go to the X arrays and direction 1 results to the Y
						' arrays, at index Kai, where they remain after this routine returns.
						G_QWiXX(Kai) = MatomeQWiLL
						G_QWiX(Kai) = MatomeQWiL
						G_QWi_X(Kai) = MatomeQWi_area
					Else
						G_QWiYY(Kai) = MatomeQWiLL
						G_QWiY(Kai) = MatomeQWiL
						G_QWi_Y(Kai) = MatomeQWi_area
						
					End If
					
					'罫線
					For t = 0 To FukuinoWaSikkake.Length - 1
						pch.DrawWidth = ThickW
						pch.DrawStyle = 0
						Call pch.Line2(684, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(10584, gh + WC * LineH, 0, LineH, &H0)
						
						pch.DrawWidth = ThinW
						pch.DrawStyle = 0
						Call pch.Line2(1224, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(1764, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(2664, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(3564, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(3924, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(4824, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(5184, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(6084, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(6444, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(7344, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(8064, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(8784, gh + WC * LineH, 0, LineH, &H0)
						Call pch.Line2(9324, gh + WC * LineH, 0, LineH, &H0)
						
						' The centre is printed once, centred on x 9144 in the first row. The
						' per-row horizontal rules skip 8784 to 9324, so that cell stays open
						' across all rows of the block.
						If t = 0 Then
							If l = 0 Then
								'平面重心X
								S = Format$(QWix(Kai), (StringHolder.GetString(2687, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							Else
								S = Format$(QWiy(Kai), (StringHolder.GetString(2688, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							End If
							
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 9144 - pch.TextWidth(S) / 2
							pch.Print(S)
						End If
						
						
						' Kind 0 groups use the WallLine column 11 prefix. Kind 1 groups use the
						' ColLine column 17 prefix and the ESymb suffix, as in the other table.
						If FukuinoWaAWCHK(t) = 0 Then
							pch.CurrentY = gh + WC * LineH + 55
							'耐力壁
							LineNo = FukuinoWaSikkake(t)
							If WallLine(Kai, 11, LineNo) = -1 Then
								S = StringHolder.GetString(2689, 1879071162, "媯媿") & LineNo
							Else
								S = StringHolder.GetString(2690, 1879071172, "ꁱ") & LineNo
							End If
							pch.CurrentX = 2034
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							A = CSng(FukuinoWaL(t))
							S = Format$(A, (StringHolder.GetString(2691, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							pch.CurrentX = 3384 - pch.TextWidth(S)
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 3654
							pch.Print(StringHolder.GetString(2692, 1879074540, "⽲"))
							
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 4104
							' Flag 1 wraps W in a prefix and suffix. Kind 1 rows print W, which is
							' always 1, without them.
							If FukuinoWaColCHK(t) = 1 Then
								pch.Print(StringHolder.GetString(2693, 1879071168, "瘗") & Format$(FukuinoWaW(t), (StringHolder.GetString(2694, 1879067616, ""))) & StringHolder.GetString(2695, 1879058642, ChrW(&HE6C4)))
							Else
								
								pch.Print(Format$(FukuinoWaW(t), (StringHolder.GetString(2696, 1879067616, ""))))
							End If
							
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 4914
							pch.Print(StringHolder.GetString(2697, 1879074540, "⽲"))
							pch.CurrentY = gh + WC * LineH + 55
							S = Format$(FukuinoWaMatomeL(t), (StringHolder.GetString(2698, 1879077401, "")))
							pch.CurrentX = 5904 - pch.TextWidth(S)
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 6174
							pch.Print(StringHolder.GetString(2699, 1879067612, "㌙"))
							pch.CurrentY = gh + WC * LineH + 55
							S = Format$(FukuinoWaMatomewara(t), (StringHolder.GetString(2700, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							pch.CurrentX = 7164 - pch.TextWidth(S)
							pch.Print(S)
							Dim DA As Double
							' The distance is shown divided by 1000, the same value that went into
							' the moment and the second moment.
							DA = FukuinoWaMatomeEnbukei(t) / 1000
							S = Format$(DA, (StringHolder.GetString(2701, 1879067616, "")))
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 8064 - pch.TextWidth(S)
							pch.Print(S)
							DA = FukuinoWaMatomeArea(t)
							S = Format$(DA, (StringHolder.GetString(2702, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 8784 - pch.TextWidth(S)
							pch.Print(S)
							DA = QWiL1(t)
							S = Format$(DA, (StringHolder.GetString(2703, 1879067616, "")))
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 10404 - pch.TextWidth(S)
							pch.Print(S)
							' Horizontal rules from 1764 to 8784 (1764 + 7020) and from 9324 to
							' 10584 (9324 + 1260) close the row, around the open centre cell.
							Call pch.Line2(1764, gh + (WC + 1) * LineH, 7020, 0, &H0)
							Call pch.Line2(9324, gh + (WC + 1) * LineH, 1260, 0, &H0)
							WC = WC + 1
							
							' Checked after the row is drawn, so a group row may land on row 45
							' but never later. The new page repeats the header, the direction
							' label and the floor number before the next group.
							If WC > GyouMax Then
								Call GosubNewPageSub(PP, PKind, pch, S, WC)
								Dim MidashiMoji As String
								MidashiMoji = StringHolder.GetString(2704, 1879048243, "")
								' The header string is chosen the same way as at the start of the
								' block, so continuation pages match the first page.
								If l = 0 Then
									MidashiMoji = StringHolder.GetString(2705, 1879064364, "ᠢ")
								Else
									MidashiMoji = StringHolder.GetString(2706, 1879064360, "톿")
								End If
								
								Call HeaderPrint2(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), MidashiMoji, PKind)
								WC = WC + 1
								Select Case l
									Case 0
										pch.CurrentY = gh + WC * LineH + 55
										pch.CurrentX = 1440
										pch.Print(StringHolder.GetString(2707, 1879064360, "톿"))
									Case 1
										pch.CurrentY = gh + WC * LineH + 55
										pch.CurrentX = 1440
										pch.Print(StringHolder.GetString(2708, 1879064364, "ᠢ"))
								End Select
								
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 864
								'階'
								pch.Print(Kai)
								
							End If
						Else
							
							pch.CurrentY = gh + WC * LineH + 55
							'耐力壁
							LineNo = FukuinoWaSikkake(t)
							
							If l = 0 And ColLine(Kai, 18, LineNo) = -1 Or l = 1 And ColLine(Kai, 19, LineNo) = -1 Then
								ESymb = StringHolder.GetString(2709, 1879077417, "帄帇帇")
							Else
								ESymb = StringHolder.GetString(2710, 1879048243, "")
							End If
							If ColLine(Kai, 17, LineNo) = -1 Then
								S = StringHolder.GetString(2711, 1879071190, "슱승") & LineNo & ESymb
							Else
								S = StringHolder.GetString(2712, 1879071196, "↻") & LineNo & ESymb
							End If
							
							pch.CurrentX = 2034
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							A = CSng(FukuinoWaL(t))
							S = Format$(A, (StringHolder.GetString(2713, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							pch.CurrentX = 3384 - pch.TextWidth(S)
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 3654
							pch.Print(StringHolder.GetString(2714, 1879074540, "⽲"))
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 4104
							pch.Print(Format$(FukuinoWaW(t), (StringHolder.GetString(2715, 1879067616, ""))))
							
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 4914
							pch.Print(StringHolder.GetString(2716, 1879074540, "⽲"))
							pch.CurrentY = gh + WC * LineH + 55
							S = Format$(FukuinoWaMatomeL(t), (StringHolder.GetString(2717, 1879077401, "")))
							pch.CurrentX = 5904 - pch.TextWidth(S)
							pch.Print(S)
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 6174
							pch.Print(StringHolder.GetString(2718, 1879067612, "㌙"))
							pch.CurrentY = gh + WC * LineH + 55
							S = Format$(FukuinoWaMatomewara(t), (StringHolder.GetString(2719, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							pch.CurrentX = 7164 - pch.TextWidth(S)
							pch.Print(S)
							Dim DA As Double
							DA = FukuinoWaMatomeEnbukei(t) / 1000
							S = Format$(DA, (StringHolder.GetString(2720, 1879067616, "")))
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 8064 - pch.TextWidth(S)
							pch.Print(S)
							DA = FukuinoWaMatomeArea(t)
							S = Format$(DA, (StringHolder.GetString(2721, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 8784 - pch.TextWidth(S)
							pch.Print(S)
							DA = QWiL1(t)
							S = Format$(DA, (StringHolder.GetString(2722, 1879067616, "")))
							pch.CurrentY = gh + WC * LineH + 55
							pch.CurrentX = 10404 - pch.TextWidth(S)
							pch.Print(S)
							Call pch.Line2(1764, gh + (WC + 1) * LineH, 7020, 0, &H0)
							Call pch.Line2(9324, gh + (WC + 1) * LineH, 1260, 0, &H0)
							WC = WC + 1
							
							If WC > GyouMax Then
								Call GosubNewPageSub(PP, PKind, pch, S, WC)
								
								Dim MidashiMoji As String
								MidashiMoji = StringHolder.GetString(2723, 1879048243, "")
								If l = 0 Then
									MidashiMoji = StringHolder.GetString(2724, 1879064364, "ᠢ")
								Else
									MidashiMoji = StringHolder.GetString(2725, 1879064360, "톿")
								End If
								
								Call HeaderPrint2(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), MidashiMoji, PKind)
								WC = WC + 1
								Select Case l
									Case 0
										pch.CurrentY = gh + WC * LineH + 55
										pch.CurrentX = 1440
										pch.Print(StringHolder.GetString(2726, 1879064360, "톿"))
									Case 1
										pch.CurrentY = gh + WC * LineH + 55
										pch.CurrentX = 1440
										pch.Print(StringHolder.GetString(2727, 1879064364, "ᠢ"))
								End Select
								
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 864
								'階'
								pch.Print(Kai)
							End If
						End If
						
					Next 
					
					' The summary uses three rows, WC to WC + 2. If the last of them would pass
					' row 45, the whole summary moves to a new page.
					If WC + 2 > GyouMax Then
						Call GosubNewPageSub(PP, PKind, pch, S, WC)
						Dim MidashiMoji As String
						MidashiMoji = StringHolder.GetString(2728, 1879048243, "")
						If l = 0 Then
							MidashiMoji = StringHolder.GetString(2729, 1879064364, "ᠢ")
						Else
							MidashiMoji = StringHolder.GetString(2730, 1879064360, "톿")
						End If
						
						Call HeaderPrint2(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), MidashiMoji, PKind)
						WC = WC + 1
						Select Case l
							Case 0
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 1440
								pch.Print(StringHolder.GetString(2731, 1879064360, "톿"))
							Case 1
								pch.CurrentY = gh + WC * LineH + 55
								pch.CurrentX = 1440
								pch.Print(StringHolder.GetString(2732, 1879064364, "ᠢ"))
						End Select
						
						pch.CurrentY = gh + WC * LineH + 55
						pch.CurrentX = 864
						'階'
						pch.Print(Kai)
					End If
					
					pch.CurrentY = gh + WC * LineH + 55
					pch.CurrentX = 1944
					' Row WC holds the total of values, the sum of moments and the sum of second
					' moments. Row WC + 1 holds the total minus P1, and row WC + 2 holds P1.
					pch.Print(StringHolder.GetString(2733, 1879074716, "ᓠ黁ᓣ"))
					pch.CurrentY = gh + WC * LineH + 55
					S = StringHolder.GetString(2734, 1879077429, "郢郁")
					pch.CurrentX = 5994 - pch.TextWidth(S)
					pch.Print(S)
					pch.CurrentY = gh + WC * LineH + 55
					pch.CurrentX = 6174
					pch.Print(StringHolder.GetString(2735, 1879067612, "㌙"))
					pch.CurrentY = gh + WC * LineH + 55
					S = Format$(MatomeQWi_area, (StringHolder.GetString(2736, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
					pch.CurrentX = 7164 - pch.TextWidth(S)
					pch.Print(S)
					
					Dim DA2 As Double
					DA2 = 0
					
					DA2 = P1
					Dim P2 As Double
					' P2 is the summed value of the groups whose flag is not 1, since P1 holds
					' those whose flag is 1.
					P2 = MatomeQWi_area - P1
					
					pch.CurrentY = gh + (WC + 1) * LineH + 55
					S = StringHolder.GetString(2737, 1879067016, "捼捙")
					pch.CurrentX = 5994 - pch.TextWidth(S)
					pch.Print(S)
					pch.CurrentY = gh + (WC + 1) * LineH + 55
					pch.CurrentX = 6174
					pch.Print(StringHolder.GetString(2738, 1879067612, "㌙"))
					pch.CurrentY = gh + (WC + 1) * LineH + 55
					S = Format$(P2, (StringHolder.GetString(2739, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
					pch.CurrentX = 7164 - pch.TextWidth(S)
					pch.Print(S)
					
					pch.CurrentY = gh + (WC + 2) * LineH + 55
					S = StringHolder.GetString(2740, 1879077435, "覈覿")
					pch.CurrentX = 5994 - pch.TextWidth(S)
					pch.Print(S)
					pch.CurrentY = gh + (WC + 2) * LineH + 55
					pch.CurrentX = 6174
					pch.Print(StringHolder.GetString(2741, 1879067612, "㌙"))
					pch.CurrentY = gh + (WC + 2) * LineH + 55
					S = Format$(DA2, (StringHolder.GetString(2742, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
					pch.CurrentX = 7164 - pch.TextWidth(S)
					pch.Print(S)
					
					pch.CurrentY = gh + WC * LineH + 55
					S = StringHolder.GetString(2743, 1879077441, "톜퉽")
					pch.CurrentX = 7974 - pch.TextWidth(S)
					pch.Print(S)
					DA2 = MatomeQWiL
					pch.CurrentY = gh + WC * LineH + 55
					S = Format$(DA2, (StringHolder.GetString(2744, 1879058768, ChrW(&HE4C5) & ChrW(&HE4D8) & ChrW(&HE4C7) & ChrW(&HE4C8))))
					pch.CurrentX = 8784 - pch.TextWidth(S)
					pch.Print(S)
					pch.CurrentY = gh + WC * LineH + 55
					S = StringHolder.GetString(2745, 1879077441, "톜퉽")
					pch.CurrentX = 9234 - pch.TextWidth(S)
					pch.Print(S)
					
					
					DA2 = MatomeQWiLL
					pch.CurrentY = gh + WC * LineH + 55
					S = Format$(DA2, (StringHolder.GetString(2746, 1879067616, "")))
					pch.CurrentX = 10404 - pch.TextWidth(S)
					pch.Print(S)
					
					
					'外周罫線
					pch.DrawWidth = ThickW
					pch.DrawStyle = 0
					' A thick rule at the top of row WC + 3 closes the three summary rows from 684
					' to 10584. Each summary row draws its own side rules before WC advances.
					Call pch.Line2(684, gh + (WC + 3) * LineH, 9900, 0, &H0)
					Call pch.Line2(684, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(10584, gh + WC * LineH, 0, LineH, &H0)
					
					
					'内部罫線
					pch.DrawWidth = ThinW
					pch.DrawStyle = 0
					' A thin rule from 8784 to 10044 closes the open centre cell left by the group
					' rows.
					Call pch.Line2(8784, gh + WC * LineH, 1260, 0, &H0)
					Call pch.Line2(1224, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(5184, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(6084, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(6444, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(7344, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(8064, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(8784, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(9324, gh + WC * LineH, 0, LineH, &H0)
					WC = WC + 1
					pch.DrawWidth = ThickW
					pch.DrawStyle = 0
					
					Call pch.Line2(684, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(10584, gh + WC * LineH, 0, LineH, &H0)
					'内部罫線
					pch.DrawWidth = ThinW
					pch.DrawStyle = 0
					' A thin rule from 5184 to 6444 (5184 + 1260) separates the label cells of the
					' second and third summary rows.
					Call pch.Line2(5184, gh + WC * LineH, 1260, 0, &H0)
					Call pch.Line2(1224, gh + WC * LineH, 0, LineH, &H0)
					
					Call pch.Line2(5184, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(6084, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(6444, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(7344, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(8064, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(8784, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(9324, gh + WC * LineH, 0, LineH, &H0)
					WC = WC + 1
					pch.DrawWidth = ThickW
					pch.DrawStyle = 0
					Call pch.Line2(684, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(10584, gh + WC * LineH, 0, LineH, &H0)
					'内部罫線
					pch.DrawWidth = ThinW
					pch.DrawStyle = 0
					Call pch.Line2(5184, gh + WC * LineH, 1260, 0, &H0)
					Call pch.Line2(1224, gh + WC * LineH, 0, LineH, &H0)
					
					Call pch.Line2(5184, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(6084, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(6444, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(7344, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(8064, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(8784, gh + WC * LineH, 0, LineH, &H0)
					Call pch.Line2(9324, gh + WC * LineH, 0, LineH, &H0)
					WC = WC + 1
					' After the summary, a page break is taken if WC has passed 45. This header
					' always gets the same string, whatever l is.
					If WC > GyouMax Then
						Call GosubNewPageSub(PP, PKind, pch, S, WC)
						Call HeaderPrint2(pch, CShort(WC), CShort(LineH), CShort(ThickW), CShort(ThinW), StringHolder.GetString(2747, 1879064360, "톿"), PKind)
						WC = WC + 1
					End If
				Next 
			Next Kai
			
		End If
		
	End Sub
End Module
