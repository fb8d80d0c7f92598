Option Strict Off
Option Explicit On

Imports System.Math
Partial Friend Class CalcRegRlf
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' All nine input frames are disabled first, so that only the frame for the selected tab ends
	''' up enabled and receives focus.
	''' </summary>
	Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TAB.SelectedIndexChanged
		FRM_PCOMP.Enabled = False
		FRM_DESIGN.Enabled = False
		FRM_GENERAL.Enabled = False
		FRM_INT.Enabled = False
		FRM_OUTLET.Enabled = False
		FRM_REG.Enabled = False
		FRM_RLF.Enabled = False
		FRM_STACK.Enabled = False
		FRM_SUPPLY.Enabled = False
		
		' Errors in the timer setup are skipped, so a failure there cannot stop the frame switch
		' below; On Error GoTo 0 restores normal error handling before that switch runs.
		On Error Resume Next
		
		Dim RN As Short
		RN = 0
		
		Call Reset_Tmr(RN)
		
		' When PREF(4) is set, tabs 1 to 6 each pick a gray shape and start TMR_0. Tabs 0, 7 and 8
		' jump past the timer start, so TMR_0 stays as Reset_Tmr left it.
		If PREF(PREF_IDX_FLASH_SCHEMATIC) Then
			Select Case TAB.SelectedIndex
				Case 1
					TMR_OBJ = LN_SP_GRAY
				Case 2
					TMR_OBJ = IMG_REG_GRAY
				Case 3
					TMR_OBJ = LN_INT_GRAY
				Case 4
					TMR_OBJ = IMG_RLF_GRAY
				Case 5
					TMR_OBJ = LN_STK_GRAY
				Case 6
					TMR_OBJ = LN_OUT_GRAY
				Case Else
					GoTo SKIP_GRAY
			End Select
			TMR_0.Enabled = True
		End If
SKIP_GRAY: 
		
		On Error GoTo 0
		
		' Index order matches the tab order: for example, index 4 enables FRM_RLF and puts focus
		' on the relief valve list. An index above 8 leaves every frame disabled.
		Select Case TAB.SelectedIndex
			Case 0
				FRM_GENERAL.Enabled = True
				LST_MODE.Focus()
			Case 1
				FRM_SUPPLY.Enabled = True
				DAT_EFF_SUP.Focus()
			Case 2
				FRM_REG.Enabled = True
				DAT_LST_REG.Focus()
			Case 3
				FRM_INT.Enabled = True
				DAT_EFF_INT.Focus()
			Case 4
				FRM_RLF.Enabled = True
				DAT_LST_RLF.Focus()
			Case 5
				FRM_STACK.Enabled = True
				DAT_EFF_STK.Focus()
			Case 6
				FRM_OUTLET.Enabled = True
				DAT_QMIN_OUT.Focus()
			Case 7
				FRM_PCOMP.Enabled = True
				DAT_MAOPUP.Focus()
			Case 8
				FRM_DESIGN.Enabled = True
				DAT_DRAWING.Focus()
		End Select
	End Sub
	
	''' <summary>
	''' Reads an older data file field by field in a fixed order straight into the controls, so any
	''' change to the order below shifts every later value. VERNO adds or changes sections: 4 reads
	''' the previous-data text, above 2 reads pipe equation codes as numbers, and above 1 reads the
	''' grid block. A short or bad file stops the load at the failed read, which is reported, and
	''' leaves the remaining controls unchanged.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)
		
		Dim RN, MC, CC, I As Short
		Dim DUMMY1, UNITSTR_RP, UNITSTR_ZP As String
		Dim DUMMY2 As Single
		
		UNITSTR_RP = ""
		DUMMY1 = ""
		
		' From here until FileClose, a failed open, Input or LineInput jumps to Load_Error, which
		' closes the file and reports the error.
		On Error GoTo Load_Error
		CALC_OK = 0
		
		RN = FreeFile
		FileOpen(RN, DATAFILE, OpenMode.Input)
		
		' Consumes the first line: Input takes its first field and LineInput takes the rest of
		' that line.
		Input(RN, UNITSTR_RP)
		UNITSTR_RP = LineInput(RN)
		
		
		Input(RN, MC)
		Input(RN, CC)
		
		' Skips CC + 1 fields; for example, CC = 3 reads and discards four values.
		For I = 0 To CC
			Input(RN, DUMMY1)
		Next 
		
		' Skips MC - 99 fields; an MC below 100 skips none.
		For I = 100 To MC
			Input(RN, DUMMY1)
		Next 
		
		Input(RN, DUMMY2)
		' "0.##########" shows up to ten decimals with no trailing zeros, so 2.5 appears as "2.5"
		' and 3 as "3".
		DAT_EFF_SUP.Text = Format(DUMMY2, "0.##########")
		Input(RN, DUMMY2)
		DAT_PMIN_SUP.Text = Format(DUMMY2, "0.##########")
		Input(RN, DUMMY2)
		DAT_PMAX_SUP.Text = Format(DUMMY2, "0.##########")
		Input(RN, DUMMY2)
		DAT_Z.Text = Format(DUMMY2, "0.##########")
		Input(RN, DUMMY2)
		DAT_T_SUP.Text = Format(DUMMY2, "0.##########")
		
		Input(RN, DUMMY2)
		DAT_EFF_STK.Text = Format(DUMMY2, "0.##########")
		
		Input(RN, DUMMY2)
		DAT_PSET_REG.Text = Format(DUMMY2, "0.##########")
		
		Input(RN, DUMMY2)
		DAT_QMIN_OUT.Text = Format(DUMMY2, "0.##########")
		
		Input(RN, DUMMY2)
		DAT_EFF_INT.Text = Format(DUMMY2, "0.##########")
		
		Input(RN, DUMMY2)
		DAT_PSET_RLF.Text = Format(DUMMY2, "0.##########")
		
		Input(RN, DUMMY2)
		DAT_BUILDUP.Text = Format(DUMMY2, "0.##########")
		
		If VERNO = 4 Then
			Input(RN, DUMMY1)
			DAT_PREVIOUS.Text = DUMMY1
		End If
		
		Input(RN, DUMMY2)
		DAT_MAOPUP.Text = Format(DUMMY2, "0.##########")
		Input(RN, DUMMY2)
		DAT_MAOPINT.Text = Format(DUMMY2, "0.##########")
		Input(RN, DUMMY2)
		DAT_MAOPOUT.Text = Format(DUMMY2, "0.##########")
		Input(RN, DUMMY2)
		DAT_PVENT.Text = Format(DUMMY2, "0.##########")
		Input(RN, DUMMY2)
		DAT_QMAX_OUT.Text = Format(DUMMY2, "0.##########")
		
		Input(RN, DUMMY1)
		DAT_STA_ID.Text = DUMMY1
		Input(RN, DUMMY1)
		DAT_STA_DESC.Text = DUMMY1
		Input(RN, DUMMY1)
		DAT_DIST_ID.Text = DUMMY1
		Input(RN, DUMMY1)
		DAT_LEGAL.Text = DUMMY1
		Input(RN, DUMMY1)
		DAT_LOC.Text = DUMMY1
		Input(RN, DUMMY1)
		DAT_DATE.Text = DUMMY1
		Input(RN, DUMMY1)
		DAT_NEXT.Text = DUMMY1
		Input(RN, DUMMY1)
		DAT_BY.Text = DUMMY1
		
		' Each unit string passes through Convert_Legacy_Units before it selects an entry in its
		' list.
		Input(RN, DUMMY1)
		DUMMY1 = Convert_Legacy_Units(DUMMY1)
		Call Set_List(UNIT_LST_EUS, DUMMY1)
		Input(RN, DUMMY1)
		DUMMY1 = Convert_Legacy_Units(DUMMY1)
		Call Set_List(UNIT_LST_PUS1, DUMMY1)
		' The Z unit is kept in UNITSTR_ZP rather than applied now, because Set_Patm rebuilds
		' UNIT_LST_ZUS later in this load; it is selected only at the end.
		Input(RN, DUMMY1)
		UNITSTR_ZP = Convert_Legacy_Units(DUMMY1)
		Input(RN, DUMMY1)
		DUMMY1 = Convert_Legacy_Units(DUMMY1)
		Call Set_List(UNIT_LST_TUS, DUMMY1)
		Input(RN, DUMMY1)
		DUMMY1 = Convert_Legacy_Units(DUMMY1)
		Call Set_List(UNIT_LST_PUS2, DUMMY1)
		Input(RN, DUMMY1)
		DUMMY1 = Convert_Legacy_Units(DUMMY1)
		Call Set_List(UNIT_LST_QUS, DUMMY1)
		Input(RN, DUMMY1)
		DUMMY1 = Convert_Legacy_Units(DUMMY1)
		Call Set_List(UNIT_LST_PUS3, DUMMY1)
		Input(RN, DUMMY1)
		DUMMY1 = Convert_Legacy_Units(DUMMY1)
		Call Set_List(UNIT_LST_AUS, DUMMY1)
		Input(RN, DUMMY1)
		DUMMY1 = Convert_Legacy_Units(DUMMY1)
		Call Set_List(UNIT_LST_VELUS, DUMMY1)
		
		' Files with VERNO above 2 store the equation as a number. Older files store it as a text
		' line, which Map_PipeEq_Str turns into that number.
		If VERNO > 2 Then
			Input(RN, DUMMY2)
		Else
			DUMMY1 = LineInput(RN)
			DUMMY2 = Map_PipeEq_Str(DUMMY1)
		End If
		Call Set_List_Itemdata(DAT_LST_EQ_SUP, CDbl(DUMMY2))
		
		DUMMY1 = LineInput(RN)
		Call Set_List(DAT_LST_REG, DUMMY1)
		DUMMY1 = LineInput(RN)
		Call Set_List(DAT_LST_RLF, DUMMY1)
		DUMMY1 = LineInput(RN)
		Call Set_List(DAT_LST_NV, DUMMY1)
		
		If VERNO > 2 Then
			Input(RN, DUMMY2)
		Else
			DUMMY1 = LineInput(RN)
			DUMMY2 = Map_PipeEq_Str(DUMMY1)
		End If
		Call Set_List_Itemdata(DAT_LST_EQ_INT, CDbl(DUMMY2))
		
		If VERNO > 2 Then
			Input(RN, DUMMY2)
		Else
			DUMMY1 = LineInput(RN)
			DUMMY2 = Map_PipeEq_Str(DUMMY1)
		End If
		Call Set_List_Itemdata(DAT_LST_EQ_STK, CDbl(DUMMY2))
		
		'Read Components List
		
		COMP_SUPPLY.Items.Clear()
		' Each component list starts with a count CC followed by CC + 1 lines. A CC of -1 reads no
		' lines, and blank lines are read but not added.
		Input(RN, CC)
		If CC >= 0 Then
			For I = 0 To CC
				' Read Component
				DUMMY1 = LineInput(RN)
				If DUMMY1 <> "" Then
					COMP_SUPPLY.Items.Add(Get_Comp_Str_GC5(DUMMY1))
				End If
			Next 
		End If
		
		COMP_INT.Items.Clear()
		Input(RN, CC)
		If CC >= 0 Then
			For I = 0 To CC
				DUMMY1 = LineInput(RN)
				If DUMMY1 <> "" Then
					COMP_INT.Items.Add(Get_Comp_Str_GC5(DUMMY1))
				End If
			Next 
		End If
		
		COMP_STACK.Items.Clear()
		Input(RN, CC)
		If CC >= 0 Then
			For I = 0 To CC
				DUMMY1 = LineInput(RN)
				If DUMMY1 <> "" Then
					COMP_STACK.Items.Add(Get_Comp_Str_GC5(DUMMY1))
				End If
			Next 
		End If
		
		COMP_OUT.Items.Clear()
		Input(RN, CC)
		If CC >= 0 Then
			For I = 0 To CC
				DUMMY1 = LineInput(RN)
				If DUMMY1 <> "" Then
					COMP_OUT.Items.Add(Get_Comp_Str_GC5(DUMMY1))
				End If
			Next 
		End If
		
		Input(RN, I)
		' The stored integer is taken directly as a CheckState: 0 is unchecked, 1 checked and 2
		' indeterminate.
		CK_PATM.CheckState = I
		
		Input(RN, I)
		Call Set_List_Itemdata(LST_MODE, I)
		
		Call Read_GP_GC60(RN, GP, 0)
		' Sets up the Z label, box and unit list to match the atmospheric pressure method that was
		' just read into GP.
		Call Set_Patm(GP.PATM_METHOD)
		
		If VERNO > 1 Then
			
			With GRD_REQS
				' Each GRD_REQS row takes three fields: a value, a text line and the PRTG entry. A
				' value of 0 appears as an empty cell rather than "0".
				For I = 0 To .RowCount - 1
					Input(RN, DUMMY1)
					DUMMY2 = CVal(DUMMY1)
					If DUMMY2 <> 0 Then
						.Rows(I).Cells(2).Value = Format(DUMMY2, "0.##########")
					Else
						.Rows(I).Cells(2).Value = ""
					End If
					
					DUMMY1 = LineInput(RN)
					.Rows(I).Cells(3).Value = DUMMY1
					
					Input(RN, DUMMY2)
					PRTG(I) = DUMMY2
					
				Next 
			End With
			
			DUMMY1 = ""
			' Only the second of these two fields is used; it sets CK_INCLUDE.
			Input(RN, DUMMY1)
			Input(RN, DUMMY1)
			CK_INCLUDE.CheckState = CShort(DUMMY1)
			
			' Each GRD_LIMITS row uses three fields: cell 1, cell 2 and one that is discarded.
			Input(RN, DUMMY1)
			GRD_LIMITS.Rows(0).Cells(1).Value = DUMMY1
			Input(RN, DUMMY1)
			GRD_LIMITS.Rows(0).Cells(2).Value = DUMMY1
			Input(RN, DUMMY1)
			Input(RN, DUMMY1)
			GRD_LIMITS.Rows(1).Cells(1).Value = DUMMY1
			Input(RN, DUMMY1)
			GRD_LIMITS.Rows(1).Cells(2).Value = DUMMY1
			Input(RN, DUMMY1)
			Input(RN, DUMMY1)
			GRD_LIMITS.Rows(2).Cells(1).Value = DUMMY1
			Input(RN, DUMMY1)
			GRD_LIMITS.Rows(2).Cells(2).Value = DUMMY1
			
			' Six fields are read here and discarded, keeping the reader aligned with the drawing
			' field.
			Input(RN, DUMMY1)
			Input(RN, DUMMY1)
			Input(RN, DUMMY1)
			Input(RN, DUMMY1)
			Input(RN, DUMMY1)
			Input(RN, DUMMY1)
			
			Input(RN, DUMMY1)
			DAT_DRAWING.Text = DUMMY1
			Input(RN, DUMMY1)
			
		End If
		
		LOCAL_TITLE = LineInput(RN)
		LOCAL_PROJECT = LineInput(RN)
		LOCAL_PREPARED = LineInput(RN)
		LOCAL_REVIEWED = LineInput(RN)
		
		LOCAL_NOTES = CalcNotes.Notes_IO(RN)
		
		FileClose(RN)
		On Error GoTo 0
		
		' Applied only after Set_Patm has rebuilt the list, so that the saved unit can be found
		' among its entries.
		Call Set_List(UNIT_LST_ZUS, UNITSTR_ZP)
		Call Clear_Form()
		Exit Sub
		
Load_Error:
		FileClose(RN)
		MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
	End Sub
	
	''' <summary>
	''' Empties every text input, component list and grid value cell, along with the report header
	''' and notes. The unit lists and mode lists keep their current selections.
	''' </summary>
	Public Sub Clear_All()
		
		Dim I As Short
		
		CALC_OK = 0
		
		DAT_EFF_SUP.Text = ""
		DAT_PMIN_SUP.Text = ""
		DAT_PMAX_SUP.Text = ""
		
		DAT_Z.Text = ""
		DAT_T_SUP.Text = ""
		
		DAT_EFF_STK.Text = ""
		
		DAT_PSET_REG.Text = ""
		
		DAT_QMIN_OUT.Text = ""
		
		DAT_EFF_INT.Text = ""
		
		DAT_PSET_RLF.Text = ""
		DAT_BUILDUP.Text = ""
		DAT_PREVIOUS.Text = ""
		
		DAT_MAOPUP.Text = ""
		DAT_MAOPINT.Text = ""
		DAT_MAOPOUT.Text = ""
		
		DAT_STA_ID.Text = ""
		DAT_STA_DESC.Text = ""
		DAT_DIST_ID.Text = ""
		DAT_LEGAL.Text = ""
		DAT_LOC.Text = ""
		DAT_DATE.Text = ""
		DAT_NEXT.Text = ""
		DAT_PVENT.Text = ""
		DAT_BY.Text = ""
		
		DAT_QMAX_OUT.Text = ""
		
		DAT_DRAWING.Text = ""
		
		COMP_SUPPLY.Items.Clear()
		COMP_INT.Items.Clear()
		COMP_STACK.Items.Clear()
		COMP_OUT.Items.Clear()
		
		With GRD_LIMITS
			' Only cells 1 and 2 are cleared, so column 0 of each row stays as it is.
			For I = 0 To .RowCount - 1
				.Rows(I).Cells(1).Value = ""
				.Rows(I).Cells(2).Value = ""
			Next 
		End With
		
		With GRD_REQS
			' Only the value and text cells (2 and 3) are cleared. PRTG is not touched here.
			For I = 0 To .RowCount - 1
				.Rows(I).Cells(2).Value = ""
				.Rows(I).Cells(3).Value = ""
			Next 
		End With
		
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		
		Call Clear_Form()
		
		FILENAME = ""
		Text = "Regulator & Relief Valve System..."
		
	End Sub
	
	
	
	''' <summary>
	''' Method 0 disables the Z input. Method 11 turns it into atmospheric pressure with absolute
	''' pressure units. Any other method turns it into elevation with ZUS units. RU saves the
	''' current unit before Make_List_Units rebuilds the list.
	''' </summary>
	Public Sub Set_Patm(ByRef PA_METHOD As Short)
		
		Dim RU As String
		Dim FLG_A As Short
		
		RU = UNIT_LST_ZUS.Text
		FLG_A = 0
		
		' A label that starts with "A" means atmospheric pressure is already shown, so the saved
		' RU unit is kept. Otherwise the absolute form of the supply pressure unit is chosen.
		If Microsoft.VisualBasic.Left(LBL_Z.Text, 1) = "A" Then FLG_A = 1
		
		Select Case PA_METHOD
			
			Case 0
				LBL_Z.Enabled = False
				DAT_Z.Enabled = False
				UNIT_LST_ZUS.Enabled = False
				
			Case Is = 11
				LBL_Z.Text = "Atm Pressure:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				Call Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
				If FLG_A Then
					Call Set_List(UNIT_LST_ZUS, RU)
				Else
					Call Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS1.Text))
				End If
				
			Case Else
				LBL_Z.Text = "Elevation:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				Call Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
				' For elevation, the previous unit is selected again in the rebuilt list.
				Call Set_List(UNIT_LST_ZUS, RU)
		End Select
	End Sub
	
	Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress, UNIT_LST_TUS.KeyPress, UNIT_LST_ZUS.KeyPress, UNIT_LST_PUS1.KeyPress, UNIT_LST_VELUS.KeyPress, UNIT_LST_PUS2.KeyPress, UNIT_LST_AUS.KeyPress, UNIT_LST_PUS3.KeyPress, UNIT_LST_QUS.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		' Key code 13 is Enter; pressing it in any unit list starts CK_Calc.
		If KeyAscii = 13 Then Call CK_Calc()
		
	End Sub
	
End Class
