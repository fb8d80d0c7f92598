Imports System.IO

Module FNCT_MAIN
    ''' <summary>
    ''' Holds the settings file name that Ini_IO combines with INI_DIR; it stays unset until
    ''' Set_Globals assigns it, so Set_Globals must run before any Ini_IO call.
    ''' </summary>
    Public APP_INI As String                            'Application Ini (Common Parameter Control) File Name
    ''' <summary>
    ''' These relative folder names carry no trailing backslash, so APP_PATH &amp; name (as Ck_Path
    ''' builds its default) gives a folder path that also lacks one.
    ''' </summary>
    Public Const FILE_PATH_DFLT As String = "files"     'Default File Path Name
    Public Const INI_PATH_DFLT As String = "ini"        'Default Ini File Path Name
    Public Const PROP_PATH_DFLT As String = "properties"'Default Properties Path Name
    Public Const SPEC_PATH_DFLT As String = "specifications" 'Default Specs Path Name
    Public Const LIC_PATH_DFLT As String = ""           'Default Licensing Path Name

    ''' <summary>
    ''' Start_Up and Show_GC set their flags to APP_OK or to APP_CANCEL, which is still 0 there,
    ''' and PREF switches keep 1 for on. Ini_IO writes the settings file for APP_SAVE (the 0 that
    ''' the exit and the preference screens pass) and reads it for APP_READ.
    ''' </summary>
    Public Const APP_OK As Short = 1
    Public Const APP_SAVE As Short = 0
    Public Const APP_READ As Short = 1
    ''' <summary>
    ''' Edition styles held in APP_STYLE: Get_About_GC shows 0 as the demonstration version and 1
    ''' and 2 as licensed editions, and the main window hides the licence exit items only for 0.
    ''' </summary>
    Public Const APP_DEMO As Short = 0
    Public Const APP_NORM As Short = 1
    Public Const APP_DEV As Short = 2
    Public Const APP_TRAIN As Short = 3

    ''' <summary>
    ''' Runs in a fixed order: parse the command line, pick the edition, set globals, size PREF and
    ''' load the settings file, read the exit mode, show the main form, read window metrics, load
    ''' properties, then reopen saved forms only when the main window is normal or maximized.
    ''' </summary>
    Public Sub Start_Up()
        Dim X As Short, Y As Short, Z As Short
        Dim GC_STATE As Short, GC_LEFT As Integer, GC_TOP As Integer, GC_WIDTH As Integer, GC_HEIGHT As Integer
        Dim CURRENT_VERNO As Single, INI_VERNO As String, DEMO_VERNO As String
        Dim I As Short, J As Short, K As Short
        Dim CMD_STR As String                               'Command Line Parameters
        Dim GCDEMO_VERNO As String
        Dim LIC_CKOUT_NAME As String = ""
        Dim LIC_CKOUT_ID As String = ""

        ' Any customer name not matched by the Select Case below leaves this normal style in
        ' place.
        APP_STYLE = APP_NORM

        ' Errors raised while parsing the command line are skipped, so a malformed switch leaves
        ' the affected values at their prior state.
        On Error Resume Next
        ' The whole command line is upper-cased, so switch matching is case-insensitive and
        ' INI_DIR and CUST_NAME come out in upper case.
        CMD_STR = UCase(Trim(Command()))
        If Left(CMD_STR, 2) = "/-" Then
            I = Val(Mid(CMD_STR, 2))
        Else
            I = 0
        End If

        ' The ini folder switch is honoured only as the first text on the line, e.g.
        ' "/INI_DIR=D:\DATA\" gives INI_DIR "D:\DATA\"; Ini_IO appends the file name directly, so
        ' the value needs its trailing backslash.
        INI_DIR = ""
        If Len(CMD_STR) >= 9 Then
            If Left(CMD_STR, 9) = "/INI_DIR=" Then INI_DIR = Mid(CMD_STR, 10)
        End If

        LIC_OK = APP_OK
        CUST_ID = ""
        ' Like /INI_DIR=, this switch is matched only at the start of the line, so the two cannot
        ' both take effect.
        If Left(CMD_STR, 7) = "/NO_LIC" Then                'GC License Check Ok - Check License Creation Date
            X = 0
            ' Starting at position 9 skips the seven switch characters and one separator, e.g.
            ' "/NO_LIC DEVELOPMENT" gives CUST_NAME "DEVELOPMENT".
            CUST_NAME = Mid(CMD_STR, 9)
            LIC_OK = APP_CANCEL

            CUST_NAME = CUST_NAME
            ' A line feed splits the name from an ID, e.g. "ACME" & vbLf & "77" gives CUST_NAME
            ' "ACME" and CUST_ID "77"; with no line feed CUST_ID stays empty.
            K = InStr(1, CUST_NAME, vbLf)                   'Find LF In String
            If K <> 0 Then
                CUST_ID = Mid(CUST_NAME, K + 1)
                CUST_NAME = Left(CUST_NAME, K - 1)
            End If
        End If

        ALLOW_CKOUT = APP_OK

        ' Unlike the other switches this one is found anywhere in the line.
        If InStr(CMD_STR, "/NO_CKOUT") <> 0 Then
            ALLOW_CKOUT = APP_CANCEL
        End If

        On Error GoTo 0

        ' With no parameters the program reports the error and End terminates the process, so
        ' nothing below runs.
        If CMD_STR = "" Then
            MsgBox("LantaNia Must Be Started Using The 'gc_startup' Executable File...", vbCritical, "LantaNia Error...")
            End
        End If

        PA_CALC_STYLE = 0
        RV_PRINT_STYLE = 0
        STA_TEXT = 0

        ' The edition name arrives upper-cased from the command line, so only these exact
        ' upper-case words select a style; demo and training force ALLOW_CKOUT off even without
        ' /NO_CKOUT.
        Select Case CUST_NAME               'Get Flavors As Set In The Licenser
            Case "DEVELOPMENT"
                PA_CALC_STYLE = 0
                APP_STYLE = APP_DEV
                APP_LIMIT = 1
                APP_COUNT = 1
                X = 0
            Case "DEMONSTRATION"
                APP_STYLE = APP_DEMO
                APP_LIMIT = 1
                APP_COUNT = 1
                X = 0
                ALLOW_CKOUT = APP_CANCEL                    'Don't Allow License Checkouts In The Demo App!
            Case "TRAINING"
                APP_STYLE = APP_TRAIN
                APP_LIMIT = 1
                APP_COUNT = 1
                X = 0
                ALLOW_CKOUT = APP_CANCEL                    'Don't Allow License Checkouts In The Training App!
        End Select

        ' Set_Globals must come first because it sets APP_PATH, APP_INI and INI_VERNO, which the
        ' file reads below depend on.
        Call Set_Globals()
        Call Set_SystemColors()
        Call Initialize_HTTP_Client()
        Call API_Set_License()

        ' PREF gets 21 zeroed slots (0 to 20) before Ini_IO fills them; a saved file with a larger
        ' count grows the array there.
        PREF_CNT = 20                                       'Set Default Preference Count
        ReDim PREF(0 To PREF_CNT)                           'Set Default Preference Array
        ' The read fills the window state and bounds through these ByRef variables, which Show_GC
        ' then applies.
        Call Ini_IO(APP_READ, GC_STATE, GC_LEFT, GC_TOP, GC_WIDTH, GC_HEIGHT)        'Startup GC With Values From The Ini File

        ' Only the first value of this file is read, into EXIT_MODE; read errors are skipped, and
        ' a missing file selects APP_CANCEL.
        If My.Computer.FileSystem.FileExists(APP_PATH & "gcxm.ini") = True Then
            On Error Resume Next
            K = FreeFile()
            FileOpen(K, APP_PATH & "gcxm.ini", OpenMode.Input)
            Input(K, EXIT_MODE)
            FileClose(K)
            On Error GoTo 0

        Else
            EXIT_MODE = APP_CANCEL                          'Default Setting
        End If

        Call Set_App_Menu()
        ' The form is shown and its messages pumped before the system metrics and properties are
        ' read.
        Call Show_GC(GC_STATE, GC_LEFT, GC_TOP, GC_WIDTH, GC_HEIGHT)
        Application.DoEvents()

        WIN_BWIDTH_X = GETSYSTEMMETRICS(SM_CXFRAME)         'Windows Border Width.
        WIN_BWIDTH_Y = GETSYSTEMMETRICS(SM_CYFRAME)

        WIN_3D_X = GETSYSTEMMETRICS(SM_CXEDGE)              'Windows X Edge Width.
        WIN_3D_Y = GETSYSTEMMETRICS(SM_CYEDGE)              'Windows Y Edge Width.
        WIN_TITLE = GETSYSTEMMETRICS(SM_CYCAPTION)          'Windows Caption Height.
        WIN_MENU = GETSYSTEMMETRICS(SM_CYMENU)              'Windows Menu Height.

        Call Read_Prop()                    'Read In Properties File
        Call Set_Intl()                     'Set International Decimal/List Separators

        ' Normal falls through to the next label and Maximized jumps to it, while any other state
        ' (minimized) skips both the demo notice and the reopening of forms.
        Select Case LantaNia.WindowState
            Case FormWindowState.Normal
            Case FormWindowState.Maximized
                GoTo Set_Up_DONE_1
            Case Else
                GoTo Set_Up_DONE_2
        End Select
Set_Up_DONE_1:

        If APP_STYLE = APP_DEMO Then
            ShowDemoWords.Show()                        'General Window Display
        End If

        ' PREF(6) nonzero reopens each saved form name in OPEN_FRM(1 To OPEN_CNT) in the order
        ' Ini_IO read them; slot 0 is not used.
        If PREF(PREF_IDX_OPEN_SCREENS) <> 0 Then
            For J = 1 To OPEN_CNT
                Call Open_Form(OPEN_FRM(J))
            Next J
        End If                              'Open Windows That Where Open Last Time GC Exited

Set_Up_DONE_2:

        ' This flag is set only when startup reaches its end.
        CODE_CK = APP_OK

    End Sub

    ''' <summary>
    ''' APP_SAVE writes and APP_READ reads one positional record list in the same order, so any
    ''' value added, removed or moved in one branch must be changed identically in the other, or
    ''' every later value shifts.
    ''' </summary>
    Public Sub Ini_IO(ByRef ACTION As Short, ByRef GC_STATE As Short, ByRef GC_LEFT As Integer, ByRef GC_TOP As Integer,
                      ByRef GC_WIDTH As Integer, ByRef GC_HEIGHT As Integer)

        Dim I As Short, J As Short, K As String
        Dim CURRENT_VERNO As Single
        Dim ERR_NUM As Short, CNTR As Short, CNT As Short
        Dim TEMP_STR As String = ""

        ' Errors are skipped for the whole routine, so a failure partway through a read or write
        ' leaves the remaining values unchanged from before the call.
        On Error Resume Next
        ' An empty INI_DIR means the settings file lives beside the executable.
        If INI_DIR = "" Then INI_DIR = APP_PATH

        Select Case ACTION

            Case APP_SAVE
                ' The hidden attribute is cleared before the output open replaces the file, and
                ' restored after it closes.
                File.SetAttributes(INI_DIR & APP_INI, IO.FileAttributes.Normal) 'set the attributes to normal

                I = FreeFile()
                FileOpen(I, INI_DIR & APP_INI, OpenMode.Output)
                ' The first line is the format tag that the read branch uses to pick the layout.
                PrintLine(I, INI_VERNO)

                ' Only zero or nonzero is kept for these two preferences, so a nonzero value comes
                ' back as 1 after a save and read.
                If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                    PrintLine(I, 1)
                Else
                    PrintLine(I, 0)
                End If

                If PREF(PREF_IDX_SHOW_TT) <> 0 Then
                    PrintLine(I, 1)
                Else
                    PrintLine(I, 0)
                End If

                ' Paths are later read back with LineInput, so they survive even if they contain
                ' commas.
                PrintLine(I, FILE_PATH)
                PrintLine(I, INI_PATH)
                PrintLine(I, PROP_PATH)
                PrintLine(I, SPEC_PATH)
                PrintLine(I, XAPP_COUNT)

                ' The user application list is a count followed by a description and path pair per
                ' entry, indexed from 1.
                For J = 1 To XAPP_COUNT
                    PrintLine(I, XAPP_D(J))
                    PrintLine(I, XAPP_P(J))
                Next J

                PrintLine(I, VELOCITY_NORM)
                PrintLine(I, VEL_CK_UNITS)
                PrintLine(I, VELOCITY_FAIL)
                PrintLine(I, LO_REG_CK)
                PrintLine(I, HI_REG_CK)
                PrintLine(I, LO_VLV_CK)
                PrintLine(I, HI_VLV_CK)
                PrintLine(I, LO_RLF_CK)
                PrintLine(I, HI_RLF_CK)
                PrintLine(I, LantaNia.WindowState)
                PrintLine(I, LantaNia.Left)
                PrintLine(I, LantaNia.Top)
                PrintLine(I, LantaNia.Width)
                PrintLine(I, LantaNia.Height)

                ' This blank line must stay so the read at the matching position stays aligned.
                PrintLine(I, "")                        'Used To Be Ini Directory
                PrintLine(I, PRNT_NAME)
                PrintLine(I, COMP_PROP)
                PrintLine(I, FITTING_PROP)
                PrintLine(I, PIPE_PROP)
                PrintLine(I, REG_PROP)
                PrintLine(I, RLF_PROP)
                PrintLine(I, VALVE_PROP)
                PrintLine(I, WELL_PROP)
                PrintLine(I, METER_PROP)
                PrintLine(I, EFV_PROP)
                PrintLine(I, ANODE_PROP)

                ' Every DEC entry is written, and the read trusts this count only for
                ' current-format files.
                For J = 0 To DEC.Length - 1
                    PrintLine(I, DEC(J).CNT)
                Next J

                ' The saved form count precedes the names so the read can size OPEN_FRM before
                ' filling it.
                PrintLine(I, OPEN_CNT)
                For J = 1 To OPEN_CNT
                    PrintLine(I, OPEN_FRM(J))
                Next J

                ' The count written is the highest index, so PREF_CNT + 1 values follow.
                PrintLine(I, PREF_CNT)
                For J = 0 To PREF_CNT
                    PrintLine(I, PREF(J))
                Next J

                PrintLine(I, last_update)

                FileClose(I)                            'Close Ini File
                File.SetAttributes(INI_DIR & APP_INI, IO.FileAttributes.Hidden) 'set the attributes to hidden

            Case APP_READ
                ' The vbHidden attribute lets Dir find the file while it is hidden; a missing file
                ' falls to the defaults branch.
                If Dir(INI_DIR & APP_INI, vbHidden) <> "" Then
                    I = FreeFile()
                    FileOpen(I, INI_DIR & APP_INI, OpenMode.Input)
                    Input(I, TEMP_STR)

                    ' The tag chooses the layout: "GC60_INI" gives 60, "GC61_INI" 61, and the
                    ' current INI_VERNO 61.2; an unknown tag leaves 0, which takes every
                    ' oldest-format branch below.
                    Select Case TEMP_STR
                        Case "GC60_INI"
                            CURRENT_VERNO = 60
                        Case "GC61_INI"
                            CURRENT_VERNO = 61
                        Case INI_VERNO
                            CURRENT_VERNO = 61.2            'Current Version
                    End Select

                    ' Input reads one delimited field per call, while LineInput below takes the
                    ' whole line.
                    Input(I, J)
                    PREF(PREF_IDX_SHARE_DATA) = J                             'Get Prefix Character Settting

                    Input(I, J)
                    PREF(PREF_IDX_SHOW_TT) = J                             'Get Debugger Setting

                    FILE_PATH = LineInput(I)
                    K = FILE_PATH_DFLT
                    Call Ck_Path_Setting(K, FILE_PATH)      'Check Path Setting
                    INI_PATH = LineInput(I)
                    K = INI_PATH_DFLT
                    Call Ck_Path_Setting(K, INI_PATH)       'Check Path Setting
                    PROP_PATH = LineInput(I)
                    K = PROP_PATH_DFLT
                    Call Ck_Path_Setting(K, PROP_PATH)      'Check Path Setting
                    SPEC_PATH = LineInput(I)
                    K = SPEC_PATH_DFLT
                    Call Ck_Path_Setting(K, SPEC_PATH)      'Check Path Setting

                    ' Files older than 61 hold an extra line here, which is read and discarded to
                    ' keep alignment.
                    If CURRENT_VERNO < 61.0 Then TEMP_STR = LineInput(I)    'Unused Name

                    ' The count read here sets how many pairs follow; a wrong count misaligns
                    ' everything after it.
                    Input(I, XAPP_COUNT)                    'Get Number Of App Settings From Iniated Data File
                    For J = 1 To XAPP_COUNT
                        XAPP_D(J) = LineInput(I)
                        XAPP_P(J) = LineInput(I)
                    Next J

                    Input(I, VELOCITY_NORM)
                    Input(I, VEL_CK_UNITS)                  'Get Velocity Check Units
                    Input(I, VELOCITY_FAIL)                 'Get Check Default Setting
                    Input(I, LO_REG_CK)                     'Get Regulator Ratio Check Setting
                    Input(I, HI_REG_CK)                     'Get Regulator Ratio Check Setting
                    Input(I, LO_VLV_CK)                     'Get Valve Criter Ratio Check Setting
                    Input(I, HI_VLV_CK)                     'Get Valve Criter Ratio Check Setting
                    Input(I, LO_RLF_CK)                     'Get Relif Flow Ratio Check Setting
                    Input(I, HI_RLF_CK)                     'Get Relief Flow Ratio Check Setting
                    ' These values go back to the caller through the ByRef parameters rather than
                    ' to the form, so Show_GC can check them first.
                    Input(I, GC_STATE)
                    Input(I, GC_LEFT)
                    Input(I, GC_TOP)
                    Input(I, GC_WIDTH)
                    Input(I, GC_HEIGHT)

                    ' This consumes the blank placeholder line written at the same position on
                    ' save.
                    Input(I, TEMP_STR)                      'Directory Name   ('Ini Path No Longer Supported Here)
                    PRNT_NAME = LineInput(I)
                    COMP_PROP = LineInput(I)
                    FITTING_PROP = LineInput(I)
                    PIPE_PROP = LineInput(I)
                    REG_PROP = LineInput(I)
                    RLF_PROP = LineInput(I)
                    VALVE_PROP = LineInput(I)
                    WELL_PROP = LineInput(I)
                    METER_PROP = LineInput(I)
                    EFV_PROP = LineInput(I)
                    ANODE_PROP = LineInput(I)

                    ' Current files hold DEC.Length entries; older ones hold 31 (indexes 0 to 30),
                    ' e.g. a "GC61_INI" file reads 31, and Set_Default_Dec runs first so any
                    ' entries above 30 keep defaults.
                    If CURRENT_VERNO > 61.0 Then
                        CNT = DEC.Length - 1
                    Else
                        CNT = 30
                        Set_Default_Dec()
                    End If
                    For J = 0 To CNT
                        Input(I, DEC(J).CNT)
                        DEC(J).FORMAT_STR = Set_Dec(DEC(J).CNT)
                    Next J

                    ' OPEN_FRM is resized to the saved count; a count of 0 leaves one unused slot
                    ' and nothing is reopened.
                    Input(I, OPEN_CNT)
                    ReDim OPEN_FRM(0 To OPEN_CNT)
                    For J = 1 To OPEN_CNT
                        Input(I, OPEN_FRM(J))
                    Next J

                    ' Only the first CNTR + 1 preferences are overwritten, e.g. CNTR = 8 reads
                    ' PREF(0 To 8) and PREF(9 To 20) keep their zeroed startup values.
                    Input(I, CNTR)
                    If CNTR > PREF_CNT Then
                        PREF_CNT = CNTR
                        ReDim Preserve PREF(0 To PREF_CNT)
                    End If

                    For J = 0 To CNTR
                        Input(I, PREF(J))
                    Next J

                    ' Files from version 60 carry no last update line, so a fixed value is used
                    ' instead.
                    If CURRENT_VERNO > 60.0 Then
                        last_update = LineInput(I)
                    Else
                        last_update = "09/30/2020"
                    End If

                    FileClose(I)                            'Close Ini File
                Else
                    ' With no settings file, hard-coded folders are checked through
                    ' Ck_Path_Setting and every stored value gets a default.
                    FILE_PATH = LCase("c:\program files\LantaNia\files\")        'Set File Path
                    K = "Files"
                    Call Ck_Path_Setting(K, FILE_PATH)      'Check Path Setting
                    INI_PATH = LCase("c:\program files\LantaNia\ini\")           'Set Ini File Path
                    K = "Ini"
                    Call Ck_Path_Setting(K, INI_PATH)       'Check Path Setting
                    PROP_PATH = LCase("c:\program files\LantaNia\properties\")   'Set GC Properties Path
                    K = "Properties"
                    Call Ck_Path_Setting(K, PROP_PATH)      'Check Path Setting
                    SPEC_PATH = LCase("c:\program files\LantaNia\specifications\")  'Set GC Specs Path
                    K = "Specifications"
                    Call Ck_Path_Setting(K, SPEC_PATH)      'Check Path Setting

                    XAPP_COUNT = 0                          'Set No User Applications
                    VELOCITY_NORM = 200                     'Set Default Velocity Value
                    VEL_CK_UNITS = "Feet/sec"               'Set Default Velocity Check Units
                    VELOCITY_FAIL = -1.0                    'Set Velocity Check To Report On Demand, Regardless
                    LO_REG_CK = 20                          'Regulator Ratio Check Setting
                    HI_REG_CK = 80                          'Regulator Ratio Check Setting
                    LO_VLV_CK = 10                          'Valve Criter Ratio Check Setting
                    HI_VLV_CK = 100                         'Valve Criter Ratio Check Setting
                    LO_RLF_CK = 10                          'Relief Flow Ratio Check Setting
                    HI_RLF_CK = 90                          'Relief Flow Ratio Check Setting

                    COMP_PROP = "compressor"                'Set Compressor Properties File
                    FITTING_PROP = "fitting"                'Set Fitting Properties File
                    PIPE_PROP = "pipe"                      'Set Pipe Properties File
                    REG_PROP = "regulator"                  'Set Regulator Properties File
                    RLF_PROP = "relief"                     'Set Relief Valve Properties File
                    VALVE_PROP = "valve"                    'Set Valve Properties File
                    WELL_PROP = "well"                      'Set Well Properties File
                    METER_PROP = "meter"                    'Set Meter Properties File
                    EFV_PROP = "efv"                        'Set EFV Properties File
                    ANODE_PROP = "anode"                    'Set Anode Properties File

                    ' Set_Default_Dec runs after this loop, so any counts it assigns take
                    ' precedence over the 3 set here.
                    For J = 0 To 30                         'Set Default Decimal Setting
                        DEC(J).CNT = 3                      'Decimal Count
                        DEC(J).FORMAT_STR = Set_Dec(DEC(J).CNT) 'Set Decimal Format String
                    Next J

                    Set_Default_Dec()                       'Set Default Values
                    ' Only PREF(0) to PREF(8) get defaults here; higher slots stay at zero from
                    ' the startup ReDim.
                    PREF(PREF_IDX_EXT_DISPLAY) = 0                             'Number Of Saved States
                    PREF(PREF_IDX_SONIC_PIPE) = 1                             'Last Time Directory Was Current
                    PREF(PREF_IDX_SHARE_DATA) = 0                             'Prefix Character Settings
                    PREF(PREF_IDX_SHOW_TT) = APP_OK                        'Debug
                    PREF(PREF_IDX_FLASH_SCHEMATIC) = APP_OK                        'Intrepolate Properites
                    PREF(PREF_IDX_FLASH_TAB) = APP_OK                        'Use Compressed Properties
                    PREF(PREF_IDX_OPEN_SCREENS) = APP_OK                        'Open All Forms
                    PREF(PREF_IDX_UPDATE_GP) = APP_OK                        'Backups Y/N
                    PREF(PREF_IDX_IGNORE_RV_VELOCITY) = 0                             'Debug
                    ' A first run starts maximized, and Show_GC skips the saved bounds for a
                    ' maximized state.
                    GC_STATE = FormWindowState.Maximized    'Set Windows To Max Screen
                    LantaNia.WindowState = FormWindowState.Maximized 'Set WindowState To Maximized
                    last_update = "09/30/2020"
                End If

                ' The tolerances and iteration limit are not stored in the file, so every read
                ' resets them, whether or not the file existed.
                P_TOL = 0.01                                'Set Pressure Default Tolerance = 0.01 Psig
                Q_TOL = 0.5                                 'Set Volumetric Flow Rate Default Tolerance = 0.5 MSCFD
                D_TOL = 0.001                               'Set Diameter Default Tolerance = 0.001 in
                L_TOL = 0.012                               'Set Length Default Tolerance = 0.012 Feet
                T_TOL = 0.1                                 'Set Temperature Default Tolerance = 0.1 Deg F
                W_TOL = 0.0001                              'Set Weight Fraction Default Tolerance = 0.0001
                VEL_TOL = 0.01                              'Set Velocity Default Tolerance = 0.01 Feet/Second
                MAX_ITS = 100                               'Set Default Number Of Itterations
                Z_TOL = 0.000001                            'Set Compressibility Factor Tolerance
        End Select
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Falls back from PATH_SETTING to APP_PATH &amp; PATH_DFLT and then to APP_PATH, e.g. a
    ''' missing "d:\gone\" with an existing "files" folder under "c:\app\" returns "c:\app\files"
    ''' with no trailing backslash; the ByRef arguments are not changed.
    ''' </summary>
    Public Function Ck_Path(ByRef PATH_SETTING As String, ByRef PATH_TYPE As String, ByRef PATH_DFLT As String) As String
        Dim PATH_NAME As String
        '//////////////////////////////////////////////////////////////////////
        'Description:   This Function Checks The Path Setting To Insure That It
        '               Exists.
        'Input:         PATH_SETTING, - Name Of The Input Path To Be Checked.
        '               PATH_TYPE,    - Name Of The Path Type Being Checked.
        '               PATH_DFLT,    - Default Path To Be Checked.
        'Return:        A String Containing The Name Of A Valid Check Path.
        '               Either The Input, Default, Or App_Path.
        'Modification History: 7/30/02 Created New Function
        '//////////////////////////////////////////////////////////////////////

        PATH_NAME = PATH_SETTING

        ' Dir returns an empty string when nothing matches, which is taken as the folder not
        ' existing.
        If Dir(PATH_SETTING, FileAttribute.Directory) = "" Then      'Check Input Path
            If Dir(APP_PATH & PATH_DFLT, FileAttribute.Directory) <> "" Then   'Check Default Path
                PATH_NAME = APP_PATH & PATH_DFLT                     'Set Path = Default
            Else
                PATH_NAME = APP_PATH                            'Set Path = App_Path
            End If
        End If

        ' The user is told only when the returned path differs from the requested one.
        If PATH_NAME <> PATH_SETTING Then
            MsgBox("The Current " & PATH_TYPE & " Path (" & PATH_SETTING & ") Does Not Exist - The Directory (" & PATH_NAME & ") Will Be Used.", vbInformation, "LantaNia Warning...")
        End If

        Return (PATH_NAME)

    End Function

    ''' <summary>
    ''' Checks the saved window state and bounds against the primary screen and applies the bounds
    ''' only when every check passes and the state is Normal; the form is always shown at the end.
    ''' </summary>
    Public Sub Show_GC(ByRef GC_STATE As Short, ByRef GC_LEFT As Integer, ByRef GC_TOP As Integer,
                       ByRef GC_WIDTH As Integer, ByRef GC_HEIGHT As Integer)
        Dim BAD As Short

        ' BAD starts at APP_CANCEL, meaning no fault found, and any failed check turns it to
        ' APP_OK; no check turns it back.
        BAD = APP_CANCEL
        ' Normal and Maximized pass, and any other state marks the values as corrupt.
        Select Case GC_STATE
            Case FormWindowState.Normal
            Case FormWindowState.Maximized
                GoTo Show_GC_DONE_A1
            Case Else
                BAD = APP_OK                            'Looks Like A Corrupt Value
        End Select
Show_GC_DONE_A1:

        ' Top and left must lie from minus half the primary screen dimension up to the full
        ' dimension, or the saved bounds are dropped.
        Select Case GC_TOP
            Case -(Screen.PrimaryScreen.Bounds.Height / 2) To Screen.PrimaryScreen.Bounds.Height
            Case Else
                BAD = APP_OK
        End Select

        Select Case GC_LEFT
            Case -(Screen.PrimaryScreen.Bounds.Width / 2) To Screen.PrimaryScreen.Bounds.Width
            Case Else
                BAD = APP_OK
        End Select

        ' On a 1920 by 1080 screen, height must be 0 to 1080 and width 0 to 1920, so a saved width
        ' of 2500 keeps the form at its current size and position.
        Select Case GC_HEIGHT
            Case 0 To Screen.PrimaryScreen.Bounds.Height
            Case Else
                BAD = APP_OK
        End Select

        Select Case GC_WIDTH
            Case 0 To Screen.PrimaryScreen.Bounds.Width
            Case Else
                BAD = APP_OK
        End Select

        On Error Resume Next
        ' The state is applied even when the checks failed, and any error from an invalid value is
        ' skipped.
        LantaNia.WindowState = GC_STATE
        On Error GoTo 0

        ' Bounds are set only for Normal, since a maximized form takes the whole screen.
        If BAD = APP_CANCEL Then
            If GC_STATE = FormWindowState.Normal Then
                LantaNia.Top = GC_TOP
                LantaNia.Left = GC_LEFT
                LantaNia.Height = GC_HEIGHT
                LantaNia.Width = GC_WIDTH
            End If
        End If

        ' DoEvents after Show lets the form paint before startup continues.
        LantaNia.Text = "LantaNia..."
        LantaNia.Show()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Start_Up calls this before the settings file is read, because Ini_IO and the gcxm.ini check
    ''' both build paths from APP_PATH and the names set here.
    ''' </summary>
    Public Sub Set_Globals()
        LINEFEED = vbCrLf
        CK_CHAR_STR = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz"
        ' This count equals the length of CK_CHAR_STR, 26 upper-case plus 26 lower-case letters,
        ' so the two must change together.
        CK_CHAR_VAL = 52.0

        ' The application folder is lower-cased and given a trailing backslash, e.g. "C:\Apps\GC"
        ' becomes "c:\apps\gc\", so file names can be appended directly.
        APP_PATH = LCase(My.Application.Info.DirectoryPath) 'Set Application Path
        If Right(APP_PATH, 1) <> "\" Then
            APP_PATH = LCase(APP_PATH & "\")
        End If
        root_path = Get_Root_Path(APP_PATH)                         'Get Root Diretory Path Name

        REV = "Revision: 6.1.34 - January 30, 2023"
        PRGM_VER = "LantaNia " & REV

        COPYRIGHT_STR = Chr(169) & " Copyright 1993-2023 CALRITEC LLC"

        APP_INI = "lantania.ini"                              'Application Ini (Common Parameter Control) File Name
        ' Ini_IO writes this tag as the header and reads a file as current format only when its
        ' first field matches it exactly, so changing it makes older current-format files load
        ' under the oldest layout.
        INI_VERNO = "GC61.2_INI"                             'Ini File Version Number
        lic_verno = "gc61.00"                                'Licensing File Version Number
        WWW_PATH = "https://www.calritec.example"                'HTTP://Host Path Name + Suffix
        If Environ("LANTANIA_WWW") <> "" Then WWW_PATH = Environ("LANTANIA_WWW") 'Host Set By LANTANIA_WWW (Local Stand-In)
        DOCS_PATH = "/app_docs/gc60/"                       'HTTP://Host Documents Path Name
        update_path = "/app_support/gc60/updates/"          'HTTP://Host GC Update Files (Existing People)
        DEMO_GUIDE = "LantaNia_DemoGuide.pdf"
        START_GUIDE = "LantaNia_GettingStarted.pdf"

    End Sub

End Module
