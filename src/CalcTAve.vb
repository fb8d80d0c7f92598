Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks

''' <summary>
''' Each flag declared As Short stores VB's True as -1 and False as 0, and the code also stores 1 in
''' several of them. Tests such as "If CALC_OK Then" treat any nonzero value as set.
''' </summary>
Friend Class CalcTave
    Inherits System.Windows.Forms.Form

    Dim CALC_ITEM As Short      'calculating routine--true or false?
    Dim FILENAME As String      'name of current file
    Dim FIRST_PAINT As Short    'flag to prevent multiple repaints on faulty video drivers
    Dim LOCAL_NOTES As String   'calculation notes
    Dim LOCAL_TITLE As String   'Title
    Dim CALC_OK As Short        'local testing flag
    Dim LOCAL_PROJECT As String 'Project file
    Dim LOCAL_PREPARED As String 'calculation preparers
    Dim LOCAL_REVIEWED As String 'calculation reviewers
    ''' <summary>
    ''' Set only at the end of a successful Calculate and reset by Clear_Form. The printout reads it
    ''' to add the "Calculation Not Completed" line.
    ''' </summary>
    Dim CALC_DONE As Short      'calculation completed without errors
    ''' <summary>
    ''' Nonzero after Cancel. FormClosed reads it to decide whether the form's state file is
    ''' written.
    ''' </summary>
    Dim CANCEL_OK As Short      'user canceled the calculation -- cancel flag
    Private FRM_INI_PATH As String 'path for the form initialization file
    Private FORM_LOADING As Short 'form is still loading flag 
    ''' <summary>
    ''' Clear_Form sets it on every data edit. The first Paint, an open and a save reset it.
    ''' CMD_CLOSE_Click prompts to save only while it is set.
    ''' </summary>
    Private CHANGED As Short    'form data changed flag


    Private Const VER_NO As String = "GC60_TAVE" 'form version number & related button text
    Const FORMNO As Short = 63 'this form's number
    Const FORM_TITLE As String = "Average Temperature" 'Base title for this calculator
    Const FILE_EXT As String = "tav" 'the extension for this calculator's files

    ''' <summary>
    ''' Converts both inputs from the chosen unit to "R", averages them there, and writes two
    ''' results. DAT_TAVE1 shows the average in the absolute scale (Fahrenheit or Rankine gives
    ''' Rankine, Celsius or Kelvin gives Kelvin). DAT_TAVE2 shows it in the matching common scale
    ''' (Rankine gives Fahrenheit, Kelvin gives Celsius). Example: 0 and 100 Celsius give a Kelvin
    ''' average in the first box and 50 Celsius in the second. A nonzero VERBOSE reports bad input
    ''' with a message box and focus; zero fails silently.
    ''' </summary>
    Private Sub Calculate(ByRef VERBOSE As Short)
        Dim D1, D2, D3 As Single 'Absolute Temps
        Dim TUS As String 'temp unit string.
        Dim TUSA As String 'unit string to use internally
        Dim TUSO As String 'unit string for the results
        'get values
        'conversions all from default to "internal" temperature
        TUS = UNIT_LST_TUS.Text
        TUSA = "R"
        D1 = Calc_T(TUS, TUSA, CVal(DAT_T1.Text))
        TUSA = "R"
        D2 = Calc_T(TUS, TUSA, CVal(DAT_T2.Text))
        'CHECK FOR ERRORS
        If D1 < 0 Then
            If VERBOSE Then
                Call MsgBox("Unacceptable Temperature 1 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_T1.Focus()
            End If
            Exit Sub
        End If
        If D2 < 0 Then
            If VERBOSE Then
                Call MsgBox("Unacceptable Temperature 2 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_T2.Focus()
            End If
            Exit Sub
        End If
        'do calculations.
        D3 = (D1 + D2) / 2
        ' The first Select maps a common scale to its absolute partner. Any unit already absolute
        ' falls to Case Else and is kept.
        Select Case UCase(TUS)
            Case "FAHRENHEIT"
                TUSO = "Rankine"
            Case "CELSIUS"
                TUSO = "Kelvin"
            Case Else
                TUSO = TUS
        End Select
        DAT_TAVE1.Text = Format(Calc_T("R", TUSO, D3), DEC(13).FORMAT_STR) & " " & TUSO
        ' The mirror of the first Select: absolute units map back to their common scale, and
        ' common units pass through unchanged.
        Select Case UCase(TUS)
            Case "RANKINE" : TUSO = "Fahrenheit"
            Case "KELVIN" : TUSO = "Celsius"
            Case Else : TUSO = TUS
        End Select
        DAT_TAVE2.Text = Format(Calc_T("R", TUSO, D3), DEC(13).FORMAT_STR) & " " & TUSO
        'all done, set flags
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
    End Sub

    ''' <summary>
    ''' Clears old results before calculating, so a failed calculation leaves the result boxes
    ''' empty. CALC_OK = 1 lets CK_Calc recalculate later.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        'clear first
        Call Clear_Form()
        CALC_OK = 1
        'calculate results
        Call Calculate(1)
    End Sub


    ''' <summary>
    ''' CANCEL_OK makes FormClosed skip writing the state file. Save_Form still runs.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1 'set cancel flag
        Me.Close() 'close without saving
    End Sub


    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub


    ''' <summary>
    ''' The save prompt appears only when a file name exists and data changed. Yes saves to that
    ''' file, No closes without saving to it, and Cancel keeps the form open. On any close path
    ''' here, CANCEL_OK is cleared, so FormClosed still writes the state file.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        Dim MSG_STATUS As Short
        'save data and close the form
        If FILENAME <> "" And CHANGED Then
            MSG_STATUS = MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "LantaNia Message...")
            Select Case MSG_STATUS
                Case MsgBoxResult.Yes 'clicked yes
                    Call Save_Data(FILENAME) 'save data, but only if filename is defined
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        CANCEL_OK = False
        Me.Close()
    End Sub


    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name) 'open help page associated with this form
    End Sub


    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub


    ''' <summary>
    ''' After a successful open, CALC_OK is cleared so loaded data is shown without results. The
    ''' window title then shows the lower-cased file name.
    ''' </summary>
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        'open a saved data file
        If (Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE)) Then
            CALC_OK = False 'calculation not OK, no display after file load
            Call Clear_Form()
            CHANGED = False
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub


    ''' <summary>
    ''' The print-setup dialog reports cancellation through the shared APP_CANCEL flag, which is
    ''' checked before printing starts.
    ''' </summary>
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        'print the current setup
        'display print setup
        SetPrint.ShowDialog()
        'exit if cancel
        If (APP_CANCEL) Then Exit Sub
        'printer setup, go ahead and print
        Call Print_Calc(Me)
    End Sub


    ''' <summary>
    ''' Any File_IO result other than "CANCEL" writes the data and retitles the window.
    ''' </summary>
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub


    Private Sub DAT_T1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T1.Enter
        Call Form_Got_Focus(DAT_T1)
    End Sub


    Private Sub DAT_T1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T1.KeyPress
        Call Form_Key_Press_Clear(Me, eventArgs, True)
    End Sub


    Private Sub DAT_T2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T2.Enter
        Call Form_Got_Focus(DAT_T2)
    End Sub


    Private Sub DAT_T2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T2.KeyPress
        Call Form_Key_Press_Clear(Me, eventArgs, True)
    End Sub

    Private Sub CalcTAve_Deactivate(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
    End Sub


    ''' <summary>
    ''' FORM_LOADING is raised before the unit list is filled and the saved state is restored. The
    ''' SelectedIndexChanged and Clear_Form calls they trigger then skip blanking results.
    ''' BASE_BLOCK is set here and cleared in FormClosed.
    ''' </summary>
    Private Sub CalcTAve_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        CALC_OK = False 'do not do calculations after load
        BASE_BLOCK = 1
        FORM_LOADING = 1 'form loading, value of this flag is critical!
        CALC_DONE = False 'calculation not completed
        CMD_CALC.Text = "*** Ca&lculate ***"
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0) 'Place the form on the screen.
        Call Enable_Help_CMD(Me.Name, CMD_HELP)
        Call Make_List_Units(UNIT_LST_TUS, "TUS", True)
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        DAT_TAVE1.BackColor = Set_VB_Color(&H80FFFF)
        DAT_TAVE2.BackColor = Set_VB_Color(&H80FFFF)
        FIRST_PAINT = True
        FORM_LOADING = False
    End Sub


    ''' <summary>
    ''' This handler runs on every repaint. Only the first run discards the CHANGED = 1 that
    ''' Clear_Form records while the form is loading.
    ''' </summary>
    Private Sub CalcTAve_Paint(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If FIRST_PAINT Then
            FIRST_PAINT = False
            CHANGED = False 'form isn't changed yet
        End If
    End Sub


    ''' <summary>
    ''' Unless the form was cancelled, the current inputs and notes are written to the form's .ini
    ''' file in FRM_INI_PATH. The layout is the same one Save_Data uses for data files.
    ''' </summary>
    Private Sub CalcTAve_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim FILE_STR As String 'path and filename
        'file saves and handlers
        If CANCEL_OK = False Then
            FILE_STR = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(FILE_STR)
        End If
        Call Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = False
    End Sub


    ''' <summary>
    ''' Writes, one item per line: the version tag, the program version, both temperatures, the unit
    ''' text, title, project, preparer, reviewer and notes. Get_GC60 reads back in exactly this
    ''' order, so any change must be made in both. Any error jumps to the end label, which closes
    ''' the file and reports the failure.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)
        Dim FNO As Short
        On Error GoTo SAVE_ERR
        FNO = FreeFile()
        FileOpen(FNO, FILE, OpenMode.Output)
        PrintLine(FNO, VER_NO)
        PrintLine(FNO, PRGM_VER)
        ' WriteLine stores the numbers as values converted by CVal, so blank text is saved as a
        ' number rather than as text.
        WriteLine(FNO, CVal(DAT_T1.Text))
        WriteLine(FNO, CVal(DAT_T2.Text))
        PrintLine(FNO, UNIT_LST_TUS.Text)
        PrintLine(FNO, LOCAL_TITLE)
        PrintLine(FNO, LOCAL_PROJECT)
        PrintLine(FNO, LOCAL_PREPARED)
        PrintLine(FNO, LOCAL_REVIEWED)
        PrintLine(FNO, LOCAL_NOTES)
        FileClose(FNO)
        CHANGED = False
        Exit Sub
SAVE_ERR:
        FileClose(FNO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub


    ''' <summary>
    ''' CHANGED is set before the loading check, so it is recorded even during load. Outside
    ''' loading, the routine blanks both results and marks the Calculate button as needing a run.
    ''' </summary>
    Sub Clear_Form() 'clear calculation data from the form
        CHANGED = 1 'the form changed (data entered into it)
        If FORM_LOADING Then Exit Sub 'no clear code is executed if the form is loading, as this is the code that is in steady state
        DAT_TAVE1.Text = ""
        DAT_TAVE2.Text = ""
        CALC_DONE = False
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub


    ''' <summary>
    ''' Builds the report page with shared print state (PRINT_EVENT, PRINT_Y, PRINT_LSPACE). Each
    ''' "PRINT_Y + PRINT_LSPACE" inserts one blank line before a section. OK_TO_PRINT ends as 0 on
    ''' success, -2 if cancel was seen after the page was drawn, or -3 if the user cancelled a print
    ''' error.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim OK_TO_PRINT As Short 'print status
        Dim OPT As Short 'option, dummy variable
        'set common variables used by all print operations
        APP_CANCEL = False 'we print unless the option is canceled somewhere
        OK_TO_PRINT = False
        OPT = True 'with line spacing
        SKIP_DATE = False 'never skip date for this printout
        PRINT_EVENT = e
        On Error GoTo PROC_ERR
        'start print processes
        Call Calc_Line_Height(PRINT_EVENT)
        'Print a simple title 
        Call Do_Print_Title("Average Temperature Calculation", LOCAL_TITLE, OPT)
        'print project data
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, OPT)
        'print file name
        Call Do_Print_Filename(FILENAME, OPT)
        'print a title for the calculation data
        Call Do_Print_Calc_Title(0, OPT, "")
        'print the calculation
        'print data
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Data Values...", 0, OPT, False)
        Call Do_One_Line("  Temperature At First Conditions", DAT_T1.Text & " " & UNIT_LST_TUS.Text, OPT, 0)
        Call Do_One_Line("  Temperature At Second Conditions", DAT_T2.Text & " " & UNIT_LST_TUS.Text, OPT, 0)
        'print the calculated values
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0, OPT, False)
        Call Do_One_Line("  Average Absolute Temperature", DAT_TAVE1.Text, OPT, 0)
        Call Do_One_Line("  Average Common Temperature", DAT_TAVE2.Text, OPT, 0)
        'print notes title
        Call Do_Print_Notes_Title(OPT)
        'print calculation status
        If Not CALC_DONE Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, OPT, False)
        End If
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, OPT, False)
        Call Do_Print_Notes("Calculation Method - Derived. See the Calculation Reference for documentation.", 0.1, OPT, False)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, OPT, False)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, OPT, False)
        'print program version
        OPT = -OPT
        Call Do_Print_Prgm(OPT)
        'see if cancel pressed and if so set OK_TO_PRINT to -2
        System.Windows.Forms.Application.DoEvents()
        If (APP_CANCEL) Then
            OK_TO_PRINT = -2
        End If


        'this code resets printing for another print job
PROC_EXIT:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        'reset Printing and return success
        OPT = 0
        Call Set_App_Wait(OPT)
        'output any errors that are displayed
        Call Do_Print_Msg(OK_TO_PRINT)
        Exit Sub

' OK retries the failing statement through Resume. Cancel records -3 and leaves through PROC_EXIT,
' which ends the page and closes SetPrint.
PROC_ERR:
        'check for a printer error
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton1, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            OK_TO_PRINT = -3
            GoTo PROC_EXIT
        End If
        Resume
    End Sub


    ''' <summary>
    ''' Reads the older "GC50_TAVE" layout. It has two block counts and their rows ahead of the
    ''' temperatures, and legacy unit names that are converted before being selected. On Error
    ''' Resume Next means a short or unreadable file leaves the fields partly filled rather than
    ''' raising an error.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim IDUM As String
        Dim SDUM As String
        Dim ROW As Short
        Dim V1 As Single
        Dim IDX As Short
        Dim MAX_ROWS1, MAX_ROWS2 As Short
        IDUM = "" 'init empty dummy string
        On Error Resume Next
        'set faulty calculation to true in case of error
        CALC_OK = False
        'read in the data from the path provided
        ROW = FreeFile()
        FileOpen(ROW, DATAFILE, OpenMode.Input) 'open the file
        'cycle through all lines in the file
        'ignore version string
        Input(ROW, IDUM)
        'get the description
        IDUM = LineInput(ROW)
        'get number of rows in each block
        Input(ROW, MAX_ROWS1) 'first block
        Input(ROW, MAX_ROWS2) 'second block
        'skip the rows of the blocks
        For IDX = 0 To MAX_ROWS2
            Input(ROW, IDUM)
        Next IDX
        For IDX = 100 To MAX_ROWS1
            Input(ROW, IDUM)
        Next IDX
        'and then proper data from the file
        Input(ROW, V1) : DAT_T1.Text = Format(V1, "0.##########")
        Input(ROW, V1) : DAT_T2.Text = Format(V1, "0.##########")
        'other variables and units
        Input(ROW, IDUM) : IDUM = Convert_Legacy_Units(IDUM) : Call Set_List(UNIT_LST_TUS, IDUM)
        ' Input stops after the unit field, so this LineInput returns the rest of that line. The
        ' next read gets the real title.
        LOCAL_TITLE = LineInput(ROW) 'dummy string for empty field
        LOCAL_TITLE = LineInput(ROW)
        LOCAL_PROJECT = LineInput(ROW)
        LOCAL_PREPARED = LineInput(ROW)
        LOCAL_REVIEWED = LineInput(ROW)
        LOCAL_NOTES = CalcNotes.Notes_IO(ROW)
        FileClose(ROW)
        'restore error handler
        On Error GoTo 0
        'clear form if not clear already
        Call Clear_Form()
    End Sub


    ''' <summary>
    ''' The units label follows the selection, and results are cleared because the same numbers now
    ''' mean different temperatures.
    ''' </summary>
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        UNITS_T.Text = UNIT_LST_TUS.Text
        Call Clear_Form()
    End Sub


    Sub Clear_All()
        CALC_OK = 0
        DAT_T1.Text = ""
        DAT_T2.Text = ""
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Call Clear_Form()
        FILENAME = ""
        Me.Text = "Average Temperature..."
    End Sub

    ''' <summary>
    ''' Recalculates only if the last Calculate click set CALC_OK. Otherwise it just clears the
    ''' results.
    ''' </summary>
    Sub CK_Calc()
        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub


    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Call Form_Key_Press_Clear(Me, eventArgs, True)
    End Sub

    ''' <summary>
    ''' Reads the current layout written by Save_Data, in the same order. The version and
    ''' program-version lines are read and discarded. As in Get_GC50, errors are ignored, and the
    ''' results are cleared afterwards.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String)
        Dim IDUM As String
        Dim SDUM As String
        Dim ROW As Short
        Dim V1 As Single
        IDUM = "" 'init empty dummy string
        On Error GoTo LOAD_ERR
        'set faulty calculation to true in case of error
        CALC_OK = False
        'read in the data from the path provided
        ROW = FreeFile()
        FileOpen(ROW, DATAFILE, OpenMode.Input) 'open the file
        'cycle through all lines in the file
        'ignore version string
        Input(ROW, IDUM)
        'get the description
        IDUM = LineInput(ROW)
        'and then proper data from the file
        Input(ROW, V1) : DAT_T1.Text = Format(V1, "0.##########")
        Input(ROW, V1) : DAT_T2.Text = Format(V1, "0.##########")
        'other variables and units
        Input(ROW, IDUM) : Call Set_List(UNIT_LST_TUS, IDUM)
        LOCAL_TITLE = LineInput(ROW) 'dummy string for empty field
        LOCAL_TITLE = LineInput(ROW)
        LOCAL_PROJECT = LineInput(ROW)
        LOCAL_PREPARED = LineInput(ROW)
        LOCAL_REVIEWED = LineInput(ROW)
        LOCAL_NOTES = CalcNotes.Notes_IO(ROW)
        FileClose(ROW)
        'restore error handler
        On Error GoTo 0
        'clear form if not clear already
        Call Clear_Form()
        Exit Sub
LOAD_ERR:
        FileClose(ROW)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    ''' <summary>
    ''' Focus is set here rather than in Load because the text box can take focus only once the form
    ''' is visible.
    ''' </summary>
    Private Sub CalcTave_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        DAT_T1.Focus()
    End Sub

    ''' <summary>
    ''' Returns 1 when the version tag matches a known layout and the file was read, -1 for an
    ''' unrecognised tag, and 0 for "CANCEL". For example, "GC50_TAVE" goes to Get_GC50 and returns
    ''' 1.
    ''' </summary>
    Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        Dim ROUTER_EXIT_STATUS As Short
        'can also close out the form here if needed
        ROUTER_EXIT_STATUS = False 'clear exit status flag
        'open the file and set the data for each item
        Select Case ver_str
            Case VER_NO 'current version
                Call Get_GC60(filename)
                ROUTER_EXIT_STATUS = 1
            Case "GC50_TAVE" 'LantaNia 5.0 file
                Call Get_GC50(filename)
                ROUTER_EXIT_STATUS = 1
            Case "CANCEL"

            Case Else 'added to trap input file errors
                ROUTER_EXIT_STATUS = -1
        End Select
        File_Router = ROUTER_EXIT_STATUS
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(Me.CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' The constructor attaches the new instance to the MDI parent before Open_Duplicate_Form
    ''' receives it.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim dummy As New CalcTave
        Call Open_Duplicate_Form(Me, dummy)
    End Sub
End Class
