Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcPAve
    Inherits System.Windows.Forms.Form
    '----------------------------------------------------------------------------
    '
    'Description:   Calculates Average Absolute & Gauge Pressure
    '
    'Parameters:    none
    '
    'Returns:       none
    '
    '-------------------------------------------------------------------------------

    Dim CALC_ITEM As Short
    ''' <summary>
    ''' Path of the calculation file last opened or saved. Empty means none, which also stops the
    ''' save prompt in CMD_CLOSE_Click; Clear_All resets it to empty.
    ''' </summary>
    Dim FILENAME As String
    ''' <summary>
    ''' Set to -1 at the end of Load and to 0 after the first Paint, so shared pipe data is pulled
    ''' in only once.
    ''' </summary>
    Dim FIRST_PAINT As Short
    ''' <summary>
    ''' The LOCAL_ text fields hold the title, project, prepared, reviewed and notes text. They are
    ''' edited through Show_Notes, written after the GP block in saved files, and printed.
    ''' </summary>
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String

    ''' <summary>
    ''' Set to 1 once the user has pressed Calculate. While it is 1, Enter in any input recalculates
    ''' through CK_Calc; otherwise Enter only clears stale results. Open, Clear and file loads set
    ''' it back to 0.
    ''' </summary>
    Dim CALC_OK As Short

    ''' <summary>
    ''' Atmospheric pressures at points 1 and 2 on the factor-scaled pressure scale. They are kept
    ''' at form level because Print_Handler prints them after Calculate, and each is zero when the
    ''' matching pressure unit is treated as absolute.
    ''' </summary>
    Dim PATM1 As Single
    Dim PATM2 As Single

    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String

    ''' <summary>
    ''' Set to 1 only after Calculate has filled all three results. Clear_Form resets it, and the
    ''' printout flags an incomplete calculation while it is 0.
    ''' </summary>
    Dim CALC_DONE As Short

    ''' <summary>
    ''' Set to 1 after Cancel. Deactivate then shares nothing and FormClosed skips writing the
    ''' settings file.
    ''' </summary>
    Dim CANCEL_OK As Short
    ''' <summary>
    ''' Passed to Form_Initialize at load and used as the folder prefix for the form-named .ini file
    ''' written at close.
    ''' </summary>
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' Set to 1 during Load so that list events calling Clear_Form only mark the form changed and
    ''' leave the result boxes alone.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Set by every Clear_Form; reset by the first Paint, an open and a save. CMD_CLOSE_Click asks
    ''' to save only while it is nonzero.
    ''' </summary>
    Dim CHANGED As Short

    ''' <summary>
    ''' Base properties. PATM_METHOD decides both how Set_Patm labels the second data row and how
    ''' Calculate gets atmospheric pressure. GP is filled from the base conditions dialog or a
    ''' loaded file and written back by Save_Data.
    ''' </summary>
    Dim GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Written as the first line of every saved file; File_Router compares a file's tag against it
    ''' to choose the reader.
    ''' </summary>
    Const VER_NO As String = "GC61_PAVE"
    Const FORMNO As Short = 62
    Const FORM_TITLE As String = "Average Pressure"
    Const FILE_EXT As String = "pav"

    '-----------------------------------------------------------------------------

    Private Sub Calculate(ByRef VERBOSE As Short)

        Dim PMETH As Short
        Dim PLOW_GAUGE As Single
        Dim PHIGH_GAUGE As Single
        Dim LOW_ELEVF As Single, HIGH_ELEVF As Single
        Dim LOWFACT_PRES As Single, HIGHFACT_PRES As Single
        Dim LOWFACT_ELEV As Single
        Dim LOW_PRES_UNITS, PRESS_UNITS As String
        Dim PAVE As Single, PATM As Single

        ' Item data of the chosen method: 1 for linear and 2 for hydraulic, as added in Load. Any
        ' other value leaves PAVE at 0.
        PMETH = CShort(FNCT_LIST.Get_List_Itemdata(LST_METHOD))

        ' Determine the conversion factors for pressure & elevation

        PRESS_UNITS = UNIT_LST_PUS1.Text

        ' Each entered value is multiplied by its unit's factor so both points share one scale.
        ' The results are later divided by LOWFACT_PRES, so they are always shown in Pressure 1's
        ' unit, even when Pressure 2 uses another.
        LOWFACT_PRES = FNCT_CALCFACT.Calc_Fact("PUS", PRESS_UNITS, 0)
        PLOW_GAUGE = FNCT_CVAL.CVal(DAT_P1.Text) * LOWFACT_PRES

        LOW_PRES_UNITS = UNIT_LST_ZUS.Text
        ' One length factor, taken from the elevation unit list, scales both elevations. DAT_Z2
        ' has no list of its own; its UNITS_Z label mirrors this list.
        LOWFACT_ELEV = FNCT_CALCFACT.Calc_Fact("LUS", LOW_PRES_UNITS, 0)
        LOW_ELEVF = FNCT_CVAL.CVal(DAT_Z1.Text) * LOWFACT_ELEV

        LOW_PRES_UNITS = UNIT_LST_PUS2.Text
        HIGHFACT_PRES = FNCT_CALCFACT.Calc_Fact("PUS", LOW_PRES_UNITS, 0)
        PHIGH_GAUGE = FNCT_CVAL.CVal(DAT_P2.Text) * HIGHFACT_PRES

        HIGH_ELEVF = FNCT_CVAL.CVal(DAT_Z2.Text) * LOWFACT_ELEV

        ' PATM is needed next

        If FNCT_CALCFACT.Pus_Is_Abs(UNIT_LST_PUS1.Text) = 0 Then
            ' Reached only when Pus_Is_Abs returns 0 for Pressure 1's unit. For other units PATM1
            ' is zero and the entered value is used unchanged as an absolute pressure.
            Select Case GP.PATM_METHOD
                Case 11
                    ' Method 11 is the mode where Set_Patm relabels the field "Atm Press 1:".
                    ' DAT_Z1 then already holds an atmospheric pressure, so it is only scaled by
                    ' the pressure factor of the unit chosen in UNIT_LST_ZUS.
                    PATM1 = FNCT_CVAL.CVal(DAT_Z1.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
                Case Else
                    ' Any other method derives the atmospheric pressure from the scaled elevation
                    ' through Calc_Patm, which gets the same elevation as both of its first two
                    ' arguments.
                    PATM1 = FNCT_PATM.Calc_Patm(LOW_ELEVF, LOW_ELEVF, GP.PATM_METHOD)
            End Select
        Else
            PATM1 = 0#
        End If

        ' This check shows its message and exits even when VERBOSE is 0, unlike the pressure
        ' checks below. The result boxes stay empty because CMD_CALC_Click ran Clear_Form first.
        If PATM1 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", CType((MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal), MsgBoxStyle), "LantaNia Error...")
            DAT_Z1.Focus()
            Exit Sub
        End If

        ' Point 2 repeats the point 1 logic with its own pressure unit, DAT_Z2 and the shared
        ' elevation factor.
        If FNCT_CALCFACT.Pus_Is_Abs(UNIT_LST_PUS2.Text) = 0 Then
            Select Case GP.PATM_METHOD
                Case 11
                    PATM2 = FNCT_CVAL.CVal(DAT_Z2.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
                Case Else
                    PATM2 = FNCT_PATM.Calc_Patm(HIGH_ELEVF, HIGH_ELEVF, GP.PATM_METHOD)
            End Select
        Else
            PATM2 = 0#
        End If

        If PATM2 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", CType((MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal), MsgBoxStyle), "LantaNia Error...")
            DAT_Z2.Focus()
            Exit Sub
        End If

        'Get the atm pressure 

        PATM = FNCT_CALC.Calc_Pave(PATM1, PATM2)

        ' Calculate the absolute pressures

        PLOW_GAUGE = PLOW_GAUGE + PATM1
        ' Gauge values become absolute here by adding each point's own atmospheric pressure. For
        ' example, 100 and 50 with 14.7 at each point become 114.7 and 64.7.
        PHIGH_GAUGE = PHIGH_GAUGE + PATM2

        ' A negative absolute pressure aborts the calculation. With VERBOSE at 0 it aborts
        ' silently, and CALC_DONE stays at 0 either way.
        If PLOW_GAUGE < 0 Then
            If VERBOSE Then
                MsgBox("Unacceptable Pressure 1 Value.", CType((MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal), MsgBoxStyle), "LantaNia Error...")
                DAT_P1.Focus()
            End If
            Exit Sub
        End If

        If PHIGH_GAUGE < 0 Then
            If VERBOSE Then
                MsgBox("Unacceptable Pressure 2 Value.", CType((MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal), MsgBoxStyle), "LantaNia Error...")
                DAT_P2.Focus()
            End If
            Exit Sub
        End If

        ' Calculate the average pressure

        Select Case PMETH
            ' Linear averaging: with absolute values 114.7 and 64.7 this gives (114.7 + 64.7) / 2
            ' = 89.7.
            Case 1
                PAVE = (PLOW_GAUGE + PHIGH_GAUGE) / 2
            Case 2
                ' Hydraulic averaging is delegated to Calc_Pave, the same routine used above to
                ' combine PATM1 and PATM2.
                PAVE = FNCT_CALC.Calc_Pave(PLOW_GAUGE, PHIGH_GAUGE)
        End Select

        ' Print the values

        DAT_PAVE1.Text = Format(PAVE / LOWFACT_PRES, FNCT_DEC.DEC(10).FORMAT_STR) & " " & PRESS_UNITS
        ' The average gauge pressure is the absolute average minus the combined atmospheric
        ' pressure PATM, not minus either point's own value.
        DAT_PAVE2.Text = Format((PAVE - PATM) / LOWFACT_PRES, FNCT_DEC.DEC(10).FORMAT_STR) & " " & PRESS_UNITS
        DAT_PATM.Text = Format(PATM / LOWFACT_PRES, FNCT_DEC.DEC(10).FORMAT_STR) & " " & PRESS_UNITS
        ' Marks the results complete for the printout and restores the plain Calculate caption,
        ' which Clear_Form decorates with asterisks.
        CALC_DONE = 1

        CMD_CALC.Text = "Ca&lculate"

    End Sub


    ''' <summary>
    ''' Opens the base conditions dialog with the current GP. Unless the dialog was cancelled, it
    ''' reads GP back, relabels the second data row for the possibly new atmospheric pressure method
    ''' and clears the results. The local CALC_ITEM hides the form field of the same name.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        ' Get the base conditions

        Dim CALC_ITEM As Short = 0

        FNCT_BASE.Set_Base_Props(CALC_ITEM, GP)

        If APP_CANCEL Then Exit Sub

        CALC_ITEM = 0

        FNCT_BASE.Get_Base_Props(CALC_ITEM, GP)

        Set_Patm(GP.PATM_METHOD)
        Clear_Form()


    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

        ' Do the calculations

        Clear_Form()
        ' Arms CK_Calc so that later Enter presses in the inputs recalculate automatically. The
        ' results are cleared first so a failed validation leaves no stale values.
        CALC_OK = 1
        Dim VERBOSE As Short = 1
        Calculate(VERBOSE)

    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

        ' Marks the close as a cancel so FormClosed does not write the settings file and
        ' Deactivate shares nothing.
        CANCEL_OK = 1
        Me.Close()


    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        Clear_All()

    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        Dim NRESP As MsgBoxResult

        ' Asks only when a named calculation file exists and something changed since the first
        ' Paint or the last open or save. Cancelling the prompt keeps the form open, and only a Yes
        ' response saves to that file.
        If FILENAME <> "" And CHANGED <> 0 Then
            NRESP = MsgBox("Save Changes To Calculation File Before Closing.", CType((MsgBoxStyle.OKCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton1 + MsgBoxStyle.ApplicationModal), MsgBoxStyle), "LantaNia Message...")
            If NRESP = MsgBoxResult.Cancel Then Exit Sub
            If NRESP = MsgBoxResult.Yes Then Save_Data(FILENAME)
        End If

        ' Clears the cancel flag so FormClosed saves the current inputs to the form's .ini file.
        CANCEL_OK = 0
        Me.Close()


    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

        Show_Help_PDF(Me.Name)

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click


        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' On a successful pick, the results are cleared and CALC_OK is reset, so Enter will not
        ' recalculate the loaded data until Calculate is clicked.
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = "Average Pressure - " & LCase(FILENAME) & "..."
        End If


    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        SetPrint.ShowDialog()
        ' Printing stops if the setup dialog leaves APP_CANCEL set.
        If APP_CANCEL Then Exit Sub

        FNCT_PRINT.Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

        ' File_IO returns "CANCEL" when no file is chosen. Otherwise the data is written to
        ' FILENAME and the caption shows the name in lower case.
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = "Average Pressure - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub DAT_Z1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z1.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_Z1)

    End Sub

    Private Sub DAT_Z1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z1.KeyPress

        ' Form_Key_Press_Clear returns the key code. Enter (13) goes to CK_Calc, which
        ' recalculates only if Calculate has been clicked before; the other inputs follow the same
        ' pattern.
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, 1)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_Z2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z2.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_Z2)

    End Sub

    Private Sub DAT_Z2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z2.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, 1)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_P1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P1.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_P1)

    End Sub

    Private Sub DAT_P1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P1.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, 1)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_P2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P2.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_P2)

    End Sub

    Private Sub DAT_P2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P2.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, 1)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub CalcPAve_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate

        ' Publishing is skipped during a cancel close and when the sharing preference PREF(2) is
        ' 0.
        If CANCEL_OK Then Exit Sub

        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        ' Pressures and units go to SHARED_PIPE_DATA for other screens. Both units are written to
        ' the single .PUS field, so the Pressure 2 unit is what remains.
        With SHARED_PIPE_DATA
            .P1 = DAT_P1.Text
            .PUS = UNIT_LST_PUS1.Text
            .P2 = DAT_P2.Text
            .PUS = UNIT_LST_PUS2.Text
        End With

    End Sub

    Private Sub CalcPAve_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = 0

        ' BASE_BLOCK stays 1 while this form is open and is reset to 0 in FormClosed.
        BASE_BLOCK = 1
        ' Clear_Form returns early while FORM_LOADING is 1, so filling the lists below does not
        ' touch the results.
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        PLACE_FORM(Me, FORMNO, 0.5, 0.5, 1, 0)

        Enable_Help_CMD(Me.Name, CMD_HELP)

        ' Each pressure list is filled from the PUS group and then the PUS_ABS group, so either
        ' point may be entered in either kind of unit.
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS1, "PUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS1, "PUS_ABS", 0)
        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS2, "PUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS2, "PUS_ABS", 0)

        Dim LP = LST_METHOD
        ' Item data 1 and 2 are the PMETH values that Calculate and Print_Handler switch on.
        ' SelectedIndex 1 makes hydraulic the default before Form_Initialize runs.
        LP.Items.Add((New FNCT_LIST.LISTITEM("Linear (Arithmetic) Average", CLng(1))))
        LP.Items.Add((New FNCT_LIST.LISTITEM("Hydraulic Average", CLng(2))))
        LP.SelectedIndex = 1


        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        DAT_PAVE1.BackColor = Set_VB_Color(8454143) ' Light Yellow
        DAT_PAVE2.BackColor = Set_VB_Color(8454143) ' Light Yellow
        DAT_PATM.BackColor = Set_VB_Color(8454143) ' Light Yellow


        ' The first Paint uses this flag to pull in shared data once the form is visible.
        FIRST_PAINT = -1

        FORM_LOADING = 0

    End Sub

    Private Sub CalcPAve_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' Only the first Paint loads shared data, and only when the sharing preference is on and
        ' Ck_Shared_Form reports data for this form. An empty .P1 means nothing was shared.
        If FIRST_PAINT Then

            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then

                ' First check if there are any shared data

                If Ck_Shared_Form(FORMNO) Then

                    With SHARED_PIPE_DATA

                        If .P1 <> "" Then
                            DAT_P1.Text = .P1
                            DAT_P2.Text = .P2
                            ' Both unit lists are set from the single shared .PUS value.
                            Set_List(UNIT_LST_PUS1, .PUS)
                            Set_List(UNIT_LST_PUS2, .PUS)
                        End If

                    End With

                End If

            End If

            FIRST_PAINT = 0

            CHANGED = 0
        End If


    End Sub

    Private Sub CalcPAve_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' A normal close stores the inputs, in the same layout as a saved file, in a .ini named
        ' after the form under FRM_INI_PATH.
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")

        Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0

    End Sub

    Sub Save_Data(ByRef FILE As String)

        ' Any error closes the file, shows a message and skips to SAVE_END.
        On Error GoTo SAVE_ERR

        Dim FP As Short = FreeFile()
        FileOpen(FP, FILE, OpenMode.Output)

        ' File layout: tag and program version lines, the four numbers, the units for Pressure 1,
        ' elevation and Pressure 2, the method item data, the GP block, then title, project,
        ' prepared by, reviewed by and notes. Get_GC60 reads the file back in this exact order.
        PrintLine(FP, VER_NO)
        PrintLine(FP, PRGM_VER)

        ' CVal turns the text boxes into numbers before writing, so the file holds numbers rather
        ' than the typed text.
        WriteLine(FP, CVal(DAT_P1.Text))
        WriteLine(FP, CVal(DAT_Z1.Text))
        WriteLine(FP, CVal(DAT_P2.Text))
        WriteLine(FP, CVal(DAT_Z2.Text))
        PrintLine(FP, UNIT_LST_PUS1.Text)
        PrintLine(FP, UNIT_LST_ZUS.Text)
        PrintLine(FP, UNIT_LST_PUS2.Text)
        PrintLine(FP, FNCT_LIST.Get_List_Itemdata(LST_METHOD))
        FNCT_GP.Write_GP(FP, GP)

        PrintLine(FP, LOCAL_TITLE)
        PrintLine(FP, LOCAL_PROJECT)
        PrintLine(FP, LOCAL_PREPARED)
        PrintLine(FP, LOCAL_REVIEWED)
        PrintLine(FP, LOCAL_NOTES)

        FileClose(FP)
        CHANGED = 0

SAVE_END:
        On Error GoTo 0
        Exit Sub

SAVE_ERR:
        FileClose(FP)
        MsgBox("Unable To Save Calculation File.", CType((MsgBoxStyle.OKOnly + MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal), MsgBoxStyle), "LantaNia Error...")
        Resume SAVE_END
    End Sub

    Sub Clear_Form()

        ' CHANGED is set even while loading; only the clearing of results is skipped.
        CHANGED = 1

        If FORM_LOADING Then
            Exit Sub
        End If

        DAT_PAVE1.Text = ""
        DAT_PAVE2.Text = ""
        DAT_PATM.Text = ""

        CALC_DONE = 0
        ' The asterisks on the Calculate caption show that the results are out of date until
        ' Calculate succeeds.
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

    ''' <summary>
    ''' Draws one page through the FNCT_PRINT helpers, which move the shared PRINT_Y cursor down;
    ''' each PRINT_LSPACE addition leaves a blank line between sections. It prints the text boxes as
    ''' they stand, so the printout matches the screen.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        Dim PMETH As Short

        Dim PMESG As String = ""

        APP_CANCEL = 0

        'Top of the page
        Dim PRINTEND As Short = 0
        Dim ROUND_L As Short = 1

        SKIP_DATE = 0
        PRINT_EVENT = e

        ' On a print error the user can retry, which resumes the failing statement, or cancel,
        ' which sets PRINTEND to -3 and jumps to the end.
        On Error GoTo PRINT_ERR
        FNCT_PRINT.Calc_Line_Height(PRINT_EVENT)

        FNCT_PRINT.Do_Print_Title("Average Pressure Calculation", LOCAL_TITLE, ROUND_L)
        FNCT_PRINT.Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, ROUND_L)
        FNCT_PRINT.Do_Print_Filename(FILENAME, ROUND_L)

        FNCT_PRINT.Do_Print_Calc_Title(0, ROUND_L, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Print the method & calculation selections

        PMETH = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        FNCT_PRINT.Do_One_Line("Calculation Method", LST_METHOD.Text, ROUND_L, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        FNCT_PRINT.Do_Print_Notes("Data Values...", 0, ROUND_L, 0)


        FNCT_PRINT.Do_Three_Line("", "", "First Conditions...", "", "Second Conditions...", "", ROUND_L)
        FNCT_PRINT.Do_Three_Line("  Pressure:", "", "", "  " & DAT_P1.Text & " " & UNIT_LST_PUS1.Text, "", "  " & DAT_P2.Text & " " & UNIT_LST_PUS2.Text, ROUND_L)
        ' Elevation rows appear only when the elevation fields are enabled, and Set_Patm disables
        ' them for method 0.
        If LBL_Z1.Enabled Then
            ' A label starting with ATM means method 11: the fields already hold atmospheric
            ' pressures, so they are printed as entered.
            If UCase(VB.Left(LBL_Z1.Text, 3)) <> "ATM" Then
                FNCT_PRINT.Do_Three_Line("  Elevation:", "", "", "  " & DAT_Z1.Text & " " & UNIT_LST_ZUS.Text, "", "  " & DAT_Z2.Text & " " & UNITS_Z.Text, ROUND_L)
                ' Both computed atmospheric pressures are divided by Pressure 1's unit factor, so
                ' both are shown in that unit.
                FNCT_PRINT.Do_Three_Line("  Atmospheric Pressure:", "", "", "  " & Format(PATM1 / FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0), FNCT_DEC.DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS1.Text, "", "  " & Format(PATM2 / FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0), FNCT_DEC.DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS1.Text, ROUND_L)
            Else
                FNCT_PRINT.Do_Three_Line("  Atmospheric Pressure:", "", "", "  " & DAT_Z1.Text & " " & UNIT_LST_ZUS.Text, "", "  " & DAT_Z2.Text & " " & UNITS_Z.Text, ROUND_L)
            End If
        End If


        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Print out the primary results

        FNCT_PRINT.Do_Print_Notes("Calculated Values...", 0, ROUND_L, 0)

        FNCT_PRINT.Do_One_Line("  Average Absolute Pressure", DAT_PAVE1.Text, ROUND_L, 0)
        FNCT_PRINT.Do_One_Line("  Average Gauge Pressure", DAT_PAVE2.Text, ROUND_L, 0)
        FNCT_PRINT.Do_One_Line("  Average Atmospheric Pressure", DAT_PATM.Text, ROUND_L, 0)

        ' Print out the base conditions

        Dim BP As FNCT_PROP.BASE_PROP_OK

        BP.PB = 0 : BP.TB = 0 : BP.V = 0 : BP.SG = 0 : BP.CPCV = 0 : BP.HV = 0 : BP.PRP = 0 : BP.PATM = 0 : BP.PATM_METHOD = 1
        BP.ZF = 0 : BP.Z_METHOD = 0
        FNCT_PRINT.Print_Base_Props(GP, BP, PATM1, 0, ROUND_L, 1)


        FNCT_PRINT.Do_Print_Notes_Title(ROUND_L)

        ' Results that are stale or failed are flagged in the notes section.
        If CALC_DONE = 0 Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            FNCT_PRINT.Do_Print_Notes("*** Calculation Not Completed ***", 0, ROUND_L, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        FNCT_PRINT.Do_Print_Notes("References:", 0, ROUND_L, 0)

        ' Get the calculation methods

        Select Case PMETH

            Case 2
                PMESG = "Gas Processors Suppliers Association, Engineering Data Book, 1998."
            Case 1
                PMESG = "Derived. See the Calculation Reference for documentation."
        End Select

        FNCT_PRINT.Do_Print_Notes("Calculation Method - " & PMESG, 0.1, ROUND_L, 0)
        FNCT_PRINT.Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, ROUND_L, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        FNCT_PRINT.Do_Print_Notes("Calculation Notes:", 0, ROUND_L, 0)
        FNCT_PRINT.Do_Print_Notes(LOCAL_NOTES, 0.1, ROUND_L, 0)

        FNCT_PRINT.Do_Print_Prgm(-(ROUND_L))

        Application.DoEvents()

        ' A cancel seen during DoEvents changes the end code passed to Do_Print_Msg.
        If APP_CANCEL = -1 Then PRINTEND = -2

PRINT_END:
        ' Setting HasMorePages to False makes this a one-page printout.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0
        Set_App_Wait(0)
        Do_Print_Msg(PRINTEND)

        Exit Sub

PRINT_ERR:
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", CType((MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal), MsgBoxStyle), "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PRINTEND = -3
            Resume PRINT_END
        End If
        ' Resume retries the statement that failed.
        Resume
    End Sub

    '
    Sub Get_GC50(ByRef DATAFILE As String)

        Dim FP As Short
        Dim X As Short
        Dim X1 As Single

        Dim PCSTART As Short
        Dim PCEND As Short

        Dim JUNK_STR As String = ""
        Dim JUNK_Z As String = ""

        ' Read errors are ignored and the next read runs, so a short or malformed file leaves some
        ' controls unchanged rather than stopping the load.
        On Error Resume Next

        CALC_OK = 0

        ' get file number

        FP = FreeFile()

        'open index file and find the length

        FileOpen(FP, DATAFILE, OpenMode.Input)
        ' The tag field and the following line are read and discarded.
        Input(FP, JUNK_Z)

        JUNK_Z = LineInput(FP)

        ' PCSTART and PCEND set how many fields are skipped before the data: PCEND + 1 fields,
        ' then PCSTART - 99 more when PCSTART is at least 100. For example, PCEND 4 and PCSTART
        ' 102 skip 5 and then 3 fields.
        Input(FP, PCSTART)
        Input(FP, PCEND)

        For X = 0 To PCEND
            Input(FP, JUNK_Z)
        Next X

        For X = 100 To PCSTART
            Input(FP, JUNK_Z)
        Next X

        ' Now read the data

        Input(FP, X1)
        ' Values are shown with up to ten decimals and no trailing zeros.
        DAT_P1.Text = Format(X1, "0.##########")

        Input(FP, X1)
        DAT_Z1.Text = Format(X1, "0.##########")

        Input(FP, X1)
        DAT_P2.Text = Format(X1, "0.##########")

        Input(FP, X1)
        DAT_Z2.Text = Format(X1, "0.##########")

        Input(FP, JUNK_Z)
        ' Unit names pass through Convert_Legacy_Units before being matched in the lists.
        JUNK_Z = FNCT_UNITS.Convert_Legacy_Units(JUNK_Z)
        Set_List(UNIT_LST_PUS1, JUNK_Z)

        ' The elevation unit is kept in JUNK_STR and applied only after Set_Patm, because Set_Patm
        ' rebuilds that list.
        Input(FP, JUNK_STR)
        JUNK_STR = FNCT_UNITS.Convert_Legacy_Units(JUNK_STR)
        Input(FP, JUNK_Z)
        JUNK_Z = FNCT_UNITS.Convert_Legacy_Units(JUNK_Z)

        Set_List(UNIT_LST_PUS2, JUNK_Z)

        Input(FP, X)
        Set_List_Itemdata(LST_METHOD, X)


        ' Get the P_Atm method

        FNCT_GP.Read_GP_GC60(FP, GP, 0)
        ' Relabels the second data row and refills UNIT_LST_ZUS for the loaded atmospheric
        ' pressure method.
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(FP)
        LOCAL_PROJECT = LineInput(FP)
        LOCAL_PREPARED = LineInput(FP)
        LOCAL_REVIEWED = LineInput(FP)
        LOCAL_NOTES = CalcNotes.Notes_IO(FP)

        FileClose(FP)

        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, JUNK_STR)

        ' Leaves the results cleared and CALC_OK at 0, so the loaded inputs are recalculated only
        ' on request.
        Clear_Form()

    End Sub

    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        ' Changing the method invalidates the results; the unit lists do the same on change.
        Clear_Form()
    End Sub

    Private Sub LST_METHOD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, e, 1)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Empties the inputs and notes, detaches the form from any file and clears the results. The
    ''' unit lists, the method and GP keep their values.
    ''' </summary>
    Sub Clear_All()

        CALC_OK = 0
        DAT_Z1.Text = ""
        DAT_P1.Text = ""
        DAT_Z2.Text = ""
        DAT_P2.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Clear_Form()

        FILENAME = ""
        Me.Text = "Average Pressure..."

    End Sub

    ''' <summary>
    ''' Adapts the second data row to the atmospheric pressure method: 0 disables it, 11 turns it
    ''' into atmospheric pressure entries with pressure units, and any other method shows elevations
    ''' with length units.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim LDUM As String
        Dim ABS_LAB As Short
        LDUM = UNIT_LST_ZUS.Text
        ABS_LAB = 0

        ' Read before the label is changed. A label starting with A means the fields were already
        ' atmospheric pressures, so the current unit selection is still a pressure unit worth
        ' keeping.
        If VB.Left(LBL_Z1.Text, 1) = "A" Then ABS_LAB = 1

        Select Case PA_METHOD

            Case 0
                LBL_Z1.Enabled = False
                DAT_Z1.Enabled = False
                UNIT_LST_ZUS.Enabled = False

            Case 11
                LBL_Z1.Text = "Atm Press 1:"
                LBL_Z1.Enabled = True
                DAT_Z1.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "PUS", 1)
                If ABS_LAB Then
                    Set_List(UNIT_LST_ZUS, LDUM)
                Else
                    ' Coming from elevations, the unit starts as Set_Pus_Abs of Pressure 1's unit
                    ' instead of the previous length unit.
                    Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS1.Text))
                End If


            Case Else
                LBL_Z1.Text = "Elevation 1:"
                LBL_Z1.Enabled = True
                DAT_Z1.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' Tries to restore the previous unit after the list is rebuilt.
                Set_List(UNIT_LST_ZUS, LDUM)

        End Select

        ' Point 2 has no unit list of its own; UNITS_Z is a label copied from UNIT_LST_ZUS when
        ' that list's selection changes.
        Select Case PA_METHOD

            Case 0
                LBL_Z2.Enabled = False
                DAT_Z2.Enabled = False
                UNITS_Z.Enabled = False

            Case 11
                LBL_Z2.Text = "Atm Press 2:"
                LBL_Z2.Enabled = True
                DAT_Z2.Enabled = True
                UNITS_Z.Enabled = True

            Case Else
                LBL_Z2.Text = "Elevation 2:"
                LBL_Z2.Enabled = True
                DAT_Z2.Enabled = True
                UNITS_Z.Enabled = True
        End Select


    End Sub

    Sub CK_Calc()

        ' Enter recalculates only after Calculate has been clicked once; before that it just
        ' clears the results.
        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs)
        Else
            Clear_Form()
        End If

    End Sub


    Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_PUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS1.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, 1)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_PUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_PUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, 1)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged

        ' Keeps the point 2 unit label equal to the shared elevation unit.
        UNITS_Z.Text = UNIT_LST_ZUS.Text

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, 1)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    ''' <summary>
    ''' Reads files in the Save_Data layout. A verno above 60 makes Read_GP_GC60 use its flag 1 form
    ''' of the GP block.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        ' get V 6.0 files
        Dim FP As Short
        Dim X1 As Single

        Dim LOW_PRES_UNITS As String = ""
        Dim PRES_UNITS As String = ""

        On Error Resume Next
        CALC_OK = 0

        ' get file number

        FP = FreeFile()

        'open index file and find the length

        FileOpen(FP, DATAFILE, OpenMode.Input)
        ' The first two header lines are consumed here, and later reads overwrite the variable.
        Input(FP, LOW_PRES_UNITS)
        LOW_PRES_UNITS = LineInput(FP)

        Input(FP, X1)
        DAT_P1.Text = Format(X1, "0.##########")

        Input(FP, X1)
        DAT_Z1.Text = Format(X1, "0.##########")

        Input(FP, X1)
        DAT_P2.Text = Format(X1, "0.##########")

        Input(FP, X1)
        DAT_Z2.Text = Format(X1, "0.##########")

        Input(FP, LOW_PRES_UNITS)
        Set_List(UNIT_LST_PUS1, LOW_PRES_UNITS)

        ' The elevation unit is held in PRES_UNITS and applied only after Set_Patm rebuilds that
        ' list.
        Input(FP, PRES_UNITS)
        Input(FP, LOW_PRES_UNITS)
        Set_List(UNIT_LST_PUS2, LOW_PRES_UNITS)

        Dim x2 As Short
        Input(FP, x2)
        Set_List_Itemdata(LST_METHOD, x2)


        ' Get the P_Atm method

        If verno > 60 Then
            FNCT_GP.Read_GP_GC60(FP, GP, 1)
        Else
            FNCT_GP.Read_GP_GC60(FP, GP, 0)
        End If
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(FP)
        LOCAL_PROJECT = LineInput(FP)
        LOCAL_PREPARED = LineInput(FP)
        LOCAL_REVIEWED = LineInput(FP)
        LOCAL_NOTES = CalcNotes.Notes_IO(FP)

        FileClose(FP)

        On Error GoTo 0
        Set_List(UNIT_LST_ZUS, PRES_UNITS)

        Clear_Form()
    End Sub

    Private Sub CalcPAve_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Starts keyboard entry on the method list.
        LST_METHOD.Focus()
    End Sub

    ''' <summary>
    ''' Returns 1 after loading a recognised tag, 0 when the tag is CANCEL, and -1 for an unknown
    ''' tag, in which case nothing is read.
    ''' </summary>
    Function File_Router(data_file As String, ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case "GC50_PAVE"
                Get_GC50(data_file)
            Case "GC60_PAVE"
                Get_GC60(data_file, 60)
            ' The current tag reads the same layout as GC60_PAVE but passes 61, which changes how
            ' the GP block is read.
            Case VER_NO
                Get_GC60(data_file, 61)
            Case "CANCEL"
                Exit Function
            Case Else
                Return (-1)
        End Select
        File_Router = 1
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' The new instance makes itself an MDI child in its constructor; Open_Duplicate_Form
        ' receives both forms.
        Dim F As New CalcPAve
        Open_Duplicate_Form(Me, F)
    End Sub
End Class
