Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcOrifice
	Inherits System.Windows.Forms.Form
	'
	' #################################################################################################################
	'  FORM: CalcOrifice
	'        ALL SUBROUTINES AND FUNCTIONS FOR CALCULATING AN ORIFICE METER VALUES
	'
	'        Written in Visual Basic .net
	'
	'................................................................................................................
	'
	'Variables
	' pointer to the item being calculated
	'                 1-ORIFICE
	'                 2-DIFFERENTIAL PRESSURE
	'                 3-VOLUMETIC FLOW RATE
	' DATA FILE NAME
	' local copy of the notes
	' local copy of the title
	' everything is checked OK for the calculations (TRUE)
	' barametric pressure
	' flowing z to use as base if Zb flag is <> 0.  See GP.ZF
	' local copy of the project name
	' local copy of who prepared the calculation
	' local copy of who reviewed the calculation
	' calculation was completed (true), off if loading data
	' some checks were ignored during calculation
	' this is a flag to tell the cleared to not clear the form
	' this is usually used when loading data from a file
	' tells the clear_form routine that something has changed
	'  and to reset some flags
	''' <summary>
	''' Reads a saved calculation in the older layout, field by field in a fixed order: a header,
	''' nine skipped fields, seven numbers, the tube line, nine unit strings, the calculated item,
	''' the tap code, the title and the notes. Inputs the old layout lacks get defaults at the end.
	''' </summary>
	Public Sub Get_GC40(ByRef DATAFILE As String)
		Dim Fin_Renamed, I As Short
		Dim temp As String
		Dim TEMPV As Single
		Dim temp1 As String
		Dim listindex As Short
		temp = ""

		' Any error from here until On Error GoTo 0 continues with the next statement, so a
		' missing or malformed field leaves its variable unchanged and the control gets that value
		' instead.
		On Error Resume Next

		' Resets the checked-OK flag so no earlier check result carries over to the loaded data.
		CALC_OK = 0

		' get a free file number
		Fin_Renamed = FreeFile
		' open the file into memory
		FileOpen(Fin_Renamed, DATAFILE, OpenMode.Input, OpenAccess.[Default], OpenShare.Default)

		' The first field is read into temp and never used; it is consumed only to move the file
		' position forward.
		Input(Fin_Renamed, temp)
		' Nine more fields are read and thrown away so that the next read lands on the first
		' number.
		For I = 0 To 8
			Input(Fin_Renamed, temp1)
		Next I

		' The seven numbers come in this order: orifice size, differential pressure, flow rate,
		' static pressure, the DAT_Z value, flowing temperature and orifice reference temperature.
		For I = 0 To 6
			Input(Fin_Renamed, TEMPV)
			listindex = -1
			Select Case I
				Case 0
					' The format keeps up to ten decimals and drops trailing zeros, so 1.5 shows
					' as "1.5" and 0.25 shows as "0.25".
					DAT_ORF.Text = VB.Format(TEMPV, "0.##########")
				Case 1
					DAT_DP.Text = VB.Format(TEMPV, "0.##########")
				Case 2
					DAT_Q.Text = VB.Format(TEMPV, "0.##########")
				Case 3
					DAT_SP.Text = VB.Format(TEMPV, "0.##########")
				Case 4
					DAT_Z.Text = VB.Format(TEMPV, "0.##########")
				Case 5
					DAT_TF.Text = VB.Format(TEMPV, "0.##########")
				Case 6
					DAT_RT_ORF.Text = VB.Format(TEMPV, "0.##########")
			End Select

		Next I

		' load the tube size line
		temp = LineInput(Fin_Renamed)
		' The tube text is read with LineInput rather than Input, so it is taken whole and is not
		' split at commas.
		DAT_LST_TUBE.Text = temp

		' load the combo boxes
		For I = 1 To 9
			Input(Fin_Renamed, temp)
			' convert the old styl units into the new
			temp = Convert_Legacy_Units(temp)
			Select Case I
				Case 1
					FNCT_LIST.Set_List(UNIT_LST_DUS, temp)
				Case 2
					GP.Z_METHOD = FNCT_BASE.Get_Z_Idx(temp)
				Case 3
					FNCT_LIST.Set_List(UNIT_LST_DPUS, temp)
				Case 4
					FNCT_LIST.Set_List(UNIT_LST_QUS, temp)
				Case 5
					FNCT_LIST.Set_List(UNIT_LST_PUS, temp)
				Case 6
					FNCT_LIST.Set_List(UNIT_LST_ZUS, temp)
				Case 7
					FNCT_LIST.Set_List(UNIT_LST_TUS, temp)
					FNCT_LIST.Set_List(UNIT_LST_TRUS, temp)
				Case 8
					FNCT_LIST.Set_List(LST_METHOD, temp)
				Case 9
					FNCT_LIST.Set_List(UNIT_LST_VELUS, temp)
			End Select

		Next I

		' This code says which value was calculated: 1 orifice, 2 differential pressure, 3 flow
		' rate.
		Input(Fin_Renamed, CALC_ITEM)


		' we need to calc something but what
		' always load the first calculation
		Select Case CALC_ITEM
			' A stored 0 is treated as the orifice. Only 0, 2 and 3 lead to a Calc_Click call
			' here.
			Case 0
				CALC_ITEM = 1
				Calc_Click(CALC_LBL_ORF, DAT_ORF)
			Case 2
				Calc_Click(CALC_LBL_DP, DAT_DP)
			Case 3
				Calc_Click(CALC_LBL_Q, DAT_Q)
		End Select

		Input(Fin_Renamed, I)
		Select Case I
			Case 0
				OPT_FLANGE.Checked = True
			Case 1
				OPT_PIPE.Checked = True
			Case 2
				OPT_CORNER.Checked = True
		End Select

		' The title is read as a whole line. The notes are then read by Notes_IO from the same
		' open file number, so they must stay the last thing read before the file is closed.
		LOCAL_TITLE = LineInput(Fin_Renamed)
		LOCAL_NOTES = CalcNotes.Notes_IO(Fin_Renamed)
		FileClose(Fin_Renamed)
		' Normal error raising is restored before the form is cleared and the defaults are set.
		On Error GoTo 0
		' Clears any earlier results and marks the form as changed, so the values just loaded are
		' treated as not yet calculated.
		Clear_Form()
		' this is not in the older files
		DAT_RT_TUBE.Text = DAT_RT_ORF.Text
		OPT_UP.Checked = True
		' this is not in the older files
		DAT_XORF.Text = ".00000925"
		DAT_XTUBE.Text = ".00000620"
		FNCT_LIST.Set_List(UNIT_LST_XUS, "In/In-F")
		' These unit labels copy the current list selections, so the tube reference temperature
		' and the tube expansion factor show the same units as their orifice counterparts.
		UNITS_RT_TUBE.Text = UNIT_LST_TRUS.Text
		UNITS_XTUBE.Text = UNIT_LST_XUS.Text
		' Runs only after every field and unit is in place.
		Set_ZF(0)
	End Sub
	''' <summary>
	''' Called whenever an input or option changes. It discards the previous results so that a stale
	''' answer is never shown or printed as current.
	''' </summary>
	Public Sub Clear_Form()

		' some data field has changed
		CHANGED = 1

		' CHANGED is set even while loading, but the outputs and CALC_DONE are left alone until
		' FORM_LOADING is cleared.
		If FORM_LOADING Then
			Exit Sub
		End If

		DAT_TUBE_VEL.Text = ""
		DAT_OTHER.Text = ""
		DAT_ORF_VEL.Text = ""

		' With CALC_DONE at 0, Print_Handler prints "Calculation Not Completed" in place of naming
		' the calculated item.
		CALC_DONE = 0
		' make sure that the preivous calc outputs were cleared
		CMD_CALC.Text = "*** Ca&lculate ***"
		Try
			form_calc_table.close()
		Catch ex As Exception
		End Try

	End Sub
	''' <summary>
	''' PrintPage handler that writes the whole report in one call. It moves the shared Print_Y
	''' position down by PRINT_LSPACE for blank lines and passes mline to each helper as the running
	''' line count. HasMorePages is always set False at the end.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

		' handles rint calls

		' things that need to be dimed, which were used to be public in the form
		Dim tempstr As String
		' Status code passed to Do_Print_Msg: 0 on a normal finish, -2 if APP_CANCEL is -1 after
		' DoEvents, and -3 when the user cancels after a print error.
		Dim Fin_Renamed As Short

		Dim temps As String
		Dim notes_listed As Short
		Dim mline, indent As Short

		' Each flag set to 1 tells Print_Base_Props to list that gas property. The flowing Z is
		' turned off with 0.
		Dim prop_ok As FNCT_PROP.BASE_PROP_OK

		' setting up for printing

		APP_CANCEL = 0
		Fin_Renamed = 0
		mline = 1
		SKIP_DATE = 0
		PRINT_EVENT = e
		' Any error in the printing steps goes to the Retry/Cancel prompt at Err_hand.
		On Error GoTo Err_hand
		Calc_Line_Height(PRINT_EVENT)
		Do_Print_Title("Orifice Meter Values Calculation", LOCAL_TITLE, mline)

		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, mline)

		Do_Print_Filename(FILENAME, mline)

		Do_Print_Calc_Title(0, mline, "")
		Print_Y = Print_Y + PRINT_LSPACE
		Do_One_Line("Calculation Method", LST_METHOD.Text, mline, 0)
		Print_Y = Print_Y + PRINT_LSPACE

		tempstr = "  " & Get_Print_Lbl(LBL_TUBE.Text)
		Do_Print_Notes("Meter Run Data...", 0, mline, 0)

		Do_Print_Pipe(DAT_LST_TUBE.Text, "  Tube Size/Type Code", tempstr, UNIT_LST_DUS.Text, _
					   1, 0, tempstr, mline)
		Do_One_Line("  Orifice Size", DAT_ORF.Text & " " & UNITS_ORF.Text, mline, 0)
		Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, mline, 0)
		Do_One_Line("  Differential Pressure", DAT_DP.Text & " " & UNIT_LST_DPUS.Text, mline, 0)
		' The tap location is printed only while the method handler leaves LBL_TAP enabled. The
		' checks run pipe, then corner, and flange is the fallback.
		If LBL_TAP.Enabled = True Then
			If OPT_PIPE.Checked = True Then
				temps = "Pipe"
			ElseIf OPT_CORNER.Checked = True Then
				temps = "Corner"
			Else
				temps = "Flange"
			End If
			Do_Print_Notes("  Differential Tap Location: " & temps, 0, mline, 0)
		End If

		Print_Y = Print_Y + PRINT_LSPACE
		Do_One_Line("  Static Pressure", DAT_SP.Text & " " & UNIT_LST_PUS.Text, mline, 0)
		' Left out when the selected method disables the location controls, as method 3 does.
		If LBL_LOC.Enabled = True Then
			notes_listed = -1
			If OPT_UP.Checked = True Then
				temps = "Upstream"
			Else
				temps = "Downstream"
			End If
			Do_Print_Notes("  Static Pressure Measurement Location: " & temps, 0, mline, 0)
		End If
		Print_Y = Print_Y + PRINT_LSPACE

		' now the calculated variables
		indent = 5
		' Do_Print_Patm receives the atmospheric pressure method together with the label, value
		' and unit of the DAT_Z field.
		Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, mline)
		Do_One_Line("  Gas Flowing Temperature", DAT_TF.Text & " " & UNIT_LST_TUS.Text, mline, 0)
		' The three compressibility factors are printed only when the base Z label is visible.
		If LBL_ZB.Visible = True Then
			Print_Y = Print_Y + PRINT_LSPACE
			Do_One_Line("  Compressibility Factor (Base)", DAT_ZB.Text, mline, 0)
			Do_One_Line("  Compressibility Factor (Flowing)", DAT_ZF.Text, mline, 0)
			Do_One_Line("  Compressibility Factor (Standard)", DAT_ZS.Text, mline, 0)
		End If

		Print_Y = Print_Y + PRINT_LSPACE
		Do_Print_Notes("Other Data...", 0, mline, 0)
		' Reference temperature and expansion lines follow the enabled state of their fields. For
		' method 1, for example, the tube reference temperature is disabled, so the tube lines are
		' left out.
		If DAT_RT_ORF.Enabled = True Then
			Do_One_Line("  Reference Temperature For Orifice Dimensions", DAT_RT_ORF.Text & " " &  _
						 UNIT_LST_TRUS.Text, mline, 0)
			Do_One_Line("  Orifice Material Expansion Factor", DAT_XORF.Text & " " & UNIT_LST_XUS.Text, mline, 0)
		End If

		If DAT_RT_TUBE.Enabled = True Then
			Do_One_Line("  Reference Temperature For Tube Dimensions", DAT_RT_TUBE.Text & " " &  _
						 UNITS_RT_TUBE.Text, mline, 0)
			Do_One_Line("  Tube Material Expansion Factor", DAT_XTUBE.Text & " " & UNIT_LST_XUS.Text, mline, 0)
		End If

		Print_Y = Print_Y + PRINT_LSPACE
		Do_Print_Notes("Calculated Values...", 0, mline, 0)
		Do_One_Line("  Gas Velocity Through The Meter Tube/Pipe (At Static Pressure)", DAT_TUBE_VEL.Text &  _
					 " " & UNIT_LST_VELUS.Text, mline, 0)
		' The orifice velocity uses the UNITS_ORF_VEL label, while the tube velocity uses the list
		' selection.
		Do_One_Line("  Gas Velocity Through The Orifice (At Static Pressure)", DAT_ORF_VEL.Text & " " & UNITS_ORF_VEL.Text, mline, 0)
		Print_Y = Print_Y + PRINT_LSPACE
		Do_Print_Notes("  Other Values...", 0, mline, 0)
		' try to print the additional data list, short notes text box
		Print_Data_List(MakeStr(DAT_OTHER.Text), mline)

		' print all of the gas property data that was used in this calc
		prop_ok.PB = 1
		prop_ok.TB = 1
		prop_ok.V = 1
		prop_ok.SG = 1
		prop_ok.CPCV = 1
		prop_ok.HV = 1
		prop_ok.PRP = 1
		prop_ok.PATM = 1
		prop_ok.PATM_METHOD = 1
		prop_ok.ZF = 0
		prop_ok.Z_METHOD = 1
		Print_Base_Props(GP, prop_ok, PATM, 0, mline, 1)

		' print the notes
		Do_Print_Notes_Title(mline)
		Print_Y = Print_Y + PRINT_LSPACE
		' CALC_DONE is reset by Clear_Form on any change, so the report names the calculated item
		' only if nothing changed after the last calculation.
		If CALC_DONE Then
			' print what got calculated
			Select Case CALC_ITEM
				Case 1
					Do_Print_Notes("The Orifice Size value was calculated.", 0, mline, 0)
				Case 2
					Do_Print_Notes("The Differential Pressure value was calculated.", 0, mline, 0)
				Case 3
					Do_Print_Notes("The Flow Rate value was calculated.", 0, mline, 0)
			End Select
			If IGNORED Then
				Print_Y = Print_Y + PRINT_LSPACE
				Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, mline, 0)
			End If
		Else
			Do_Print_Notes("*** Calculation Not Completed ***", 0, mline, 0)
		End If

		' now list what calc and equations that were used so everyone knows
		Print_Y = Print_Y + PRINT_LSPACE
		Do_Print_Notes("References:", 0, mline, 0)

		' Uses the same item-data codes, 1 to 4, as the method handler. Any other value prints "No
		' Reference Available."
		Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)
			Case 1
				tempstr = "American Gas Association, Report No. 3, Second Edition, 1985."
			Case 2
				tempstr = "American Gas Association, Report No 3, Orifice Metering of Natrual Gas, 3rd Ed, 1992."
			Case 3
				tempstr = "International Standard Organization, ISO-5167-1, First Edition, 1991-12-15."
			Case 4
				tempstr = "American Gas Association, Report No 3, Orifice Metering of Natrual Gas, 4th Ed, 2013."
			Case Else
				tempstr = "No Reference Available."
		End Select
		Do_Print_Notes("Meter Equation - " & tempstr, 0.1, mline, 0) ' print the equation reference number
		Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, mline, 0)
		Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, mline, 0)

		' add the notes to the end of the print job so that it looks nicer
		Print_Y = Print_Y + PRINT_LSPACE
		Do_Print_Notes("Calculation Notes:", 0, mline, 0)
		Do_Print_Notes(LOCAL_NOTES, 0.1, mline, 0)

		' clean up
		Do_Print_Prgm(-mline)
		' Lets pending window events run, so that a cancel request registered elsewhere is seen in
		' APP_CANCEL before the result code is chosen.
		System.Windows.Forms.Application.DoEvents()
		If APP_CANCEL = -1 Then
			Fin_Renamed = -2
		Else
		End If

Print_End:
		' Both the normal path and the cancel path arrive here, so the page is ended, the print
		' dialog is closed and the wait state is cleared in every case.
		PRINT_EVENT.HasMorePages = False
		SetPrint.Close()
		On Error GoTo 0
		Set_App_Wait(0)
		Do_Print_Msg(Fin_Renamed)
		Exit Sub

Err_hand:
		' Retry falls through to Resume, which runs the failed statement again. Cancel records -3
		' and jumps to the cleanup.
		If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = -1
			Fin_Renamed = -3
			Resume Print_End
		End If
		Resume

	End Sub
	''' <summary>
	''' Sets which inputs are enabled for the chosen standard. Method 1 has no corner tap and no
	''' tube reference temperature or tube expansion. Method 2 disables the corner tap and selects
	''' flange. Method 3 enables all taps but drops the static location. Method 4 leaves only the
	''' flange tap. Cases 2 and 4 do not touch LBL_TAP or OPT_FLANGE, so those keep their earlier
	''' state.
	''' </summary>
	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged

		Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)
			Case 1
				LBL_TAP.Enabled = True
				OPT_FLANGE.Enabled = True
				OPT_PIPE.Enabled = True
				OPT_CORNER.Enabled = False
				LBL_LOC.Enabled = True
				OPT_UP.Enabled = True
				OPT_DOWN.Enabled = True
				LBL_TR_ORF.Enabled = True
				DAT_RT_ORF.Enabled = True
				UNIT_LST_TRUS.Enabled = True
				LBL_TR_TUBE.Enabled = False
				DAT_RT_TUBE.Enabled = False
				UNITS_RT_TUBE.Enabled = False
				LBL_XORF.Enabled = True
				DAT_XORF.Enabled = True
				UNIT_LST_XUS.Enabled = True
				CMD_SEL_XORF.Enabled = True
				LBL_XTUBE.Enabled = False
				DAT_XTUBE.Enabled = False
				UNITS_XTUBE.Enabled = False
				CMD_SEL_XTUBE.Enabled = False
			Case 2
				OPT_PIPE.Enabled = True
				OPT_CORNER.Enabled = False
				LBL_LOC.Enabled = True
				OPT_UP.Enabled = True
				OPT_DOWN.Enabled = True
				LBL_TR_ORF.Enabled = True
				DAT_RT_ORF.Enabled = True
				UNIT_LST_TRUS.Enabled = True
				LBL_TR_TUBE.Enabled = True
				DAT_RT_TUBE.Enabled = True
				UNITS_RT_TUBE.Enabled = True
				LBL_XORF.Enabled = True
				DAT_XORF.Enabled = True
				UNIT_LST_XUS.Enabled = True
				CMD_SEL_XORF.Enabled = True
				LBL_XTUBE.Enabled = True
				DAT_XTUBE.Enabled = True
				UNITS_XTUBE.Enabled = True
				CMD_SEL_XTUBE.Enabled = True
				' Selects the flange tap every time method 2 is chosen, replacing any pipe or
				' corner choice.
				OPT_FLANGE.Checked = True
			Case 3
				LBL_TAP.Enabled = True
				OPT_FLANGE.Enabled = True
				OPT_PIPE.Enabled = True
				OPT_CORNER.Enabled = True
				LBL_LOC.Enabled = False
				OPT_UP.Enabled = False
				OPT_DOWN.Enabled = False
				LBL_TR_ORF.Enabled = True
				DAT_RT_ORF.Enabled = True
				UNIT_LST_TRUS.Enabled = True
				LBL_TR_TUBE.Enabled = True
				DAT_RT_TUBE.Enabled = True
				UNITS_RT_TUBE.Enabled = True
				LBL_XORF.Enabled = True
				DAT_XORF.Enabled = True
				UNIT_LST_XUS.Enabled = True
				CMD_SEL_XORF.Enabled = True
				LBL_XTUBE.Enabled = True
				DAT_XTUBE.Enabled = True
				UNITS_XTUBE.Enabled = True
				CMD_SEL_XTUBE.Enabled = True
			Case 4
				OPT_PIPE.Enabled = False
				OPT_CORNER.Enabled = False
				LBL_LOC.Enabled = True
				OPT_UP.Enabled = True
				OPT_DOWN.Enabled = True
				LBL_TR_ORF.Enabled = True
				DAT_RT_ORF.Enabled = True
				UNIT_LST_TRUS.Enabled = True
				LBL_TR_TUBE.Enabled = True
				DAT_RT_TUBE.Enabled = True
				UNITS_RT_TUBE.Enabled = True
				LBL_XORF.Enabled = True
				DAT_XORF.Enabled = True
				UNIT_LST_XUS.Enabled = True
				CMD_SEL_XORF.Enabled = True
				LBL_XTUBE.Enabled = True
				DAT_XTUBE.Enabled = True
				UNITS_XTUBE.Enabled = True
				CMD_SEL_XTUBE.Enabled = True
				' With pipe and corner disabled, flange is the only tap left, so it is selected.
				OPT_FLANGE.Checked = True
		End Select

		' Runs for every selection, including values no case handles, so any earlier result is
		' always invalidated.
		Clear_Form()

	End Sub
	Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress

		' The helper's return value is compared with 13, the Enter character code, so pressing
		' Enter in the list starts the calculation check.
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			CK_Calc()
		End If

	End Sub
	''' <summary>
	''' Resets the form to a new, unsaved calculation: inputs, report text and the file name are
	''' blanked, outputs are cleared through Clear_Form, and the orifice is selected as the
	''' calculated item.
	''' </summary>
	Public Sub Clear_All()

		' Clears the checked-OK flag first, so nothing is treated as verified while the fields are
		' being emptied.
		CALC_OK = 0
		DAT_ORF.Text = ""
		DAT_DP.Text = ""
		DAT_Q.Text = ""
		DAT_SP.Text = ""
		DAT_Z.Text = ""
		DAT_TF.Text = ""
		DAT_RT_ORF.Text = ""
		DAT_RT_TUBE.Text = ""
		DAT_XORF.Text = ""
		DAT_XTUBE.Text = ""
		DAT_ZB.Text = ""
		DAT_ZF.Text = ""
		DAT_LST_TUBE.Text = ""
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		Clear_Form()
		' make sure that the pipe dia and beta ratios are set to show pipe selection
		Calc_Click(CALC_LBL_ORF, DAT_ORF)

		' The file name is blanked, so the next print shows no source file until the calculation
		' is saved or loaded again.
		FILENAME = ""
		Me.Text = "Orifice Meter Values..."

	End Sub

End Class
