''' <summary>
''' Shows a fixed ten-row soil table in a grid. Row 0 is an in-grid header and rows 1 to 9 are the
''' choices, whose last column holds a modulus divided by the factor for the current pressure unit.
''' Load builds the table, then Match_Value preselects the row whose formatted modulus equals the
''' current value. EDIT_ROW tracks the chosen row through clicks, double-clicks, Enter or that
''' match. Apply copies the row's "MOD" text into SET_PPI_MODULUS and clears APP_CANCEL, Cancel sets
''' APP_CANCEL, and both then close the form, which saves its placement.
''' </summary>
Friend Class SelectNativeModulus
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chosen row index; 0 means nothing chosen, because row 0 is the header row and is never a
    ''' valid choice.
    ''' </summary>
    Private EDIT_ROW As Short
    Private EDIT_COL As Short
    Private PUS As String
	''' <summary>
	''' Divisor applied to every modulus constant; with P_FACT = 2 the first row's 50 would show as
	''' 25.
	''' </summary>
	Private P_FACT As Single
	Private P_FRMT As String
	Const FORMNO As Short = 58
	Private Sub SelectNativeModulus_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
		Dim I As Integer
		Dim J As Integer

        Call FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        ' PUS must be read before P_FACT, and both before column 4 is filled, since the header
        ' text and every value depend on them.
        PUS = FNCT_PPI.SET_PPI_PUS
        P_FACT = FNCT_CALCFACT.Calc_Fact("PUS", PUS, 0)
		P_FRMT = FNCT_DEC.DEC(33).FORMAT_STR

		With GRD
			.RowCount = 10
			.ColumnCount = 5
			.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
			.RowHeadersVisible = False
			For I = 0 To .Columns.Count - 1
				Me.GRD.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
			Next I
			' Row 0 stands in as a second header, so it is frozen at the top and given transparent
			' selection colours so it never looks selected.
			.Rows(0).Frozen = True
			.Rows(0).DefaultCellStyle.BackColor = FNCT_COLOR.HEADER_CELL
			.Rows(0).DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Transparent
			.Rows(0).DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Transparent
			.Columns(0).HeaderText = "Granular Soil"
			.Columns(1).HeaderText = "Granular Soil"
			.Columns(2).HeaderText = "Cohesive Soil"
			.Columns(3).HeaderText = "Cohesive Soil"
			.Columns(4).HeaderText = "Modulus, " & PUS
			.Columns(4).Name = "MOD"

			.Rows(0).Cells(0).Value = "Standard Penetraton ASTM D1586 Blows/Ft"
			.Rows(1).Cells(0).Value = ">0 - 1"
			.Rows(2).Cells(0).Value = "1 - 2"
			.Rows(3).Cells(0).Value = "2 - 4"
			.Rows(4).Cells(0).Value = "4 - 8"
			.Rows(5).Cells(0).Value = "8 - 15"
			.Rows(6).Cells(0).Value = "15 - 30"
			.Rows(7).Cells(0).Value = "30 - 50"
			.Rows(8).Cells(0).Value = "> 50"
			.Rows(9).Cells(0).Value = "Rock"

			.Rows(0).Cells(1).Value = "Description"
			.Rows(1).Cells(1).Value = "very, very loose"
			.Rows(2).Cells(1).Value = "very loose"
			.Rows(3).Cells(1).Value = "very loose"
			.Rows(4).Cells(1).Value = "loose"
			.Rows(5).Cells(1).Value = "slightly compact"
			.Rows(6).Cells(1).Value = "compact"
			.Rows(7).Cells(1).Value = "dense"
			.Rows(8).Cells(1).Value = "very dense"
			.Rows(9).Cells(1).Value = ""

			.Rows(0).Cells(2).Value = "Unconfined Compressive Strength (TSF)"
			.Rows(1).Cells(2).Value = ">0 - 0.125"
			.Rows(2).Cells(2).Value = "0.125 - 0.25"
			.Rows(3).Cells(2).Value = "0.25 - 0.50"
			.Rows(4).Cells(2).Value = "0.50 - 1.00"
			.Rows(5).Cells(2).Value = "1.00 - 2.00"
			.Rows(6).Cells(2).Value = "2.00 - 4.00"
			.Rows(7).Cells(2).Value = "4.00 - 6.00"
			.Rows(8).Cells(2).Value = ">6.00"
			.Rows(9).Cells(2).Value = ""

			.Rows(0).Cells(3).Value = "Description"
			.Rows(1).Cells(3).Value = "very, very soft"
			.Rows(2).Cells(3).Value = "very soft"
			.Rows(3).Cells(3).Value = "soft"
			.Rows(4).Cells(3).Value = "medium"
			.Rows(5).Cells(3).Value = "stiff"
			.Rows(6).Cells(3).Value = "very stiff"
			.Rows(7).Cells(3).Value = "hard"
			.Rows(8).Cells(3).Value = "very hard"
			.Rows(9).Cells(3).Value = ""

			.Rows(0).Cells(4).Value = "Modulus, " & PUS
			' Each value is the constant divided by P_FACT and formatted with P_FRMT, so the cell
			' holds text, not a number.
			.Rows(1).Cells(4).Value = Format((50 / P_FACT), P_FRMT)
			.Rows(2).Cells(4).Value = Format((200 / P_FACT), P_FRMT)
			.Rows(3).Cells(4).Value = Format((700 / P_FACT), P_FRMT)
			.Rows(4).Cells(4).Value = Format((1500 / P_FACT), P_FRMT)
			.Rows(5).Cells(4).Value = Format((3000 / P_FACT), P_FRMT)
			.Rows(6).Cells(4).Value = Format((5000 / P_FACT), P_FRMT)
			.Rows(7).Cells(4).Value = Format((10000 / P_FACT), P_FRMT)
			.Rows(8).Cells(4).Value = Format((20000 / P_FACT), P_FRMT)
			.Rows(9).Cells(4).Value = Format((50000 / P_FACT), P_FRMT)

			' Starts at 1 to skip the header row; only columns 0 to 3 get the highlight colours,
			' and column 4 keeps the grid defaults.
			For I = 1 To (.RowCount - 1)
				For J = 0 To 3
					.Rows(I).Cells(J).Style.SelectionBackColor = FNCT_COLOR.ROW_HILIT_SYS
					.Rows(I).Cells(J).Style.SelectionForeColor = FNCT_COLOR.Set_VB_Color(-2147483640)
				Next J
			Next I

		End With
		' Looks up the column by the name given above, so it must run after that assignment; it
		' yields 4.
		EDIT_COL = GRD.Columns("MOD").Index

		' The current modulus is formatted with the same P_FRMT as column 4, so a text comparison
		' can find its row.
		Call Match_Value(FNCT_PPI.SET_PPI_MODULUS, P_FRMT)

        Call FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

	End Sub
	Private Sub SelectNativeModulus_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
	End Sub
	Private Sub GRD_ClickEvent(eventSender As Object, eventArgs As EventArgs)
		Dim COL As Short
		Dim ROW As Short
		Dim Cl As System.Windows.Forms.DataGridViewCell

		COL = GRD.CurrentCell.ColumnIndex
		ROW = GRD.CurrentRow.Index
		Cl = GRD.CurrentCell

		' Resets the recorded cell's back colour only when both a row and a column are recorded.
		If EDIT_ROW <> 0 And EDIT_COL <> 0 Then
			With GRD
				.Rows(EDIT_ROW).Cells(EDIT_COL).Style.BackColor = FNCT_COLOR.Set_VB_Color(-2147483643)
			End With
		End If

	End Sub
	''' <summary>
	''' Returns at the first row whose column-4 text equals the formatted value, so duplicates
	''' resolve to the upper row; with no match the selection is cleared and EDIT_ROW keeps its old
	''' value.
	''' </summary>
	Public Sub Match_Value(ByVal CK_VAL As Single, ByRef CK_FRMT As String)
		Dim RW As Short
		Dim CL As Short
		Dim RW1 As Short
		Const CLMN As Short = 4
		Dim MATCH_VAL As String

		MATCH_VAL = Format(CK_VAL, CK_FRMT)
		RW1 = 0
		With GRD
            For RW = 1 To (.RowCount - 1)
                ' Compares formatted text, so any two values that round to the same text under
                ' CK_FRMT are treated as equal.
                If .Rows(RW).Cells(CLMN).Value = MATCH_VAL Then
                    RW1 = RW
                    Exit For
                End If
            Next RW
            If RW1 <> 0 Then
                .CurrentCell = .Rows(RW1).Cells(CLMN)
                EDIT_ROW = RW1
            Else
                .ClearSelection()
            End If
		End With
	End Sub
    Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        APP_CANCEL = CType(True, Short)
        Me.Close()
    End Sub
    Private Sub CMD_APPLY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_APPLY.Click
        ' A header row or no selection shows a warning and leaves the form open with APP_CANCEL
        ' unchanged.
        If EDIT_ROW > 0 Then
            SET_PPI_MODULUS = GRD.Rows(EDIT_ROW).Cells("MOD").Value
        Else
            MsgBox("No Value Selected.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If
        APP_CANCEL = CType(False, Short)
        Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(sender As Object, e As EventArgs) Handles CMD_HELP.Click
        Call FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub
    Private Sub GRD_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GRD.CellClick
        Dim CELL_ROW As Short
        CELL_ROW = e.RowIndex
        ' Clicks on row 0 or on a column header (index -1) keep the previous choice; the current
        ' cell is then forced into the MOD column of EDIT_ROW.
        If CELL_ROW > 0 Then
            EDIT_ROW = CELL_ROW
        End If
        GRD.CurrentCell = GRD.Rows(EDIT_ROW).Cells(EDIT_COL)
    End Sub
    Private Sub GRD_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GRD.CellDoubleClick
        ' Double-clicking a data row applies it at once; the header row is ignored.
        If e.RowIndex > 0 Then
            EDIT_ROW = e.RowIndex
            Call CMD_APPLY_Click(sender, New EventArgs())
        End If
    End Sub
    Private Sub GRD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GRD.KeyPress
        ' A result of 13, the Enter character code, applies the current row; if that is row 0,
        ' Apply shows its warning.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, False) = 13 Then
            EDIT_ROW = GRD.CurrentRow.Index
            Call CMD_APPLY_Click(sender, New EventArgs())
        End If
    End Sub
    Public Sub Hilit_Row(GRD_ROW As Short, GRD_COL As Short)
        Dim C As System.Windows.Forms.DataGridViewCell
        With GRD
            ' The old row is cleared before EDIT_ROW is overwritten below, so this order must be
            ' kept.
            For Each C In .Rows(EDIT_ROW).Cells
                C.Style.BackColor = FNCT_COLOR.Set_VB_Color(-2147483643)
            Next
            For Each C In .Rows(GRD_ROW).Cells
                C.Style.BackColor = FNCT_COLOR.Set_VB_Color(16768991)
            Next
            .Rows(GRD_ROW).Cells("MOD").Selected = True
        End With
        EDIT_ROW = CType(GRD_ROW, Short)
        EDIT_COL = GRD_COL
    End Sub

    ''' <summary>
    ''' Tab moves focus to the next control instead of the next cell, and Enter and the arrow keys
    ''' are swallowed so the selection changes only by mouse or Match_Value.
    ''' </summary>
    Private Sub GRD_KeyDown(sender As Object, e As KeyEventArgs) Handles GRD.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab
                SelectNextControl(DirectCast(sender, Control), True, True, False, True)
                e.Handled = True
            Case Keys.Enter
                e.Handled = True
            Case Keys.Left, Keys.Up, Keys.Right, Keys.Down 'grid does not move up or down so handle up and down keys here
                e.Handled = True
        End Select
    End Sub
End Class
