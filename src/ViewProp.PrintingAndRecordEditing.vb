Imports System.Drawing.Printing

Partial Friend Class ViewProp
    Inherits System.Windows.Forms.Form
    Public Sub Print_Handler(sender As Object, e As PrintPageEventArgs)
        Dim GRD As DataGridView
        Dim ROW_CNT As Integer
        Dim PAGE_CNT, CUR_PAGE As Short
        Dim BOTTOM_HEIGHT As Single
        Dim FONT_LINES, LAST_ROW, TABLE_PAGES As Short
        Dim END_ROW, COL As Short
        Dim TAB_LENGTH, TOP_HEIGHT, WID_POS As Single
        Dim GRID_HEADER_HEIGHT, LAST_Y As Single
        Dim GRID_TOP_Y, COL_WID As Single
        Dim PRINT_CNT As Integer
        Dim RESP As Integer
        Dim ROW_NUM As Short
        Dim PRINT_STR As String
        Dim ROWS_PAGE As Short
        Dim CUR_LEFT_WID As Short
        Dim PR_CNT As Integer
        Dim LEFT_MARGIN As Short
        Dim PRINT_COL, PAGE_TABLES, CUR_COL As Short
        Dim CUR_WID, COL_MARG As Single
        Dim TAB_MARG As Single
        Dim PAGE_COL_CNT(100) As Short
        Dim PAGE_COL_WID() As Single
        GRD = GRD_PROP
        CUR_COL = 0

        ' The event arguments are kept in PRINT_EVENT so the helper print routines called below
        ' draw on the same Graphics object.
        PRINT_EVENT = e

        On Error GoTo PRINT_TABLE_ERR

        ' Horizontal inset applied to each cell's text from its column's left edge.
        COL_MARG = 0.025
        ' A cancel raised before this print job starts ends it at once, and nothing is drawn.
        If P_CANCEL = True Then GoTo PRINT_TABLE_END
        Calc_Line_Height(PRINT_EVENT)
        ' Whole printable lines per page, minus two. Example: PG_LEN 10 and PRINT_LSPACE 0.2 give
        ' Floor(50 - 2) = 48.
        FONT_LINES = Math.Floor(PG_LEN / PRINT_LSPACE - 2)
        ' Despite its name, LAST_ROW holds the index of the last grid column. It sizes the
        ' per-column width array and bounds every column loop below.
        LAST_ROW = GRD.ColumnCount - 1
        ReDim PAGE_COL_WID(LAST_ROW)

        ' Printed width of the full alphabet in the print font. It is used only to build the scale
        ' ratio on the next line.
        TAB_LENGTH = Print_Text_Size(PRINT_EVENT.Graphics, "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz", PRINT_FONT).Width
        ' Ratio of that printed width to Get_Text_Width's result for the same string at the grid's
        ' font size, passed to Grid_Columns as a scale factor.
        TAB_MARG = TAB_LENGTH / Get_Text_Width("ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz", GRD.Font.Size)
        ' The group box caption up to its last space becomes the table title. ROWS_PAGE,
        ' LEFT_MARGIN and the PAGE_COL_WID entries are read after this call, so the loops below
        ' depend on what it leaves in them.
        TOP_HEIGHT = Grid_Columns(FRM_PROP.Text.Remove(FRM_PROP.Text.LastIndexOf(" ")), GRD, LAST_ROW, FONT_LINES, ROWS_PAGE, TAB_MARG, COL_MARG, LEFT_MARGIN, 1, PAGE_COL_WID, 1)
        Select Case TOP_HEIGHT
            ' A negative result from Grid_Columns cancels the print job instead of printing.
            Case Is < 0
                CUR_COL = -1
                GoTo PRINT_TABLE_CANCEL
        End Select
        Call Set_App_Wait(-1)
        PRINT_CNT = 1
        ROW_CNT = GRD.RowCount - 1
        ' ROW_CNT is the zero-based index of the last grid row, so a grid of 45 rows gives 44
        ' here.
        TABLE_PAGES = PageCnt(ROW_CNT / ROWS_PAGE)
        ' Column 0 (the row-number column) is repeated at the left of every sheet, so each sheet's
        ' width starts from its width.
        COL_WID = PAGE_COL_WID(0)
        PAGE_TABLES = 1
        PAGE_COL_CNT(1) = 1
        ' Splits the columns into sheets that fit across the page. Example: column 0 width 0.5,
        ' columns 1 to 3 width 3 each, and PG_WID 7. Columns 1 and 2 bring the width to 6.5,
        ' column 3 would reach 9.5, so sheet 2 starts at column 3. PAGE_COL_CNT then holds 1, 3,
        ' 4.
        For COL = 1 To LAST_ROW
            ' A zero width marks a hidden column. It takes no space and never starts a new sheet.
            If PAGE_COL_WID(COL) = 0 Then
                ' It's a hidden column, so do nothing...
            Else
                If (COL_WID + PAGE_COL_WID(COL)) > PG_WID Then
                    PAGE_TABLES = PAGE_TABLES + 1 ' Need a new page...
                    PAGE_COL_CNT(PAGE_TABLES) = COL
                    COL_WID = PAGE_COL_WID(0) ' Add in left column for each table...
                End If
                COL_WID = COL_WID + PAGE_COL_WID(COL)
            End If
        Next
        ' A sentinel one past the last column, so PAGE_COL_CNT(n + 1) - 1 is always the last
        ' column of sheet n. PAGE_COL_CNT is fixed at 101 entries, so PAGE_TABLES + 1 must stay
        ' within index 100.
        PAGE_COL_CNT(PAGE_TABLES + 1) = LAST_ROW + 1
        ' The outer loop walks vertical pages of ROWS_PAGE rows. The inner Do prints that same row
        ' band once for each horizontal sheet of columns.
        For PAGE_CNT = 1 To TABLE_PAGES
            ' PR_CNT saves the first row number of this band, so every sheet of the band restarts
            ' from the same row.
            PR_CNT = PRINT_CNT
            CUR_PAGE = 1
            Do
                CUR_LEFT_WID = PAGE_COL_CNT(CUR_PAGE)
                PRINT_COL = PAGE_COL_CNT(CUR_PAGE + 1) - 1
                PRINT_CNT = PR_CNT
                Call Print_Page_Title(Me.Text, 1)
                ' Print the table grid lines
                GRID_HEADER_HEIGHT = PRINT_Y - PRINT_LSPACE
                ' BOTTOM_HEIGHT is read after this call as the base Y position for the data rows.
                Call Print_Grid_Lines(GRID_TOP_Y, GRID_HEADER_HEIGHT, FONT_LINES, LAST_ROW, CUR_LEFT_WID, PRINT_COL, LEFT_MARGIN, BOTTOM_HEIGHT, PAGE_COL_WID, 1)
                ' Print the grid header lines
                Call Print_Grid_Header(GRD, GRID_HEADER_HEIGHT, COL_MARG, PRINT_COL, LEFT_MARGIN, PAGE_COL_WID, CUR_LEFT_WID, 0, 1)
                ' PRINT_CNT is the one-based row label and ROW_NUM is its grid index. The band
                ' stops early once it passes the last grid row, which happens on the final page.
                For END_ROW = 1 To ROWS_PAGE
                    ROW_NUM = PRINT_CNT - 1
                    If ROW_NUM > ROW_CNT Then Exit For
                    ' Row END_ROW of the band is placed END_ROW line spaces below BOTTOM_HEIGHT.
                    LAST_Y = END_ROW * PRINT_LSPACE + BOTTOM_HEIGHT
                    PRINT_STR = Format(PRINT_CNT, "")
                    ' Centres the row number within column 0: the left margin plus half of the
                    ' column width left over after the text.
                    WID_POS = CSng(PG_LMARG + (PAGE_COL_WID(0) - Print_Text_Size(PRINT_EVENT.Graphics, PRINT_STR, PRINT_FONT).Width) * 0.5)
                    PRINT_Y = LAST_Y
                    ' COL_WID tracks the left edge of the column being printed. It starts just
                    ' right of the row-number column.
                    COL_WID = PG_LMARG + PAGE_COL_WID(0)
                    Do_Print_Fit(WID_POS, PAGE_COL_WID(0), PRINT_STR, 1, 0, 0)
                    CUR_WID = 0
                    For COL = CUR_LEFT_WID To PRINT_COL
                        If PAGE_COL_WID(COL) = 0 Then
                            ' It's a hidden column, so do nothing...
                        Else
                            ' The previous visible column's width is added before CUR_WID is
                            ' replaced, so COL_WID becomes this column's left edge. Hidden columns
                            ' add nothing.
                            COL_WID = COL_WID + CUR_WID
                            CUR_WID = PAGE_COL_WID(COL)
                            WID_POS = COL_WID + COL_MARG
                            PRINT_Y = LAST_Y
                            ' An empty cell prints as blank text.
                            PRINT_STR = Convert.ToString(GRD.Rows(ROW_NUM).Cells(COL).Value)
                            WID_POS = COL_WID + COL_MARG
                            Do_Print_Fit(WID_POS, PAGE_COL_WID(COL), PRINT_STR, 1, 0, 0)
                        End If
                    Next COL
                    PRINT_CNT = PRINT_CNT + 1
                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    Application.DoEvents()
                    ' A cancel seen between rows ends the job without setting e.Cancel. A cancel
                    ' seen after a full page goes through PRINT_TABLE_CANCEL instead.
                    If P_CANCEL = True Then GoTo PRINT_TABLE_END
                Next END_ROW
                ' With more than one sheet across, the footer shows page.sheet, for example "Page
                ' 3.2". Otherwise it shows only the page number.
                If PAGE_TABLES > 1 Then
                    PRINT_STR = Format(DateString, "SHORT DATE") & " - Page " & Format(PAGE_CNT, "") & "." & Format(CUR_PAGE, "")
                    Call Print_Grid_Footer(PRINT_STR)
                Else
                    PRINT_STR = Format(DateString, "SHORT DATE") & " - Page " & Format(PAGE_CNT, "")
                    Call Print_Grid_Footer(PRINT_STR)
                End If
                If CUR_PAGE < PAGE_TABLES Then
                    CUR_PAGE = CUR_PAGE + 1
                    Call Do_Print_New_Page()
                Else
                    Exit Do
                End If
            Loop
            ' No new page is started after the final page.
            If PAGE_CNT = TABLE_PAGES Then
                ' Nothing
            Else
                Call Do_Print_New_Page()
            End If
            Application.DoEvents()
            If P_CANCEL = True Then GoTo PRINT_TABLE_CANCEL
        Next PAGE_CNT

PRINT_TABLE_END:
        ' HasMorePages is False on every exit, so the framework raises no further PrintPage event
        ' for this document.
        PRINT_EVENT.HasMorePages = False
        Call Set_App_Wait(0)
        On Error GoTo 0
        Exit Sub

PRINT_TABLE_CANCEL:
        PRINT_EVENT.Cancel = True
        GoTo PRINT_TABLE_END

PRINT_TABLE_ERR:
        ' Retry resumes the statement that failed. Cancel routes to PRINT_TABLE_CANCEL, which sets
        ' e.Cancel.
        RESP = MsgBox("Print Error - Error Code:" & Str(Err.Number) & ".", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...")
        If RESP = MsgBoxResult.Cancel Then Resume PRINT_TABLE_CANCEL
        Resume
    End Sub
    ''' <summary>
    ''' IDX picks the table kind (0 pipe, 1 regulator, 2 compressor, 3 valve, 4 well, 5 fitting, 6
    ''' relief, 7 meter, 8 EFV, 9 anode); any other IDX returns at once. ACTION 0 and 2 save, and
    ''' every other value opens. ACTION 1 and 3 go through File_IO mode 1, ACTION 2 through mode 2,
    ''' and the rest use the path as built. START_ROW is passed to the Read_ routine for that kind.
    ''' </summary>
    Public Sub Lookup_IO(ByRef ACTION As Short, ByRef IDX As Short, ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        Dim EXTENSION As String = ""
        Dim PRMPT As String = ""
        Dim APP_PATH As String
        Dim HDR As String
        APP_CANCEL = 0
        Select Case IDX
            Case 0
                EXTENSION = "*.ppf"
                PRMPT = "Pipe "
                APP_PATH = PROP_PATH & FNCT_PROP.PIPE_PROP & ".ppf"
            Case 5
                EXTENSION = "*.fpf"
                PRMPT = "Fitting "
                APP_PATH = PROP_PATH & FNCT_PROP.FITTING_PROP & ".fpf"
            Case 3
                EXTENSION = "*.vpf"
                PRMPT = "Valve "
                APP_PATH = PROP_PATH & FNCT_PROP.VALVE_PROP & ".vpf"
            Case 1
                EXTENSION = "*.rpf"
                PRMPT = "Regulator "
                APP_PATH = PROP_PATH & FNCT_PROP.REG_PROP & ".rpf"
            Case 6
                EXTENSION = "*.lpf"
                PRMPT = "Relief Valve "
                APP_PATH = PROP_PATH & FNCT_PROP.RLF_PROP & ".lpf"
            Case 7
                EXTENSION = "*.mpf"
                PRMPT = "Meter "
                APP_PATH = PROP_PATH & FNCT_PROP.METER_PROP & ".mpf"
            Case 8
                EXTENSION = "*.epf"
                PRMPT = "EFV "
                APP_PATH = PROP_PATH & FNCT_PROP.EFV_PROP & ".epf"
            Case 2
                EXTENSION = "*.cpf"
                PRMPT = "Compressor "
                APP_PATH = PROP_PATH & FNCT_PROP.COMP_PROP & ".cpf"
            Case 4
                EXTENSION = "*.wpf"
                PRMPT = "Well "
                APP_PATH = PROP_PATH & FNCT_PROP.WELL_PROP & ".wpf"
            Case 9
                EXTENSION = "*.apf"
                PRMPT = "Anode "
                APP_PATH = PROP_PATH & FNCT_PROP.ANODE_PROP & ".apf"
            Case Else
                Exit Sub
        End Select
        ' Once a table has been opened or saved, its path is used in place of the default table
        ' for that kind.
        If PROP_FILE <> "" Then APP_PATH = PROP_FILE

        HDR = PRMPT & "Property Table"
        Select Case ACTION
            Case 1, 3
                File_IO(1, Get_Ext(EXTENSION), APP_PATH, HDR, 0)
            Case 2
                File_IO(2, Get_Ext(EXTENSION), APP_PATH, HDR, 0)
        End Select
        If APP_CANCEL = True Then Exit Sub
        ' Validates the extension of the chosen path. The table's own extension is kept, a missing
        ' extension gets it appended, and any other extension returns without reading or writing.
        ' LST is also accepted for pipe, fitting, valve, regulator and relief tables only.
        Select Case IDX
            Case 0 ' PIPE File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "PPF"
                    Case "LST"
                    Case ""
                        APP_PATH = APP_PATH & ".ppf"
                    Case Else
                        Exit Sub
                End Select
            Case 5 ' FITTING File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "FPF"
                    Case "LST"
                    Case ""
                        APP_PATH = APP_PATH & ".fpf"
                    Case Else
                        Exit Sub
                End Select
            Case 3 ' VALVE File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "VPF"
                    Case "LST"
                    Case ""
                        APP_PATH = APP_PATH & ".vpf"
                    Case Else
                        Exit Sub
                End Select
            Case 1 ' REGULATOR File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "RPF"
                    Case "LST"
                    Case ""
                        APP_PATH = APP_PATH & ".rpf"
                    Case Else
                        Exit Sub
                End Select
            Case 6 ' RELIEF File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "LPF"
                    Case "LST"
                    Case ""
                        APP_PATH = APP_PATH & ".lpf"
                    Case Else
                        Exit Sub
                End Select
            Case 7 ' METER File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "MPF"
                    Case ""
                        APP_PATH = APP_PATH & ".mpf"
                    Case Else
                        Exit Sub
                End Select
            Case 8 ' EFV File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "EPF"
                    Case ""
                        APP_PATH = APP_PATH & ".epf"
                    Case Else
                        Exit Sub
                End Select
            Case 2 ' COMPRESSOR File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "CPF"
                    Case ""
                        APP_PATH = APP_PATH & ".cpf"
                    Case Else
                        Exit Sub
                End Select
            Case 4 ' WELL File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "WPF"
                    Case ""
                        APP_PATH = APP_PATH & ".wpf"
                    Case Else
                        Exit Sub
                End Select
            Case 9 ' Anode File Save
                Select Case UCase(Get_Ext(APP_PATH))
                    Case "APF"
                    Case ""
                        APP_PATH = APP_PATH & ".apf"
                    Case Else
                        Exit Sub
                End Select
        End Select

        If APP_CANCEL <> 0 Then Exit Sub

        Select Case ACTION
            Case 0, 2
                If UCase(Right_Str(APP_PATH, 4)) <> UCase(Right_Str(EXTENSION, 4)) Then APP_PATH = APP_PATH & Right_Str(EXTENSION, 4)
                ' Stops before File_BackUp and Kill_File, so a read-only target is left untouched.
                If Ck_Readonly(APP_PATH) = True Then
                    MsgBox("The File Named " & APP_PATH & " Is Read-Only & Cannot Be Saved.", vbCritical, "LantaNia Error...")
                    Exit Sub
                End If
                ' The backup is taken before Kill_File deletes the file, so the previous contents
                ' survive a failed write.
                Call File_BackUp(APP_PATH)
                Call Set_App_Wait(-1)
                Application.DoEvents()
                Call Kill_File(APP_PATH)
                Select Case IDX
                    Case 0 ' PIPE File Save
                        Call Write_Pipe(APP_PATH)
                        ' After each write, the saved table is read back through the matching
                        ' Read_..._Prop routine. Compressor and well saves have no such step.
                        Call Read_Pipe_Prop() ' Update Properties
                    Case 5 ' FITTING File Save
                        Call Write_Fitting(APP_PATH)
                        Call Read_Fitting_Prop()
                    Case 3 ' VALVE File Save
                        Call Write_Valve(APP_PATH)
                        Call Read_Valve_Prop()
                    Case 1 ' REG File Save
                        Call Write_Reg(APP_PATH)
                        Call Read_Reg_Prop()
                    Case 6 ' RELIEF File Save
                        Call Write_Relief(APP_PATH)
                        Call Read_Rlf_Prop()
                    Case 7 ' METER File Save
                        Call Write_Meter(APP_PATH)
                        Call Read_Meter_Prop()
                    Case 8 ' EFV Save
                        Call Write_EFV(APP_PATH)
                        Call Read_EFV_Prop()
                    Case 2 ' COMPRESSOR File Save
                        Call Write_Compressor(APP_PATH)
                    Case 4 ' WELL File Save
                        Call Write_Well(APP_PATH)
                    Case 9
                        Call Write_Anode(APP_PATH)
                        Call Read_Anode_Prop()
                End Select
                Call Set_App_Wait(0)
            Case Else
                ' Records the read-only state on every open, before the table is read.
                If Ck_Readonly(APP_PATH) = True Then READ_ONLY = 1 Else READ_ONLY = 0
                Select Case IDX
                    Case 0 ' PIPE File Open
                        ' A nonzero result from a Read_ routine returns before the title and
                        ' PROP_FILE are updated.
                        If Read_Pipe(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 5 ' FITTING File Open
                        If Read_Fitting(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 3 ' VALVE File Open
                        If Read_Valve(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 1 ' REGULATOR File Open
                        If Read_Reg(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 6 ' RELIEF File Open
                        If Read_Relief(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 7 ' METER File Open
                        If Read_Meter(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 8 ' EFV File Open
                        If Read_EFV(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 2 ' COMPRESSOR PROP File Open
                        If Read_Compressor(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 4 ' WELL File Open
                        If Read_Well(START_ROW, APP_PATH) <> 0 Then Exit Sub
                    Case 9 ' Anode File Open
                        If Read_Anode(START_ROW, APP_PATH) <> 0 Then Exit Sub
                End Select
                ' Only a negative ACTION rebuilds the column layout after loading.
                If ACTION < 0 Then Call Set_Columns(IDX, 1)
        End Select
        ' A merge (ACTION 3) leaves the title and PROP_FILE unchanged, so a later save still
        ' targets the table being edited rather than the merged file.
        If ACTION <> 3 Then 'Not a TEST Open so reset
            Me.Text = "Property Table Editor - " & APP_PATH
            PROP_FILE = APP_PATH
        End If
        On Error GoTo 0
    End Sub
    Public Sub Place_Edit(ByVal GRD As DataGridView, ByRef GRD_CELL As DataGridViewCell, ByRef EDIT_LST As Object, ByRef EDIT_DAT As Object, ByRef STYLE As Short)
        Dim RECT As Rectangle

        EDIT_ROW = GRD_CELL.RowIndex
        EDIT_COL = GRD_CELL.ColumnIndex
        ' The cell's value before editing is kept in OLD_VAL alongside its coordinates.
        OLD_VAL = GRD_CELL.Value
        ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top are added to
        ' place the editor in the grid's container.
        RECT = GRD.GetCellDisplayRectangle(EDIT_COL, EDIT_ROW, True)

        Select Case STYLE
            Case 0 ' POSITION COMBO BOX
                With EDIT_LST
                    ' EDIT_LST and EDIT_DAT are late-bound Objects, so failures while positioning
                    ' are skipped and the editor is still filled and shown.
                    On Error Resume Next
                    .Left = RECT.Location.X + GRD_PROP.Left
                    .Top = RECT.Location.Y + GRD_PROP.Top
                    .Width = RECT.Width - 1
                    On Error GoTo 0
                    LST_OK = 0
                    Call Set_List(EDIT_LST, GRD_CELL.Value)
                    LST_OK = 1
                    .Visible = True
                    .Focus()
                End With
            Case 1 ' POSITION TEXT BOX
                With EDIT_DAT
                    On Error Resume Next
                    .Left = RECT.Location.X + GRD_PROP.Left
                    .Top = RECT.Location.Y + GRD_PROP.Top
                    .Width = RECT.Width - 1
                    On Error GoTo 0
                    ' The text box gets the cell's current value. SelectionLength 32000 selects
                    ' all of it, so typing replaces the whole value.
                    .Text = GRD_CELL.Value
                    .SelectionStart = 0
                    .SelectionLength = 32000
                    .Visible = True
                    .Focus()
                End With
        End Select
    End Sub
    Public Sub Add_Record(ByRef STYLE As Short)
        Dim CUR_ROW As Short
        Dim NEW_ROW As Short
        Dim COL As Short
        Dim GRD As DataGridView
        On Error Resume Next
        GRD = GRD_PROP
        ' A nonzero STYLE inserts a row above the current row. Zero appends at the end. In both
        ' cases the new row copies a neighbouring row's values.
        If STYLE <> 0 Then
            ' Insert The Record...
            CUR_ROW = GRD.CurrentRow.Index
            ' After the insert, the new row sits at CUR_ROW and the old current row moves to
            ' CUR_ROW + 1. The source is the row above, or row 1 when inserting at the top, since
            ' row 1 is the former top row. Example: current row 3 is copied from row 2.
            GRD.Rows.Insert(CUR_ROW, 1)
            If CUR_ROW > 0 Then
                NEW_ROW = CUR_ROW - 1
            Else
                NEW_ROW = 1
            End If
        Else
            ' Add The Record...
            NEW_ROW = GRD.RowCount - 1
            CUR_ROW = GRD.RowCount
            GRD.Rows.Add()
        End If
        SKIP_CLICK = 1
        With GRD
            For COL = 0 To .ColumnCount - 1
                If COL = 0 Then
                    'Leave the row number alone. It gets set below...
                Else
                    .Rows(CUR_ROW).Cells(COL).Value = .Rows(NEW_ROW).Cells(COL).Value
                End If
                ' The REC and ID cells of the new row are coloured and made read-only, so they
                ' cannot be typed over.
                Select Case GRD.Columns(COL).Name
                    Case "REC"
                        .Rows(CUR_ROW).Cells(COL).Style.BackColor = HEADER_CELL
                        .Rows(CUR_ROW).Cells(COL).ReadOnly = True
                    Case "ID"
                        .Rows(CUR_ROW).Cells(COL).Style.BackColor = Set_VB_Color(8454143)
                        .Rows(CUR_ROW).Cells(COL).ReadOnly = True
                End Select
            Next
            ' An insert shifts every later row, so all row numbers are rewritten from 1. An append
            ' needs only its own number, which equals the new RowCount.
            If STYLE <> 0 Then
                For COL = 0 To GRD.RowCount - 1
                    .Rows(COL).Cells(0).Value = COL + 1
                Next
            Else
                .Rows(CUR_ROW).Cells(0).Value = GRD.RowCount
            End If
            ' Focuses the new row's third column. The On Error Resume Next above means a grid with
            ' fewer columns just skips this.
            GRD.CurrentCell = .Rows(CUR_ROW).Cells(2)
        End With
        On Error GoTo 0
        CHANGE_MADE = 1
        SKIP_CLICK = 0
    End Sub
    Public Sub Del_Record()
        Dim CUR_ROW As Short
        Dim GRD As DataGridView
        On Error Resume Next
        GRD = GRD_PROP
        With GRD
            If .CurrentRow.Index <> -1 Then
                .Rows.RemoveAt(.CurrentRow.Index)
            Else
                Exit Sub
            End If
            ' Renumbers column 0 from 1 so the labels stay consecutive after the removal.
            For CUR_ROW = 0 To .RowCount - 1
                .Rows(CUR_ROW).Cells(0).Value = CUR_ROW + 1
            Next
        End With
        CHANGE_MADE = 1
    End Sub
    Public Sub Move_Record() ' Select The Record To Move
        Dim CUR_ROW, NEW_ROW, COL As Short
        Dim COL_NAME As String
        Dim GRD As DataGridView
        GRD = GRD_PROP
        If GRD.CurrentRow Is Nothing Then CUR_ROW = -1 Else CUR_ROW = GRD.CurrentRow.Index
        If CUR_ROW < 0 Then
            MsgBox("Select The Row To Move - Then Click The Move Icon.", MsgBoxStyle.OkOnly, "LantaNia Message...")
            Exit Sub
        End If
        MsgBox("Select The New Row Location.", MsgBoxStyle.OkOnly, "LantaNia Message...")
        APP_CANCEL = 0
        ' Waits in a DoEvents loop until the user selects a different row, or until APP_CANCEL is
        ' set elsewhere.
        Do While GRD.CurrentRow.Index = CUR_ROW
            If APP_CANCEL <> 0 Then Exit Sub
            Application.DoEvents()
        Loop
        If APP_CANCEL <> 0 Then Exit Sub
        NEW_ROW = GRD.CurrentRow.Index
        If NEW_ROW < 0 Then Exit Sub
        ' A blank row is inserted at the destination. When it lands above the source, the source
        ' shifts down one, hence CUR_ROW + 1.
        GRD.Rows.Insert(NEW_ROW, 1)
        If NEW_ROW < CUR_ROW Then CUR_ROW = CUR_ROW + 1
        SKIP_CLICK = 1
        With GRD
            ' Example: moving row 5 to row 2 inserts at 2, copies from 6, then removes 6. Moving
            ' row 2 to row 5 inserts at 5, copies from 2, then removes 2, leaving the moved row at
            ' 4, just above the row that was picked.
            For COL = 0 To .ColumnCount - 1
                If COL = 0 Then
                    'Leave the row number alone. It gets set below...
                Else
                    .Rows(NEW_ROW).Cells(COL).Value = .Rows(CUR_ROW).Cells(COL).Value
                End If
                COL_NAME = .Columns(COL).Name
                ' REC and ID cells of the moved row are coloured and locked the same way,
                ' whichever of the two columns it is.
                If COL_NAME = "REC" Or COL_NAME = "ID" Then
                    .Rows(NEW_ROW).Cells(COL).Style.BackColor = Set_VB_Color(8454143)
                    .Rows(NEW_ROW).Cells(COL).ReadOnly = True
                End If
            Next
            On Error Resume Next
            ' The source row is removed only after its values have been copied, and all row
            ' numbers are then rewritten from 1.
            .Rows.RemoveAt(CUR_ROW)
            On Error GoTo 0
            For COL = 0 To .RowCount - 1
                .Rows(COL).Cells(0).Value = COL + 1
            Next
        End With
        CHANGE_MADE = 1
        SKIP_CLICK = 0
    End Sub
    Public Sub Merge_Table(ByRef IDX As Short)
        Dim START_ROW As Short
        Dim GRD As DataGridView
        GRD = GRD_PROP
        ' Yes inserts the merged rows at the selected row, or at 0 when none is selected. No
        ' appends after the last row. Cancel leaves the table alone.
        Dim RESP As Short = MsgBox("Insert At Currently Selected Row Location (Yes) Or Add To End Of Table (No).", vbQuestion + vbYesNoCancel, "LantaNia Message...")
        Select Case RESP
            Case MsgBoxResult.Cancel
                Exit Sub
            Case MsgBoxResult.Yes
                START_ROW = GRD.CurrentRow.Index
                If START_ROW < 0 Then START_ROW = 0
            Case MsgBoxResult.No
                START_ROW = GRD.RowCount
        End Select
        ' ACTION 3 opens a file through File_IO and reads it into the grid from START_ROW, without
        ' changing the window title or PROP_FILE.
        Call Lookup_IO(3, IDX, START_ROW, "")
        CHANGE_MADE = 1
    End Sub

End Class
