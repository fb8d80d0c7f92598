Imports FNCT_AP = LantaNia.FNCT_APP
Imports FNCT_BS = LantaNia.FNCT_BASE
Imports FNCT_C = LantaNia.FNCT_CALCFACT
Imports FNCT_CK = LantaNia.FNCT_FORMS
Imports FNCT_CL = LantaNia.FNCT_COLOR
Imports FNCT_CV = LantaNia.FNCT_CVAL
Imports FNCT_DE = LantaNia.FNCT_DEC
Imports FNCT_FL = LantaNia.FNCT_FILE
Imports FNCT_GP = LantaNia.FNCT_GP
Imports FNCT_GL = LantaNia.FNCT_GLOBAL
Imports FNCT_HP = LantaNia.FNCT_HELP
Imports FNCT_LS = LantaNia.FNCT_LIST
Imports FNCT_PR = LantaNia.FNCT_PRINT
Imports FNCT_SH = LantaNia.FNCT_SHARED
Imports FNCT_U = LantaNia.FNCT_UNITS

''' <summary>
''' Form that compares two gas volumes. The user enters a base pressure, base temperature and volume
''' for each of two groups, and can lock either group to the current base block values held in GP.
''' The form shares its inputs with other forms through FNCT_SH, saves to a line-ordered text file
''' and reads three file layouts through File_Router.
''' </summary>
Friend Class CalcQCompare
    Inherits System.Windows.Forms.Form
    Dim FILENAME As String 'Name of current datafile
    Dim FIRST_PAINT As Short 'Set if screen is painted first time
    Dim LOCAL_NOTES As String 'Module level for form notes
    Dim LOCAL_TITLE As String 'Module level for print option title
    ''' <summary>
    ''' Set to 1 only by CMD_CALC_Click and reset to 0 on load, open, file read and Clear_All;
    ''' CK_Calc checks it to decide whether Enter recalculates or only clears results.
    ''' </summary>
    Dim CALC_OK As Short ' Used to verify conversion factor calculations
    Dim LOCAL_PROJECT As String 'Local project identifier
    Dim LOCAL_PREPARED As String 'Local prepared by identifier
    Dim LOCAL_REVIEWED As String 'Local reviewed by identifier
    ''' <summary>
    ''' 1 after Calculate has filled both result boxes, and 0 again whenever Clear_Form runs;
    ''' Print_Handler checks it to add the not-completed notice.
    ''' </summary>
    Dim CALC_DONE As Short ' Used to identify if a calculation has been completed
    ''' <summary>
    ''' 1 only after Cancel; then Deactivate skips sharing data and FormClosed skips writing the ini
    ''' file.
    ''' </summary>
    Dim CANCEL_OK As Short ' Used to recognize changes if form is just closed (not saved)
    Dim FRM_INI_PATH As String 'Form ini path and file path
    ''' <summary>
    ''' While this is nonzero, Clear_Form only sets CHANGED and leaves the results and button text
    ''' alone, so list setup during Load does not touch them.
    ''' </summary>
    Dim FORM_LOADING As Short ' Set if form is loading so the clear routine will not run
    Dim CHANGED As Short ' Set of any data on the form is changed by the user
    ''' <summary>
    ''' Base block values that Ck_Changed copies into a group when its checkbox is on; they are
    ''' written with every save and read back by the file loaders.
    ''' </summary>
    Dim GP As FNCT_PROP.BASE_PROP 'Gas Properties

    ''' <summary>
    ''' Written as the first line of every saved file; File_Router matches it to choose the current
    ''' reader.
    ''' </summary>
    Const VER_NO As String = "GC61_QCOMP" 'Program Version Number
    ''' <summary>
    ''' Index into FNCT_CK.APPFORM and the number this form publishes to and checks in the shared
    ''' form data.
    ''' </summary>
    Const FORMNO As Short = 73 'Form Number
    Const FORM_TITLE As String = "Volume Comparison" 'Form Title
    Const FILE_EXT As String = "vcp" 'File extension, this is also used as a file identification

    ' Version History...NOTE: Put most recent versions on top.
    'GC6.1
    '   3/25/22
    ' GC6.0 - Make Legacy File Compatible.
    '       - Where 0,0 = Off and 1,1 = On for both checkbox values.
    '           Previous version were off = 0,2 and on = 2,0
    '   11/27/19 - Added base conditions.
    '   2/25/19 - GC5 Calc Number 73

    Private Sub Calculate(ByRef VERBOSE As Short)
        'Added Verbose Error reporting flag
        'Perform calculation based on current values
        Dim PB1, PF1, QF1, T1 As Single
        Dim PUS1 As String
        Dim Q1 As Double
        Dim VOLUS1 As String
        Dim Q2 As Double
        Dim P2, FF2, F2, T2 As Single
        Dim T1US, T2US As String
        Dim PUS2 As String
        Dim VOLUS2 As String

        'METER1
        '--Note: Meter 2 is the unit to be checked
        PUS1 = UNIT_LST_PUS1.Text
        ' Each input is scaled by the factor for its own unit, so both pressures and both volumes
        ' end up on one common scale; the ratios used below do not depend on which common unit
        ' that is.
        PF1 = FNCT_C.Calc_Fact("PUS", PUS1, 0)
        PB1 = FNCT_CV.CVal(DAT_PB1.Text) * PF1
        T1US = UNIT_LST_TUS1.Text
        ' Temperatures go through Calc_T to the "R" scale so T1/T2 can be used as a ratio; a
        ' result of zero or below is rejected further down.
        T1 = FNCT_C.Calc_T(T1US, "R", FNCT_CV.CVal(DAT_TB1.Text))
        VOLUS1 = UNIT_LST_VOLUS1.Text
        QF1 = FNCT_C.Calc_Fact("VOLUS", VOLUS1, 0)
        Q1 = FNCT_CV.CVal(DAT_VB1.Text) * QF1

        'METER2
        PUS2 = UNIT_LST_PUS2.Text
        ' Second group is scaled exactly like the first; the result is only valid if both groups
        ' go through the same Calc_Fact and Calc_T conversions.
        FF2 = FNCT_C.Calc_Fact("PUS", PUS2, 0)
        P2 = FNCT_CV.CVal(DAT_PB2.Text) * FF2
        T2US = UNIT_LST_TUS2.Text
        T2 = FNCT_C.Calc_T(T2US, "R", FNCT_CV.CVal(DAT_TB2.Text))
        VOLUS2 = UNIT_LST_VOLUS2.Text
        F2 = FNCT_C.Calc_Fact("VOLUS", VOLUS2, 0)
        Q2 = FNCT_CV.CVal(DAT_VB2.Text) * F2

        ' Checks run in a fixed order and the first failure ends the method. CMD_CALC_Click has
        ' already run Clear_Form, so after a failure the results stay empty and CALC_DONE stays 0.
        ' With VERBOSE zero the exit is silent and the focus does not move.
        If PB1 <= 0 Then
            If VERBOSE <> 0 Then
                MsgBox("Unacceptable First Base Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                DAT_PB1.Focus()
            End If
            Exit Sub
        End If
        ' A volume of zero passes this check; only negative volumes are refused.
        If Q1 < 0 Then
            If VERBOSE <> 0 Then
                MsgBox("Unacceptable First Volume Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                DAT_VB1.Focus()
            End If
            Exit Sub
        End If
        If T1 <= 0 Then
            If VERBOSE <> 0 Then
                MsgBox("Unacceptable First Base Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                DAT_TB1.Focus()
            End If
            Exit Sub
        End If

        ' A zero or negative second pressure would give a zero, negative or infinite result in the
        ' pressure ratio, so it stops here.
        If P2 <= 0 Then
            If VERBOSE <> 0 Then
                MsgBox("Unacceptable Second Base Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                DAT_PB2.Focus()
            End If
            Exit Sub
        End If
        If Q2 < 0 Then
            If VERBOSE <> 0 Then
                MsgBox("Unacceptable Second Volume Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                DAT_VB2.Focus()
            End If
            Exit Sub
        End If
        If T2 <= 0 Then
            If VERBOSE <> 0 Then
                MsgBox("Unacceptable Second Base Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                DAT_TB2.Focus()
            End If
            Exit Sub
        End If

        'Convert second volume to first pressure, volume and temperature
        Q2 = Q2 * P2 / PB1 * T1 / T2

        'Perform percent difference calculation
        Dim Q_CALC As Single
        ' Q2 has just been moved to the first group's conditions by P2/PB1 and T1/T2. Example:
        ' second volume 1000 at 14.73 against a first pressure of 14.65, both at the same
        ' temperature, gives 1000*14.73/14.65 = 1005.46; a first volume of 1000 then gives
        ' (1000-1005.46)/1005.46*100 = -0.543 %. A second volume of zero gives an infinite value
        ' here, or NaN when the first volume is also zero.
        Q_CALC = (Q1 - Q2) / Q2 * 100

        'Output results
        'Calculate second volume at first conditions of purchase
        DAT_CALC1.Text = Format$(Q2 / QF1, FNCT_DE.DEC(16).FORMAT_STR) & " " & UNIT_LST_VOLUS1.Text
        ' Before display, the converted second volume is divided by QF1 so it is shown in the
        ' first group's chosen volume unit; the percentage uses the format set up in Load for
        ' DEC(35).
        DAT_CALC2.Text = Format$(Q_CALC, FNCT_DE.DEC(35).FORMAT_STR) & " %"
        ' Marks the results as matching the inputs and takes the asterisks off the Calculate
        ' button that Clear_Form put there.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
    End Sub

    ''' <summary>
    ''' Locks or unlocks the first group's pressure and temperature controls according to the
    ''' checkbox; also runs when the code sets CheckState, for example from Clear_All or a file
    ''' reader.
    ''' </summary>
    Private Sub CK_1_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles CK_BASE1.CheckStateChanged
        Ck_Changed(CK_BASE1, DAT_PB1, DAT_TB1, UNIT_LST_PUS1, UNIT_LST_TUS1)
    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear returns the key code; 13 is Enter, which goes to CK_Calc.
    ''' </summary>
    Private Sub CK_1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles CK_BASE1.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub CK_2_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles CK_BASE2.CheckStateChanged
        Ck_Changed(CK_BASE2, DAT_PB2, DAT_TB2, UNIT_LST_PUS2, UNIT_LST_TUS2)
    End Sub

    Private Sub CK_2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles CK_BASE2.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' After the base conditions dialog is accepted, GP is refreshed and both checkbox handlers are
    ''' run again so any locked group picks up the new base values.
    ''' </summary>
    Private Sub CMD_BCOND_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_BASE.Click
        Dim TYPE As Short
        'Base Condition Property Dialog
        TYPE = 0
        FNCT_BS.Set_Base_Props(TYPE, GP)
        ' A nonzero APP_CANCEL after the dialog means it was cancelled; GP and the form are then
        ' left unchanged.
        If FNCT_GL.APP_CANCEL <> 0 Then Exit Sub
        TYPE = 0
        FNCT_BS.Get_Base_Props(TYPE, GP)

        'Clear form results
        Clear_Form()

        'Update conditions to match base blocks
        CK_1_CheckStateChanged(CK_BASE1, New System.EventArgs())
        CK_2_CheckStateChanged(CK_BASE2, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Clear_Form runs first, so a failed validation leaves empty results. Setting CALC_OK here is
    ''' what lets Enter in any input recalculate from then on.
    ''' </summary>
    Private Sub CMD_CALC_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CALC.Click
        Dim VERBOSE As Short
        'Clear and calculate
        Clear_Form()
        'Check data
        CALC_OK = 1
        'Calculate
        VERBOSE = 1
        Calculate(VERBOSE)
    End Sub

    ''' <summary>
    ''' CANCEL_OK must be set before Close, because FormClosed and Deactivate read it during the
    ''' close.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    ''' <summary>
    ''' The save prompt appears only when a file is already open and CHANGED is nonzero; CHANGED is
    ''' set by Clear_Form and reset on the first paint, after a file is opened and by a completed save.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CLOSE.Click
        Dim response As Short
        If FILENAME <> "" And CHANGED <> 0 Then
            response = MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question,
                "LantaNia Message...")
            ' Cancel stops the close; Yes saves to the open file, and any other answer closes
            ' without saving to it.
            If response = MsgBoxResult.Cancel Then Exit Sub
            If response = MsgBoxResult.Yes Then
                Save_Data(FILENAME)
            End If
        End If
        ' With CANCEL_OK 0, FormClosed still writes the form's ini file even when the user
        ' declined to save the data file.
        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_HELP_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_HELP.Click
        'Show Help PDF File
        FNCT_HP.Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_NOTE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_NOTE.Click
        FNCT_AP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    ''' <summary>
    ''' Get_File does the choosing and reading; on success the form only resets CALC_OK, clears
    ''' results and the change flag and shows the lower-cased file name in the title.
    ''' </summary>
    Private Sub CMD_OPEN_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_OPEN.Click
        'Open previously saved file
        If FNCT_FL.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase$(FILENAME) & "..."
        End If

    End Sub

    ''' <summary>
    ''' SetPrint is shown modally first; a nonzero APP_CANCEL afterwards stops the print, otherwise
    ''' Print_Calc prints this form, and Print_Handler below writes the page.
    ''' </summary>
    Private Sub CMD_PRINT_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_PRINT.Click
        'Get print ready
        SetPrint.ShowDialog()
        If FNCT_GL.APP_CANCEL <> 0 Then Exit Sub
        'Print form results
        FNCT_PR.Print_Calc(Me)
    End Sub

    ''' <summary>
    ''' Anything other than "CANCEL" from File_IO is taken as a confirmed target, and FILENAME is
    ''' then written and shown in the title.
    ''' </summary>
    Private Sub CMD_SAVE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_SAVE.Click
        'Save currently entered file
        If FNCT_AP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase$(FILENAME) & "..."
        End If
    End Sub


    Private Sub DAT_PB1_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_PB1.Enter
        FNCT_CK.Form_Got_Focus(DAT_PB1)
    End Sub

    Private Sub DAT_PB1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_PB1.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_PB2_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_PB2.Enter
        FNCT_CK.Form_Got_Focus(DAT_PB2)
    End Sub

    Private Sub DAT_PB2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_PB2.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_TB1_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_TB1.Enter
        FNCT_CK.Form_Got_Focus(DAT_TB1)
    End Sub

    Private Sub DAT_TB1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_TB1.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_TB2_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_TB2.Enter
        FNCT_CK.Form_Got_Focus(DAT_TB2)
    End Sub

    Private Sub DAT_TB2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_TB2.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_VB1_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_VB1.Enter
        FNCT_CK.Form_Got_Focus(DAT_VB1)
    End Sub

    Private Sub DAT_VB1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_VB1.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_VB2_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_VB2.Enter
        FNCT_CK.Form_Got_Focus(DAT_VB2)
    End Sub

    Private Sub DAT_VB2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_VB2.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Runs whenever the form loses activation, not only on close. It is skipped after Cancel or
    ''' when PREF(2) is zero. Otherwise it registers this form as the shared form and copies only
    ''' the groups whose base checkbox is off, since locked groups hold base block values rather
    ''' than user data.
    ''' </summary>
    Private Sub CalcQCompare_Deactivate(eventSender As Object, eventArgs As EventArgs) Handles Me.Deactivate
        'Canceled, then just leave
        If CANCEL_OK <> 0 Then Exit Sub
        'Do not save to comman if not set to do so
        If FNCT_GL.PREF(2) = 0 Then Exit Sub
        FNCT_SH.SHARED_FORMNO = FORMNO
        FNCT_SH.SHARED_FORM = Me
        ' Shared data is cleared using this form's APPFORM style before the new values are
        ' written.
        FNCT_SH.Clear_Share(FNCT_CK.APPFORM(FORMNO).STYLE)
        With FNCT_SH.SHARED_METER_VOLUME_DATA
            'Set data
            If CK_BASE1.CheckState = 0 Then
                ' First group fills the PB, TB and QB slots; the second group below uses PB1, TB1
                ' and QB1 with their units in PUS1, TUS1 and QUS1, which the paint handler reads
                ' back into the same boxes.
                .PB = DAT_PB1.Text
                .PUS = UNIT_LST_PUS1.Text
                .TB = DAT_TB1.Text
                .TUS = UNIT_LST_TUS1.Text
                .QB = DAT_VB1.Text
                .QUS = UNIT_LST_VOLUS1.Text
            End If
            If CK_BASE2.CheckState = 0 Then
                .PB1 = DAT_PB2.Text
                .PUS1 = UNIT_LST_PUS2.Text
                .TB1 = DAT_TB2.Text
                .TUS1 = UNIT_LST_TUS2.Text
                .QB1 = DAT_VB2.Text
                .QUS1 = UNIT_LST_VOLUS2.Text
            End If
        End With
    End Sub

    ''' <summary>
    ''' Order matters: FORM_LOADING is raised before the unit lists are filled, so any Clear_Form
    ''' calls during setup leave the results alone, and it is dropped only at the end.
    ''' </summary>
    Private Sub CalcQCompare_Load(eventSender As Object, eventArgs As EventArgs) Handles Me.Load
        CALC_OK = 0
        ' Raised while this form is open and set back to 0 in FormClosed.
        FNCT_GL.BASE_BLOCK = 1
        FORM_LOADING = 1
        CALC_DONE = 0
        'Disable Calculate Button
        CMD_CALC.Text = "*** Ca&lculate ***"
        '
        'Center form
        FNCT_CK.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        'Enable help button
        FNCT_HP.Enable_Help_CMD(Me.Name, CMD_HELP)
        'Set Form Size
        FNCT_CK.APPFORM(FORMNO).STYLE = 6
        '
        'Set drop down list
        FNCT_LS.Make_List_Units(UNIT_LST_PUS1, "PUS_ABS", -1)
        ' All six lists are built the same way; pressure lists use "PUS_ABS", and both pressure
        ' lists are sorted by the designer settings.
        FNCT_LS.Make_List_Units(UNIT_LST_VOLUS1, "VOLUS", -1)
        FNCT_LS.Make_List_Units(UNIT_LST_TUS1, "TUS", -1)
        FNCT_LS.Make_List_Units(UNIT_LST_PUS2, "PUS_ABS", -1)
        FNCT_LS.Make_List_Units(UNIT_LST_VOLUS2, "VOLUS", -1)
        FNCT_LS.Make_List_Units(UNIT_LST_TUS2, "TUS", -1)
        '
        'Set up precision
        FNCT_DE.DEC(35).FORMAT_STR = FNCT_DE.Set_Dec(2)
        '
        'Set control array values for text boxes
        FNCT_CK.Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        'Set background color
        DAT_CALC1.BackColor = FNCT_CL.Set_VB_Color(&H80FFFF)
        DAT_CALC2.BackColor = FNCT_CL.Set_VB_Color(&H80FFFF)
        ' Nonzero marks the first paint as pending; the paint handler loads shared data once and
        ' then clears it.
        FIRST_PAINT = -1
        '
        FORM_LOADING = 0
    End Sub

    ''' <summary>
    ''' Shared data is pulled in only on the first paint, after the form is visible. CHANGED is
    ''' reset to 0 on the first paint, so values loaded here no longer count as changes for the
    ''' close prompt.
    ''' </summary>
    Private Sub CalcQCompare_Paint(eventSender As Object, eventArgs As PaintEventArgs) Handles Me.Paint
        If FIRST_PAINT Then 'and paint for first time
            ' Skipped entirely when PREF(2) is zero, the same preference that stops Deactivate
            ' from sharing.
            If FNCT_GL.PREF(2) Then
                ' Bring data from shared memory
                Select Case FNCT_SH.Ck_Shared_Form(FORMNO)
                    ' Ck_Shared_Form result 0 loads nothing, 2 hands the form to Set_Shared_Form,
                    ' and any other value copies the meter volume fields below.
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        FNCT_SH.Set_Shared_Form(Me)
                    Case Else
                        With FNCT_SH.SHARED_METER_VOLUME_DATA
                            ' Only unlocked groups take shared values, and each value, with its
                            ' unit, is taken only when the shared text is not empty, so missing
                            ' fields keep what the form already has.
                            If CK_BASE1.CheckState = 0 Then
                                If .PB <> "" Then
                                    DAT_PB1.Text = .PB
                                    FNCT_LS.Set_List(UNIT_LST_PUS1, .PUS)
                                End If
                                If .TB <> "" Then
                                    DAT_TB1.Text = .TB
                                    FNCT_LS.Set_List(UNIT_LST_TUS1, .TUS)
                                End If
                                If .QB <> "" Then
                                    DAT_VB1.Text = .QB
                                    FNCT_LS.Set_List(UNIT_LST_VOLUS1, .QUS)
                                End If
                            End If
                            If CK_BASE2.CheckState = 0 Then
                                If .PB1 <> "" Then
                                    DAT_PB2.Text = .PB1
                                    FNCT_LS.Set_List(UNIT_LST_PUS2, .PUS1)
                                End If
                                If .TB1 <> "" Then
                                    DAT_TB2.Text = .TB1
                                    FNCT_LS.Set_List(UNIT_LST_TUS2, .TUS1)
                                End If
                                If .QB1 <> "" Then
                                    DAT_VB2.Text = .QB1
                                    FNCT_LS.Set_List(UNIT_LST_VOLUS2, .QUS1)
                                End If
                            End If
                        End With
                End Select
            End If
            ' Cleared so later repaints do not load the shared data again.
            FIRST_PAINT = 0
            'No changes yet
            CHANGED = 0
        End If
    End Sub

    ''' <summary>
    ''' Unless Cancel was used, the current inputs are saved to an ini file named after the form in
    ''' FRM_INI_PATH before the form is released.
    ''' </summary>
    Private Sub CalcQCompare_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        'Unload form name from memory
        FNCT_CK.Save_Form(Me, FORMNO, 0, 1)
        '
        FNCT_GL.BASE_BLOCK = 0
    End Sub
    ''' <summary>
    ''' Line order is the file format and must match Get_GC60: version tag, program version, the six
    ''' numbers, the six unit names, the two check states, the GP block, then title, project,
    ''' prepared, reviewed and notes. Any error jumps to save_err, which reports it, closes the
    ''' file and ends the save.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)
        'Save current data
        On Error GoTo save_err

        Dim FN As Short
        FN = FreeFile()
        FileOpen(FN, FILE, OpenMode.Output)
        PrintLine(FN, VER_NO)
        PrintLine(FN, FNCT_GL.PRGM_VER)
        ' Values pass through CVal, so the file stores numbers rather than the typed text; the
        ' readers format them back with up to ten decimals.
        WriteLine(FN, FNCT_CV.CVal(DAT_PB1.Text))
        WriteLine(FN, FNCT_CV.CVal(DAT_VB1.Text))
        WriteLine(FN, FNCT_CV.CVal(DAT_TB1.Text))
        WriteLine(FN, FNCT_CV.CVal(DAT_PB2.Text))
        WriteLine(FN, FNCT_CV.CVal(DAT_VB2.Text))
        WriteLine(FN, FNCT_CV.CVal(DAT_TB2.Text))
        PrintLine(FN, UNIT_LST_PUS1.Text)
        PrintLine(FN, UNIT_LST_VOLUS1.Text)
        PrintLine(FN, UNIT_LST_TUS1.Text)
        PrintLine(FN, UNIT_LST_PUS2.Text)
        PrintLine(FN, UNIT_LST_VOLUS2.Text)
        PrintLine(FN, UNIT_LST_TUS2.Text)
        ' Check states are stored as numbers and read back straight into CheckState, which also
        ' triggers Ck_Changed.
        PrintLine(FN, CK_BASE1.CheckState)
        PrintLine(FN, CK_BASE2.CheckState)
        'Write current base block values
        FNCT_GP.Write_GP(FN, GP)
        PrintLine(FN, LOCAL_TITLE) 'print option title
        PrintLine(FN, LOCAL_PROJECT) 'Write Project ID
        PrintLine(FN, LOCAL_PREPARED) 'Write Prepaired By ID
        PrintLine(FN, LOCAL_REVIEWED) 'Write Review By ID
        PrintLine(FN, LOCAL_NOTES) 'print notes
        FileClose(FN)
        CHANGED = 0
bye:
        On Error GoTo 0
        Exit Sub
save_err:
        MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
        Resume save_close
save_close:
        On Error Resume Next
        FileClose(FN)
        GoTo bye
    End Sub

    ''' <summary>
    ''' CHANGED is set even while loading, before the FORM_LOADING exit; only the clearing of
    ''' results is skipped then.
    ''' </summary>
    Public Sub Clear_Form()
        'Clear results and prepare for recalculate
        'Sets change flag.
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        DAT_CALC1.Text = ""
        DAT_CALC2.Text = ""
        'Can't save a file with inconsistent results, must resolve data first
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub

    ''' <summary>
    ''' Reads the older layout. Its header has two counts that control how many entries are skipped:
    ''' the first loop skips BASE_TYPE+1 entries (3 skips 4), and the second skips META_TYPE-99
    ''' entries, none when META_TYPE is below 100. The same two variables are then reused for the
    ''' check states.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        'Read in File for old Format
        Dim I, PUS As Short
        Dim TST_VER As String = ""
        Dim RS As String = ""
        Dim L_VAL As Single
        Dim BASE_TYPE, META_TYPE As Short
        ' With Resume Next, a failed read leaves the variable as it was and reading goes on, so a
        ' short file gives a partly filled form instead of an error.
        On Error Resume Next
        CALC_OK = 0
        PUS = FreeFile()
        FileOpen(PUS, DATAFILE, OpenMode.Input)
        Input(PUS, TST_VER)
        RS = LineInput(PUS)
        Input(PUS, META_TYPE)
        Input(PUS, BASE_TYPE)
        For I = 0 To BASE_TYPE
            Input(PUS, RS)
        Next I
        For I = 100 To META_TYPE
            Input(PUS, RS)
        Next I
        Input(PUS, L_VAL)
        DAT_PB1.Text = Format$(L_VAL, "0.##########")
        Input(PUS, L_VAL)
        DAT_VB1.Text = Format$(L_VAL, "0.##########")
        Input(PUS, L_VAL)
        DAT_TB1.Text = Format$(L_VAL, "0.##########")
        Input(PUS, L_VAL)
        DAT_PB2.Text = Format$(L_VAL, "0.##########")
        Input(PUS, L_VAL)
        DAT_VB2.Text = Format$(L_VAL, "0.##########")
        Input(PUS, L_VAL)
        DAT_TB2.Text = Format$(L_VAL, "0.##########")
        Input(PUS, RS)
        ' Unit names from this layout go through Convert_Legacy_Units before being selected in the
        ' lists.
        RS = FNCT_U.Convert_Legacy_Units(RS)
        FNCT_LS.Set_List(UNIT_LST_PUS1, RS)
        Input(PUS, RS)
        RS = FNCT_U.Convert_Legacy_Units(RS)
        FNCT_LS.Set_List(UNIT_LST_VOLUS1, RS)
        Input(PUS, RS)
        RS = FNCT_U.Convert_Legacy_Units(RS)
        FNCT_LS.Set_List(UNIT_LST_TUS1, RS)
        Input(PUS, RS)
        RS = FNCT_U.Convert_Legacy_Units(RS)
        FNCT_LS.Set_List(UNIT_LST_PUS2, RS)
        Input(PUS, RS)
        RS = FNCT_U.Convert_Legacy_Units(RS)
        FNCT_LS.Set_List(UNIT_LST_VOLUS2, RS)
        Input(PUS, RS)
        RS = FNCT_U.Convert_Legacy_Units(RS)
        FNCT_LS.Set_List(UNIT_LST_TUS2, RS)
        Input(PUS, BASE_TYPE)
        Input(PUS, META_TYPE)
        'Read current base block values
        FNCT_GP.Read_GP(PUS, GP, 0)
        ' Check states are applied after GP is read, so Ck_Changed copies the file's base block
        ' values into locked groups.
        CK_BASE1.CheckState = BASE_TYPE
        CK_BASE2.CheckState = META_TYPE
        LOCAL_TITLE = LineInput(PUS) 'Read print option title
        LOCAL_PROJECT = LineInput(PUS) 'Read Project ID
        LOCAL_PREPARED = LineInput(PUS) 'Read Prepaired By ID
        LOCAL_REVIEWED = LineInput(PUS) 'Read Review By ID
        LOCAL_NOTES = CalcNotes.Notes_IO(PUS) 'Read notes
        FileClose(PUS)
        On Error GoTo 0
        ' Ends with results cleared and CHANGED set, so an opened file always needs a new
        ' Calculate.
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Writes a single page: title, project, file name, both input groups, results, notes title,
    ''' references, then the notes. PRINT_Y moves down by one PRINT_LSPACE between sections.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim PRINT_ERROR As Short
        PRINT_ERROR = 0
        FNCT_GL.APP_CANCEL = 0
        Dim PRINT_RESULTS As Short
        PRINT_RESULTS = 1
        FNCT_PR.SKIP_DATE = 0
        FNCT_PR.PRINT_EVENT = e
        On Error GoTo PRINT_ERR
        '
        FNCT_PR.Calc_Line_Height(FNCT_PR.PRINT_EVENT)
        'start print job
        FNCT_PR.Do_Print_Title("Volume Comparison Calculation", LOCAL_TITLE, PRINT_RESULTS)
        FNCT_PR.Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_RESULTS)
        FNCT_PR.Do_Print_Filename(FILENAME, PRINT_RESULTS)
        ' Inputs are printed as the text in the boxes with their unit names, not as the converted
        ' values.
        FNCT_PR.Do_Print_Calc_Title(0, PRINT_RESULTS, "")

        'Print data values
        FNCT_PR.PRINT_Y = FNCT_PR.PRINT_Y + FNCT_PR.PRINT_LSPACE
        FNCT_PR.Do_Print_Notes("First (Purchased) Volume Conditions...", 0, PRINT_RESULTS, 0)
        FNCT_PR.Do_One_Line("  Base Pressure", DAT_PB1.Text & " " & UNIT_LST_PUS1.Text, PRINT_RESULTS, 0)
        FNCT_PR.Do_One_Line("  Base Temperature", DAT_TB1.Text & " " & UNIT_LST_TUS1.Text, PRINT_RESULTS, 0)
        FNCT_PR.Do_One_Line("  Volume", DAT_VB1.Text & " " & UNIT_LST_VOLUS1.Text, PRINT_RESULTS, 0)

        FNCT_PR.PRINT_Y = FNCT_PR.PRINT_Y + FNCT_PR.PRINT_LSPACE
        FNCT_PR.Do_Print_Notes("Second (Sold) Volume Conditions...", 0, PRINT_RESULTS, 0)
        FNCT_PR.Do_One_Line("  Base Pressure", DAT_PB2.Text & " " & UNIT_LST_PUS2.Text, PRINT_RESULTS, 0)
        FNCT_PR.Do_One_Line("  Base Temperature", DAT_TB2.Text & " " & UNIT_LST_TUS2.Text, PRINT_RESULTS, 0)
        FNCT_PR.Do_One_Line("  Volume", DAT_VB2.Text & " " & UNIT_LST_VOLUS2.Text, PRINT_RESULTS, 0)

        FNCT_PR.PRINT_Y = FNCT_PR.PRINT_Y + FNCT_PR.PRINT_LSPACE
        FNCT_PR.Do_Print_Notes("Calculated Values...", 0, PRINT_RESULTS, 0)
        FNCT_PR.Do_One_Line("  Second Volume At First (Purchased) Conditions", DAT_CALC1.Text, PRINT_RESULTS, 0)
        FNCT_PR.Do_One_Line("  Percentage Difference (First Compared To Second)", DAT_CALC2.Text, PRINT_RESULTS, 0)

        'Calculation notes if used
        FNCT_PR.Do_Print_Notes_Title(PRINT_RESULTS)
        FNCT_PR.PRINT_Y = FNCT_PR.PRINT_Y + FNCT_PR.PRINT_LSPACE
        'Can't print notes without valid results
        If CALC_DONE = 0 Then
            FNCT_PR.Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_RESULTS, 0)
            FNCT_PR.PRINT_Y = FNCT_PR.PRINT_Y + FNCT_PR.PRINT_LSPACE
        Else
        End If
        FNCT_PR.Do_Print_Notes("References:", 0, PRINT_RESULTS, 0)
        FNCT_PR.Do_Print_Notes("Second Volume Calculation Method - American Gas Association, GEOP Series, Measurement, Book M-1, 1993.", 0.1, PRINT_RESULTS, 0)
        FNCT_PR.Do_Print_Notes("Volume Comparison Method - American Gas Association, GEOP Series, Measurement, Book M-1, 1993.", 0.1, PRINT_RESULTS, 0)

        FNCT_PR.PRINT_Y = FNCT_PR.PRINT_Y + FNCT_PR.PRINT_LSPACE
        FNCT_PR.Do_Print_Notes("Calculation Notes:", 0, PRINT_RESULTS, 0)
        FNCT_PR.Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_RESULTS, 0)

        'Print program version and date on bottom of page
        FNCT_PR.Do_Print_Prgm(-PRINT_RESULTS)
        ' DoEvents lets a pending cancel arrive; APP_CANCEL -1 then gives print status -2.
        Application.DoEvents()
        If FNCT_GL.APP_CANCEL = -1 Then
            PRINT_ERROR = -2
        Else
        End If
PRINT_ERR_EXIT:
        ' HasMorePages is always False, so the job never goes past this page.
        FNCT_PR.PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        'End print job
        On Error GoTo 0
        ' Both normal completion and a cancelled error end here, clear the wait state and report
        ' PRINT_ERROR through Do_Print_Msg.
        FNCT_AP.Set_App_Wait(0)
        FNCT_PR.Do_Print_Msg(PRINT_ERROR)
        Exit Sub
PRINT_ERR:
        ' Cancel sets APP_CANCEL to -1 and status -3 and jumps to the exit; any other answer uses
        ' Resume to run the failing statement again.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
            FNCT_GL.APP_CANCEL = -1
            PRINT_ERROR = -3
            Resume PRINT_ERR_EXIT
        End If
        Resume
    End Sub

    ''' <summary>
    ''' Clears inputs, notes and file name. Turning the checkboxes off runs Ck_Changed, which
    ''' unlocks both groups if they were locked; Clear_Form then clears the results.
    ''' </summary>
    Public Sub Clear_All()
        'Clear all values
        CALC_OK = 0
        DAT_PB1.Text = ""
        DAT_VB1.Text = ""
        DAT_TB1.Text = ""
        DAT_PB2.Text = ""
        DAT_VB2.Text = ""
        DAT_TB2.Text = ""
        'Turn off base blocks
        CK_BASE1.CheckState = 0
        CK_BASE2.CheckState = 0
        'Clear notes values
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        'Clean everything else up
        Clear_Form()
        FILENAME = ""
        Me.Text = "Volume Comparison..."
    End Sub

    ''' <summary>
    ''' Enter recalculates only after Calculate has been clicked once since the last load, open or
    ''' Clear All; before that it only clears results. Recalculation goes through CMD_CALC_Click, so
    ''' errors are reported verbosely.
    ''' </summary>
    Public Sub CK_Calc()
        If CALC_OK Then CMD_CALC_Click(CMD_CALC, New System.EventArgs()) Else Clear_Form()
    End Sub

    ''' <summary>
    ''' Any unit change makes the shown results stale, so they are cleared and the Calculate button
    ''' is starred.
    ''' </summary>
    Private Sub UNIT_LST_PUS1_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles UNIT_LST_PUS1.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS2_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS1_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_TUS1.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles UNIT_LST_TUS1.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS2_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_TUS2.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles UNIT_LST_TUS2.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_VOLUS1_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_VOLUS1.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_VOLUS1_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles UNIT_LST_VOLUS1.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_VOLUS2_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_VOLUS2.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_VOLUS2_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles UNIT_LST_VOLUS2.KeyPress
        Dim KeyAscii As Integer
        KeyAscii = FNCT_CK.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Reads the current and GC60 layouts, which share the line order Save_Data writes. verno above
    ''' 60 (the current tag) lets Read_GP_GC60 apply the file's base block; 60 keeps the current
    ''' values. Unit names are used as stored, without legacy conversion.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, verno As Short)
        'Read in File
        Dim FTYP As Short
        Dim RS As String = ""
        Dim L_VAL As Single
        Dim BASE_TYPE, META_TYPE As Short
        On Error Resume Next
        CALC_OK = 0
        FTYP = FreeFile() ' Get free file number
        FileOpen(FTYP, DATAFILE, OpenMode.Input)
        ' Both header lines are read and discarded; File_Router has already chosen the reader from
        ' the tag.
        Input(FTYP, RS) 'Read version number
        RS = LineInput(FTYP) 'Read program version number
        Input(FTYP, L_VAL)
        DAT_PB1.Text = Format$(L_VAL, "0.##########")
        Input(FTYP, L_VAL)
        DAT_VB1.Text = Format$(L_VAL, "0.##########")
        Input(FTYP, L_VAL)
        DAT_TB1.Text = Format$(L_VAL, "0.##########")
        Input(FTYP, L_VAL)
        DAT_PB2.Text = Format$(L_VAL, "0.##########")
        Input(FTYP, L_VAL)
        DAT_VB2.Text = Format$(L_VAL, "0.##########")
        Input(FTYP, L_VAL)
        DAT_TB2.Text = Format$(L_VAL, "0.##########")
        Input(FTYP, RS)
        FNCT_LS.Set_List(UNIT_LST_PUS1, RS)
        Input(FTYP, RS)
        FNCT_LS.Set_List(UNIT_LST_VOLUS1, RS)
        Input(FTYP, RS)
        FNCT_LS.Set_List(UNIT_LST_TUS1, RS)
        Input(FTYP, RS)
        FNCT_LS.Set_List(UNIT_LST_PUS2, RS)
        Input(FTYP, RS)
        FNCT_LS.Set_List(UNIT_LST_VOLUS2, RS)
        Input(FTYP, RS)
        FNCT_LS.Set_List(UNIT_LST_TUS2, RS)
        Input(FTYP, BASE_TYPE)
        Input(FTYP, META_TYPE)
        'Read current base block values
        If verno > 60 Then
            FNCT_GP.Read_GP_GC60(FTYP, GP, 1)
        Else
            FNCT_GP.Read_GP_GC60(FTYP, GP, 0) 'Do not change current values
        End If
        ' Set after GP is read, so locked groups are filled from the values the GP read left in
        ' place.
        CK_BASE1.CheckState = BASE_TYPE
        CK_BASE2.CheckState = META_TYPE
        LOCAL_TITLE = LineInput(FTYP) 'Read print option title
        LOCAL_PROJECT = LineInput(FTYP) 'Read Project ID
        LOCAL_PREPARED = LineInput(FTYP) 'Read Prepaired By ID
        LOCAL_REVIEWED = LineInput(FTYP) 'Read Review By ID
        LOCAL_NOTES = CalcNotes.Notes_IO(FTYP) 'Read notes
        FileClose(FTYP)
        On Error GoTo 0
        Clear_Form()
    End Sub

    ''' <summary>
    ''' When the first pressure box is read-only, focus starts on the first volume box instead.
    ''' </summary>
    Private Sub CalcQCompare_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If DAT_PB1.ReadOnly Then
            DAT_VB1.Focus()
        Else
            DAT_PB1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Checked: both pressure and temperature values and units are copied from GP with up to ten
    ''' decimals, and the four controls are disabled. Unchecked: they are enabled again but keep the
    ''' copied values. Either way the results are cleared.
    ''' </summary>
    Private Sub Ck_Changed(ByVal CK As CheckBox, ByVal DAT_PB As TextBox, ByVal DAT_TB As TextBox, ByVal UNIT_LST_PUS As ComboBox, ByVal UNIT_LST_TUS As ComboBox)
        'Check of base conditions are used
        If CK.CheckState <> 0 Then
            FNCT_CK.Set_Calc(DAT_PB, 1, 0, TT)
            ' GP.PB and GP.TB are written into the boxes as text, so Calculate, Save_Data and the
            ' shared data all read base values the same way as typed values.
            DAT_PB.Text = Format$(GP.PB, "0.##########")
            FNCT_CK.Set_Calc(UNIT_LST_PUS, 1, 0, TT)
            FNCT_LS.Set_List(UNIT_LST_PUS, GP.PBUS)
            FNCT_CK.Set_Calc(DAT_TB, 1, 0, TT)
            DAT_TB.Text = Format$(GP.TB, "0.##########")
            FNCT_CK.Set_Calc(UNIT_LST_TUS, 1, 0, TT)
            FNCT_LS.Set_List(UNIT_LST_TUS, GP.TBUS)
            DAT_PB.Enabled = False
            DAT_TB.Enabled = False
            UNIT_LST_PUS.Enabled = False
            UNIT_LST_TUS.Enabled = False
        Else
            FNCT_CK.Set_Calc(DAT_PB, 0, 0, TT)
            FNCT_CK.Set_Calc(UNIT_LST_PUS, 0, 2, TT)
            FNCT_CK.Set_Calc(DAT_TB, 0, 0, TT)
            FNCT_CK.Set_Calc(UNIT_LST_TUS, 0, 2, TT)
            DAT_PB.Enabled = True
            DAT_TB.Enabled = True
            UNIT_LST_PUS.Enabled = True
            UNIT_LST_TUS.Enabled = True
        End If
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Returns 1 when a reader was run, 0 for "CANCEL", and -1 for any unrecognised tag. The
    ''' current tag and "GC60_QCOMP" both use Get_GC60 with different verno values; "GC50_QCOMP"
    ''' uses the older reader.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short
        ' Using the version strings stored in each file check ot make sure it matches the current version.  GC50 and GC60 are make exceptions
        ' Call the appropriate version specific Get data function to read the data in.
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                Call Me.Get_GC60(filename, 61)
                File_Router = 1
            Case "GC60_QCOMP"
                Call Me.Get_GC60(filename, 60)
                File_Router = 1
            Case "GC50_QCOMP"
                Call Me.Get_GC50(filename)
                File_Router = 1
            Case "CANCEL"

            Case Else
                File_Router = -1
        End Select
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        ' Shows CON_MEN from the small button, whose only entry opens a duplicate calculation.
        Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' Creates a second instance of this form; its constructor makes it a child of the main window,
    ''' and Open_Duplicate_Form receives both forms.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim dup_form As New CalcQCompare
        Call FNCT_FORMS.Open_Duplicate_Form(Me, dup_form)
    End Sub

End Class
