Partial Friend Class CalcRegulator
	Inherits System.Windows.Forms.Form
	
	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		
		Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub
	
	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = 0
			Call Clear_Form()
			CHANGED = False
			Me.Text = "Regulator Values - " & LCase(FILENAME) & "..."
		End If
	End Sub
	
	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		Call My.Forms.SetPrint.ShowDialog()
		If APP_CANCEL Then Exit Sub
		Call Print_Calc(Me)
	End Sub
	
	Private Sub CMD_REG_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_REG_INFO.Click
		Dim LAST_SELECT As Short
		
		LAST_SELECT = Get_List_Itemdata(DAT_LST_ST)
		If LAST_SELECT = -1 Then
			Call MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
			Exit Sub
		End If
		Call Show_Device(1, 0, LAST_SELECT, "", "", "", "", "")
	End Sub
	
	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub
		Call Save_Data(FILENAME)
		Me.Text = "Regulator Values - " & LCase(FILENAME) & "..."
	End Sub
	
	Private Sub CMD_SEL_REG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_REG.Click
		DEV_SELECT_STYLE = 2
		DEV_SELECT_LAST_CODE = DAT_LST_ST.Text
		Call My.Forms.SelectDevice.ShowDialog()
		If APP_CANCEL Then Exit Sub
		Call Set_List(DAT_LST_ST, DEV_SELECT_LAST_CODE)
	End Sub
	
	''' <summary>
	''' Form_Key_Press_Clear handles the key for the form and returns the key code, so pressing
	''' Enter in any input box runs CK_Calc; every KeyPress handler below uses the same pattern.
	''' </summary>
	Private Sub DAT_LST_DROOP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_DROOP.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub DAT_LST_ST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_ST.SelectedIndexChanged
		Dim I_CON As Short
		Dim EQ_STYLE As Short
		
		' Get_List_Itemdata gives the catalogue index stored with the selected size/type code, and
		' a negative value means no entry, so nothing is changed.
		I_CON = Get_List_Itemdata(DAT_LST_ST)
		If I_CON < 0 Then Exit Sub
		
		' The normal/fail option picks which set of catalogue fields is used: EQ_C and CG_C when
		' OPT_NORMAL is checked, otherwise EQ_F and CG_F.
		If OPT_NORMAL.Checked Then
			EQ_STYLE = REG(I_CON).EQ_C
		Else
			EQ_STYLE = REG(I_CON).EQ_F
		End If
		
		' The capacity inputs are re-enabled and both label colours reset first, so switching from
		' a style 9 regulator to another one undoes the changes made below.
		CALC_LBL_CG.Enabled = True
		DAT_CGCALC.Enabled = True
		CALC_LBL_PIN.ForeColor = Set_VB_Color(&HFF&)
		CALC_LBL_P.ForeColor = Set_VB_Color(&HFF&)
		' For equation style 9 the capacity fields are shown as N/A and disabled, so they can no
		' longer be the value being calculated.
		If EQ_STYLE = 9 Then
			DAT_CGRATE.Text = "N/A"
			CALC_LBL_CG.Enabled = False
			DAT_CGCALC.Enabled = False
			DAT_CGCALC.Text = "N/A"
			CALC_LBL_PIN.ForeColor = Set_VB_Color(&H80000012)
			' If CALC_ITEM is 3, or the capacity label still carries the underline that marks the
			' calculated field, the calculation target moves to flow (DAT_Q), and the underline is
			' then removed from the disabled capacity label.
			If CALC_ITEM = 3 Then Call Calc_Click(CALC_LBL_Q, DAT_Q)
			If CALC_LBL_CG.Font.Underline And (Not CALC_LBL_CG.Enabled) Then
				Call Calc_Click(CALC_LBL_Q, DAT_Q)
				Call Set_Font_Underline(CALC_LBL_CG, 0)
			End If
		Else
			If I_CON > -1 Then
				If OPT_NORMAL.Checked Then
					DAT_CGRATE.Text = Format(REG(I_CON).CG_C, DEC(40).FORMAT_STR)
				Else
					DAT_CGRATE.Text = Format(REG(I_CON).CG_F, DEC(40).FORMAT_STR)
				End If
			Else
				DAT_CGRATE.Text = "Not Found"
			End If
			' The calculated capacity box is overwritten with the catalogue value only when OK_CG
			' is set, and Load sets it as its last step, after Form_Initialize has restored the
			' fields.
			If OK_CG Then
				If OPT_NORMAL.Checked Then
					DAT_CGCALC.Text = Format(REG(I_CON).CG_C, DEC(40).FORMAT_STR)
				Else
					DAT_CGCALC.Text = Format(REG(I_CON).CG_F, DEC(40).FORMAT_STR)
				End If
			End If
		End If
		
		' Results from any earlier calculation no longer match the new regulator, so the tooltip
		' is refreshed and the form cleared.
		Call CALC_LBL_PIN_TT()
		Call Clear_Form()
	End Sub
	
	Private Sub DAT_LST_ST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_ST.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub DAT_PIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PIN.Enter
		Call Form_Got_Focus(DAT_PIN)
	End Sub
	
	Private Sub DAT_PIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PIN.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub

	Private Sub DAT_POUT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_POUT.Enter
		Call Form_Got_Focus(DAT_POUT)
	End Sub

	Private Sub DAT_POUT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_POUT.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub DAT_PSET_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PSET.Enter
		Call Form_Got_Focus(DAT_PSET)
	End Sub
	
	Private Sub DAT_PSET_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PSET.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
		Call Form_Got_Focus(DAT_Q)
	End Sub
	
	Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub DAT_RATIO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_RATIO.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub DAT_TIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TIN.Enter
		Call Form_Got_Focus(DAT_TIN)
	End Sub
	
	Private Sub DAT_TIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TIN.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub DAT_CGCALC_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CGCALC.Enter
		Call Form_Got_Focus(DAT_CGCALC)
	End Sub
	
	Private Sub DAT_CGCALC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_CGCALC.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
		Call Form_Got_Focus(DAT_Z)
	End Sub
	
	Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then Call CK_Calc()
	End Sub
	
	Private Sub CalcRegulator_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' FORM_LOADING stays set until the end of Load, while lists are filled and saved values
		' restored.
		CALC_OK = 0
		BASE_BLOCK = 1
		ZF = 1.0!
		FORM_LOADING = 1
		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
		Call Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)
		Call Enable_Help_CMD(Me.Name, CMD_HELP)
		APPFORM(FORMNO).STYLE = 2
		
		Call Make_List_Prop(DAT_LST_ST, "REG_W_TABLES", -1)
		Call Make_List_Units(UNIT_LST_QUS, "QUS", -1)
		Call Make_List_Units(UNIT_LST_PUS1, "PUS", -1)
		Call Make_List_Units(UNIT_LST_PUS2, "PUS", -1)
		Call Make_List_Units(UNIT_LST_TUS, "TUS", -1)
		Call Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
		Call Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
		' Droop is entered as a number picked from or typed into this list, for example 5 with
		' Percent selected.
		With DAT_LST_DROOP
			.Items.Clear()
			.Items.Add("0")
			.Items.Add("1")
			.Items.Add("2")
			.Items.Add("3")
			.Items.Add("4")
			.Items.Add("5")
			.Items.Add("10")
			.Items.Add("15")
			.Items.Add("20")
			.Items.Add("25")
			.Items.Add("30")
		End With
		' Droop can be given as a percent, an absolute percent or a pressure, so the two percent
		' entries are added first and the pressure units are then added by Make_List_Units.
		With UNIT_LST_DROOP
			.Items.Clear()
			.Items.Add("Percent")
			.Items.Add("Percent (Abs)")
			Call Make_List_Units(UNIT_LST_DROOP, "PUS", 0)
		End With
		
		' The decimal formats are set before Form_Initialize, so values formatted during restore,
		' such as the catalogue capacity with DEC(40), already use them.
		DEC(40).FORMAT_STR = Set_Dec(3)
		DEC(35).FORMAT_STR = Set_Dec(2)

		Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)

		' In fail mode the setpoint and outlet labels lose their underline and the setpoint box
		' gets a normal background; the outlet becomes the calculated value only if the pressure
		' label is underlined and not drawn in the disabled colour.
		If OPT_FAIL.Checked Then
			Call Set_Font_Underline(CALC_LBL_PSET, 0)
			Call Set_Font_Underline(CALC_LBL_POUT, 0)
			DAT_PSET.BackColor = Set_VB_Color(&HFFFFFF)
			If CALC_LBL_P.Font.Underline And CALC_LBL_P.ForeColor <> Set_VB_Color(&H80000012) Then Call Set_Calc(DAT_POUT, 1, 0, TT)
		Else
			' In normal mode CALC_ITEM 0 makes the setpoint pressure the calculated value.
			If CALC_ITEM = 0 Then
				Call Set_Font_Underline(CALC_LBL_PSET, 0)
				Call Set_Font_Underline(CALC_LBL_POUT, 0)
				Call Set_Calc(DAT_PSET, 1, 0, TT)
			End If
		End If
		' A restored state may underline the capacity label while it is disabled; the target is
		' then moved to flow so a disabled field is never the one calculated.
		If CALC_LBL_CG.Enabled = False Then
			If CALC_LBL_CG.Font.Underline Then Call Calc_Click(CALC_LBL_Q, DAT_Q)
			Call Set_Font_Underline(CALC_LBL_CG, 0)
		End If
		Call CALC_LBL_P_TT()

		' These output boxes are shown with a fixed result background to set them apart from the
		' input boxes.
		DAT_CGRATE.BackColor = Set_VB_Color(&H80FFFF)
		DAT_DP.BackColor = Set_VB_Color(&H80FFFF)
		DAT_MODE.BackColor = Set_VB_Color(&H80FFFF)
		DAT_NOISE.BackColor = Set_VB_Color(&H80FFFF)
		DAT_RATIO.BackColor = Set_VB_Color(&H80FFFF)
		DAT_TOUT.BackColor = Set_VB_Color(&H80FFFF)
		DAT_VEL.BackColor = Set_VB_Color(&H80FFFF)
		FIRST_PAINT = True
		OK_CG = 1
		FORM_LOADING = False
	End Sub
	
	Private Sub CalcRegulator_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		' Shared data is applied once, on the first paint after Load, when PREF(2) is on;
		' FIRST_PAINT is then cleared so later repaints don't overwrite user edits.
		If FIRST_PAINT Then
			If PREF(PREF_IDX_SHARE_DATA) Then
				Select Case Ck_Shared_Form(FORMNO)
					Case SHARE_FORMNO.NONE 'no shared data for this ID (FORMNO)
					Case SHARE_FORMNO.SAME 'send this form's data to the shared structure
						Call Set_Shared_Form(Me)
					Case Else 'get data from the shared structure
						With SHARED_STA_DATA
							' Each shared value is copied only when it is not empty, together with
							' its unit, so missing values leave what Form_Initialize restored.
							If .P1_MIN <> "" Then
								DAT_PIN.Text = .P1_MIN
								Call Set_List(UNIT_LST_PUS1, .PUS)
							End If
							If .T1 <> "" Then
								DAT_TIN.Text = .T1
								Call Set_List(UNIT_LST_TUS, .TUS)
							End If
							If .Z1 <> "" Then
								' Set_Patm is called before the elevation is set, using the method
								' stored with the shared data.
								GP.PATM_METHOD = .PA_METHOD
								Call Set_Patm(.PA_METHOD)
								DAT_Z.Text = .Z1
								Call Set_List(UNIT_LST_ZUS, .ZUS)
							End If
							If .VELUS <> "" Then Call Set_List(UNIT_LST_VELUS, .VELUS)
							' Only station types 1, 2 and 4 supply flow, regulator code and set
							' pressure; other types contribute just pressure, temperature and
							' elevation.
							Select Case .STA_TYPE
								Case 1, 2, 4
									If .Q_MAX <> "" Then
										DAT_Q.Text = .Q_MAX
										Call Set_List(UNIT_LST_QUS, .QUS)
									End If
									If .DEV_CODE_UP <> "" Then
										Call Set_List(DAT_LST_ST, .DEV_CODE_UP)
										DAT_LST_ST.Text = .DEV_CODE_UP
									End If
									If .SET_P_UP <> "" Then
										DAT_PSET.Text = .SET_P_UP
										Call Set_List(UNIT_LST_PUS2, .SET_PUS_UP)
										' The unit change handler is called directly because
										' Set_List alone may not raise it, and the setpoint must
										' be handled in its new unit.
										Call UNIT_LST_PUS2_SelectedIndexChanged(UNIT_LST_PUS2, New System.EventArgs())
									End If
							End Select
						End With
				End Select
			End If
			FIRST_PAINT = False
			CHANGED = False
		End If
	End Sub
	
	Private Sub CalcRegulator_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Unless the form was cancelled, the current inputs are saved to this form's ini file in
		' the same path passed to Form_Initialize, so they return on the next load.
		If CANCEL_OK = 0 Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		Call Save_Form(Me, FORMNO, 0, 1)
		BASE_BLOCK = 0
		' The calculation table form may not be open; any exception from closing it is ignored so
		' closing this form always finishes.
		Try
			Call form_calc_table.close()
		Catch ex As Exception
		End Try
	End Sub
	
	Public Sub Save_Data(ByRef FILE As String)
		Dim I As Short
		
		' With On Error Resume Next, a failing step is skipped and the rest still run; a failure is
		' reported once the file is closed.
		On Error Resume Next
		I = FreeFile()
		FileOpen(I, FILE, OpenMode.Output)
		' The write order defines the file layout: two version lines, eight numeric inputs, seven
		' unit names, the regulator code, both calculation items, the normal/fail flag, GP, then
		' the five note fields. Any reader must use this same order.
		PrintLine(I, VER_NO)
		PrintLine(I, PRGM_VER)
		' Numbers go through WriteLine, which writes them in delimited form, while unit names and
		' codes go through PrintLine as plain text lines.
		WriteLine(I, CVal(DAT_CGCALC.Text))
		WriteLine(I, CVal(DAT_Q.Text))
		WriteLine(I, CVal(DAT_PIN.Text))
		WriteLine(I, CVal(DAT_POUT.Text))
		WriteLine(I, CVal(DAT_TIN.Text))
		WriteLine(I, CVal(DAT_Z.Text))
		WriteLine(I, CVal(DAT_PSET.Text))
		WriteLine(I, CVal(DAT_LST_DROOP.Text))
		PrintLine(I, UNIT_LST_QUS.Text)
		PrintLine(I, UNIT_LST_PUS1.Text)
		PrintLine(I, UNIT_LST_PUS2.Text)
		PrintLine(I, UNIT_LST_TUS.Text)
		PrintLine(I, UNIT_LST_DROOP.Text)
		PrintLine(I, UNIT_LST_VELUS.Text)
		PrintLine(I, UNIT_LST_ZUS.Text)
		PrintLine(I, DAT_LST_ST.Text)
		PrintLine(I, CALC_ITEM)
		PrintLine(I, CALC_ITEM_2)
		' The normal/fail option is stored as 0 for normal and 1 for fail.
		If OPT_NORMAL.Checked Then
			PrintLine(I, 0)
		Else
			PrintLine(I, 1)
		End If
		Call Write_GP(I, GP)
		PrintLine(I, LOCAL_TITLE)
		PrintLine(I, LOCAL_PROJECT)
		PrintLine(I, LOCAL_PREPARED)
		PrintLine(I, LOCAL_REVIEWED)
		PrintLine(I, LOCAL_NOTES)
		FileClose(I)
		If Err.Number <> 0 Then MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
		CHANGED = False
		On Error GoTo 0
	End Sub
	
	Public Sub Get_GC40(ByRef DATAFILE As String)
		Dim I As Short
		Dim J As Short
		Dim TEMP_STR As String = ""
		Dim TEMP_VAR As Single
		Dim OLD_UNITS As String
		
		' Reads the older file format; with On Error Resume Next a short or bad file leaves the
		' remaining fields unchanged instead of stopping.
		On Error Resume Next
		
		CALC_OK = 0
		I = FreeFile()
		FileOpen(I, DATAFILE, OpenMode.Input)
		' The first value and the next ten are read and discarded; the old layout holds nothing at
		' those positions that this form uses.
		Input(I, TEMP_STR)
		
		For J = 0 To 9
			Input(I, TEMP_STR)
		Next
		' Seven numbers follow in fixed order: catalogue capacity, calculated capacity, flow,
		' inlet, outlet, temperature, elevation; each is shown with up to ten decimals.
		Input(I, TEMP_VAR)
		DAT_CGRATE.Text = Format(TEMP_VAR, "0.##########")
		Input(I, TEMP_VAR)
		DAT_CGCALC.Text = Format(TEMP_VAR, "0.##########")
		Input(I, TEMP_VAR)
		DAT_Q.Text = Format(TEMP_VAR, "0.##########")
		Input(I, TEMP_VAR)
		DAT_PIN.Text = Format(TEMP_VAR, "0.##########")
		Input(I, TEMP_VAR)
		DAT_POUT.Text = Format(TEMP_VAR, "0.##########")
		Input(I, TEMP_VAR)
		DAT_TIN.Text = Format(TEMP_VAR, "0.##########")
		Input(I, TEMP_VAR)
		DAT_Z.Text = Format(TEMP_VAR, "0.##########")
		TEMP_STR = LineInput(I)
		Call Set_List(DAT_LST_ST, Trim(TEMP_STR))
		TEMP_STR = LineInput(I)
		' Old unit names are mapped to current ones before they are selected in the lists.
		TEMP_STR = Convert_Legacy_Units(TEMP_STR)
		Call Set_List(UNIT_LST_QUS, Trim(TEMP_STR))
		TEMP_STR = LineInput(I)
		TEMP_STR = Convert_Legacy_Units(TEMP_STR)
		Call Set_List(UNIT_LST_PUS1, Trim(TEMP_STR))
		TEMP_STR = LineInput(I)
		TEMP_STR = Convert_Legacy_Units(TEMP_STR)
		Call Set_List(UNIT_LST_PUS2, Trim(TEMP_STR))
		TEMP_STR = LineInput(I)
		TEMP_STR = Convert_Legacy_Units(TEMP_STR)
		Call Set_List(UNIT_LST_TUS, Trim(TEMP_STR))
		TEMP_STR = LineInput(I)
		' The sixth units line is kept and applied to the elevation list after the file is closed.
		OLD_UNITS = Convert_Legacy_Units(TEMP_STR)
		Input(I, CALC_ITEM)
		LOCAL_TITLE = LineInput(I)
		LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(I)
		FileClose(I)
		On Error GoTo 0

		Call Set_List(UNIT_LST_ZUS, OLD_UNITS)
		' The old format has no project, reviewer, set pressure or droop fields, so these get
		' defaults: set pressure equals outlet pressure and droop is 0 Percent.
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		OPT_NORMAL.Checked = True
		DAT_PSET.Text = DAT_POUT.Text
		DAT_LST_DROOP.Text = "0"
		Call Set_List(UNIT_LST_DROOP, "Percent")
		' Legacy calculation items are shifted up by one, for example a stored 1 becomes 2 and
		' makes flow the calculated value; a stored 3 is left as it is.
		Select Case CALC_ITEM
			Case 0
				CALC_ITEM = 1
				Call Calc_Click(CALC_LBL_CG, DAT_CGCALC)
			Case 1
				CALC_ITEM = 2
				Call Calc_Click(CALC_LBL_Q, DAT_Q)
			Case 2
				CALC_ITEM = 3
				Call Calc_Click(CALC_LBL_PIN, DAT_PIN)
			Case 3
		End Select
		' The setpoint label is then clicked unconditionally, after the main calculation target
		' has been set.
		Call Calc_Click(CALC_LBL_PSET, DAT_PSET)
		Call Clear_Form()
	End Sub
End Class
