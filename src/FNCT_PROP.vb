Option Explicit On 

Imports System.IO.File
Imports Microsoft.VisualBasic.FileIO
Imports System.Array
Imports System.IO

''' <summary>
''' Loads the equipment property tables into the shared arrays PIPE, REG, RLF, FTG, VLV, METER, EFV
''' and ANODE, and answers lookups against them. Read_Prop runs one Read_*_Prop routine per table.
''' Each one clears its *_OK flag, reads the version text at the start of the file, hands the file
''' to the reader for that record layout, and then rebuilds the two-level selection lists the forms
''' use. Older layouts are converted field by field into the current GC.6.0 structures, and old
''' relief codes are renumbered, so every lookup sees one shape. The Find_* and Get_* functions
''' search by TYPE after MakeStr and scale results by Calc_Fact unit factors. They rely on the
''' matching load having run first and on its count field (PID_CNT, FTG_CNT and so on) as the loop
''' bound.
''' </summary>
Module FNCT_PROP

    Structure BASE_PROP_OK
        Dim PB As Short
        Dim TB As Short
        Dim V As Short
        Dim SG As Short
        Dim CPCV As Short
        Dim HV As Short
        Dim PRP As Short
        Dim PATM As Short
        Dim PATM_METHOD As Short
        Dim ZF As Short
        Dim Z_METHOD As Short
    End Structure

    ''' <summary>
    ''' Base-condition values held alongside their unit strings (the ...US fields). VBFixedArray(23)
    ''' fixes PP at 24 Singles, indexes 0 to 23, in the layout FileGet and FilePut use.
    ''' </summary>
    Structure BASE_PROP
        Dim PB As Single
        Dim PBUS As String
        Dim PA_FACT As Single
        Dim TB As Single
        Dim TBUS As String
        Dim V As Single
        Dim VUS As String
        Dim SG As Single
        Dim SG_REAL As Short
        Dim CPCV As Single
        Dim HV As Single
        Dim HVUS As String
        Dim PRP As String
        Dim PATM_METHOD As Short
        Dim Z_METHOD As Short
        <VBFixedArray(23)> Dim PP() As Single
        ''' <summary>
        ''' A structure cannot initialise an array field, so PP stays Nothing until Init runs. Call
        ''' Init on each new BASE_PROP before indexing PP or reading the structure from a file.
        ''' </summary>
        Public Sub Init()
            ReDim PP(23)
        End Sub
    End Structure

    ''' <summary>
    ''' Compact copy of each pipe record, built by the pipe readers. ID and R are already multiplied
    ''' by the record's DU factor and E by 0.01, and IDX points back to the PIPE entry the row came
    ''' from.
    ''' </summary>
    Structure PID_DATA
        Dim OPTI As Short
        Dim GROUP As Short
        Dim ID As Single
        Dim R As Single
        Dim E As Single
        Dim IDX As Short
    End Structure

    Structure EFV_TABLE_DATA
        Dim P As Single
        Dim Q_MIN As Single
        Dim Q_MAX As Single
        Dim RESET_Q As Single
        Dim RESET_T As Single
    End Structure

    ''' <summary>
    ''' Base names of the selected property tables, without folder or extension. The Read_*_Prop
    ''' routines prefix PROP_PATH and add the table's extension, e.g. PIPE_PROP plus .ppf.
    ''' </summary>
    Public COMP_PROP As String
    Public PIPE_PROP As String
    Public FITTING_PROP As String
    Public REG_PROP As String
    Public RLF_PROP As String
    Public VALVE_PROP As String
    Public WELL_PROP As String
    Public METER_PROP As String
    Public EFV_PROP As String
    Public ANODE_PROP As String


    ''' <summary>
    ''' Parallel to PIPE: entry i summarises PIPE(i). Entry 0 is never filled by the readers,
    ''' because file record 1 is the header.
    ''' </summary>
    Public PID() As PID_DATA

    ''' <summary>
    ''' Tables in the GC.6.0 record layout. PIPE, FTG, METER, EFV and ANODE keep the file's header
    ''' record in index 0 and their data from index 1 up to the matching count. REG, RLF and VLV
    ''' (through Read_VLUT) are filled from index 0 with every record in the file.
    ''' </summary>
    Public PIPE() As DATA_PROP_GC60.PLUT_DATA
    Public REG() As DATA_PROP_GC60.RLUT_DATA
    Public VLV() As DATA_PROP_GC60.VLUT_DATA
    Public RLF() As DATA_PROP_GC60.RVLUT_DATA
    Public FTG() As DATA_PROP_GC60.FLUT_DATA
    Public METER() As DATA_PROP_GC60.MLUT_DATA
    Public EFV() As DATA_PROP_GC60.ELUT_DATA
    Public ANODE() As DATA_PROP_GC60.ALUT_DATA

    ''' <summary>
    ''' Record counts set by the readers and used as loop bounds by the lookups and list builders.
    ''' PID_CNT, FTG_CNT, METER_CNT, EFV_CNT and ANO_CNT exclude the header record; REG_CNT and
    ''' RLF_CNT count every record in the file.
    ''' </summary>
    Public PID_CNT As Short
    Public FTG_CNT As Short
    Public METER_CNT As Short
    Public EFV_CNT As Short
    Public REG_CNT As Short
    Public RLF_CNT As Short
    Public ANO_CNT As Short

    ''' <summary>
    ''' Find_Prop_IDX takes the literal styles 1 and 6, which equal TIDX_REG and TIDX_RLF.
    ''' </summary>
    Public Const TIDX_PIPE As Short = 0
    Public Const TIDX_REG As Short = 1
    Public Const TIDX_COMP As Short = 2
    Public Const TIDX_VALVE As Short = 3
    Public Const TIDX_WELL As Short = 4
    Public Const TIDX_FITTING As Short = 5
    Public Const TIDX_RLF As Short = 6
    Public Const TIDX_METER As Short = 7
    Public Const TIDX_EFV As Short = 8
    Public Const TIDX_ANODE As Short = 9
    Public Const TIDX_GP As Short = 99
    Public Const TIDX_FILTER As Short = 10
    Public Const TIDX_SCRUBBER As Short = 11

    Sub Read_Vlv_List()

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim FILENAME As String, IDX As Short, PATH_CODE As Short

        PATH_CODE = -1
        Call Set_App_Wait(PATH_CODE)
        ' Dir$ returns an empty string when no file matches, so a non-empty result means the
        ' INI_PATH copy exists.
        If Dir$(INI_PATH & "valve.lst") <> "" Then
            FILENAME = INI_PATH & "valve.lst"
        Else
            FILENAME = APP_PATH + "\ini\us\" + "valve.lst"
        End If

        FILENO = FreeFile()
        ' Until On Error GoTo 0, a failing statement is skipped and execution goes on with the
        ' next one. If FileOpen fails, LOF fails too, MAX_REC keeps its initial 0 and the loop
        ' reads nothing.
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(VLV(0)))
        ' LOF is in bytes. The Double quotient is rounded when it is stored in the Short, e.g.
        ' 1000 bytes of 300-byte records gives 3.33 and so 3 records.
        MAX_REC = LOF(FILENO) / Len(VLV(0))
        ReDim Preserve VLV(MAX_REC)

        For RECORD_NO = 1 To MAX_REC
            ' No record number is passed, so each FileGet continues with the record after the
            ' previous one, starting at record 1 after the open.
            FileGet(FILENO, VLV(RECORD_NO))
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        PATH_CODE = 0
        Call Set_App_Wait(PATH_CODE)

    End Sub

    ''' <summary>
    ''' Validates and loads the pipe table named by PIPE_PROP, then rebuilds the material and size
    ''' lists. PLUT_OK is cleared first and set only once a known version is found. On any early
    ''' exit the pipe lookups (Find_D, Find_ID, Get_Pipe_Idx, Get_Pipe_Mtrl) report failure instead
    ''' of searching the old arrays.
    ''' </summary>
    Sub Read_Pipe_Prop()
        Dim P_VERSION As String, FILENAME As String, PROP_OK As String
        Dim USER As Short, PROP_VERSION As String
        Dim TXT() As String, EX As System.Exception

        PLUT_OK = 0
        FILENAME = PROP_PATH & PIPE_PROP & ".ppf"
        USER = 0
        ' A File_Ck result of 0 is treated as the file being absent. The user is warned and
        ' PLUT_OK stays 0.
        If File_Ck(FILENAME, USER) = 0 Then
            MsgBox("The Pipe Property Table " & PIPE_PROP & " Was Not Found In The Current Property Tables Path. Calculations Which Require Pipe Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        ' A file that exists but has zero length is rejected separately, before the parser tries
        ' to read a header from it.
        If FileLen(FILENAME) = 0 Then
            MsgBox("The Pipe Property Table " & PIPE_PROP & " Is Empty. Calculations Which Require Pipe Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        ' The header is read as text. The first ten characters of the first line are the version
        ' string, and the next character goes into PROP_OK. Any exception from the parse, such as
        ' a line that cannot be split into those widths, leaves P_VERSION empty, so the Select
        ' below falls to the invalid-version case.
        Using Reader As New TextFieldParser(FILENAME)
            With Reader
                .TextFieldType = FieldType.FixedWidth
                .FieldWidths = New Integer() {10, 1}
                Try
                    TXT = .ReadFields
                    P_VERSION = MakeStr(TXT(0))
                    PROP_OK = TXT(1)
                Catch EX
                    P_VERSION = ""
                End Try
            End With
        End Using

        ' GC.6.0 files are read straight into the current layout. GC.5.2 files go through
        ' Read_PLUT_52, which recomputes each record's GROUP. PLUT_OK is raised before the reader
        ' runs.
        Select Case MakeStr(P_VERSION)

            Case "GC.6.0"
                PLUT_OK = 1
                Call Read_PLUT(FILENAME)

            Case "GC.5.2"
                PLUT_OK = 1
                Call Read_PLUT_52(FILENAME)

            Case Else
                MsgBox("The Pipe Property Table " & PIPE_PROP & " Is An Invalid Version. Calculations Which Require Pipe Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                Exit Sub
        End Select
        ' Reached only after a version match, so the material list is rebuilt from the PIPE array
        ' just loaded.
        Call Create_Pipe_Mtrl_List()

    End Sub

    ''' <summary>
    ''' Reads a GC.6.0 pipe file in which record 1 is a header and records 2 onward are pipes.
    ''' Record n goes to PIPE(n-1), so pipes occupy PIPE(1) to PIPE(PID_CNT). Each pipe is
    ''' summarised into PID at the same index.
    ''' </summary>
    Sub Read_PLUT(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim idx As Short, PATH_CODE As Short
        Dim DU As Single


        PATH_CODE = -1
        Call Set_App_Wait(PATH_CODE)
        ' ReDim without Preserve discards the previously loaded pipes before the file is checked.
        ReDim PIPE(1)

        PATH_CODE = 0
        ' The file is checked again because this reader can also be called on its own. If the
        ' check fails, PIPE holds only the two default entries.
        If File_Ck(CStr(FILENAME), PATH_CODE) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(PIPE(0)))
        If Err.Number <> 0 Then
            On Error GoTo 0
            PLUT_OK = 0
            PID_CNT = 0
            MsgBox("The Pipe Property Table " & PIPE_PROP & " Could Not Be Read. Calculations Which Require Pipe Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Call Set_App_Wait(0)
            Exit Sub
        End If
        ' MAX_REC counts the header as well, e.g. a 5-record file gives MAX_REC 5 and PID_CNT 4.
        MAX_REC = LOF(FILENO) / Len(PIPE(0))
        PID_CNT = MAX_REC - 1
        ' PIPE was just emptied, so Preserve keeps nothing of the old table. PID keeps earlier
        ' entries up to the new bound, and the loop overwrites them from index 1.
        ReDim Preserve PIPE(PID_CNT)
        ReDim Preserve PID(PID_CNT)

        ' Record 1 is the header. It is kept in PIPE(0) and is not summarised into PID.
        FileGet(FILENO, PIPE(0), 1)
        For RECORD_NO = 2 To MAX_REC
            idx = RECORD_NO - 1
            FileGet(FILENO, PIPE(idx), RECORD_NO)
            With PID(idx)
                ' Dimensions are converted with the record's own DU factor, e.g. ID 2.0 with DU
                ' 25.4 stores 50.8 in PID. E is scaled by 0.01, so 100 becomes 1.0. PIPE keeps the
                ' unconverted values.
                DU = PIPE(idx).DU
                .OPTI = PIPE(idx).OPTI
                .GROUP = PIPE(idx).GROUP
                .ID = PIPE(idx).ID * DU
                .R = PIPE(idx).R * DU
                .E = PIPE(idx).E * 0.01
                .IDX = idx
            End With
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        PATH_CODE = 0
        Call Set_App_Wait(PATH_CODE)

    End Sub

    ''' <summary>
    ''' Maps a regulator equation code to its display name; Get_Reg_Code is the inverse. Codes 12 to
    ''' 14, negative codes and anything above 18 have no regulator name and give an empty string.
    ''' </summary>
    Function Get_Reg_Str(ByRef EQ As Short) As String
        Select Case EQ
            Case 18
                Return "Donkin"
            Case 0
                Return "Fisher"
            Case 1
                Return "Rockwell"
            Case 2
                Return "Equimeter"
            Case 3
                Return "American AFV"
            Case 4
                Return "American"
            Case 5
                Return "ISA-S75.01"
            Case 6
                Return "Grove 900"
            Case 7
                Return "Mooney"
            Case 8
                Return "Grove 80"
            Case 9
                Return "Table"
            Case 10
                Return "Pietro Fiorentini"
            Case 11
                Return "Universal"
            Case 15
                Return "Mokveld"
            Case 16
                Return "Itron"
            Case 17
                Return "Grove 83"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Exact, case-sensitive match against the names Get_Reg_Str produces. Any other text,
    ''' including a name that differs only in case, returns 99.
    ''' </summary>
    Function Get_Reg_Code(ByRef EQ As String) As Short
        Select Case EQ
            Case "Donkin"
                Return 18
            Case "Fisher"
                Return 0
            Case "Rockwell"
                Return 1
            Case "Equimeter"
                Return 2
            Case "American AFV"
                Return 3
            Case "American"
                Return 4
            Case "ISA-S75.01"
                Return 5
            Case "Grove 900"
                Return 6
            Case "Mooney"
                Return 7
            Case "Grove 80"
                Return 8
            Case "Table"
                Return 9
            Case "Pietro Fiorentini"
                Return 10
            Case "Universal"
                Return 11
            Case "Mokveld"
                Return 15
            Case "Itron"
                Return 16
            Case "Grove 83"
                Return 17
            Case Else
                Return 99
        End Select
    End Function

    ''' <summary>
    ''' Maps relief equation names to codes in the numbering used by GC.5.3 and later files; unknown
    ''' names give 99. Several names share codes with the regulator list, such as Fisher 0, Rockwell
    ''' 1 and Grove 83 17.
    ''' </summary>
    Function Get_Rlf_Code(ByRef EQ As String) As Short
        Select Case EQ
            Case "Anderson Greenwood 90"
                Return 14
            Case "American AFV"
                Return 3
            Case "API 520"
                Return 13
            Case "ASME BPV"
                Return 12
            Case "Equimeter"
                Return 2
            Case "Fisher"
                Return 0
            Case "Grove 80"
                Return 8
            Case "Grove 900"
                Return 6
            Case "ISA-S75.01"
                Return 5
            Case "Mooney"
                Return 7
            Case "Rockwell"
                Return 1
            Case "Grove 83"
                Return 17
            Case "Flow Safe"
                Return 20
            Case Else
                Return 99
        End Select
    End Function

    ''' <summary>
    ''' The code-to-name mapping depends on the table version, because older relief files numbered
    ''' the equations differently. For example, code 3 means API 520 in the GC.5.x list but American
    ''' AFV in GC.6.0 and GC.5.3. An unlisted version returns the empty string set by the first
    ''' assignment.
    ''' </summary>
    Function Get_Rlf_Str(ByRef EQ As Short, ByRef VER As String) As String

        Get_Rlf_Str = ""

        Select Case VER

            Case "GC.6.0", "GC.5.3"
                Select Case EQ
                    Case 14
                        Return "Anderson Greenwood 90"
                    Case 0
                        Return "Fisher"
                    Case 1
                        Return "Rockwell"
                    Case 2
                        Return "Equimeter"
                    Case 13
                        Return "API 520"
                    Case 3
                        Return "American AFV"
                    Case 12
                        Return "ASME BPV"
                    Case 7
                        Return "Mooney"
                    Case 5
                        Return "ISA-S75.01"
                    Case 6
                        Return "Grove 900"
                    Case 8
                        Return "Grove 80"
                    Case 17
                        Return "Grove 83"
                    Case 20
                        Return "Flow Safe"
                    Case Else
                        Return ""
                End Select

            Case "GC.5.0", "GC.5.1", "GC.5.2", "SM.5.4", "GC.4.2"
                Select Case EQ
                    Case 0
                        Return "Fisher"
                    Case 1
                        Return "Rockwell"
                    Case 2
                        Return "Equimeter"
                    Case 3
                        Return "API 520"
                    Case 4
                        Return "American AFV"
                    Case 5
                        Return "ASME BPV"
                    Case 7
                        Return "Mooney"
                    Case 8
                        Return "Table"
                    Case Else
                        Return ""
                End Select

        End Select
    End Function

    ''' <summary>
    ''' Unlike the regulator and relief lookups, the name is upper-cased first, so 'crane' and
    ''' 'CRANE' both give 1. Unknown names give 99.
    ''' </summary>
    Function Get_Valve_Code(ByRef EQ As String) As Short
        Select Case UCase(EQ)
            Case "UNIVERSAL"
                Return 0
            Case "CRANE"
                Return 1
            Case "ROCKWELL"
                Return 2
            Case Else
                Return 99
        End Select
    End Function

    ''' <summary>
    ''' Inverse of Get_Valve_Code for codes 0 to 2; any other code gives an empty string.
    ''' </summary>
    Function Get_Valve_Str(ByRef EQ As Short) As String
        Select Case EQ
            Case 0
                Return "Universal"
            Case 1
                Return "Crane"
            Case 2
                Return "Rockwell"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Same validation steps as Read_Pipe_Prop, for the fitting table (.fpf). GC.5.2 files are
    ''' converted by Read_FLUT_52, while GC.6.0 and GC.5.3 files share the current layout. The
    ''' fitting type and size lists are rebuilt after a successful read.
    ''' </summary>
    Sub Read_Fitting_Prop()

        Dim P_VERSION As String, PROP_OK As String, USER As Short
        Dim FILENAME As String
        Dim PROP_VERSION As String
        Dim TXT() As String, EX As System.Exception

        FLUT_OK = 0
        FILENAME = PROP_PATH & FITTING_PROP & ".fpf"

        USER = 0
        If File_Ck(FILENAME, USER) = 0 Then
            MsgBox("The Fitting Property Table Was Not Found In The Current Property Tables Path. Calculations Which Require Fitting Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        If FileLen(FILENAME) = 0 Then
            MsgBox("The Fitting Property Table Is Empty. Calculations Which Require Fitting Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        Using Reader As New TextFieldParser(FILENAME)
            With Reader
                .TextFieldType = FieldType.FixedWidth
                .FieldWidths = New Integer() {10, 1}
                Try
                    TXT = .ReadFields
                    P_VERSION = MakeStr(TXT(0))
                    PROP_OK = TXT(1)
                Catch EX
                    P_VERSION = ""
                End Try

            End With
        End Using

        Select Case MakeStr(P_VERSION)

            Case "GC.5.2"
                FLUT_OK = 1
                Call Read_FLUT_52(FILENAME)

            Case "GC.6.0", "GC.5.3"
                FLUT_OK = 1
                Call Read_FLUT(FILENAME)

            Case Else

                MsgBox("The Fitting Property Table Is An Invalid Version. Calculations Which Require Fitting Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                Exit Sub
        End Select

        Call Create_Fitting_Select_List()

    End Sub

    ''' <summary>
    ''' Reads the current fitting layout. Record 1 (the header) goes to FTG(0) and record n+1 to
    ''' FTG(n), so fittings occupy FTG(1) to FTG(FTG_CNT).
    ''' </summary>
    Sub Read_FLUT(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim idx As Short, PATH_CODE As Short

        PATH_CODE = -1
        Call Set_App_Wait(PATH_CODE)
        ReDim FTG(1)

        PATH_CODE = 0
        If File_Ck(CStr(FILENAME), PATH_CODE) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(FTG(0)))
        ' Whole records only, as in the table editor; FTG_CNT is one less because of the header.
        MAX_REC = LOF(FILENO) \ Len(FTG(0))
        FTG_CNT = MAX_REC - 1
        ReDim Preserve FTG(FTG_CNT)

        FileGet(FILENO, FTG(0), 1)
        For RECORD_NO = 1 To FTG_CNT
            FileGet(FILENO, FTG(RECORD_NO), RECORD_NO + 1)
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        PATH_CODE = 0
        Call Set_App_Wait(PATH_CODE)

    End Sub

    ''' <summary>
    ''' GC.6.0 and GC.5.4 files share one record layout and differ only in which reader is called;
    ''' GC.5.3 files are converted field by field. The maker/model lists are then rebuilt with style
    ''' 0, the regulator branch of Create_Dev_Man_List.
    ''' </summary>
    Sub Read_Reg_Prop()
        Dim P_VERSION As String, PROP_OK As String, FILENAME As String, USER As Short
        Dim PROP_VERSION As String
        Dim TXT() As String, EX As System.Exception
        RLUT_OK = 0
        FILENAME = PROP_PATH & REG_PROP & ".rpf"

        USER = 0
        If File_Ck(FILENAME, USER) = 0 Then
            MsgBox("The Regulator Property Table Was Not Found In The Current Property Tables Path. Calculations Which Require Regulator Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        If FileLen(FILENAME) = 0 Then
            MsgBox("The Regulator Property Table Is Empty. Calculations Which Require Regulator Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        Using Reader As New TextFieldParser(FILENAME)
            With Reader
                .TextFieldType = FieldType.FixedWidth
                .FieldWidths = New Integer() {10, 1}
                Try
                    TXT = .ReadFields
                    P_VERSION = MakeStr(TXT(0))
                    PROP_OK = TXT(1)
                Catch EX
                    P_VERSION = ""
                End Try

            End With
        End Using

        Select Case MakeStr(P_VERSION)

            Case "GC.6.0"
                RLUT_OK = 1
                Call Read_Reg_GC60(FILENAME)

            Case "GC.5.4"
                RLUT_OK = 1
                Call Read_Reg_GC54(FILENAME)

            Case "GC.5.3"
                RLUT_OK = 1
                Call Read_Reg_GC53(FILENAME)

            Case Else

                MsgBox("The Regulator Property Table Is An Invalid Version. Calculations Which Require Regulator Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                Exit Sub
        End Select
        USER = 0
        Call Create_Dev_Man_List(USER)

    End Sub

    ''' <summary>
    ''' GC.6.0 and GC.5.3 relief files are read as they are. GC.5.2 files are read with the same
    ''' record size but have their equation codes renumbered. Style 1 selects the relief branch of
    ''' the list builder.
    ''' </summary>
    Sub Read_Rlf_Prop()
        Dim P_VERSION As String, FILENAME As String, PROP_OK As String, USER As Short
        Dim PROP_VERSION As String
        Dim TXT() As String, EX As System.Exception
        RVLUT_OK = 0
        FILENAME = PROP_PATH & RLF_PROP & ".lpf"

        USER = 0
        If File_Ck(FILENAME, USER) = 0 Then
            MsgBox("The Relief Valve Property Table Was Not Found In The Current Property Tables Path. Calculations Which Require Relief Valve Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        If FileLen(FILENAME) = 0 Then
            MsgBox("The Relief Valve Property Table Is Empty. Calculations Which Require Relief Valve Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        Using Reader As New TextFieldParser(FILENAME)
            With Reader
                .TextFieldType = FieldType.FixedWidth
                .FieldWidths = New Integer() {10, 1}
                Try
                    TXT = .ReadFields
                    P_VERSION = MakeStr(TXT(0))
                    PROP_OK = TXT(1)
                Catch EX
                    P_VERSION = ""
                End Try

            End With
        End Using

        Select Case MakeStr(P_VERSION)

            Case "GC.6.0", "GC.5.3"
                RVLUT_OK = 1
                Call Read_RVLUT(FILENAME)

            Case "GC.5.2"
                RVLUT_OK = 1
                Call Read_RVLUT_52(FILENAME)

            Case Else

                MsgBox("The Relief Valve Property Table Is An Invalid Version. Calculations Which Require Relief Valve Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                Exit Sub
        End Select
        USER = 1
        Call Create_Dev_Man_List(USER)

    End Sub

    ''' <summary>
    ''' Relief files are read with no header record: record n is stored in RLF(n-1), and RLF_CNT is
    ''' the number of records in the file.
    ''' </summary>
    Sub Read_RVLUT(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short

        Call Set_App_Wait(-1)
        ReDim RLF(1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(RLF(0)))
        ' Rounded as in the other readers, e.g. 2400 bytes of 400-byte records gives 6.
        RLF_CNT = LOF(FILENO) / Len(RLF(0))
        ' RLF is sized RLF_CNT, one more slot than the records read. The last slot keeps default
        ' values.
        ReDim Preserve RLF(RLF_CNT)

        For RECORD_NO = 1 To RLF_CNT
            FileGet(FILENO, RLF(RECORD_NO - 1), RECORD_NO)
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Only GC.6.0 and GC.5.3 valve files are accepted, and both are read by Read_VLUT. No
    ''' selection list is built for valves.
    ''' </summary>
    Sub Read_Valve_Prop()
        Dim P_VERSION As String, PROP_OK As String, FILENAME As String, USER As Short
        Dim PROP_VERSION As String
        Dim TXT() As String, EX As System.Exception
        VLUT_OK = 0
        FILENAME = PROP_PATH & VALVE_PROP & ".vpf"

        USER = 0
        If File_Ck(FILENAME, USER) = 0 Then
            MsgBox("The Valve Property Table Was Not Found In The Current Property Tables Path. Calculations Which Require Valve Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        If FileLen(FILENAME) = 0 Then
            MsgBox("The Valve Property Table Is Empty. Calculations Which Require Valve Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        Using Reader As New TextFieldParser(FILENAME)
            With Reader
                .TextFieldType = FieldType.FixedWidth
                .FieldWidths = New Integer() {10, 1}
                Try
                    TXT = .ReadFields
                    P_VERSION = MakeStr(TXT(0))
                    PROP_OK = TXT(1)
                Catch EX
                    P_VERSION = ""
                End Try

            End With
        End Using

        Select Case MakeStr(P_VERSION)

            Case "GC.6.0", "GC.5.3"
                VLUT_OK = 1
                Call Read_VLUT(FILENAME)

            Case Else

                MsgBox("The Valve Property Table Is An Invalid Version. Calculations Which Require Valve Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Like Read_RVLUT there is no header record, so record n goes to VLV(n-1). The record count is
    ''' not stored in any shared count field.
    ''' </summary>
    Sub Read_VLUT(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short

        Call Set_App_Wait(-1)
        ReDim VLV(1)
        If File_Ck(FILENAME, 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(VLV(0)))
        ' Rounded as elsewhere. VLV is sized MAX_REC, but only VLV(0) to VLV(MAX_REC - 1) are
        ' read.
        MAX_REC = LOF(FILENO) / Len(VLV(0))
        ReDim Preserve VLV(MAX_REC)
        For RECORD_NO = 1 To MAX_REC
            FileGet(FILENO, VLV(RECORD_NO - 1), RECORD_NO)
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Loads every table in turn. Each step shows its own message box and clears its own flag on a
    ''' problem, so one missing or bad table does not stop the others from loading.
    ''' </summary>
    Sub Read_Prop()

        Call Read_Pipe_Prop()
        Call Read_Reg_Prop()
        Call Read_Rlf_Prop()
        Call Read_Fitting_Prop()
        Call Read_Valve_Prop()
        Call Read_Meter_Prop()
        Call Read_EFV_Prop()
        Call Read_Anode_Prop()

    End Sub

    ''' <summary>
    ''' Maps a meter style code to a name. Codes 4 and 5 are not listed, and 7, 8 and every unlisted
    ''' code give an empty string.
    ''' </summary>
    Function Get_Meter_Str(ByRef STYLE As Short) As String

        Select Case STYLE
            Case 0
                Return "Diaphragm"
            Case 1
                Return "Rotary"
            Case 2
                Return "Turbine"
            Case 3
                Return "Pulse"
            Case 6
                Return "UltraSonic"
            Case 7
                Return ""
            Case 8
                Return ""
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Inverse of Get_Meter_Str and case-sensitive: 'UltraSonic' must match that exact
    ''' capitalisation. Unknown text gives 99.
    ''' </summary>
    Function Get_Meter_Code(ByRef STYLE As String) As Short

        Select Case STYLE
            Case "Diaphragm"
                Return 0
            Case "Rotary"
                Return 1
            Case "Turbine"
                Return 2
            Case "Pulse"
                Return 3
            Case "UltraSonic"
                Return 6
            Case Else
                Return 99
        End Select
    End Function

    ''' <summary>
    ''' GC.5.3 meter files are converted by Read_MLUT_53; GC.6.0 and GC.5.4 files share the current
    ''' layout. The maker/model lists are rebuilt afterwards.
    ''' </summary>
    Sub Read_Meter_Prop()
        Dim P_VERSION As String, PROP_OK As String, FILENAME As String, USER As Short
        Dim PROP_VERSION As String
        Dim TXT() As String, EX As System.Exception
        MLUT_OK = 0
        FILENAME = PROP_PATH & METER_PROP & ".mpf"

        USER = 0
        If File_Ck(FILENAME, USER) = 0 Then
            MsgBox("The Meter Property Table Was Not Found In The Current Property Tables Path. Calculations Which Require Meter Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        If FileLen(FILENAME) = 0 Then
            MsgBox("The Meter Property Table Is Empty. Calculations Which Require Meter Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        Using Reader As New TextFieldParser(FILENAME)
            With Reader
                .TextFieldType = FieldType.FixedWidth
                .FieldWidths = New Integer() {10, 1}
                Try
                    TXT = .ReadFields
                    P_VERSION = MakeStr(TXT(0))
                    PROP_OK = TXT(1)
                Catch EX
                    P_VERSION = ""
                End Try

            End With
        End Using

        Select Case MakeStr(P_VERSION)

            Case "GC.5.3"
                MLUT_OK = 1
                Call Read_MLUT_53(FILENAME)

            Case "GC.6.0", "GC.5.4"
                MLUT_OK = 1
                Call Read_MLUT(FILENAME)

            Case Else

                MsgBox("The Meter Property Table Is An Invalid Version. Calculations Which Require Meter Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                Exit Sub
        End Select
        Call Create_Meter_Select_List()

    End Sub

    ''' <summary>
    ''' Reads the header into METER(0) by explicit record number, then relies on sequential FileGet
    ''' calls to continue from record 2. Meters therefore occupy METER(1) to METER(METER_CNT).
    ''' </summary>
    Sub Read_MLUT(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short

        Call Set_App_Wait(-1)
        ReDim METER(1)
        If File_Ck(FILENAME, 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(METER(0)))
        MAX_REC = LOF(FILENO) / Len(METER(0))
        ReDim Preserve METER(MAX_REC)
        METER_CNT = MAX_REC - 1
        FileGet(FILENO, METER(0), 1)
        For RECORD_NO = 1 To METER_CNT
            ' FileGet without a record number reads the record after the last one accessed, so
            ' this loop reads records 2 to MAX_REC.
            FileGet(FILENO, METER(RECORD_NO))
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Accepts GC.6.0 and GC.5.1 excess-flow valve files, reads both with the current record size
    ''' through Read_ELUT, and then rebuilds the EFV maker/model lists.
    ''' </summary>
    Sub Read_EFV_Prop()
        Dim P_VERSION As String, PROP_OK As String, FILENAME As String, USER As Short
        Dim PROP_VERSION As String
        Dim TXT() As String, EX As System.Exception
        ELUT_OK = 0
        FILENAME = PROP_PATH & EFV_PROP & ".epf"

        USER = 0
        If File_Ck(FILENAME, USER) = 0 Then
            MsgBox("The EFV Property Table Was Not Found In The Current Property Tables Path. Calculations Which Require EFV Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        If FileLen(FILENAME) = 0 Then
            MsgBox("The EFV Property Table Is Empty. Calculations Which Require EFV Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        Using Reader As New TextFieldParser(FILENAME)
            With Reader
                .TextFieldType = FieldType.FixedWidth
                .FieldWidths = New Integer() {10, 1}
                Try
                    TXT = .ReadFields
                    P_VERSION = MakeStr(TXT(0))
                    PROP_OK = TXT(1)
                Catch EX
                    P_VERSION = ""
                End Try

            End With
        End Using

        Select Case MakeStr(P_VERSION)

            Case "GC.6.0", "GC.5.1"

                ELUT_OK = 1
                Call Read_ELUT(FILENAME)

            Case Else

                MsgBox("The EFV Property Table Is An Invalid Version. Calculations Which Require EFV Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                Exit Sub
        End Select
        Call Create_EFV_Select_List()

    End Sub

    ''' <summary>
    ''' Same header-then-sequential pattern as Read_MLUT: the header goes to EFV(0), and the valves
    ''' to EFV(1) through EFV(EFV_CNT).
    ''' </summary>
    Sub Read_ELUT(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short

        Call Set_App_Wait(-1)
        ReDim EFV(1)
        If File_Ck(FILENAME, 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(EFV(0)))
        MAX_REC = LOF(FILENO) / Len(EFV(0))
        ReDim Preserve EFV(MAX_REC)
        EFV_CNT = MAX_REC - 1
        FileGet(FILENO, EFV(0), 1)
        For RECORD_NO = 1 To EFV_CNT
            FileGet(FILENO, EFV(RECORD_NO))
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Only style 0 has a name. Get_EFV_Code maps that name back to 0 and returns 99 for any other
    ''' text.
    ''' </summary>
    Function Get_EFV_Str(ByRef STYLE As Short) As String
        Select Case STYLE
            Case 0
                Return "In-Line Insert"
            Case Else
                Return ""
        End Select
    End Function

    Function Get_EFV_Code(ByRef STYLE As String) As Short
        Select Case STYLE
            Case "In-Line Insert"
                Return 0
            Case Else
                Return 99
        End Select
    End Function

    ''' <summary>
    ''' Linear search of PIPE(1) to PIPE(PID_CNT) for the first entry whose TYPE matches CODE, with
    ''' MakeStr applied to both sides. On a match, OD, T, ID and R are multiplied by the Calc_Fact
    ''' factor for the record's diameter unit, and SMYS by the factor for its strength unit. E is
    ''' returned raw, unlike the 0.01-scaled copy in PID. When the function returns False (table not
    ''' loaded or no match), the outputs are left unchanged.
    ''' </summary>
    Public Function Find_D(ByRef CODE As String, ByRef OD As Single, ByRef T As Single, _
        ByRef ID As Single, ByRef R As Single, _
        Optional ByRef E As Single = 0, _
        Optional ByRef SMYS As Single = 0) _
    As Boolean

        Dim i As Short, def As Single

        Find_D = False

        If PLUT_OK = 0 Then Exit Function

        Dim [TYPE] As String = MakeStr(CODE)
        For i = 1 To PID_CNT
            If MakeStr(PIPE(i).TYPE) = [TYPE] Then
                With PIPE(i)
                    ' One factor serves all four dimensions because they share the record's DUS
                    ' unit, e.g. a factor of 25.4 turns an OD of 2.375 into 60.325.
                    def = Calc_Fact("DUS", .DUS, 0)
                    OD = .OD * def
                    T = .T * def
                    ID = .ID * def
                    R = .R * def
                    E = .E
                    SMYS = .SMYS * Calc_Fact("PUS", .SUS, 0)
                End With
                Find_D = True
                Exit For
            End If
        Next i

    End Function
    ''' <summary>
    ''' Takes the first FTG entry with a matching TYPE. Equivalent diameter and roughness use the
    ''' diameter-unit factor, equivalent length uses the length-unit factor, and EQ_E is divided by
    ''' 100, so 50 becomes 0.5. Returns False, with the outputs unchanged, if fittings are not
    ''' loaded or no TYPE matches.
    ''' </summary>
    Public Function Find_Ftg(ByRef CODE As String, ByRef D As Single, ByRef L As Single, ByRef R As Single, ByRef E As Single) As Boolean

        Dim i As Short, [TYPE] As String

        Find_Ftg = False
        [TYPE] = MakeStr(CODE)
        If FLUT_OK = 0 Then Exit Function

        For i = 1 To FTG_CNT
            If MakeStr(FTG(i).TYPE) = [TYPE] Then
                With FTG(i)
                    D = .EQ_D * Calc_Fact("DUS", .DUS, 0)
                    L = .EQ_L * Calc_Fact("LUS", .LUS, 0)
                    R = .EQ_R * Calc_Fact("DUS", .DUS, 0)
                    E = .EQ_E / 100
                End With
                Find_Ftg = True
                Exit For
            End If
        Next i

    End Function
    ''' <summary>
    ''' Works like Find_Ftg for excess-flow valves, except that R and E come back as the fixed
    ''' values 0.0006 and 1 rather than from the record. FILENAME receives the record's DATA_TABLE
    ''' text after MakeStr.
    ''' </summary>
    Function Find_EFV(ByRef CODE As String, ByRef D As Single, ByRef L As Single, _
        ByRef R As Single, ByRef E As Single, ByRef FILENAME As String) As Boolean

        Dim i As Short, [TYPE] As String

        Find_EFV = False
        [TYPE] = MakeStr(CODE)
        If ELUT_OK = 0 Then Exit Function

        For i = 1 To EFV_CNT
            If MakeStr(EFV(i).TYPE) = [TYPE] Then
                With EFV(i)
                    D = .EQ_D * Calc_Fact("DUS", .DUS, 0)
                    L = .EQ_L * Calc_Fact("LUS", .LUS, 0)
                    R = 0.0006
                    E = 1
                    FILENAME = MakeStr(.DATA_TABLE)
                End With
                Find_EFV = True
                Exit For
            End If
        Next i

    End Function
    ''' <summary>
    ''' Builds two-level maker/model lists: style 0 reads REG into REG_MAN and REG_MDL, style 1
    ''' reads RLF into RLF_MAN and RLF_MDL. MAN(1..n) holds the distinct makers in first-seen order,
    ''' and MAN(0) holds the count n as text. MDL(m, 1..c) holds the distinct models of maker m, and
    ''' MDL(m, 0) their count c. For example, records (A,X), (A,X), (B,Y), (A,Z) give MAN = 2, A, B;
    ''' MDL(1) = 2, X, Z; MDL(2) = 1, Y. Any other style leaves both lists unchanged.
    ''' </summary>
    Sub Create_Dev_Man_List(ByRef STYLE As Short)

        Dim i As Short, j As Short, k As Short, m As Short, maxc1 As Short, maxc2 As Short
        Dim max1 As Short, max2 As Short
        Dim c1() As Short


        Select Case STYLE
            Case 0 'REGULATOR
                max1 = 0
                ' Both dimensions start at the record count. Neither the number of makers nor the
                ' models of one maker can exceed the number of records scanned, and that bounds
                ' the growth checks below.
                maxc1 = REG_CNT
                ReDim REG_MAN(maxc1)
                ReDim c1(maxc1)
                maxc2 = REG_CNT
                ReDim REG_MDL(maxc1, maxc2)

                For j = 1 To REG_CNT
                    ' Regulators flagged DISPLAY = 0 are left out of the lists; the relief branch
                    ' below has no such filter.
                    If REG(j).DISPLAY = 0 Then Continue For
                    k = 0
                    For i = 1 To max1
                        If REG_MAN(i) = MakeStr(REG(j).MAKE) Then
                            k = i
                            Exit For
                        End If
                    Next i
                    ' k = 0 here means the maker is new. It is appended, and k stays 0 so that its
                    ' first model is added below. For a known maker, k is reused to search that
                    ' maker's models.
                    If k = 0 Then
                        If max1 = maxc1 Then
                            maxc1 = maxc1 + 10
                            ReDim Preserve REG_MAN(maxc1)
                            ReDim Preserve c1(maxc1)
                            ReDim Preserve REG_MDL(maxc1, maxc2)
                        End If
                        max1 = max1 + 1
                        m = max1
                        REG_MAN(max1) = MakeStr(REG(j).MAKE)
                    Else
                        m = k
                        k = 0

                        For i = 1 To c1(m)
                            If REG_MDL(m, i) = MakeStr(REG(j).MODEL) Then
                                k = i
                                Exit For
                            End If
                        Next i
                    End If
                    ' The model is added only if this maker does not already have it, so a
                    ' repeated maker/model pair appears once.
                    If k = 0 Then
                        If c1(m) = maxc2 Then
                            maxc2 = maxc2 + 10
                            ReDim Preserve REG_MDL(maxc1, maxc2)
                        End If
                        c1(m) = c1(m) + 1
                        REG_MDL(m, c1(m)) = MakeStr(REG(j).MODEL)
                    End If

                Next j
                ' Slot 0 of each list carries the count as text, which is why the names start at
                ' index 1.
                REG_MAN(0) = Format(max1)
                For j = 1 To max1
                    REG_MDL(j, 0) = CStr(c1(j))
                Next j

            Case 1 'RELIEF
                max1 = 0
                maxc1 = RLF_CNT
                ReDim RLF_MAN(maxc1)
                ReDim c1(maxc1)
                maxc2 = RLF_CNT
                ReDim RLF_MDL(maxc1, maxc2)

                For j = 1 To RLF_CNT - 1
                    k = 0
                    For i = 1 To max1
                        If CStr(RLF_MAN(i)) = MakeStr(RLF(j).MAKE) Then
                            k = i
                            Exit For
                        End If
                    Next i
                    If k = 0 Then
                        If max1 = maxc1 Then
                            maxc1 = maxc1 + 10
                            ReDim Preserve RLF_MAN(maxc1)
                            ReDim Preserve c1(maxc1)
                            ReDim Preserve RLF_MDL(maxc1, maxc2)
                        End If
                        max1 = max1 + 1
                        m = max1
                        RLF_MAN(max1) = MakeStr(RLF(j).MAKE)
                    Else
                        m = k
                        k = 0

                        For i = 1 To c1(m)
                            If RLF_MDL(m, i) = MakeStr(RLF(j).MODEL) Then
                                k = i
                                Exit For
                            End If
                        Next i
                    End If
                    If k = 0 Then
                        If c1(m) = maxc2 Then
                            maxc2 = maxc2 + 10
                            ReDim Preserve RLF_MDL(maxc1, maxc2)
                        End If
                        c1(m) = c1(m) + 1
                        RLF_MDL(m, c1(m)) = MakeStr(RLF(j).MODEL)
                    End If

                Next j
                RLF_MAN(0) = Format(max1)
                For j = 1 To max1
                    RLF_MDL(j, 0) = CStr(c1(j))
                Next j
        End Select
        Erase c1

    End Sub

    ''' <summary>
    ''' Returns -1 with the matching pipe's ID and R converted into the caller's diameter unit, or 0
    ''' if pipes are not loaded or no TYPE matches. The conversion factor is Calc_Fact for the
    ''' table's unit divided by Calc_Fact for the requested unit. For example, factors 25.4 and 1
    ''' give 25.4, so an ID of 2 becomes 50.8.
    ''' </summary>
    Function Find_ID(ByRef CODE As String, ByRef ID As Single, ByRef R As Single, ByRef DUS As String) _
    As Short
        Dim fact As Single, i As Short, [TYPE] As String

        [TYPE] = MakeStr(CODE)
        If PLUT_OK = 0 Then
            Find_ID = 0
            Exit Function
        Else
            Find_ID = 0
        End If

        For i = 1 To PID_CNT
            If MakeStr(PIPE(i).TYPE) = [TYPE] Then
                With PIPE(i)
                    If DUS <> "" Then
                        fact = Calc_Fact("DUS", .DUS, 0) / Calc_Fact("DUS", DUS, 0)
                    Else
                        fact = 1
                        ' DUS is ByRef, so an empty string from the caller means no conversion and
                        ' is replaced with the pipe's own unit. The caller can pass that unit back
                        ' on later calls.
                        DUS = .DUS
                    End If
                    ID = .ID * fact
                    R = .R * fact
                    Find_ID = -1
                    Exit For
                End With
            End If
        Next i
    End Function
    ''' <summary>
    ''' Converts a GC.5.0 regulator file into the current layout, reading every record as a
    ''' regulator, with record n going to REG(n-1). The single EQ and P1 to P4 values are copied
    ''' into both the _C and _F sets, and CG_C and CG_W supply CG_C and CG_F. TABLE_C, TABLE_F, SPEC
    ''' and WWW have no old counterpart and are blanked.
    ''' </summary>
    Sub Read_RPROP_50(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim REC50 As DATA_PROP_GC50.RLUT_DATA_50

        Call Set_App_Wait(-1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        ' The record length comes from the 5.0 structure, so LOF is divided by the old record
        ' size.
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(REC50))
        REG_CNT = LOF(FILENO) / Len(REC50)
        ' ReDim without Preserve discards any previous regulator table. The array has REG_CNT + 1
        ' slots for REG_CNT records.
        ReDim REG(REG_CNT)

        For RECORD_NO = 1 To REG_CNT
            FileGet(FILENO, REC50, RECORD_NO)
            With REG(RECORD_NO - 1)
                .TYPE = New String(REC50.TYPE)
                .MAKE = New String(REC50.MAKE)
                .MODEL = New String(REC50.MODEL)
                .BODY = New String(REC50.BODY)
                .ORIFICE = New String(REC50.ORIFICE)
                .DUS = New String(REC50.AUS)
                .EQ_C = REC50.EQ
                .TABLE_C = ""
                .CG_C = REC50.CG_C
                .P1_C = REC50.P1
                .P2_C = REC50.P2
                .P3_C = REC50.P3
                .P4_C = REC50.P4
                .EQ_F = REC50.EQ
                .TABLE_F = ""
                .CG_F = REC50.CG_W
                .P1_F = REC50.P1
                .P2_F = REC50.P2
                .P3_F = REC50.P3
                .P4_F = REC50.P4
                .DP = REC50.DP
                .PI_MAX = REC50.PI_MAX
                .PO_MAX = REC50.PO_MAX
                .PO_MIN = REC50.PO_MIN
                .PUS = New String(REC50.PUS)
                .DISPLAY = REC50.DISPLAY
                .DESC = New String(REC50.DESC)
                .REF = New String(REC50.REF)
                .SPEC = ""
                .WWW = ""
            End With

        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Same conversion as Read_RPROP_50, except that the 5.1 layout's single TABLE, SPEC and WWW
    ''' fields are copied. TABLE fills both TABLE_C and TABLE_F.
    ''' </summary>
    Sub Read_RPROP_51(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim REC51 As DATA_PROP_GC50.RLUT_DATA_51

        Call Set_App_Wait(-1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(REC51))
        REG_CNT = LOF(FILENO) / Len(REC51)
        ReDim REG(REG_CNT)

        For RECORD_NO = 1 To REG_CNT
            FileGet(FILENO, REC51, RECORD_NO)
            With REG(RECORD_NO - 1)
                .TYPE = New String(REC51.TYPE)
                .MAKE = New String(REC51.MAKE)
                .MODEL = New String(REC51.MODEL)
                .BODY = New String(REC51.BODY)
                .ORIFICE = New String(REC51.ORIFICE)
                .DUS = New String(REC51.AUS)
                .EQ_C = REC51.EQ
                .TABLE_C = New String(REC51.TABLE)
                .CG_C = REC51.CG_C
                .P1_C = REC51.P1
                .P2_C = REC51.P2
                .P3_C = REC51.P3
                .P4_C = REC51.P4
                .EQ_F = REC51.EQ
                .TABLE_F = New String(REC51.TABLE)
                .CG_F = REC51.CG_W
                .P1_F = REC51.P1
                .P2_F = REC51.P2
                .P3_F = REC51.P3
                .P4_F = REC51.P4
                .DP = REC51.DP
                .PI_MAX = REC51.PI_MAX
                .PO_MAX = REC51.PO_MAX
                .PO_MIN = REC51.PO_MIN
                .PUS = New String(REC51.PUS)
                .DISPLAY = REC51.DISPLAY
                .DESC = New String(REC51.DESC)
                .REF = New String(REC51.REF)
                .SPEC = New String(REC51.SPEC)
                .WWW = New String(REC51.WWW)
            End With
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub
    ''' <summary>
    ''' The 5.2 layout already carries separate _C and _F equation sets, so they are copied one to
    ''' one. D is zeroed, and DUS comes from the old AUS field.
    ''' </summary>
    Sub Read_RPROP_52(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim REC52 As DATA_PROP_GC50.RLUT_DATA_52

        Call Set_App_Wait(-1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(REC52))
        REG_CNT = LOF(FILENO) / Len(REC52)
        ReDim REG(REG_CNT)

        For RECORD_NO = 1 To REG_CNT
            FileGet(FILENO, REC52, RECORD_NO)
            With REG(RECORD_NO - 1)
                .TYPE = New String(REC52.TYPE)
                .MAKE = New String(REC52.MAKE)
                .MODEL = New String(REC52.MODEL)
                .BODY = New String(REC52.BODY)
                .ORIFICE = New String(REC52.ORIFICE)
                .D = 0
                .DUS = New String(REC52.AUS)
                .EQ_C = REC52.EQ_C
                .TABLE_C = New String(REC52.TABLE_C)
                .CG_C = REC52.CG_C
                .P1_C = REC52.P1_C
                .P2_C = REC52.P2_C
                .P3_C = REC52.P3_C
                .P4_C = REC52.P4_C
                .EQ_F = REC52.EQ_F
                .TABLE_F = New String(REC52.TABLE_F)
                .CG_F = REC52.CG_F
                .P1_F = REC52.P1_F
                .P2_F = REC52.P2_F
                .P3_F = REC52.P3_F
                .P4_F = REC52.P4_F
                .DP = REC52.DP
                .PI_MAX = REC52.PI_MAX
                .PO_MAX = REC52.PO_MAX
                .PO_MIN = REC52.PO_MIN
                .PUS = New String(REC52.PUS)
                .DISPLAY = REC52.DISPLAY
                .DESC = New String(REC52.DESC)
                .REF = New String(REC52.REF)
                .SPEC = New String(REC52.SPEC)
                .WWW = New String(REC52.WWW)
            End With
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Converts a GC.5.0 pipe file. The header record supplies only PIPE(0).TYPE, each later record
    ''' fills PIPE(1..PID_CNT), and PID is built as in Read_PLUT. The old record's MTRL field fills
    ''' GROUP, while the current MTRL, SIZE and SPEC text fields are left empty.
    ''' </summary>
    Sub Read_PLUT_50(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim idx As Short, PATH_CODE As Short
        Dim REC50 As DATA_PROP_GC50.PLUT_DATA_50, PID_REC As PID_DATA, DU As Single

        PATH_CODE = -1
        Call Set_App_Wait(PATH_CODE)
        PATH_CODE = 0
        If File_Ck(CStr(FILENAME), PATH_CODE) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(REC50))
        MAX_REC = LOF(FILENO) / Len(REC50)
        PID_CNT = MAX_REC - 1
        ' ReDim without Preserve: PIPE and PID are rebuilt from scratch at the new size.
        ReDim PIPE(PID_CNT)
        ReDim PID(PID_CNT)

        ' Only the header's TYPE is kept; the rest of the header record is not copied.
        FileGet(FILENO, REC50, 1)
        PIPE(0).TYPE = New String(REC50.TYPE)
        For RECORD_NO = 2 To MAX_REC
            idx = RECORD_NO - 1
            FileGet(FILENO, REC50, RECORD_NO)
            With PIPE(idx)
                .DISPLAY = REC50.DISPLAY
                .TYPE = New String(REC50.TYPE)
                .MTRL = ""
                .SIZE = ""
                .OD = REC50.OD
                .T = REC50.T
                .ID = REC50.ID
                .R = REC50.R
                .DUS = New String(REC50.DUS)
                .DU = REC50.DU
                .OPTI = REC50.OPTI
                .GROUP = REC50.MTRL
                .E = REC50.E
                .SMYS = REC50.SMYS
                .SUS = New String(REC50.SUS)
                .DESC = New String(REC50.DESC)
                .REF = New String(REC50.REF)
                .SPEC = ""
            End With
            With PID(idx)
                .OPTI = PIPE(idx).OPTI
                .GROUP = PIPE(idx).GROUP
                .ID = PIPE(idx).ID * PIPE(idx).DU
                .R = PIPE(idx).R * PIPE(idx).DU
                .E = PIPE(idx).E * 0.01
                .IDX = idx
            End With
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        PATH_CODE = 0
        Call Set_App_Wait(PATH_CODE)

    End Sub

    ''' <summary>
    ''' Does not read the file. It only tells the user to open and resave the table in the meter
    ''' editor.
    ''' </summary>
    Sub Read_MLUT_50(ByRef FILENAME As String)
        MsgBox("The Current Meter Property Table Is An Older Version - Open It In The Meter Property Report/Editor & Save It To Update The Version.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same flow as Read_PLUT_50, for the 5.1 record layout; text fields are assigned directly
    ''' rather than through New String.
    ''' </summary>
    Sub Read_PLUT_51(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim idx As Short, PATH_CODE As Short
        Dim REC51 As DATA_PROP_GC50.PLUT_DATA_51, PID_REC As PID_DATA, DU As Single

        PATH_CODE = -1
        Call Set_App_Wait(PATH_CODE)
        PATH_CODE = 0
        If File_Ck(CStr(FILENAME), PATH_CODE) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(REC51))
        MAX_REC = LOF(FILENO) / Len(REC51)
        PID_CNT = MAX_REC - 1
        ReDim PIPE(PID_CNT)
        ReDim PID(PID_CNT)

        FileGet(FILENO, REC51, 1)
        PIPE(0).TYPE = REC51.TYPE
        For RECORD_NO = 2 To MAX_REC
            idx = RECORD_NO - 1
            FileGet(FILENO, REC51, RECORD_NO)
            With PIPE(idx)
                .DISPLAY = REC51.DISPLAY
                .TYPE = REC51.TYPE
                .MTRL = ""
                .SIZE = ""
                .OD = REC51.OD
                .T = REC51.T
                .ID = REC51.ID
                .R = REC51.R
                .DUS = REC51.DUS
                .DU = REC51.DU
                .OPTI = REC51.OPTI
                .GROUP = REC51.MTRL
                .E = REC51.E
                .SMYS = REC51.SMYS
                .SUS = REC51.SUS
                .DESC = REC51.DESC
                .REF = REC51.REF
                .SPEC = ""
            End With
            With PID(idx)
                .OPTI = PIPE(idx).OPTI
                .GROUP = PIPE(idx).GROUP
                .ID = PIPE(idx).ID * PIPE(idx).DU
                .R = PIPE(idx).R * PIPE(idx).DU
                .E = PIPE(idx).E * 0.01
                .IDX = idx
            End With
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        PATH_CODE = 0
        Call Set_App_Wait(PATH_CODE)

    End Sub

    ''' <summary>
    ''' Builds PIPE_MTRL (distinct materials, count in slot 0) and PIPE_SIZE (distinct sizes per
    ''' material, count in column 0) from the displayed pipes, in the same shape as the maker/model
    ''' lists. The material list starts with the larger of 10 and PID_CNT slots, and each material
    ''' starts with 10 size columns.
    ''' </summary>
    Sub Create_Pipe_Mtrl_List()
        Dim i As Short, j As Short, k As Short, m As Short, maxc2 As Short, maxc1 As Short, max1 As Short, max2 As Short
        Dim c1() As Short

        max1 = 0
        maxc1 = 10
        If PID_CNT > maxc1 Then maxc1 = PID_CNT
        ReDim PIPE_MTRL(maxc1)
        ReDim c1(maxc1)
        maxc2 = 10
        ReDim PIPE_SIZE(maxc1, maxc2)

        For j = 1 To PID_CNT
            ' Hidden pipes (DISPLAY = 0) add neither a material nor a size.
            If PIPE(j).DISPLAY = 0 Then Continue For
            k = 0
            For i = 1 To max1
                If PIPE_MTRL(i) = MakeStr(PIPE(j).MTRL) Then
                    k = i
                    Exit For
                End If
            Next i
            If k = 0 Then
                ' maxc1 starts at PID_CNT or more, and each new material needs its own record, so
                ' the material list does not fill while PIPE(1..PID_CNT) is scanned.
                If max1 = maxc1 Then
                    maxc1 = maxc1 + 10
                    ReDim Preserve PIPE_MTRL(maxc1)
                    ReDim Preserve c1(maxc1)
                End If
                max1 = max1 + 1
                m = max1
                PIPE_MTRL(max1) = MakeStr(PIPE(j).MTRL)
            Else
                m = k
                k = 0
                For i = 1 To c1(m)
                    If PIPE_SIZE(m, i) = MakeStr(PIPE(j).SIZE) Then
                        k = i
                        Exit For
                    End If
                Next i
            End If
            If k = 0 Then
                ' ReDim Preserve can change only the last dimension of a two-dimensional array,
                ' and that is the one grown here. An eleventh size for any material widens every
                ' row from 10 to 20 columns.
                If c1(m) = maxc2 Then
                    maxc2 = maxc2 + 10
                    ReDim Preserve PIPE_SIZE(maxc1, maxc2)
                End If
                c1(m) = c1(m) + 1
                PIPE_SIZE(m, c1(m)) = MakeStr(PIPE(j).SIZE)
            End If

        Next j
        ' Counts go in slot 0 as text, e.g. three materials give PIPE_MTRL(0) = "3".
        PIPE_MTRL(0) = Format(max1)
        For j = 1 To max1
            PIPE_SIZE(j, 0) = CStr(c1(j))
        Next j
        Erase c1

    End Sub

    ''' <summary>
    ''' Returns the PIPE index of the first TYPE match, -1 when the table is loaded but has no
    ''' match, and 0 when no pipe table is loaded. Pipe data starts at index 1, so callers must
    ''' treat both 0 and -1 as failure.
    ''' </summary>
    Function Get_Pipe_Idx(ByRef CODE As String) As Short
        Dim i As Short, [TYPE] As String

        [TYPE] = MakeStr(CODE)

        If PLUT_OK = 0 Then
            Get_Pipe_Idx = 0
            Exit Function
        End If
        Get_Pipe_Idx = -1
        For i = 1 To PID_CNT
            If MakeStr(PIPE(i).TYPE) = [TYPE] Then
                Get_Pipe_Idx = i
                Exit For
            End If
        Next i

    End Function

    ''' <summary>
    ''' Returns the material text of the first matching pipe. The empty string covers both an
    ''' unloaded table and an unknown code.
    ''' </summary>
    Function Get_Pipe_Mtrl(ByRef CODE As String) As String

        Dim i As Short, [TYPE] As String
        Get_Pipe_Mtrl = ""
        [TYPE] = MakeStr(CODE)

        If PLUT_OK = 0 Then Exit Function

        For i = 1 To PID_CNT
            If MakeStr(PIPE(i).TYPE) = [TYPE] Then
                Get_Pipe_Mtrl = MakeStr(PIPE(i).MTRL)
                Exit For
            End If
        Next i

    End Function

    ''' <summary>
    ''' Applies the same de-duplication as the maker/model lists, over fitting type and size. Both
    ''' dimensions are sized FTG_CNT, which is room for every record to be a distinct type with
    ''' distinct sizes, so no growth step is needed. An empty table exits before anything is
    ''' resized, and the previous lists stay as they were.
    ''' </summary>
    Sub Create_Fitting_Select_List()

        Dim i As Short, j As Short, k As Short, m As Short, maxc2 As Short, maxc1 As Short, max1 As Short

        If FTG_CNT <= 0 Then Exit Sub
        Dim c1() As Short

        max1 = 0
        maxc1 = 10
        ReDim FITTING_TYPE(FTG_CNT)
        ReDim c1(FTG_CNT)
        ReDim FITTING_SIZE(FTG_CNT, FTG_CNT)

        For j = 1 To FTG_CNT
            If FTG(j).DISPLAY = 0 Then Continue For
            k = 0
            For i = 1 To max1
                If FITTING_TYPE(i) = MakeStr(FTG(j).FTG_TYPE) Then
                    k = i
                    Exit For
                End If
            Next i
            If k = 0 Then
                max1 = max1 + 1
                m = max1
                FITTING_TYPE(max1) = MakeStr(FTG(j).FTG_TYPE)
            Else
                m = k
                k = 0
                For i = 1 To c1(m)
                    If FITTING_SIZE(m, i) = MakeStr(FTG(j).SIZE) Then
                        k = i
                        Exit For
                    End If
                Next i
            End If
            If k = 0 Then
                c1(m) = c1(m) + 1
                FITTING_SIZE(m, c1(m)) = MakeStr(FTG(j).SIZE)
            End If

        Next j
        FITTING_TYPE(0) = Format(max1)
        For j = 1 To max1
            FITTING_SIZE(j, 0) = CStr(c1(j))
        Next j
        Erase c1

    End Sub

    ''' <summary>
    ''' Maker/model version of the same scheme over METER(1..METER_CNT), skipping entries with
    ''' DISPLAY = 0. With no meters, MTR_MAN and MTR_MDL are left as they were.
    ''' </summary>
    Sub Create_Meter_Select_List()
        Dim i As Short, j As Short, k As Short, m As Short, maxc2 As Short, maxc1 As Short, max1 As Short, Max2 As Short
        If METER_CNT <= 0 Then Exit Sub
        Dim c1() As Short

        max1 = 0
        maxc1 = 0
        ReDim MTR_MAN(METER_CNT)
        ReDim c1(METER_CNT)
        ReDim MTR_MDL(METER_CNT, METER_CNT)

        For j = 1 To METER_CNT
            If METER(j).DISPLAY = 0 Then Continue For
            k = 0
            For i = 1 To max1
                If MTR_MAN(i) = MakeStr(METER(j).MAKE) Then
                    k = i
                    Exit For
                End If
            Next i
            If k = 0 Then
                max1 = max1 + 1
                m = max1
                MTR_MAN(max1) = MakeStr(METER(j).MAKE)
            Else
                m = k
                k = 0
                For i = 1 To c1(m)
                    If MTR_MDL(m, i) = MakeStr(METER(j).MODEL) Then
                        k = i
                        Exit For
                    End If
                Next i
            End If
            If k = 0 Then
                c1(m) = c1(m) + 1
                MTR_MDL(m, c1(m)) = MakeStr(METER(j).MODEL)
            End If

        Next j
        MTR_MAN(0) = Format(max1)
        For j = 1 To max1
            MTR_MDL(j, 0) = CStr(c1(j))
        Next j
        Erase c1

    End Sub

    ''' <summary>
    ''' Same as Create_Meter_Select_List, for excess-flow valves, filling EFV_MAN and EFV_MDL.
    ''' </summary>
    Sub Create_EFV_Select_List()
        Dim i As Short, j As Short, k As Short, m As Short, maxc2 As Short, maxc1 As Short, max1 As Short, Max2 As Short
        If EFV_CNT <= 0 Then Exit Sub
        Dim c1() As Short

        max1 = 0
        maxc1 = 0
        ReDim EFV_MAN(EFV_CNT)
        ReDim c1(EFV_CNT)
        ReDim EFV_MDL(EFV_CNT, EFV_CNT)

        For j = 1 To EFV_CNT
            If EFV(j).DISPLAY = 0 Then Continue For
            k = 0
            For i = 1 To max1
                If EFV_MAN(i) = MakeStr(EFV(j).MAKE) Then
                    k = i
                    Exit For
                End If
            Next i
            If k = 0 Then
                max1 = max1 + 1
                m = max1
                EFV_MAN(max1) = MakeStr(EFV(j).MAKE)
            Else
                m = k
                k = 0
                For i = 1 To c1(m)
                    If EFV_MDL(m, i) = MakeStr(EFV(j).MODEL) Then
                        k = i
                        Exit For
                    End If
                Next i
            End If
            If k = 0 Then
                c1(m) = c1(m) + 1
                EFV_MDL(m, c1(m)) = MakeStr(EFV(j).MODEL)
            End If

        Next j
        EFV_MAN(0) = Format(max1)
        For j = 1 To max1
            EFV_MDL(j, 0) = CStr(c1(j))
        Next j
        Erase c1

    End Sub

    ''' <summary>
    ''' Converts a 5.2 fitting file into the current FTG layout, with record n+1 becoming FTG(n).
    ''' FTG is redimensioned without Preserve after the file check, so the previous table is
    ''' dropped.
    ''' </summary>
    Sub Read_FLUT_52(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short, PATH_CODE As Short
        Dim REC52 As DATA_PROP_GC50.FLUT_DATA_52

        PATH_CODE = -1
        Call Set_App_Wait(PATH_CODE)
        ReDim FTG(1)

        PATH_CODE = 0
        If File_Ck(CStr(FILENAME), PATH_CODE) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        ' The record size comes from the old 5.2 structure, so the count is in old-sized records.
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(REC52))
        MAX_REC = LOF(FILENO) / Len(REC52)
        FTG_CNT = MAX_REC - 1
        ReDim FTG(FTG_CNT)

        'special case for first rocord (header has no data)
        FileGet(FILENO, REC52, 1)
        With FTG(0)
            .TYPE = REC52.TYPE
        End With

        For RECORD_NO = 1 To FTG_CNT
            FileGet(FILENO, REC52, RECORD_NO + 1)
            With FTG(RECORD_NO)
                .TYPE = REC52.TYPE
                .EQ_L = REC52.EQ_L
                .EQ_D = REC52.EQ_D
                .EQ_R = REC52.EQ_R
                .EQ_E = REC52.EQ_E
                .DUS = REC52.DUS
                .LUS = REC52.LUS
                .MTRL = REC52.MTRL
                .FTG_TYPE = REC52.FTG_TYPE
                .SIZE = REC52.SIZE
                .SIZE_TYPE = REC52.SIZE_TYPE
                .SIZE_GROUP = REC52.SIZE_GROUP
                .PIPE_MIN = REC52.PIPE_MIN
                .PIPE_MAX = REC52.PIPE_MAX
                .DISPLAY = REC52.DISPLAY
                .DESC = REC52.DESC
                .REF = REC52.REF
                .SPEC = REC52.SPEC
                .WWW = REC52.WWW
            End With
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        PATH_CODE = 0
        Call Set_App_Wait(PATH_CODE)

    End Sub

    ''' <summary>
    ''' Finds the index of a regulator (STYLE 1) or relief valve (STYLE 6) by TYPE, scanning from
    ''' index 1 to the array's upper bound. The result is 0 for an empty code, an unknown style or
    ''' no match. A hit is never reported at index 0, so 0 can only mean failure.
    ''' </summary>
    Function Find_Prop_IDX(ByRef STYLE As Short, ByRef CODE As String) As Short
        Dim i As Short, [TYPE] As String

        Find_Prop_IDX = 0
        [TYPE] = MakeStr(CODE)

        If [TYPE] = "" Then Exit Function

        Select Case STYLE
            Case 1
                ' UBound covers every slot of REG, not just the REG_CNT entries that were read.
                For i = 1 To UBound(REG)
                    If [TYPE] = MakeStr(REG(i).TYPE) Then
                        Find_Prop_IDX = i
                        Exit For
                    End If
                Next i
            Case 6
                For i = 1 To UBound(RLF)
                    If [TYPE] = MakeStr(RLF(i).TYPE) Then
                        Find_Prop_IDX = i
                        Exit For
                    End If
                Next i
        End Select

    End Function

    ''' <summary>
    ''' Reads a 5.2 relief file and renumbers its equation codes into the numbering Get_Rlf_Str uses
    ''' for GC.6.0: 3 (API 520) becomes 13, 4 (American AFV) becomes 3, 5 (ASME BPV) becomes 12, and
    ''' 8 becomes 9. Codes 0, 1, 2, 6 and 7 keep their values.
    ''' </summary>
    Sub Read_RVLUT_52(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short

        Call Set_App_Wait(-1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub
        FILENO = FreeFile()
        On Error Resume Next
        ' Records are read with the current RLF record size; only the equation codes are changed
        ' after each read.
        ReDim RLF(1)
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(RLF(0)))
        RLF_CNT = LOF(FILENO) / Len(RLF(0))
        ReDim Preserve RLF(RLF_CNT)

        For RECORD_NO = 1 To RLF_CNT
            FileGet(FILENO, RLF(RECORD_NO - 1), RECORD_NO)

            ' Code Changes requires brining back Constant numbers for Text Database
            With RLF(RECORD_NO - 1)
                ' Select Case evaluates .EQ once, so a code already moved (4 to 3) is not moved
                ' again by the Case 3 branch. Case 6 and Case 7 are empty, so those codes stay as
                ' read.
                Select Case .EQ
                    Case 3
                        .EQ = 13
                    Case 4
                        .EQ = 3
                    Case 5
                        .EQ = 12
                    Case 6
                    Case 7
                    Case 8
                        .EQ = 9
                End Select
            End With


        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Reads the regulator layout shared by GC.6.0 and GC.5.4, treating every record as a regulator
    ''' (record n in REG(n-1)). For either equation set that uses code 9 (the 'Table' entry in
    ''' Get_Reg_Str), a CG value of 0 is turned into -1; nonzero CG values are kept.
    ''' </summary>
    Sub Read_Reg_GC54(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short

        Call Set_App_Wait(-1)
        ReDim REG(1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(REG(0)))
        ' The count includes the first record, because regulator files are read without a separate
        ' header.
        REG_CNT = LOF(FILENO) / Len(REG(0))
        ReDim Preserve REG(REG_CNT)

        For RECORD_NO = 1 To REG_CNT
            FileGet(FILENO, REG(RECORD_NO - 1), RECORD_NO)
            If REG(RECORD_NO - 1).EQ_C = 9 Then
                If REG(RECORD_NO - 1).CG_C = 0 Then REG(RECORD_NO - 1).CG_C = -1
            End If
            If REG(RECORD_NO - 1).EQ_F = 9 Then
                If REG(RECORD_NO - 1).CG_F = 0 Then REG(RECORD_NO - 1).CG_F = -1
            End If
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Converts GC.5.3 regulator records, which already carry both equation sets, into the current
    ''' layout with D set to 0. The code-9 CG adjustment of the current-layout readers is not
    ''' applied here.
    ''' </summary>
    Sub Read_Reg_GC53(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim Rec As DATA_PROP_GC50.RLUT_DATA_53

        Call Set_App_Wait(-1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub
        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(Rec))
        REG_CNT = LOF(FILENO) / Len(Rec)
        ReDim REG(REG_CNT)

        For RECORD_NO = 1 To REG_CNT
            FileGet(FILENO, Rec, RECORD_NO)

            With REG(RECORD_NO - 1)

                .TYPE = Rec.TYPE
                .MAKE = Rec.MAKE
                .MODEL = Rec.MODEL
                .BODY = Rec.BODY
                .ORIFICE = Rec.ORIFICE
                .D = 0
                .DUS = Rec.DUS
                .EQ_C = Rec.EQ_C
                .TABLE_C = Rec.TABLE_C
                .CG_C = Rec.CG_C
                .P1_C = Rec.P1_C
                .P2_C = Rec.P2_C
                .P3_C = Rec.P3_C
                .P4_C = Rec.P4_C
                .EQ_F = Rec.EQ_F
                .TABLE_F = Rec.TABLE_F
                .CG_F = Rec.CG_F
                .P1_F = Rec.P1_F
                .P2_F = Rec.P2_F
                .P3_F = Rec.P3_F
                .P4_F = Rec.P4_F
                .DP = Rec.DP
                .PI_MAX = Rec.PI_MAX
                .PO_MAX = Rec.PO_MAX
                .PO_MIN = Rec.PO_MIN
                .PUS = Rec.PUS
                .DISPLAY = Rec.DISPLAY
                .DESC = Rec.DESC
                .REF = Rec.REF
                .SPEC = Rec.SPEC
                .WWW = Rec.WWW

            End With

        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Converts GC.5.3 meter records into METER(1..METER_CNT). ID, VEL_MAX and VEL_US have no
    ''' counterpart in the old layout and are zeroed or blanked. METER(0) is not filled from the
    ''' header.
    ''' </summary>
    Sub Read_MLUT_53(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim Rec As DATA_PROP_GC50.MLUT_DATA_53, BAD_IDX() As Short

        Call Set_App_Wait(-1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub
        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(Rec))
        MAX_REC = LOF(FILENO) / Len(Rec)
        ReDim METER(MAX_REC)
        METER_CNT = MAX_REC - 1
        FileGet(FILENO, Rec, 1) '1 to skip initial record
        For RECORD_NO = 1 To METER_CNT
            ' Sequential read: this continues with record 2 after the header read above.
            FileGet(FILENO, Rec)
            With METER(RECORD_NO)
                .TYPE = Rec.TYPE
                .MAKE = Rec.MAKE
                .MODEL = Rec.MODEL
                .STYLE = Rec.STYLE
                .SIZE = Rec.SIZE
                .SIZEUS = Rec.SIZEUS
                .METER_FACTOR = Rec.METER_FACTOR
                .METER_FACTOR_US = Rec.METER_FACTOR_US
                .Q_MIN = Rec.Q_MIN
                .Q_MAX = Rec.Q_MAX
                .QUS = Rec.QUS
                .H = Rec.H
                .HF = Rec.HF
                .HMAX = Rec.HMAX
                .HUS = Rec.HUS
                .PF = Rec.PF
                .PMAX = Rec.PMAX
                .PUS = Rec.PUS
                .TF = Rec.TF
                .TUS = Rec.TUS
                .ZF = Rec.ZF
                .SG = Rec.SG
                .PATM = Rec.PATM
                .PB = Rec.PB
                .PBUS = Rec.PBUS
                .TB = Rec.TB
                .TBUS = Rec.TBUS
                .DISPLAY = Rec.DISPLAY
                .DESC = Rec.DESC
                .REF = Rec.REF
                .TABLE = Rec.TABLE
                .SPEC = Rec.SPEC
                .WWW = Rec.WWW

                .ID = 0
                .VEL_MAX = 0
                .VEL_US = ""

            End With

        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Only GC.6.0 anode files are accepted; there is no converter for older layouts.
    ''' </summary>
    Sub Read_Anode_Prop()
        Dim P_VERSION As String, PROP_OK As String, FILENAME As String, USER As Short
        Dim PROP_VERSION As String
        Dim TXT() As String, EX As System.Exception
        ALUT_OK = 0
        FILENAME = PROP_PATH & ANODE_PROP & ".apf"

        USER = 0
        If File_Ck(FILENAME, USER) = 0 Then
            MsgBox("The Anode Property Table Was Not Found In The Current Property Tables Path. Calculations Which Require Anode Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        If FileLen(FILENAME) = 0 Then
            MsgBox("The Anode Property Table Is Empty. Calculations Which Require Anode Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Exit Sub
        End If

        Using Reader As New TextFieldParser(FILENAME)
            With Reader
                .TextFieldType = FieldType.FixedWidth
                .FieldWidths = New Integer() {10, 1}
                Try
                    TXT = .ReadFields
                    P_VERSION = MakeStr(TXT(0))
                    PROP_OK = TXT(1)
                Catch EX
                    P_VERSION = ""
                End Try

            End With
        End Using

        Select Case MakeStr(P_VERSION)

            Case "GC.6.0"

                ALUT_OK = 1
                Call Read_ALUT(FILENAME)

            Case Else

                MsgBox("The Anode Property Table Is An Invalid Version. Calculations Which Require Anode Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                Exit Sub
        End Select
        Call Create_Anode_Select_List()

    End Sub

    ''' <summary>
    ''' The header goes into ANODE(0) and the anodes, read sequentially, into ANODE(1..ANO_CNT), as
    ''' in Read_MLUT.
    ''' </summary>
    Sub Read_ALUT(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short

        Call Set_App_Wait(-1)
        ReDim ANODE(1)
        If File_Ck(FILENAME, 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(ANODE(0)))
        MAX_REC = LOF(FILENO) / Len(ANODE(0))
        ReDim Preserve ANODE(MAX_REC)
        ANO_CNT = MAX_REC - 1
        FileGet(FILENO, ANODE(0), 1)
        For RECORD_NO = 1 To ANO_CNT
            FileGet(FILENO, ANODE(RECORD_NO))
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Builds the maker and material lists (ANO_MAN, ANO_MTRL) from the displayed anodes. It groups
    ''' by MAKE and MTRL and uses the same format, with the count in slot 0.
    ''' </summary>
    Sub Create_Anode_Select_List()
        Dim i As Short, j As Short, k As Short, m As Short, maxc2 As Short, maxc1 As Short, max1 As Short, Max2 As Short
        If ANO_CNT <= 0 Then Exit Sub
        Dim c1() As Short

        max1 = 0
        maxc1 = 0
        ReDim ANO_MAN(ANO_CNT)
        ReDim c1(ANO_CNT)
        ReDim ANO_MTRL(ANO_CNT, ANO_CNT)

        For j = 1 To ANO_CNT
            If ANODE(j).DISPLAY = 0 Then Continue For
            k = 0
            For i = 1 To max1
                If ANO_MAN(i) = MakeStr(ANODE(j).MAKE) Then
                    k = i
                    Exit For
                End If
            Next i
            If k = 0 Then
                max1 = max1 + 1
                m = max1
                ANO_MAN(max1) = MakeStr(ANODE(j).MAKE)
            Else
                m = k
                k = 0
                For i = 1 To c1(m)
                    If ANO_MTRL(m, i) = MakeStr(ANODE(j).MTRL) Then
                        k = i
                        Exit For
                    End If
                Next i
            End If
            If k = 0 Then
                c1(m) = c1(m) + 1
                ANO_MTRL(m, c1(m)) = MakeStr(ANODE(j).MTRL)
            End If

        Next j
        ANO_MAN(0) = Format(max1)
        For j = 1 To max1
            ANO_MTRL(j, 0) = CStr(c1(j))
        Next j
        Erase c1

    End Sub

    ''' <summary>
    ''' Same as Read_Reg_GC54, including the code-9 CG adjustment, for GC.6.0 regulator files.
    ''' </summary>
    Sub Read_Reg_GC60(ByRef FILENAME As String)

        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short

        Call Set_App_Wait(-1)
        ReDim REG(1)
        If File_Ck(CStr(FILENAME), 0) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(REG(0)))
        REG_CNT = LOF(FILENO) / Len(REG(0))
        ReDim Preserve REG(REG_CNT)

        For RECORD_NO = 1 To REG_CNT
            FileGet(FILENO, REG(RECORD_NO - 1), RECORD_NO)
            If REG(RECORD_NO - 1).EQ_C = 9 Then
                If REG(RECORD_NO - 1).CG_C = 0 Then REG(RECORD_NO - 1).CG_C = -1
            End If
            If REG(RECORD_NO - 1).EQ_F = 9 Then
                If REG(RECORD_NO - 1).CG_F = 0 Then REG(RECORD_NO - 1).CG_F = -1
            End If
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0
        Call Set_App_Wait(0)

    End Sub

    ''' <summary>
    ''' Writes one pipe record field by field with FilePut at a running position. The width added
    ''' after each field gives the layout: TYPE 20, MTRL 20, SIZE 10, DISPLAY 2, six Singles of 4
    ''' (T, OD, ID, R, E, DU), DUS 10, COST 4, OPTI and GROUP 2 each, SMYS 4, SUS 10, DESC and REF
    ''' 80 each, SPEC and WWW 40 each. That is 348 in all.
    ''' </summary>
    Sub Put_Plut(ByVal FILENO As Short, ByVal REC_NO As Integer, ByRef PIPE As DATA_PROP_GC60.PLUT_DATA)
        Dim NEXT_POS As Integer

        NEXT_POS = (REC_NO - 1) * 348 + 1
        FilePut(FILENO, PIPE.TYPE, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 20
        FilePut(FILENO, PIPE.MTRL, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 20
        FilePut(FILENO, PIPE.SIZE, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 10
        FilePut(FILENO, PIPE.DISPLAY, NEXT_POS)
        NEXT_POS = NEXT_POS + 2
        FilePut(FILENO, PIPE.T, NEXT_POS)
        NEXT_POS = NEXT_POS + 4
        FilePut(FILENO, PIPE.OD, NEXT_POS)
        NEXT_POS = NEXT_POS + 4
        FilePut(FILENO, PIPE.ID, NEXT_POS)
        NEXT_POS = NEXT_POS + 4
        FilePut(FILENO, PIPE.R, NEXT_POS)
        NEXT_POS = NEXT_POS + 4
        FilePut(FILENO, PIPE.E, NEXT_POS)
        NEXT_POS = NEXT_POS + 4
        FilePut(FILENO, PIPE.DU, NEXT_POS)
        NEXT_POS = NEXT_POS + 4
        FilePut(FILENO, PIPE.DUS, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 10
        FilePut(FILENO, PIPE.COST, NEXT_POS)
        NEXT_POS = NEXT_POS + 4
        FilePut(FILENO, PIPE.OPTI, NEXT_POS)
        NEXT_POS = NEXT_POS + 2
        FilePut(FILENO, PIPE.GROUP, NEXT_POS)
        NEXT_POS = NEXT_POS + 2
        FilePut(FILENO, PIPE.SMYS, NEXT_POS)
        NEXT_POS = NEXT_POS + 4
        FilePut(FILENO, PIPE.SUS, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 10
        FilePut(FILENO, PIPE.DESC, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 80
        FilePut(FILENO, PIPE.REF, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 80
        FilePut(FILENO, PIPE.SPEC, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 40
        FilePut(FILENO, PIPE.WWW, NEXT_POS, False)
        NEXT_POS = NEXT_POS + 40
    End Sub

    ''' <summary>
    ''' Reads a 5.2 pipe file with the current record size. Each record's GROUP is replaced with the
    ''' number New_Pipe_Group derives from its material text before the record is copied into PID.
    ''' </summary>
    Sub Read_PLUT_52(ByRef FILENAME As String)
        Dim FILENO As Short, RECORD_NO As Short, MAX_REC As Short
        Dim idx As Short, PATH_CODE As Short
        Dim DU As Single

        PATH_CODE = -1
        Call Set_App_Wait(PATH_CODE)
        ReDim PIPE(1)

        PATH_CODE = 0
        If File_Ck(CStr(FILENAME), PATH_CODE) = 0 Then Exit Sub

        FILENO = FreeFile()
        On Error Resume Next
        FileOpen(FILENO, FILENAME, OpenMode.Random, , , Len(PIPE(0)))
        If Err.Number <> 0 Then
            On Error GoTo 0
            PLUT_OK = 0
            PID_CNT = 0
            MsgBox("The Pipe Property Table " & PIPE_PROP & " Could Not Be Read. Calculations Which Require Pipe Properties Will Not Be Allowed.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            Call Set_App_Wait(0)
            Exit Sub
        End If
        MAX_REC = LOF(FILENO) / Len(PIPE(0))

        PID_CNT = MAX_REC - 1
        ReDim Preserve PIPE(PID_CNT)
        ReDim Preserve PID(PID_CNT)
        FileGet(FILENO, PIPE(0), 1)
        For RECORD_NO = 2 To MAX_REC
            idx = RECORD_NO - 1
            FileGet(FILENO, PIPE(idx), RECORD_NO)
            ' Must come before the PID block, because PID.GROUP is copied from PIPE(idx).GROUP.
            PIPE(idx).GROUP = New_Pipe_Group(MakeStr(PIPE(idx).MTRL))
            With PID(idx)
                DU = PIPE(idx).DU
                .OPTI = PIPE(idx).OPTI
                .GROUP = PIPE(idx).GROUP
                .ID = PIPE(idx).ID * DU
                .R = PIPE(idx).R * DU
                .E = PIPE(idx).E * 0.01
                .IDX = idx
            End With
        Next RECORD_NO
        FileClose(FILENO)
        On Error GoTo 0

        PATH_CODE = 0
        Call Set_App_Wait(PATH_CODE)

    End Sub
    ''' <summary>
    ''' Derives a group number from a material name. It fills a new ComboBox through Make_List_Pipe,
    ''' passes MTRL to Set_List and returns what Get_List_Itemdata gives for the box. Read_PLUT_52
    ''' calls this once per pipe record, so a new control is created each time.
    ''' </summary>
    Function New_Pipe_Group(ByVal MTRL As String) As Short
        Dim GP As Short = 0
        Dim CB As New System.Windows.Forms.ComboBox

        Call Make_List_Pipe(CB, "MTRL", -1)
        Call Set_List(CB, MTRL)
        GP = Get_List_Itemdata(CB)
        Return GP

    End Function


    ''' <summary>
    ''' Maps a pipe flow equation name, after MakeStr, to its numeric code. Names are
    ''' case-sensitive, and any unlisted name returns 0, the starting value.
    ''' </summary>
    Function Map_PipeEq_Str(ByRef EQ As String) As Short

        Map_PipeEq_Str = 0

        Select Case MakeStr(EQ)

            ' Case Is = is an equality test, so each branch needs the exact name.
            Case Is = "AGA-Full"
                Map_PipeEq_Str = 10
            Case Is = "AGA-Partial"
                Map_PipeEq_Str = 9
            Case Is = "AGA-Turbulent"
                Map_PipeEq_Str = 8
            Case Is = "Colebrook"
                Map_PipeEq_Str = 14
            Case Is = "Cox"
                Map_PipeEq_Str = 17
            Case Is = "Darcy-Weisbach"
                Map_PipeEq_Str = 34
            Case Is = "IAPMO-LP"
                Map_PipeEq_Str = 37
            Case Is = "IAPMO-HP"
                Map_PipeEq_Str = 38
            Case Is = "IGE3-General"
                Map_PipeEq_Str = 31
            Case Is = "IGE3-LP"
                Map_PipeEq_Str = 27
            Case Is = "IGE3-MP"
                Map_PipeEq_Str = 19
            Case Is = "IGT-Improved"
                Map_PipeEq_Str = 1
            Case Is = "IMC-HP"
                Map_PipeEq_Str = 33
            Case Is = "IMC-LP"
                Map_PipeEq_Str = 32
            Case Is = "Mueller-HP"
                Map_PipeEq_Str = 15
            Case Is = "Mueller-LP"
                Map_PipeEq_Str = 18
            Case Is = "Oliphant"
                Map_PipeEq_Str = 13
            Case Is = "Panhandle-A"
                Map_PipeEq_Str = 6
            Case Is = "Panhandle-B"
                Map_PipeEq_Str = 7
            Case Is = "Pole-LP"
                Map_PipeEq_Str = 16
            Case Is = "Spitzglass-HP"
                Map_PipeEq_Str = 3
            Case Is = "Spitzglass-LP"
                Map_PipeEq_Str = 2
            Case Is = "Weymouth"
                Map_PipeEq_Str = 4

        End Select

    End Function

    ''' <summary>
    ''' Same search and unit conversion as Find_D, but the result is -1 for a match and 0 for no
    ''' table or no match, instead of a Boolean.
    ''' </summary>
    Function Find_D_rev1(ByRef CODE As String, ByRef OD As Single, ByRef T As Single, _
        ByRef ID As Single, ByRef R As Single, _
        Optional ByRef E As Single = 0, _
        Optional ByRef SMYS As Single = 0) _
    As Short

        Dim i As Short, def As Single, [TYPE] As String

        Find_D_rev1 = 0
        [TYPE] = MakeStr(CODE)

        If PLUT_OK = 0 Then Exit Function

        Find_D_rev1 = 0
        For i = 1 To PID_CNT
            If MakeStr(PIPE(i).TYPE) = [TYPE] Then
                With PIPE(i)
                    def = Calc_Fact("DUS", .DUS, 0)
                    OD = .OD * def
                    T = .T * def
                    ID = .ID * def
                    R = .R * def
                    E = .E
                    SMYS = .SMYS * Calc_Fact("PUS", .SUS, 0)
                End With
                Return -1
            End If
        Next i

    End Function

    ''' <summary>
    ''' Find_Ftg with a Short result: -1 on a match, 0 otherwise. The outputs are written only on a
    ''' match.
    ''' </summary>
    Public Function Find_Ftg_rev1(ByRef CODE As String, ByRef D As Single, ByRef L As Single, ByRef R As Single, ByRef E As Single) As Short

        Dim i As Short, [TYPE] As String

        Find_Ftg_rev1 = 0
        [TYPE] = MakeStr(CODE)
        If FLUT_OK = 0 Then Exit Function

        For i = 1 To FTG_CNT
            If MakeStr(FTG(i).TYPE) = [TYPE] Then
                With FTG(i)
                    D = .EQ_D * Calc_Fact("DUS", .DUS, 0)
                    L = .EQ_L * Calc_Fact("LUS", .LUS, 0)
                    R = .EQ_R * Calc_Fact("DUS", .DUS, 0)
                    E = .EQ_E / 100
                End With
                Return -1
            End If
        Next i

    End Function


End Module
