Partial Friend Class CalcPipeTran
    Inherits System.Windows.Forms.Form

    '
    ' module variables
    '

    ''' <summary>
    ''' Writes the whole report in one PrintPage call: inputs, results text, references and notes,
    ''' then the graph. PRINT_DAT_VAL, PRINT_CALC_VAL and PRINT_PLOT_RES choose the sections. PG_OUT
    ''' is handed to every print helper, and the final message reports it as the page count.
    ''' </summary>
    Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim LTR_VAL As Short
        Dim PRINT_MSG_BACK, PG_OUT As Short
        Dim DES As String = ""
        Dim BEG_PTR, PTR As Integer

        ' Clear the shared cancel and date flags and publish the event args, because the shared
        ' print helpers draw through PRINT_EVENT.
        APP_CANCEL = 0
        PRINT_MSG_BACK = 0
        PG_OUT = 1
        SKIP_DATE = 0
        PRINT_EVENT = e

        ' Any runtime error while printing jumps to GRAPH_PROC, which lets the user cancel or
        ' retry.
        On Error GoTo GRAPH_PROC

        ' Sets the line spacing for this page's graphics before any text is placed.
        Calc_Line_Height(PRINT_EVENT)

        Do_Print_Title("Pipe Transient Flow Calculation", LOCAL_TITLE, PG_OUT)

        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PG_OUT)

        If PRINT_DAT_VAL Then

            Do_Print_Calc_Title(0, PG_OUT, "")

            Do_Print_Filename(FILENAME, PG_OUT)

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Do_One_Line("  Average Pressure", DAT_PIN.Text & " " & UNIT_LST_PIN.Text, PG_OUT, 0)
            Do_One_Line("  Average Temperature", DAT_TEMP.Text & " " & UNIT_LST_TEMP.Text, PG_OUT, 0)

            Do_Print_Section_Title("Pipe Transient Flow Data Values...", PG_OUT, 0)

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Do_Print_Notes("Segment Data...", 0, PG_OUT, 0)

            Dim XCNT As Short
            ' The arrays run from 0 to 7, but the segment table fills only slots 1 to 7; slot 0
            ' stays empty.
            XCNT = 7

            Dim DATA_ARR(XCNT), DUM_ARR(XCNT) As String
            Dim DATA_WID(XCNT) As Single
            For LTR_VAL = 0 To XCNT
                ' DUM_ARR is passed as an all-blank second row of values for each printed line.
                DUM_ARR(LTR_VAL) = ""
            Next

            With GRD_SEG

                DATA_ARR(1) = "Segment"
                DATA_WID(1) = 10
                DATA_ARR(2) = "Size/Type Code"
                DATA_WID(2) = 10
                DATA_ARR(3) = "Length," & LUS
                DATA_WID(3) = 10
                DATA_ARR(4) = "Inlet Elevation," & ZUS
                DATA_WID(4) = 20
                DATA_ARR(5) = "Outlet Elevation," & ZUS
                DATA_WID(5) = 20
                DATA_ARR(6) = "Efficiency," & " %"
                DATA_WID(6) = 15
                DATA_ARR(7) = "Segments"
                DATA_WID(7) = 10

                Do_Print_X_Line(XCNT, DATA_ARR, DUM_ARR, PG_OUT, DATA_WID)

                For LTR_VAL = 0 To .RowCount - 1

                    ' Grid cells map in order to array slots 1 to 7, and the segment number is
                    ' indented by two spaces to line up under its heading.
                    DATA_ARR(1) = "  " & .Rows(LTR_VAL).Cells(0).Value
                    DATA_ARR(2) = .Rows(LTR_VAL).Cells(1).Value
                    DATA_ARR(3) = .Rows(LTR_VAL).Cells(2).Value
                    DATA_ARR(4) = .Rows(LTR_VAL).Cells(3).Value
                    DATA_ARR(5) = .Rows(LTR_VAL).Cells(4).Value
                    DATA_ARR(6) = .Rows(LTR_VAL).Cells(5).Value
                    DATA_ARR(7) = .Rows(LTR_VAL).Cells(6).Value

                    Do_Print_X_Line(XCNT, DATA_ARR, DUM_ARR, PG_OUT, DATA_WID)

                Next LTR_VAL

            End With 'GRD_SEG

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Do_Print_Notes("Outlet Flow Profile...", 0, PG_OUT, 0)

            XCNT = 2

            ' Resize for the three outlet columns; ReDim without Preserve discards the segment
            ' values.
            ReDim DATA_ARR(XCNT), DUM_ARR(XCNT), DATA_WID(XCNT)
            For LTR_VAL = 0 To XCNT
                DUM_ARR(LTR_VAL) = ""
            Next

            With GRD_OUTLET

                DATA_ARR(0) = "Event"
                DATA_WID(0) = 10
                DATA_ARR(1) = "Time," & " " & TIMEUS
                DATA_WID(1) = 15
                DATA_ARR(2) = "Flow Rate," & " " & QUS
                DATA_WID(2) = 15

                Do_Three_Line(DATA_ARR(0), "", DATA_ARR(1), "", DATA_ARR(2), "", PG_OUT)

                For LTR_VAL = 0 To .RowCount - 1

                    DATA_ARR(0) = "  " & .Rows(LTR_VAL).Cells(0).Value
                    DATA_ARR(1) = .Rows(LTR_VAL).Cells(1).Value
                    DATA_ARR(2) = .Rows(LTR_VAL).Cells(2).Value

                    Do_Three_Line(DATA_ARR(0), "", DATA_ARR(1), "", DATA_ARR(2), "", PG_OUT)

                Next LTR_VAL

            End With 'GRD_OUTLET

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Do_Print_Section_Title("Other Data...", PG_OUT, 0)

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Do_Print_Notes("Operating Conditions...", 0, PG_OUT, 0)

            Do_One_Line("  Inlet Pressure", DAT_PIN.Text & " " & UNIT_LST_PIN.Text, PG_OUT, 0)
            Do_One_Line("  Temperature", DAT_TEMP.Text & " " & UNIT_LST_TEMP.Text, PG_OUT, 0)

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Do_Print_Notes("Calculation Settings...", 0, PG_OUT, 0)

            Do_One_Line("  Time Duration", DAT_TIME.Text & " " & UNITS_TIME.Text, PG_OUT, 0)
            Do_One_Line("  Time Step Display Increment", DAT_LST_TIME_INCR.Text, PG_OUT, 0)
            Do_One_Line("  Maximum Time Step", DAT_LST_TIME_MAX.Text, PG_OUT, 0)

            Dim PROPS_OK As FNCT_PROP.BASE_PROP_OK

            ' Flags of 1 select which base properties Print_Base_Props prints; heat value, Cp/Cv
            ' and compressibility are left out.
            PROPS_OK.PB = 1 ' Select and print the base properties
            PROPS_OK.TB = 1
            PROPS_OK.V = 1
            PROPS_OK.SG = 1
            PROPS_OK.CPCV = 0
            PROPS_OK.HV = 0
            PROPS_OK.PRP = 1
            PROPS_OK.PATM = 1
            PROPS_OK.PATM_METHOD = 1
            PROPS_OK.ZF = 0
            PROPS_OK.Z_METHOD = 0

            Print_Base_Props(GP, PROPS_OK, PATM, ZF, PG_OUT, 0)

            If CALC_DONE = 0 OrElse IGNORED Then

                Do_Print_Notes_Title(PG_OUT)

                If CALC_DONE = False Then
                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    Do_Print_Notes("*** Calculation Not Completed ***", 0, PG_OUT, 0)
                Else
                    If IGNORED Then
                        PRINT_Y = PRINT_Y + PRINT_LSPACE
                        Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, PG_OUT, 0)
                    End If
                End If

            End If

        End If 'PRINT_DAT_VALS

        'print the calculation results
        If PRINT_CALC_VAL Then

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Section_Title("Pipe Transient Flow Data Values...", PG_OUT, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE

            BEG_PTR = 1 'print the results from the calculation output window

            ' Splits OUT_TXT at each LINEFEED match and starts a new page whenever PRINT_Y reaches
            ' CKLEN.
            PTR = InStr(BEG_PTR, OUT_TXT, LINEFEED)
            Do While PTR <> 0
                DES = Mid(OUT_TXT, BEG_PTR, (PTR - BEG_PTR))
                If PRINT_Y >= CKLEN Then Do_New_Page(PG_OUT)
                Do_Print_Fit(DLINE, CK_RIGHT, DES, 0, PG_OUT, 1)
                ' Skips two characters past each match. For "AB", a two-character break, then "C":
                ' PTR is 3, "AB" prints, and BEG_PTR becomes 5. Text after the last break is never
                ' printed.
                BEG_PTR = PTR + 2
                PTR = InStr(BEG_PTR, OUT_TXT, LINEFEED)
            Loop

        End If 'PRINT_CALC_VAL

        If PRINT_DAT_VAL Or PRINT_CALC_VAL Then

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Do_Print_Section_Title("References...", PG_OUT, 0)

            Do_Print_Notes("Calculation Method - Derived. See the Calculation Reference for documentation.", 0.1!, PG_OUT, 0)
            Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1!, PG_OUT, 0)

            Do_Print_Section_Title("Notes...", PG_OUT, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes(LOCAL_NOTES, 0.1!, PG_OUT, 0)

        End If

        ' Only printed when some text section was printed.
        If PRINT_DAT_VAL Or PRINT_CALC_VAL Then Do_Print_Prgm(-PG_OUT) 'end the output with LantaNia printed by itself

        If PRINT_PLOT_RES Then

            ' Puts the graph on its own page when text was printed before it.
            If PRINT_DAT_VAL Or PRINT_CALC_VAL Then Do_New_Page(PG_OUT)

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Section_Title("Graph Data...", PG_OUT, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Do_Print_Notes("Plot Style: " & LST_PLOT.Text, 0, PG_OUT, 0)

            ' The first three list entries print only the pipe or node name; any later entry also
            ' prints the time step taken from NEXT_INC.
            Select Case LST_PIPE.SelectedIndex
                Case 0, 1, 2
                    Do_Print_Notes("Pipe/Node: " & LST_PIPE.Text, 0, PG_OUT, 0)
                    Print_Graph(PG_OUT)
                Case Else
                    Do_Print_Notes("Pipe/Node: " & LST_PIPE.Text, 0, PG_OUT, 0)
                    Do_Print_Notes("Time Step: " & NEXT_INC - 1 & " Seconds", 0, PG_OUT, 0)
                    Print_Graph(PG_OUT)
            End Select


        End If

        ' Lets pending messages run so a cancel request can set APP_CANCEL before it is checked.
        Application.DoEvents() 'allow the data returned in the cancel flag to be updated

        If APP_CANCEL = True Then
            PRINT_MSG_BACK = -2
        Else
            ' Asks the user to confirm the page count; Cancel stops the print job by setting
            ' PRINT_EVENT.Cancel.
            If MsgBox("Document Has" & " " & PG_OUT & " Pages - Continue...", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "LantaNia Message...") = MsgBoxResult.Cancel Then
                PRINT_EVENT.Cancel = True
                PRINT_MSG_BACK = -2
            End If
        End If
EXIT_PROC_NO_MSG:
        ' The report is always drawn in this single call, so no further pages are requested.
        PRINT_EVENT.HasMorePages = False

        SetPrint.Close()

        ' Error trapping is turned off so that errors during cleanup are not sent back to the
        ' print error handler.
        On Error GoTo 0

        Set_App_Wait(0)
        Do_Print_Msg(PRINT_MSG_BACK)

        Exit Sub

GRAPH_PROC:
        ' Cancel sets APP_CANCEL and jumps to the cleanup exit. Any other answer runs Resume,
        ' which retries the statement that failed.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            PRINT_MSG_BACK = -3
            Resume EXIT_PROC_NO_MSG
        End If
        Resume

    End Sub
    ''' <summary>
    ''' Scales the plot to fill the page width less 0.2 and keeps its aspect ratio. A 500 by 300
    ''' picture with PG_WID of 7.7 gives ENH_W = 7.5 / 500 = 0.015 and ENH_H = 4.5. The rectangle is
    ''' then 750 by 450 after the times 100 conversion.
    ''' </summary>
    Sub Print_Graph(ByRef PG_CNT As Short)

        Dim CF_W, ENH_H, ENH_W As Single

        CF_W = PICT_0.Width
        ENH_W = (PG_WID - 0.2) / CF_W

        ENH_H = PICT_0.Height * ENH_W

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Dim MY_RECT As RectangleF

        ' The container keeps drawing state changes from reaching the rest of the page.
        Dim MY_CON = PRINT_EVENT.Graphics.BeginContainer()

        ' Layout values in PRINT_Y, TLINE and PG_WID are multiplied by 100 to give drawing
        ' coordinates.
        MY_RECT.X = (TLINE) * 100
        MY_RECT.Y = (PRINT_Y) * 100
        MY_RECT.Width = (PG_WID - 0.2) * 100
        MY_RECT.Height = (ENH_H) * 100

        ' The background image is drawn first and the plot image is drawn over it in the same
        ' rectangle.
        PRINT_EVENT.Graphics.DrawImage(PICT_0.BackgroundImage, MY_RECT)
        PRINT_EVENT.Graphics.DrawImage(PICT_0.Image, MY_RECT)

        PRINT_EVENT.Graphics.EndContainer(MY_CON)

    End Sub
    ''' <summary>
    ''' Rebuilds both grids' columns before clearing the form, then clears the inputs and the report
    ''' header fields, forgets the file name and restores the window caption.
    ''' </summary>
    Sub Clear_All()

        CALC_OK = 0

        Make_Header_Seg(1)
        Make_Header_Outlet(1)

        DAT_PIN.Text = ""
        DAT_TEMP.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Clear_Form()

        FILENAME = ""
        Me.Text = "Pipe Transient Flow..."

    End Sub
    ''' <summary>
    ''' Adds columns one at a time by raising ColumnCount, so each new column is the last one and is
    ''' named right away. Headers include the current LUS and ZUS, so they show the units in effect
    ''' when this runs.
    ''' </summary>
    Sub Make_Header_Seg(ByRef RESET_Renamed As Short)

        Dim LTR_VAL As Short

        With GRD_SEG
            LTR_VAL = 0
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .ColumnCount = LTR_VAL + 1 'set the actual width of the filed column
            .Columns(LTR_VAL).Name = "Segment"
            .Columns(LTR_VAL).HeaderText = "Segment"
            ' The first column holds the row number: it is centered, frozen and read-only, so
            ' users cannot edit it.
            .Columns(LTR_VAL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(LTR_VAL).Frozen = True 'change 9/25/2008
            .Columns(LTR_VAL).ReadOnly = True 'change 9/25/2008
            .AutoResizeColumn(LTR_VAL)
            LTR_VAL = LTR_VAL + 1
            .ColumnCount = LTR_VAL + 1
            .Columns(LTR_VAL).Name = "Size/Type Code"
            .Columns(LTR_VAL).HeaderText = "Size/Type Code"
            LTR_VAL = LTR_VAL + 1
            .ColumnCount = LTR_VAL + 1
            .Columns(LTR_VAL).Name = "Length"
            .Columns(LTR_VAL).HeaderText = "Length" & ", " & LUS
            LTR_VAL = LTR_VAL + 1
            .ColumnCount = LTR_VAL + 1
            .Columns(LTR_VAL).Name = "Inlet Elevation"
            .Columns(LTR_VAL).HeaderText = "Inlet Elevation" & ", " & ZUS
            LTR_VAL = LTR_VAL + 1
            .ColumnCount = LTR_VAL + 1
            .Columns(LTR_VAL).Name = "Outlet Elevation"
            .Columns(LTR_VAL).HeaderText = "Outlet Elevation" & ", " & ZUS
            LTR_VAL = LTR_VAL + 1
            .ColumnCount = LTR_VAL + 1
            .Columns(LTR_VAL).Name = "Efficiency, %"
            .Columns(LTR_VAL).HeaderText = "Efficiency, %"
            LTR_VAL = LTR_VAL + 1
            .ColumnCount = LTR_VAL + 1
            .Columns(LTR_VAL).Name = "Segments"
            .Columns(LTR_VAL).HeaderText = "Segments"
            For LTR_VAL = 0 To .Columns.Count - 1 'do not show sorting icons on column headers
                .Columns(LTR_VAL).SortMode = DataGridViewColumnSortMode.NotSortable
            Next LTR_VAL
        End With

    End Sub
    ''' <summary>
    ''' Builds the event, time and flow columns the same way as the segment grid. It also copies
    ''' TIMEUS to the time units label shown beside the duration.
    ''' </summary>
    Sub Make_Header_Outlet(ByRef RESET_Renamed As Short)

        Dim LTR_VAL As Short

        With GRD_OUTLET
            LTR_VAL = 0
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .ColumnCount = LTR_VAL + 1 'set the actual width of the filed column
            .Columns(LTR_VAL).Name = "EVENT"
            .Columns(LTR_VAL).HeaderText = "Event"
            .Columns(LTR_VAL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(LTR_VAL).Frozen = True 'change 9/25/2008
            .Columns(LTR_VAL).ReadOnly = True 'change 9/25/2008
            .AutoResizeColumn(LTR_VAL)
            LTR_VAL = LTR_VAL + 1
            .ColumnCount = LTR_VAL + 1
            .Columns(LTR_VAL).Name = "Time"
            .Columns(1).HeaderText = "Time" & ", " & TIMEUS
            LTR_VAL = LTR_VAL + 1
            .ColumnCount = LTR_VAL + 1
            .Columns(LTR_VAL).Name = "Flow Rate"
            .Columns(LTR_VAL).HeaderText = "Flow Rate" & ", " & QUS
            For LTR_VAL = 0 To .ColumnCount - 1 'do not show sorting icons on column headers
                .Columns(LTR_VAL).SortMode = DataGridViewColumnSortMode.NotSortable
            Next LTR_VAL
        End With

        UNITS_TIME.Text = TIMEUS

    End Sub
    ''' <summary>
    ''' A nonzero STYLE inserts a row before the current row; zero appends a row at the end. The new
    ''' row copies every value from the reference row, and its first cell gets the reference row's
    ''' number plus one. On Error Resume Next means a failure such as having no current row does not
    ''' stop the method.
    ''' </summary>
    Sub Add_Record_Seg(ByRef STYLE As Short)

        On Error Resume Next

        Dim ABOVE_PTR As Short 'the record above the record inserted
        Dim LTR_VAL As Short
        Dim INS_PTR As Short 'the record inserted

        With GRD_SEG

            If STYLE Then
                INS_PTR = .CurrentRow.Index
                .Rows.Insert(INS_PTR, 1) 'inserts a record before the current record
                ' Inserting at row 0 pushes the old first row down to index 1, so that row becomes
                ' the reference. Otherwise the reference is the row just above the new one.
                If INS_PTR > 0 Then ABOVE_PTR = INS_PTR - 1 Else ABOVE_PTR = 1
            Else
                ' When appending, the reference is the last existing row, and the new row's index
                ' is the old RowCount.
                ABOVE_PTR = .RowCount - 1
                INS_PTR = .RowCount
                .Rows.Add()
            End If
            SKIP_CLICK = 1

            For LTR_VAL = 1 To .ColumnCount - 1
                ' Assigned on every pass but gives the same result each time: the reference row's
                ' number plus one.
                .Rows(INS_PTR).Cells(0).Value = .Rows(ABOVE_PTR).Cells(0).Value + 1
                .Rows(INS_PTR).Cells(LTR_VAL).Value = .Rows(ABOVE_PTR).Cells(LTR_VAL).Value
            Next

            ' Moves the selection onto the new row.
            .CurrentCell = .Rows(INS_PTR).Cells(0)

        End With

        On Error GoTo 0 'donot ERROR CHECK FOR THE EXITPROC

        CHANGE_MADE = True
        SKIP_CLICK = 0

    End Sub
    ''' <summary>
    ''' Works like Add_Record_Seg, but only the event number is filled in; time and flow stay blank
    ''' for the user to enter.
    ''' </summary>
    Sub Add_Record_Outlet(ByRef STYLE As Short)

        On Error Resume Next

        Dim ABOVE_PTR As Short 'the record above the record inserted
        Dim INS_PTR As Short 'the record inserted

        With GRD_OUTLET

            If STYLE Then
                INS_PTR = .CurrentRow.Index
                .Rows.Insert(INS_PTR, 1) 'inserts a record before the current record
                If INS_PTR > 0 Then ABOVE_PTR = INS_PTR - 1 Else ABOVE_PTR = 1
            Else
                ABOVE_PTR = .RowCount - 1
                INS_PTR = .RowCount
                .Rows.Add()
            End If
            SKIP_CLICK = 1

            .Rows(INS_PTR).Cells(0).Value = .Rows(ABOVE_PTR).Cells(0).Value + 1 'event #

            .CurrentCell = .Rows(INS_PTR).Cells(0)

        End With

        On Error GoTo 0 'donot ERROR CHECK FOR THE EXITPROC

        CHANGE_MADE = True
        SKIP_CLICK = 0

    End Sub
    ''' <summary>
    ''' The row at index 0 counts as False in the If test, so the first row is never deleted and
    ''' CHANGE_MADE stays unchanged in that case.
    ''' </summary>
    Sub Del_Record_Seg()

        On Error Resume Next

        With GRD_SEG

            With .CurrentRow
                If .Index Then .DataGridView.Rows.RemoveAt(.Index) Else Exit Sub
            End With

        End With

        CHANGE_MADE = True

    End Sub
    ''' <summary>
    ''' Like Del_Record_Seg, the first outlet event cannot be removed; any other current row is
    ''' removed and the change is flagged.
    ''' </summary>
    Sub Del_Record_Outlet()

        On Error Resume Next

        With GRD_OUTLET

            With .CurrentRow
                If .Index Then .DataGridView.Rows.RemoveAt(.Index) Else Exit Sub
            End With

        End With

        CHANGE_MADE = True

    End Sub

End Class
