Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Shared file helpers that lean on one another: File_Ck calls Ck_Readonly, which calls Ck_Open,
''' and Kill_File, Recycle_File and File_BackUp all decide whether to act from File_Ck's result.
''' </summary>
Module FNCT_FILE
    ''' <summary>
    ''' FILE_ACTION_OPEN and FILE_ACTION_READ share the value 1, so an action passed as
    ''' FILE_ACTION_OPEN tests equal to FILE_ACTION_READ in Get_File.
    ''' </summary>
    Public Const FILE_ACTION_OPEN As Short = 1
    Public Const FILE_ACTION_SAVE As Short = 2
    Public Const FILE_ACTION_READ As Short = 1
    Public Const FILE_ACTION_WRITE As Short = 0
    ' FORTRAN FILE CHARACTER LENGTHS
    Public Const FILE_BYTE_STR10 As Short = 10
    Public Const FILE_BYTE_STR20 As Short = 20
    Public Const FILE_BYTE_STR30 As Short = 30
    Public Const FILE_BYTE_STR40 As Short = 40
    Public Const FILE_BYTE_STR80 As Short = 80
    ' FORTRAN FILE NUMERIC SIZES
    Public Const FILE_BYTE_SNG As Short = 4
    Public Const FILE_BYTE_DBL As Short = 8
    ' FORTRAN FILE NUMERIC SIZES
    Public Const FILE_BYTE_SHORT As Short = 2
    Public Const FILE_BYTE_LNG As Short = 4
    ''' <summary>
    ''' Untyped constant; under Option Strict Off its type is taken from the string literal.
    ''' </summary>
    Public Const EMPTY_FIL = "empty.txt"

    ' CLASS FILE FUNCTIONS PROPERTIES AND METHODS
    '
    ' Removes or adds file extension references and names
    ' in the "Calculation Files" context.  File version is not
    ' recognized.
    '
    ' This module contains several file management/manipulation methods.  Many are not used
    ' or seldom used.
    '

    ' *********************** METHOD SUBROUTINE BLOCK *****************************


    Public Function File_Ck(ByRef FILENAME As String, Optional ByRef ACTION As Short = 0) As Short
        ' THIS FUNCTION CHECKS THE STATUS AND PRESENCE OF FILES
        ' RETURN VALUES OF 0 TO 2 ARE POSSIBLE
        ' 0 - FILENAME DOES NOT EXIST
        ' 1 - FILENAME EXISTS AND IS AVAILABLE TO WRITE
        ' 2 - FILENAME IS READ-ONLY OR COULD NOT BE RENAMED

        If (Trim(FILENAME) = "") Then
            ' Blank or whitespace-only names return 0 without touching the file system.
            File_Ck = 0
            Exit Function
        End If

        ' Any error raised below jumps to L1, which resumes at L0, so the function returns
        ' whatever File_Ck held when the error occurred.
        On Error GoTo L1
        File_Ck = 0
        ' Dir accepts wildcard patterns, so a pattern that matches any file also counts as
        ' existing here.
        If Dir(FILENAME) <> "" Then File_Ck = 1
        ' CANNOT BE ON CD OR READ-ONLY STATUS
        If (Ck_Readonly(FILENAME)) Then
            File_Ck = 2
        Else
        End If

L0:
        On Error GoTo 0
        Exit Function

L1:
        Resume L0

    End Function

    ''' <summary>
    ''' Checks the read-only attribute first and only runs the rename probe in Ck_Open when that bit
    ''' is clear.
    ''' </summary>
    Public Function Ck_Readonly(ByRef FILENAME As String) As Boolean
        ' FUNCTION RETURNS TRUE IF FILENAME IS READ-ONLY
        ' OR COULD NOT BE RENAMED
        Dim MY_ATTR As Short

        Ck_Readonly = False

        ' With errors resumed, a missing or unreadable file leaves MY_ATTR at 0 and falls through
        ' to the Ck_Open branch.
        On Error Resume Next
        MY_ATTR = VB.FileSystem.GetAttr(FILENAME)
        ' A bitwise test on the attribute word; for example, Archive plus ReadOnly gives 32 + 1 =
        ' 33, and 33 And 1 = 1, which is True.
        If (MY_ATTR And FileAttribute.ReadOnly) Then
            Ck_Readonly = True
        Else
            ' Error trapping is switched off before Ck_Open, which sets its own.
            On Error GoTo 0
            Ck_Readonly = Ck_Open(FILENAME)
        End If

    End Function

    ''' <summary>
    ''' Probes by renaming the file to FILENAME &amp; ".fck" and back. If the rename fails, the .fck
    ''' name is not found and the result is True.
    ''' </summary>
    Public Function Ck_Open(ByRef FILENAME As String) As Boolean
        ' FUNCTION RETURNS TRUE IF FILENAME EXISTS BUT COULD NOT BE RENAMED

        Ck_Open = False

        On Error Resume Next
        If (Dir(FILENAME) <> "") Then
            ' Deletes any leftover .fck from an earlier probe so that the Dir check below sees
            ' only this rename's result. The error raised when no such file exists is ignored.
            VB.FileSystem.Kill(FILENAME & ".fck")
            VB.FileSystem.Rename(FILENAME, FILENAME & ".fck")
            ' Finding the .fck name proves the rename worked, so the file gets its name back and
            ' the result stays False.
            If (Dir(FILENAME & ".fck") <> "") Then
                VB.FileSystem.Rename(FILENAME & ".fck", FILENAME)
            Else
                Ck_Open = True
            End If
        End If
        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Scans backwards and prepends characters until it reaches a backslash, slash or colon.
    ''' "C:\calc\pipe.gas" gives "pipe.gas", "C:pipe.gas" gives "pipe.gas", and a name with no
    ''' separator comes back whole.
    ''' </summary>
    Public Function Get_Filename(ByRef FILENAME As String) As String
        Dim I As Short
        Dim MY_CHAR, SS, RET_FIL As String

        ' FUNCTION RECEIVES THE FULL FILENAME AND PATH
        ' AND RETURNS THE FILENAME ONLY
        RET_FIL = ""
        SS = FNCT_APP.MakeStr(FILENAME)
        If (Len(Trim(SS)) < 1) Then
            Get_Filename = RET_FIL
            Exit Function
        End If
        For I = Len(SS) To 1 Step -1
            MY_CHAR = Mid(SS, I, 1)
            If (MY_CHAR = "\" Or MY_CHAR = "/" Or MY_CHAR = ":") Then Exit For
            RET_FIL = MY_CHAR & RET_FIL
        Next I

        Get_Filename = RET_FIL

    End Function

    Public Function Get_Ext(ByRef FILE_NAME As String) As String
        Dim I, CalcFileNameIndex As Short
        Dim CalcFileNameStripped As String

        ' FUNCTION RECEIVES THE FULL FILENAME AND PATH
        ' AND RETURNS THE IT'S EXTENSION
        CalcFileNameStripped = ""
        CalcFileNameIndex = Len(FILE_NAME)
        ' Empty or one-character names return "".
        If (CalcFileNameIndex <= 1) Then
            Get_Ext = CalcFileNameStripped
            Exit Function
        End If

        On Error Resume Next
        For I = CalcFileNameIndex To (CalcFileNameIndex - 3) Step -1
            ' Keeps Mid from getting index zero or less for short names; for example, "a.b" has
            ' length 3, so the loop would run 3..0.
            If (I >= 1) Then
                If (Mid(FILE_NAME, I, 1) = ".") Then
                    CalcFileNameStripped = Mid(FILE_NAME, I + 1)
                    Exit For
                End If
            Else
                Exit For
            End If
        Next I
        On Error GoTo 0

        Get_Ext = CalcFileNameStripped
    End Function

    ''' <summary>
    ''' Deletes only when File_Ck returns 1, so missing, read-only or locked files leave the result
    ''' False. With no declared type it returns Object.
    ''' </summary>
    Public Function Kill_File(ByRef FILENAME As String) 'As Variant
        ' FUNCTION MIMICS VB.KILL COMMAND BUT DELETES FILE IF PERMITTED

        Kill_File = False

        ' ck for file existance
        If (File_Ck(FILENAME) = 1) Then
            ' Errors from Kill are swallowed, so the True below records that File_Ck allowed the
            ' delete.
            On Error Resume Next
            VB.FileSystem.Kill(FILENAME)
            On Error GoTo 0
            ' return success
            Kill_File = True
        End If
    End Function

    ''' <summary>
    ''' Uses the same four-character window as Get_Ext. "C:\calc\pipe.gas" becomes "C:\calc\pipe",
    ''' and a name with no dot in its last four characters comes back unchanged.
    ''' </summary>
    Public Function Strip_Ext(ByRef FILE_NAME As String) As String
        Dim I, dotIndex As Short
        Dim NewFileName As String

        ' FUNCTION RECEIVES THE FULL FILENAME AND PATH
        ' AND RETURNS THE FILENAME AND PATH WITHOUT EXTENSION
        NewFileName = FILE_NAME
        dotIndex = Len(FILE_NAME)
        If (dotIndex <= 1) Then
            Strip_Ext = NewFileName
            Exit Function
        End If

        On Error Resume Next
        For I = dotIndex To (dotIndex - 3) Step -1
            If (I >= 1) Then
                If (Mid(FILE_NAME, I, 1) = ".") Then
                    NewFileName = Left(FILE_NAME, I - 1)
                    Exit For
                End If
            Else
                Exit For
            End If
        Next I
        On Error GoTo 0

        Strip_Ext = NewFileName
    End Function

    ''' <summary>
    ''' Returns the text before the last backslash, slash or colon. "C:\calc\pipe.gas" gives "C:\calc",
    ''' "C:pipe" gives "C", and input with no separator comes back unchanged.
    ''' </summary>
    Public Function Get_Path(ByRef FILE_NAME As String) As String
        Dim pathIndex, CharIndex As Short
        Dim NewPath As String
        ' FUNCTION RECEIVES THE FULL FILENAME AND PATH
        ' AND RETURNS THE PATH ONLY (NO BACKSLASH)
        NewPath = FILE_NAME
        pathIndex = Len(FILE_NAME)
        If (pathIndex <= 1) Then
            Get_Path = NewPath
            Exit Function
        End If

        On Error Resume Next
        For CharIndex = pathIndex To 1 Step -1
            Select Case Mid(FILE_NAME, CharIndex, 1)
                Case "\", "/", ":"
                    NewPath = Left(FILE_NAME, CharIndex - 1)
                    Exit For
            End Select
        Next CharIndex
        On Error GoTo 0

        Get_Path = NewPath
    End Function

    ''' <summary>
    ''' Looks for FILENAME.ini in INI_PATH first and then in APP_PATH, and returns the file's first
    ''' field, or "" when no file exists or it is empty. The ByRef FILENAME is overwritten with the
    ''' full path chosen; when neither file exists, that is the INI_PATH candidate.
    ''' </summary>
    Public Function Get_INI(ByRef FILENAME As String) As String
        Dim FILE_INI, INI_FIL, FILTWO As String
        Dim FILTAG As Short

        INI_FIL = ""
        FILTWO = ""
        FILE_INI = FILENAME & ".ini"
        If (Dir(INI_PATH & FILE_INI) <> "") Then
            FILTWO = INI_PATH & FILE_INI
        ElseIf (Dir(APP_PATH & FILE_INI) <> "") Then
            FILTWO = APP_PATH & FILE_INI
        Else
            FILTWO = INI_PATH & FILE_INI
            GoTo END_INI
        End If
        ' A zero-length file is never opened, so INI_FIL stays "".
        If (FileLen(FILTWO) = 0) Then GoTo END_INI
        On Error Resume Next
        ' FreeFile supplies a file number not in use, so this read cannot collide with other open
        ' channels.
        FILTAG = VB.FileSystem.FreeFile()
        VB.FileSystem.FileOpen(FILTAG, FILTWO, OpenMode.Input)
        ' Input reads a single delimited field, so any text after the first comma or line break is
        ' not returned.
        VB.FileSystem.Input(FILTAG, INI_FIL)
        VB.FileSystem.FileClose(FILTAG)
        On Error GoTo 0

END_INI:
        Get_INI = INI_FIL
        FILENAME = FILTWO

        Exit Function
    End Function

    ''' <summary>
    ''' Each pass asks for confirmation. N is 1 only on the first pass, so the second, stronger
    ''' prompt appears from the second pass on. The loop ends when APP_CANCEL is set at the top
    ''' of a pass or when either prompt is answered No.
    ''' </summary>
    Public Sub File_Del()
        Dim NEW_FILE_ARR(100) As String
        Dim LDRIVE As String
        Dim DEFAULT_STR As String
        Dim N As Short
        DEFAULT_STR = "Name Of Calculation File To Delete..."
        N = 1
        Do
            If APP_CANCEL Then Exit Sub
            LDRIVE = "*.*"
            If (VB.MsgBox("Really Delete " & LDRIVE & ".", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Message...") = MsgBoxResult.No) Then _
                Exit Sub
            If (N = 0) Then
                If (VB.MsgBox("Are You Absolutely Sure You Want To Delete " & LDRIVE & ".", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Message...") = MsgBoxResult.No) Then _
                    Exit Sub
            End If
            On Error GoTo 0
            VB.MsgBox("Deletion Completed - The Deleted Files Were Placed In The Recycle Bin.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "LantaNia Warning...")
END_DO:
            DEFAULT_STR = "Name Another Calculation File To Delete."
            N = 0
        Loop
    End Sub

    ''' <summary>
    ''' Like Get_Path but keeps the trailing backslash. A trailing "\" or ":" is skipped first, so
    ''' "C:\calc\" starts at index 7 and yields the parent "C:\", while "C:\calc\pipe.gas" yields
    ''' "C:\calc\".
    ''' </summary>
    Public Function Get_Root_Path(ByRef FILE_NAME As String) As String
        Dim roots, CharIndex, pathIndex As Short
        Dim RET_PATH As String
        ' FUNCTION RECEIVES THE FULL FILENAME AND PATH
        ' AND RETURNS THE PATH ONLY (INCLUDING BACKSLASH)
        RET_PATH = FILE_NAME
        roots = Len(FILE_NAME)
        pathIndex = roots
        If (roots <= 1) Then
            Get_Root_Path = RET_PATH
            Exit Function
        End If
        If (Right(FILE_NAME, 1) = "\") Then pathIndex = roots - 1
        If (Right(FILE_NAME, 1) = ":") Then pathIndex = roots - 2
        On Error Resume Next
        For CharIndex = pathIndex To 1 Step -1
            Select Case Mid(FILE_NAME, CharIndex, 1)
                Case "\"
                    RET_PATH = Left(FILE_NAME, CharIndex)
                    Exit For
                Case ":"
                    RET_PATH = Left(FILE_NAME, CharIndex - 1) & "\"
                    Exit For
            End Select
        Next CharIndex
        On Error GoTo 0

        Get_Root_Path = RET_PATH
    End Function

    ''' <summary>
    ''' Fills a shell file-operation structure and hands it to SHFileOperation. PFROM gets an extra
    ''' null character because the shell reads the source as a null-separated list.
    ''' </summary>
    Public Function Recycle_File(ByRef FILENAME As String) As Object
        Dim FileOpStruct As SHFILEOPSTRUCT
        Dim lreturn As Object
        FileOpStruct = New SHFILEOPSTRUCT()

        With FileOpStruct
            .WFUNC = 3 ' FO_DELETE
            .PFROM = String.Concat(FILENAME, vbNullChar)
            ' THE NEXT LINE SENDS IT TO THE RECYCLE BIN
            ' IF IT IS NOT A NETWORK DRIVE.
            ' WOULD HAVE TO PUT A CHECK TO BE SURE...
            .FFLAGS = 80 ' FOF_ALLOWUNDO Or FOF_NOCONFIRMATION
        End With
        ' Only files that exist and are writable reach the shell. Otherwise the function returns
        ' Nothing without doing anything.
        If (File_Ck(FILENAME) <> 1) Then Exit Function

        On Error Resume Next
        ' The shell call's return code becomes the result; Win32 returns zero on success.
        lreturn = SHFileOperation(FileOpStruct)
        On Error GoTo 0
        Recycle_File = lreturn

    End Function

    ''' <summary>
    ''' Copies every file in root_path &amp; "samples\" into FILE_PATH; FileCopy overwrites any file
    ''' there with the same name.
    ''' </summary>
    Public Sub Restore_Samples()
        Dim NUM_FILES As Short
        Dim A_DIR, RET_FIL As String
        A_DIR = ""
        A_DIR = root_path & "samples\"

        ' INITIALIZE VARIABLES
        If Not My.Computer.FileSystem.DirectoryExists(A_DIR) Then
            MsgBox("Sample Directory - " & A_DIR & " - Not Found.", MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Sub
        End If

        ' Paired with Set_App_Wait(0) after the copy loop.
        FNCT_APP.Set_App_Wait(-1)

        On Error Resume Next
        NUM_FILES = 0
        ' Dir with a pattern starts the search, and Dir() with no argument returns the next match.
        ' Calling Dir with a new pattern inside the loop would restart the enumeration.
        RET_FIL = Dir(A_DIR & "*.*")
        Do While RET_FIL <> ""
            ' The count rises before the copy, and copy errors are skipped silently, so it counts
            ' files found.
            NUM_FILES = NUM_FILES + 1
            FileCopy(A_DIR & RET_FIL, FILE_PATH & RET_FIL)
            RET_FIL = Dir()
        Loop
        On Error GoTo 0

        FNCT_APP.Set_App_Wait(0)
        MsgBox("Original Sample Calculation Files Restored - " & Format(NUM_FILES) & " Files Copied.", MsgBoxStyle.Information, "LantaNia Message...")

    End Sub

    ''' <summary>
    ''' Resolves PATH_NAME in place. A blank setting becomes root_path &amp; DIR_NAME &amp; "\", and
    ''' that folder is created if missing. A folder that still does not exist triggers a warning and
    ''' falls back to APP_PATH. For example, DIR_NAME "ini" with a blank PATH_NAME gives root_path
    ''' &amp; "ini\".
    ''' </summary>
    Public Sub Ck_Path_Setting(ByRef DIR_NAME As String, ByRef PATH_NAME As String)
        Dim T, W As String
        T = PATH_NAME
        W = ""
        ' THIS SUBROUTINE SIMPLY CHECKS IF PATH SETTING EXISTS
        ' AND IF IT DOES NOT, IT TESTS IF THE DEFAULT PATH EXISTS
        ' WHICH DEFAULTS TO ROOT_PATH (THE APP DIRECTORY) PLUS THE
        ' DIR_NAME SUPPLIED
        If (FNCT_APP.MakeStr(T) = "") Then
            T = root_path & DIR_NAME & "\"
            On Error Resume Next
            If Not My.Computer.FileSystem.DirectoryExists(T) Then My.Computer.FileSystem.CreateDirectory(T)
            On Error GoTo 0
        End If
        If Not My.Computer.FileSystem.DirectoryExists(T) Then
            ' Picks the label for the warning; a DIR_NAME not listed leaves W as "".
            Select Case LCase(DIR_NAME)
                Case "files" : W = "Data Files"
                Case "ini" : W = "Initialization Files"
                Case "properties" : W = "Property Tables"
                Case "specifications" : W = "Specification Files"
                Case "" : W = "License File"
            End Select

            MsgBox("The Default Path For The " & W &
                " (" & T & ") Is Invalid - Use The Paths Routine To Set A New Value.", MsgBoxStyle.Exclamation, "LantaNia Error...")
            T = APP_PATH
        End If
        ' The result always ends in a backslash, so callers can append a file name directly.
        If Right(T, 1) <> "\" Then T = T & "\"
        PATH_NAME = T

    End Sub

    Public Sub File_BackUp(ByVal FILEIN As String)
        Dim FILEOUT As String
        ' False converts to 0 here, so only a missing file stops the backup; read-only or locked
        ' files (result 2) still go through.
        If (File_Ck(FILEIN) = False) Then Exit Sub
        FILEOUT = FILEIN & ".bak"
        If (FILEOUT = "") Then Exit Sub
        ' The previous backup is sent to the recycle bin before the new copy replaces it.
        Recycle_File(FILEOUT)
        FileCopy(FILEIN, FILEOUT)
    End Sub

    ''' <summary>
    ''' Shows the open dialog for PDF or drawing files and returns only the chosen file's name, not
    ''' its folder.
    ''' </summary>
    Public Function Get_DWG_File(ByRef FILENAME As String) As String
        Dim DWG_FILES As String
        Dim LS_FILTER As String
        DWG_FILES = ""

        APP_CANCEL = 0
        If (FILENAME <> "") Then
            ' With a name supplied, the initial directory is left blank for the dialog to choose;
            ' otherwise the dialog starts in FILE_PATH.
            CMND.CMNDOpen.InitialDirectory = ""
        Else
            CMND.CMNDOpen.InitialDirectory = FILE_PATH
        End If

        On Error GoTo get_dwg_err_trap
        CMND.CMNDOpen.Title = "Drawing Filename..."
        LS_FILTER = "Portable Document Files (*.pdf)|*.pdf" & "|" &
            "Drawing Files (*.dwg;*.dxf;*.dgn)|*.dwg;*.dxf;*.dgn"
        CMND.CMNDOpen.Filter = LS_FILTER
        ' Index 1 makes the PDF filter the default.
        CMND.CMNDOpen.FilterIndex = 1
        If (CMND.CMNDOpen.ShowDialog() <> System.Windows.Forms.DialogResult.OK) Then APP_CANCEL = True : GoTo get_dwg_exit
        DWG_FILES = CMND.CMNDOpen.FileName
        DWG_FILES = Get_Filename(DWG_FILES)
get_dwg_exit:
        Get_DWG_File = DWG_FILES
        On Error GoTo 0
        Exit Function

' Any dialog error sets APP_CANCEL and returns DWG_FILES as it stood, which is "" if the error
' came before a file was chosen.
get_dwg_err_trap:
        APP_CANCEL = True
        Resume get_dwg_exit

        Exit Function
    End Function

    ''' <summary>
    ''' Repeats the File_IO dialog and passes its result to calc_form.File_Router, a late-bound call
    ''' that needs that method on the form at run time. A negative answer while reading shows an
    ''' error and asks again. A negative answer while saving, or a zero answer, returns False, and a
    ''' positive answer returns True.
    ''' </summary>
    Public Function Get_File(ByVal calc_form As Object,
                             ByRef action As Short,
                             ByRef filename As String,
                             ByRef file_ext As String,
                             ByRef title As String) As Boolean
        Dim answer As Boolean
        Dim ans As Object
        Dim filename_in As String

        answer = False
        Do
            ' Reset on every pass before being passed to File_IO.
            Dim read_action As Short = FILE_ACTION_READ
            '
            '     Dialog CALL
            '
            filename_in = FNCT_APP.File_IO(action, file_ext, filename, title, read_action)
            ans = calc_form.File_Router(filename, filename_in)
            '
            '     ANSWER IDENTIFIER
            '
            If (ans < 0) Then
                If (action = FILE_ACTION_READ) Then
                    MsgBox("Unsupported File Version - Contact Support For More Information.", MsgBoxStyle.Critical, "LantaNia Error...")
                Else
                    Exit Do
                End If
            Else
                '
                '     Successful
                '
                If (ans > 0) Then
                    answer = True
                End If
                Exit Do
            End If
        Loop

        Get_File = answer
    End Function

End Module
