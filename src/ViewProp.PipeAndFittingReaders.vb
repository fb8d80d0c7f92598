Partial Friend Class ViewProp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 on success or after the not-found message, and -1 for an unrecognised tag.
    ''' START_ROW is passed through unchanged to the chosen reader.
    ''' </summary>
    Public Function Read_Pipe(ByRef START_ROW As Short, ByRef FILE_NAME As String) As Short

        Dim EXT As String
        Dim RECS() As String
        Dim STR As String = ""
        Dim LLOCK As String = "0"
        Dim SR As Short = 0

        ' Exit Function here returns the default 0 and leaves the grid and wait state untouched.
        If My.Computer.FileSystem.FileExists(FILE_NAME) = False Then
            MsgBox("Pipe Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Function
        End If

        EXT = Get_Ext(FILE_NAME)

        ' LST files have no header tag, so LLOCK stays "0" and Set_Lock(0) runs after the GC40
        ' read.
        If UCase(EXT) <> "LST" Then

            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)
                MyReader.TextFieldType = FileIO.FieldType.FixedWidth
                ' The header line is split into a 10-character version tag and a 1-character lock
                ' digit.
                MyReader.FieldWidths = New Integer() {10, 1}
                Try
                    RECS = MyReader.ReadFields()
                    STR = MakeStr(RECS(0))
                    LLOCK = RECS(1)
                Catch ex As Exception
                End Try
            End Using

            Select Case STR
                Case Is = "GC.6.0"
                    Set_App_Wait(True)
                    Read_Pipe_GC60(START_ROW, FILE_NAME)
                Case Is = "GC.5.2"
                    Set_App_Wait(True)
                    Read_Pipe_GC52(START_ROW, FILE_NAME)
                Case Else
                    MsgBox("Unsupported Pipe Property Table Format.", MsgBoxStyle.Critical, "LantaNia Error...")
                    SR = -1
                    ' Jumps past Set_Lock, so an unsupported file leaves the lock state as it was
                    ' but still clears the wait state.
                    GoTo EXIT_PIP
            End Select

        Else
            Set_App_Wait(True)
            Read_Pipe_GC40(START_ROW, FILE_NAME)
        End If

        Set_Lock(Val(LLOCK))

EXIT_PIP:

        Set_App_Wait(False)

        Return (SR)

    End Function

    ''' <summary>
    ''' Same flow as Read_Pipe, with a GC.5.3 reader added. On success it also hides the ID range
    ''' and size-group columns.
    ''' </summary>
    Public Function Read_Fitting(ByRef START_ROW As Short, ByRef FILE_NAME As String) As Short

        Dim EXT As String
        Dim RECS() As String
        Dim STR As String = ""
        Dim LLOCK As String = "0"
        Dim SR As Short = 0

        If My.Computer.FileSystem.FileExists(FILE_NAME) = False Then
            MsgBox("Fitting Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Function
        End If

        EXT = Get_Ext(FILE_NAME)

        If UCase(EXT) <> "LST" Then

            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)
                MyReader.TextFieldType = FileIO.FieldType.FixedWidth
                MyReader.FieldWidths = New Integer() {10, 1}
                Try
                    RECS = MyReader.ReadFields()
                    STR = MakeStr(RECS(0))
                    LLOCK = RECS(1)
                Catch ex As Exception
                End Try
            End Using

            Select Case STR
                Case Is = "GC.6.0"
                    Set_App_Wait(True)
                    Read_Fit_GC60(START_ROW, FILE_NAME)
                Case Is = "GC.5.3"
                    Set_App_Wait(True)
                    Read_Fit_GC53(START_ROW, FILE_NAME)
                Case Is = "GC.5.2"
                    Set_App_Wait(True)
                    Read_Fit_GC52(START_ROW, FILE_NAME)
                Case Else
                    MsgBox("Unsupported Fitting Property Table Format.", MsgBoxStyle.Critical, "LantaNia Error...")
                    SR = -1
                    GoTo EXIT_FIT
            End Select

        Else
            Set_App_Wait(True)
            Read_Fit_GC40(START_ROW, FILE_NAME)
        End If

        ' Val turns the lock character into a number, so a blank or non-digit character gives
        ' Set_Lock(0).
        Set_Lock(Val(LLOCK))

        ' Reached only on a supported format; the unsupported path jumps past these lines, so
        ' column visibility is left as it was.
        GRD_PROP.Columns("MAX_ID").Visible = False
        GRD_PROP.Columns("MIN_ID").Visible = False

        GRD_PROP.Columns("SIZE_GRP").Visible = False
        GRD_PROP.Columns("SIZE_TYPE").Visible = False
EXIT_FIT:

        Set_App_Wait(False)

        Return (SR)

    End Function

    ''' <summary>
    ''' Reads GC.6.0 fitting records into GRD_PROP. START_ROW = -1 replaces the whole grid. If
    ''' START_ROW equals RowCount - 1, rows are appended. Any other value inserts records at
    ''' START_ROW and renumbers afterwards.
    ''' </summary>
    Public Sub Read_Fit_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        Dim N2, FILE_NUM, SR, NR As Short
        Dim FD As New FLUT_DATA
        Dim INS_FLAG As Short = 0
        Dim STR As String = ""

        ' FD is seeded from FTG(0) before Len(FD) is taken, so the record length and FileGet use
        ' that value's layout.
        FD = FTG(0)

        ' From here until On Error GoTo 0, a failing statement is skipped and the loop carries on,
        ' including open, read and cell writes.
        On Error Resume Next
        FILE_NUM = FreeFile()
        FileOpen(FILE_NUM, FILE_NAME, OpenMode.Random, , , Len(FD))
        ' Integer division drops any trailing partial record. For example, a file of 5 record
        ' lengths gives NR = 5, which means one header record and data records 2 to 5.
        NR = LOF(FILE_NUM) \ Len(FD)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            SR = 0
        Else
            SR = START_ROW
            ' Example: with RowCount 6 and START_ROW 5, each record sets RowCount to SR + 1. The
            ' first record fills row 5 and later ones extend the grid.
            If SR <> GRD_PROP.RowCount - 1 Then INS_FLAG = 1
        End If

        ' Record 1 is the header that holds the version tag and lock digit, so it is read but not
        ' shown.
        FileGet(FILE_NUM, FD, 1)

        For N2 = 2 To NR

            Err.Clear()
            FileGet(FILE_NUM, FD, N2)
            If Err.Number <> 0 Then
                MsgBox("Fitting Property Table Record Could Not Be Read.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit For
            End If

            If INS_FLAG Then
                GRD_PROP.Rows.Insert(SR)
            Else
                GRD_PROP.RowCount = SR + 1
            End If

            GRD_PROP.Rows(SR).Cells("REC").Value = SR + 1

            ' Values other than 0 and 1 leave STR unchanged, so the row gets the previous row's
            ' text, or "" on the first row.
            Select Case FD.DISPLAY
                Case Is = 0
                    STR = "No"
                Case Is = 1
                    STR = "Yes"
            End Select

            GRD_PROP.Rows(SR).Cells("DISPLAY").Value = STR
            GRD_PROP.Rows(SR).Cells("ST_CODE").Value = MakeStr(FD.TYPE)
            GRD_PROP.Rows(SR).Cells("FIT_TYPE").Value = MakeStr(FD.FTG_TYPE)
            GRD_PROP.Rows(SR).Cells("NOM_SIZE").Value = MakeStr(FD.SIZE)
            GRD_PROP.Rows(SR).Cells("EQ_D").Value = FD.EQ_D
            GRD_PROP.Rows(SR).Cells("EQ_R").Value = FD.EQ_R
            GRD_PROP.Rows(SR).Cells("EQ_E").Value = FD.EQ_E
            GRD_PROP.Rows(SR).Cells("EQ_L").Value = FD.EQ_L
            GRD_PROP.Rows(SR).Cells("DUS").Value = MakeStr(FD.DUS)
            GRD_PROP.Rows(SR).Cells("LUS").Value = MakeStr(FD.LUS)
            GRD_PROP.Rows(SR).Cells("DESC").Value = MakeStr(FD.DESC)
            GRD_PROP.Rows(SR).Cells("REF").Value = MakeStr(FD.REF)
            GRD_PROP.Rows(SR).Cells("SPEC").Value = MakeStr(FD.SPEC)
            ' The raw number is overwritten just below by a label. Codes 96 to 99 are named
            ' groups, and any other code is shown 1-based: 0 becomes "Group-1" and 4 becomes
            ' "Group-5".
            GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = FD.SIZE_GROUP

            Select Case FD.SIZE_GROUP
                Case Is = 99
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "Any"
                Case Is = 98
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "Connection"
                Case Is = 97
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "Termination"
                Case Is = 96
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "None"
                Case Else
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "Group-" & Format(FD.SIZE_GROUP + 1, "0")
            End Select

            GRD_PROP.Rows(SR).Cells("SIZE_TYPE").Value = FD.SIZE_TYPE
            GRD_PROP.Rows(SR).Cells("MIN_ID").Value = FD.PIPE_MIN
            GRD_PROP.Rows(SR).Cells("MAX_ID").Value = FD.PIPE_MAX

            ' The record-number cell looks like a header and cannot be edited.
            GRD_PROP.Rows(SR).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
            GRD_PROP.Rows(SR).Cells("REC").ReadOnly = True

            SR = SR + 1

        Next N2

        FileClose(FILE_NUM)

        On Error GoTo 0

        ' Inserted rows push later rows down, so the first column is rewritten as 1 to RowCount to
        ' keep the numbers in sequence.
        If INS_FLAG Then

            For N2 = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(N2).Cells(0).Value = N2 + 1
            Next

        End If

    End Sub

    ''' <summary>
    ''' Same as Read_Fit_GC60 in row placement, header skip and size-group labels. The only
    ''' difference is that the DUS and LUS unit strings go through Convert_Legacy_Units before
    ''' display.
    ''' </summary>
    Public Sub Read_Fit_GC53(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        Dim N2, FILE_NUM, SR, NR As Short
        Dim FD As New FLUT_DATA
        Dim INS_FLAG As Short = 0
        Dim STR As String = ""

        FD = FTG(0)

        On Error Resume Next
        FILE_NUM = FreeFile()
        FileOpen(FILE_NUM, FILE_NAME, OpenMode.Random, , , Len(FD))
        NR = LOF(FILE_NUM) \ Len(FD)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            ' Rows.Clear runs before the file length is checked, so an empty or unreadable file
            ' leaves an empty grid.
            SR = 0
        Else
            SR = START_ROW
            If SR <> GRD_PROP.RowCount - 1 Then INS_FLAG = 1
        End If

        FileGet(FILE_NUM, FD, 1)

        For N2 = 2 To NR

            FileGet(FILE_NUM, FD, N2)

            If INS_FLAG Then
                GRD_PROP.Rows.Insert(SR)
            Else
                GRD_PROP.RowCount = SR + 1
            End If

            GRD_PROP.Rows(SR).Cells("REC").Value = SR + 1

            Select Case FD.DISPLAY
                Case Is = 0
                    STR = "No"
                Case Is = 1
                    STR = "Yes"
            End Select

            GRD_PROP.Rows(SR).Cells("DISPLAY").Value = STR
            GRD_PROP.Rows(SR).Cells("ST_CODE").Value = MakeStr(FD.TYPE)
            GRD_PROP.Rows(SR).Cells("FIT_TYPE").Value = MakeStr(FD.FTG_TYPE)
            GRD_PROP.Rows(SR).Cells("NOM_SIZE").Value = MakeStr(FD.SIZE)
            GRD_PROP.Rows(SR).Cells("EQ_D").Value = FD.EQ_D
            GRD_PROP.Rows(SR).Cells("EQ_R").Value = FD.EQ_R
            GRD_PROP.Rows(SR).Cells("EQ_E").Value = FD.EQ_E
            GRD_PROP.Rows(SR).Cells("EQ_L").Value = FD.EQ_L
            ' Only the two unit columns are converted; the equivalent-length numbers are copied
            ' unchanged.
            GRD_PROP.Rows(SR).Cells("DUS").Value = Convert_Legacy_Units(MakeStr(FD.DUS))
            GRD_PROP.Rows(SR).Cells("LUS").Value = Convert_Legacy_Units(MakeStr(FD.LUS))
            GRD_PROP.Rows(SR).Cells("DESC").Value = MakeStr(FD.DESC)
            GRD_PROP.Rows(SR).Cells("REF").Value = MakeStr(FD.REF)
            GRD_PROP.Rows(SR).Cells("SPEC").Value = MakeStr(FD.SPEC)
            GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = FD.SIZE_GROUP

            Select Case FD.SIZE_GROUP
                Case Is = 99
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "Any"
                Case Is = 98
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "Connection"
                Case Is = 97
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "Termination"
                Case Is = 96
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "None"
                Case Else
                    GRD_PROP.Rows(SR).Cells("SIZE_GRP").Value = "Group-" & Format(FD.SIZE_GROUP + 1, "0")
            End Select

            GRD_PROP.Rows(SR).Cells("SIZE_TYPE").Value = FD.SIZE_TYPE
            GRD_PROP.Rows(SR).Cells("MIN_ID").Value = FD.PIPE_MIN
            GRD_PROP.Rows(SR).Cells("MAX_ID").Value = FD.PIPE_MAX

            GRD_PROP.Rows(SR).Cells("REC").Style.BackColor = FNCT_COLOR.HEADER_CELL
            GRD_PROP.Rows(SR).Cells("REC").ReadOnly = True

            ' SR moves forward once per record in both insert and append mode, so records keep
            ' their file order in the grid.
            SR = SR + 1

        Next N2

        FileClose(FILE_NUM)

        On Error GoTo 0

        If INS_FLAG Then

            ' Renumbering covers the whole grid, not just the inserted rows.
            For N2 = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(N2).Cells(0).Value = N2 + 1
            Next

        End If

    End Sub

End Class
