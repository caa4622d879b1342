Partial Friend Class frmGeneral
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Load handler: it sets up the snow buttons, overlays and combo lists, calls RD_INIT, and then
	''' branches on TableCHK. When TableCHK is True, stored module-level values are copied into the
	''' controls; otherwise the controls are reset to an unselected state. CommandOK_Click does the
	''' reverse mapping, so any value encoding changed here must be changed there too.
	''' </summary>
	Private Sub frmGeneral_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Opt_snow is sized to two slots and filled from the designer fields so later code can
		' index it; this must run before the AddHandler loop and before Opt_snow(0) or Opt_snow(1)
		' is used here or in CommandOK_Click.
		ReDim Opt_snow(1)
		Opt_snow(0) = _Opt_snow_0
		Opt_snow(1) = _Opt_snow_1
		
		Dim i As Integer
		' Opt_snow_CheckedChanged has no Handles clause, so this loop is the only thing connecting
		' both snow buttons to it; without it, Text_snow would not follow the buttons.
		For i = 0 To 1
			AddHandler Opt_snow(i).CheckedChanged, AddressOf Me.Opt_snow_CheckedChanged
		Next i
		
		Me.Top = 0
		' The Frame_nF boxes are made visible briefly while each NGBn takes its frame's Left and
		' Top, so the two boxes overlay each other exactly; the branches below and the floor
		' handlers then choose which one of each pair is shown.
		Frame_1F.Visible = True
		Frame_2F.Visible = True
		Frame_3F.Visible = True
		NGB1.Left = Frame_1F.Left
		NGB2.Left = Frame_2F.Left
		NGB3.Left = Frame_3F.Left
		NGB1.Top = Frame_1F.Top
		NGB2.Top = Frame_2F.Top
		NGB3.Top = Frame_3F.Top
		Frame_1F.Visible = False
		Frame_2F.Visible = False
		Frame_3F.Visible = False
		
		' LA_1 and LA_3 take the positions of Label20 and Label19, so each pair shares one spot;
		' the handlers hide both members of each pair.
		LA_1.Top = Label20.Top
		LA_1.Left = Label20.Left
		LA_3.Top = Label19.Top
		LA_3.Left = Label19.Left
		
		' Items go in at fixed indexes; the restore branch finds the stored Homeinfo text by
		' comparing it exactly with these item strings, so changing an item's text stops older
		' stored values from being found.
		ComboYnam.Items.Clear()
		ComboYnam.Items.Insert(0, StringHolder.GetString(493, 1879053604, "桘螎"))
		ComboYnam.Items.Insert(1, StringHolder.GetString(494, 1879053610, ChrW(&HE1C6) & "ﮯ"))
		ComboYnam.Items.Insert(2, StringHolder.GetString(495, 1879053616, "⒘" & ChrW(&H18FC)))
		ComboYnam.Items.Insert(3, StringHolder.GetString(496, 1879053622, "ꙉ铩"))
		ComboYnam.Items.Insert(4, StringHolder.GetString(497, 1879053628, "ཥ㴠"))
		ComboYnam.Items.Insert(5, StringHolder.GetString(498, 1879053634, ChrW(&HF0E6) & "禍"))
		ComboYnam.Items.Insert(6, StringHolder.GetString(499, 1879053640, "ᙧ㹥"))
		
		' ComboYno is cleared and not filled in this file; the search for Homeinfo(3) runs over
		' whatever items it holds after ComboYnam_SelectedIndexChanged is called below.
		ComboYno.Items.Clear()
		
		Combo_Roof.Items.Clear()
		Combo_Roof.Items.Insert(0, StringHolder.GetString(500, 1879054458, "렯뉢ィぅゐづꢝ"))
		Combo_Roof.Items.Insert(1, StringHolder.GetString(501, 1879054474, ""))
		Combo_Roof.Items.Insert(2, StringHolder.GetString(502, 1879054484, ""))
		Combo_Roof.Items.Insert(3, StringHolder.GetString(503, 1879054494, ""))
		Combo_Roof.Items.Insert(4, StringHolder.GetString(504, 1879051285, "犤犔భ"))
		
		Combo_Wall.Items.Clear()
		Combo_Wall.Items.Insert(0, StringHolder.GetString(505, 1879054508, ""))
		Combo_Wall.Items.Insert(1, StringHolder.GetString(506, 1879054538, "덿밶뵴벢᭯풹풚풮뗭벨"))
		Combo_Wall.Items.Insert(2, StringHolder.GetString(507, 1879054560, "坼堳墤N奱墩と凯墪〄ワG"))
		Combo_Wall.Items.Insert(3, StringHolder.GetString(508, 1879051285, "犤犔భ"))
		
		' RD_INIT runs after the combos are filled and before any stored value reaches the
		' controls.
		RD_INIT()
		
		Dim i1 As Object
		Dim i2 As Object
		Dim i3 As Object
		Dim i4 As Object
		' CommandOK_Click sets TableCHK to True, so opening the form again after OK takes this
		' branch and shows the values just saved.
		If TableCHK = True Then
			C_BOO = True
			
			' ProCHK 0 selects Opt_M1 and any other value selects Opt_M2; CommandOK_Click writes
			' only 0 or 1.
			If ProCHK = 0 Then
				Opt_M1.Checked = True
			Else
				Opt_M2.Checked = True
			End If
			
			' HouhouCHK 1 selects Opt_P1 and any other value selects Opt_p2; CommandOK_Click
			' writes 1 or 2.
			If HouhouCHK = 1 Then
				Opt_P1.Checked = True
			Else
				Opt_p2.Checked = True
			End If
			
			Txt_M.Text = CStr(Mod_mm)
			Txt_Hnam.Text = Homeinfo(0)
			Txt_Add.Text = Homeinfo(1)
			Irainame.Text = Homeinfo(6)
			
			' A combo is searched only when its Homeinfo entry differs from the StringHolder
			' string, and the first item with equal text is selected. For example, Homeinfo(4)
			' equal to the text of Combo_Roof item 2 gives SelectedIndex 2. When nothing matches,
			' the selection is left as it was.
			If Homeinfo(2) <> StringHolder.GetString(509, 1879048243, "") Then
				For i1 = 0 To ComboYnam.Items.Count - 1 Step 1
					If ComboYnam.Items.Item(CInt(i1)).ToString = Homeinfo(2) Then
						ComboYnam.SelectedIndex = i1
						Exit For
					End If
				Next i1
			End If
			
			' The handler is called directly so that ComboYno reflects the restored ComboYnam
			' selection before Homeinfo(3) is searched for; doing the ComboYno search first would
			' match against the list as it stood before.
			ComboYnam_SelectedIndexChanged(ComboYnam, New System.EventArgs())
			
			If Homeinfo(3) <> StringHolder.GetString(510, 1879048243, "") Then
				For i2 = 0 To ComboYno.Items.Count - 1 Step 1
					If ComboYno.Items.Item(CInt(i2)).ToString = Homeinfo(3) Then
						ComboYno.SelectedIndex = i2
						Exit For
					End If
				Next i2
			End If
			
			If Homeinfo(4) <> StringHolder.GetString(511, 1879048243, "") Then
				For i3 = 0 To Combo_Roof.Items.Count - 1 Step 1
					If Combo_Roof.Items.Item(CInt(i3)).ToString = Homeinfo(4) Then
						Combo_Roof.SelectedIndex = i3
						Exit For
					End If
				Next i3
			End If
			
			If Homeinfo(5) <> StringHolder.GetString(512, 1879048243, "") Then
				For i4 = 0 To Combo_Wall.Items.Count - 1 Step 1
					If Combo_Wall.Items.Item(CInt(i4)).ToString = Homeinfo(5) Then
						Combo_Wall.SelectedIndex = i4
						Exit For
					End If
				Next i4
			End If
			
			' Syunkou 1 selects Opt_Old9 and any other value selects Opt_Old10; CommandOK_Click
			' writes 1 or 2.
			If Syunkou = 1 Then
				Opt_Old9.Checked = True
			Else
				Opt_Old10.Checked = True
			End If
			
			' Htairyoku 2 checks RD2 and any other value checks RD1. Changing RD2.Checked raises
			' RD2_CheckedChanged, which itself sets Htairyoku and rearranges the NGB boxes.
			If Htairyoku = 2 Then
				RD1.Checked = False
				RD2.Checked = True
			Else
				RD1.Checked = True
				RD2.Checked = False
			End If
			
			' Under Htairyoku 1 the Frame_nF boxes are shown, otherwise the NGBn boxes. One floor
			' hides all of them, two floors shows the first, and three floors shows the first two;
			' the third box is not shown here. Checking Opt_nF also raises its own CheckedChanged
			' handler.
			Select Case FloorCount
				Case 1
					Opt_1F.Checked = True
					If Htairyoku = 1 Then
						Frame_1F.Visible = False
						Frame_2F.Visible = False
						Frame_3F.Visible = False
						NGB1.Visible = False
						NGB2.Visible = False
						NGB3.Visible = False
					Else
						NGB1.Visible = False
						NGB2.Visible = False
						NGB3.Visible = False
						Frame_1F.Visible = False
						Frame_2F.Visible = False
						Frame_3F.Visible = False
					End If
					' CheckSRC still holds its earlier state at this point, because SRC is applied
					' to it only further down.
					CheckSRC.Visible = False
					If Htairyoku = 2 AndAlso CheckSRC.Checked = True Then
						Text_area1.Visible = True
						lbl_area1_1.Visible = True
						lbl_area1_2.Visible = True
					Else
						Text_area1.Visible = False
						lbl_area1_1.Visible = False
						lbl_area1_2.Visible = False
					End If
				Case 2
					Opt_2F.Checked = True
					If Htairyoku = 1 Then
						Frame_1F.Visible = True
						Frame_2F.Visible = False
						Frame_3F.Visible = False
						NGB1.Visible = False
						NGB2.Visible = False
						NGB3.Visible = False
					Else
						NGB1.Visible = True
						NGB2.Visible = False
						NGB3.Visible = False
						Frame_1F.Visible = False
						Frame_2F.Visible = False
						Frame_3F.Visible = False
					End If
					CheckSRC.Visible = True
					If Htairyoku = 2 Then
						' With CheckSRC checked, NGB1 gives way to Text_area1 and its labels in
						' the same place.
						If CheckSRC.Checked = True Then
							NGB1.Visible = False
							Text_area1.Visible = True
							lbl_area1_1.Visible = True
							lbl_area1_2.Visible = True
						Else
							Text_area1.Visible = False
							lbl_area1_1.Visible = False
							lbl_area1_2.Visible = False
						End If
					Else
						Text_area1.Visible = False
						lbl_area1_1.Visible = False
						lbl_area1_2.Visible = False
					End If
				Case 3
					Opt_3F.Checked = True
					If Htairyoku = 1 Then
						Frame_1F.Visible = True
						Frame_2F.Visible = True
						Frame_3F.Visible = False
						NGB1.Visible = False
						NGB2.Visible = False
						NGB3.Visible = False
					Else
						NGB1.Visible = True
						NGB2.Visible = True
						NGB3.Visible = False
						Frame_1F.Visible = False
						Frame_2F.Visible = False
						Frame_3F.Visible = False
					End If
					CheckSRC.Visible = True
					If Htairyoku = 2 Then
						If CheckSRC.Checked = True Then
							NGB1.Visible = False
							Text_area1.Visible = True
							lbl_area1_1.Visible = True
							lbl_area1_2.Visible = True
						Else
							Text_area1.Visible = False
							lbl_area1_1.Visible = False
							lbl_area1_2.Visible = False
						End If
					Else
						Text_area1.Visible = False
						lbl_area1_1.Visible = False
						lbl_area1_2.Visible = False
					End If
			End Select
			
			' CommandOK_Click stores SRC as exactly 1.2F or 1.0F. The comparison uses the same
			' Single literal, so a saved 1.2F checks CheckSRC and any other value unchecks it.
			If SRC = 1.2F Then
				CheckSRC.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			
			' CommandOK_Click stores 0 when no weight option was checked; 0 matches no Case here,
			' so every button stays as it is.
			Select Case Omosa
				Case 1
					Opt_L.Checked = True
				Case 2
					Opt_H.Checked = True
				Case 3
					Opt_HH.Checked = True
			End Select
			
			' Z is matched against the Single literals written by CommandOK_Click, and any other
			' value falls to Opt_Z12 with Z shown in TextZ. For example, Z = 1.1 checks Opt_Z12
			' and sets TextZ to 1.1, and that assignment raises TextZ_TextChanged, which enforces
			' the range 1.0 to 1.2.
			Select Case Z
				Case 1.0F
					Opt_Z10.Checked = True
				Case 0.9F
					Opt_Z09.Checked = True
				Case 0.8F
					Opt_Z08.Checked = True
				Case 0.7F
					Opt_Z07.Checked = True
				Case Else
					Opt_Z12.Checked = True
					TextZ.Visible = True
					TextZ.Text = CStr(Z)
			End Select
			
			' Jiban 1 selects Opt_F10 and any other value selects Opt_F15; Text_Jiban is not
			' refilled here.
			If Jiban <> 1 Then
				Opt_F15.Checked = True
			Else
				Opt_F10.Checked = True
			End If
			
			' Under Htairyoku 1, Keijo(n) = 1 picks Opt_Kn1 and any other value picks Opt_Kn0, for
			' each floor that FloorCount reaches. Under Htairyoku 2, values 1 to 3 pick NGBn_1 to
			' NGBn_3 and anything else leaves the group unchanged; Keijo(2) is used there only for
			' three floors.
			If Htairyoku = 1 Then
				If Keijo(1) = 1 Then
					Opt_K11.Checked = True
				Else
					Opt_K10.Checked = True
				End If
				If FloorCount >= 2 Then
					If Keijo(2) = 1 Then
						Opt_K21.Checked = True
					Else
						Opt_K20.Checked = True
					End If
				End If
				If FloorCount = 3 Then
					If Keijo(3) = 1 Then
						Opt_K31.Checked = True
					Else
						Opt_K30.Checked = True
					End If
				End If
			ElseIf Htairyoku = 2 Then
				Select Case Keijo(1)
					Case 1
						NGB1_1.Checked = True
					Case 2
						NGB1_2.Checked = True
					Case 3
						NGB1_3.Checked = True
				End Select
				If FloorCount = 3 Then
					Select Case Keijo(2)
						Case 1
							NGB2_1.Checked = True
						Case 2
							NGB2_2.Checked = True
						Case 3
							NGB2_3.Checked = True
					End Select
				End If
			End If
			
			' Sekisetu is stored as a hundredth of the Text_snow number, so 0.5 is shown as 50 and
			' CommandOK_Click divides by 100 again. Checking Opt_snow(1) raises the shared snow
			' handler, which shows Text_snow.
			If Sekisetu = 0 Then
				Opt_snow(0).Checked = True
			Else
				Opt_snow(1).Checked = True
				Text_snow.Text = CStr(Sekisetu * 100)
			End If
			
			Select Case Setsugou
				Case 1
					Opt_JJ1.Checked = True
				Case 2
					Opt_JJ2.Checked = True
				Case 3
					Opt_JJ3.Checked = True
				Case 4
					Opt_JJ4.Checked = True
			End Select
			
			Select Case Kiso
				Case 1
					Opt_F1.Checked = True
				Case 2
					Opt_F2.Checked = True
				Case 3
					Opt_F3.Checked = True
			End Select
			
			' Yuka is a Single holding 1, 2 or 3 from CommandOK_Click; 0 matches no Case.
			Select Case Yuka
				Case 1.0F
					Opt_S1.Checked = True
				Case 2.0F
					Opt_S2.Checked = True
				Case 3.0F
					Opt_S3.Checked = True
			End Select
			
			If M4open = True Then
				M4nuke.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				M4nuke.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			
			If Column = 1 Then
				Opt_C140.Checked = True
			Else
				Opt_C150.Checked = True
			End If
			
			InvY.Text = TsY
			InvM.Text = TsM
			InvD.Text = TsD
			
			' This uses the same condition as CommandOK_Click: Area1 is shown only under Htairyoku
			' 2 with CheckSRC checked, and otherwise the text becomes 0.
			If Htairyoku = 2 Then
				If CheckSRC.Checked = True Then
					Text_area1.Text = CStr(Area1)
				Else
					Text_area1.Text = CStr(0)
				End If
			Else
				Text_area1.Text = CStr(0)
			End If
			
		Else
			
			' With no stored set, both Opt_P buttons and both RD buttons are cleared so that no
			' choice is preselected. Opt_2F_CheckedChanged and Opt_3F_CheckedChanged take their
			' separate short path while neither RD button is checked.
			Opt_P1.Checked = False
			Opt_p2.Checked = False
			Frame_3F.Visible = False
			Text_snow.Visible = False
			_Label3_1.Visible = False
			Text_Jiban.Visible = False
			CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked
			Text_area1.Visible = False
			lbl_area1_1.Visible = False
			lbl_area1_2.Visible = False
			
			M4nuke.CheckState = System.Windows.Forms.CheckState.Unchecked
			
			RD1.Checked = False
			RD2.Checked = False
			
			Label19.Visible = False
			Label20.Visible = False
			
			Frame_1F.Visible = False
			Frame_2F.Visible = False
			NGB1_1.Checked = False
			NGB2_1.Checked = False
			NGB3_1.Checked = False
			
		End If
		
	End Sub
	
	
	''' <summary>
	''' The OK handler reads every control back into the module-level values using the same
	''' encodings that Load expects. Each option group stores 0 when none of its buttons is checked.
	''' It then sets TableCHK, clears SaveCHK, calls MenuTrue and closes the form.
	''' </summary>
	Private Sub CommandOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandOK.Click
		If Opt_M1.Checked Then ProCHK = 0 Else ProCHK = 1
		If Opt_P1.Checked Then HouhouCHK = 1 Else HouhouCHK = 2
		
		' Val reads only the leading number, so text that does not start with a number gives 0.
		Mod_mm = Val(Txt_M.Text)
		Homeinfo(0) = Txt_Hnam.Text
		Homeinfo(1) = Txt_Add.Text
		Homeinfo(2) = ComboYnam.Text
		Homeinfo(3) = ComboYno.Text
		Homeinfo(4) = Combo_Roof.Text
		Homeinfo(5) = Combo_Wall.Text
		Homeinfo(6) = Irainame.Text
		
		If Opt_Old9.Checked Then Syunkou = 1 Else Syunkou = 2
		' When neither RD button is checked, as on a fresh form, this stores Htairyoku 1.
		If RD2.Checked Then Htairyoku = 2 Else Htairyoku = 1
		
		If Opt_1F.Checked Then
			FloorCount = 1
		ElseIf Opt_2F.Checked Then
			FloorCount = 2
		ElseIf Opt_3F.Checked Then
			FloorCount = 3
		Else
			FloorCount = 0
		End If
		
		If CheckSRC.Checked Then SRC = 1.2F Else SRC = 1.0F
		
		If Opt_L.Checked Then
			Omosa = 1
		ElseIf Opt_H.Checked Then
			Omosa = 2
		ElseIf Opt_HH.Checked Then
			Omosa = 3
		Else
			Omosa = 0
		End If
		
		If Opt_Z10.Checked Then
			Z = 1.0F
		ElseIf Opt_Z09.Checked Then
			Z = 0.9F
		ElseIf Opt_Z08.Checked Then
			Z = 0.8F
		ElseIf Opt_Z07.Checked Then
			Z = 0.7F
		Else
			' With no fixed option checked, Z comes from TextZ through Val, so a blank TextZ gives
			' 0.
			Z = Val(TextZ.Text)
		End If
		
		' Text_Jiban is read only when Opt_F15 is checked; otherwise Jiban is 1, which is the
		' value Load tests to choose Opt_F10.
		If Opt_F15.Checked Then Jiban = Val(Text_Jiban.Text) Else Jiban = 1
		
		'形状の選択が出ていない階 (1階は平屋のとき、2階は3階建てでないとき、3階はいつも) は 1
		Keijo(2) = 1
		Keijo(3) = 1
		' Under Htairyoku 1, Opt_K11 gives 1 and anything else gives 2. Otherwise NGB_Keijo is
		' used, and it gives 0 when nothing in the group is checked.
		If Htairyoku = 1 Then
			If Opt_K11.Checked Then Keijo(1) = 1 Else Keijo(1) = 2
			If FloorCount = 3 Then
				If Opt_K21.Checked Then Keijo(2) = 1 Else Keijo(2) = 2
			End If
		Else
			Keijo(1) = NGB_Keijo(NGB1_1, NGB1_2, NGB1_3)
			If FloorCount = 3 Then Keijo(2) = NGB_Keijo(NGB2_1, NGB2_2, NGB2_3)
		End If
		' This has to come after the branches above. For example, one floor under Htairyoku 2 with
		' NGB1_3 checked first stores 3 and then ends with 1.
		If FloorCount = 1 Then Keijo(1) = 1
		
		' For example, Text_snow 30 gives Sekisetu 0.3, and Load multiplies it back to 30.
		If Opt_snow(1).Checked Then Sekisetu = Val(Text_snow.Text) / 100 Else Sekisetu = 0
		
		If Opt_JJ1.Checked Then
			Setsugou = 1
		ElseIf Opt_JJ2.Checked Then
			Setsugou = 2
		ElseIf Opt_JJ3.Checked Then
			Setsugou = 3
		ElseIf Opt_JJ4.Checked Then
			Setsugou = 4
		Else
			Setsugou = 0
		End If
		
		If Opt_F1.Checked Then
			Kiso = 1
		ElseIf Opt_F2.Checked Then
			Kiso = 2
		ElseIf Opt_F3.Checked Then
			Kiso = 3
		Else
			Kiso = 0
		End If
		
		If Opt_S1.Checked Then
			Yuka = 1.0F
		ElseIf Opt_S2.Checked Then
			Yuka = 2.0F
		ElseIf Opt_S3.Checked Then
			Yuka = 3.0F
		Else
			Yuka = 0
		End If
		
		M4open = M4nuke.Checked
		If Opt_C140.Checked Then Column = 1 Else Column = 2
		
		TsY = InvY.Text
		TsM = InvM.Text
		TsD = InvD.Text
		
		' Area1 is kept only under the same condition Load uses to show it, and is stored as 0
		' otherwise.
		If Htairyoku = 2 And CheckSRC.Checked Then Area1 = Val(Text_area1.Text) Else Area1 = 0
		
		' TableCHK makes the next Load take the restore branch; SaveCHK is cleared and MenuTrue is
		' called before the form closes.
		TableCHK = True
		SaveCHK = False
		MenuTrue()
		Me.Close()
	End Sub
	
	
	''' <summary>1, 2 or 3 for the checked one of a floor's shape buttons (NGB1..3), 0 for none.</summary>
	Private Function NGB_Keijo(ByVal b1 As RadioButton, ByVal b2 As RadioButton, ByVal b3 As RadioButton) As Short
		' The buttons are tested in the order b1, b2, b3 and the first checked one decides the
		' result.
		If b1.Checked Then Return 1
		If b2.Checked Then Return 2
		If b3.Checked Then Return 3
		Return 0
	End Function
	
    
    ''' <summary>
    ''' Each of these label clicks opens another form with ShowDialog, so this form waits until that
    ''' one is closed.
    ''' </summary>
    Private Sub Label_M3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label_M3.Click
		Maru3.ShowDialog()
	End Sub
	
	
	Private Sub Label_M4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label_M4.Click
		Maru4.ShowDialog()
	End Sub
	
	
	Private Sub Label_M5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label_M5.Click
		Maru5.ShowDialog()
	End Sub
	
	
	Private Sub Label_M6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label_M6.Click
		Maru6.ShowDialog()
	End Sub
	
	
	Private Sub Label_M7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label_M7.Click
		Maru7.ShowDialog()
	End Sub
	
	
	Private Sub Label_M8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label_M8.Click
		Maru8.ShowDialog()
	End Sub
	
	
	''' <summary>
	''' CheckedChanged fires on both checking and unchecking, so the work is done only when the
	''' sender becomes checked. For one floor, CheckSRC is unchecked and hidden and Opt_JJ3 is
	''' disabled.
	''' </summary>
	Private Sub Opt_1F_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_1F.CheckedChanged
		If eventSender.Checked Then
			If Opt_1F.Checked Then
				CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked
				CheckSRC.Visible = False
				Text_area1.Visible = False
				lbl_area1_1.Visible = False
				lbl_area1_2.Visible = False
				Label19.Visible = False
				Label20.Visible = False
				Frame_1F.Visible = False
				Frame_2F.Visible = False
				Frame_3F.Visible = False
				Opt_JJ3.Enabled = False
				
				' Before Opt_JJ3 is left disabled, a selection on it is moved to Opt_JJ4, so
				' Setsugou cannot be saved as 3 from this state.
				If Opt_JJ3.Checked = True Then
					Opt_JJ4.Checked = True
				End If
				
				' The NGB and LA boxes are hidden only under Htairyoku 2; under any other value
				' the Frame boxes hidden above are the ones that were in play.
				If Htairyoku = 2 Then
					NGB1.Visible = False
					NGB2.Visible = False
					NGB3.Visible = False
					LA_1.Visible = False
					LA_2.Visible = False
					LA_3.Visible = False
				End If
				
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' While neither RD button is checked, only CheckSRC and the area fields are updated.
	''' Otherwise, on becoming checked, the first-floor box is shown unless CheckSRC is checked, the
	''' other boxes are hidden, and Opt_JJ3 is enabled again after Opt_1F disabled it.
	''' </summary>
	Private Sub Opt_2F_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_2F.CheckedChanged
		
		If RD1.Checked = False And RD2.Checked = False Then
			
			CheckSRC.Visible = True
			If Htairyoku = 2 Then
				If CheckSRC.Checked = True Then
					Text_area1.Visible = True
					lbl_area1_1.Visible = True
					lbl_area1_2.Visible = True
				Else
					Text_area1.Visible = False
					lbl_area1_1.Visible = False
					lbl_area1_2.Visible = False
				End If
			Else
				Text_area1.Visible = False
				lbl_area1_1.Visible = False
				lbl_area1_2.Visible = False
			End If
			
		Else
			If eventSender.Checked Then
				If Opt_2F.Checked Then
					
					If CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked Then
						Frame_1F.Visible = True
					Else
						Frame_1F.Visible = False
					End If
					Frame_2F.Visible = False
					Frame_3F.Visible = False
					
					If Htairyoku = 2 Then
						If CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked Then
							NGB1.Visible = True
						Else
							NGB1.Visible = False
						End If
						
						NGB2.Visible = False
						NGB3.Visible = False
						LA_1.Visible = False
						LA_2.Visible = False
						LA_3.Visible = False
					End If
					
					CheckSRC.Visible = True
					If Htairyoku = 2 Then
						If CheckSRC.Checked = True Then
							Text_area1.Visible = True
							lbl_area1_1.Visible = True
							lbl_area1_2.Visible = True
						Else
							Text_area1.Visible = False
							lbl_area1_1.Visible = False
							lbl_area1_2.Visible = False
						End If
					Else
						Text_area1.Visible = False
						lbl_area1_1.Visible = False
						lbl_area1_2.Visible = False
					End If
					
					Label19.Visible = False
					Label20.Visible = False
					Opt_JJ3.Enabled = True
					
					If CheckSRC.CheckState = System.Windows.Forms.CheckState.Checked Then
						Label19.Visible = False
						Label20.Visible = False
					End If
					
				End If
			End If
			
		End If
		
	End Sub
	
	
	''' <summary>
	''' This works like the two-floor handler but also shows the second-floor box: Frame_2F, or NGB2
	''' under Htairyoku 2, where NGB3_1 is also checked.
	''' </summary>
	Private Sub Opt_3F_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_3F.CheckedChanged
		
		If RD1.Checked = False And RD2.Checked = False Then
			
			CheckSRC.Visible = True
			If Htairyoku = 2 Then
				If CheckSRC.Checked = True Then
					Text_area1.Visible = True
					lbl_area1_1.Visible = True
					lbl_area1_2.Visible = True
				Else
					Text_area1.Visible = False
					lbl_area1_1.Visible = False
					lbl_area1_2.Visible = False
				End If
			Else
				Text_area1.Visible = False
				lbl_area1_1.Visible = False
				lbl_area1_2.Visible = False
			End If
			
		Else
			If eventSender.Checked Then
				If Opt_3F.Checked Then
					
					If CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked Then
						Frame_1F.Visible = True
					Else
						Frame_1F.Visible = False
					End If
					Frame_2F.Visible = True
					Frame_3F.Visible = False
					
					If Htairyoku = 2 Then
						If CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked Then
							NGB1.Visible = True
						Else
							NGB1.Visible = False
						End If
						Frame_2F.Visible = False
						Frame_3F.Visible = False
						NGB2.Visible = True
						NGB3.Visible = False
						' NGB3 stays hidden, and CommandOK_Click always stores Keijo(3) as 1, so
						' this selection is not read back.
						NGB3_1.Checked = True
						LA_1.Visible = False
						LA_2.Visible = False
						LA_3.Visible = False
					Else
					End If
					
					CheckSRC.Visible = True
					If Htairyoku = 2 Then
						If CheckSRC.Checked = True Then
							Text_area1.Visible = True
							lbl_area1_1.Visible = True
							lbl_area1_2.Visible = True
						Else
							Text_area1.Visible = False
							lbl_area1_1.Visible = False
							lbl_area1_2.Visible = False
						End If
					Else
						Text_area1.Visible = False
						lbl_area1_1.Visible = False
						lbl_area1_2.Visible = False
					End If
					
					Label19.Visible = False
					Label20.Visible = False
					Opt_JJ3.Enabled = True
					
				End If
			End If
		End If
		
	End Sub
	
    
    ''' <summary>
    ''' One handler serves both snow buttons and tells the sender apart by comparing its Text with
    ''' _Opt_snow_1.Text, so the two captions must differ. Any other sender hides Text_snow and
    ''' resets it to 0.
    ''' </summary>
    Private Sub Opt_snow_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If eventSender.Checked Then
			
			Select Case _Opt_snow_1.Text
				Case eventSender.Text
					Text_snow.Visible = True
					_Label3_1.Visible = True
				Case Else
					Text_snow.Visible = False
					_Label3_1.Visible = False
					Text_snow.Text = CStr(0)
			End Select
		End If
	End Sub
	
    
    ''' <summary>
    ''' A fixed Z option hides TextZ but keeps its text; CommandOK_Click reads TextZ only when none
    ''' of the fixed options is checked.
    ''' </summary>
    Private Sub Opt_Z07_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_Z07.CheckedChanged
		If eventSender.Checked Then
			TextZ.Visible = False
		End If
	End Sub
	
    
    Private Sub Opt_Z08_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_Z08.CheckedChanged
		If eventSender.Checked Then
			TextZ.Visible = False
		End If
	End Sub
	
    
    Private Sub Opt_Z09_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_Z09.CheckedChanged
		If eventSender.Checked Then
			TextZ.Visible = False
		End If
	End Sub
	
    
    Private Sub Opt_Z10_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_Z10.CheckedChanged
		If eventSender.Checked Then
			TextZ.Visible = False
		End If
	End Sub
	
    
    ''' <summary>
    ''' TextZ gets the current Z only when Z is above 1; otherwise it gets a StringHolder string.
    ''' For example, a stored Z of 0.9 is not shown here.
    ''' </summary>
    Private Sub Opt_Z12_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_Z12.CheckedChanged
		If eventSender.Checked Then
			If Opt_Z12.Checked Then
				TextZ.Visible = True
				If Z > 1 Then
					TextZ.Text = CStr(Z)
				Else
					TextZ.Text = StringHolder.GetString(523, 1879050135, "᭔ᭈ᭗")
				End If
			Else
				TextZ.Visible = False
			End If
		End If
	End Sub
	
	
	Private Sub Text1_Change()
		
	End Sub
	
	
	''' <summary>
	''' Text below 1.0 or above 1.2, by Val, is replaced by a StringHolder string. Each replacement
	''' raises this handler again, so each replacement text must itself parse inside that range for
	''' the repetition to stop. For example, typing 1.5 is replaced by the second string.
	''' </summary>
	Private Sub TextZ_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextZ.TextChanged
        If Val(TextZ.Text) < 1.0# Then TextZ.Text = StringHolder.GetString(524, 1879050135, "᭔ᭈ᭗")
		If Val(TextZ.Text) > 1.2 Then TextZ.Text = StringHolder.GetString(525, 1879054596, "侴侨侵")
	End Sub
	
	
    ''' <summary>
    ''' Like the Label_M handlers, these open forms modally with ShowDialog.
    ''' </summary>
    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        Pro12.ShowDialog()

    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        Method12.ShowDialog()
    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

        ModuleSet.ShowDialog()

    End Sub

    ''' <summary>
    ''' Unchecking RD2 jumps to RDExit. Checking it swaps each visible Frame box for its NGB box,
    ''' hides the LA boxes and Label19/20, sets Htairyoku and then applies the floor-specific
    ''' layout.
    ''' </summary>
    Private Sub RD2_CheckedChanged(sender As Object, e As EventArgs) Handles RD2.CheckedChanged

        If Me.RD2.Checked = False Then GoTo RDExit

        ' An NGB box appears only where its Frame box was visible, so the chosen floor layout
        ' carries over to the NGB boxes.
        If Frame_1F.Visible = True Then NGB1.Visible = True
        If Frame_2F.Visible = True Then NGB2.Visible = True
        If Frame_3F.Visible = True Then NGB3.Visible = True
        LA_1.Visible = False
        LA_2.Visible = False
        LA_3.Visible = False
        Label19.Visible = False
        Label20.Visible = False

        ' Nothing converts to False for a Boolean, so this block runs only while Frame6 is hidden.
        If Frame6.Visible = Nothing Then

            Frame6.Visible = True
            CheckSRC.Visible = True

            If CheckSRC.Checked = True Then
                Text_area1.Visible = True
                lbl_area1_1.Visible = True
                lbl_area1_2.Visible = True
            Else
                Text_area1.Visible = False
                lbl_area1_1.Visible = False
                lbl_area1_2.Visible = False
            End If

        End If
        ' Htairyoku is written here as well as in CommandOK_Click, so the floor handlers that test
        ' it see 2 at once.
        Htairyoku = 2

        If Opt_1F.Checked = True Then
            LA_1.Visible = False
            LA_2.Visible = False
            LA_3.Visible = False
            NGB1.Visible = False
            NGB2.Visible = False
            NGB3.Visible = False
            LA_1.Visible = False
            LA_2.Visible = False
            LA_3.Visible = False
        End If
        If Opt_2F.Checked = True Then
            If CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                NGB1.Visible = True
            Else
                NGB1.Visible = False
            End If
            NGB2.Visible = False
            NGB3.Visible = False
            LA_1.Visible = False
            LA_2.Visible = False
            LA_3.Visible = False

        End If
        If Opt_3F.Checked = True Then
            If CheckSRC.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                NGB1.Visible = True
            Else
                NGB1.Visible = False
            End If
            Frame_2F.Visible = False
            Frame_3F.Visible = False
            NGB2.Visible = True
            NGB3.Visible = False
            NGB3_1.Checked = True
            LA_1.Visible = False
            LA_2.Visible = False
            LA_3.Visible = False
        End If
        ' SCC_Click is called only while CheckSRC is checked, and before DEF_CHK records that
        ' state.
        If CheckSRC.Checked = True Then
            SCC_Click()
        End If
        If CheckSRC.Checked = True Then

            ' DEF_CHK records that CheckSRC was checked while RD2 was on; RDExit uses it to
            ' restore CheckSRC.
            DEF_CHK = True

            Text_area1.Visible = True
            lbl_area1_1.Visible = True
            lbl_area1_2.Visible = True
        Else
            Text_area1.Visible = False
            lbl_area1_1.Visible = False
            lbl_area1_2.Visible = False
            DEF_CHK = False
        End If
    Exit Sub
RDExit:
        Text_area1.Visible = False
        lbl_area1_1.Visible = False
        lbl_area1_2.Visible = False
        ' CheckSRC is re-checked only when DEF_CHK was set, and DEF_CHK is then cleared, so a
        ' later uncheck with DEF_CHK False leaves CheckSRC alone.
        If DEF_CHK = True Then
            CheckSRC.Checked = True
            DEF_CHK = False
        End If

    End Sub

End Class
