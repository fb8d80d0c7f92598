Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class CalcMonitor
	Inherits System.Windows.Forms.Form
	
	'** PRINT GRAPH SETTING
	
	'** BASE GAS PROPERTIES
	
	'GC50 Data File
	Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)
		
		' Get_GC50 reads the file strictly in sequence, so every Input and LineInput below must
		' match the order the file was written in. One read too many or too few shifts every later
		' field into the wrong control. VERNO decides which optional fields are present.
		Dim FILE_IO As Short
		Dim TEMP_INT As Short
		Dim CTR As Short
		Dim NUM_COMP As Short
		Dim TEMP_STR As String = ""
		Dim TEMP_SING As Single
		Dim ISTR_CNT As Short
		Dim ISTR_NUM As Short
		Dim CZUS As String = ""

		' From here on a failed open or read jumps to Load_Error, which closes the file and reports
		' the error; the controls filled before the failed read keep their new values.
		On Error GoTo Load_Error
		
		'** INITIALIZATIONS
		CALC_OK = 0
		
		FILE_IO = FreeFile
		' The same file number is later passed to FNCT_GP.Read_GP_GC60 and CalcNotes.Notes_IO,
		' which carry on reading from wherever this method has reached.
		FileOpen(FILE_IO, DATAFILE, OpenMode.Input)
		
		'READ FILE HEADERS
		'---------------------------------------------------
		
		'NOTES
		Input(FILE_IO, TEMP_STR)
		
		'CALC TYPE
		TEMP_STR = LineInput(FILE_IO)
		
		'STRINGS # / # COMPONENT IDS COMPONENTS
		Input(FILE_IO, ISTR_CNT)
		' ISTR_NUM is a highest index, so the loop below reads ISTR_NUM + 1 fields. For example, 2
		' gives three reads, and every value read is thrown away.
		Input(FILE_IO, ISTR_NUM)
		For CTR = 0 To ISTR_NUM
			Input(FILE_IO, TEMP_STR)
		Next CTR
		' Counting starts at 100, so ISTR_CNT = 102 reads three more fields and throws them away,
		' while any ISTR_CNT below 100 reads none.
		For CTR = 100 To ISTR_CNT
			Input(FILE_IO, TEMP_STR)
		Next CTR
		
		
		Input(FILE_IO, TEMP_SING)
		' The format shows up to ten decimals and drops trailing zeros, so 2 shows as "2" and 0.5
		' as "0.5". The same format is used for every numeric field below.
		DAT_EFF_S.Text = VB.Format(TEMP_SING, "0.##########")
		
		' Only version 5 files have this extra whole line before the inputs; every other version
		' goes straight to the supply pressure.
		If VERNO = 5 Then
			TEMP_STR = LineInput(FILE_IO)
			DAT_PREVIOUS.Text = FNCT_APP.MakeStr(TEMP_STR)
		End If
		
		'READ INPUTS
		'---------------------------------------------------
		
		'READ PIN_S
		Input(FILE_IO, TEMP_SING)
		DAT_PIN_S.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_Z.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_T_S.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_PSET_UP.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_PSET_DN.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_PMON_UP.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_QREQ.Text = VB.Format(TEMP_SING, "0.##########")
		
		
		'READ HEADER DATA
		'---------------------------------------------------
		
		TEMP_STR = LineInput(FILE_IO)
		' Header fields are read as whole lines with LineInput, so commas inside a station
		' description stay part of the text rather than splitting it. Each line is trimmed of
		' outer spaces.
		DAT_STA_ID.Text = Trim(TEMP_STR)
		
		TEMP_STR = LineInput(FILE_IO)
		DAT_STA_DESC.Text = Trim(TEMP_STR)
		
		TEMP_STR = LineInput(FILE_IO)
		DAT_DIST_ID.Text = Trim(TEMP_STR)
		
		TEMP_STR = LineInput(FILE_IO)
		DAT_LEGAL.Text = Trim(TEMP_STR)
		
		TEMP_STR = LineInput(FILE_IO)
		DAT_LOC.Text = Trim(TEMP_STR)
		
		TEMP_STR = LineInput(FILE_IO)
		DAT_DATE.Text = Trim(TEMP_STR)
		
		TEMP_STR = LineInput(FILE_IO)
		DAT_NEXT.Text = Trim(TEMP_STR)
		
		TEMP_STR = LineInput(FILE_IO)
		DAT_BY.Text = Trim(TEMP_STR)
		
		Input(FILE_IO, TEMP_SING)
		DAT_MAOPUP.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_MAOPINT.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_MAOPDN.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_EFF_I.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_EFF_D.Text = VB.Format(TEMP_SING, "0.##########")
		
		Input(FILE_IO, TEMP_SING)
		DAT_MAOPOUT.Text = VB.Format(TEMP_SING, "0.##########")
		
		'UNITS
		'---------------------------------------------------
		Input(FILE_IO, TEMP_STR)
		' Every stored unit name first goes through Convert_Legacy_Units and is then selected in
		' its combo box by Set_List. The nine unit fields follow a fixed order: efficiency,
		' pressure 1, Z, temperature, pressures 2 to 4, flow and velocity.
		TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		FNCT_LIST.Set_List(UNIT_LST_EUS, TEMP_STR)
		
		Input(FILE_IO, TEMP_STR)
		TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS1, TEMP_STR)
		
		Input(FILE_IO, TEMP_STR)
		' The Z unit is kept in CZUS rather than applied here; it is set on UNIT_LST_ZUS only
		' after the file is closed and normal error handling is back on.
		CZUS = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		
		Input(FILE_IO, TEMP_STR)
		TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		FNCT_LIST.Set_List(UNIT_LST_TUS, TEMP_STR)
		
		Input(FILE_IO, TEMP_STR)
		TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS2, TEMP_STR)
		
		Input(FILE_IO, TEMP_STR)
		TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS3, TEMP_STR)
		
		Input(FILE_IO, TEMP_STR)
		TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		FNCT_LIST.Set_List(UNIT_LST_PUS4, TEMP_STR)
		
		Input(FILE_IO, TEMP_STR)
		TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		FNCT_LIST.Set_List(UNIT_LST_QUS, TEMP_STR)
		
		Input(FILE_IO, TEMP_STR)
		TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
		FNCT_LIST.Set_List(UNIT_LST_VELUS, TEMP_STR)
		
		'LIST SELECTIONS
		'---------------------------------------------------
		If VERNO > 2 Then
			' Files newer than version 2 store the pipe equation as a number. Version 2 stores its
			' name, which Map_PipeEq_Str turns into a number. Either way the value picks a list
			' entry by its item data, not by its position.
			Input(FILE_IO, TEMP_SING)
		Else
			'VERSION 2 ONLY HAS EQUATION NAME
			TEMP_STR = LineInput(FILE_IO)
			TEMP_SING = FNCT_PROP.Map_PipeEq_Str(TEMP_STR)
		End If
		FNCT_LIST.Set_List_Itemdata(DAT_LST_EQ_S, CShort(TEMP_SING))
		
		TEMP_STR = LineInput(FILE_IO)
		FNCT_LIST.Set_List(DAT_LST_UPREG, TEMP_STR)
		
		' The station configuration is always stored as a number and picks an entry by item data;
		' the two regulator selections on either side of it are whole lines matched by text.
		Input(FILE_IO, TEMP_SING)
		FNCT_LIST.Set_List_Itemdata(LST_CONFIG, CShort(TEMP_SING))
		
		TEMP_STR = LineInput(FILE_IO)
		FNCT_LIST.Set_List(DAT_LST_DNREG, TEMP_STR)
		
		' In the file the downstream equation comes before the intermediate one, which is the
		' reverse of the form's tab order.
		If VERNO > 2 Then
			Input(FILE_IO, TEMP_SING)
		Else
			'VERSION 2 ONLY HAS EQUATION NAME
			TEMP_STR = LineInput(FILE_IO)
			TEMP_SING = FNCT_PROP.Map_PipeEq_Str(TEMP_STR)
		End If
		FNCT_LIST.Set_List_Itemdata(DAT_LST_EQ_D, CShort(TEMP_SING))
		
		If VERNO > 2 Then
			Input(FILE_IO, TEMP_SING)
		Else
			'VERSION 2 ONLY HAS EQUATION NAME
			TEMP_STR = LineInput(FILE_IO)
			TEMP_SING = FNCT_PROP.Map_PipeEq_Str(TEMP_STR)
		End If
		FNCT_LIST.Set_List_Itemdata(DAT_LST_EQ_I, CShort(TEMP_SING))
		
		'READ COMPONENTS
		'---------------------------------------------------
		
		'SUPPLY
		COMP_SUPPLY.Items.Clear()
		' Each component block starts with a highest index and not a count, so 3 means four lines
		' follow. A negative number reads no lines at all. Blank lines are still read but are not
		' added.
		Input(FILE_IO, NUM_COMP)
		
		If NUM_COMP >= 0 Then
			For CTR = 0 To NUM_COMP
				TEMP_STR = LineInput(FILE_IO)
				If TEMP_STR <> "" Then
					' Supply components are added exactly as stored, while the other three lists
					' pass each line through Get_Comp_Str_GC5.
					COMP_SUPPLY.Items.Add(TEMP_STR)
				End If
			Next CTR
		End If
		
		'INTER
		COMP_INT.Items.Clear()
		Input(FILE_IO, NUM_COMP)
		
		If NUM_COMP >= 0 Then
			For CTR = 0 To NUM_COMP
				TEMP_STR = LineInput(FILE_IO)
				If TEMP_STR <> "" Then
					COMP_INT.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(TEMP_STR))
				End If
			Next CTR
		End If
		
		'OUT
		COMP_OUT.Items.Clear()
		Input(FILE_IO, NUM_COMP)
		
		If NUM_COMP >= 0 Then
			For CTR = 0 To NUM_COMP
				TEMP_STR = LineInput(FILE_IO)
				If TEMP_STR <> "" Then
					COMP_OUT.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(TEMP_STR))
				End If
			Next CTR
		End If
		
		'DOWN
		COMP_DOWN.Items.Clear()
		Input(FILE_IO, NUM_COMP)
		
		If NUM_COMP >= 0 Then
			For CTR = 0 To NUM_COMP
				TEMP_STR = LineInput(FILE_IO)
				If TEMP_STR <> "" Then
					COMP_DOWN.Items.Add(FNCT_COMP.Get_Comp_Str_GC5(TEMP_STR))
				End If
			Next CTR
		End If
		
		'CALC SELECTION
		Input(FILE_IO, CALC_ITEM)
		
		'Get Calc Mode
		Input(FILE_IO, TEMP_INT)
		' The calculation mode is matched by item data. Files older than version 4 carry no
		' regulator model, so the model list is set to item data 0.
		FNCT_LIST.Set_List_Itemdata(LST_MODE, TEMP_INT)
		
		'Get Regulator Model
		If VERNO > 3 Then
			Input(FILE_IO, TEMP_INT)
		Else
			TEMP_INT = 0
		End If
		FNCT_LIST.Set_List_Itemdata(LST_MDL, TEMP_INT)
		
		
		'READ GP FILE
		FNCT_GP.Read_GP_GC60(FILE_IO, GP, 0)
		
		'SET GLOBAL PROPERTIES
		Set_Patm(GP.PATM_METHOD)
		
		'---------------------------------------------------
		
		If VERNO > 1 Then
			' Files newer than version 1 carry one record per GRD_REQS row after the gas
			' properties. Each record has a factor, a whole-line specification and a print graph
			' value stored in PRTG at that row's index. The loop length comes from the grid, so
			' the file must hold as many records as the grid has rows.
			With GRD_REQS
				For CTR = 0 To CShort(.RowCount - 1)
					
					Input(FILE_IO, TEMP_STR)
					TEMP_SING = FNCT_CVAL.CVal(TEMP_STR)
					
					' A factor that CVal turns into 0 is shown as an empty cell, not as "0".
					If TEMP_SING <> 0 Then
						.Rows(CTR).Cells("D_FACT").Value = VB.Format(TEMP_SING, "0.##########")
					Else
						.Rows(CTR).Cells("D_FACT").Value = ""
					End If
					
					TEMP_STR = LineInput(FILE_IO)
					.Rows(CTR).Cells("SPEC").Value = TEMP_STR
					
					Input(FILE_IO, TEMP_SING)
					PRTG(CTR) = TEMP_SING
				Next CTR
			End With
			
			TEMP_STR = ""
			' The first field is read and thrown away. The second is converted with CShort into a
			' CheckState, where 0 is unchecked, 1 is checked and 2 is indeterminate.
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			CK_INCLUDE.CheckState = CShort(TEMP_STR)
			
			Input(FILE_IO, TEMP_STR)
			GRD_LIMITS.Rows(0).Cells(1).Value = TEMP_STR
			Input(FILE_IO, TEMP_STR)
			GRD_LIMITS.Rows(0).Cells(2).Value = TEMP_STR
			
			' Each limits row follows the same pattern: one field is skipped, then two fields fill
			' cells 1 and 2. Row 0's skipped field is the one read for the check box.
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			GRD_LIMITS.Rows(1).Cells(1).Value = TEMP_STR
			Input(FILE_IO, TEMP_STR)
			GRD_LIMITS.Rows(1).Cells(2).Value = TEMP_STR
			
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			GRD_LIMITS.Rows(2).Cells(1).Value = TEMP_STR
			Input(FILE_IO, TEMP_STR)
			GRD_LIMITS.Rows(2).Cells(2).Value = TEMP_STR
			
			' Six fields are read and thrown away; the seventh is the drawing reference. The
			' single read after it is also thrown away.
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			Input(FILE_IO, TEMP_STR)
			DAT_DRAW.Text = TEMP_STR
			
			'INPUT NEXT VERSION HERE PREFIXED TEMPSTR
			Input(FILE_IO, TEMP_STR)
			
		End If
		
		' The report title, project, prepared-by and reviewed-by are kept in private fields, not
		' shown in controls. Each one is read as a whole line.
		LOCAL_TITLE = LineInput(FILE_IO)
		LOCAL_PROJECT = LineInput(FILE_IO)
		LOCAL_PREPARED = LineInput(FILE_IO)
		LOCAL_REVIEWED = LineInput(FILE_IO)
		' Notes_IO reads from the same open file number, so it has to come last, after everything
		' else this method reads.
		LOCAL_NOTES = CalcNotes.Notes_IO(FILE_IO)
		
		FileClose(FILE_IO)
		' Errors are no longer handled after this, so a failure in the Z unit selection or in
		' Clear_Form is raised to the caller.
		On Error GoTo 0
		
		FNCT_LIST.Set_List(UNIT_LST_ZUS, CZUS)
		
		' Clear_Form runs only after every control has been filled; Clear_All and a unit change
		' call it as well.
		Clear_Form()
		Exit Sub
		
Load_Error:
		FileClose(FILE_IO)
		MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
	End Sub
	
	Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TAB.SelectedIndexChanged
		
		Dim TMP_INT As Short
		
		TMP_INT = 0
		' Reset_TMR runs before any new target is picked, so a tab with no gray item, such as 0, 7
		' or 8, leaves the timer off.
		Reset_TMR(TMP_INT)
		
		' When PREF(4) is set, tabs 1 to 6 each give the timer its own gray line or picture box to
		' work on.
		If PREF(PREF_IDX_FLASH_SCHEMATIC) Then
			Select Case TAB.SelectedIndex
				Case 1
					TMR_OBJ = LN_SP_GRAY
					TMR_0.Enabled = True
				Case 2
					TMR_OBJ = IMG_UP_GRAY
					TMR_0.Enabled = True
				Case 3
					TMR_OBJ = LN_INT_GRAY
					TMR_0.Enabled = True
				Case 4
					TMR_OBJ = IMG_DN_GRAY
					TMR_0.Enabled = True
				Case 5
					TMR_OBJ = LN_DN_GRAY
					TMR_0.Enabled = True
				Case 6
					TMR_OBJ = LN_OUT_GRAY
					TMR_0.Enabled = True
			End Select
		End If
		
		' Each tab index moves focus to its first input, from the configuration list on tab 0 to
		' the drawing field on tab 8. An index outside 0 to 8 leaves focus where it is.
		Select Case TAB.SelectedIndex
			Case 0
				LST_CONFIG.Focus()
			Case 1
				DAT_EFF_S.Focus()
			Case 2
				DAT_LST_UPREG.Focus()
			Case 3
				DAT_EFF_I.Focus()
			Case 4
				DAT_LST_DNREG.Focus()
			Case 5
				DAT_EFF_D.Focus()
			Case 6
				DAT_QREQ.Focus()
			Case 7
				DAT_MAOPUP.Focus()
			Case 8
				DAT_DRAW.Focus()
		End Select
		
	End Sub
	
	Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		
		Dim R_KEY_PRESS As Short
		
		' Enter (13) is changed to 0 and sends a Tab keystroke, so Enter moves to the next
		' control. Code 0 then marks the key as handled so the Enter itself is dropped. Any other
		' key is put back unchanged.
		R_KEY_PRESS = Asc(eventArgs.KeyChar)
		
		'CHECK TAB ENTER KEY PRESS
		If R_KEY_PRESS = 13 Then
			R_KEY_PRESS = 0
			Send_Key("{TAB}")
		End If
		
		eventArgs.KeyChar = Chr(R_KEY_PRESS)
		If R_KEY_PRESS = 0 Then
			eventArgs.Handled = True
		End If
		
		
	End Sub
	
	''' <summary>
	''' Any unit change runs Clear_Form, the same routine that ends Get_GC50 and Clear_All.
	''' </summary>
	Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Call Clear_Form()
	End Sub
	
	Private Sub DAT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress, UNIT_LST_EUS.KeyPress, UNIT_LST_PUS3.KeyPress, UNIT_LST_ZUS.KeyPress, UNIT_LST_TUS.KeyPress, UNIT_LST_PUS1.KeyPress, UNIT_LST_PUS4.KeyPress, UNIT_LST_QUS.KeyPress, UNIT_LST_VELUS.KeyPress
		Dim KEY_PRESS As Short
		' Form_Key_Press_Clear returns the key code, and only Enter starts CK_Calc. The handler
		' below does the same for the equation, regulator and configuration lists.
		KEY_PRESS = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KEY_PRESS = Keys.Enter Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub DAT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_EQ_D.KeyPress, DAT_LST_EQ_I.KeyPress, DAT_LST_UPREG.KeyPress, LST_CONFIG.KeyPress, DAT_LST_DNREG.KeyPress, DAT_LST_EQ_S.KeyPress
		Dim KEY_PRESS As Short
		KEY_PRESS = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KEY_PRESS = Keys.Enter Then
			Call CK_Calc()
		End If
	End Sub
	
	'CLEAR ALL TEXT AND COMBO BOXES
	Public Sub Clear_All()
		
		Dim CTR As Short
		
		' Clear_All resets the calculation flag, every text box, the component lists, the grid
		' value cells and the report fields. It ends with Clear_Form, the file name and the
		' default caption.
		CALC_OK = 0
		'INPUTS
		DAT_EFF_S.Text = ""
		DAT_PREVIOUS.Text = ""
		DAT_PIN_S.Text = ""
		DAT_Z.Text = ""
		DAT_T_S.Text = ""
		DAT_PSET_UP.Text = ""
		DAT_PSET_DN.Text = ""
		DAT_PMON_UP.Text = ""
		DAT_QREQ.Text = ""
		
		'HEADER DATA
		DAT_STA_ID.Text = ""
		DAT_STA_DESC.Text = ""
		DAT_DIST_ID.Text = ""
		DAT_LEGAL.Text = ""
		DAT_LOC.Text = ""
		DAT_DATE.Text = ""
		DAT_NEXT.Text = ""
		DAT_BY.Text = ""
		DAT_MAOPUP.Text = ""
		DAT_MAOPINT.Text = ""
		DAT_MAOPDN.Text = ""
		DAT_EFF_I.Text = ""
		DAT_EFF_D.Text = ""
		DAT_MAOPOUT.Text = ""
		DAT_DRAW.Text = ""
		
		'COMPONENT LIST
		COMP_SUPPLY.Items.Clear()
		COMP_INT.Items.Clear()
		COMP_OUT.Items.Clear()
		COMP_DOWN.Items.Clear()
		
		'GRID
		With GRD_LIMITS
			' Only cells 1 and 2 of each limits row are cleared, which are the cells Get_GC50
			' fills. An empty grid gives a 0 To -1 loop that does not run.
			For CTR = 0 To CShort(.RowCount - 1)
				.Rows(CTR).Cells(1).Value = ""
				.Rows(CTR).Cells(2).Value = ""
			Next CTR
		End With
		
		With GRD_REQS
			' The requirement rows are cleared by column position, cells 2 and 3, while Get_GC50
			' writes these rows by the column names D_FACT and SPEC.
			For CTR = 0 To CShort(.RowCount - 1)
				.Rows(CTR).Cells(2).Value = ""
				.Rows(CTR).Cells(3).Value = ""
			Next CTR
		End With
		
		'INITIALIZE ALL COMMENTS
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		
		Call Clear_Form()
		
		' The file name and the form caption are reset last, after Clear_Form has run.
		FILENAME = ""
		Me.Text = "Regulator & Monitor System..."
		
	End Sub
	
End Class
