Imports System.IO
Imports System.Math
Imports LantaNia.FNCT_PROP

Partial Class CalcPipeTran
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes three right-aligned labels at Y_HI, Y_MID and Y_LO. Each one is drawn at minus its
	''' own measured width, so the text ends exactly at x = 0. The middle label is the average of
	''' the two end values: VAL_HI 100 and VAL_LO 20 give 60, formatted with FRM_STR and followed by
	''' TXT_US.
	''' </summary>
	Sub Draw_Text(GRAPH As Graphics, Y_HI As Single, Y_MID As Single, Y_LO As Single, VAL_HI As Single, VAL_LO As Single,
				  TXT_US As String, FRM_STR As String, B As SolidBrush)

		Dim TXT As String
		Dim LAB_WIDTH As Single

		TXT = Format(VAL_HI, FRM_STR) & " " & TXT_US
		LAB_WIDTH = GRAPH.MeasureString(TXT, Font).Width
		GRAPH.DrawString(TXT, Font, B, -LAB_WIDTH, Y_HI)

		TXT = Format((VAL_HI + VAL_LO) * 0.5, FRM_STR) & " " & TXT_US
		LAB_WIDTH = GRAPH.MeasureString(TXT, Font).Width
		GRAPH.DrawString(TXT, Font, B, -LAB_WIDTH, Y_MID)

		TXT = Format(VAL_LO, FRM_STR) & " " & TXT_US
		LAB_WIDTH = GRAPH.MeasureString(TXT, Font).Width
		GRAPH.DrawString(TXT, Font, B, -LAB_WIDTH, Y_LO)

	End Sub

	Sub Set_Play_Cmd(ByRef STYLE As Short) ' set the Play buttons on forms for Visual or No Visual

		Dim I As Short

		' Style 0 reads the item data of the selected LST_PIPE entry. Items 9995 and 9997 only
		' enable the forward play buttons and wait for the user; any other item draws its plot at
		' once.
		Select Case STYLE
			Case 0
				Select Case CShort(FNCT_LIST.Get_List_Itemdata(LST_PIPE))
					Case 9995, 9997
						CMD_PLAY_FWD.Enabled = True
						CMD_FAST_FWD.Enabled = True
					Case Else
						Draw_Plot()
				End Select
			Case 1	 ' stop the plot
				I = 11
				Commands(I)
			Case 2	 ' pause the plot
				I = 10
				Commands(I)
			' Commands(1) is also the code CMD_CALC_Click sends after a calculation when no graph
			' is drawn.
			Case 99	 ' reset commands
				I = 1
				Commands(I)
		End Select

	End Sub

	Sub Set_Form(ByRef STYLE As Short)

		Dim I As Short

		' Style 0 sends command 98 and locks the result tabs and lists. Style 1 sends command 99
		' and unlocks them. Any other value changes nothing.
		Select Case STYLE
			Case 0 ' set form to nocalc
				I = 98
				Commands(I)
				TB_DATA.Enabled = False
				TB_CALCULATED.Enabled = False
				LST_LBL_PLOT.Enabled = False
				LST_LBL_PIPE.Enabled = False
				LST_PLOT.Enabled = False
				LST_PIPE.Enabled = False
			Case 1 ' set form to calc
				I = 99
				Commands(I)
				TB_DATA.Enabled = True
				TB_CALCULATED.Enabled = True
				LST_LBL_PLOT.Enabled = True
				LST_LBL_PIPE.Enabled = True
				LST_PLOT.Enabled = True
				LST_PIPE.Enabled = True
		End Select

	End Sub

	''' <summary>
	''' Keeps the displayed results while CALC_OK is set; otherwise wipes them through Clear_Form.
	''' </summary>
	Sub CK_Calc()

		If CALC_OK Then Exit Sub
		Clear_Form()

	End Sub

	Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)

		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Enter is turned into key 0 and marked Handled so the list never sees it. With a valid
		' calculation it reruns the calculation; otherwise it moves focus on with a TAB keystroke.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			KeyAscii = 0
			If CALC_OK Then
				CMD_CALC_Click(CMD_CALC, New System.EventArgs())
			Else
				FNCT_APP.Send_Key("{TAB}")
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If

	End Sub

	''' <summary>
	''' Loads the older file layout field by field, in the exact order it was written, so any read
	''' out of place shifts every later field.
	''' </summary>
	Sub Get_GC51(ByRef DATAFILE As String)

		Dim I, J As Short
		Dim J2 As Short
		Dim DUM As Single
		Dim TEMP As String
		Dim CELL_STR As String
		Dim US_HI, US_LO As Short
		Dim DUM_STR As String

		' Resume Next lets a short or malformed file load partially: reads that fail leave earlier
		' values in the controls and processing continues down to Clear_Form.
		On Error Resume Next
		CALC_OK = False
		Dim MAX_COLS As Short = 0
		Dim MAX_ROWS As Short = 0

		CALC_OK = False

		CALC_DONE = False
		I = FreeFile()
		FileOpen(I, DATAFILE, OpenMode.Input) ' title

		Input(I, TEMP)
		TEMP = LineInput(I)
		Input(I, US_HI)
		Input(I, US_LO)
		' Skips stored cells that this form does not use. The loop from 0 to US_LO reads US_LO+1
		' values and the loop from 100 to US_HI reads US_HI-99 values, so US_LO 3 and US_HI 105
		' skip 4 and 6 values; US_HI below 100 skips none.
		For J = 0 To US_LO
			Input(I, CELL_STR)
		Next
		For J = 100 To US_HI
			Input(I, CELL_STR)
		Next
		Input(I, DUM)
		DAT_PIN.Text = Format(DUM, DEC(10).FORMAT_STR)
		Input(I, DUM)
		DAT_TEMP.Text = Format(DUM, DEC(13).FORMAT_STR)
		Input(I, DUM)
		DAT_TIME.Text = Format(DUM, DEC(34).FORMAT_STR)
		Input(I, TEMP)
		' Unit names in this layout pass through Convert_Legacy_Units before selecting list
		' entries; Get_GC60 uses them unconverted.
		TEMP = FNCT_UNITS.Convert_Legacy_Units(TEMP)
		FNCT_LIST.Set_List(UNIT_LST_PIN, TEMP)
		Input(I, TEMP)
		TEMP = FNCT_UNITS.Convert_Legacy_Units(TEMP)
		FNCT_LIST.Set_List(UNIT_LST_TEMP, TEMP)

		' These unit fields are stored directly, with no list lookup.
		Input(I, LUS)
		Input(I, ZUS)
		Input(I, TIMEUS)
		Input(I, QUS)

		Input(I, TEMP)
		TEMP = FNCT_UNITS.Convert_Legacy_Units(TEMP)
		FNCT_LIST.Set_List(DAT_LST_TIME_MAX, TEMP)
		Input(I, TEMP)
		TEMP = FNCT_UNITS.Convert_Legacy_Units(TEMP)
		FNCT_LIST.Set_List(DAT_LST_TIME_INCR, TEMP)
		Input(I, TEMP)
		TEMP = FNCT_UNITS.Convert_Legacy_Units(TEMP)
		FNCT_LIST.Set_List(LST_PLOT, TEMP)
		Input(I, TEMP)
		TEMP = FNCT_UNITS.Convert_Legacy_Units(TEMP)
		FNCT_LIST.Set_List(LST_PIPE, TEMP)
		' The pipe selection is held in DUM_STR and applied only after Make_Node_List has rebuilt
		' LST_PIPE.
		Input(I, DUM_STR) ' pipe

		Input(I, MAX_ROWS) ' segs rowcount,colcount
		Input(I, MAX_COLS)
		With GRD_SEG

			' The loop from 0 to MAX_ROWS adds MAX_ROWS+1 rows, numbered from 0, on top of
			' whatever rows the grid already holds. Each row takes MAX_COLS values from the file.
			For J = 0 To MAX_ROWS ' num rows
				.RowCount = .RowCount + 1
				.Rows(J).Cells(0).Value = Format(J, "")
				For J2 = 1 To MAX_COLS ' num cols
					Input(I, CELL_STR)
					.Rows(J).Cells(J2).Value = CELL_STR
				Next
			Next
		End With

		Input(I, MAX_ROWS) 'outlets rowcount colcount
		Input(I, MAX_COLS)
		With GRD_OUTLET
			For J = 0 To MAX_ROWS ' num rows
				.RowCount = .RowCount + 1
				.Rows(J).Cells(0).Value = Format(J, "")
				For J2 = 1 To MAX_COLS ' num cols
					Input(I, CELL_STR)
					.Rows(J).Cells(J2).Value = CELL_STR
				Next
			Next
		End With
		' The stored integer becomes the CK_END check state directly.
		Input(I, J2)
		CK_END.CheckState = J2

		' Gas properties come next, then four header lines and the notes block, in that fixed
		' order.
		FNCT_GP.Read_GP(I, GP, 0)
		LOCAL_TITLE = LineInput(I)
		LOCAL_PROJECT = LineInput(I)
		LOCAL_PREPARED = LineInput(I)
		LOCAL_REVIEWED = LineInput(I)
		LOCAL_NOTES = CalcNotes.Notes_IO(I)

		FileClose(I)
		On Error GoTo 0

		Make_Node_List()
		FNCT_LIST.Set_List(LST_PIPE, DUM_STR)
		TB.SelectedIndex = 0

		' Loaded data has not been calculated yet, so any previous results are cleared.
		Clear_Form()

	End Sub

	''' <summary>
	''' Newer layout: it has no block of skipped cells and no legacy unit conversion, and both grids
	''' are reset and rebuilt with fresh headers before they are filled.
	''' </summary>
	Sub Get_GC60(ByRef DATAFILE As String)

		Dim I, J, K As Short
		Dim NUM_ROWS, NUM_COLS As Short
		Dim DUM As Single
		Dim TEMP As String
		Dim DUM_STR As String

		On Error Resume Next
		CALC_OK = False
		CALC_OK = False
		CALC_DONE = False
		I = FreeFile()
		FileOpen(I, DATAFILE, OpenMode.Input) ' title

		Input(I, TEMP)
		TEMP = LineInput(I)
		Input(I, DUM)
		DAT_PIN.Text = Format(DUM, DEC(10).FORMAT_STR)
		Input(I, DUM)
		DAT_TEMP.Text = Format(DUM, DEC(13).FORMAT_STR)
		Input(I, DUM)
		DAT_TIME.Text = Format(DUM, DEC(34).FORMAT_STR)
		Input(I, TEMP)
		FNCT_LIST.Set_List(UNIT_LST_PIN, TEMP)
		Input(I, TEMP)
		FNCT_LIST.Set_List(UNIT_LST_TEMP, TEMP)
		Input(I, LUS)
		Input(I, ZUS)
		Input(I, TIMEUS)
		Input(I, QUS)
		Input(I, TEMP)
		FNCT_LIST.Set_List(DAT_LST_TIME_MAX, TEMP)
		Input(I, TEMP)
		FNCT_LIST.Set_List(DAT_LST_TIME_INCR, TEMP)
		Input(I, TEMP)
		FNCT_LIST.Set_List(LST_PLOT, TEMP)
		' As in Get_GC51, the pipe choice waits until Make_Node_List has run.
		Input(I, DUM_STR) ' pipe
		Make_Header_Seg(1)

		Input(I, NUM_ROWS) ' segs rowcount,colcount
		Input(I, NUM_COLS)
		With GRD_SEG
			.RowCount = 0
			' NUM_ROWS 3 fills rows 0 to 2, labelled 1 to 3. Exactly six values are read per
			' segment row whatever NUM_COLS holds.
			For J = 0 To (NUM_ROWS - 1) ' num rows 
				.RowCount = .RowCount + 1
				.Rows(J).Cells(0).Value = Format(J + 1, "")
				For K = 1 To 6 ' num cols
					Input(I, TEMP)
					.Rows(J).Cells(K).Value = TEMP
				Next
			Next
		End With
		Make_Header_Outlet(1)

		Input(I, NUM_ROWS) 'outlets rowcount colcount
		Input(I, NUM_COLS)
		With GRD_OUTLET
			.RowCount = 0
			For J = 0 To (NUM_ROWS - 1) ' num rows
				.RowCount = .RowCount + 1
				.Rows(J).Cells(0).Value = Format(J + 1, "")
				' Outlet rows always take two values per row, regardless of NUM_COLS.
				For K = 1 To 2  ' num cols
					Input(I, TEMP)
					.Rows(J).Cells(K).Value = TEMP
				Next
			Next
		End With
		Input(I, J)
		CK_END.CheckState = J

		FNCT_GP.Read_GP(I, GP, 0)
		LOCAL_TITLE = LineInput(I)
		LOCAL_PROJECT = LineInput(I)
		LOCAL_PREPARED = LineInput(I)
		LOCAL_REVIEWED = LineInput(I)
		LOCAL_NOTES = CalcNotes.Notes_IO(I)

		FileClose(I)
		On Error GoTo 0

		Make_Node_List()
		FNCT_LIST.Set_List(LST_PIPE, DUM_STR)
		TB.SelectedIndex = 0

		Clear_Form()

	End Sub

	Private Sub CMD_CALC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CALC.Click

		' Old results are cleared before CALC_OK is raised, so Calculate starts from an empty
		' result state.
		Clear_Form()
		CALC_OK = 1 ' turn flag on then call initialize
		DRAW_PLOT_OK = False
		Calculate()
		' A calculation that does not finish leaves the form cleared and draws nothing.
		If CALC_DONE = 0 Then
			Exit Sub
		End If
		PICT_0.Refresh()
		' Pipe selections 0 to 2 draw the graph straight away; other selections reset the play
		' commands so the animation can be driven.
		Select Case LST_PIPE.SelectedIndex
			Case 0, 1, 2
				Draw_Graph()
			Case Else
				Commands(1)
		End Select

	End Sub

	Private Sub CMD_NOTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NOTE.Click

		FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

	End Sub

	Private Sub CMD_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SAVE.Click

		' Saving is skipped entirely when File_IO reports CANCEL. Otherwise the title shows the
		' file name in lower case.
		If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub
		Save_Data(FILENAME)
		Text = "Pipe Transient Flow - " & (LCase(FILENAME) & "...")

	End Sub

	Private Sub CMD_PRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click

		' Cancelling the print setup leaves without printing. Cancelling the output choice returns
		' to print setup rather than quitting; printing starts only after both dialogs are
		' accepted.
		Do
			SetPrint.ShowDialog()
			If APP_CANCEL Then
				Exit Sub
			Else
				SetTranOutput.ShowDialog()
				If APP_CANCEL = 0 Then
					Exit Do
				End If
			End If
		Loop
		FNCT_PRINT.Print_Calc(Me)

	End Sub

	Private Sub CMD_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click

		' The prompt appears only when a file name exists and CHANGED is nonzero; Cancel keeps the
		' form open.
		If Not FILENAME = "" And CHANGED <> 0 Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "LantaNia Message...")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
			End Select
		End If
		' CANCEL_OK is cleared here and set to 1 in CMD_CANCEL_Click, so it records which button
		' closed the form.
		CANCEL_OK = False
		Me.Close()

	End Sub

	Private Sub CMD_BCOND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BCOND.Click

		' GP is read back only when APP_CANCEL is not set after the base-property step, and any
		' accepted change clears the results.
		FNCT_BASE.Set_Base_Props(1, GP)
		If APP_CANCEL Then Exit Sub
		FNCT_BASE.Get_Base_Props(1, GP)
		Clear_Form()

	End Sub

	Private Sub CMD_OPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_OPEN.Click

		' Get_File returning False leaves the form untouched. A successful open drops the
		' calculated state and retitles the form.
		If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = False Then Exit Sub
		CALC_OK = False
		Clear_Form()
		CHANGED = 0
		Text = "Pipe Transient Flow - " & (LCase(FILENAME) & "...")

	End Sub

	Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click

		CANCEL_OK = 1
		Me.Close()

	End Sub

	Private Sub CMD_CLEAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLEAR.Click

		Clear_All()

	End Sub

	Private Sub CMD_CALC_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CALC_CANCEL.Click

		' This handler only sets CALC_CANCEL; nothing here stops a calculation directly.
		CALC_CANCEL = 1

	End Sub

	Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click

		FNCT_HELP.Show_Help_PDF(Name)

	End Sub

	Private Sub CMD_PLOT_FIRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PLOT_FIRST.Click

		' Step 0 with NEXT_INC 1 makes one manual tick redraw the first time increment;
		' CMD_END_Click does the same with LAST_INC.
		TIME_STEP = 0
		NEXT_INC = 1
		TMR_0_Tick(TMR_0, New System.EventArgs())

	End Sub

	Private Sub CMD_FAST_BKWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_FAST_BKWD.Click

		TIME_STEP = -1
		' Both fast buttons tick every 50 ms and both play buttons every 500 ms; the sign of
		' TIME_STEP sets the direction.
		TMR_0.Interval = 50
		TMR_0.Enabled = True
		' The timer has just been enabled, so the handler sends command 98, the same code Set_Form
		' sends for its no-calc state.
		If TMR_0.Enabled Then
			Commands(98)
		Else
			Commands(99)
		End If
	End Sub

	Private Sub CMD_PLAY_BKWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PLAY_BKWD.Click

		TIME_STEP = -1
		TMR_0.Interval = 500
		TMR_0.Enabled = True
		If TMR_0.Enabled Then
			Commands(98)
		Else
			Commands(99)
		End If
	End Sub

	Private Sub CMD_PLOT_PAUSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PLOT_PAUSE.Click

		' Stopping the timer freezes the plot at its current increment; TIME_STEP and NEXT_INC are
		' kept.
		TMR_0.Enabled = False

	End Sub

	Private Sub CMD_PLAY_FWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PLAY_FWD.Click

		TIME_STEP = 1
		TMR_0.Interval = 500
		TMR_0.Enabled = True
		If TMR_0.Enabled Then
			Commands(98)
		Else
			Commands(99)
		End If
	End Sub

	Private Sub CMD_FAST_FWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_FAST_FWD.Click

		TIME_STEP = 1
		TMR_0.Interval = 50
		TMR_0.Enabled = True
		If TMR_0.Enabled Then
			Commands(98)
		Else
			Commands(99)
		End If
	End Sub

	Private Sub CMD_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_END.Click

		TIME_STEP = 0
		NEXT_INC = LAST_INC
		TMR_0_Tick(TMR_0, New System.EventArgs())

	End Sub

	''' <summary>
	''' The single-step buttons call the tick handler once without starting the timer.
	''' </summary>
	Private Sub CMD_1STEP_BACK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_1STEP_BACK.Click

		TIME_STEP = -1
		TMR_0_Tick(TMR_0, New System.EventArgs())

	End Sub

	Private Sub CMD_1STEP_FWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_1STEP_FWD.Click

		TIME_STEP = 1
		TMR_0_Tick(TMR_0, New System.EventArgs())

	End Sub

	''' <summary>
	''' Any edit to pressure, temperature or duration invalidates the displayed results.
	''' </summary>
	Private Sub DAT_PIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_PIN.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_TEMP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_TEMP.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_TIME_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_TIME.TextChanged

		Clear_Form()

	End Sub

	Private Sub GRD_OUTLET_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD_OUTLET.CellClick

		GRD_OUTLET_CLICK(1)

	End Sub

	Private Sub GRD_OUTLET_ColumnHeaderMouseClick(sender As Object, e As Windows.Forms.DataGridViewCellMouseEventArgs) Handles GRD_OUTLET.ColumnHeaderMouseClick

		With GRD_OUTLET
			' The EVENT header has no editor. Time and Flow Rate fill the edit list with their
			' unit choices. Any other header keeps whatever the list already holds.
			Select Case .Columns(e.ColumnIndex).Name
				Case Is = "EVENT"
					Exit Sub
				Case Is = "Time"
					FNCT_LIST.Make_List_Units(EDIT_LST_OUTLET, "TIMESUS", -1)
				Case Is = "Flow Rate"
					FNCT_LIST.Make_List_Units(EDIT_LST_OUTLET, "QUS", -1)
			End Select
		End With

		Place_Edit(GRD_OUTLET, GRD_OUTLET.Columns(e.ColumnIndex).HeaderCell, EDIT_LST_OUTLET, EDIT_DAT_OUTLET, 0)

	End Sub

	Private Sub GRD_OUTLET_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles GRD_OUTLET.Scroll

		' The floating editor sits over a fixed grid position that scrolling moves, so it is
		' hidden.
		Hide_Edit(1)

	End Sub

	Private Sub GRD_SEG_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD_SEG.CellClick

		GRD_SEG_CLICK(1)

	End Sub

	Private Sub GRD_SEG_ColumnHeaderMouseClick(sender As Object, e As Windows.Forms.DataGridViewCellMouseEventArgs) Handles GRD_SEG.ColumnHeaderMouseClick

		With GRD_SEG
			' Segment, Size/Type Code and Efficiency headers have no unit editor; Length and the
			' two elevation columns load their own unit lists.
			Select Case .Columns(e.ColumnIndex).Name
				Case Is = "Segment", Is = "Segments", Is = "Size/Type Code"
					Exit Sub
				Case Is = "Efficiency, %"
					Exit Sub
				Case Is = "Length"
					FNCT_LIST.Make_List_Units(EDIT_LST_SEG, "LUS", -1)
				Case Is = "Inlet Elevation", "Outlet Elevation"
					FNCT_LIST.Make_List_Units(EDIT_LST_SEG, "ZUS", -1)
			End Select
		End With

		Place_Edit(GRD_SEG, GRD_SEG.Columns(e.ColumnIndex).HeaderCell, EDIT_LST_SEG, EDIT_DAT_SEG, 0)

	End Sub

	Private Sub GRD_SEG_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles GRD_SEG.Scroll

		Hide_Edit(1)

	End Sub

	Private Sub IMG_ADD_SEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_ADD_SEG.Click

		' Any open editor is hidden before rows change, so it does not stay over a row that has
		' moved. Argument 0 appends a row, and argument 1 in the insert handlers inserts one.
		Hide_Edit(1)
		Add_Record_Seg(0)

	End Sub

	Private Sub IMG_ADD_OUTLET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_ADD_OUTLET.Click

		Hide_Edit(1)
		Add_Record_Outlet(0)

	End Sub

	Private Sub IMG_INSERT_SEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_INSERT_SEG.Click

		Hide_Edit(1)
		Add_Record_Seg(1)

	End Sub

	Private Sub IMG_INSERT_OUTLET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_INSERT_OUTLET.Click

		Hide_Edit(1)
		Add_Record_Outlet(1)

	End Sub

	Private Sub IMG_DEL_SEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_DEL_SEG.Click

		Hide_Edit(1)
		Del_Record_Seg()

	End Sub

	Private Sub IMG_DEL_OUTLET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_DEL_OUTLET.Click

		Hide_Edit(1)
		Del_Record_Outlet()

	End Sub

	Private Sub IMG_MOVE_SEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_MOVE_SEG.Click

		Hide_Edit(1)
		Move_Record_Seg()

	End Sub

End Class
