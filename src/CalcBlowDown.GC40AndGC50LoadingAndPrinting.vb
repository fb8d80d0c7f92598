Option Strict Off
Option Explicit On

Partial Friend Class CalcBlowDown
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Loads a calculation from an older saved format. It reads the values strictly in file order,
	''' so each read depends on all earlier ones having consumed their fields. After reading, it
	''' resets the conditions and project fields that this format does not carry, then calls
	''' Clear_Form to drop any earlier results.
	''' </summary>
	Sub Get_GC40(ByRef DATAFILE As String)
		
		Dim i As Short
		Dim inpstr As String
		
		Dim UnitText As String
		Dim inpval As Single
		Dim dummy As Short
		Dim tref_D1 As Single
		Dim infile As Short
		
		Dim inplen As Short
		
		Dim inpastr As String
		
		' With Resume Next, a failed read or a missing file does not stop loading. The statement
		' is skipped, and the controls it would have set keep their previous contents.
		On Error Resume Next
		
		CALC_OK = False
		
		' FreeFile picks an unused file number. That number must be passed to every later Input,
		' LineInput and FileClose call.
		infile = FreeFile
		FileOpen(infile, DATAFILE, OpenMode.Input)
		
		' read file version as string
		Input(infile, inpstr)
		
		' skip the header values
		For i = 0 To 3
			Input(infile, dummy)
		Next 
		
		' Three numbers follow the header. By position they are the elapsed time, the segment
		' length and the initial pressure.
		For i = 0 To 2
			' read DATA file values into appropriate variables
			Input(infile, inpval)
			Select Case i
				Case 0 ' reading time
					'UPGRADE_WARNING: Text property of DAT_TIME has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
					DAT_TIME.Text = Format(inpval, "0.##########")
				Case 1 ' reading len value
					' The length is not shown in its own field. It is kept here and used only in
					' the segment text built after the file is closed.
					tref_D1 = inpval
				Case 2 ' reading pres1
					'UPGRADE_WARNING: Text property of DAT_PI has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
					DAT_PI.Text = Format(inpval, "0.##########")
			End Select
		Next 
		
		' The next seven fields are read as whole lines. Each one is converted or matched against
		' a list as its position requires.
		For i = 0 To 6
			' read DATA file values into appropriate variables
			inpstr = LineInput(infile)
			Select Case i
				' The first line read here is discarded. Still reading it is what keeps the later
				' lines at their correct positions.
				Case 0 ' reading file type...ignore
				Case 1 ' reading length units
					inpstr = Convert_Legacy_Units(inpstr)
					UnitText = inpstr
				Case 2 ' reading units
					inpstr = Convert_Legacy_Units(inpstr)
					Set_List(UNIT_LST_PUS, inpstr)
				Case 3 ' reading choke factor
					inpval = Val(inpstr)
					dummy = 0
					' Looks for a list entry whose first three characters have the same numeric
					' value as the stored factor. For example, a stored 1.5 matches an entry that
					' begins "1.5".
					For inplen = 0 To DAT_LST_CHOKE.Items.Count - 1
						If inpval = CVal(Strings.Left(DAT_LST_CHOKE.Items.Item(inplen).ToString, 3)) Then
							dummy = inplen
							Exit For
						End If
					Next inplen
					' A match at index 0 also leaves dummy at 0. So matching the first entry takes
					' the same path as no match at all: the value is written as text with two
					' decimals.
					If dummy <> 0 Then
						DAT_LST_CHOKE.SelectedIndex = dummy
					Else
						'UPGRADE_WARNING: Text property of DAT_LST_CHOKE.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
						DAT_LST_CHOKE.Text = Format(CVal(inpstr), "0.00")
					End If
				Case 4 ' reading pipe description
					' The pipe description is kept only to label the segment line added after
					' loading.
					inpastr = inpstr
				Case 5 ' reading diameter
					Set_List(DAT_LST_DIN, Trim(inpstr))
				Case 6 ' reading units
					inpstr = Convert_Legacy_Units(inpstr)
					Set_List(UNIT_LST_TIMEUS, inpstr)
			End Select
		Next 
		
		' Two values are read into CALC_ITEM. Only the second one is kept, and it decides which
		' quantity is marked as the one to solve.
		Input(infile, CALC_ITEM)
		Input(infile, CALC_ITEM)
		
		' In this format the codes 2 to 5 select initial pressure, diameter, choke factor and
		' time. Any other value leaves the current selection unchanged.
		Select Case CALC_ITEM
			Case 2 ' press1
				Calc_Click(CALC_LBL_PI, DAT_PI)
			Case 3 ' diameter
				Calc_Click(CALC_LBL_DIN, DAT_LST_DIN)
			Case 4 ' choke factor
				Calc_Click(CALC_LBL_CHOKE, DAT_LST_CHOKE)
			Case 5 ' time
				Calc_Click(CALC_LBL_TIME, DAT_TIME)
		End Select
		
		' The file is closed while Resume Next is still active, so a failed close cannot raise an
		' error here.
		FileClose(infile)
		
		On Error GoTo 0
		
		' get and display the length data
		With COMP_SEG
			.Items.Clear()
			' Builds the single segment entry from the description, the length and its unit. For
			' example, a length of 1.5 prints as "L: 1.500" followed by the unit text read from
			' the file.
			.Items.Add("P: " & inpastr & "  L: " & Format(tref_D1, "0.000") & " " & UnitText)
		End With
		
		' Both extra stacks are switched off, so the loaded data describes a single stack.
		CK_D2.CheckState = System.Windows.Forms.CheckState.Unchecked
		CK_D3.CheckState = System.Windows.Forms.CheckState.Unchecked
		
		' The CK_D2 state-change handler is called directly, so whatever it does for the unchecked
		' state runs at this point.
		CK_D2_CheckStateChanged(CK_D2, New System.EventArgs())
		
		'UPGRADE_WARNING: Text property of DAT_PF.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		DAT_PF.Text = "0.00"
		'UPGRADE_WARNING: Text property of DAT_Z.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		DAT_Z.Text = "0"
		' This format carries no elevation or temperature. They are set to fixed values: 0 Feet
		' and 60 Fahrenheit.
		Set_List(UNIT_LST_ZUS, "Feet")
		'UPGRADE_WARNING: Text property of DAT_T.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		DAT_T.Text = "60"
		Set_List(UNIT_LST_TUS, "Fahrenheit")
		
		' This format carries no project details, so any values left from an earlier calculation
		' are cleared.
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		
		Clear_Form()
		
	End Sub
	
	
	''' <summary>
	''' Marks the form as changed and discards any shown results. Every loader and Clear_All call it
	''' last, after all inputs are set.
	''' </summary>
	Sub Clear_Form()
		
		' CHANGED is set before the loading check, so it is set even while the form is still
		' loading.
		CHANGED = True
		
		If FORM_LOADING Then Exit Sub
		
		'UPGRADE_WARNING: Text property of DAT_VOLOUT.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		DAT_VOLOUT.Text = ""
		'UPGRADE_WARNING: Text property of DAT_VOLREM.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		DAT_VOLREM.Text = ""
		' With CALC_DONE false, the printed report says the calculation was not completed.
		CALC_DONE = False
		'UPGRADE_WARNING: Text property of CMD_CALC.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		CMD_CALC.Text = "*** Ca&lculate ***"
		
		
	End Sub
	
	
	''' <summary>
	''' PrintPage handler that lays out the whole report on one page. It stores the event arguments
	''' in PRINT_EVENT for the shared Do_Print helpers, and moves PRINT_Y down as each section is
	''' written.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim inp3 As String
		
		Dim inpptr, PAGE_NO As Short
		
		' inpptr is the status code passed to Do_Print_Msg. It is 0 for a normal finish, -2 when a
		' cancel was requested, and -3 when a print error was cancelled.
		APP_CANCEL = 0
		inpptr = 0
		
		SKIP_DATE = 0
		PRINT_EVENT = e
		
		On Error GoTo PRINT_ERROR
		
		Calc_Line_Height(PRINT_EVENT)
		
		Dim PVAR As BASE_PROP_OK
		
		PAGE_NO = 1
		Do_Print_Title("Blowdown Time Calculation", LOCAL_TITLE, PAGE_NO)
		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)
		Do_Print_Filename(FILENAME, PAGE_NO)
		Do_Print_Calc_Title(0, PAGE_NO, "")
		
		' print the notes
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		' add the valve conditions
		Do_Print_Comp_List(COMP_SEG, _
			"Pipe Segments...", "No Components Defined For The Pipe Segments.", _
			0, "", 1, PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		' add the temp and PRESS1 values
		Do_Print_Notes("Conditions...", 0, PAGE_NO, 0)
		Do_One_Line("  Initial Pressure", DAT_PI.Text & " " & UNIT_LST_PUS.Text, PAGE_NO, 0)
		Do_One_Line("  Final Pressure", DAT_PF.Text & " " & UNIT_LST_PUS.Text, PAGE_NO, 0)
		
		
		Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PAGE_NO)
		Do_One_Line("  Average Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, PAGE_NO, 0)
		
		' add the input values
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' add the stack values
		Do_Print_Notes("Stack Data...", 0, PAGE_NO, 0)
		inp3 = ""
		' Stack 1 is numbered only when stack 2 is enabled. A single stack prints as "Stack
		' Diameter".
		If CK_D2.CheckState <> 0 Then
			inp3 = "1 - "
		End If
		Do_One_Line("  Stack " & inp3 & "Diameter", DAT_LST_DIN.Text & " " & UNIT_LST_DUS.Text, PAGE_NO, 0)
		Do_One_Line("  Choke Factor", DAT_LST_CHOKE.Text, PAGE_NO, 0)
		
		If CK_D2.CheckState <> 0 Then
			inp3 = "2 - "
			Do_One_Line("  Stack " & inp3 & "Diameter", DAT_LST_D2.Text & " " & UNIT_LST_DUS.Text, PAGE_NO, 0)
			Do_One_Line("  Choke Factor", DAT_LST_CF2.Text, PAGE_NO, 0)
		End If
		' Stack 3 is printed whenever its own box is checked, whatever the state of stack 2.
		If CK_D3.CheckState <> 0 Then
			inp3 = "3 - "
			Do_One_Line("  Stack " & inp3 & "Diameter", DAT_LST_D3.Text & " " & UNIT_LST_DUS.Text, PAGE_NO, 0)
			Do_One_Line("  Choke Factor", DAT_LST_CF3.Text, PAGE_NO, 0)
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' add the time value
		Do_Print_Notes("Time...", 0, PAGE_NO, 0)
		Do_One_Line("  Elapsed Time To Blowdown To Final Pressure", DAT_TIME.Text & " " & UNIT_LST_TIMEUS.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' add the calculated results title
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		Do_One_Line("  Vented Volume", DAT_VOLOUT.Text & " " & UNIT_LST_VOLUS.Text, PAGE_NO, 0)
		Do_One_Line("  Remaining Volume", DAT_VOLREM.Text, PAGE_NO, 0)
		
		PVAR.PB = 0
		PVAR.TB = 0
		PVAR.V = 0
		PVAR.SG = 1
		PVAR.CPCV = 0
		PVAR.HV = 0
		PVAR.PRP = 1
		PVAR.PATM = 1
		PVAR.PATM_METHOD = 1
		PVAR.ZF = 0
		PVAR.Z_METHOD = 1
		Print_Base_Props(GP, PVAR, PATM, ZF1, PAGE_NO, 1)
		
		Do_Print_Notes_Title(PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		' The note codes here are 0, 1, 2, 3 and 8, the same codes Get_GC50 uses to pick the
		' solved field. Any other code prints no note.
		If CALC_DONE Then
			' print the notes
			Select Case CALC_ITEM
				Case 0
					Do_Print_Notes("The Initial Pressure value was calculated.", 0, PAGE_NO, 0)
				Case 1
					Do_Print_Notes("The Final Pressure value was calculated.", 0, PAGE_NO, 0)
				Case 2
					Do_Print_Notes("The Stack Diameter value was calculated.", 0, PAGE_NO, 0)
				Case 3
					Do_Print_Notes("The Choke Factor value was calculated.", 0, PAGE_NO, 0)
				Case 8
					Do_Print_Notes("The Elapsed Time To Blowdown To Final Pressure value was calculated.", 0, PAGE_NO, 0)
			End Select
			If IGNORED Then
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, PAGE_NO, 0)
			End If
		Else
			Do_Print_Notes("*** Calculation Not Completed ***", 0, PAGE_NO, 0)
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("References:", 0, PAGE_NO, 0)
		Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PAGE_NO, 0)
		Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PAGE_NO, 0)
		Do_Print_Notes("Blowdown Values - Oil, Gas & Petrochem Equipment, January 1977.", 0.1, PAGE_NO, 0)
		Do_Print_Notes("Volume Values - Derived. See the Calculation Reference for documentation.", 0.1, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Calculation Notes:", 0, PAGE_NO, 0)
		Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)
		
		Do_Print_Prgm(-PAGE_NO)
		
		' Lets pending window messages run, so a cancel request can set APP_CANCEL before it is
		' tested.
		System.Windows.Forms.Application.DoEvents()
		
		If APP_CANCEL = -1 Then inpptr = -2
GoHere:
		' No further pages are ever requested, so the report always ends after this page.
		PRINT_EVENT.HasMorePages = False
		SetPrint.Close()
		On Error GoTo 0
		
		Set_App_Wait(0)
		Do_Print_Msg(inpptr)
		
		Exit Sub
		
PRINT_ERROR:
		' Choosing Cancel records the cancel and jumps to GoHere. That ends the page, closes
		' SetPrint and reports status -3.
		If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = -1
			inpptr = -3
			Resume GoHere
		End If
		
		' Any answer other than Cancel retries the statement that failed.
		Resume 
		
	End Sub
	
	''' <summary>
	''' Loads a calculation saved in the newer layout. It reads the inputs, the units, the segment
	''' list, the stack switches, the solved-field code, the pressure settings and the project text,
	''' in that order.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String)
		
		Dim dummy, in1, in2 As Short
		Dim inpstr As String
		Dim sdummy As Single
		Dim infile As Short
		
		Dim inp1 As String
		Dim inpnum As Short
		
		On Error Resume Next
		
		CALC_OK = False
		
		infile = FreeFile
		FileOpen(infile, DATAFILE, OpenMode.Input)
		
		' get the file header from the data file
		Input(infile, inpstr)
		
		' in2 and in1 give how many values to skip. in1 = 2 skips three values. in2 = 101 skips
		' two more, and an in2 below 100 skips none.
		inpstr = LineInput(infile) ' dump the version code
		Input(infile, in2) ' dump the segments
		Input(infile, in1)
		For dummy = 0 To in1
			Input(infile, inpnum)
		Next
		For dummy = 100 To in2
			Input(infile, inpnum)
		Next
		' Five numbers in fixed order: initial pressure, final pressure, time, DAT_Z and
		' temperature.
		Input(infile, sdummy)
		DAT_PI.Text = Format(sdummy, "0.##########")
		Input(infile, sdummy)
		DAT_PF.Text = Format(sdummy, "0.##########")
		Input(infile, sdummy)
		DAT_TIME.Text = Format(sdummy, "0.##########")
		Input(infile, sdummy)
		DAT_Z.Text = Format(sdummy, "0.##########")
		Input(infile, sdummy)
		DAT_T.Text = Format(sdummy, "0.##########")
		
		inpstr = LineInput(infile)
		DAT_LST_DIN.Text = Trim(inpstr)
		inpstr = LineInput(infile)
		Set_List(DAT_LST_CHOKE, Trim(inpstr))
		inpstr = LineInput(infile)
		DAT_LST_D2.Text = Trim(inpstr)
		inpstr = LineInput(infile)
		Set_List(DAT_LST_CF2, Trim(inpstr))
		inpstr = LineInput(infile)
		DAT_LST_D3.Text = Trim(inpstr)
		inpstr = LineInput(infile)
		Set_List(DAT_LST_CF3, Trim(inpstr))
		inpstr = LineInput(infile)
		inpstr = Convert_Legacy_Units(inpstr)
		Set_List(UNIT_LST_PUS, Trim(inpstr))
		inpstr = LineInput(infile)
		inpstr = Convert_Legacy_Units(inpstr)
		Set_List(UNIT_LST_DUS, Trim(inpstr))
		inpstr = LineInput(infile)
		inpstr = Convert_Legacy_Units(inpstr)
		Set_List(UNIT_LST_TIMEUS, Trim(inpstr))
		' The unit for DAT_Z is read here but applied only after the file is closed.
		inp1 = LineInput(infile)
		inpstr = LineInput(infile)
		inpstr = Convert_Legacy_Units(inpstr)
		Set_List(UNIT_LST_TUS, Trim(inpstr))
		inpstr = LineInput(infile)
		Set_List(UNIT_LST_VOLUS, Trim(inpstr))
		
		COMP_SEG.Items.Clear()
		' The count is the last index, so in1 = 2 means three lines follow and -1 means none.
		' Blank lines are read but not added.
		Input(infile, in1)
		If in1 >= 0 Then
			For in2 = 0 To in1
				inpstr = LineInput(infile)
				If inpstr <> "" Then
					COMP_SEG.Items.Add(inpstr)
				End If
			Next in2
		End If
		
		Input(infile, sdummy)
		' With Option Strict Off, the stored number converts directly to a CheckState: 0 is
		' unchecked, 1 checked and 2 indeterminate.
		CK_D2.CheckState = sdummy
		Input(infile, sdummy)
		CK_D3.CheckState = sdummy
		' Both handlers are run explicitly after both states are set. CK_D3 runs before CK_D2.
		CK_D3_CheckStateChanged(CK_D3, New System.EventArgs())
		CK_D2_CheckStateChanged(CK_D2, New System.EventArgs())
		' Codes 0, 1, 2, 3 and 8 choose initial pressure, final pressure, diameter, choke factor
		' or time as the solved field.
		Input(infile, CALC_ITEM)
		Select Case CALC_ITEM
			Case 0
				Calc_Click(CALC_LBL_PI, DAT_PI)
			Case 1
				Calc_Click(CALC_LBL_PF, DAT_PF)
			Case 2
				Calc_Click(CALC_LBL_DIN, DAT_LST_DIN)
			Case 3
				Calc_Click(CALC_LBL_CHOKE, DAT_LST_CHOKE)
			Case 8
				Calc_Click(CALC_LBL_TIME, DAT_TIME)
		End Select
		
		' read the new GC60 pressure values
		Read_GP_GC60(infile, GP, 0)
		' Applies the atmospheric pressure method just read into GP.
		Set_Patm(GP.PATM_METHOD)
		
		' read the general form values
		LOCAL_TITLE = LineInput(infile)
		LOCAL_PROJECT = LineInput(infile)
		LOCAL_PREPARED = LineInput(infile)
		LOCAL_REVIEWED = LineInput(infile)
		LOCAL_NOTES = CalcNotes.Notes_IO(infile)
		
		FileClose(infile)
		On Error GoTo 0
		
		' Conversion and selection run after the file is closed and after Resume Next is turned
		' off.
		inp1 = Convert_Legacy_Units(inp1)
		Set_List(UNIT_LST_ZUS, inp1)
		
		Clear_Form()
		
	End Sub
	
	
	''' <summary>
	''' Solves the Walworth modified relation for whichever single quantity CALC_VAR names, and
	''' writes it back through its ByRef argument. An unused stack needs a zero diameter and a
	''' nonzero factor, so its term adds nothing. With both set to zero, 0/0 gives NaN.
	''' </summary>
	Private Sub Calc_Walworth_Modified(ByRef CALC_VAR As String, ByRef D As Single, ByRef L As Single, ByRef P1 As Single, ByRef P2 As Single, ByRef DS1 As Single, ByRef DS2 As Single, ByRef DS3 As Single, ByRef F1 As Single, ByRef F2 As Single, ByRef F3 As Single, ByRef SG As Single, ByRef TM As Single)
		
		' this subroutine is based on the walworth modified equation:
		' t = 0.0588(p1^0.33-p2^0.33)d^2 Sqrt(sg) L/miles/(ds1^2/F1+ds2^2/f2+ds3^2/f3)
		
		' NOTE: All parameters of passed with unfiltered original values
		
		Dim LTMP As Single
		Dim DTMP As Single
		
		' Converts feet to miles. With / as floating division, 1 / 3 is a true cube-root exponent.
		LTMP = L / 5280
		Select Case CALC_VAR
			Case "TM" ' time
				DTMP = DS1 ^ 2 / F1 + DS2 ^ 2 / F2 + DS3 ^ 2 / F3
				' Example: P1 = 1000, P2 = 125 (cube roots 10 and 5), D = 10, SG = 0.64, L = 5280
				' and one stack with DS1 = 2, F1 = 1. Then DTMP = 4, and TM = 0.0588 × 5 × 100 ×
				' 0.8 × 1 / 4 = 5.88.
				TM = 0.0588 * (P1 ^ (1 / 3) - P2 ^ (1 / 3)) * D ^ 2 * SG ^ 0.5 * LTMP / DTMP
				
			Case "P1" ' press1
				DTMP = DS1 ^ 2 / F1 + DS2 ^ 2 / F2 + DS3 ^ 2 / F3
				' Inverts the time relation. With the same inputs and TM = 5.88, the term is 23.52
				' / 4.704 = 5. Adding the cube root of P2 gives 10, and cubing gives P1 = 1000.
				P1 = (TM * DTMP / (0.0588 * D ^ 2 * SG ^ 0.5 * LTMP) + P2 ^ (1 / 3)) ^ 3
				
			Case "P2" ' press2
				DTMP = DS1 ^ 2 / F1 + DS2 ^ 2 / F2 + DS3 ^ 2 / F3
				P2 = (P1 ^ (1 / 3) - TM * DTMP / (0.0588 * D ^ 2 * SG ^ 0.5 * LTMP)) ^ 3
				' A time long enough to drain below zero makes the cubed value negative, so the
				' result is held at 0.
				If P2 < 0 Then P2 = 0
				
			Case "D" ' diameter
				' Subtracts the capacity of stacks 2 and 3 from what the time requires, leaving
				' DS1²/F1. Example: 23.52 / 5.88 = 4, so DS1 = √(4 × 1) = 2.
				DS1 = (0.0588 * (P1 ^ (1 / 3) - P2 ^ (1 / 3)) * D ^ 2 * SG ^ 0.5 * LTMP / TM - DS2 ^ 2 / F2 - DS3 ^ 2 / F3) * F1
				' A negative remainder means stacks 2 and 3 already vent fast enough. The diameter
				' is then reported as 0.
				If DS1 < 0 Then
					DS1 = 0
				Else
					DS1 = DS1 ^ 0.5
				End If
				
			Case "F" ' stack factor
				' Same remainder as for the diameter, used as the divisor. Example: 4 / 4 gives F1
				' = 1. A zero remainder divides by zero.
				F1 = DS1 ^ 2 / (0.0588 * (P1 ^ (1 / 3) - P2 ^ (1 / 3)) * D ^ 2 * SG ^ 0.5 * LTMP / TM - DS2 ^ 2 / F2 - DS3 ^ 2 / F3)
				If F1 < 0 Then
					F1 = 0
				End If
		End Select
	End Sub
	
	''' <summary>
	''' Resets every input to blank or its first list entry, makes time the solved field and drops
	''' any file association.
	''' </summary>
	Public Sub Clear_All()
		
		' initialize all current dialog values
		CALC_OK = False
		
		COMP_SEG.Items.Clear()
		'UPGRADE_WARNING: Text property of DAT_PI.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		'UPGRADE_WARNING: Text property of DAT_Z.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		DAT_PI.Text = ""
		DAT_PF.Text = ""
		DAT_TIME.Text = ""
		DAT_T.Text = ""
		DAT_Z.Text = ""
		CK_D2.CheckState = System.Windows.Forms.CheckState.Unchecked
		CK_D3.CheckState = System.Windows.Forms.CheckState.Unchecked
		DAT_LST_DIN.Text = ""
		DAT_LST_D2.Text = ""
		DAT_LST_D3.Text = ""
		' Index 0 picks the first entry of each choke factor list.
		DAT_LST_CHOKE.SelectedIndex = 0
		DAT_LST_CF2.SelectedIndex = 0
		DAT_LST_CF3.SelectedIndex = 0
		
		' define the active data fields
		Calc_Click(CALC_LBL_TIME, DAT_TIME)
		
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		
		' Clear_Form runs after the resets, so even a blank form is marked as changed.
		Clear_Form()
		
		' With FILENAME empty, the title bar shows only the calculator name.
		FILENAME = ""
		'UPGRADE_WARNING: Text property of CalcBlowDown.Text has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97AD2C6B-F880-4574-A3CA-01A420C71BEF"'
		Me.Text = "Blowdown Time..."
		
	End Sub
	
End Class
