Option Strict Off
Option Explicit On

Partial Friend Class CalcRegRlf2Cut
	Inherits System.Windows.Forms.Form
	
	' The relief valve line a version 2 file holds ahead of the supply values (see Get_GC50).
	Private REG_OPENING_TYPE As String
	
	
	''' <summary>
	''' Fields are read strictly in the order the file stores them, so every Input or LineInput here
	''' must stay in step with the file layout: one added, dropped or moved read shifts every later
	''' value into the wrong control. VERNO 2 files carry extra relief valve equipment data and a
	''' previous review field; files with VERNO above 1 store equation choices as numbers rather
	''' than text.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String, ByVal VERNO As Short)
		
		Dim FNO As Short
		Dim NUM_CP As Short
		Dim N As Short
		Dim I As Short
		Dim INPUTX As Single
		Dim CMP_STR As String
		Dim DUMMY_STR As String
		Dim UNIT_ZUS As String
		DUMMY_STR = ""
		CMP_STR = ""
		' Loading clears the calculated flag, and OK_A_LIST stays False until the controls are
		' filled; both exits set it back to True.
		CALC_OK = False
		OK_A_LIST = False
		On Error GoTo GC50_GC5_Read_Err
		FNO = FreeFile
		FileOpen(FNO, DATAFILE, OpenMode.Input)
		' The first field of the opening line is discarded, and LineInput then takes whatever
		' remains of that line.
		Input(FNO, DUMMY_STR)
		'------- Number of COMP List
		DUMMY_STR = LineInput(FNO)
		'------- Check relief valve verno
		If VERNO = 2 Then
			' Only version 2 files hold this relief valve block, and it sits before the supply
			' values, so it must be read here to keep the later fields aligned.
			INPUT_PVER_GAS.RLF_EQ_VER2(FNO, REG_OPENING_TYPE)
		End If
		Input(FNO, INPUTX)
		' The format shows up to ten decimals and drops trailing zeros, so 12.5 is shown as "12.5"
		' and 3.0 as "3".
		DAT_EFF_SUP1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_MINP_SUP1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_MAXP_SUP1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_ELEV_SUP1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_TEMP_SUP1.Text = Format(INPUTX, "0.##########")
		If VERNO = 2 Then
			' The previous review field exists only in version 2 files; older files go straight to
			' the regulator set point.
			Input(FNO, DUMMY_STR)
			DAT_PREV_REV.Text = DUMMY_STR
		End If
		Input(FNO, INPUTX)
		DAT_SETP_REG1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_EFF_INT2.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_SETP_RLF1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_BUILD_RLF1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_QOUTP_STK1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_SETP_REG2.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_SETP_RLF2.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_BUILD_RLF2.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_EFF_INT1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_QOUTP_STK2.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_MINQ_DOWN.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_MAXQ_DOWN.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_UP_SUP1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_INT1.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_UP_SUP2.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_INT2.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_OUTLET.Text = Format(INPUTX, "0.##########")
		Input(FNO, INPUTX)
		DAT_EFF_STK1.Text = Format(INPUTX, "0.##########")
		Input(FNO, DUMMY_STR)
		DAT_STA_ID.Text = DUMMY_STR
		Input(FNO, DUMMY_STR)
		DAT_STA_DESC.Text = DUMMY_STR
		Input(FNO, DUMMY_STR)
		DAT_DIST_ID.Text = DUMMY_STR
		Input(FNO, DUMMY_STR)
		DAT_LEGAL.Text = DUMMY_STR
		Input(FNO, DUMMY_STR)
		DAT_LOC.Text = DUMMY_STR
		Input(FNO, DUMMY_STR)
		DAT_REV_DATE.Text = DUMMY_STR
		Input(FNO, DUMMY_STR)
		DAT_NEXT_REV.Text = DUMMY_STR
		Input(FNO, DUMMY_STR)
		DAT_REV_BY.Text = DUMMY_STR
		DUMMY_STR = LineInput(FNO)
		' Unit names saved under older spellings are converted before being matched against the
		' list items.
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_EUS_SUP1, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS_SUP1, Trim(DUMMY_STR))
		' The elevation or atmospheric pressure unit is held back here and only applied near the
		' end, after Set_Patm has rebuilt that unit list for the stored method.
		UNIT_ZUS = LineInput(FNO)
		UNIT_ZUS = FNCT_UNITS.Convert_Legacy_Units(UNIT_ZUS)
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_TUS_SUP1, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS_REG1, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS_RLF1, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS_REG2, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS_RLF2, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_AUS_RLF1, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		DUMMY_STR = FNCT_UNITS.Convert_Legacy_Units(DUMMY_STR)
		FNCT_LIST.Set_List(UNIT_LST_AUS_RLF2, Trim(DUMMY_STR))
		' Newer files store the equation's item data as a number; version 1 files store its text,
		' which Map_PipeEq_Str turns into the same numeric code.
		If VERNO > 1 Then
			Input(FNO, INPUTX)
		Else
			DUMMY_STR = LineInput(FNO)
			INPUTX = FNCT_PROP.Map_PipeEq_Str(DUMMY_STR)
		End If
		FNCT_LIST.Set_List_Itemdata(DAT_LST_EQN_SUP1, INPUTX)

		DUMMY_STR = LineInput(FNO)
		FNCT_LIST.Set_List(DAT_LST_REG1, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		FNCT_LIST.Set_List(DAT_LST_RLF1, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		FNCT_LIST.Set_List(DAT_LST_NO_RLF1, Trim(DUMMY_STR))
		If VERNO > 1 Then
			Input(FNO, INPUTX)
		Else
			DUMMY_STR = LineInput(FNO)
			INPUTX = FNCT_PROP.Map_PipeEq_Str(DUMMY_STR)
		End If
		FNCT_LIST.Set_List_Itemdata(DAT_LST_EQN_STK1, INPUTX)
		DUMMY_STR = LineInput(FNO)
		FNCT_LIST.Set_List(DAT_LST_REG2, Trim(DUMMY_STR))
		If VERNO > 1 Then
			Input(FNO, INPUTX)
		Else
			'----- TYPE_PIP_EQ_INT2 
			DUMMY_STR = LineInput(FNO)
			INPUTX = FNCT_PROP.Map_PipeEq_Str(DUMMY_STR)
		End If
		FNCT_LIST.Set_List_Itemdata(DAT_LST_EQN_INT2, INPUTX)
		DUMMY_STR = LineInput(FNO)
		FNCT_LIST.Set_List(DAT_LST_RLF2, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		FNCT_LIST.Set_List(DAT_LST_NO_RLF2, Trim(DUMMY_STR))
		DUMMY_STR = LineInput(FNO)
		FNCT_LIST.Set_List(LST_MODE, Trim(DUMMY_STR))
		If VERNO > 1 Then
			Input(FNO, INPUTX)
		Else
			'----- TYPE_PIP_EQ_INT1 
			DUMMY_STR = LineInput(FNO)
			INPUTX = FNCT_PROP.Map_PipeEq_Str(DUMMY_STR)
		End If
		FNCT_LIST.Set_List_Itemdata(DAT_LST_EQN_INT1, INPUTX)
		' Each composition block begins with a count, and the loop runs from 0 To NUM_CP, so a
		' count of 3 consumes four lines. Blank lines are read but not added to the list.
		COMP_SUP1.Items.Clear()
		Input(FNO, NUM_CP)
		For I = 0 To NUM_CP
			CMP_STR = LineInput(FNO)
			If CMP_STR <> "" Then
				COMP_SUP1.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(CMP_STR))
			End If
		Next I
		COMP_INT1.Items.Clear()
		Input(FNO, NUM_CP)
		For I = 0 To NUM_CP
			CMP_STR = LineInput(FNO)
			If CMP_STR <> "" Then
				COMP_INT1.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(CMP_STR))
			End If
		Next I
		COMP_STK1.Items.Clear()
		Input(FNO, NUM_CP)
		For I = 0 To NUM_CP
			CMP_STR = LineInput(FNO)
			If CMP_STR <> "" Then
				COMP_STK1.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(CMP_STR))
			End If
		Next I
		COMP_SUP2.Items.Clear()
		Input(FNO, NUM_CP)
		For I = 0 To NUM_CP
			CMP_STR = LineInput(FNO)
			If CMP_STR <> "" Then
				COMP_SUP2.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(CMP_STR))
			End If
		Next I
		COMP_INT2.Items.Clear()
		Input(FNO, NUM_CP)
		For I = 0 To NUM_CP
			CMP_STR = LineInput(FNO)
			If CMP_STR <> "" Then
				COMP_INT2.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(CMP_STR))
			End If
		Next I
		COMP_STK2.Items.Clear()
		Input(FNO, NUM_CP)
		For I = 0 To NUM_CP
			CMP_STR = LineInput(FNO)
			If CMP_STR <> "" Then
				COMP_STK2.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(CMP_STR))
			End If
		Next I
		COMP_OUTLET.Items.Clear()
		Input(FNO, NUM_CP)
		For I = 0 To NUM_CP
			CMP_STR = LineInput(FNO)
			If CMP_STR <> "" Then
				COMP_OUTLET.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(CMP_STR))
			End If
		Next I
		Input(FNO, NUM_CP)
		' The stored integer is assigned directly to CheckState, which Option Strict Off permits:
		' 0 is Unchecked, 1 Checked and 2 Indeterminate.
		CK_ATMP_STK1.CheckState = NUM_CP
		Input(FNO, NUM_CP)
		CK_ATMP_STK2.CheckState = NUM_CP
		Input(FNO, NUM_CP)
		' Any nonzero stored value selects normal regulator operation, and zero selects the failed
		' regulator option.
		If NUM_CP Then
			OPT_NORM_REG1.Checked = True
		Else
			OPT_FAIL_REG1.Checked = True
		End If
		Input(FNO, NUM_CP)
		If NUM_CP Then
			OPT_NORM_REG2.Checked = True
		Else
			OPT_FAIL_REG2.Checked = True
		End If
		' These two values, and the number that follows, are read only to move past their fields
		' so the gas property block starts at the right place.
		Input(FNO, NUM_CP)
		Input(FNO, N)
		' Atm pressure properties
		Input(FNO, INPUTX)
		' Gas properties are read into the shared GP structure, and this includes the PATM_METHOD
		' that the next call uses.
		FNCT_GP.Read_GP_GC60(FNO, GP, 0)
		' Set Patm format/list
		Set_Patm(GP.PATM_METHOD)
		' Report title, project, preparer and reviewer are kept in form-level variables, not in
		' controls.
		LOCAL_TITLE = LineInput(FNO)
		LOCAL_PROJECT = LineInput(FNO)
		LOCAL_PREPARED = LineInput(FNO)
		LOCAL_REVIEWED = LineInput(FNO)
		' The notes come last in the file, and Notes_IO reads them from the same open file number.
		LOCAL_NOTES = CalcNotes.Notes_IO(FNO)
		FileClose(FNO)
		On Error GoTo 0
		OK_A_LIST = True
		' This runs after Set_Patm has rebuilt the unit list, so the saved unit replaces whatever
		' unit Set_Patm selected.
		FNCT_LIST.Set_List(UNIT_LST_ZUS_SUP1, UNIT_ZUS)
		Clear_Form()
		Exit Sub
GC50_GC5_Read_Err: 
		' On any read error the user sees a message and OK_A_LIST is restored. Controls filled
		' before the failure keep their new values.
		FileClose(FNO)
		MsgBox("There was an error reading file")
		On Error GoTo 0
		OK_A_LIST = True
		Exit Sub
	End Sub
	''' <summary>
	''' Method 0 disables the elevation input and its unit list and leaves the label and list
	''' contents unchanged. Method 11 turns the input into atmospheric pressure with absolute
	''' pressure units. Any other value turns it into elevation with elevation units.
	''' </summary>
	Public Sub Set_Patm(ByRef PA_METHOD As Short)
		
		Dim ZUS_UNIT As String
		Dim ELV_UNIT As Boolean
		' The current unit is captured before Make_List_Units rebuilds the list, so it can be
		' selected again afterwards.
		ZUS_UNIT = UNIT_LST_ZUS_SUP1.Text
		ELV_UNIT = False
		' A label that starts with "A" means the input already shows atmospheric pressure, so its
		' current unit is already an absolute pressure unit.
		If Strings.Left(LBL_ELEV_SUP1.Text, 1) = "A" Then
			ELV_UNIT = True
		End If
		Select Case PA_METHOD
			Case 0
				LBL_ELEV_SUP1.Enabled = False
				DAT_ELEV_SUP1.Enabled = False
				UNIT_LST_ZUS_SUP1.Enabled = False
			Case 11
				LBL_ELEV_SUP1.Text = "Atm Pressure:"
				LBL_ELEV_SUP1.Enabled = True
				DAT_ELEV_SUP1.Enabled = True
				UNIT_LST_ZUS_SUP1.Enabled = True
				FNCT_LIST.Make_List_Units(UNIT_LST_ZUS_SUP1, "PUS_ABS", 1)
				' If the input was already showing atmospheric pressure, its unit is kept.
				' Otherwise the absolute form of the supply pressure unit is chosen, so the new
				' input matches the supply pressure units.
				If ELV_UNIT Then
					FNCT_LIST.Set_List(UNIT_LST_ZUS_SUP1, ZUS_UNIT)
				Else
					FNCT_LIST.Set_List(UNIT_LST_ZUS_SUP1, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS_SUP1.Text))
				End If
			Case Else
				LBL_ELEV_SUP1.Text = "Elevation:"
				LBL_ELEV_SUP1.Enabled = True
				DAT_ELEV_SUP1.Enabled = True
				UNIT_LST_ZUS_SUP1.Enabled = True
				FNCT_LIST.Make_List_Units(UNIT_LST_ZUS_SUP1, "ZUS", 1)
				' This restores the unit captured before the rebuild. If that unit is not in the
				' new elevation list, Set_List decides the result.
				FNCT_LIST.Set_List(UNIT_LST_ZUS_SUP1, ZUS_UNIT)
		End Select
		
	End Sub
	
	''' <summary>
	''' Returns the form to a blank new calculation. Text inputs and composition lists are emptied,
	''' both atmospheric checkboxes are checked, both regulators are set to the failed option, and
	''' the report fields are cleared.
	''' </summary>
	Public Sub Clear_All()
		
		CALC_OK = False
		DAT_EFF_SUP1.Text = ""
		DAT_MINP_SUP1.Text = ""
		DAT_MAXP_SUP1.Text = ""
		DAT_ELEV_SUP1.Text = ""
		DAT_TEMP_SUP1.Text = ""
		DAT_PREV_REV.Text = ""
		DAT_SETP_REG1.Text = ""
		DAT_EFF_INT2.Text = ""
		DAT_SETP_RLF1.Text = ""
		DAT_BUILD_RLF1.Text = ""
		DAT_QOUTP_STK1.Text = ""
		DAT_SETP_REG2.Text = ""
		DAT_SETP_RLF2.Text = ""
		DAT_BUILD_RLF2.Text = ""
		DAT_EFF_INT1.Text = ""
		DAT_QOUTP_STK2.Text = ""
		DAT_MINQ_DOWN.Text = ""
		DAT_MAXQ_DOWN.Text = ""
		DAT_UP_SUP1.Text = ""
		DAT_INT1.Text = ""
		DAT_UP_SUP2.Text = ""
		DAT_INT2.Text = ""
		DAT_OUTLET.Text = ""
		DAT_STA_ID.Text = ""
		DAT_STA_DESC.Text = ""
		DAT_DIST_ID.Text = ""
		DAT_LEGAL.Text = ""
		DAT_LOC.Text = ""
		DAT_REV_DATE.Text = ""
		DAT_NEXT_REV.Text = ""
		DAT_REV_BY.Text = ""
		DAT_EFF_STK1.Text = ""
		COMP_SUP1.Items.Clear()
		COMP_INT1.Items.Clear()
		COMP_STK1.Items.Clear()
		COMP_SUP2.Items.Clear()
		COMP_INT2.Items.Clear()
		COMP_STK2.Items.Clear()
		COMP_OUTLET.Items.Clear()
		CK_ATMP_STK1.CheckState = System.Windows.Forms.CheckState.Checked
		CK_ATMP_STK2.CheckState = System.Windows.Forms.CheckState.Checked
		OPT_FAIL_REG1.Checked = True
		OPT_FAIL_REG2.Checked = True
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		Clear_Form()
		' Clearing FILENAME and putting back the plain caption means the form is no longer tied to
		' the file loaded earlier.
		FILENAME = ""
		Me.Text = "Regulator & Relief Valve System - 2 Stage..."
	End Sub
End Class
