Partial Class ViewProp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Output is a random-access file of fixed-length records: record 1 is a header and record n+1
    ''' holds grid row n. Both reading routines expect this layout when they skip record 1. Errors
    ''' while opening or writing are ignored until the file is closed, and then reported.
    ''' </summary>
    Public Sub Write_Pipe(ByRef FILENAME As String)
        '^ - REWRITE ALL RECORDS - DISPLAY FLAGS - PIPE PROPERTIES
        Dim RCOUNT As Short
        Dim I As Short, NEW_REC As Short, TFILE As Short
        Dim PLINE As DATA_PROP_GC60.PLUT_DATA = New DATA_PROP_GC60.PLUT_DATA
        Dim SEPSTR As String, STATUS As String, LINE_STR As String
        With GRD_PROP
            RCOUNT = 0
            SEPSTR = FNCT_APP.Init_Str(4)
            '^ - OPEN RANDOM FILE
            On Error Resume Next
            TFILE = FreeFile()
            ' The record length is the size of PLINE, the same length the readers pass, so the
            ' file length divided by it gives the record count.
            FileOpen(TFILE, FILENAME, OpenMode.Random,,, Len(PLINE))
            '^ - ENTER FILE VERSION AND STATUS
            STATUS = Format(LOCKED, "")
            LINE_STR = "GC.6.0"
            ' The header reuses the TYPE field to carry the format tag "GC.6.0", then the
            ' separator, then the lock status.
            PLINE.TYPE = LINE_STR & SEPSTR & STATUS
            ' FilePut without a record number writes at the current position, so the header lands
            ' in record 1 and each row follows in grid order.
            FilePut(TFILE, PLINE)
            NEW_REC = 0
            '^ - SCAN DATA GRID AND SAVE PIPE RECORDS TO DISK
            For I = 0 To .RowCount - 1
                ' Only a cell reading yes, in any letter case, is stored as 1; "No", a blank or
                ' any other text is stored as 0. SIZE_OK below follows the same rule.
                Select Case UCase(MakeStr(.Rows(I).Cells("DISPLAY").Value))
                    Case "YES"
                        PLINE.DISPLAY = 1
                    Case Else
                        PLINE.DISPLAY = 0
                End Select
                PLINE.TYPE = MakeCStr(.Rows(I).Cells("ST_CODE").Value)
                PLINE.MTRL = MakeCStr(.Rows(I).Cells("MATERIAL").Value)
                PLINE.SIZE = MakeCStr(.Rows(I).Cells("NOM_SIZE").Value)
                Select Case UCase(MakeStr(.Rows(I).Cells("SIZE_OK").Value))
                    Case "YES"
                        PLINE.OPTI = 1
                    Case Else
                        PLINE.OPTI = 0
                End Select
                ' The group is derived from the material text rather than read from a grid column.
                PLINE.GROUP = New_Pipe_Group(PLINE.MTRL)
                PLINE.OD = CVal(.Rows(I).Cells("OD").Value)
                PLINE.T = CVal(.Rows(I).Cells("WALL_T").Value)
                PLINE.ID = CVal(.Rows(I).Cells("ID").Value)
                PLINE.R = CVal(.Rows(I).Cells("WALL_R").Value)
                PLINE.DUS = MakeCStr(.Rows(I).Cells("DUS").Value)
                ' The numeric factor DU is computed from the DUS text by Calc_Fact, so only the
                ' text lives in the grid and the factor is rebuilt on every save.
                PLINE.DU = Calc_Fact("DUS", PLINE.DUS, 0.0)
                PLINE.E = CVal(.Rows(I).Cells("EFF").Value)
                PLINE.SMYS = CVal(.Rows(I).Cells("SMYS").Value)
                PLINE.SUS = MakeCStr(.Rows(I).Cells("SUS").Value)
                PLINE.DESC = MakeCStr(.Rows(I).Cells("DESC").Value)
                PLINE.REF = MakeCStr(.Rows(I).Cells("REF").Value)
                PLINE.SPEC = MakeCStr(.Rows(I).Cells("SPEC").Value)
                NEW_REC = NEW_REC + 1
                FilePut(TFILE, PLINE)
            Next I
            '^ - CLOSE RANDOM FILE
            FileClose(TFILE)
            If Err.Number <> 0 Then MsgBox("Pipe Property Table Could Not Be Saved.", MsgBoxStyle.Critical, "LantaNia Error...")
            On Error GoTo 0
        End With
    End Sub

    ''' <summary>
    ''' IDX picks the subfolder of SPEC_PATH and the file name comes from the SPEC cell of the
    ''' current row, so a current row must exist. For IDX 3 and a name x.pdf the path is SPEC_PATH
    ''' &amp; "valve\x.pdf".
    ''' </summary>
    Public Sub View_Spec(ByRef IDX As Short)
        '^ - LANCH MATERIAL SPECIFICATION
        Dim SPEC_FILE As String, SPEC_NAME As String
        Dim RET_CODE As Short, FLAG As Short
        SPEC_FILE = "" : SPEC_NAME = ""
        With GRD_PROP
            SPEC_NAME = MakeStr(.Rows(.CurrentRow.Index).Cells("SPEC").Value)
            If SPEC_NAME = "" Then MsgBox("No Specification File Assigned To The Selected Record.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
            Select Case IDX
                Case 0 : SPEC_FILE = SPEC_PATH & "pipe\" & SPEC_NAME
                Case 1 : SPEC_FILE = SPEC_PATH & "regulator\" & SPEC_NAME
                Case 2 : SPEC_FILE = SPEC_PATH & "compressor\" & SPEC_NAME
                Case 3 : SPEC_FILE = SPEC_PATH & "valve\" & SPEC_NAME
                Case 4 : SPEC_FILE = SPEC_PATH & "well\" & SPEC_NAME
                Case 5 : SPEC_FILE = SPEC_PATH & "fitting\" & SPEC_NAME
                Case 6 : SPEC_FILE = SPEC_PATH & "relief\" & SPEC_NAME
                Case 7 : SPEC_FILE = SPEC_PATH & "meter\" & SPEC_NAME
                Case 8 : SPEC_FILE = SPEC_PATH & "efv\" & SPEC_NAME
                Case 9
            End Select
            If SPEC_FILE = "" Then MsgBox("No Specification Assigned.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
            '^ - CHECK EXISTENCE AND DISPLAY SPECIFICATION
            FLAG = 0
            ' File_Ck decides whether the path exists before the shell is asked to open it.
            If File_Ck(SPEC_FILE, FLAG) Then
                On Error Resume Next
                ' ShellExecute with the OPEN verb hands the file to the program associated with
                ' its type, using show command 1 for a normal window. A return of 32 or less means
                ' it failed, and the next test reports that.
                RET_CODE = ShellExecute(My.Forms.LantaNia.Handle.ToInt32, "OPEN", SPEC_FILE, "", "", 1)
                On Error GoTo 0
                If RET_CODE <= 32 Then MsgBox("An Error Occurred While Trying To Display The Specification (" & SPEC_FILE & ").", MsgBoxStyle.Critical, "LantaNia Error...")
            Else
                MsgBox("The Specification Named (" & SPEC_FILE & ") Could Not Be Found.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds one text block from the visible cells, with tabs between cells and LINEFEED at the
    ''' end of each row, then replaces the clipboard text with it.
    ''' </summary>
    Public Sub Save_To_Clipboard()
        '^ - ENTIRE TABLE IS PLACED IN THE CLIPBOARD
        Dim I As Short, J As Short
        Dim LINE_STR As String
        '^ - EMPTY THE CLIPBOARD
        LINE_STR = ""
        With My.Computer.Clipboard
            .Clear()
        End With
        With GRD_PROP
            Set_App_Wait(-1)
            For I = 0 To .RowCount - 1
                ' The loop stops one column early, and when it ends J equals ColumnCount - 1. With
                ' five columns the loop covers 0 to 3 and the test below handles column 4, ending
                ' the row with LINEFEED instead of a tab.
                For J = 0 To .ColumnCount - 2
                    If .Columns(J).Visible Then LINE_STR = LINE_STR & .Rows(I).Cells(J).Value & vbTab
                Next J
                If .Columns(J).Visible Then
                    LINE_STR = LINE_STR & .Rows(I).Cells(J).Value & LINEFEED
                Else
                    LINE_STR = LINE_STR & LINEFEED
                End If
            Next I
            If Len(LINE_STR) Then My.Computer.Clipboard.SetText(LINE_STR)
            Set_App_Wait(0)
            MsgBox("The Property Table Contents Have Been Saved To The Clipboard.", MsgBoxStyle.Information, "LantaNia Message...")
        End With
    End Sub

    ''' <summary>
    ''' Each clipboard line becomes a new row inserted at the current row index, pushing the current
    ''' row and those below it down. With an empty grid, insertion starts at row 0.
    ''' </summary>
    Public Sub Paste_From_Clipboard(ByRef IDX As Short)
        '^ - "DO NOT" OVER-WRITE DATA FROM THE CURRENT LINE DOWN - INSERT DATA FROM CLIPBOARD AS NEW LINES
        Dim LINE_STR As String, TSTR As String
        Dim STR_LEN As Integer
        Dim BUFF_NUMB(100) As Short
        Dim PNT, I, FLAG As Short, CNT, IROW, NEXT_ROW, NUMB_DITEMS As Short
        '^ - CHECK TO SEE IF THE STRING CONTAINS A BREAK POINT
        With GRD_PROP
            LINE_STR = ""
            PNT = 0
            If .Rows.Count > 0 Then
                CNT = .CurrentRow.Index
            Else
                CNT = 0
            End If
            IROW = CNT
            FLAG = 1
            '^ - DISPLAY WAIT MESSAGE
            Set_App_Wait(True)
            On Error Resume Next
            LINE_STR = My.Computer.Clipboard.GetText
            '^ - PARSE DATA FROM THE CLIPBOARD
LN_ANAL:
            ' A line break splits off one line, and the rest resumes two characters past where
            ' LINEFEED starts. PNT = 1 means more text remains to parse after this line.
            STR_LEN = InStr(LINE_STR, LINEFEED)
            If STR_LEN Then
                '^ - SAVE THE NEXT DATA STORED IN THE STRING BUFFER TO "TSTR" AND REMOVE IT FROM THE BUFFER
                TSTR = Left_Str(LINE_STR, STR_LEN - 1)
                LINE_STR = Mid(LINE_STR, STR_LEN + 2)
                If Len(LINE_STR) Then PNT = 1 Else PNT = 0
            Else
                ' Text without a break is taken as the last line. With no text left at all, the
                ' message is shown and control jumps to CLIP_EXIT.
                If Len(LINE_STR) Then TSTR = LINE_STR Else MsgBox("The Clipboard Is Empty.", MsgBoxStyle.Critical, "LantaNia Warning...") : GoTo CLIP_EXIT
                PNT = 0
            End If
            '^ - CHECK EACH TAB THAT IS FOUND AND STORE THE POSITION
            NUMB_DITEMS = 0
            For I = 1 To Len(TSTR)
                If Mid(TSTR, I, 1) = vbTab Then NUMB_DITEMS = NUMB_DITEMS + 1 : BUFF_NUMB(NUMB_DITEMS) = I
            Next I
            NUMB_DITEMS = NUMB_DITEMS + 1
            BUFF_NUMB(NUMB_DITEMS) = Len(TSTR) + 1
            '^ - INSERT NEW LINE AFTER ROW CONTAINING CURRENT CELL - COPY FIRST ROW TO THE NEW LINE IF DESIRED
            If FLAG Then
                FLAG = 0
                '^ - IF NUMBER OF DATA ITEMS TO BE PASTED DOES NOT EQUAL THE NUMBER OF COLUMNS THEN WARN USER
                If Not NUMB_DITEMS = .ColumnCount - 1 Then If MsgBox("The Number Of Data Items To Be Pasted (Inserted) Is Different Than The Number Of Data Items In The Current Property Table - Continue...", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") = MsgBoxResult.No Then GoTo CLIP_CANCEL
            End If
            .Rows.Insert(IROW)
            NEXT_ROW = 1
            ' Item i runs from NEXT_ROW up to one before BUFF_NUMB(i) and goes to column i. In the
            ' example above the items are "a" (from 1 for 1), "bc" (from 3 for 2) and "d" (from 6
            ' for 1).
            For I = 1 To NUMB_DITEMS
                .Rows(IROW).Cells(I).Value = Mid(TSTR, NEXT_ROW, BUFF_NUMB(I) - NEXT_ROW)
                NEXT_ROW = BUFF_NUMB(I) + 1
            Next I
            ' Pasted rows are marked with the same back color the reading routines give the ID
            ' cell; for IDX 0 the ID cell is colored too.
            .Rows(IROW).Cells(0).Style.BackColor = Set_VB_Color(8454143)
            Select Case IDX
                Case 0 : .Rows(IROW).Cells("ID").Style.BackColor = Set_VB_Color(8454143)
                Case Else
            End Select
            '^ - CHECK LINE FOR LINEFEEDS
            IROW = IROW + 1
            ' IROW has moved down one, so the next line lands below the previous one and clipboard
            ' order is kept.
            If PNT Then GoTo LN_ANAL
            '^ - RENUMBER ALL RECORDS CURRENTLY IN THE PROPERTY TABLE
            For I = 0 To .RowCount - 1
                ' Inserted rows shift the rows below them, so every record number is rewritten
                ' from the row position.
                .Rows(I).Cells(0).Value = I + 1
            Next I
' A finished paste and an empty clipboard both reach here and mark the table changed. A No to the
' column-count warning jumps past this to CLIP_CANCEL instead.
CLIP_EXIT:
            '^ - CHANGES HAVE BEEN MADE TO THE PROPERTY TABLE
            CHANGE_MADE = 1
        End With
CLIP_CANCEL:
        Set_App_Wait(0)
        On Error GoTo 0
    End Sub

    Public Sub Swap_YesNo()
        '^ - SELECT ONE COLUMN - SWAP "yes" AND "no" IN ALL RECORDS
        Dim I As Short
        Dim CNAME As String
        If MsgBox("Right-Click The Column Heading Of The Item To Change.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "LantaNia Message...") = MsgBoxResult.Cancel Then Exit Sub
        ' The wait loop pumps window messages with DoEvents and has no other exit, so the routine
        ' continues only once HILIT_COL has been given a value of zero or more.
        HILIT_COL = -1
        Do While HILIT_COL < 0
            System.Windows.Forms.Application.DoEvents()
        Loop
        With GRD_PROP
            ' Only columns named DISPLAY or SIZE_OK are acted on; any other choice returns without
            ' change and leaves CHANGE_MADE as it was.
            If HILIT_COL > .ColumnCount Then Exit Sub
            If HILIT_COL < 0 Then Exit Sub
            '^ - SET COLUMN - VALID FOR "DISPLAY" AND "SIZE_OK"
            CNAME = UCase(.Columns(HILIT_COL).Name)
            Select Case CNAME
                Case "DISPLAY", "SIZE_OK"
                Case Else : Exit Sub
            End Select
            '^ - CYCLE THROUGH ALL RECORDS
            With GRD_PROP
                For I = 0 To .RowCount - 1
                    ' The test is exact: only "No" becomes "Yes", and every other value, including
                    ' "Yes", a blank or "no", becomes "No".
                    If .Rows(I).Cells(CNAME).Value = "No" Then
                        .Rows(I).Cells(CNAME).Value = "Yes"
                    Else
                        .Rows(I).Cells(CNAME).Value = "No"
                    End If
                Next I
            End With
        End With
        CHANGE_MADE = 1
    End Sub

    Public Sub Swap_Yes()
        '^ - SELECT ONE COLUMN - SET EVERY "yes" TO "no"
        Dim I As Short
        Dim CNAME As String
        If MsgBox("Right-Click The Column Heading Of The Item To Change.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "LantaNia Message...") = MsgBoxResult.Cancel Then Exit Sub
        HILIT_COL = -1
        Do While HILIT_COL < 0
            System.Windows.Forms.Application.DoEvents()
        Loop
        With GRD_PROP
            If HILIT_COL > .ColumnCount Then Exit Sub
            If HILIT_COL < 0 Then Exit Sub
            '^ - SET COLUMN - VALID FOR "DISPLAY" AND "SIZE_OK"
            CNAME = UCase(.Columns(HILIT_COL).Name)
            Select Case CNAME
                Case "DISPLAY", "SIZE_OK"
                Case Else : Exit Sub
            End Select
            '^ - CYCLE THROUGH ALL RECORDS
            With GRD_PROP
                For I = 0 To .RowCount - 1
                    ' Only cells holding exactly "Yes" change; "No", blanks and other spellings
                    ' stay as they are, so afterwards no cell in the column reads "Yes".
                    If .Rows(I).Cells(CNAME).Value = "Yes" Then
                        .Rows(I).Cells(CNAME).Value = "No"
                    End If
                Next I
            End With
        End With
        CHANGE_MADE = 1
    End Sub

    ''' <summary>
    ''' Moves right one column and wraps to column 1 of the next row, so wrapping never enters
    ''' column 0. From the last cell of the last row, focus passes to the next control on the form.
    ''' With five columns, row 2 column 4 goes to row 3 column 1.
    ''' </summary>
    Public Sub Next_Cell(ByVal GRD As DataGridView, ByVal ROW As Short, ByVal COL As Short)
        '^ - SELECT THE NEXT CELL - AT THE END OF A ROW SELECT COLUMN 1 ON THE NEXT ROW - SKIP LOCKED CELLS
        With GRD
NEXT_CELL:
            If COL < .ColumnCount - 1 Then
                '^ - SELECT NEXT COLUMN
                COL = COL + 1
            Else
                '^ - NEW ROW
                If ROW < .RowCount - 1 Then
                    COL = 1
                    ROW = ROW + 1
                Else
                    SelectNextControl(GRD, True, True, True, True)
                    Exit Sub
                End If
            End If
            '^ - SKIP INVISIBLE COLUMNS
            If Not .Columns(COL).Visible Then GoTo NEXT_CELL
            '^ - SELECT THE DESIRED CELL
            Dim CELL As DataGridViewCell = GRD.Item(COL, ROW)
            ' Hidden columns and read-only cells, such as the ID and REC cells the readers lock,
            ' send control back to NEXT_CELL. The loop therefore ends on an editable cell or
            ' leaves the grid.
            If CELL.ReadOnly Or Not CELL.Visible Then GoTo NEXT_CELL
            .CurrentCell = CELL
        End With
    End Sub

    ''' <summary>
    ''' Reads fixed-length records laid out as Write_Pipe writes them. START_ROW -1 clears the grid
    ''' and fills it from row 0. Any other value places records from that row on, inserting new rows
    ''' unless START_ROW equals the last row index, in which case the grid grows by setting
    ''' RowCount.
    ''' </summary>
    Public Sub Read_Pipe_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
        '^ - READS IN GC.60 PIPE DATA - STARTS AT THE LINE # = START_ROW
        Dim LBOX As DATA_PROP_GC60.PLUT_DATA = New DATA_PROP_GC60.PLUT_DATA
        Dim SETFLG, I, TFILE, RCNT, NEXT_ROW As Short
        Dim DSTR As String
        SETFLG = 0 : DSTR = ""
        LBOX = PIPE(0)
        '^ - OPEN RANDOM FILE
        On Error Resume Next
        TFILE = FreeFile()
        ' The record count is the file length divided by this record length; a file of three
        ' records yields rows from records 2 and 3 only.
        FileOpen(TFILE, FILE_NAME, OpenMode.Random,,, Len(LBOX))
        '^ - COMPUTE THE # OF RECORDS
        RCNT = LOF(TFILE) / Len(LBOX)
        '^ - CHECK INSERT OPTION
        If START_ROW = -1 Then
            '^ - CLEAR THE DATA GRID
            GRD_PROP.Rows.Clear()
            NEXT_ROW = 0
        Else
            NEXT_ROW = START_ROW
            If Not NEXT_ROW = GRD_PROP.RowCount - 1 Then SETFLG = 1
        End If
        '^ - FIRST RECORD
        FileGet(TFILE, LBOX, 1)
        '^ - ADD NEXT LINE TO GRID
        For I = 2 To RCNT
            ' Record 1 is the header and is read but not shown. Each pass reads record I, so grid
            ' rows come from records 2 through RCNT.
            FileGet(TFILE, LBOX, I)
            If SETFLG Then GRD_PROP.Rows.Insert(NEXT_ROW) Else GRD_PROP.RowCount = NEXT_ROW + 1
            GRD_PROP.Rows(NEXT_ROW).Cells("REC").Value = NEXT_ROW + 1
            ' DISPLAY and OPTI map 0 to "No" and 1 to "Yes"; any other value leaves DSTR as it was
            ' set for the previous cell.
            Select Case LBOX.DISPLAY
                Case 0
                    DSTR = "No"
                Case 1
                    DSTR = "Yes"
            End Select
            GRD_PROP.Rows(NEXT_ROW).Cells("DISPLAY").Value = DSTR
            GRD_PROP.Rows(NEXT_ROW).Cells("ST_CODE").Value = MakeStr(LBOX.TYPE)
            GRD_PROP.Rows(NEXT_ROW).Cells("MATERIAL").Value = MakeStr(LBOX.MTRL)
            GRD_PROP.Rows(NEXT_ROW).Cells("NOM_SIZE").Value = MakeStr(LBOX.SIZE)
            Select Case LBOX.OPTI
                Case 0
                    DSTR = "No"
                Case 1
                    DSTR = "Yes"
            End Select
            GRD_PROP.Rows(NEXT_ROW).Cells("SIZE_OK").Value = DSTR
            GRD_PROP.Rows(NEXT_ROW).Cells("OD").Value = LBOX.OD
            GRD_PROP.Rows(NEXT_ROW).Cells("WALL_T").Value = LBOX.T
            GRD_PROP.Rows(NEXT_ROW).Cells("ID").Value = LBOX.ID
            GRD_PROP.Rows(NEXT_ROW).Cells("WALL_R").Value = LBOX.R
            GRD_PROP.Rows(NEXT_ROW).Cells("DUS").Value = MakeStr(LBOX.DUS)
            GRD_PROP.Rows(NEXT_ROW).Cells("EFF").Value = LBOX.E
            GRD_PROP.Rows(NEXT_ROW).Cells("SMYS").Value = LBOX.SMYS
            GRD_PROP.Rows(NEXT_ROW).Cells("SUS").Value = MakeStr(LBOX.SUS)
            GRD_PROP.Rows(NEXT_ROW).Cells("DESC").Value = MakeStr(LBOX.DESC)
            GRD_PROP.Rows(NEXT_ROW).Cells("REF").Value = MakeStr(LBOX.REF)
            GRD_PROP.Rows(NEXT_ROW).Cells("SPEC").Value = MakeStr(LBOX.SPEC)
            ' The ID cell is colored and locked, and REC is locked too, so Next_Cell passes over
            ' both while tabbing.
            GRD_PROP.Rows(NEXT_ROW).Cells("ID").Style.BackColor = Set_VB_Color(8454143)
            GRD_PROP.Rows(NEXT_ROW).Cells("ID").ReadOnly = True
            GRD_PROP.Rows(NEXT_ROW).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(NEXT_ROW).Cells("REC").ReadOnly = True
            NEXT_ROW = NEXT_ROW + 1
        Next I
        '^ - CLOSE RANDOM FILE
        FileClose(TFILE)
        On Error GoTo 0
        '^ - UPDATE LINE #
        If SETFLG Then
            ' Inserting shifts the rows below the insertion point, so every record number in
            ' column 0 is rewritten; appending already numbers rows in order.
            For I = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(I).Cells(0).Value = I + 1
            Next I
        End If
    End Sub

    ''' <summary>
    ''' Uses the same record layout and loading steps as Read_Pipe_GC60, except that the DUS and SUS
    ''' texts pass through Convert_Legacy_Units before they reach the grid.
    ''' </summary>
    Public Sub Read_Pipe_GC52(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
        '^ - READS IN GC.52 PIPE DATA - STARTS AT THE LINE # = START_ROW
        Dim LBOX As DATA_PROP_GC60.PLUT_DATA = New DATA_PROP_GC60.PLUT_DATA
        Dim SETFLG, I, TFILE, RCNT, NEXT_ROW As Short
        Dim DSTR As String
        SETFLG = 0 : DSTR = ""
        LBOX = PIPE(0)
        '^ - OPEN RANDOM FILE
        TFILE = FreeFile()
        FileOpen(TFILE, FILE_NAME, OpenMode.Random,,, Len(LBOX))
        '^ - COMPUTE THE # OF RECORDS
        RCNT = LOF(TFILE) / Len(LBOX)
        '^ - CHECK INSERT OPTION
        If START_ROW = -1 Then
            '^ - CLEAR THE DATA GRID
            GRD_PROP.Rows.Clear()
            NEXT_ROW = 0
        Else
            NEXT_ROW = START_ROW
            If Not NEXT_ROW = GRD_PROP.RowCount - 1 Then SETFLG = 1
        End If
        '^ - FIRST RECORD
        FileGet(TFILE, LBOX, 1)
        '^ - ADD NEXT LINE TO GRID
        For I = 2 To RCNT
            FileGet(TFILE, LBOX, I)
            If SETFLG Then GRD_PROP.Rows.Insert(NEXT_ROW) Else GRD_PROP.RowCount = NEXT_ROW + 1
            GRD_PROP.Rows(NEXT_ROW).Cells("REC").Value = NEXT_ROW + 1
            Select Case LBOX.DISPLAY
                Case 0
                    DSTR = "No"
                Case 1
                    DSTR = "Yes"
            End Select
            GRD_PROP.Rows(NEXT_ROW).Cells("DISPLAY").Value = DSTR
            GRD_PROP.Rows(NEXT_ROW).Cells("ST_CODE").Value = MakeStr(LBOX.TYPE)
            GRD_PROP.Rows(NEXT_ROW).Cells("MATERIAL").Value = MakeStr(LBOX.MTRL)
            GRD_PROP.Rows(NEXT_ROW).Cells("NOM_SIZE").Value = MakeStr(LBOX.SIZE)
            Select Case LBOX.OPTI
                Case 0
                    DSTR = "No"
                Case 1
                    DSTR = "Yes"
            End Select
            GRD_PROP.Rows(NEXT_ROW).Cells("SIZE_OK").Value = DSTR
            GRD_PROP.Rows(NEXT_ROW).Cells("OD").Value = LBOX.OD
            GRD_PROP.Rows(NEXT_ROW).Cells("WALL_T").Value = LBOX.T
            GRD_PROP.Rows(NEXT_ROW).Cells("ID").Value = LBOX.ID
            GRD_PROP.Rows(NEXT_ROW).Cells("WALL_R").Value = LBOX.R
            GRD_PROP.Rows(NEXT_ROW).Cells("DUS").Value = Convert_Legacy_Units(MakeStr(LBOX.DUS))
            GRD_PROP.Rows(NEXT_ROW).Cells("EFF").Value = LBOX.E
            GRD_PROP.Rows(NEXT_ROW).Cells("SMYS").Value = LBOX.SMYS
            GRD_PROP.Rows(NEXT_ROW).Cells("SUS").Value = Convert_Legacy_Units(MakeStr(LBOX.SUS))
            GRD_PROP.Rows(NEXT_ROW).Cells("DESC").Value = MakeStr(LBOX.DESC)
            GRD_PROP.Rows(NEXT_ROW).Cells("REF").Value = MakeStr(LBOX.REF)
            GRD_PROP.Rows(NEXT_ROW).Cells("SPEC").Value = MakeStr(LBOX.SPEC)
            GRD_PROP.Rows(NEXT_ROW).Cells("ID").Style.BackColor = Set_VB_Color(8454143)
            GRD_PROP.Rows(NEXT_ROW).Cells("ID").ReadOnly = True
            GRD_PROP.Rows(NEXT_ROW).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(NEXT_ROW).Cells("REC").ReadOnly = True
            NEXT_ROW = NEXT_ROW + 1
        Next I
        '^ - CLOSE RANDOM FILE
        FileClose(TFILE)
        On Error GoTo 0
        '^ - UPDATE LINE #
        If SETFLG Then
            For I = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(I).Cells(0).Value = I + 1
            Next I
        End If
    End Sub
End Class
