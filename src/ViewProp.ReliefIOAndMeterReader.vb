Partial Friend Class ViewProp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the table header, chooses the reader that matches its version and applies the stored
    ''' lock flag. It returns 0 when rows were loaded or the file is missing, and -1 for an unknown
    ''' format. When the file does not exist, the grid is not touched here and the caller still gets
    ''' 0, the same value as a successful load.
    ''' </summary>
    Public Function Read_Relief(ByRef START_ROW As Int16, ByRef FILE_NAME As String) As Int16
        Dim p_file As String
        Dim ver_str As String
        Dim RLF_LINE() As String
        Dim EX As Exception
        Dim LOCK_VAL As String = "0"
        Dim RES As Int16 = 0

        If Not My.Computer.FileSystem.FileExists(FILE_NAME) Then
            MsgBox("Relief Valve Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Return (RES) : Exit Function
        End If

        ' The extension alone decides how the header is parsed: LST files are peeked, and every
        ' other extension is read as fixed-width fields.
        p_file = FNCT_FILE.Get_Ext(FILE_NAME)

        Using RLF_TABLE As New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)
            With RLF_TABLE
                If UCase(p_file) <> "LST" Then
                    .TextFieldType = FileIO.FieldType.FixedWidth
                    ' The first ten characters are the version text and the eleventh is the lock
                    ' digit, the layout that Write_Relief builds in the header's TYPE field.
                    .FieldWidths = {10, 1}

                    Try
                        RLF_LINE = .ReadFields
                        ver_str = FNCT_APP.MakeStr(RLF_LINE(0))
                        LOCK_VAL = RLF_LINE(1)
                    Catch EX
                        ' An unreadable header falls through to the unsupported-format branch
                        ' below, because "" matches no case.
                        ver_str = ""
                    End Try

                Else  'it is a generic *.Lst file
                    ' PeekChars reads without consuming, and only "GC42" is accepted below.
                    ' LOCK_VAL stays "0", so tables loaded from LST files always end up unlocked.
                    ver_str = .PeekChars(4)
                End If
            End With
        End Using

        Select Case ver_str
            Case "GC.6.0"
                ' The wait state set here is cleared at EXIT1 on every path that reaches the
                ' Select.
                FNCT_APP.Set_App_Wait(-1)
                Call Read_Rlf_GC60(START_ROW, FILE_NAME)
            Case "GC.5.3", "GC.5.2"
                FNCT_APP.Set_App_Wait(-1)
                Call Read_Rlf_GC53(START_ROW, ver_str, FILE_NAME)
            Case "GC42"
                FNCT_APP.Set_App_Wait(-1)
                Call Read_Rlf_GC40(START_ROW, FILE_NAME)
            Case Else
                MsgBox("Unsupported Relief Valve Property Table Format.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                ' The jump skips Set_Lock, so an unsupported file leaves the current lock state
                ' unchanged.
                RES = -1 : GoTo EXIT1
        End Select

        ' Val turns the single lock character into a number, and a non-digit character gives 0.
        Call Set_Lock(Val(LOCK_VAL))

EXIT1:
        FNCT_APP.Set_App_Wait(0)

        Return (RES)
    End Function

    ' Read_Relief Procedures
    Public Sub Read_Rlf_GC60(ByRef START_ROW As Int16, Optional ByRef FILE_NAME As String = "")
        ' Reads GC.6.0 random-access records into the grid, either replacing its rows or merging
        ' them in at START_ROW. Unit strings are kept as stored, with no legacy conversion.
        Dim RLF_REC As DATA_PROP_GC60.RVLUT_DATA = Nothing
        Dim DISPLAY_VAL As String
        Dim I, F, COUNTER, ROW_NUM, ROW_INS, RLF_ROWS As Int16

        ROW_INS = 0 : DISPLAY_VAL = ""
        RLF_REC = FNCT_PROP.RLF(0)

        ' From here on, a failing statement is skipped and execution continues, so an unreadable
        ' record or a bad cell write does not stop the rest of the load.
        On Error Resume Next

        F = FreeFile()
        FileOpen(F, FILE_NAME, OpenMode.Random, , , Len(RLF_REC))
        ' Record count comes from file length, e.g. a 1000-byte file with 250-byte records gives 4
        ' records: one header and three data rows.
        RLF_ROWS = LOF(F) \ Len(RLF_REC)

        ' -1 means replace the whole table. Any other value is a merge: rows are inserted at
        ' START_ROW, or appended when START_ROW is the last row index.
        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear() : ROW_NUM = 0
        Else
            ROW_NUM = START_ROW
            ' Append example: with RowCount 5 and START_ROW 4, the first record goes into row 4
            ' without changing RowCount, and the next one raises RowCount to 6.
            If ROW_NUM <> GRD_PROP.RowCount - 1 Then ROW_INS = 1
        End If

        ' Record 1 is the header written by Write_Relief, so it is read and discarded, and the
        ' data rows start at record 2.
        FileGet(F, RLF_REC, 1)

        For I = 2 To RLF_ROWS
            FileGet(F, RLF_REC, I)

            If ROW_INS <> 0 Then
                ' Insert pushes the existing rows down, which leaves their REC numbers stale until
                ' the renumbering pass after the loop.
                GRD_PROP.Rows.Insert(ROW_NUM)
            Else
                ' Setting RowCount to ROW_NUM + 1 grows the grid by exactly one row for each
                ' record read after the first.
                GRD_PROP.RowCount = ROW_NUM + 1
            End If

            GRD_PROP.Rows(ROW_NUM).Cells("REC").Value = ROW_NUM + 1

            With RLF_REC
                ' A DISPLAY value other than 0 or 1 leaves DISPLAY_VAL as the previous row's text,
                ' or "" for the first row.
                Select Case .DISPLAY
                    Case 0 : DISPLAY_VAL = "No"
                    Case 1 : DISPLAY_VAL = "Yes"
                End Select

                GRD_PROP.Rows(ROW_NUM).Cells("DISPLAY").Value = DISPLAY_VAL
                GRD_PROP.Rows(ROW_NUM).Cells("ST_CODE").Value = FNCT_APP.MakeStr(.TYPE)
                GRD_PROP.Rows(ROW_NUM).Cells("MAKE").Value = FNCT_APP.MakeStr(.MAKE)
                GRD_PROP.Rows(ROW_NUM).Cells("MODEL").Value = FNCT_APP.MakeStr(.MODEL)

                GRD_PROP.Rows(ROW_NUM).Cells("SIZE").Value = FNCT_APP.MakeStr(.BODY)
                GRD_PROP.Rows(ROW_NUM).Cells("ORF").Value = FNCT_APP.MakeStr(.ORIFICE)
                ' The numeric equation code is turned into display text using the GC.6.0 mapping.
                ' Write_Relief reverses this with Get_Rlf_Code.
                GRD_PROP.Rows(ROW_NUM).Cells("RLF_EQ").Value = FNCT_PROP.Get_Rlf_Str(.EQ, "GC.6.0")

                GRD_PROP.Rows(ROW_NUM).Cells("DIN").Value = .D_IN
                GRD_PROP.Rows(ROW_NUM).Cells("DOUT").Value = .D_OUT
                GRD_PROP.Rows(ROW_NUM).Cells("AREA").Value = .A
                GRD_PROP.Rows(ROW_NUM).Cells("CV").Value = .CV
                GRD_PROP.Rows(ROW_NUM).Cells("P_1").Value = .P1
                GRD_PROP.Rows(ROW_NUM).Cells("P_2").Value = .P2
                GRD_PROP.Rows(ROW_NUM).Cells("P_3").Value = .P3
                GRD_PROP.Rows(ROW_NUM).Cells("DP_MIN").Value = .DP_MIN
                GRD_PROP.Rows(ROW_NUM).Cells("RESET").Value = .DP_RESET
                GRD_PROP.Rows(ROW_NUM).Cells("PIN").Value = .PI_MAX
                GRD_PROP.Rows(ROW_NUM).Cells("PSET_MAX").Value = .PO_MAX
                GRD_PROP.Rows(ROW_NUM).Cells("PSET_MIN").Value = .PO_MIN
                GRD_PROP.Rows(ROW_NUM).Cells("PUS").Value = FNCT_APP.MakeStr(.PUS)
                GRD_PROP.Rows(ROW_NUM).Cells("DUS_RLF").Value = FNCT_APP.MakeStr(.AUS)
                GRD_PROP.Rows(ROW_NUM).Cells("DESC").Value = FNCT_APP.MakeStr(.DESC)
                GRD_PROP.Rows(ROW_NUM).Cells("REF").Value = FNCT_APP.MakeStr(.REF)
                GRD_PROP.Rows(ROW_NUM).Cells("SPEC").Value = FNCT_APP.MakeStr(.SPEC)

                ' REC is a generated row number, so it is shown with the header colour and locked
                ' against editing.
                GRD_PROP.Rows(ROW_NUM).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
                GRD_PROP.Rows(ROW_NUM).Cells("REC").ReadOnly = True

                ROW_NUM = ROW_NUM + 1
            End With
        Next I

        FileClose(F)

        On Error GoTo 0

        ' After an insert, every row is renumbered 1..RowCount through column 0 so that the
        ' numbering stays continuous.
        If ROW_INS <> 0 Then
            For COUNTER = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(COUNTER).Cells(0).Value = COUNTER + 1
            Next COUNTER
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Reads GC.5.2 and GC.5.3 tables through the same GC.6.0 record layout. It differs from
    ''' Read_Rlf_GC60 only in passing VER_STR to the equation mapping and in converting legacy unit
    ''' strings.
    ''' </summary>
    Public Sub Read_Rlf_GC53(ByRef START_ROW As Int16, ByRef VER_STR As String, Optional ByRef FILE_NAME As String = "")
        Dim RLF_REC As DATA_PROP_GC60.RVLUT_DATA
        Dim DISPLAY_VAL As String
        Dim I, F, COUNTER, ROW_NUM, ROW_INS, RLF_ROWS As Int16

        RLF_REC = Nothing : ROW_INS = 0 : DISPLAY_VAL = ""
        RLF_REC = FNCT_PROP.RLF(0)

        ' Errors are skipped statement by statement from here on, so a failure can leave the grid
        ' partly filled.
        On Error Resume Next

        F = FreeFile()
        FileOpen(F, FILE_NAME, OpenMode.Random, , , Len(RLF_REC))
        ' Integer division drops a trailing partial record, e.g. 1100 bytes with 250-byte records
        ' gives 4 records.
        RLF_ROWS = LOF(F) \ Len(RLF_REC)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear() : ROW_NUM = 0
        Else
            ROW_NUM = START_ROW
            If ROW_NUM <> GRD_PROP.RowCount - 1 Then ROW_INS = 1
        End If

        ' Record 1 is the header and is skipped, as in the GC.6.0 reader.
        FileGet(F, RLF_REC, 1)

        For I = 2 To RLF_ROWS
            FileGet(F, RLF_REC, I)

            If ROW_INS <> 0 Then
                GRD_PROP.Rows.Insert(ROW_NUM)
            Else
                GRD_PROP.RowCount = ROW_NUM + 1
            End If

            GRD_PROP.Rows(ROW_NUM).Cells("REC").Value = ROW_NUM + 1

            With RLF_REC
                Select Case .DISPLAY
                    Case 0 : DISPLAY_VAL = "No"
                    Case 1 : DISPLAY_VAL = "Yes"
                End Select

                GRD_PROP.Rows(ROW_NUM).Cells("DISPLAY").Value = DISPLAY_VAL
                GRD_PROP.Rows(ROW_NUM).Cells("ST_CODE").Value = FNCT_APP.MakeStr(.TYPE)
                GRD_PROP.Rows(ROW_NUM).Cells("MAKE").Value = FNCT_APP.MakeStr(.MAKE)
                GRD_PROP.Rows(ROW_NUM).Cells("MODEL").Value = FNCT_APP.MakeStr(.MODEL)

                GRD_PROP.Rows(ROW_NUM).Cells("SIZE").Value = FNCT_APP.MakeStr(.BODY)
                GRD_PROP.Rows(ROW_NUM).Cells("ORF").Value = FNCT_APP.MakeStr(.ORIFICE)
                ' VER_STR decides which code-to-text mapping Get_Rlf_Str applies to the stored
                ' equation code.
                GRD_PROP.Rows(ROW_NUM).Cells("RLF_EQ").Value = FNCT_PROP.Get_Rlf_Str(.EQ, VER_STR)

                GRD_PROP.Rows(ROW_NUM).Cells("DIN").Value = .D_IN
                GRD_PROP.Rows(ROW_NUM).Cells("DOUT").Value = .D_OUT
                GRD_PROP.Rows(ROW_NUM).Cells("AREA").Value = .A
                GRD_PROP.Rows(ROW_NUM).Cells("CV").Value = .CV
                GRD_PROP.Rows(ROW_NUM).Cells("P_1").Value = .P1
                GRD_PROP.Rows(ROW_NUM).Cells("P_2").Value = .P2
                GRD_PROP.Rows(ROW_NUM).Cells("P_3").Value = .P3
                GRD_PROP.Rows(ROW_NUM).Cells("DP_MIN").Value = .DP_MIN
                GRD_PROP.Rows(ROW_NUM).Cells("RESET").Value = .DP_RESET
                GRD_PROP.Rows(ROW_NUM).Cells("PIN").Value = .PI_MAX
                GRD_PROP.Rows(ROW_NUM).Cells("PSET_MAX").Value = .PO_MAX
                GRD_PROP.Rows(ROW_NUM).Cells("PSET_MIN").Value = .PO_MIN
                ' Unit strings from these versions are passed through Convert_Legacy_Units so the
                ' grid shows the current unit names, and a later save stores them in the current
                ' form.
                GRD_PROP.Rows(ROW_NUM).Cells("DUS_RLF").Value = FNCT_UNITS.Convert_Legacy_Units(FNCT_APP.MakeStr(.AUS))
                GRD_PROP.Rows(ROW_NUM).Cells("PUS").Value = FNCT_UNITS.Convert_Legacy_Units(FNCT_APP.MakeStr(.PUS))
                GRD_PROP.Rows(ROW_NUM).Cells("DESC").Value = FNCT_APP.MakeStr(.DESC)
                GRD_PROP.Rows(ROW_NUM).Cells("REF").Value = FNCT_APP.MakeStr(.REF)
                GRD_PROP.Rows(ROW_NUM).Cells("SPEC").Value = FNCT_APP.MakeStr(.SPEC)

                GRD_PROP.Rows(ROW_NUM).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
                GRD_PROP.Rows(ROW_NUM).Cells("REC").ReadOnly = True

                ROW_NUM = ROW_NUM + 1
            End With
        Next I

        FileClose(F)

        On Error GoTo 0

        ' Renumbering is needed only in insert mode, because appended rows already receive their
        ' final REC values.
        If ROW_INS <> 0 Then
            For COUNTER = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(COUNTER).Cells(0).Value = COUNTER + 1
            Next COUNTER
        End If

        Exit Sub

    End Sub


    ''' <summary>
    ''' Saves the whole grid in GC.6.0 format. The header record comes first, followed by one record
    ''' per grid row in grid order, which is the layout the readers expect when they skip record 1.
    ''' </summary>
    Public Sub Write_Relief(ByRef FILENAME As String)
        Dim RLF_TABLE As DataGridView = GRD_PROP
        Dim RLF_REC As DATA_PROP_GC60.RVLUT_DATA
        Dim F As Integer
        Dim CUR_ROW As Int16 = Nothing
        Dim I As Int16 = Nothing
        Dim RLF_STR As String = Nothing
        Dim RVER_STR As String
        Dim SLK_STR As String

        ' RLF_REC starts empty, so in the header record only TYPE carries data.
        RLF_REC = Nothing
        RVER_STR = "GC.6.0"
        SLK_STR = FNCT_APP.Init_Str(4)

        ' A failed open or put stops the save, closes the file and shows a message.
        On Error GoTo WRITE_FAIL

        F = FreeFile()
        FileOpen(F, FILENAME, OpenMode.Random, , , Len(RLF_REC)) 'create the table file
        RLF_STR = Format(LOCKED)
        ' The header TYPE holds the version text, four characters from Init_Str and the LOCKED
        ' digit, matching the ten-plus-one field split that Read_Relief parses.
        RVER_STR = RVER_STR & SLK_STR & RLF_STR
        RLF_REC.TYPE = RVER_STR
        ' FilePut without a record number writes to the next record, so the header lands first and
        ' each row follows it in turn.
        FilePut(F, RLF_REC)

        CUR_ROW = 0

        ' Every field of RLF_REC is reassigned for each row, so the header text placed in TYPE
        ' does not carry over into the data records.
        For I = 0 To RLF_TABLE.RowCount - 1

            Select Case UCase(FNCT_APP.MakeStr(RLF_TABLE.Rows(I).Cells("DISPLAY").Value))
                ' The match is case-insensitive, and any other text, including an empty cell, is
                ' stored as 0.
                Case "YES" : RLF_REC.DISPLAY = 1
                Case Else : RLF_REC.DISPLAY = 0
            End Select

            RLF_REC.TYPE = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("ST_CODE").Value)
            RLF_REC.MAKE = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("MAKE").Value)
            RLF_REC.MODEL = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("MODEL").Value)
            RLF_REC.BODY = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("SIZE").Value)
            RLF_REC.ORIFICE = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("ORF").Value)

            RLF_REC.EQ = FNCT_PROP.Get_Rlf_Code(RLF_TABLE.Rows(I).Cells("RLF_EQ").Value)

            RLF_REC.D_IN = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("DIN").Value)
            RLF_REC.D_OUT = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("DOUT").Value)
            ' GRD_PROP and RLF_TABLE refer to the same grid object, since RLF_TABLE was assigned
            ' from GRD_PROP above.
            RLF_REC.A = FNCT_CVAL.CVal(GRD_PROP.Rows(I).Cells("AREA").Value)
            RLF_REC.CV = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("CV").Value)
            RLF_REC.P1 = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("P_1").Value)
            RLF_REC.P2 = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("P_2").Value)
            RLF_REC.P3 = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("P_3").Value)
            RLF_REC.DP_MIN = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("DP_MIN").Value)
            RLF_REC.DP_RESET = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("RESET").Value)
            RLF_REC.PI_MAX = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("PIN").Value)
            RLF_REC.PO_MAX = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("PSET_MAX").Value)
            RLF_REC.PO_MIN = FNCT_CVAL.CVal(RLF_TABLE.Rows(I).Cells("PSET_MIN").Value)
            RLF_REC.AUS = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("DUS_RLF").Value)
            RLF_REC.PUS = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("PUS").Value)
            RLF_REC.DESC = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("DESC").Value)
            RLF_REC.REF = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("REF").Value)
            RLF_REC.SPEC = FNCT_APP.MakeCStr(RLF_TABLE.Rows(I).Cells("SPEC").Value)

            FilePut(F, RLF_REC)
        Next I

        FileClose(F)

        On Error GoTo 0

        Exit Sub

WRITE_FAIL:
        On Error Resume Next
        FileClose(F)
        On Error GoTo 0
        MsgBox("Relief Valve Property Table File Could Not Be Saved.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
    End Sub

    ''' <summary>
    ''' Same header check and dispatch as Read_Relief, but for meter tables. It returns -1 for an
    ''' unknown version and 0 otherwise.
    ''' </summary>
    Public Function Read_Meter(ByRef START_ROW As Int16, ByRef FILE_NAME As String) As Int16
        Dim ver_str As String = ""
        Dim RLF_LINE() As String
        Dim EX As Exception
        Dim LOCK_VAL As String = "0"
        Dim RES As Int16 = 0

        If Not My.Computer.FileSystem.FileExists(FILE_NAME) Then
            MsgBox("Meter Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Return (RES) : Exit Function
        End If

        Using RLF_TABLE As New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)
            With RLF_TABLE
                ' There is no LST branch, so every meter file must begin with the ten-character
                ' version text and the one-character lock digit.
                .TextFieldType = FileIO.FieldType.FixedWidth
                .FieldWidths = {10, 1}

                Try
                    RLF_LINE = .ReadFields
                    ver_str = FNCT_APP.MakeStr(RLF_LINE(0))
                    LOCK_VAL = RLF_LINE(1)
                Catch EX
                End Try
            End With
        End Using

        Select Case ver_str
            Case "GC.6.0"
                FNCT_APP.Set_App_Wait(-1)
                Read_Mtr_GC60(START_ROW, FILE_NAME)
            Case "GC.5.4"
                FNCT_APP.Set_App_Wait(-1)
                Read_Mtr_GC54(START_ROW, FILE_NAME)
            Case "GC.5.3"
                FNCT_APP.Set_App_Wait(-1)
                Read_Mtr_GC53(START_ROW, FILE_NAME)
            Case Else
                MsgBox("Unsupported Meter Property Table Format.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...") : RES = -1
                GoTo EXIT1
        End Select

        ' Applied only after a supported reader has run. The jump to EXIT1 skips it, but the wait
        ' state is still cleared.
        Call Set_Lock(Val(LOCK_VAL))

EXIT1:
        FNCT_APP.Set_App_Wait(0)

        Return (RES)
    End Function

End Class  'ViewProp partial
