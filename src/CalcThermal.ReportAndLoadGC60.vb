Option Strict Off
Option Explicit On
Partial Friend Class CalcThermal
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Lays out the whole report on one page event: it prints the title, project and file headers,
	''' then the pipe, temperature, stress and calculated-value groups, then notes, comments,
	''' references and the project notes, with each helper moving the shared PRINT_Y cursor down.
	''' The form boxes are read as text, so the report shows what is on screen rather than
	''' recomputed values. CALC_ITEM decides which length and stress rows are shown as one line and
	''' which as a min/max pair.
	''' </summary>
	Public Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim PRT_STAT As Short
		Dim ON_PAGE As Short
		Dim SKIP_DATE As Short
		Dim STR_TXT As String
		Dim STR_TXT1 As String
		Dim STR_TXT2 As String
		Dim STR_TXT3 As String
		Dim STR_TXT4 As String
		Dim STR_TXT5 As String
		
		' Clears any earlier cancel, so only a Cancel in PRINT_ERROR or a cancel set during the
		' DoEvents below ends this run with a cancelled status.
		APP_CANCEL = 0
		PRT_STAT = 0
		ON_PAGE = 1
		' The module-level FNCT_PRINT.SKIP_DATE is reset here, while the local SKIP_DATE of the
		' same name is what this routine passes to each helper.
		FNCT_PRINT.SKIP_DATE = 0
		
		' Stored in a shared field, so the helpers and the PRINT_DONE block reach the same page
		' arguments without having them passed in.
		PRINT_EVENT = e

		On Error GoTo PRINT_ERROR

		' Must run before any text is drawn, since every later step advances PRINT_Y by the line
		' height it sets.
		Calc_Line_Height(PRINT_EVENT)

		STR_TXT = "Thermal Expansion Calculation"
		Do_Print_Title(STR_TXT, LOCAL_TITLE, ON_PAGE)
		
		SKIP_DATE = 1
		' SKIP_DATE is 1 only for the project header; every other helper gets 0 until the final
		' footer call.
		Do_Print_Project(SKIP_DATE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, ON_PAGE)
		
		Do_Print_Filename(FILENAME, ON_PAGE)
		
		SKIP_DATE = 0
		STR_TXT = ""
		Do_Print_Calc_Title(SKIP_DATE, ON_PAGE, STR_TXT)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		STR_TXT = "Pipe Data..."
		Do_Print_Notes(STR_TXT, 0, ON_PAGE, 0)
		
		STR_TXT = "  Original Length"
		STR_TXT1 = DAT_OL.Text & " " & UNIT_LST_LUS1.Text
		SKIP_DATE = 0
		Do_One_Line(STR_TXT, STR_TXT1, ON_PAGE, SKIP_DATE)
		
		' Case 0 and case 3 print a single change-in-length value, while every other calculation
		' prints both the min-temp and max-temp changes. The label and value variables are only
		' reused buffers, so their order in the call is what counts.
		Select Case CALC_ITEM
			Case 0
				
				STR_TXT1 = "  Total Change In Length"
				STR_TXT = DAT_DLMIN.Text & " " & UNIT_LST_LUS2.Text
				SKIP_DATE = 0
				Do_One_Line(STR_TXT1, STR_TXT, ON_PAGE, SKIP_DATE)
				
			Case 3
				STR_TXT = "  Change In Length At Check Temperature"
				STR_TXT1 = DAT_DLMIN.Text & " " & UNIT_LST_LUS2.Text
				SKIP_DATE = 0
				Do_One_Line(STR_TXT, STR_TXT1, ON_PAGE, SKIP_DATE)
				
			Case Else
				STR_TXT1 = "  Change In Length:"
				STR_TXT = ""
				STR_TXT2 = "At Min Temp"
				STR_TXT3 = DAT_DLMIN.Text & " " & UNIT_LST_LUS2.Text
				STR_TXT4 = "At Max Temp"
				STR_TXT5 = DAT_DLMAX.Text & " " & UNIT_LST_LUS2.Text
				Do_Three_Line(STR_TXT1, STR_TXT, STR_TXT2, STR_TXT3, STR_TXT4, STR_TXT5, ON_PAGE)
				
		End Select
		
		STR_TXT5 = "  Coefficient Of Linear Expansion"
		STR_TXT4 = DAT_XCOEFF.Text & " " & UNIT_LST_XUS.Text
		SKIP_DATE = 0
		Do_One_Line(STR_TXT5, STR_TXT4, ON_PAGE, SKIP_DATE)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		STR_TXT4 = "Temperature Data..."
		Do_Print_Notes(STR_TXT4, 0, ON_PAGE, 0)
		
		STR_TXT4 = "  Temperature At Installation"
		STR_TXT5 = DAT_TI.Text & " " & UNIT_LST_TUS.Text
		SKIP_DATE = 0
		Do_One_Line(STR_TXT4, STR_TXT5, ON_PAGE, SKIP_DATE)
		
		' Whether the max box is visible decides between a min/max pair and one check temperature.
		' For example, with TMIN 40 and TMAX 100 shown in °F, the report lists "Minimum 40 °F" and
		' "Maximum 100 °F".
		If DAT_TMAX.Visible = True Then
			
			STR_TXT5 = "  Check Temperature:"
			STR_TXT4 = ""
			STR_TXT3 = "Minimum"
			STR_TXT2 = DAT_TMIN.Text & " " & UNIT_LST_TUS.Text
			STR_TXT1 = "Maximum"
			STR_TXT = DAT_TMAX.Text & " " & UNIT_LST_TUS.Text
			Do_Three_Line(STR_TXT5, STR_TXT4, STR_TXT3, STR_TXT2, STR_TXT1, STR_TXT, ON_PAGE)
			
		Else
			
			STR_TXT = "  Check Temperature"
			STR_TXT1 = DAT_TMIN.Text & " " & UNIT_LST_TUS.Text
			SKIP_DATE = 0
			Do_One_Line(STR_TXT, STR_TXT1, ON_PAGE, SKIP_DATE)
			
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		STR_TXT1 = "Pipe Stress..."
		Do_Print_Notes(STR_TXT1, 0, ON_PAGE, 0)
		
		STR_TXT1 = "  Specified Minimum Yield Strength"
		STR_TXT = DAT_SMYS.Text & " " & UNIT_LST_SUS1.Text
		SKIP_DATE = 0
		Do_One_Line(STR_TXT1, STR_TXT, ON_PAGE, SKIP_DATE)
		
		STR_TXT = "  Percent SMYS"
		' Percent SMYS has no unit list, so only a trailing space follows the value.
		STR_TXT1 = DAT_PSMYS.Text & " "
		SKIP_DATE = 0
		Do_One_Line(STR_TXT, STR_TXT1, ON_PAGE, SKIP_DATE)
		
		STR_TXT1 = "  Modulus Of Elasticity"
		STR_TXT = DAT_MOE.Text & " " & UNIT_LST_SUS2.Text
		SKIP_DATE = 0
		Do_One_Line(STR_TXT1, STR_TXT, ON_PAGE, SKIP_DATE)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		STR_TXT = "Calculated Values..."
		Do_Print_Notes(STR_TXT, 0, ON_PAGE, 0)
		
		' In every branch each string is written back to its box after printing, so the boxes
		' always hold what was handed to the print helper.
		Select Case CALC_ITEM
			Case 0
				STR_TXT = "  Change In Length:"
				STR_TXT1 = ""
				STR_TXT2 = "At Min Temp"
				STR_TXT3 = DAT_DLMINCALC.Text
				STR_TXT4 = "At Max Temp"
				STR_TXT5 = DAT_DLMAXCALC.Text
				Do_Three_Line(STR_TXT, STR_TXT1, STR_TXT2, STR_TXT3, STR_TXT4, STR_TXT5, ON_PAGE)
				DAT_DLMAXCALC.Text = STR_TXT5
				DAT_DLMINCALC.Text = STR_TXT3
				
				STR_TXT5 = "  Stress:"
				STR_TXT4 = ""
				STR_TXT3 = "At Min Temp"
				STR_TXT2 = DAT_STRESSMIN.Text
				STR_TXT1 = "At Max Temp"
				STR_TXT = DAT_STRESSMAX.Text
				Do_Three_Line(STR_TXT5, STR_TXT4, STR_TXT3, STR_TXT2, STR_TXT1, STR_TXT, ON_PAGE)
				DAT_STRESSMAX.Text = STR_TXT
				DAT_STRESSMIN.Text = STR_TXT2
				
			Case 3
				STR_TXT = "  Total Change In Length"
				STR_TXT1 = DAT_DLMINCALC.Text
				SKIP_DATE = 0
				Do_One_Line(STR_TXT, STR_TXT1, ON_PAGE, SKIP_DATE)
				DAT_DLMINCALC.Text = STR_TXT1
				
				STR_TXT1 = "  Total Stress"
				STR_TXT = DAT_STRESSMIN.Text
				SKIP_DATE = 0
				Do_One_Line(STR_TXT1, STR_TXT, ON_PAGE, SKIP_DATE)
				DAT_STRESSMIN.Text = STR_TXT
				
			Case Else
				STR_TXT = "  Total Change In Length"
				STR_TXT1 = DAT_DLMINCALC.Text
				SKIP_DATE = 0
				Do_One_Line(STR_TXT, STR_TXT1, ON_PAGE, SKIP_DATE)
				DAT_DLMINCALC.Text = STR_TXT1
				
				STR_TXT1 = "  Stress:"
				STR_TXT = ""
				STR_TXT2 = "At Min Temp"
				STR_TXT3 = DAT_STRESSMIN.Text
				STR_TXT4 = "At Max Temp"
				STR_TXT5 = DAT_STRESSMAX.Text
				Do_Three_Line(STR_TXT1, STR_TXT, STR_TXT2, STR_TXT3, STR_TXT4, STR_TXT5, ON_PAGE)
				DAT_STRESSMAX.Text = STR_TXT5
				DAT_STRESSMIN.Text = STR_TXT3
				
		End Select
		
		Do_Print_Notes_Title(ON_PAGE)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		' The notes say which input was solved for, and they appear only after a calculation has
		' run. A CALC_ITEM of 2 or above 4 adds no line. A CALC_ITEM_2 outside 5 and 6 also adds
		' none.
		If CALC_DONE <> 0 Then
			
			Select Case CALC_ITEM
				Case 0
					STR_TXT5 = "The Original Length value was calculated."
					Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
					
				Case 1
					STR_TXT5 = "The Change In Length values were calculated."
					Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
					
				Case 3
					STR_TXT5 = "The Installation Temperature value was calculated."
					Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
					
				Case 4
					STR_TXT5 = "The Change In Temperature values were calculated."
					Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
					
			End Select
			
			Select Case CALC_ITEM_2
				Case 5
					STR_TXT5 = "The Specified Minimum Yield Strength value was calculated."
					Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
					
				Case 6
					STR_TXT5 = "The Percent SMYS value was calculated."
					Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
					
			End Select
			
		Else
			
			STR_TXT5 = "*** Calculation Not Completed ***"
			Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
			
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		STR_TXT5 = "Comments:"
		Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
		
		STR_TXT5 = "The temperatures are assumed to be within the elastic range of the material."
		Do_Print_Notes(STR_TXT5, 0.1, ON_PAGE, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		STR_TXT5 = "References:"
		Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
		
		STR_TXT5 = "Thermal Expansion - American Institute of Steel Construction, Manual of Steel Construction, 8th Ed, 1981."
		Do_Print_Notes(STR_TXT5, 0.1, ON_PAGE, 0)
		
		STR_TXT5 = "Restrained Stress - Derived. See the Calculation Reference for documentation."
		Do_Print_Notes(STR_TXT5, 0.1, ON_PAGE, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		STR_TXT5 = "Calculation Notes:"
		Do_Print_Notes(STR_TXT5, 0, ON_PAGE, 0)
		
		' The project notes typed on the notes form are printed with the same 0.1 indent as the
		' comment and reference lines.
		Do_Print_Notes(LOCAL_NOTES, 0.1, ON_PAGE, 0)
		
		' The footer call gets the page count negated, for example -1 for this single-page report,
		' not the 0 or 1 used earlier.
		SKIP_DATE = -ON_PAGE
		Do_Print_Prgm(SKIP_DATE)
		
		' Lets pending window messages run, so a cancel raised meanwhile can set APP_CANCEL before
		' the status is chosen.
		System.Windows.Forms.Application.DoEvents()
		
		If APP_CANCEL = -1 Then
			' Status -2 marks a cancel seen after the page was laid out, and -3 marks a Cancel
			' chosen in the error prompt. Both reach Do_Print_Msg.
			PRT_STAT = -2
		End If
		
PRINT_DONE:
		
		' Always false, so the whole report must fit the single page drawn by this call.
		PRINT_EVENT.HasMorePages = False
		
		' Closes the print setup form shown by CMD_PRINT_Click on both the normal and the
		' cancelled path.
		SetPrint.Close()
		
		On Error GoTo 0

		SKIP_DATE = 0
		Set_App_Wait(SKIP_DATE)

		Do_Print_Msg(PRT_STAT)
		Exit Sub
		
' Any error while drawing lands here. Cancel jumps to PRINT_DONE to finish with status -3, and any
' other answer resumes at the statement that failed.
PRINT_ERROR:
		Dim RESPONSE As MsgBoxResult
		RESPONSE = MsgBox("Unknown Print Error.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "LantaNia Error...")
		If RESPONSE = MsgBoxResult.Cancel Then
			APP_CANCEL = -1
			PRT_STAT = -3
			Resume PRINT_DONE
		End If
		Resume
		
	End Sub
	
	''' <summary>
	''' Used by the Enter-key handlers: it runs the calculation through the Calculate button's
	''' handler when CALC_OK is set, and otherwise only resets the form's outputs.
	''' </summary>
	Public Sub CK_Calc()
		
		If CALC_OK <> 0 Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs())

		Else

			Clear_Form()

		End If

	End Sub
	
	''' <summary>
	''' Reads the older file layout in a fixed order. A header field and the rest of its line are
	''' skipped, then eight numbers, six unit names, the two solved-for codes, the max/min option
	''' flag, four project lines and the notes. The fields must stay in exactly this order, because
	''' nothing in the file tags them.
	''' </summary>
	Public Sub Get_GC60_rev1(ByRef DATAFILE As String)
		
		Dim DATAFILE_BAD As String
		Dim H As Short
		Dim DATA_FILE As Short
		Dim TEMP_VAL As Single
		
		DATAFILE_BAD = ""
		
		' Any open or read error stops the load, closes the file and tells the user.
		On Error GoTo LOAD_ERROR
		
		' Cleared so the form is not taken as calculated until the loaded inputs are worked out
		' again.
		CALC_OK = 0
		
		DATA_FILE = FreeFile()
		FileOpen(DATA_FILE, DATAFILE, OpenMode.Input)
		
		Input(DATA_FILE, DATAFILE_BAD)
		DATAFILE_BAD = LineInput(DATA_FILE)
		
		Input(DATA_FILE, TEMP_VAL)
		' Format with no pattern gives the general number text. Only one change in length and one
		' check temperature exist in this layout.
		DAT_OL.Text = Format(TEMP_VAL)
		Input(DATA_FILE, TEMP_VAL)
		DAT_DLMIN.Text = Format(TEMP_VAL)
		Input(DATA_FILE, TEMP_VAL)
		DAT_XCOEFF.Text = Format(TEMP_VAL)

		Input(DATA_FILE, TEMP_VAL)
		DAT_TI.Text = Format(TEMP_VAL)
		Input(DATA_FILE, TEMP_VAL)
		DAT_TMIN.Text = Format(TEMP_VAL)

		Input(DATA_FILE, TEMP_VAL)
		DAT_SMYS.Text = Format(TEMP_VAL)
		Input(DATA_FILE, TEMP_VAL)
		DAT_PSMYS.Text = Format(TEMP_VAL)
		Input(DATA_FILE, TEMP_VAL)
		DAT_MOE.Text = Format(TEMP_VAL)

		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_LUS1, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_LUS2, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_XUS, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_TUS, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_SUS1, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_SUS2, DATAFILE_BAD)

		Input(DATA_FILE, CALC_ITEM)

		' Calc_Click receives the label and box of the value that was solved for. The
		' change-in-length and check-temperature cases mark both the min (0) and max (1) boxes.
		Select Case CALC_ITEM

			Case 0
				Calc_Click(CALC_LBL_OL, DAT_OL, 0)
			Case 1
				Calc_Click(CALC_LBL_DL, DAT_DLMIN, 0)
				Calc_Click(CALC_LBL_DL, DAT_DLMAX, 1)
			Case 3
				Calc_Click(CALC_LBL_TI, DAT_TI, 0)
			Case 4
				Calc_Click(CALC_LBL_TCK, DAT_TMIN, 0)
				Calc_Click(CALC_LBL_TCK, DAT_TMAX, 1)

		End Select

		Input(DATA_FILE, CALC_ITEM_2)

		Select Case CALC_ITEM_2
			Case 5
				Calc_Click(CALC_LBL_SMYS, DAT_SMYS, 0)
			Case 6
				Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS, 0)
		End Select

		Input(DATA_FILE, H)
		' Any nonzero flag selects the max-temperature option, and 0 selects the min-temperature
		' option.
		If H Then
			OPT_MAXTEMP.Checked = True
		Else
			OPT_MINTEMP.Checked = True
		End If
		
		LOCAL_TITLE = LineInput(DATA_FILE)
		LOCAL_PROJECT = LineInput(DATA_FILE)
		LOCAL_PREPARED = LineInput(DATA_FILE)
		LOCAL_REVIEWED = LineInput(DATA_FILE)
		' Notes_IO reads the notes from the same open file number, so it must come after the four
		' project lines and before FileClose.
		LOCAL_NOTES = CalcNotes.Notes_IO(DATA_FILE)
		
		FileClose(DATA_FILE)
		
		On Error GoTo 0

		' After loading, the change-in-length and check-temperature boxes are all set to zero in
		' the DEC(33) format, instead of the values read from the file.
		TEMP_VAL = 0.0#

		DAT_DLMIN.Text = Format(TEMP_VAL, DEC(33).FORMAT_STR)
		DAT_DLMAX.Text = Format(TEMP_VAL, DEC(33).FORMAT_STR)
		DAT_TMIN.Text = Format(TEMP_VAL, DEC(33).FORMAT_STR)
		DAT_TMAX.Text = Format(TEMP_VAL, DEC(33).FORMAT_STR)

		Clear_Form()
		Exit Sub

LOAD_ERROR:
		Resume LOAD_FAIL
LOAD_FAIL:
		On Error Resume Next
		FileClose(DATA_FILE)
		On Error GoTo 0
		MsgBox("Unable To Read Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
		Clear_Form()

	End Sub

	''' <summary>
	''' Reads the current file layout. It has the same header, unit, code, flag and note sections as
	''' Get_GC60_rev1, but ten numbers in a different order that include both min and max changes in
	''' length and both check temperatures.
	''' </summary>
	Public Sub Get_GC60(ByRef DATAFILE As String)

		Dim DATAFILE_BAD As String
		Dim H As Short
		Dim DATA_FILE As Short
		Dim TEMP_VAL As Single
		
		DATAFILE_BAD = ""
		
		On Error GoTo LOAD_ERROR
		
		CALC_OK = 0
		
		DATA_FILE = FreeFile()
		FileOpen(DATA_FILE, DATAFILE, OpenMode.Input)
		
		Input(DATA_FILE, DATAFILE_BAD)
		DATAFILE_BAD = LineInput(DATA_FILE)

		Input(DATA_FILE, TEMP_VAL)
		' "0.##########" keeps up to ten decimals and drops trailing zeros, so 12.5 shows as
		' "12.5" and 300 shows as "300".
		DAT_OL.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_XCOEFF.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_TI.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_SMYS.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_PSMYS.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_MOE.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_DLMIN.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_DLMAX.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_TMIN.Text = Format(TEMP_VAL, "0.##########")
		Input(DATA_FILE, TEMP_VAL)
		DAT_TMAX.Text = Format(TEMP_VAL, "0.##########")

		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_LUS1, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_LUS2, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_XUS, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_TUS, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_SUS1, DATAFILE_BAD)
		Input(DATA_FILE, DATAFILE_BAD)
		Set_List(UNIT_LST_SUS2, DATAFILE_BAD)
		
		
		Input(DATA_FILE, CALC_ITEM)

		' Unlike the older layout, only the min box of a min/max pair is passed to Calc_Click.
		Select Case CALC_ITEM

			Case 0
				Calc_Click(CALC_LBL_OL, DAT_OL, 0)
			Case 1
				Calc_Click(CALC_LBL_DL, DAT_DLMIN, 0)
			Case 3
				Calc_Click(CALC_LBL_TI, DAT_TI, 0)
			Case 4
				Calc_Click(CALC_LBL_TCK, DAT_TMIN, 0)

		End Select

		Input(DATA_FILE, CALC_ITEM_2)

		Select Case CALC_ITEM_2
			Case 5
				Calc_Click(CALC_LBL_SMYS, DAT_SMYS, 0)
			Case 6
				Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS, 0)
		End Select

		Input(DATA_FILE, H)
		If H Then
			OPT_MAXTEMP.Checked = True
		Else
			OPT_MINTEMP.Checked = True
		End If
		
		LOCAL_TITLE = LineInput(DATA_FILE)
		LOCAL_PROJECT = LineInput(DATA_FILE)
		LOCAL_PREPARED = LineInput(DATA_FILE)
		LOCAL_REVIEWED = LineInput(DATA_FILE)
		LOCAL_NOTES = CalcNotes.Notes_IO(DATA_FILE)
		
		FileClose(DATA_FILE)
		
		On Error GoTo 0
		
		Clear_Form()
		Exit Sub

LOAD_ERROR:
		Resume LOAD_FAIL
LOAD_FAIL:
		On Error Resume Next
		FileClose(DATA_FILE)
		On Error GoTo 0
		MsgBox("Unable To Read Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
		Clear_Form()
		
	End Sub

	Private Sub OPT_MAXTEMP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_MAXTEMP.KeyPress
		' Form_Key_Press_Clear returning 13 means Enter was pressed, which starts a recalculation.
		If Form_Key_Press_Clear(eventSender, eventArgs, False) = 13 Then CK_Calc()
	End Sub
	Private Sub OPT_MINTEMP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_MINTEMP.KeyPress
		If Form_Key_Press_Clear(eventSender, eventArgs, False) = 13 Then CK_Calc()
	End Sub

	Private Sub CMD_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click

		' The prompt comes up only for a named file with unsaved changes. Cancel keeps the form
		' open, and a Yes answer saves before closing.
		If FILENAME <> "" And CHANGED <> 0 Then
			Dim RESPONSE As MsgBoxResult = MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "LantaNia Message...")
			Select Case RESPONSE
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
			End Select
		End If
		
		' With the button showing "&Apply...", the stress at the selected temperature is scaled by
		' the Calc_Fact factor for the stress unit and stored in DESIGN_P before the form closes.
		If CMD_CLOSE.Text = "&Apply..." Then
			If OPT_MAXTEMP.Checked = True Then
				DESIGN_P = CVal(DAT_STRESSMAX.Text) * Calc_Fact("PUS", UNIT_LST_SUS1.Text, 0)
			Else
				DESIGN_P = CVal(DAT_STRESSMIN.Text) * Calc_Fact("PUS", UNIT_LST_SUS1.Text, 0)
			End If
			THERMAL_OPEN = 0
		End If
		
		CANCEL_OK = 0
		Me.Close()

	End Sub
	
	Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
		
		Show_Help_PDF(Me.Name)
	End Sub

	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

		' Get_File mode 1 fills FILENAME. Only a successful open resets CALC_OK, clears the
		' outputs and puts the lowercased file name in the caption.
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then

			CALC_OK = 0
			Clear_Form()
			CHANGED = 0
			Me.Text = "Thermal Expansion - " & LCase(FILENAME) & "..."
			
		End If
	End Sub
	
	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

		' File_IO mode 2 picks the save name in FILENAME. "CANCEL" means nothing is written and
		' the caption is left as it was.
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then
			Exit Sub
		End If
		Save_Data(FILENAME)
		Me.Text = "Thermal Expansion - " & LCase(FILENAME) & "..."

	End Sub

	Private Sub CMD_PRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click

		SetPrint.ShowDialog()

		' The setup dialog signals a cancel through APP_CANCEL. Otherwise Print_Calc starts the
		' printing that ends in Print_Handler.
		If APP_CANCEL Then
			Exit Sub
		End If

		Print_Calc(Me)

	End Sub
End Class
