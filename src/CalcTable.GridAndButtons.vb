Option Explicit On
Imports LantaNia.FNCT_PRINT
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Class CalcTable
    Inherits System.Windows.Forms.Form

    Public Sub Make_Grid()

        ' The grid must be built before any unit list fires SelectedIndexChanged, because those
        ' handlers write to Columns(x_col), Columns(y_col) and Columns(s_col).
        With GRD
            With .DefaultCellStyle
                .SelectionBackColor = FNCT_COLOR.ROW_HILIT_SYS
                .SelectionForeColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.WINDOW_TEXT)
            End With
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
            ' Assigning ColumnCount and then RowCount = 0 gives a fresh, empty layout every time
            ' this runs. col_cnt must be large enough to cover x_col, y_col and any s_col used
            ' later.
            .ColumnCount = col_cnt
            .RowCount = 0
            ' The x header ends in ", " so the x unit can be appended. The y handler appends its
            ' unit text straight after y_hdr with no separator, so y_hdr must carry its own.
            .Columns(x_col).HeaderText = x_hdr & ", "
            .Columns(y_col).HeaderText = y_hdr
            Dim col As DataGridViewColumn
            For Each col In .Columns
                ' Sorting is turned off so rows keep the order in which CMD_CALC_Click wrote them.
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

    End Sub

    Public Sub Get_GC60_Ini(ByRef DATAFILE As String, ByRef xus As String, ByRef yus As String, ByRef sus As String)
        Dim IDX As Short
        Dim dbl As Single
        Dim Line As String = ""
        ' Every read runs under Resume Next, so a missing or short file raises nothing. A failed
        ' numeric read leaves dbl at its last value, starting at zero, and that value is still
        ' formatted into the text box. A failed unit read leaves the caller's string as it was.
        On Error Resume Next
        IDX = FreeFile()
        FileOpen(IDX, DATAFILE, OpenMode.Input)
        ' The first comma-delimited field goes into Line. LineInput then takes the rest of that
        ' line, so the seven numbers start after it.
        Input(IDX, Line)

        Line = LineInput(IDX)
        Input(IDX, dbl)
        ' The first number fills DAT_NAME using a shared DEC format. The six range values that
        ' follow use a format of up to ten decimals, which drops trailing zeros.
        DAT_NAME.Text = Format(dbl, DEC(DEC_P).FORMAT_STR)
        Input(IDX, dbl)
        DAT_X_MIN.Text = Format(dbl, "0.##########")
        Input(IDX, dbl)
        DAT_X_MAX.Text = Format(dbl, "0.##########")
        Input(IDX, dbl)
        DAT_X_INC.Text = Format(dbl, "0.##########")
        Input(IDX, dbl)
        DAT_S_MIN.Text = Format(dbl, "0.##########")
        Input(IDX, dbl)
        DAT_S_MAX.Text = Format(dbl, "0.##########")
        Input(IDX, dbl)
        DAT_S_INC.Text = Format(dbl, "0.##########")

        ' Units are stored in the order x, s, y and are handed back through the ByRef arguments
        ' for the caller to apply.
        xus = LineInput(IDX)
        sus = LineInput(IDX)
        yus = LineInput(IDX)

        FileClose(IDX)
        On Error GoTo 0
    End Sub

    Private Sub CMD_HELP_Click(sender As Object, e As EventArgs) Handles CMD_HELP.Click
        Call FNCT_HELP.Show_Help_PDF(Name)
    End Sub
    Private Sub CMD_CLOSE_Click(sender As Object, e As EventArgs) Handles CMD_CLOSE.Click
        CANCEL_OK = 0
        Me.Close()
    End Sub
    Private Sub CMD_PRINT_Click(sender As Object, e As EventArgs) Handles CMD_PRINT.Click
        ' The print setup dialog reports a cancel through FNCT_GLOBAL.APP_CANCEL. When it is set,
        ' nothing is printed.
        SetPrint.ShowDialog()
        If (FNCT_GLOBAL.APP_CANCEL) Then
            Exit Sub
        End If
        Print_Calc(Me)
    End Sub
    Private Sub CMD_CANCEL_Click(sender As Object, e As EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub
    Private Sub CMD_CLEAR_Click(sender As Object, e As EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub


    Private Sub UNIT_LST_XUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_XUS.SelectedIndexChanged
        Dim txt As String
        txt = UNIT_LST_XUS.Text
        UNITS_X_MAX.Text = txt
        UNITS_X_INC.Text = txt
        ' With the s unit list hidden, the s axis shares the x unit, so its labels and its header
        ' follow the x choice.
        If (UNIT_LST_SUS.Visible = False) Then
            UNITS_S_MIN.Text = txt
            UNITS_S_MAX.Text = txt
            UNITS_S_INC.Text = txt
            If (s_col <> -1) Then
                GRD.Columns(s_col).HeaderText = s_hdr & ", " & txt
            End If
        End If
        GRD.Columns(x_col).HeaderText = x_hdr & ", " & txt
        ' Clearing the form drops results that were computed in the previous units.
        Call Clear_Form()
    End Sub
    Private Sub UNIT_LST_YUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_YUS.SelectedIndexChanged
        GRD.Columns(y_col).HeaderText = y_hdr & UNIT_LST_YUS.Text
        Call Clear_Form()
    End Sub

    Private Sub Calc_Table_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        DAT_NAME.Focus()
    End Sub

    Private Sub CMD_CALC_Click(sender As Object, e As EventArgs) Handles CMD_CALC.Click
        Dim j As Long
        Dim xus As String
        Dim yus As String
        Dim sus As String
        Dim x_min As Double
        Dim x_max As Double
        Dim x_inc As Double
        Dim s_min As Double
        Dim s_max As Double
        Dim s_inc As Double
        Dim bp_min As Single
        Dim bp_max As Single
        Dim cf_ps As Single
        Dim cf_y As Single
        Dim cf_s As Single
        Dim row_max As Long
        Dim row_start As Short
        Dim row_step As Short
        Dim error_flag As Short
        Dim calc_table_def_n As String
        Dim calc_table_def_s As String
        Dim temp As Double
        Dim model As Short
        Dim x() As Double
        Dim s() As Double
        Dim d() As Row_Data

        cf_y = 1
        cf_ps = 1
        cf_s = 1
        row_max = 1
        error_flag = 0
        row_start = 1
        row_step = 0
        calc_table_def_n = ""
        calc_table_def_s = ""
        bp_min = 0
        bp_max = 0
        model = 0


        ' All six range values are read before any check runs. An all-zero set is treated as
        ' "nothing entered" and leaves at once.
        x_min = CVal(DAT_X_MIN.Text)
        x_max = CVal(DAT_X_MAX.Text)
        x_inc = CVal(DAT_X_INC.Text)
        s_min = CVal(DAT_S_MIN.Text)
        s_max = CVal(DAT_S_MAX.Text)
        s_inc = CVal(DAT_S_INC.Text)
        ' The old rows are cleared and graph/clipboard are disabled first, so any early exit
        ' leaves an empty table that cannot be exported.
        GRD.Rows.Clear()
        MENU_CALC_GRAPH.Enabled = False
        MENU_CLIPBOARD.Enabled = False
        If (x_min = 0 And x_max = 0 And x_inc = 0 And s_min = 0 And s_max = 0 And s_inc = 0) Then
            error_flag = -1
            ' This jump skips Set_App_Wait(True), but the exit label still calls
            ' Set_App_Wait(False).
            GoTo Calc_It_Exit
        End If

        Set_App_Wait(True)
        If (Check_Min_Max_Inc(x_min, x_max, x_inc, s_min, s_max, s_inc) < 0) Then
            GoTo Calc_It_Exit
        End If
        xus = UNIT_LST_XUS.Text
        yus = UNIT_LST_YUS.Text
        sus = UNIT_LST_SUS.Text
        ' These conversion factors default to 1 above. Each one is replaced by the factor for the
        ' selected unit of its kind.
        cf_ps = Calc_Fact("PUS", xus, 0)
        cf_y = Calc_Fact("QUS", yus, 0)
        cf_s = Calc_Fact("PUS", sus, 0)

        ' When the x unit is not absolute, patm goes to Create_Table_XY_Series as the minimum base
        ' pressure.
        If (Pus_Is_Abs(xus) = False) Then
            bp_min = patm
        End If

        x_frmt = DEC(10).FORMAT_STR
        y_frmt = DEC(6).FORMAT_STR
        s_frmt = x_frmt

        'CREATE TABLE VALUE ARRAY ...

        Calc_Counts(x_min, x_max, s_min, s_max, x_inc, s_inc)

        Try
            ' The arrays are used from index 1, and index 0 is left unused. d has room for every
            ' x-by-s combination: for example x_cnt 3 and s_cnt 2 give 4 × 3 = 12 slots.
            ReDim x(x_cnt)
            ReDim s(s_cnt)
            ReDim d((x_cnt + 1) * (s_cnt + 1))
        Catch ex As Exception
            MsgBox("Error Creating Value Arrays.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_CON_MEN.Enabled = False
            GoTo Calc_It_Exit
        End Try

        x(1) = x_min
        ' Each point is built by repeated addition from the minimum. Only the last point is
        ' clamped to the maximum. For example, with min 10, inc 10, max 25 and three points, the
        ' values are 10, 20, 30 and the last becomes 25.
        For j = 2 To x_cnt
            x(j) = x(j - 1) + x_inc
        Next
        If (x(x_cnt) > x_max) Then
            x(x_cnt) = x_max
        End If

        s(1) = s_min
        For j = 2 To s_cnt
            s(j) = s(j - 1) + s_inc
        Next
        If (s(s_cnt) > s_max) Then
            s(s_cnt) = s_max
        End If

        ' Per-table adjustments come after the shared defaults. Tables 3, 4 and 5 keep those
        ' defaults, and an unknown index leaves with an empty grid.
        Select Case calc_table_idx_l

            Case 1
                If (Pus_Is_Abs(sus) = False) Then
                    bp_max = patm
                End If

            Case 2
                ' For this table the s axis uses the x unit, its factor and its format.
                sus = xus
                cf_s = cf_ps
                s_frmt = x_frmt

            Case 6
                cf_s = cf_s * 27.707

            Case 7
                cf_s = Calc_Fact("PUS", sus, 0)

            Case 13

                Select Case calc_item
                    Case "0"
                        cf_ps = Calc_Fact("PUS", xus, 0)
                        cf_y = Calc_Fact("LUS", UNIT_LST_YUS.Text, 0)
                        x_frmt = DEC(10).FORMAT_STR
                        y_frmt = DEC(3).FORMAT_STR
                    Case "1"
                        cf_ps = Calc_Fact("LUS", xus, 0)
                        cf_y = Calc_Fact("PUS", UNIT_LST_YUS.Text, 0)
                        x_frmt = DEC(3).FORMAT_STR
                        y_frmt = DEC(10).FORMAT_STR
                End Select

            Case 8
                y_frmt = DEC(18).FORMAT_STR
                s_frmt = DEC(13).FORMAT_STR

            Case 9
                Select Case calc_method
                    Case 0
                        x_frmt = DEC(13).FORMAT_STR
                        ' With calc_method 0 only one s series is used. The arrays keep the size
                        ' already allocated.
                        s_cnt = 1
                    Case Else
                        s_frmt = DEC(13).FORMAT_STR
                End Select
                cf_y = Calc_Fact("VELUS", UNIT_LST_YUS.Text, 0)
                y_frmt = DEC(14).FORMAT_STR

            Case 11
                cf_y = Calc_Fact("VOLUS", UNIT_LST_YUS.Text, 0)
                y_frmt = DEC(16).FORMAT_STR
                s_frmt = DEC(13).FORMAT_STR

            Case 12

                Select Case calc_tbl_calc_item
                    Case "0"
                        y_frmt = DEC(13).FORMAT_STR
                    Case "1"
                        x_frmt = DEC(13).FORMAT_STR
                        y_frmt = DEC(10).FORMAT_STR
                        cf_y = Calc_Fact("PUS", UNIT_LST_YUS.Text, 0)
                        If (Pus_Is_Abs(yus) = False) Then
                            bp_min = patm
                        Else
                            bp_min = 0
                        End If
                End Select

            Case 10
                ' This table reorders the columns to x, s, y and uses a row step of 1. When the x
                ' unit is not absolute, p1 and p2 become the base pressures for the two ends. The
                ' outlet has no unit list of its own and is entered in the inlet unit.
                x_col = 0
                y_col = 2
                s_col = 1
                row_step = 1
                sus = xus
                cf_s = cf_ps
                If (Pus_Is_Abs(xus) = False) Then
                    bp_min = p1
                    bp_max = p2
                Else
                    bp_min = 0
                    bp_max = 0
                End If

            Case 3, 4, 5

            Case 14

                s_frmt = DEC(13).FORMAT_STR
                Select Case calc_item
                    Case "1"
                        cf_y = Calc_Fact("ENTHALPY", UNIT_LST_YUS.Text, 0)
                        y_frmt = DEC(4).FORMAT_STR
                    Case "2"
                        cf_y = Calc_Fact("ENTROPY", UNIT_LST_YUS.Text, 0)
                        y_frmt = DEC(4).FORMAT_STR
                    Case "3"
                        cf_y = Calc_Fact("ENTROPY", UNIT_LST_YUS.Text, 0)
                        y_frmt = DEC(8).FORMAT_STR
                    Case "4"
                        cf_y = Calc_Fact("ENTROPY", UNIT_LST_YUS.Text, 0)
                        y_frmt = DEC(8).FORMAT_STR
                    Case "5"
                        temp = 1
                        ' cf_y becomes the reciprocal of the factor, so the grid's division by
                        ' cf_y multiplies by that factor. DEC(31) is shared state and is
                        ' overwritten here.
                        cf_y = temp / Calc_Fact("JT", UNIT_LST_YUS.Text, 0)
                        DEC(31).FORMAT_STR = Set_Dec(6)
                        y_frmt = DEC(31).FORMAT_STR

                End Select


            Case Else
                GoTo Calc_It_Exit
        End Select

        ' Any nonzero return stops before the grid is filled, and the export menus stay disabled.
        If (Create_Table_XY_Series(xus, yus, sus, cf_ps, cf_y, cf_s, bp_min, bp_max, x, s, row_start, d, row_max, calc_table_idx_l, row_step) <> 0) Then
            GoTo Calc_It_Exit
        End If

        'Move the results to the grid
        With GRD
            For j = 1 To row_max
                ' A point whose x, s and y are all zero is taken as an unused slot and gets no
                ' row.
                If (d(j).x <> 0 Or d(j).s <> 0 Or d(j).y <> 0) Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(x_col).Value = Format(d(j).x, x_frmt)
                    ' Only y is converted for display, by dividing by cf_y. x and s are shown as
                    ' stored.
                    .Rows(.RowCount - 1).Cells(y_col).Value = Format(d(j).y / cf_y, y_frmt)
                    If (s_col <> -1) Then
                        .Rows(.RowCount - 1).Cells(s_col).Value = Format(d(j).s, s_frmt)
                    End If
                End If
            Next
            .Enabled = True
        End With
        ' Graph and clipboard are enabled only after a table has been written successfully.
        MENU_CALC_GRAPH.Enabled = True
        MENU_CLIPBOARD.Enabled = True
        CMD_CALC.Text = "Ca&lculate"

Calc_It_Exit:
        Set_App_Wait(False)
    End Sub
    Public Sub Save_To_Clipboard()
        Dim row As Short
        Dim col As Short
        Dim line As String = ""

        ' The clipboard is emptied before the text is built, so its old contents are gone even if
        ' building the text fails.
        With My.Computer.Clipboard
            .Clear()
        End With

        Set_App_Wait(True)
        With GRD
            ' The output is tab-separated with LINEFEED row ends. The header lists every column,
            ' while data rows write column 0 and then only the visible columns.
            line = .Columns(0).HeaderText
            For col = 1 To .ColumnCount - 1
                line = line & vbTab & .Columns(col).HeaderText
            Next
            line = line & LINEFEED
            For row = 0 To .RowCount - 1
                line = line & .Rows(row).Cells(0).Value
                For col = 1 To .ColumnCount - 1
                    If (.Columns(col).Visible) Then
                        line = line & vbTab & .Rows(row).Cells(col).Value
                    End If
                Next
                line = line & LINEFEED
            Next
        End With

        With My.Computer.Clipboard
            .SetText(line)
        End With
        Set_App_Wait(False)
        MsgBox("The Table Contents Have Been Copied To The Clipboard.", MsgBoxStyle.Information, "LantaNia Message...")

    End Sub
End Class
