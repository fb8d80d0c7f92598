Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcLoss
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Draws the whole report for one PrintPage event. Every exit path goes through Exit_Sub, which
	''' sets HasMorePages to False, so the report is always a single page.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim PRINT_Msg As Short
		Dim UNIT As String
		Dim PRINTED_OK As FNCT_PROP.BASE_PROP_OK
		Dim z As Short
		
		UNIT = ""
		' APP_CANCEL is cleared so that only a cancel raised during this job, seen after DoEvents
		' below, turns PRINT_Msg into -2.
		APP_CANCEL = 0
		
		PRINT_Msg = 0
		z = 1
		
		SKIP_DATE = 0
		' The helper routines draw through this shared event, so it must be set before
		' Calc_Line_Height and every Do_Print call.
		PRINT_EVENT = e
		
		On Error GoTo Err_Handler
		
		Call Calc_Line_Height(PRINT_EVENT)
		
		Call Do_Print_Title("Gas Loss From Damage Calculation", LOCAL_TITLE, z)
		Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, z)
		
		Call Do_Print_Filename(FILENAME, z)
		
		Call Do_Print_Section_Title("Damage/Break Data & Results...", z, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' Any nonzero CheckState, including Indeterminate, counts as a two-way supply here and in
		' the two later checks.
		If CK_2WAY.CheckState Then
			Call Do_Print_Notes("The Damage/Break Was Supplied From Two Directions", 0, z, 0)
		Else
			Call Do_Print_Notes("The Damage/Break Was Supplied From One Direction", 0, z, 0)
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Break Data...", 0, z, 0)
		
		' The hole description depends on the shape option. UNIT takes the diameter or length unit
		' text and is later passed to the component-list printing; for a severed pipe it stays
		' empty.
		If OPT_PUNCTURE.Checked Then
			If OPT_CIRCLE.Checked Then
				UNIT = UNIT_LST_DUS.Text
				Call Do_One_Line("  Damage Type", "Puncture", z, 0)
				Call Do_One_Line("  Circular Hole", DAT_D.Text & " " & UNIT & " in diameter", z, 0)
			End If
			If OPT_RECT.Checked Then 
				UNIT = UNIT_LST_LUS.Text
				Call Do_One_Line("  Damage Type", "Puncture", z, 0)
				Call Do_One_Line("  Rectangular Hole", DAT_DIMX.Text & " X " & DAT_DIMY.Text & " " & UNIT, z, 0)
			End If
			If OPT_IRREG.Checked Then 
				UNIT = UNIT_LST_DUS.Text
				Call Do_One_Line("  Damage Type", "Puncture", z, 0)
				Call Do_One_Line("  Irregular Area", DAT_AREA.Text & " " & UNIT_LST_AUS.Text, z, 0)
			End If
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Call Do_One_Line("  Shape Factor", DAT_SHAPEFACT.Text, z, 0)
			Call Do_One_Line("  Equivalent Puncture Diameter", DAT_EQD.Text, z, 0)
			
		Else
			Call Do_One_Line("  Damage Type", "Completely Severed", z, 0)
			
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' The printed atmospheric pressure is a converted value: with P3A at 100 and a Calc_Fact
		' of 2, the line shows 50 in the selected unit, formatted by DEC(10).FORMAT_STR.
		Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_ZBREAK.Text, DAT_ZBREAK.Text, UNIT_LST_ZUS.Text, z)
		' Method 11 is the mode where Set_Patm relabels the inputs "Atm Pressure:", so the user's
		' own value is printed by Do_Print_Patm and no computed line is added.
		If Not (GP.PATM_METHOD = 11) Then
			Call Do_One_Line("  Atmospheric Pressure", VB.Format(P3A / Calc_Fact("PUS", UNIT_LST_PUS.Text, 0), DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS.Text, z, 0)
		End If
		
		Call Do_One_Line("  Duration Of Gas Escape", DAT_HR.Text & " hours " & DAT_MIN.Text & " minutes", z, 0)
		Call Do_One_Line("  Unit Value Of Lost Gas", DAT_UNITVAL.Text & " " & UNIT_LST_COSTUS.Text & " per " & UNIT_LST_VOLUS1.Text, z, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_One_Line("  Break Pressure", DAT_PBREAK.Text, z, 0)
		Call Do_One_Line("  Volume Of Lost Gas", DAT_LOSTVOL.Text & " " & UNIT_LST_VOLUS2.Text, z, 0)
		Call Do_One_Line("  Total Value Of Lost Gas", DAT_VALUE.Text, z, 0)
		
		Call Do_Print_Section_Title("Supply 1 Data/Results...", z, 1)
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Comp_List(COMP_1, "Components...", "  No Components Are Defined Along This Supply Route.", DEC(1).CNT, UNIT, 1, z)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Pipe Data...", 0, z, 0)
		Call Do_One_Line("  Pipe Efficiency", DAT_E.Text & " " & UNIT_LST_EUS.Text, z, 0)
		Call Do_One_Line("  Pipe Flow Equation", LST_EQ.Text, z, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Supply End Conditions...", 0, z, 0)
		Call Do_One_Line("  Supply Pressure", DAT_P1.Text & " " & UNIT_LST_PUS.Text, z, 0)
		Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z1.Text, DAT_Z1.Text, UNITS_Z1.Text, z)
		
		If Not (GP.PATM_METHOD = 11) Then
			Call Do_One_Line("  Atmospheric Pressure", VB.Format(P1A / Calc_Fact("PUS", UNIT_LST_PUS.Text, 0), DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS.Text, z, 0)
		End If
		
		Call Do_One_Line("  Gas Flowing Temperature", DAT_T1.Text & " " & UNIT_LST_TUS.Text, z, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' A limit that evaluates to zero, whether blank or typed as 0, is reported as unlimited;
		' any other value is printed with the QUS1 unit.
		If CVal(DAT_QLIM1.Text) <> 0 Then
			Call Do_One_Line("  Volumetric Flow From This Supply Is Limited To", DAT_QLIM1.Text & " " & UNIT_LST_QUS1.Text, z, 0)
		Else
			Call Do_Print_Notes("  Volumetric Flow From This Supply Is Unlimited", 0, z, 0)
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Calculated Values...", 0, z, 0)
		Call Do_One_Line("  Volumetric Flow Rate Along This Supply Route", DAT_Q1.Text & " " & UNIT_LST_QUS2.Text, z, 0)
		
		' The supply 2 section appears only for a two-way break. It has no pipe-data block because
		' the notes state that the supply 1 equation and efficiency are used for both routes.
		If CK_2WAY.CheckState Then
			Call Do_Print_Section_Title("Supply 2 Data/Results...", z, 1)
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Call Do_Print_Comp_List(COMP_2, "Components...", "No Components Are Defined Along This Supply Route.", DEC(1).CNT, UNIT, 1, z)
			
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Call Do_Print_Notes("Supply End Conditions...", 0, z, 0)
			Call Do_One_Line("  Supply Pressure", DAT_P2.Text & " " & UNIT_LST_PUS.Text, z, 0)
			Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z2.Text, DAT_Z2.Text, UNITS_Z2.Text, z)
			
			If Not (GP.PATM_METHOD = 11) Then
				Call Do_One_Line("  Atmospheric Pressure", VB.Format(P2A / Calc_Fact("PUS", UNIT_LST_PUS.Text, 0), DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS.Text, z, 0)
			End If
			
			Call Do_One_Line("  Gas Flowing Temperature", DAT_T2.Text & " " & UNIT_LST_TUS.Text, z, 0)
			
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			If CVal(DAT_QLIM2.Text) <> 0 Then 
				' The supply 2 limit is labelled with the same QUS1 unit list as supply 1.
				Call Do_One_Line("  Volumetric Flow From This Supply Is Limited To", DAT_QLIM2.Text & " " & UNIT_LST_QUS1.Text, z, 0)
			Else
				Call Do_Print_Notes("  Volumetric Flow From This Supply Is Unlimited", 0, z, 0)
			End If
			
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Call Do_Print_Notes("Calculated Values...", 0, z, 0)
			Call Do_One_Line("  Volumetric Flow Rate Along This Supply Route", DAT_Q2.Text, z, 0)
		End If
		
		' These 1/0 settings are handed, together with GP and P3A, to Print_Base_Props, which
		' prints the base-property block. Changing one changes what that routine receives for that
		' property.
		PRINTED_OK.PB = 1
		PRINTED_OK.TB = 1
		PRINTED_OK.V = 0
		PRINTED_OK.SG = 1
		PRINTED_OK.CPCV = 1
		PRINTED_OK.HV = 0
		PRINTED_OK.PRP = 1
		PRINTED_OK.PATM = 0
		PRINTED_OK.PATM_METHOD = 1
		PRINTED_OK.ZF = 0
		PRINTED_OK.Z_METHOD = 0
		
		Call Print_Base_Props(GP, PRINTED_OK, P3A, 0, z, 1)
		
		Call Do_Print_Notes_Title(z)
		' The explanatory comments depend on CALC_DONE, so a report printed before a successful
		' calculation carries only the warning line.
		If CALC_DONE = 0 Then 
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Call Do_Print_Notes("*** Calculation Not Completed ***", 0, z, 0)
		Else
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Call Do_Print_Notes("Comments:", 0, z, 0)
			Call Do_Print_Notes("These calculations are only valid when the break is unobstructed and allowed to vent directly to the atmosphere.", 0.1, z, 0)
			If CK_2WAY.CheckState Then
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Call Do_Print_Notes("The Supply 1 Flow Equation and Pipe Efficiency value are used for both supply routes.", 0.1, z, 0)
				Call Do_Print_Notes("The average of the Supply 1 & 2 Flowing Temperature is used for the Flowing Temperature at the break location.", 0.1, z, 0)
			Else
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Call Do_Print_Notes("The Supply 1 Flowing Temperature is used for the Flowing Temperature at the break location.", 0.1, z, 0)
			End If
		End If
		
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("References:", 0, z, 0)
		' The reference text comes from the item data of the selected equation, not from its
		' display text.
		Call Do_Print_Notes("Pipe Flow Equation - " & Get_Pipe_Eq_Ref(CShort(Get_List_Itemdata(LST_EQ))), 0.1, z, 0)
		If OPT_PUNCTURE.Checked Then
			Call Do_Print_Notes("Flow Through The Puncture - Derived From American Gas Association, Report No 3, Orifice Metering of Natrual Gas, 3rd Ed, 1992.", 0.1, z, 0)
		End If
		Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, z, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Calculation Notes:", 0, z, 0)
		Call Do_Print_Notes(LOCAL_NOTES, 0.1, z, 0)
		
		Call Do_Print_Prgm(- z)
		
		' Lets pending messages run so that a cancel request can set APP_CANCEL to -1 before the
		' check below.
		Call System.Windows.Forms.Application.DoEvents()
		
		If APP_CANCEL = -1 Then
			PRINT_Msg = - 2
		End If
		
		GoTo Exit_Sub
        
Err_Handler: 
		' If the user answers Cancel, the job is marked cancelled with message -3 and jumps to
		' cleanup. Any other answer uses Resume, which retries the statement that failed.
		If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.OkCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = - 1
			PRINT_Msg = - 3
			Resume Exit_Sub
		Else
			Resume 
		End If
		
Exit_Sub: 
		
		' Cleanup always runs in this order: end the page, close SetPrint, restore default error
		' handling, clear the wait state, then report PRINT_Msg (0 normal, -2 cancelled, -3
		' cancelled after an error).
		PRINT_EVENT.HasMorePages = False
		SetPrint.Close()
		
		On Error GoTo 0
		
		Call Set_App_Wait(0)
		
		Call Do_Print_Msg(PRINT_Msg)
		
	End Sub
	
	''' <summary>
	''' Reconfigures the break, supply 1 and supply 2 inputs from PA_METHOD. A value of 0 disables
	''' them, 11 turns them into atmospheric-pressure fields with absolute pressure units, and any
	''' other value turns them into elevation fields.
	''' </summary>
	Public Sub Set_Patm(ByRef PA_METHOD As Short)
		
		Dim UNITS As String
		Dim FORCE As Short
		
		UNITS = UNIT_LST_ZUS.Text
		FORCE = 0
		' A label starting with "A" means the form is already in atmospheric-pressure mode. The
		' current unit is then an absolute pressure unit and is kept; otherwise one is derived
		' from the supply pressure unit through Set_Pus_Abs.
		If VB.Left(LBL_ZBREAK.Text, 1) = "A" Then
			FORCE = 1
		End If
		
		Select Case PA_METHOD
			' Method 0 only disables the controls; labels and unit lists keep whatever they showed
			' before.
			Case 0
				LBL_ZBREAK.Enabled = False
				DAT_ZBREAK.Enabled = False
				UNIT_LST_ZUS.Enabled = False
				LBL_Z1.Enabled = False
				DAT_Z1.Enabled = False
				UNITS_Z1.Enabled = False
				LBL_Z2.Enabled = False
				DAT_Z2.Enabled = False
				UNITS_Z2.Enabled = False
			Case 11
				LBL_ZBREAK.Text = "Atm Pressure:"
				LBL_ZBREAK.Enabled = True
				DAT_ZBREAK.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				Call Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
				If FORCE Then
					Call Set_List(UNIT_LST_ZUS, UNITS)
				Else
					Call Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
				End If
				LBL_Z1.Text = "Atm Pressure:"
				LBL_Z1.Enabled = True
				DAT_Z1.Enabled = True
				UNITS_Z1.Enabled = True
				LBL_Z2.Text = "Atm Pressure:"
				LBL_Z2.Enabled = True
				DAT_Z2.Enabled = True
				UNITS_Z2.Enabled = True
			Case Else
				LBL_ZBREAK.Text = "Elevation:"
				LBL_ZBREAK.Enabled = True
				DAT_ZBREAK.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				' The unit list is rebuilt with elevation units, and the unit text saved on entry
				' is then reselected through Set_List.
				Call Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
				Call Set_List(UNIT_LST_ZUS, UNITS)
				LBL_Z1.Text = "Elevation:"
				LBL_Z1.Enabled = True
				DAT_Z1.Enabled = True
				UNITS_Z1.Enabled = True
				LBL_Z2.Text = "Elevation:"
				LBL_Z2.Enabled = True
				DAT_Z2.Enabled = True
				UNITS_Z2.Enabled = True
		End Select
		
	End Sub
	
	''' <summary>
	''' Every Enter key from a unit list ends here. With CALC_OK nonzero, it calls the Calculate
	''' button handler directly with empty event arguments; otherwise it calls Clear_Form.
	''' </summary>
	Public Sub CK_Calc()
		
		If CALC_OK Then
			
			Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			
			Call Clear_Form()
		End If
		
	End Sub
	
	''' <summary>
	''' Stops the timer and zeroes the counter at IDX before showing TMR_OBJ again.
	''' </summary>
	Public Sub Reset_Tmr(ByRef IDX As Short)
		
		TMR.Enabled = False
		TMR_CNT(IDX) = 0
		
		' TMR_OBJ is late-bound, so any error from setting Visible is ignored and normal error
		' handling is restored right after.
		On Error Resume Next
		
		TMR_OBJ.Visible = True
		
		On Error GoTo 0
		
	End Sub
	
	''' <summary>
	''' Form_Key_Press_Clear returns a key code, and only 13 (Enter) triggers CK_Calc; the same
	''' pattern repeats in every unit-list KeyPress handler below.
	''' </summary>
	Private Sub UNIT_LST_AUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_AUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_COSTUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_COSTUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_EUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_LUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	''' <summary>
	''' The supply pressure unit label follows this list. The report also uses this list's text to
	''' convert P1A, P2A and P3A when printing.
	''' </summary>
	Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
		
		UNITS_P.Text = UNIT_LST_PUS.Text
		Call Clear_Form()
		
	End Sub
	
	Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	''' <summary>
	''' The flow-limit unit label follows this list. Both supply limits are printed with this unit.
	''' </summary>
	Private Sub UNIT_LST_QUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS1.SelectedIndexChanged
		
		UNITS_Q.Text = UNIT_LST_QUS1.Text
		Call Clear_Form()
		
	End Sub
	
	Private Sub UNIT_LST_QUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_QUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	''' <summary>
	''' One temperature unit is shown for both supply temperatures, and the form is cleared on every
	''' change.
	''' </summary>
	Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
		
		UNITS_T.Text = UNIT_LST_TUS.Text
		Call Clear_Form()
		
	End Sub
	
	Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_VOLUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_VOLUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	''' <summary>
	''' Both supply unit labels copy the break's unit, so all three elevation or pressure inputs
	''' always share one unit.
	''' </summary>
	Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
		
		UNITS_Z1.Text = UNIT_LST_ZUS.Text
		UNITS_Z2.Text = UNIT_LST_ZUS.Text
		Call Clear_Form()
		
	End Sub
	
	Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
End Class
