Partial Friend Class ViewProp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads a random-access file of fixed-length ELUT_DATA records into the grid. Record 1 is the
    ''' header and is not shown. Each record from 2 onward becomes one grid row. Unit strings are
    ''' copied exactly as stored, unlike Read_EFV_GC51.
    ''' </summary>
    Public Sub Read_EFV_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        '-------------------------------------------------------------------------------
        '   Description:  Imports Data From Property Table File Into LantaNia Data Grid
        '   Parameters:
        '       START_ROW   First Row Where Data Placed (Valid Row or -1 To Replace All Rows)
        '       FILE_NAME   Name Of Property Table File To Import (Optional)
        '-------------------------------------------------------------------------------
        'File Format: Code,Display,Make,Model,Size,D,L,Q,P,DUS,LUS,QUS,PUS,Input Table,Desc,Ref,Spec

        Dim EFV_RECORD As DATA_PROP_GC60.ELUT_DATA
        Dim FIRST As Short
        Dim SRC_REC As Short
        Dim INS_ROW As Short
        Dim DISP_STR As String
        Dim REC_COUNT As Short
        Dim FN As Short
        Dim REC As Short
        EFV_RECORD = New DATA_PROP_GC60.ELUT_DATA
        FIRST = 0
        DISP_STR = ""

        ' Len(EFV_RECORD) below sets the random-access record length, so the record is filled from
        ' FNCT_PROP.EFV(0) before the file is opened. Every FileGet then reuses this same buffer.
        EFV_RECORD = FNCT_PROP.EFV(0)

        ' From here on, every failing statement is skipped. If FileOpen fails, LOF also fails and
        ' REC_COUNT stays 0, so no rows are read. A START_ROW of -1 still clears the grid in that
        ' case.
        On Error Resume Next

        FN = FreeFile()
        FileOpen(FN, FILE_NAME, OpenMode.Random, , , Len(EFV_RECORD))

        ' The Double quotient is rounded into a Short. Example: a file five records long gives
        ' REC_COUNT 5, so the loop reads records 2 to 5 and fills 4 rows. An empty file gives 0
        ' and fills no rows.
        REC_COUNT = FileSystem.LOF(FN) / Len(EFV_RECORD)

        ' With -1 the grid is emptied and filling starts at row 0. Any START_ROW other than the
        ' last row index sets FIRST, so records are inserted and the existing rows shift down. A
        ' START_ROW equal to the last index overwrites that row and grows the grid by one row per
        ' further record. Example: with 5 rows, START_ROW 2 inserts at 2, 3, and so on, while
        ' START_ROW 4 overwrites row 4 and appends after it.
        If (START_ROW = -1) Then
            GRD_PROP.Rows.Clear()
            INS_ROW = 0
        Else
            INS_ROW = START_ROW
            If (INS_ROW <> (GRD_PROP.RowCount - 1)) Then FIRST = 1
        End If

        ' Record 1 holds the header that the writers put first, so grid rows are taken from record
        ' 2 onward.
        FileGet(FN, EFV_RECORD, 1)

        For SRC_REC = 2 To REC_COUNT

            FileGet(FN, EFV_RECORD, SRC_REC)

            ' Inserting keeps the rows below INS_ROW intact. Setting RowCount instead only adds
            ' rows at the end, or leaves the count unchanged when INS_ROW is already the last row.
            If (FIRST) Then
                GRD_PROP.Rows.Insert(INS_ROW)
            Else
                GRD_PROP.RowCount = (INS_ROW + 1)
            End If

            ' Provisional 1-based number. After inserts, the rows pushed down keep stale numbers
            ' until the renumbering loop at the end.
            GRD_PROP.Rows(INS_ROW).Cells("REC").Value = (INS_ROW + 1)

            ' Only 0 and 1 map to text. Any other value leaves DISP_STR as it was for the previous
            ' record, or empty for the first record.
            Select Case EFV_RECORD.DISPLAY
                Case Is = 0
                    DISP_STR = "No"
                Case Is = 1
                    DISP_STR = "Yes"
            End Select

            GRD_PROP.Rows(INS_ROW).Cells("DISPLAY").Value = DISP_STR
            GRD_PROP.Rows(INS_ROW).Cells("ST_CODE").Value = FNCT_APP.MakeStr(EFV_RECORD.TYPE)
            GRD_PROP.Rows(INS_ROW).Cells("MAKE").Value = FNCT_APP.MakeStr(EFV_RECORD.MAKE)
            GRD_PROP.Rows(INS_ROW).Cells("MODEL").Value = FNCT_APP.MakeStr(EFV_RECORD.MODEL)
            GRD_PROP.Rows(INS_ROW).Cells("SIZE").Value = FNCT_APP.MakeStr(EFV_RECORD.SIZE)
            GRD_PROP.Rows(INS_ROW).Cells("EQ_D").Value = EFV_RECORD.EQ_D
            GRD_PROP.Rows(INS_ROW).Cells("EQ_L").Value = EFV_RECORD.EQ_L
            GRD_PROP.Rows(INS_ROW).Cells("Q").Value = EFV_RECORD.Q
            GRD_PROP.Rows(INS_ROW).Cells("P").Value = EFV_RECORD.PMAX
            GRD_PROP.Rows(INS_ROW).Cells("DUS").Value = FNCT_APP.MakeStr(EFV_RECORD.DUS)
            GRD_PROP.Rows(INS_ROW).Cells("LUS").Value = FNCT_APP.MakeStr(EFV_RECORD.LUS)
            GRD_PROP.Rows(INS_ROW).Cells("QUS").Value = FNCT_APP.MakeStr(EFV_RECORD.QUS)
            GRD_PROP.Rows(INS_ROW).Cells("PUS").Value = FNCT_APP.MakeStr(EFV_RECORD.PUS)
            GRD_PROP.Rows(INS_ROW).Cells("EFV_TABLE").Value = FNCT_APP.MakeStr(EFV_RECORD.DATA_TABLE)
            GRD_PROP.Rows(INS_ROW).Cells("DESC").Value = FNCT_APP.MakeStr(EFV_RECORD.DESC)
            GRD_PROP.Rows(INS_ROW).Cells("REF").Value = FNCT_APP.MakeStr(EFV_RECORD.REF)
            GRD_PROP.Rows(INS_ROW).Cells("SPEC").Value = FNCT_APP.MakeStr(EFV_RECORD.SPEC)

            ' The number column is shaded and read-only, so the row index cannot be edited in the
            ' grid.
            GRD_PROP.Rows(INS_ROW).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
            GRD_PROP.Rows(INS_ROW).Cells("REC").ReadOnly = True

            INS_ROW = (INS_ROW + 1)

        Next

        FileClose(FN)

        On Error GoTo 0

        ' Runs only after inserts. It rewrites every row's first cell with its 1-based position,
        ' so numbering runs 1 to RowCount with no duplicates. Example: 3 records inserted at row 2
        ' of 5 give rows numbered 1 to 8.
        If (FIRST) Then
            For REC = 0 To (GRD_PROP.RowCount - 1)
                GRD_PROP.Rows.Item(REC).Cells.Item(0).Value = (REC + 1)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same steps, record layout and row-placement rules as Read_EFV_GC60. The only difference is
    ''' that the four unit strings pass through FNCT_UNITS.Convert_Legacy_Units before they reach
    ''' the grid.
    ''' </summary>
    Public Sub Read_EFV_GC51(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        '-------------------------------------------------------------------------------
        '   Description:  Imports Data From Property Table File Into LantaNia Data Grid
        '
        '   Parameters:
        '       START_ROW   First Row Where Data Placed (Valid Row or -1 To Replace All Rows)
        '       FILE_NAME   Name Of Property Table File To Import (Optional)
        '-------------------------------------------------------------------------------
        'File Format: Code,Display,Make,Model,Size,D,L,Q,P,DUS,LUS,QUS,PUS,Input Table,Desc,Ref,Spec

        Dim EFV_RECORD As DATA_PROP_GC60.ELUT_DATA
        Dim FIRST As Short
        Dim SRC_REC As Short
        Dim INS_ROW As Short
        Dim DISP_STR As String
        Dim REC_COUNT As Short
        Dim FN As Short
        Dim REC As Short
        EFV_RECORD = New DATA_PROP_GC60.ELUT_DATA
        FIRST = 0
        DISP_STR = ""

        EFV_RECORD = FNCT_PROP.EFV(0)

        On Error Resume Next

        FN = FreeFile()
        FileOpen(FN, FILE_NAME, OpenMode.Random, , , Len(EFV_RECORD))

        REC_COUNT = FileSystem.LOF(FN) / Len(EFV_RECORD)

        If (START_ROW = -1) Then
            GRD_PROP.Rows.Clear()
            INS_ROW = 0
        Else
            INS_ROW = START_ROW
            If (INS_ROW <> (GRD_PROP.RowCount - 1)) Then FIRST = 1
        End If

        FileGet(FN, EFV_RECORD, 1)

        For SRC_REC = 2 To REC_COUNT

            FileGet(FN, EFV_RECORD, SRC_REC)

            If (FIRST) Then
                GRD_PROP.Rows.Insert(INS_ROW)
            Else
                GRD_PROP.RowCount = (INS_ROW + 1)
            End If

            GRD_PROP.Rows(INS_ROW).Cells("REC").Value = (INS_ROW + 1)

            Select Case EFV_RECORD.DISPLAY
                Case Is = 0
                    DISP_STR = "No"
                Case Is = 1
                    DISP_STR = "Yes"
            End Select

            GRD_PROP.Rows(INS_ROW).Cells("DISPLAY").Value = DISP_STR
            GRD_PROP.Rows(INS_ROW).Cells("ST_CODE").Value = FNCT_APP.MakeStr(EFV_RECORD.TYPE)
            GRD_PROP.Rows(INS_ROW).Cells("MAKE").Value = FNCT_APP.MakeStr(EFV_RECORD.MAKE)
            GRD_PROP.Rows(INS_ROW).Cells("MODEL").Value = FNCT_APP.MakeStr(EFV_RECORD.MODEL)
            GRD_PROP.Rows(INS_ROW).Cells("SIZE").Value = FNCT_APP.MakeStr(EFV_RECORD.SIZE)
            GRD_PROP.Rows(INS_ROW).Cells("EQ_D").Value = EFV_RECORD.EQ_D
            GRD_PROP.Rows(INS_ROW).Cells("EQ_L").Value = EFV_RECORD.EQ_L
            GRD_PROP.Rows(INS_ROW).Cells("Q").Value = EFV_RECORD.Q
            GRD_PROP.Rows(INS_ROW).Cells("P").Value = EFV_RECORD.PMAX
            ' Only the unit fields are converted; every other field is copied exactly as in the
            ' GC60 reader.
            GRD_PROP.Rows(INS_ROW).Cells("DUS").Value = FNCT_UNITS.Convert_Legacy_Units(FNCT_APP.MakeStr(EFV_RECORD.DUS))
            GRD_PROP.Rows(INS_ROW).Cells("LUS").Value = FNCT_UNITS.Convert_Legacy_Units(FNCT_APP.MakeStr(EFV_RECORD.LUS))
            GRD_PROP.Rows(INS_ROW).Cells("QUS").Value = FNCT_UNITS.Convert_Legacy_Units(FNCT_APP.MakeStr(EFV_RECORD.QUS))
            GRD_PROP.Rows(INS_ROW).Cells("PUS").Value = FNCT_UNITS.Convert_Legacy_Units(FNCT_APP.MakeStr(EFV_RECORD.PUS))
            GRD_PROP.Rows(INS_ROW).Cells("EFV_TABLE").Value = FNCT_APP.MakeStr(EFV_RECORD.DATA_TABLE)
            GRD_PROP.Rows(INS_ROW).Cells("DESC").Value = FNCT_APP.MakeStr(EFV_RECORD.DESC)
            GRD_PROP.Rows(INS_ROW).Cells("REF").Value = FNCT_APP.MakeStr(EFV_RECORD.REF)
            GRD_PROP.Rows(INS_ROW).Cells("SPEC").Value = FNCT_APP.MakeStr(EFV_RECORD.SPEC)

            GRD_PROP.Rows(INS_ROW).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
            GRD_PROP.Rows(INS_ROW).Cells("REC").ReadOnly = True

            INS_ROW = (INS_ROW + 1)

        Next

        FileClose(FN)

        On Error GoTo 0

        If (FIRST) Then
            For REC = 0 To (GRD_PROP.RowCount - 1)
                GRD_PROP.Rows.Item(REC).Cells.Item(0).Value = (REC + 1)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes the grid as ELUT_DATA records: a header record first, then one record per grid row in
    ''' grid order. This matches the readers, which skip record 1 and map record N to the row that
    ''' follows.
    ''' </summary>
    Public Sub Write_EFV(ByRef FILENAME As String)

        '-------------------------------------------------------------------------------
        '   Description: Data For Creation Or Modification Of Property Table From LantaNia Data Grid
        '           (Modified: November 30, 2000)
        '-------------------------------------------------------------------------------
        'File Format: Code,Display,Make,Model,Size,D,L,Q,P,DUS,LUS,QUS,PUS,Input Table,Desc,Ref,Spec

        Dim REC As Short
        Dim FN As Short
        Dim EFV_RECORD As DATA_PROP_GC60.ELUT_DATA
        Dim HEADER As String
        Dim UNITS As String
        Dim TYPE As String
        Dim RECORDS As Short
        EFV_RECORD = New DATA_PROP_GC60.ELUT_DATA

        With GRD_PROP
            UNITS = FNCT_APP.Init_Str(4)

            ' From here on, a file that cannot be opened or written is reported by the handler at
            ' the end of the method.
            On Error GoTo WRITE_FAILED

            FN = FreeFile()
            FileOpen(FN, FILENAME, OpenMode.Random, , , Len(EFV_RECORD))
            ' The header rides in the TYPE field: the tag GC.6.0, then the Init_Str(4) text, then
            ' LOCKED. When Init_Str(4) gives four characters, the lock digit lands in the eleventh
            ' column. That is the single-width field Read_Compressor parses after its
            ' ten-character tag.
            HEADER = Format(LOCKED)
            TYPE = ("GC.6.0" + UNITS)
            EFV_RECORD.TYPE = (TYPE + HEADER)
            ' Record number -1 writes at the current position. The header therefore becomes record
            ' 1, and each row that follows takes the next record.
            FilePut(FN, EFV_RECORD, -1)

            RECORDS = 0
            For REC = 0 To (.RowCount - 1)
                ' The comparison ignores case: "Yes" or "yes" stores 1, while "No", an empty cell
                ' or any other text stores 0.
                Select Case UCase(FNCT_APP.MakeStr(.Rows(REC).Cells("DISPLAY").Value))
                    Case Is = "YES" : EFV_RECORD.DISPLAY = 1
                    Case Else : EFV_RECORD.DISPLAY = 0
                End Select
                ' The header's TYPE value is overwritten here by the row's code, so data records
                ' never carry the tag.
                EFV_RECORD.TYPE = FNCT_APP.MakeCStr(.Rows(REC).Cells("ST_CODE").Value)
                EFV_RECORD.MAKE = FNCT_APP.MakeCStr(.Rows(REC).Cells("MAKE").Value)
                EFV_RECORD.MODEL = FNCT_APP.MakeCStr(.Rows(REC).Cells("MODEL").Value)
                EFV_RECORD.SIZE = FNCT_APP.MakeCStr(.Rows(REC).Cells("SIZE").Value)
                EFV_RECORD.EQ_D = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("EQ_D").Value)
                EFV_RECORD.EQ_L = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("EQ_L").Value)
                EFV_RECORD.Q = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("Q").Value)
                EFV_RECORD.PMAX = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("P").Value)


                EFV_RECORD.DUS = FNCT_APP.MakeCStr(.Rows(REC).Cells("DUS").Value)
                EFV_RECORD.LUS = FNCT_APP.MakeCStr(.Rows(REC).Cells("LUS").Value)
                EFV_RECORD.QUS = FNCT_APP.MakeCStr(.Rows(REC).Cells("QUS").Value)
                EFV_RECORD.PUS = FNCT_APP.MakeCStr(.Rows(REC).Cells("PUS").Value)

                EFV_RECORD.DATA_TABLE = FNCT_APP.MakeCStr(.Rows(REC).Cells("EFV_TABLE").Value)

                EFV_RECORD.DESC = FNCT_APP.MakeCStr(.Rows(REC).Cells("DESC").Value)
                EFV_RECORD.REF = FNCT_APP.MakeCStr(.Rows(REC).Cells("REF").Value)
                EFV_RECORD.SPEC = FNCT_APP.MakeCStr(.Rows(REC).Cells("SPEC").Value)

                FilePut(FN, EFV_RECORD, -1)
            Next
            FileClose(FN)

            On Error GoTo 0
        End With
        Exit Sub

WRITE_FAILED:
        If (FN <> 0) Then FileClose(FN)
        MsgBox("EFV Property Table File Could Not Be Saved.", 16, "LantaNia Error...")
    End Sub

    ''' <summary>
    ''' Checks that the file exists, reads its first line as a 10-character tag and a 1-character
    ''' lock, then picks the importer. Returns 0 when the table was read, and also when the file is
    ''' missing (after a message, leaving the grid untouched). Returns -1 for an unrecognised tag.
    ''' </summary>
    Public Function Read_Compressor(ByRef START_ROW As Short, ByRef FILE_NAME As String) As Short

        '----------------------------------------------------------------------------------
        '   Description:    Reads Compressor Table Into Data Grid (Determines Importer Using File Type)
        '----------------------------------------------------------------------------------
        Dim RESULT As Short
        Dim TABLE As String : TABLE = ""
        Dim LOCK As String
        LOCK = "0"
        RESULT = 0
        If (My.Computer.FileSystem.FileExists(FILE_NAME) = False) Then
            MsgBox("Compressor Property Table File Not Found. An Empty Table Will Be Opened.", 16, "LantaNia Error...")
        Else
            Using PARSER As New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)
                With PARSER
                    .TextFieldType = FileIO.FieldType.FixedWidth
                    .FieldWidths = {10, 1}

                    ' Any read failure is swallowed and leaves TABLE empty, which falls through to
                    ' the unsupported-format branch below.
                    Try
                        Dim arr() As String = .ReadFields
                        ' The tag is compared exactly with "GC.6.0" or "GC.5.1" below, so the
                        ' ten-character field must come out of MakeStr as exactly that text to
                        ' match.
                        TABLE = FNCT_APP.MakeStr(arr(0))
                        LOCK = arr(1)

                    Catch ex As Exception
                    End Try

                End With
            End Using

            Select Case TABLE
                Case Is = "GC.6.0"
                    Call FNCT_APP.Set_App_Wait(-1)
                    Call Read_Comp_GC60(START_ROW, FILE_NAME)
                    ' Val turns the lock character into a number; a blank or a non-digit gives 0.
                    Call Set_Lock(Val(LOCK))
                ' Tables tagged GC.5.1 go through the same GC60 importer, with the same record
                ' layout and no unit conversion.
                Case Is = "GC.5.1"
                    Call FNCT_APP.Set_App_Wait(-1)
                    Call Read_Comp_GC60(START_ROW, FILE_NAME)
                    Call Set_Lock(Val(LOCK))
                Case Else
                    MsgBox("Unsupported Compressor Property Table Format.", 16, "LantaNia Error...")
                    RESULT = -1
            End Select
            ' Runs on every path where the file exists, including the unsupported branch, and
            ' clears the wait state.
            Call FNCT_APP.Set_App_Wait(0)
        End If
        Read_Compressor = RESULT
    End Function

    ''' <summary>
    ''' Compressor counterpart of Read_EFV_GC60. It uses CLUT_DATA records with the same rules:
    ''' header at record 1, insert or append, and renumbering at the end. A failing file operation
    ''' closes the file and is reported with a message.
    ''' </summary>
    Public Sub Read_Comp_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        '-------------------------------------------------------------------------------
        '   Description:    Reads Compressor Table Into Data Grid
        '                   (Modified: December 1, 2000, Added VS. 2.10 Fields)
        '                   (Modified: 8/1/2011 added F_UNITS & P_UNITS)
        '-------------------------------------------------------------------------------
        Dim RECORD As DATA_PROP_GC60.CLUT_DATA
        Dim FIRST As Short
        Dim DISP_STR As String
        Dim FN As Short
        Dim REC_COUNT As Short
        Dim INS_ROW As Short
        Dim SRC_REC As Short
        Dim REC As Short
        RECORD = New DATA_PROP_GC60.CLUT_DATA
        FIRST = 0
        DISP_STR = ""

        FN = FreeFile()
        On Error GoTo READ_FAILED
        FileOpen(FN, FILE_NAME, OpenMode.Random, , , Len(RECORD))
        ' Example: a header plus three compressor records gives REC_COUNT 4, so records 2 to 4
        ' fill three rows.
        REC_COUNT = FileSystem.LOF(FN) / Len(RECORD)

        If (START_ROW = -1) Then
            GRD_PROP.Rows.Clear()
            INS_ROW = 0
        Else
            INS_ROW = START_ROW
            If (INS_ROW <> (GRD_PROP.RowCount - 1)) Then FIRST = 1
        End If

        FileGet(FN, RECORD, 1)

        For SRC_REC = 2 To REC_COUNT
            FileGet(FN, RECORD, SRC_REC)

            If (FIRST) Then
                GRD_PROP.Rows.Insert(INS_ROW)
            Else
                GRD_PROP.RowCount = (INS_ROW + 1)
            End If


            GRD_PROP.Rows(INS_ROW).Cells("REC").Value = (INS_ROW + 1)
            ' As in the EFV readers, a DISPLAY value other than 0 or 1 keeps the previous record's
            ' text.
            Select Case RECORD.DISPLAY
                Case Is = 0 : DISP_STR = "No"
                Case Is = 1 : DISP_STR = "Yes"
            End Select
            GRD_PROP.Rows(INS_ROW).Cells("DISPLAY").Value = DISP_STR
            GRD_PROP.Rows(INS_ROW).Cells("ST_CODE").Value = FNCT_APP.MakeStr(RECORD.TYPE)
            ' EQ, P1 to P3, FUEL and POWER fill the compressor-specific columns. The unit columns
            ' FUELUS and POWERUS come from F_UNITS and P_UNITS.
            GRD_PROP.Rows(INS_ROW).Cells("COMP_EQ").Value = FNCT_APP.MakeStr(RECORD.EQ)
            GRD_PROP.Rows(INS_ROW).Cells("P_1").Value = RECORD.P1
            GRD_PROP.Rows(INS_ROW).Cells("P_2").Value = RECORD.P2
            GRD_PROP.Rows(INS_ROW).Cells("P_3").Value = RECORD.P3
            GRD_PROP.Rows(INS_ROW).Cells("FUEL").Value = RECORD.FUEL
            GRD_PROP.Rows(INS_ROW).Cells("POWER").Value = RECORD.POWER
            GRD_PROP.Rows(INS_ROW).Cells("FUELUS").Value = FNCT_APP.MakeStr(RECORD.F_UNITS)
            GRD_PROP.Rows(INS_ROW).Cells("POWERUS").Value = FNCT_APP.MakeStr(RECORD.P_UNITS)

            GRD_PROP.Rows(INS_ROW).Cells("DESC").Value = FNCT_APP.MakeStr(RECORD.DESC)
            GRD_PROP.Rows(INS_ROW).Cells("REF").Value = FNCT_APP.MakeStr(RECORD.REF)
            GRD_PROP.Rows(INS_ROW).Cells("SPEC").Value = FNCT_APP.MakeStr(RECORD.SPEC)

            GRD_PROP.Rows(INS_ROW).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
            GRD_PROP.Rows(INS_ROW).Cells("REC").ReadOnly = True


            INS_ROW = (INS_ROW + 1)

        Next

        FileClose(FN)

        On Error GoTo 0

        If (FIRST) Then
            For REC = 0 To (GRD_PROP.RowCount - 1)
                GRD_PROP.Rows.Item(REC).Cells.Item(0).Value = (REC + 1)
            Next
        End If

        Exit Sub

READ_FAILED:
        FileClose(FN)
        MsgBox("Compressor Property Table File Could Not Be Read.", 16, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' Writes compressor rows the same way Write_EFV does: a header carrying GC.6.0, the
    ''' Init_Str(4) text and LOCKED, then one CLUT_DATA record per grid row. A file saved here is
    ''' read back through the GC.6.0 branch of Read_Compressor.
    ''' </summary>
    Public Sub Write_Compressor(ByRef FILENAME As String)

        Dim REC As Short
        Dim FN As Short
        Dim RECORD As DATA_PROP_GC60.CLUT_DATA
        Dim HEADER As String
        Dim UNITS As String
        Dim COUNTER As Short
        Dim TYPE As String
        Dim SYS_MODE As Short
        RECORD = New DATA_PROP_GC60.CLUT_DATA
        With GRD_PROP
            SYS_MODE = 2

            UNITS = FNCT_APP.Init_Str(4)

            ' From here on, an open or write failure is reported by the handler at the end.
            On Error GoTo WRITE_FAILED

            FN = FreeFile()
            FileOpen(FN, FILENAME, OpenMode.Random, , , Len(RECORD))
            HEADER = Format(LOCKED)
            TYPE = ("GC.6.0" + UNITS)
            RECORD.TYPE = (TYPE + HEADER)

            ' Written at record 1 through position -1. Each later FilePut appends the next row, so
            ' grid row R becomes record R + 2.
            FilePut(FN, RECORD, -1)

            COUNTER = 0
            For REC = 0 To (.RowCount - 1)
                ' Same case-insensitive rule as Write_EFV: only the text "YES" in any case stores
                ' 1.
                Select Case UCase(FNCT_APP.MakeStr(.Rows(REC).Cells("DISPLAY").Value))
                    Case Is = "YES" : RECORD.DISPLAY = 1
                    Case Else : RECORD.DISPLAY = 0
                End Select
                RECORD.TYPE = FNCT_APP.MakeCStr(.Rows(REC).Cells("ST_CODE").Value)
                RECORD.EQ = FNCT_APP.MakeCStr(.Rows(REC).Cells("COMP_EQ").Value)
                RECORD.P1 = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("P_1").Value)
                RECORD.P2 = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("P_2").Value)
                RECORD.P3 = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("P_3").Value)
                RECORD.FUEL = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("FUEL").Value)
                RECORD.POWER = FNCT_CVAL.CVal(.Rows.Item(REC).Cells.Item("POWER").Value)
                ' FUELUS and POWERUS go to F_UNITS and P_UNITS, which Read_Comp_GC60 reads back
                ' into the same columns.
                RECORD.F_UNITS = FNCT_APP.MakeCStr(.Rows(REC).Cells("FUELUS").Value)
                RECORD.P_UNITS = FNCT_APP.MakeCStr(.Rows(REC).Cells("POWERUS").Value)

                RECORD.DESC = FNCT_APP.MakeCStr(.Rows(REC).Cells("DESC").Value)
                RECORD.REF = FNCT_APP.MakeCStr(.Rows(REC).Cells("REF").Value)
                RECORD.SPEC = FNCT_APP.MakeCStr(.Rows(REC).Cells("SPEC").Value)

                COUNTER = (COUNTER + 1)
                FilePut(FN, RECORD, -1)
            Next
            FileClose(FN)

            On Error GoTo 0
        End With
        Exit Sub

WRITE_FAILED:
        If (FN <> 0) Then FileClose(FN)
        MsgBox("Compressor Property Table File Could Not Be Saved.", 16, "LantaNia Error...")
    End Sub

End Class
