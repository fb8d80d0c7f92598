Partial Friend Class SelectData
	Inherits System.Windows.Forms.Form

	Sub Make_Permeation_Grid()

		X_FRMT = "0.00000"
		X_UNITS = "PERMUS"
		' This is the factor of the unit the grid values are stored in, which matches the column 1
		' header. Both conversions divide or multiply by it.
		X_FACT = Calc_Fact(X_UNITS, "Ft^3-mil/ft^2-day-atm", 0)
		Me.Text = "Permeation Factor..."

		Make_List_Units(UNIT_LST, "PERMUS", 1)
		' Selects the caller's current unit in the list, so the first value shown is already in
		' that unit.
		Set_List(UNIT_LST, SET_SELECT_UNIT)

		Dim Col_Num As Short
		With GRD
			.ColumnCount = 4
			.RowCount = 0
			.RowHeadersVisible = False
			.ColumnHeadersVisible = True
			For Col_Num = 0 To (.Columns.Count - 1)
				GRD.Columns(Col_Num).SortMode = DataGridViewColumnSortMode.Programmatic
			Next Col_Num
			.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

			Col_Num = 0
			.Columns.Item(Col_Num).HeaderText = "Material"
			Col_Num = 1
			.Columns.Item(Col_Num).HeaderText = "Ft^3-mil/ft^2-day-atm"
			Col_Num = 2
			.Columns.Item(Col_Num).HeaderText = "Notes"
			Col_Num = 3
			.Columns.Item(Col_Num).HeaderText = "Reference"
		End With

		Dim R0, C0 As Short
		Dim CDescr As String
		Dim CVal As Single
		With GRD
			CDescr = "Plastic, Polyamide-11 - Hydrogen"
			CVal = 0.00792
			' C0 is never assigned, so it stays 0. Each row is appended at index RowCount before
			' the count grows.
			R0 = CShort(.RowCount)
			.RowCount = .RowCount + 1
			.Rows(R0).Cells(C0).Value = CDescr
			' Values are stored as strings with five decimals. Match_Value compares against this
			' exact text, so both must use X_FRMT.
			.Rows(R0).Cells(C0 + 1).Value = Format(CVal, X_FRMT)
			.Rows(R0).Cells(C0 + 2).Value = ""
			.Rows(R0).Cells(C0 + 3).Value = "Hyperplast Piping System User Manual, Georg Fischer Central Plastics, 2010."

			CDescr = "Plastic, Polyamide-11 - Methane"
			CVal = 0.00017
			R0 = CShort(.RowCount)
			.RowCount = .RowCount + 1
			.Rows(R0).Cells(C0).Value = CDescr
			.Rows(R0).Cells(C0 + 1).Value = Format(CVal, X_FRMT)
			.Rows(R0).Cells(C0 + 2).Value = ""
			.Rows(R0).Cells(C0 + 3).Value = "Hyperplast Piping System User Manual, Georg Fischer Central Plastics, 2010."

			CDescr = "Plastic, Polyethylene (2XXX) - Hydrogen"
			CVal = 0.021
			R0 = CShort(.RowCount)
			.RowCount = .RowCount + 1
			.Rows(R0).Cells(C0).Value = CDescr
			.Rows(R0).Cells(C0 + 1).Value = Format(CVal, X_FRMT)
			.Rows(R0).Cells(C0 + 2).Value = ""
			.Rows(R0).Cells(C0 + 3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

			CDescr = "Plastic, Polyethylene (2XXX) - Methane"
			CVal = 0.0042
			R0 = CShort(.RowCount)
			.RowCount = .RowCount + 1
			.Rows(R0).Cells(C0).Value = CDescr
			.Rows(R0).Cells(C0 + 1).Value = Format(CVal, X_FRMT)
			.Rows(R0).Cells(C0 + 2).Value = ""
			.Rows(R0).Cells(C0 + 3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

			CDescr = "Plastic, Polyethylene (3XXX) - Hydrogen"
			CVal = 0.016
			R0 = CShort(.RowCount)
			.RowCount = .RowCount + 1
			.Rows(R0).Cells(C0).Value = CDescr
			.Rows(R0).Cells(C0 + 1).Value = Format(CVal, X_FRMT)
			.Rows(R0).Cells(C0 + 2).Value = ""
			.Rows(R0).Cells(C0 + 3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

			CDescr = "Plastic, Polyethylene (3XXX) - Methane"
			CVal = 0.0024
			R0 = CShort(.RowCount)
			.RowCount = .RowCount + 1
			.Rows(R0).Cells(C0).Value = CDescr
			.Rows(R0).Cells(C0 + 1).Value = Format(CVal, X_FRMT)
			.Rows(R0).Cells(C0 + 2).Value = ""
			.Rows(R0).Cells(C0 + 3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

			CDescr = "Plastic, Polyethylene (4XXX) - Hydrogen"
			CVal = 0.0014
			R0 = CShort(.RowCount)
			.RowCount = .RowCount + 1
			.Rows(R0).Cells(C0).Value = CDescr
			.Rows(R0).Cells(C0 + 1).Value = Format(CVal, X_FRMT)
			.Rows(R0).Cells(C0 + 2).Value = ""
			.Rows(R0).Cells(C0 + 3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

			CDescr = "Plastic, Polyethylene (4XXX) - Methane"
			CVal = 0.0019
			R0 = CShort(.RowCount)
			.RowCount = .RowCount + 1
			.Rows(R0).Cells(C0).Value = CDescr
			.Rows(R0).Cells(C0 + 1).Value = Format(CVal, X_FRMT)
			.Rows(R0).Cells(C0 + 2).Value = ""
			.Rows(R0).Cells(C0 + 3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

		End With

	End Sub
	Sub Copy_Clipboard()

		Dim RX As Integer
		Dim CX As Short
		Dim MSG As String : MSG = ""
		With GRD
			'Output data.
			For RX = 0 To (.RowCount - 1)
				' Stops one column short. After the loop CX equals ColumnCount - 1, so the last
				' cell is written with LINEFEED instead of a tab. Headers are not copied.
				For CX = 0 To (.ColumnCount - 2)
					MSG = MSG & .Rows(RX).Cells(CX).Value & vbTab
				Next CX
				MSG = MSG & .Rows(RX).Cells(CX).Value & LINEFEED
			Next RX
		End With
		My.Computer.Clipboard.Clear()
		My.Computer.Clipboard.SetText(MSG)
		MsgBox("Contents Copied To The Clipboard.",
				MsgBoxStyle.Information, "LantaNia Message...")

	End Sub
	Sub Match_Value()

		Dim RX, RNUM As Short
		Dim CY As Short = 1
		Dim CNV_VAL As String
		' Converts the caller's value from SET_SELECT_UNIT into the table unit. When both factors
		' are equal, 0.021 becomes "0.02100" and matches the Polyethylene (2XXX) hydrogen row.
		CNV_VAL = Format((SELECT_VAL * Calc_Fact(X_UNITS, SET_SELECT_UNIT, 0)) / X_FACT, X_FRMT)
		RNUM = -1
		With GRD
			.ClearSelection()
			For RX = 0 To (.RowCount - 1)
				If (.Rows(RX).Cells(CY).Value = CNV_VAL) Then
					RNUM = RX
					Exit For
				End If
			Next RX
			' The current cell moves only on an exact text match. Otherwise nothing stays
			' selected, because of ClearSelection.
			If (RNUM >= 0) Then .CurrentCell = .Rows(RNUM).Cells(CY)
		End With

	End Sub
	Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST.KeyPress
		Form_Key_Press_Clear(Me, eventArgs, False)
	End Sub
	Private Sub GRD_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD.CellClick
		Grid_Click(e.RowIndex)
	End Sub
	Private Sub GRD_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD.CellDoubleClick
		APP_CANCEL = 0
		' The caller reads these shared values after the form closes. APP_CANCEL = 0 marks the
		' pick as accepted.
		SET_SELECT_VAL = DAT.Text
		SET_SELECT_UNIT = UNIT_LST.Text
		Me.Close()
	End Sub
	Private Sub GRD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GRD.KeyDown
		Const TabKey As Short = 9
		Const RetKey As Short = 13
		Const LeftKey As Short = 37
		Const RightKey As Short = 40
		Select Case e.KeyCode
			Case TabKey
				Exit Sub
			Case RetKey
				e.Handled = True
			' Key codes 37 through 40 are the arrow keys. Together with Tab they keep default grid
			' navigation, while every other key is marked handled and swallowed.
			Case LeftKey To RightKey
				Exit Sub
			Case Else
				e.Handled = True
		End Select
	End Sub

	Private Sub GRD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD.KeyPress
		Dim ReturnCode As Integer = Form_Key_Press_Clear(Me, e, False)
		' The returned key code decides whether Enter selects the current row.
		If (ReturnCode = Keys.Enter) Then Grid_Click(GRD.CurrentCell.RowIndex)
	End Sub

	Sub Grid_Click_new(ByVal grd_row As Short, ByVal grd_col As Short)

		'Change The Colors Back To The Old Colors...
		If (SELECT_ROW >= 0 And SELECT_COL > 0) Then Unhilit_Grid(SELECT_ROW, SELECT_COL)
		If (grd_row >= 0) Then SELECT_ROW = grd_row
		' With four columns, only column 1 (the value) passes this test, so the Notes and
		' Reference columns can never become the selected column.
		If (grd_col > 0 And grd_col < GRD.Columns.Count - 2) Then SELECT_COL = grd_col

		'Highlight The New Grid Select Row.
		If (SELECT_ROW >= 0 And SELECT_COL > 0) Then Hilit_Grid(SELECT_ROW, SELECT_COL)
		GRD.CurrentCell = GRD.Item(SELECT_COL, SELECT_ROW)
		SET_SELECT_VAL = GRD.CurrentCell.Value
		SELECT_VAL = CVal(SET_SELECT_VAL)
		' This is the inverse of Match_Value: the table value times X_FACT, divided by the factor
		' of the chosen unit. In the table unit, 0.00792 shows as "0.00792".
		DAT.Text = Format((SELECT_VAL * X_FACT) / Calc_Fact(X_UNITS, UNIT_LST.Text, 0), X_FRMT)
		SET_SELECT_UNIT = UNIT_LST.Text

	End Sub

End Class
