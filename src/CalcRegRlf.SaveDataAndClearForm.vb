Partial Friend Class CalcRegRlf
	Inherits System.Windows.Forms.Form
	
	'Used for Saving
	
#Region "Edit Forms"
	
	''' <summary>
	''' Picking an item ends the edit the same way Enter does, through Hide_Edit(1).
	''' </summary>
	Private Sub EDIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Call Hide_Edit(1)
	End Sub
	
	''' <summary>
	''' Enter (13) closes the editor with Hide_Edit(1) and is consumed, while Escape (27) closes it
	''' with Hide_Edit(0) and the key still passes through.
	''' </summary>
	Private Sub EDIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' The flag is set before the key is examined, so even Escape marks a change.
		CHANGE_MADE = 1
		Select Case KeyAscii
			Case 13
				' Zeroing the code makes the lines below write Chr(0) and set Handled, so Enter
				' never reaches the control.
				KeyAscii = 0
				Call Hide_Edit(1)
			Case 27
				Call Hide_Edit(0)
		End Select
		' Any key other than Enter passes through the Asc and Chr round trip unchanged.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	'when grid scrolls then hide edit forms
	Private Sub GRD_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GRD_LIMITS.Scroll, GRD_REQS.Scroll
		' The argument is 1, the same as Enter, so scrolling ends an edit just as a confirmed edit
		' does.
		Hide_Edit(1)
	End Sub
	
#End Region
	
#Region "Saving Data Updated 6/22/01 Hereonin"
	''' <summary>
	''' The file is a sequential text file opened in Output mode, so an existing file is
	''' overwritten. Its line order is the format, so a reader has to consume the lines in exactly
	''' this sequence. WriteLine writes delimited values, with strings quoted, while PrintLine
	''' writes raw text. Under On Error Resume Next a failing step is skipped, the remaining writes
	''' carry on, and the caller sees no error.
	''' </summary>
	Public Sub Save_Data(ByRef FILE As String)
		On Error Resume Next
		
		Dim FNUM As Short
		FNUM = FreeFile()
		FileOpen(FNUM, FILE, OpenMode.Output)
		PrintLine(FNUM, VER_NO)
		PrintLine(FNUM, PRGM_VER)
		' Numeric inputs go through CVal and free text goes through MakeStr before they are
		' written.
		WriteLine(FNUM, CVal(DAT_EFF_SUP.Text))
		WriteLine(FNUM, CVal(DAT_PMIN_SUP.Text))
		WriteLine(FNUM, CVal(DAT_PMAX_SUP.Text))
		WriteLine(FNUM, CVal(DAT_Z.Text))
		WriteLine(FNUM, CVal(DAT_T_SUP.Text))
		WriteLine(FNUM, CVal(DAT_EFF_STK.Text))
		WriteLine(FNUM, CVal(DAT_PSET_REG.Text))
		WriteLine(FNUM, CVal(DAT_QMIN_OUT.Text))
		WriteLine(FNUM, CVal(DAT_EFF_INT.Text))
		WriteLine(FNUM, CVal(DAT_PSET_RLF.Text))
		WriteLine(FNUM, CVal(DAT_BUILDUP.Text))
		' This text field sits among the numeric values, and its position in the sequence is
		' fixed.
		WriteLine(FNUM, MakeStr(DAT_PREVIOUS.Text))
		WriteLine(FNUM, CVal(DAT_MAOPUP.Text))
		WriteLine(FNUM, CVal(DAT_MAOPINT.Text))
		WriteLine(FNUM, CVal(DAT_MAOPOUT.Text))
		WriteLine(FNUM, CVal(DAT_PVENT.Text))
		WriteLine(FNUM, CVal(DAT_QMAX_OUT.Text))
		WriteLine(FNUM, MakeStr(DAT_STA_ID.Text))
		WriteLine(FNUM, MakeStr(DAT_STA_DESC.Text))
		WriteLine(FNUM, MakeStr(DAT_DIST_ID.Text))
		WriteLine(FNUM, MakeStr(DAT_LEGAL.Text))
		WriteLine(FNUM, MakeStr(DAT_LOC.Text))
		WriteLine(FNUM, MakeStr(DAT_DATE.Text))
		WriteLine(FNUM, MakeStr(DAT_NEXT.Text))
		WriteLine(FNUM, MakeStr(DAT_BY.Text))
		
		' Units are written as raw lines in this fixed order, and PUS1, PUS2 and QUS are repeated
		' later beside the limit rows.
		PrintLine(FNUM, UNIT_LST_EUS.Text)
		PrintLine(FNUM, UNIT_LST_PUS1.Text)
		PrintLine(FNUM, UNIT_LST_ZUS.Text)
		PrintLine(FNUM, UNIT_LST_TUS.Text)
		PrintLine(FNUM, UNIT_LST_PUS2.Text)
		PrintLine(FNUM, UNIT_LST_QUS.Text)
		PrintLine(FNUM, UNIT_LST_PUS3.Text)
		PrintLine(FNUM, UNIT_LST_AUS.Text)
		PrintLine(FNUM, UNIT_LST_VELUS.Text)
		
		' The mode, the code and the three equation lists save Get_List_Itemdata, while the three
		' valve lists below save their displayed text.
		PrintLine(FNUM, Get_List_Itemdata(LST_MODE))
		PrintLine(FNUM, Get_List_Itemdata(LST_CODE))
		
		PrintLine(FNUM, DAT_LST_REG.Text)
		PrintLine(FNUM, DAT_LST_RLF.Text)
		PrintLine(FNUM, DAT_LST_NV.Text)
		PrintLine(FNUM, Get_List_Itemdata(DAT_LST_EQ_SUP))
		PrintLine(FNUM, Get_List_Itemdata(DAT_LST_EQ_INT))
		PrintLine(FNUM, Get_List_Itemdata(DAT_LST_EQ_STK))

		Dim EDIT_T, I As Short
		
		' The upper index is written, not the count. For three components the file gets 2 followed
		' by three lines, and an empty list writes -1 and skips the loop.
		EDIT_T = COMP_SUPPLY.Items.Count - 1
		PrintLine(FNUM, EDIT_T)
		For I = 0 To EDIT_T
			PrintLine(FNUM, COMP_SUPPLY.Items(I).ToString)
		Next I
		
		EDIT_T = COMP_INT.Items.Count - 1
		PrintLine(FNUM, EDIT_T)
		For I = 0 To EDIT_T
			PrintLine(FNUM, COMP_INT.Items(I).ToString)
		Next I
		
		EDIT_T = COMP_STACK.Items.Count - 1
		PrintLine(FNUM, EDIT_T)
		For I = 0 To EDIT_T
			PrintLine(FNUM, COMP_STACK.Items(I).ToString)
		Next I
		
		EDIT_T = COMP_OUT.Items.Count - 1
		PrintLine(FNUM, EDIT_T)
		For I = 0 To EDIT_T
			PrintLine(FNUM, COMP_OUT.Items(I).ToString)
		Next I
		
		PrintLine(FNUM, CK_PATM.CheckState)
		
		Call Write_GP(FNUM, GP)
		
		' Each row gives three lines (cell 2, cell 3, then PRTG), and the number of rows is not
		' recorded anywhere in the file.
		With GRD_REQS
			For I = 0 To .RowCount - 1
				PrintLine(FNUM, .Rows(I).Cells(2).Value)
				PrintLine(FNUM, .Rows(I).Cells(3).Value)
				PrintLine(FNUM, PRTG(I))
			Next 
		End With

		Dim TMP_STR As String = ""
		' This marker opens a block that the "[MATCH_VALUES/]" line closes, and the notes follow
		' after that closing marker.
		PrintLine(FNUM, "[/MATCH_VALUES]")
		
		PrintLine(FNUM, CK_INCLUDE.CheckState)
		
		' Each limits row is followed by the unit list that goes with it: row 0 with QUS, row 1
		' with PUS1 and row 2 with PUS2.
		PrintLine(FNUM, GRD_LIMITS.Rows(0).Cells(1).Value)
		PrintLine(FNUM, GRD_LIMITS.Rows(0).Cells(2).Value)
		PrintLine(FNUM, UNIT_LST_QUS.Text)
		
		PrintLine(FNUM, GRD_LIMITS.Rows(1).Cells(1).Value)
		PrintLine(FNUM, GRD_LIMITS.Rows(1).Cells(2).Value)
		PrintLine(FNUM, UNIT_LST_PUS1.Text)
		
		PrintLine(FNUM, GRD_LIMITS.Rows(2).Cells(1).Value)
		PrintLine(FNUM, GRD_LIMITS.Rows(2).Cells(2).Value)
		PrintLine(FNUM, UNIT_LST_PUS2.Text)
		
		PrintLine(FNUM, GP.PB) ' Baro. Press.
		PrintLine(FNUM, GP.PBUS)
		PrintLine(FNUM, GP.TB) ' Ambient Temp.
		PrintLine(FNUM, GP.TBUS)
		
		' The station description is written a second time here as raw text, inside the match
		' block.
		PrintLine(FNUM, DAT_STA_DESC.Text)
		PrintLine(FNUM, DAT_DRAWING.Text)
		
		PrintLine(FNUM, "[MATCH_VALUES/]")
		PrintLine(FNUM, LOCAL_TITLE)
		PrintLine(FNUM, LOCAL_PROJECT)
		PrintLine(FNUM, LOCAL_PREPARED)
		PrintLine(FNUM, LOCAL_REVIEWED)
		PrintLine(FNUM, LOCAL_NOTES)
		' If FileOpen failed, every write above failed silently, and this close is skipped in the
		' same way.
		FileClose(FNUM)
		On Error GoTo 0
		
	End Sub
#End Region
	
	''' <summary>
	''' Runs when inputs change. It blanks every calculated field and the result columns of both
	''' grids, so old results never sit beside edited inputs. Input boxes such as the set pressures
	''' and efficiencies are left alone.
	''' </summary>
	Sub Clear_Form() 'ON ENTRY
		' This is set before the loading check, so even a change made during load is recorded.
		CHANGED = 1
		
		' A nonzero Short counts as True here.
		If FORM_LOADING Then Exit Sub
		
		DAT_POUT_SUP.Text = ""
		DAT_Q_SUP.Text = ""
		
		DAT_PIN_REG.Text = ""
		DAT_POUT_REG.Text = ""
		DAT_Q_REG.Text = ""
		
		DAT_PIN_INT.Text = ""
		DAT_POUT_INT.Text = ""
		DAT_Q_INT.Text = ""
		
		DAT_PIN_RLF.Text = ""
		DAT_POUT_RLF.Text = ""
		DAT_Q_RLF.Text = ""
		
		DAT_STATUS.Text = ""
		DAT_PIN_STK.Text = ""
		DAT_PIN_SUP.Text = ""
		DAT_Q_STK.Text = ""
		
		DAT_REGCAP.Text = ""
		DAT_RLFCAP.Text = ""
		DAT_ALLOWUP.Text = ""
		DAT_CALCUP.Text = ""
		DAT_PMAOPUP.Text = ""
		
		DAT_ALLOWINT.Text = ""
		DAT_CALCINT.Text = ""
		DAT_PMAOPINT.Text = ""
		
		DAT_ALLOWOUT.Text = ""
		DAT_CALCOUT.Text = ""
		DAT_PMAOPOUT.Text = ""
		
		DAT_PIN_OUT.Text = ""
		DAT_POUT_OUT.Text = ""
		DAT_Q_OUT.Text = ""
		
		DAT_VEL_SUP.Text = ""
		DAT_VEL_STK.Text = ""
		DAT_VEL_OUT.Text = ""
		DAT_VEL_INT.Text = ""
		
		DAT_POUT_STK.Text = ""
		DAT_VEL_REG.Text = ""
		DAT_T_REG.Text = ""
		DAT_SOUND_REG.Text = ""
		DAT_T_INT.Text = ""
		DAT_VEL_RLF.Text = ""
		DAT_T_RLF.Text = ""
		DAT_T_STK.Text = ""
		DAT_T_OUT.Text = ""
		DAT_CGCALC.Text = ""
		DAT_CGRATIO.Text = ""
		DAT_SOUND_RLF.Text = ""
		DAT_MODE_REG.Text = ""
		
		Dim I As Short
		With GRD_LIMITS
			Dim MAXROW As Short
			' For an empty grid MAXROW is -1, so the loop does not run.
			MAXROW = .RowCount - 1
			For I = 0 To MAXROW
				.Rows(I).Cells(3).Value = ""
				.Rows(I).Cells(5).Value = ""
			Next 
		End With
		With GRD_REQS
			Dim MAXROW As Short
			MAXROW = .RowCount - 1
			For I = 0 To MAXROW
				.Rows(I).Cells(4).Value = ""
				.Rows(I).Cells(5).Value = ""
			Next 
		End With
		
		Reset_Tmr(1)
		
		' The "&" makes L the Alt access key, and the stars mark the calculation as out of date
		' until it is run again.
		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
		
	End Sub
	
	
End Class
