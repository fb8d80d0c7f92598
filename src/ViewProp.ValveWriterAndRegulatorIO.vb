Option Explicit On

Partial Friend Class ViewProp
    Inherits System.Windows.Forms.Form

    '****************************************************************
    'EXPORT THE VALVE PRESSURE CONTROL TABLE TO A SPECIFIED FILE
    '****************************************************************
    Sub Write_Valve(ByRef FILENAME As String)
        Dim FNBR As Short
        Dim I As Short
        Dim STR1 As String
        Dim STR2 As String
        Dim STR3 As String
        Dim IDX As Short
        ' Len of this structure sets the record length, so the header and every data record take
        ' the same number of bytes in the file.
        Dim XLUT_DATA As DATA_PROP_GC60.VLUT_DATA = Nothing

        With GRD_PROP

            'GET THE DEFAULT CODE and CV ASSIGNMENT BLOCK
            STR3 = FNCT_APP.Init_Str(4)

            ' From here on, errors are ignored until the file is closed, and a file that could not
            ' be opened or written is then reported with a message. On Error GoTo 0 restores normal
            ' handling after the file is closed.
            On Error Resume Next

            FNBR = FreeFile()

            'OPEN A FILE FOR OUTPUT
            FileOpen(FNBR, FILENAME, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(XLUT_DATA))

            'SET FILE ID STR AND CV ASSIGNMENT BLOCK
            STR2 = Format(LOCKED, "")
            ' Header layout is the identifier, then the Init_Str block, then the lock digit.
            ' Read_Reg splits it into a 10-character identifier field and a 1-character lock
            ' field, so a LOCKED of 1 becomes the trailing "1".
            STR1 = "GC.6.0" & STR3
            XLUT_DATA.TYPE = STR1 & STR2
            ' Record 1 is reserved for the header, and the loaders skip it when they fill the
            ' grid.
            FilePut(FNBR, XLUT_DATA, 1)

            IDX = 0

            For I = 0 To (.RowCount - 1) Step 1

                ' Any casing of "yes" stores 1. Blank, "No" or any other text stores 0.
                Select Case StrConv(FNCT_APP.MakeStr(.Rows(I).Cells("DISPLAY").Value), vbUpperCase)
                    Case "YES"
                        XLUT_DATA.DISPLAY = 1
                    Case Else
                        XLUT_DATA.DISPLAY = 0
                End Select

                XLUT_DATA.TYPE = FNCT_APP.MakeCStr(.Rows(I).Cells("ST_CODE").Value)
                XLUT_DATA.EQ = FNCT_PROP.Get_Valve_Code(.Rows(I).Cells("V_EQ").Value)
                XLUT_DATA.CV = FNCT_CVAL.CVal(.Rows(I).Cells("CV").Value)
                XLUT_DATA.D = FNCT_CVAL.CVal(.Rows(I).Cells("EQ_D").Value)
                XLUT_DATA.P1 = FNCT_CVAL.CVal(.Rows(I).Cells("P_1").Value)
                XLUT_DATA.P_MAX = FNCT_CVAL.CVal(.Rows(I).Cells("P_MAX").Value)
                XLUT_DATA.DUS = FNCT_APP.MakeCStr(.Rows(I).Cells("DUS").Value)
                XLUT_DATA.PUS = FNCT_APP.MakeCStr(.Rows(I).Cells("PUS").Value)
                XLUT_DATA.DESC = FNCT_APP.MakeCStr(.Rows(I).Cells("DESC").Value)
                XLUT_DATA.REF = FNCT_APP.MakeCStr(.Rows(I).Cells("REF").Value)
                XLUT_DATA.SPEC = FNCT_APP.MakeCStr(.Rows(I).Cells("SPEC").Value)
                FilePut(FNBR, XLUT_DATA, 2 + IDX)
                IDX = IDX + 1

            Next

            FileClose(FNBR)

            If Err.Number <> 0 Then
                MsgBox("Valve Property Table Could Not Be Written.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If

            On Error GoTo 0

        End With

    End Sub
    '****************************************************************

    Function Read_Reg(ByRef START_ROW As Short, ByRef FILE_NAME As String) As Short
        Dim NEXT_STR As String
        Dim FILE_ID As String
        Dim TERMS() As String
        ' Defaults to "0" so that LST files, whose lock character is never read, are loaded with a
        ' lock value of 0.
        Dim LOCK_STR As String = "0"
        Dim FIELDS As Short = 0
        Dim ex As Exception

        ' A missing file is reported but still returns 0, like a successful load, and leaves the
        ' grid and the lock state untouched.
        If My.Computer.FileSystem.FileExists(FILE_NAME) = False Then

            MsgBox("Regulator Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical, "LantaNia Error...")
            Read_Reg = 0
            Exit Function

        End If

        NEXT_STR = FNCT_FILE.Get_Ext(FILE_NAME)

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)

            ' Record files start with the text header, read here as a 10-character identifier and
            ' a 1-character lock flag. LST files are identified only by their first four
            ' characters.
            If UCase(NEXT_STR) <> "LST" Then

                MyReader.TextFieldType = FileIO.FieldType.FixedWidth
                MyReader.FieldWidths = New Integer() {10, 1}

                Try

                    TERMS = MyReader.ReadFields()
                    FILE_ID = FNCT_APP.MakeStr(TERMS(0))
                    LOCK_STR = TERMS(1)
                Catch ex

                    ' A header that cannot be parsed leaves an empty identifier, which falls to
                    ' the unsupported-format branch below.
                    FILE_ID = ""

                End Try

            Else

                FILE_ID = MyReader.PeekChars(4)

            End If

        End Using

        ' Each case needs an exact match after MakeStr, so any other text, including different
        ' letter case, lands in Case Else.
        Select Case FILE_ID

            Case "GC.6.0"

                'LOAD THE PRESSURE CONTROL/REGULATOR PROPERTY TABLE FROM THE SPECIFIED FILE
                FNCT_APP.Set_App_Wait(True)
                Try
                    Read_Reg_Tbl_GC60(START_ROW, FILE_NAME)
                Catch ex
                    MsgBox("Regulator Property Table File Could Not Be Read.", MsgBoxStyle.Critical, "LantaNia Error...")
                    FIELDS = -1
                End Try

            Case "GC.5.4"

                'LOAD THE PRESSURE CONTROL/REGULATOR PROPERTY TABLE FROM THE SPECIFIED FILE
                FNCT_APP.Set_App_Wait(True)
                Read_Reg_Tbl_GC54(START_ROW, FILE_NAME)

            Case "GC.5.3"

                'LOAD THE PRESSURE CONTROL/REGULATOR PROPERTY TABLE FROM THE SPECIFIED FILE
                FNCT_APP.Set_App_Wait(True)
                Read_Reg_Tbl_GC53(START_ROW, FILE_NAME)

            Case "GC41"

                'LOAD THE PRESSURE CONTROL/REGULATOR PROPERTY TABLE FROM THE SPECIFIED FILE
                FNCT_APP.Set_App_Wait(True)
                Read_Reg_Tbl_GC40(START_ROW, FILE_NAME)

            Case Else

                MsgBox("Unsupported Regulator Property Table Format.", MsgBoxStyle.Critical, "LantaNia Error...")

                FIELDS = -1

        End Select

        ' The lock flag is applied only after a recognised format has been loaded. Val turns the
        ' character into a number, so "1" gives 1 and a blank gives 0.
        If FIELDS <> -1 Then
            Set_Lock(Val(LOCK_STR))
        End If

        ' The wait state is cleared on every path that reaches here, including the
        ' unsupported-format branch that never set it.
        FNCT_APP.Set_App_Wait(False)

        Read_Reg = FIELDS

    End Function

    ''' <summary>
    ''' Fills GRD_PROP from a current-format regulator file, skipping the header record. A START_ROW
    ''' of -1 replaces the whole grid, the index of the last row continues from that row, and any
    ''' other index inserts the records before that row.
    ''' </summary>
    Sub Read_Reg_Tbl_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
        Dim HBND_REC As Short
        Dim FNBR As Short
        Dim I As Short
        Dim STR_DISP As String
        Dim ROWS_INSERT As Short
        Dim REC As Short
        Dim REG_DATA As DATA_PROP_GC60.RLUT_DATA = Nothing

        ROWS_INSERT = 0
        STR_DISP = ""

        ' REG_DATA is taken from the template record so that Len(REG_DATA) below measures the same
        ' structure the writer used to set the record length.
        REG_DATA = FNCT_PROP.REG(0)

        On Error GoTo READ_FAIL

        'OPEN A FILE FOR INPUT
        FNBR = FreeFile()
        FileOpen(FNBR, FILE_NAME, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(REG_DATA))
        ' Record count, header included. A file of 11 records gives 11, and the loop loads records
        ' 2 to 11, which is 10 rows. The division result is rounded into the Short.
        HBND_REC = LOF(FNBR) / Len(REG_DATA)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            REC = 0
        Else
            REC = START_ROW
            ' When START_ROW is the last row, records overwrite it and then extend the grid.
            ' Otherwise they are inserted, and the rows below shift down.
            If REC <> GRD_PROP.RowCount - 1 Then
                ROWS_INSERT = 1
            End If
        End If

        ' Reads the header record, whose contents are replaced by the first data record inside the
        ' loop.
        FileGet(FNBR, REG_DATA, 1)

        For I = 2 To HBND_REC Step 1

            FileGet(FNBR, REG_DATA, I)

            If ROWS_INSERT Then
                GRD_PROP.Rows.Insert(REC)
            Else
                ' With 5 rows and START_ROW 4, the first record reuses row 4 (RowCount stays 5)
                ' and the second makes RowCount 6.
                GRD_PROP.RowCount = REC + 1
            End If
            GRD_PROP.Rows(REC).Cells("REC").Value = REC + 1

            With REG_DATA

                ' Only 0 and 1 are mapped. Any other value keeps the previous row's text, or an
                ' empty string for the first row.
                Select Case .DISPLAY

                    Case 0

                        STR_DISP = "No"

                    Case 1

                        STR_DISP = "Yes"

                End Select

                GRD_PROP.Rows(REC).Cells("DISPLAY").Value = STR_DISP
                GRD_PROP.Rows(REC).Cells("ST_CODE").Value = FNCT_APP.MakeStr(.TYPE)
                GRD_PROP.Rows(REC).Cells("MAKE").Value = FNCT_APP.MakeStr(.MAKE)
                GRD_PROP.Rows(REC).Cells("MODEL").Value = FNCT_APP.MakeStr(.MODEL)
                GRD_PROP.Rows(REC).Cells("SIZE").Value = FNCT_APP.MakeStr(.BODY)
                GRD_PROP.Rows(REC).Cells("ORF").Value = FNCT_APP.MakeStr(.ORIFICE)
                GRD_PROP.Rows(REC).Cells("D").Value = .D
                GRD_PROP.Rows(REC).Cells("DP").Value = .DP
                GRD_PROP.Rows(REC).Cells("PIN").Value = .PI_MAX
                GRD_PROP.Rows(REC).Cells("POUT_MAX").Value = .PO_MAX
                GRD_PROP.Rows(REC).Cells("POUT_MIN").Value = .PO_MIN
                ' Equation codes are stored as numbers and shown in text form through Get_Reg_Str.
                ' Write_Reg maps them back with Get_Reg_Code.
                GRD_PROP.Rows(REC).Cells("REG_EQC").Value = FNCT_PROP.Get_Reg_Str(.EQ_C)
                GRD_PROP.Rows(REC).Cells("CG_C").Value = .CG_C
                GRD_PROP.Rows(REC).Cells("P1_C").Value = .P1_C
                GRD_PROP.Rows(REC).Cells("REG_TABLEC").Value = FNCT_APP.MakeStr(.TABLE_C)
                GRD_PROP.Rows(REC).Cells("REG_EQF").Value = FNCT_PROP.Get_Reg_Str(.EQ_F)
                GRD_PROP.Rows(REC).Cells("CG_F").Value = .CG_F
                GRD_PROP.Rows(REC).Cells("P1_F").Value = .P1_F
                GRD_PROP.Rows(REC).Cells("REG_TABLEF").Value = FNCT_APP.MakeStr(.TABLE_F)
                GRD_PROP.Rows(REC).Cells("PUS").Value = FNCT_APP.MakeStr(.PUS)
                GRD_PROP.Rows(REC).Cells("DUS").Value = FNCT_APP.MakeStr(.DUS)
                GRD_PROP.Rows(REC).Cells("DESC").Value = FNCT_APP.MakeStr(.DESC)
                GRD_PROP.Rows(REC).Cells("REF").Value = FNCT_APP.MakeStr(.REF)
                GRD_PROP.Rows(REC).Cells("SPEC").Value = FNCT_APP.MakeStr(.SPEC)

            End With

            ' The REC column is a read-only row number styled like a header cell.
            GRD_PROP.Rows(REC).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
            GRD_PROP.Rows(REC).Cells("REC").ReadOnly = True

            REC = REC + 1

        Next

        FileClose(FNBR)

        On Error GoTo 0

        ' Inserting shifts existing rows, so every row's first column is renumbered from 1 to keep
        ' the numbering continuous.
        If ROWS_INSERT Then
            For I = 0 To GRD_PROP.RowCount - 1 Step 1
                GRD_PROP.Rows(I).Cells(0).Value = I + 1
            Next
        End If
        Exit Sub

READ_FAIL:
        ' Close the file and pass the error on to the caller.
        FileClose(FNBR)
        Err.Raise(Err.Number, Err.Source, Err.Description)

    End Sub

    ''' <summary>
    ''' Follows the same placement rules and record structure as Read_Reg_Tbl_GC60, for files
    ''' identified as GC.5.4. The difference is that the DUS and PUS strings pass through
    ''' Convert_Legacy_Units before they are shown.
    ''' </summary>
    Sub Read_Reg_Tbl_GC54(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
        Dim HBND_REC As Short
        Dim FNBR As Short
        Dim I As Short
        Dim STR_DISP As String
        Dim ROWS_INSERT As Short
        Dim REC As Short
        Dim REG_DATA As DATA_PROP_GC60.RLUT_DATA = Nothing

        ROWS_INSERT = 0
        STR_DISP = ""

        REG_DATA = FNCT_PROP.REG(0)

        On Error Resume Next

        'OPEN A FILE FOR INPUT
        FNBR = FreeFile()
        FileOpen(FNBR, FILE_NAME, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(REG_DATA))
        ' Record count including the header. The division result is rounded into the Short, as in
        ' the current-format loader.
        HBND_REC = LOF(FNBR) / Len(REG_DATA)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            REC = 0
        Else
            REC = START_ROW
            ' As above, only a START_ROW equal to the last row index avoids insert mode.
            If REC <> GRD_PROP.RowCount - 1 Then
                ROWS_INSERT = 1
            End If
        End If

        FileGet(FNBR, REG_DATA, 1)

        For I = 2 To HBND_REC Step 1

            FileGet(FNBR, REG_DATA, I)

            If ROWS_INSERT Then
                GRD_PROP.Rows.Insert(REC)
            Else
                GRD_PROP.RowCount = REC + 1
            End If
            ' Numbering starts at REC + 1, so rows inserted at START_ROW 2 are numbered 3, 4 and
            ' so on until the renumbering pass at the end.
            GRD_PROP.Rows(REC).Cells("REC").Value = REC + 1

            With REG_DATA

                ' Only 0 and 1 are mapped. Any other value repeats the previous row's text.
                Select Case .DISPLAY

                    Case 0

                        STR_DISP = "No"

                    Case 1

                        STR_DISP = "Yes"

                End Select

                GRD_PROP.Rows(REC).Cells("DISPLAY").Value = STR_DISP
                GRD_PROP.Rows(REC).Cells("ST_CODE").Value = FNCT_APP.MakeStr(REG_DATA.TYPE)
                GRD_PROP.Rows(REC).Cells("MAKE").Value = FNCT_APP.MakeStr(REG_DATA.MAKE)
                GRD_PROP.Rows(REC).Cells("MODEL").Value = FNCT_APP.MakeStr(REG_DATA.MODEL)
                GRD_PROP.Rows(REC).Cells("SIZE").Value = FNCT_APP.MakeStr(REG_DATA.BODY)
                GRD_PROP.Rows(REC).Cells("ORF").Value = FNCT_APP.MakeStr(REG_DATA.ORIFICE)
                GRD_PROP.Rows(REC).Cells("REG_EQC").Value = FNCT_PROP.Get_Reg_Str(.EQ_C)
                GRD_PROP.Rows(REC).Cells("REG_EQF").Value = FNCT_PROP.Get_Reg_Str(.EQ_F)
                GRD_PROP.Rows(REC).Cells("D").Value = .D
                GRD_PROP.Rows(REC).Cells("CG_C").Value = .CG_C
                GRD_PROP.Rows(REC).Cells("P1_C").Value = .P1_C
                GRD_PROP.Rows(REC).Cells("CG_F").Value = .CG_F
                GRD_PROP.Rows(REC).Cells("P1_F").Value = .P1_F
                GRD_PROP.Rows(REC).Cells("DP").Value = .DP
                GRD_PROP.Rows(REC).Cells("PIN").Value = .PI_MAX
                GRD_PROP.Rows(REC).Cells("POUT_MAX").Value = .PO_MAX
                GRD_PROP.Rows(REC).Cells("POUT_MIN").Value = .PO_MIN
                ' Unit strings from this version are converted here, so saving the table again
                ' through Write_Reg stores the converted strings in the current format.
                GRD_PROP.Rows(REC).Cells("DUS").Value = FNCT_UNITS.Convert_Legacy_Units(FNCT_APP.MakeStr(.DUS))
                GRD_PROP.Rows(REC).Cells("PUS").Value = FNCT_UNITS.Convert_Legacy_Units(FNCT_APP.MakeStr(.PUS))
                GRD_PROP.Rows(REC).Cells("REG_TABLEC").Value = FNCT_APP.MakeStr(.TABLE_C)
                GRD_PROP.Rows(REC).Cells("REG_TABLEF").Value = FNCT_APP.MakeStr(.TABLE_F)
                GRD_PROP.Rows(REC).Cells("DESC").Value = FNCT_APP.MakeStr(.DESC)
                GRD_PROP.Rows(REC).Cells("REF").Value = FNCT_APP.MakeStr(.REF)
                GRD_PROP.Rows(REC).Cells("SPEC").Value = FNCT_APP.MakeStr(.SPEC)

            End With

            GRD_PROP.Rows(REC).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
            GRD_PROP.Rows(REC).Cells("REC").ReadOnly = True

            REC = REC + 1

        Next

        FileClose(FNBR)

        On Error GoTo 0

        ' Renumbers the first column of every row after an insert, as the current-format loader
        ' does.
        If ROWS_INSERT Then
            For I = 0 To GRD_PROP.RowCount - 1 Step 1
                GRD_PROP.Rows(I).Cells(0).Value = I + 1
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes the regulator grid in the current format, with header record 1 holding the identifier
    ''' and LOCKED, then one record per row from record 2. It follows the same steps as Write_Valve,
    ''' using the regulator structure.
    ''' </summary>
    Sub Write_Reg(ByRef FILENAME As String)
        Dim FNBR As Short
        Dim I As Short
        Dim STR1 As String
        Dim STR2 As String
        Dim STR3 As String
        Dim IDX As Short
        Dim REG_DATA As DATA_PROP_GC60.RLUT_DATA = Nothing

        With GRD_PROP

            'GET THE DEFAULT CODE and CV ASSIGNMENT BLOCK
            STR3 = FNCT_APP.Init_Str(4)

            ' Errors are ignored until the file is closed, and a failed open or write is then
            ' reported with a message.
            On Error Resume Next

            FNBR = FreeFile()

            'OPEN A FILE FOR OUTPUT
            FileOpen(FNBR, FILENAME, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(REG_DATA))

            'SET FILE ID STR AND CV ASSIGNMENT BLOCK
            STR2 = Format(LOCKED, "")
            STR1 = "GC.6.0" & STR3
            ' Same header layout as Write_Valve, so Read_Reg recognises the file as GC.6.0 and
            ' reads the lock digit from the 11th character.
            REG_DATA.TYPE = STR1 & STR2
            FilePut(FNBR, REG_DATA, 1)

            IDX = 0

            For I = 0 To (.RowCount - 1) Step 1

                ' Any casing of "yes" stores 1, and everything else stores 0, which the loaders
                ' show again as "Yes" or "No".
                Select Case StrConv(FNCT_APP.MakeStr(.Rows(I).Cells("DISPLAY").Value), vbUpperCase)
                    Case "YES"
                        REG_DATA.DISPLAY = 1
                    Case Else
                        REG_DATA.DISPLAY = 0
                End Select

                REG_DATA.TYPE = FNCT_APP.MakeCStr(.Rows(I).Cells("ST_CODE").Value)
                REG_DATA.MAKE = FNCT_APP.MakeCStr(.Rows(I).Cells("MAKE").Value)
                REG_DATA.MODEL = FNCT_APP.MakeCStr(.Rows(I).Cells("MODEL").Value)
                REG_DATA.BODY = FNCT_APP.MakeCStr(.Rows(I).Cells("SIZE").Value)
                REG_DATA.ORIFICE = FNCT_APP.MakeCStr(.Rows(I).Cells("ORF").Value)
                ' Equation text is turned back into its stored code, the reverse of the
                ' Get_Reg_Str call used by the loaders.
                REG_DATA.EQ_C = FNCT_PROP.Get_Reg_Code(.Rows(I).Cells("REG_EQC").Value)
                REG_DATA.EQ_F = FNCT_PROP.Get_Reg_Code(.Rows(I).Cells("REG_EQF").Value)
                REG_DATA.TABLE_C = FNCT_APP.MakeCStr(.Rows(I).Cells("REG_TABLEC").Value)
                REG_DATA.TABLE_F = FNCT_APP.MakeCStr(.Rows(I).Cells("REG_TABLEF").Value)
                REG_DATA.CG_C = FNCT_CVAL.CVal(.Rows(I).Cells("CG_C").Value)
                REG_DATA.CG_F = FNCT_CVAL.CVal(.Rows(I).Cells("CG_F").Value)
                REG_DATA.D = FNCT_CVAL.CVal(.Rows(I).Cells("D").Value)
                REG_DATA.P1_C = FNCT_CVAL.CVal(.Rows(I).Cells("P1_C").Value)
                REG_DATA.P1_F = FNCT_CVAL.CVal(.Rows(I).Cells("P1_F").Value)
                REG_DATA.DP = FNCT_CVAL.CVal(.Rows(I).Cells("DP").Value)
                REG_DATA.PI_MAX = FNCT_CVAL.CVal(.Rows(I).Cells("PIN").Value)
                REG_DATA.PO_MAX = FNCT_CVAL.CVal(.Rows(I).Cells("POUT_MAX").Value)
                REG_DATA.PO_MIN = FNCT_CVAL.CVal(.Rows(I).Cells("POUT_MIN").Value)
                REG_DATA.DUS = FNCT_APP.MakeCStr(.Rows(I).Cells("DUS").Value)
                REG_DATA.PUS = FNCT_APP.MakeCStr(.Rows(I).Cells("PUS").Value)
                REG_DATA.DESC = FNCT_APP.MakeCStr(.Rows(I).Cells("DESC").Value)
                REG_DATA.REF = FNCT_APP.MakeCStr(.Rows(I).Cells("REF").Value)
                REG_DATA.SPEC = FNCT_APP.MakeCStr(.Rows(I).Cells("SPEC").Value)
                FilePut(FNBR, REG_DATA, 2 + IDX)
                IDX = IDX + 1

            Next

            FileClose(FNBR)

            If Err.Number <> 0 Then
                MsgBox("Regulator Property Table Could Not Be Written.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If

            On Error GoTo 0

        End With

    End Sub

End Class
