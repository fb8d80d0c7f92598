Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintPage handler that lays out the whole short report on one page. Each section is a title
    ''' followed by label/value rows built from the form's controls, spaced by adding PRINT_LSPACE
    ''' to PRINT_Y. RTN reports the outcome to Do_Print_Msg: 0 for printed, -2 for cancelled, -3 for
    ''' abandoned after an error.
    ''' </summary>
    Public Sub Print_Calc_Short(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Cleared first so that a cancel left over from an earlier run cannot turn this run's RTN
        ' into -2 at the check after DoEvents.
        APP_CANCEL = False

        Dim RTN As Short = 0
        ' Starts at 1 and is handed to every print helper; the closing Do_Print_Prgm call receives
        ' it negated.
        Dim lPageNo As Short
        Dim PDO As Short = 1
        Dim ETXT As String

        lPageNo = 1
        SKIP_DATE = False
        ' Kept in the shared field because the cleanup at EXIT_SUB sets HasMorePages through
        ' PRINT_EVENT rather than through e.
        PRINT_EVENT = e

        ' From here on, any runtime error jumps to ERR_HANDLER, where the user either retries the
        ' failed statement or abandons the job.
        On Error GoTo ERR_HANDLER

        'Height of a line of text on current printer
        Calc_Line_Height(PRINT_EVENT)

        ETXT = "Regulator & Monitor System Calculation - Short Report"
        Do_Print_Title(ETXT, LOCAL_TITLE, lPageNo)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, lPageNo)
        Do_Print_Filename(FILENAME, lPageNo)
        ' PDO is fixed at 1 above, so the schematic is always printed.
        If PDO Then Print_Schematic(1, lPageNo)

        ' Do the Data
        ETXT = "General Data..."
        Do_Print_Section_Title(ETXT, lPageNo, 1)
        ' Leaves one line spacing between the section title and its first row; every section below
        ' repeats this pattern.
        PRINT_Y += PRINT_LSPACE

        Do_One_Line("Station Identification", DAT_STA_ID.Text, lPageNo, 0)
        Do_One_Line("Station Description", DAT_STA_DESC.Text, lPageNo, 0)
        Do_One_Line("District Identification", DAT_DIST_ID.Text, lPageNo, 0)
        Do_One_Line("Legal Description", DAT_LEGAL.Text, lPageNo, 0)
        Do_One_Line("Location", DAT_LOC.Text, lPageNo, 0)

        PRINT_Y += PRINT_LSPACE
        ' Do_Two_Line puts two label/value pairs on one row, so each review date shares a line
        ' with its partner field.
        Do_Two_Line("Review Date", DAT_DATE.Text, "Reviewed By", DAT_BY.Text, lPageNo)
        Do_Two_Line("Previous Review Date", DAT_PREVIOUS.Text, "Next Review Date", DAT_NEXT.Text, lPageNo)

        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("Operating Configuration: " & LST_CONFIG.Text, 0, lPageNo, 0)
        Do_Print_Notes("Operating Mode: " & LST_MODE.Text, 0, lPageNo, 0)

        ' Do the Upstream Regs
        ETXT = "Upstream Regulator Data/Results..."
        Do_Print_Section_Title(ETXT, lPageNo, 1)
        PRINT_Y += PRINT_LSPACE

        ' When the monitor pressure box is shown, valve factor gets its own row and set pressure
        ' is paired with monitor pressure, with UNIT_LST_PUS4 appended only to the monitor value.
        ' When the box is hidden, valve factor and set pressure share a row and UNIT_LST_PUS2 is
        ' appended to the set pressure.
        If DAT_PMON_UP.Visible Then
            Do_One_Line("Valve Factor", DAT_CGRATE_UP.Text, lPageNo, 0)
            Do_Two_Line("Set Pressure", DAT_PSET_UP.Text, "Monitor Pressure", DAT_PMON_UP.Text & " " & UNIT_LST_PUS4.Text, lPageNo)
        Else
            Do_Two_Line("Valve Factor", DAT_CGRATE_UP.Text, "Set Pressure", DAT_PSET_UP.Text & " " & UNIT_LST_PUS2.Text, lPageNo)
        End If

        ' Inlet and outlet pressures are printed without any unit text.
        Do_Two_Line("Inlet Pressure", DAT_PIN_UP.Text, "Outlet Pressure", DAT_POUT_UP.Text, lPageNo)
        Do_One_Line("Flow Rate", DAT_Q_UP.Text, lPageNo, 0)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Do the Downstream Regs
        ETXT = "Downstream Regulator Data/Results..."
        Do_Print_Section_Title(ETXT, lPageNo, 1)
        PRINT_Y += PRINT_LSPACE

        ' Unlike the upstream block there is no monitor branch here, so the downstream set
        ' pressure always carries UNIT_LST_PUS3.
        Do_Two_Line("Valve Factor", DAT_CGRATE_DN.Text, "Set Pressure", DAT_PSET_DN.Text & " " & UNIT_LST_PUS3.Text, lPageNo)
        Do_Two_Line("Inlet Pressure", DAT_PIN_DN.Text, "Outlet Pressure", DAT_POUT_DN.Text, lPageNo)
        Do_One_Line("Flow Rate", DAT_Q_DN.Text, lPageNo, 0)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Do the Regulator Code Results
        ETXT = "Compliance Data/Results..."
        Do_Print_Section_Title(ETXT, lPageNo, 1)
        PRINT_Y += PRINT_LSPACE

        ' Dropdown selections are printed as one prefixed text line through Do_Print_Notes rather
        ' than as label/value columns.
        Do_Print_Notes("Regulatory Code: " & LST_CODE.Text, 0, lPageNo, 0)

        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("Capacity Comparison...", 0, lPageNo, 0)
        Do_Two_Line("  Maximum Station Capacity", DAT_MAXCAP.Text, "Required Capacity", DAT_REQCAP.Text, lPageNo)

        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("Pressure Comparison...", 0, lPageNo, 0)
        ' Header row for the pressure table. The four rows that follow fill the same five columns
        ' in the same order, each MAOP value carrying its own units label and each percentage
        ' getting a literal % appended, so a DAT_PMAOPUP of 85.2 prints as 85.2%.
        Do_Print_Five_Line("", "", "MAOP", "", "Max Allowable", "", "Max Calculated", "", "Percent Of MAOP", "", lPageNo,
                           1, 1, 1, 1, 1)
        Do_Print_Five_Line("  Supply (Upstream):", "", DAT_MAOPUP.Text & " " & UNITS_MAOP1.Text, "", DAT_ALLOWUP.Text, "",
                           DAT_CALCUP.Text, "", DAT_PMAOPUP.Text & "%", "", lPageNo,
                           1, 1, 1, 1, 1)
        Do_Print_Five_Line("  Intermediate:", "", DAT_MAOPINT.Text & " " & UNITS_MAOP2.Text, "", DAT_ALLOWINT.Text, "",
                           DAT_CALCINT.Text, "", DAT_PMAOPINT.Text & "%", "", lPageNo,
                           1, 1, 1, 1, 1)
        Do_Print_Five_Line("  Downstream:", "", DAT_MAOPDN.Text & " " & UNITS_MAOP3.Text, "", DAT_ALLOWDN.Text, "",
                           DAT_CALCDN.Text, "", DAT_PMAOPDN.Text & "%", "", lPageNo,
                           1, 1, 1, 1, 1)
        Do_Print_Five_Line("  Outlet:", "", DAT_MAOPOUT.Text & " " & UNITS_MAOP4.Text, "", DAT_ALLOWOUT.Text, "",
                           DAT_CALCOUT.Text, "", DAT_PMAOPOUT.Text & "%", "", lPageNo,
                           1, 1, 1, 1, 1)

        ' Do the Locals
        Do_Print_Notes_Title(lPageNo)
        PRINT_Y += PRINT_LSPACE
        ' Local notes come last, after their own title and a one-line gap.
        Do_Print_Notes(LOCAL_NOTES, 0.1, lPageNo, 0)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' End of the Printing

        Do_Print_Prgm(-lPageNo)

        ' Lets pending window messages run before APP_CANCEL is tested, so any change to it made
        ' while they are handled is seen by the check.
        Application.DoEvents()
        ' Only the value -1 counts as a cancel; otherwise RTN stays 0.
        If APP_CANCEL = -1 Then RTN = -2

' Shared exit for the normal path and for an error the user cancelled.
EXIT_SUB:

        ' Setting this to False tells the PrintDocument not to raise another PrintPage, so the
        ' report always ends on this single page whatever its length.
        PRINT_EVENT.HasMorePages = False

        Call SetPrint.Close()

        ' The error handler is switched off before the remaining cleanup, so a failure there is
        ' not routed back into ERR_HANDLER's retry loop.
        On Error GoTo 0
        ' RTN now holds 0, -2 or -3, and Do_Print_Msg reports it right after this call.
        Set_App_Wait(0)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Call Do_Print_Msg(RTN)

        Exit Sub

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
ERR_HANDLER:
        ' Cancel marks the run as abandoned (APP_CANCEL -1, RTN -3) and jumps to the cleanup; any
        ' other answer falls through to Resume.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.Exclamation + vbYesNo + MsgBoxStyle.OkCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            RTN = -3
            Resume EXIT_SUB
        End If
        ' Resume re-executes the statement that raised the error, so printing continues from that
        ' step; if the fault persists, the prompt appears again each time.
        Resume

    End Sub

    ''' <summary>
    ''' Builds both calculation grids from scratch: sizes, fixed label columns, editable input
    ''' columns and read-only result columns. It then allocates PRTG to match GRD_REQS, and it must
    ''' run before anything writes to the grids by row or column index.
    ''' </summary>
    Public Sub Make_Grid()

        Dim I As Integer
        'set the number of columns in the grid
        With GRD_LIMITS
            ' Three fixed rows (capacity, inlet pressure, outlet pressure) by six columns. Columns
            ' 1 and 2, the minimum and maximum limits, are left editable and the rest are
            ' read-only.
            .ColumnCount = 6
            .RowCount = 3

            'set up defaults for the grid view
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Fill spreads spare width over the columns, but column 0 overrides it below with
            ' AllCells so the label column always fits its longest text.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            'fill in stuff on the grid like column names
            .Columns(0).Name = "ITEM"
            .Columns(0).HeaderText = "Item"
            .Columns(0).ReadOnly = True
            .Columns(0).DefaultCellStyle.BackColor = HEADER_CELL
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            .Rows(0).Cells(0).Value = "Maximum Station Capacity:"
            .Rows(1).Cells(0).Value = "Inlet Pressure:"
            .Rows(2).Cells(0).Value = "Outlet Pressure:"

            .Columns(1).Name = "MIN"
            .Columns(1).HeaderText = "Minimum"

            .Columns(2).Name = "MAX"
            .Columns(2).HeaderText = "Maximum"

            .Columns(3).Name = "CALC"
            .Columns(3).HeaderText = "Calculated"
            ' Columns 3 to 5 hold calculated output, so they are read-only and share one
            ' background colour that sets them apart from the editable limit columns.
            .Columns(3).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(3).ReadOnly = True

            .Columns(4).Name = "UNIT"
            .Columns(4).HeaderText = "Units"
            .Columns(4).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(4).ReadOnly = True

            .Columns(5).Name = "PMAX"
            .Columns(5).HeaderText = "% of Maximum"
            .Columns(5).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(5).ReadOnly = True

            'stop sorting
            For Each dataGridViewColumn As DataGridViewColumn In .Columns
                ' Sorting is disabled because each row's meaning comes only from the index its
                ' label was written to; a header click that reordered rows would break that link.
                dataGridViewColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

        With GRD_REQS
            ' Twelve rows grouped by segment: four supply-inlet, three intermediate, four
            ' downstream-outlet and one instrument-piping row.
            .ColumnCount = 7
            .RowCount = 12

            'set up defaults for the grid view
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False

            'fill in stuff on the grid like column names
            .Columns(0).Name = "SEG"
            .Columns(0).HeaderText = "Segment"
            .Columns(0).ReadOnly = True
            .Columns(0).DefaultCellStyle.BackColor = HEADER_CELL
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            .Rows(0).Cells(0).Value = "Supply-Inlet:"
            .Rows(1).Cells(0).Value = "Supply-Inlet:"
            .Rows(2).Cells(0).Value = "Supply-Inlet:"
            .Rows(3).Cells(0).Value = "Supply-Inlet:"
            .Rows(4).Cells(0).Value = "Intermediate:"
            .Rows(5).Cells(0).Value = "Intermediate:"
            .Rows(6).Cells(0).Value = "Intermediate:"
            .Rows(7).Cells(0).Value = "Downstream-Outlet:"
            .Rows(8).Cells(0).Value = "Downstream-Outlet:"
            .Rows(9).Cells(0).Value = "Downstream-Outlet:"
            .Rows(10).Cells(0).Value = "Downstream-Outlet:"
            ' The instrument piping row gets no Item text below, so its column 1 cell stays empty.
            .Rows(11).Cells(0).Value = "Instrument Piping:"

            .Columns(1).Name = "ITEM"
            .Columns(1).HeaderText = "Item"
            .Columns(1).ReadOnly = True
            .Columns(1).DefaultCellStyle.BackColor = HEADER_CELL
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            .Rows(0).Cells(1).Value = "Pipe, Steel"
            .Rows(1).Cells(1).Value = "Pipe, Plastic"
            .Rows(2).Cells(1).Value = "Flange-Body, Steel"
            .Rows(3).Cells(1).Value = "Flange-Body, Iron"
            .Rows(4).Cells(1).Value = "Pipe, Steel"
            .Rows(5).Cells(1).Value = "Flange-Body, Steel"
            .Rows(6).Cells(1).Value = "Flange-Body, Iron"
            .Rows(7).Cells(1).Value = "Pipe, Steel"
            .Rows(8).Cells(1).Value = "Pipe, Plastic"
            .Rows(9).Cells(1).Value = "Flange-Body, Steel"
            .Rows(10).Cells(1).Value = "Flange-Body, Iron"

            ' Design factor and specification are the only editable columns; columns 4 to 6 are
            ' read-only results with the same background colour as the GRD_LIMITS output.
            .Columns(2).Name = "D_FACT"
            .Columns(2).HeaderText = "Design Factor"
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader

            .Columns(3).Name = "SPEC"
            ' ColumnHeader autosizing fits the column to its header text, so the 20 trailing
            ' spaces make this column wider than the word Specification alone needs.
            .Columns(3).HeaderText = "Specification" & Space(20)
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader

            .Columns(4).Name = "MIN_RATE"
            .Columns(4).HeaderText = "Min Required Rating"
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(4).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(4).ReadOnly = True

            .Columns(5).Name = "SP_RATE"
            .Columns(5).HeaderText = "Strength-Pressure Rating"
            .Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(5).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(5).ReadOnly = True

            .Columns(6).Name = "RATIO"
            .Columns(6).HeaderText = "Required/Rated Ratio"
            .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(6).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(6).ReadOnly = True

            For Each dataGridViewColumn As DataGridViewColumn In .Columns
                dataGridViewColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

        'set up array for ratios
        ReDim PRTG(GRD_REQS.RowCount)
        ' ReDim sets the upper bound to RowCount, so with 12 rows PRTG has indexes 0 to 12. This
        ' loop zeroes 0 to 11, one per grid row, and leaves index 12 untouched.
        For I = 0 To GRD_REQS.RowCount - 1
            PRTG(I) = 0
        Next I

        CHANGE_MADE = 1

    End Sub

End Class
