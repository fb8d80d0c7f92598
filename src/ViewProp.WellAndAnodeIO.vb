Partial Class ViewProp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the header signature, calls the reader for that format, then applies the lock digit.
    ''' Returns -1 for an unknown or unreadable format and 0 otherwise. A missing file also returns
    ''' 0 and leaves the grid as it was.
    ''' </summary>
    Public Function Read_Well(ByRef START_ROW As Short, ByRef FILE_NAME As String) As Short

        Dim A As String
        Dim B As String
        Dim C As String()
        Dim Status As Short
        A = ""
        B = "0"
        Status = 0
        If My.Computer.FileSystem.FileExists(FILE_NAME) = False Then
            MsgBox("Well Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical, "LantaNia Error...")
        Else
            ' The header is parsed as text. The first ten characters are the signature and the
            ' eleventh is the lock digit, so the first binary record must start with readable
            ' characters in that layout.
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)
                MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.FixedWidth
                MyReader.FieldWidths = New Integer() {10, 1}
                ' A short or unreadable first line is ignored here. A stays empty, so the format
                ' check below reports the file as unsupported.
                Try
                    C = MyReader.ReadFields()
                    A = MakeStr(C(0))
                    B = C(1)
                Catch ex As Exception
                End Try
            End Using

            If A = "GC.6.0" Then
                Call Set_App_Wait(-1)
                Read_Well_GC60(START_ROW, FILE_NAME)
            ElseIf A = "GC.5.1" Then
                Call Set_App_Wait(-1)
                Read_Well_GC51(START_ROW, FILE_NAME)
            Else
                ' Unknown formats jump past Set_Lock, so the lock digit is applied only after a
                ' load has run.
                MsgBox("Unsupported Well Property Table Format.", MsgBoxStyle.Critical, "LantaNia Error...")
                Status = -1
                GoTo ExitForm
            End If

            ' Val of the single lock character: "1" gives 1, and a blank or non-digit character
            ' gives 0.
            Call Set_Lock(Val(B))

' Both the success and failure paths reach this label, so Set_App_Wait(0) is always called after
' the -1 set before reading.
ExitForm:
            Call Set_App_Wait(0)
            Read_Well = Status
        End If

    End Function

    ''' <summary>
    ''' Loads GC.6.0 well records into the grid. START_ROW -1 replaces the whole grid. Any other
    ''' value places the records starting at that row index.
    ''' </summary>
    Public Sub Read_Well_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        Dim I, CUR_ROW, FLAG, TOT_REC As Short
        Dim DATA As DATA_PROP_GC60.WLUT_DATA
        Dim WRECORD As Short
        Dim DISPLAY As String

        DATA = New DATA_PROP_GC60.WLUT_DATA
        FLAG = 0                    'C_A_INDEX FLAG
        DISPLAY = ""

        WRECORD = FreeFile()        'GET NEXT FILE NUMBER
        FileOpen(WRECORD, FILE_NAME, OpenMode.Random, , , Len(DATA))
        ' Record count is file length divided by the fixed record size. Record 1 is the header, so
        ' a file of 5 records gives 4 grid rows.
        TOT_REC = LOF(WRECORD) / Len(DATA)

        ' -1 clears the grid and fills it from row 0. REC values set in the loop then already
        ' equal row position plus one.
        If START_ROW = -1 Then
            Call GRD_PROP.Rows.Clear()
            CUR_ROW = 0
        Else
            CUR_ROW = START_ROW
            ' If START_ROW is not the last row index, records are inserted and the existing rows
            ' move down. At the last index the grid is only grown. Example: with RowCount 3 and
            ' START_ROW 1, FLAG is set and old rows 1 and 2 end up after the loaded rows.
            If CUR_ROW <> GRD_PROP.RowCount - 1 Then FLAG = 1       'NOT INSERTING A NEW ROW TO AN EMPTY TABLE
        End If

        ' Reads the header record and does not use it; the loop starts at record 2.
        FileGet(WRECORD, DATA, 1)
        For I = 2 To TOT_REC
            FileGet(WRECORD, DATA, I)

            If FLAG Then
                Call GRD_PROP.Rows.Insert(CUR_ROW)
            Else
                ' Setting RowCount to CUR_ROW + 1 adds exactly one row at the end for this record.
                GRD_PROP.RowCount = CUR_ROW + 1
            End If

            GRD_PROP.Rows(CUR_ROW).Cells("REC").Value = CUR_ROW + 1             'REC_ID

            ' Only 0 and 1 are mapped. Any other value keeps the text from the previous record, or
            ' an empty string for the first record.
            Select Case DATA.DISPLAY
                Case 0
                    DISPLAY = "No"
                Case 1
                    DISPLAY = "Yes"
            End Select
            GRD_PROP.Rows(CUR_ROW).Cells("DISPLAY").Value = DISPLAY

            GRD_PROP.Rows(CUR_ROW).Cells("ID_TYPE").Value = MakeStr(DATA.TYPE)  'TYPE (WELL)
            GRD_PROP.Rows(CUR_ROW).Cells("COEFF").Value = DATA.C                'WELL COEFF
            GRD_PROP.Rows(CUR_ROW).Cells("EXP").Value = DATA.E                  'WELL EXP

            GRD_PROP.Rows(CUR_ROW).Cells("DESC").Value = MakeStr(DATA.DESC)
            GRD_PROP.Rows(CUR_ROW).Cells("REF").Value = MakeStr(DATA.REF)
            GRD_PROP.Rows(CUR_ROW).Cells("SPEC").Value = MakeStr(DATA.SPEC)

            ' The record number cell is shaded and read-only because it comes from the row
            ' position, not from the file.
            GRD_PROP.Rows(CUR_ROW).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(CUR_ROW).Cells("REC").ReadOnly = True

            CUR_ROW = CUR_ROW + 1

        Next I

        Call FileClose(WRECORD)

        On Error GoTo 0

        ' After an insert in the middle, the REC values set in the loop no longer match row
        ' positions. Column 0 is therefore renumbered 1 to RowCount for every row.
        If FLAG Then
            With GRD_PROP
                For I = 0 To .RowCount - 1

                    .Rows(I).Cells(0).Value = (I + 1)           'REC_ID

                Next I
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same flow and row placement as Read_Well_GC60, for the GC.5.1 layout. Coefficient and
    ''' exponent come from P1 and P2 through CVal. The grid columns are the same, so saving writes
    ''' the table back in GC.6.0 form.
    ''' </summary>
    Public Sub Read_Well_GC51(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        Dim I, CUR_ROW, FLAG, TOT_REC As Short
        Dim DATA As DATA_PROP_GC50.WLUT_DATA_51
        Dim WRECORD As Short
        Dim DISPLAY As String

        DATA = New DATA_PROP_GC50.WLUT_DATA_51
        FLAG = 0
        DISPLAY = ""

        WRECORD = FreeFile()        'GET NEXT FILE NUMBER
        FileOpen(WRECORD, FILE_NAME, OpenMode.Random, , , Len(DATA))
        TOT_REC = LOF(WRECORD) / Len(DATA)
        If START_ROW = -1 Then
            Call GRD_PROP.Rows.Clear()
            CUR_ROW = 0
        Else
            CUR_ROW = START_ROW
            If CUR_ROW <> GRD_PROP.RowCount - 1 Then FLAG = 1
        End If

        ' Header record is read and skipped, as in the GC.6.0 reader.
        FileGet(WRECORD, DATA, 1)
        For I = 2 To TOT_REC
            FileGet(WRECORD, DATA, I)

            If FLAG Then
                Call GRD_PROP.Rows.Insert(CUR_ROW)
            Else
                GRD_PROP.RowCount = CUR_ROW + 1
            End If

            GRD_PROP.Rows(CUR_ROW).Cells("REC").Value = CUR_ROW + 1             'REC_ID

            Select Case DATA.DISPLAY
                Case 0
                    DISPLAY = "No"
                Case 1
                    DISPLAY = "Yes"
            End Select
            GRD_PROP.Rows(CUR_ROW).Cells("DISPLAY").Value = DISPLAY

            GRD_PROP.Rows(CUR_ROW).Cells("ID_TYPE").Value = MakeStr(DATA.TYPE)  'TYPE (WELL)
            GRD_PROP.Rows(CUR_ROW).Cells("COEFF").Value = CVal(DATA.P1)          'WELL COEFF
            GRD_PROP.Rows(CUR_ROW).Cells("EXP").Value = CVal(DATA.P2)            'WELL EXP

            GRD_PROP.Rows(CUR_ROW).Cells("DESC").Value = MakeStr(DATA.DESC)
            GRD_PROP.Rows(CUR_ROW).Cells("REF").Value = MakeStr(DATA.REF)
            GRD_PROP.Rows(CUR_ROW).Cells("SPEC").Value = MakeStr(DATA.SPEC)

            GRD_PROP.Rows(CUR_ROW).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(CUR_ROW).Cells("REC").ReadOnly = True

            CUR_ROW = CUR_ROW + 1
        Next I

        Call FileClose(WRECORD)

        On Error GoTo 0

        ' Renumbers column 0 only when rows were inserted, for the same reason as in
        ' Read_Well_GC60.
        If FLAG Then
            With GRD_PROP
                For I = 0 To .RowCount - 1

                    .Rows(I).Cells(0).Value = (I + 1)           'REC_ID

                Next I
            End With
        End If

    End Sub

    ''' <summary>
    ''' Always saves in the GC.6.0 well layout: one header record, then one record per grid row in
    ''' row order. FilePut without a record number writes each to the next record position.
    ''' </summary>
    Public Sub Write_Well(ByRef FILENAME As String)

        With GRD_PROP

            Dim I, WRECORD, LEN_UNLK As Short
            Dim DATA As DATA_PROP_GC60.WLUT_DATA
            Dim TEMP_STR As String
            Dim LOCK_STR As String
            Dim STAT_STR As String
            DATA = New DATA_PROP_GC60.WLUT_DATA

            LEN_UNLK = 4
            STAT_STR = Init_Str(4)

            ' Errors from opening or writing are skipped from here on and reported once the file
            ' is closed.
            On Error Resume Next
            WRECORD = FreeFile()
            FileOpen(WRECORD, FILENAME, OpenMode.Random, , , Len(DATA))

            LOCK_STR = Format(LOCKED)
            TEMP_STR = "GC.6.0" & STAT_STR
            ' Header TYPE is the signature, then the four characters from Init_Str, then the lock
            ' digit. This matches the ten-plus-one split that Read_Well parses.
            DATA.TYPE = TEMP_STR & LOCK_STR

            ' This first FilePut fills record 1, which the readers skip as the header.
            FilePut(WRECORD, DATA)

            Dim TOT_REC As Short
            TOT_REC = 0
            ' The same DATA is reused for every row. Each field this loop sets is reassigned on
            ' every pass, including TYPE, which held the header text.
            For I = 0 To .RowCount - 1

                ' Case-insensitive: "yes", "Yes" and "YES" store 1. Anything else, including an
                ' empty cell, stores 0.
                Select Case UCase(MakeStr(.Rows(I).Cells("DISPLAY").Value))
                    Case "YES"
                        DATA.DISPLAY = 1
                    Case Else
                        DATA.DISPLAY = 0
                End Select

                TEMP_STR = MakeCStr(.Rows(I).Cells("ID_TYPE").Value)
                DATA.TYPE = TEMP_STR                                                                'TYPE (WELL)

                ' CVal turns the cell contents into the numeric record fields. The GC.6.0 reader
                ' puts C and E straight back into these columns.
                DATA.C = CVal(.Rows(I).Cells("COEFF").Value)
                DATA.E = CVal(.Rows(I).Cells("EXP").Value)

                TEMP_STR = MakeCStr(.Rows(I).Cells("DESC").Value)
                DATA.DESC = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("REF").Value)
                DATA.REF = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("SPEC").Value)
                DATA.SPEC = TEMP_STR

                TOT_REC = TOT_REC + 1
                FilePut(WRECORD, DATA)
            Next I

            FileClose(WRECORD)
            If Err.Number <> 0 Then MsgBox("Well Property Table Could Not Be Saved.", MsgBoxStyle.Critical, "LantaNia Error...")
            On Error GoTo 0
        End With

    End Sub

    ''' <summary>
    ''' Same checks as Read_Well, but only the GC.6.0 anode layout is accepted. An unknown signature
    ''' returns -1, and the lock digit is applied only after a load.
    ''' </summary>
    Public Function Read_Anode(ByRef START_ROW As Short, ByRef FILE_NAME As String) As Short

        Dim A, B As String
        Dim C As String()
        Dim Status As Short
        A = ""
        B = "0"
        Status = 0
        If My.Computer.FileSystem.FileExists(FILE_NAME) = False Then
            MsgBox("Anode Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical, "LantaNia Error...")
        Else
            ' Same ten-plus-one header split as the well table, so both writers produce a header
            ' readable by either check.
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)
                MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.FixedWidth
                MyReader.FieldWidths = New Integer() {10, 1}
                Try
                    C = MyReader.ReadFields()
                    A = MakeStr(C(0))
                    B = C(1)
                Catch ex As Exception
                End Try
            End Using

            If A = "GC.6.0" Then
                Call Set_App_Wait(-1)
                Read_Anode_GC60(START_ROW, FILE_NAME)
            Else
                MsgBox("Unsupported Anode Property Table Format.", MsgBoxStyle.Critical, "LantaNia Error...")
                Status = -1
                GoTo ExitForm
            End If

            Call Set_Lock(Val(B))

ExitForm:
            Call Set_App_Wait(0)
            Read_Anode = Status
        End If

    End Function

    ''' <summary>
    ''' GC.6.0 anode reader with the same row placement, header skip and renumbering rules as
    ''' Read_Well_GC60. On Error Resume Next lets it continue past a failed open or read.
    ''' </summary>
    Public Sub Read_Anode_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        Dim I, CUR_ROW, FLAG, TOT_REC As Short
        Dim DATA As DATA_PROP_GC60.ALUT_DATA
        Dim WRECORD As Short
        Dim DISPLAY As String

        DATA = New DATA_PROP_GC60.ALUT_DATA
        FLAG = 0
        DISPLAY = ""

        DATA = ANODE(0)

        On Error Resume Next
        WRECORD = FreeFile()        'GET NEXT FILE NUMBER
        FileOpen(WRECORD, FILE_NAME, OpenMode.Random, , , Len(DATA))
        ' File length over record size, minus the header, gives the number of anode rows. For
        ' example, 11 records load 10 rows.
        TOT_REC = LOF(WRECORD) / Len(DATA)

        If START_ROW = -1 Then
            Call GRD_PROP.Rows.Clear()
            CUR_ROW = 0
        Else
            CUR_ROW = START_ROW
            If CUR_ROW <> GRD_PROP.RowCount - 1 Then FLAG = 1       'NOT INSERTING A NEW ROW TO AN EMPTY TABLE
        End If

        FileGet(WRECORD, DATA, 1)
        For I = 2 To TOT_REC
            FileGet(WRECORD, DATA, I)

            If FLAG Then
                Call GRD_PROP.Rows.Insert(CUR_ROW)
            Else
                GRD_PROP.RowCount = CUR_ROW + 1
            End If

            GRD_PROP.Rows(CUR_ROW).Cells("REC").Value = CUR_ROW + 1             'REC_ID

            ' Values other than 0 and 1 keep the previous record's text, as in the well readers.
            Select Case DATA.DISPLAY
                Case 0
                    DISPLAY = "No"
                Case 1
                    DISPLAY = "Yes"
            End Select
            GRD_PROP.Rows(CUR_ROW).Cells("DISPLAY").Value = DISPLAY

            GRD_PROP.Rows(CUR_ROW).Cells("ST_CODE").Value = MakeStr(DATA.TYPE)  'TYPE
            GRD_PROP.Rows(CUR_ROW).Cells("MAKE").Value = MakeStr(DATA.MAKE)
            GRD_PROP.Rows(CUR_ROW).Cells("ANO_MTRL").Value = MakeStr(DATA.MTRL)

            ' Numeric fields go into the grid unconverted. Write_Anode later reads them back
            ' through CVal.
            GRD_PROP.Rows(CUR_ROW).Cells("WT").Value = DATA.WT
            GRD_PROP.Rows(CUR_ROW).Cells("D").Value = DATA.D
            GRD_PROP.Rows(CUR_ROW).Cells("L").Value = DATA.L
            GRD_PROP.Rows(CUR_ROW).Cells("I").Value = DATA.I

            GRD_PROP.Rows(CUR_ROW).Cells("EFF").Value = DATA.EFF
            GRD_PROP.Rows(CUR_ROW).Cells("D_RATE").Value = DATA.D_RATE
            GRD_PROP.Rows(CUR_ROW).Cells("VDP").Value = DATA.VDP

            GRD_PROP.Rows(CUR_ROW).Cells("WTUS").Value = MakeStr(DATA.WTUS)
            GRD_PROP.Rows(CUR_ROW).Cells("DUS").Value = MakeStr(DATA.DUS)
            GRD_PROP.Rows(CUR_ROW).Cells("LUS").Value = MakeStr(DATA.LUS)
            GRD_PROP.Rows(CUR_ROW).Cells("IUS").Value = MakeStr(DATA.IUS)

            GRD_PROP.Rows(CUR_ROW).Cells("RTUS").Value = MakeStr(DATA.RTUS)

            GRD_PROP.Rows(CUR_ROW).Cells("DESC").Value = MakeStr(DATA.DESC)
            GRD_PROP.Rows(CUR_ROW).Cells("REF").Value = MakeStr(DATA.REF)
            GRD_PROP.Rows(CUR_ROW).Cells("SPEC").Value = MakeStr(DATA.SPEC)

            GRD_PROP.Rows(CUR_ROW).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(CUR_ROW).Cells("REC").ReadOnly = True

            CUR_ROW = CUR_ROW + 1

        Next I

        Call FileClose(WRECORD)

        On Error GoTo 0

        ' Column 0 is renumbered only after an insert, keeping REC equal to row position plus one.
        If FLAG Then
            With GRD_PROP
                For I = 0 To .RowCount - 1

                    .Rows(I).Cells(0).Value = (I + 1)           'REC_ID

                Next I
            End With
        End If

    End Sub

    ''' <summary>
    ''' Saves the anode grid in the GC.6.0 layout: a header carrying the signature and lock digit,
    ''' then one ALUT_DATA record per grid row. Errors after On Error Resume Next are reported once the file is closed.
    ''' </summary>
    Public Sub Write_Anode(ByRef FILENAME As String)

        With GRD_PROP

            Dim I, WRECORD As Short
            Dim DATA As DATA_PROP_GC60.ALUT_DATA
            Dim TEMP_STR As String
            Dim LOCK_STR As String
            Dim STAT_STR As String
            DATA = New DATA_PROP_GC60.ALUT_DATA

            STAT_STR = Init_Str(4)

            On Error Resume Next
            WRECORD = FreeFile()
            FileOpen(WRECORD, FILENAME, OpenMode.Random, , , Len(DATA))

            ' The lock digit is written as in Write_Well, so Read_Anode passes the same value back
            ' to Set_Lock.
            LOCK_STR = Format(LOCKED)
            TEMP_STR = "GC.6.0" & STAT_STR
            DATA.TYPE = TEMP_STR & LOCK_STR

            FilePut(WRECORD, DATA)

            Dim TOT_REC As Short
            TOT_REC = 0
            For I = 0 To .RowCount - 1

                ' Same case-insensitive Yes test as Write_Well; any other text saves 0.
                Select Case UCase(MakeStr(.Rows(I).Cells("DISPLAY").Value))
                    Case "YES"
                        DATA.DISPLAY = 1
                    Case Else
                        DATA.DISPLAY = 0
                End Select

                TEMP_STR = MakeCStr(.Rows(I).Cells("ST_CODE").Value)
                DATA.TYPE = TEMP_STR                                                                    'TYPE

                TEMP_STR = MakeCStr(.Rows(I).Cells("MAKE").Value)
                DATA.MAKE = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("ANO_MTRL").Value)
                DATA.MTRL = TEMP_STR

                ' The seven numeric columns pass through CVal before being stored in the record.
                DATA.WT = CVal(.Rows(I).Cells("WT").Value)
                DATA.D = CVal(.Rows(I).Cells("D").Value)
                DATA.L = CVal(.Rows(I).Cells("L").Value)
                DATA.I = CVal(.Rows(I).Cells("I").Value)

                DATA.EFF = CVal(.Rows(I).Cells("EFF").Value)
                DATA.D_RATE = CVal(.Rows(I).Cells("D_RATE").Value)
                DATA.VDP = CVal(.Rows(I).Cells("VDP").Value)

                TEMP_STR = MakeCStr(.Rows(I).Cells("WTUS").Value)
                DATA.WTUS = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("DUS").Value)
                DATA.DUS = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("LUS").Value)
                DATA.LUS = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("IUS").Value)
                DATA.IUS = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("RTUS").Value)
                DATA.RTUS = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("DESC").Value)
                DATA.DESC = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("REF").Value)
                DATA.REF = TEMP_STR

                TEMP_STR = MakeCStr(.Rows(I).Cells("SPEC").Value)
                DATA.SPEC = TEMP_STR

                ' Each FilePut writes the next record position after the header, so grid row 0
                ' becomes record 2.
                FilePut(WRECORD, DATA)
            Next I

            FileClose(WRECORD)
            If Err.Number <> 0 Then MsgBox("Anode Property Table Could Not Be Saved.", MsgBoxStyle.Critical, "LantaNia Error...")
            On Error GoTo 0
        End With

    End Sub

End Class
