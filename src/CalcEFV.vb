Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Friend Class CalcEFV
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Path of the calculation file last opened or saved. An empty value means no file, and then
    ''' the Close button skips its save prompt.
    ''' </summary>
    Private FILENAME As String
    ''' <summary>
    ''' Load sets this to -1 so the first Paint copies in shared data. Paint then sets it back to 0,
    ''' so later repaints skip that step.
    ''' </summary>
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private OK_LIST As Short
    ''' <summary>
    ''' The Calculate button sets this to 1; Open, Clear and file loads reset it to 0. While it is
    ''' nonzero, pressing Enter in an input recalculates instead of only clearing the results.
    ''' </summary>
    Private CALC_OK As Short
    ''' <summary>
    ''' Velocity limit from the last calculation, used to pick the outlet velocity's text colour.
    ''' </summary>
    Private VEL_LIMIT As Single
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' Set to 1 only when Calculate reaches its end and fills the results. Clear_Form resets it,
    ''' and printing uses it to decide whether result lines appear.
    ''' </summary>
    Private CALC_DONE As Short
    ''' <summary>
    ''' Set to 1 when the form closes through Cancel. That stops both the save on close and the
    ''' publishing of inputs on deactivate.
    ''' </summary>
    Private CANCEL_OK As Short
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' Set to 1 during Load so that Clear_Form calls raised by filling the lists leave the result
    ''' fields alone.
    ''' </summary>
    Private FORM_LOADING As Short
    ''' <summary>
    ''' Every Clear_Form call sets this, and the first paint, an Open and a Save reset it. The Close
    ''' button asks about saving only when it is nonzero and a file is named.
    ''' </summary>
    Private CHANGED As Short
    ''' <summary>
    ''' Atmospheric pressure added to the inputs, in the same internal units as PIN_AS_CALC. It is
    ''' zero when the pressure unit is absolute. It is kept after the calculation so printing can
    ''' show it.
    ''' </summary>
    Private P1A As Single
    Private ZF As Single
    ''' <summary>
    ''' Gas base properties and atmospheric pressure method. They come from Ck_Base_Prefs, the base
    ''' conditions dialog or a loaded file, and are written out with saved data.
    ''' </summary>
    Dim GP As FNCT_PROP.BASE_PROP
    ''' <summary>
    ''' Last error or warning text from Calculate; the report prints it when it is not empty.
    ''' </summary>
    Private calc_msg As String = ""
    ''' <summary>
    ''' Written as the first line of saved files; File_Router matches it to choose the reader.
    ''' </summary>
    Private Const VER_NO As String = "GC60_EFV"
    Private Const FORMNO As Short = 118
    Private Const FORM_TITLE As String = "Excess Flow Valve Values"
    Private Const FILE_EXT As String = "efv"

    ''' <summary>
    ''' Converts every input to internal units with the Calc_Fact factors and validates it, then
    ''' runs Calc_Pipe three times: valve outlet pressure at the load, valve outlet pressure at the
    ''' maximum trip flow, and the pipe length that uses up that pressure at that flow. A failed
    ''' check shows a message, focuses the offending control and returns before any result is
    ''' written, leaving the fields that Clear_Form emptied.
    ''' </summary>
    Private Sub Calculate()
        Dim EFV_D As Single
        Dim DI As Single
        Dim EFV_EFF As Single
        Dim EFV_L As Single
        Dim PO As Single
        Dim EFV_RGH As Single
        Dim Z_UND As Single
        Dim PIPE_OD As Single
        Dim PIPE_WT As Single
        Dim PIPE_RGH As Single
        Dim PIPE_EFF As Single
        Dim EQL As Single
        Dim L_MAX As Single
        Dim P_MAXTRIP As Single
        Dim PB As Single
        Dim TB As Single
        Dim SG As Single
        Dim VISC As Single
        Dim CPCV As Single
        Dim HV As Single
        Dim PA_METHOD As Short
        Dim Z_METHOD As Short
        Dim EQ_CODE As Short
        Dim PUS_FACT As Single
        Dim PIN_AS_CALC As Single
        Dim QUS_FACT As Single
        Dim T1R As Single
        Dim Z_FACT As Single
        Dim PIPE_STR As String
        Dim LUS_TXT As String
        Dim LUS_FACT As Single
        Dim VELUS_FACT As Single
        Dim VEL_OUT As Single
        Dim VELUS_TXT As String
        Dim Q_UND As Double
        Dim QUS_TXT As String
        Dim PUS_TXT As String
        Dim EFV_MIN_FLOW As Single
        Dim EFV_MAX_FLOW As Double
        Dim EFV_BYPASS As Double
        Dim MSG_STR As String
        Dim ERROR_NO As Short = 0
        Dim EFV_STR As String = ""
        Dim PRP_FILE As String = ""

        ' Cleared first so a message from an earlier run is not printed with this one.
        calc_msg = ""

        PUS_TXT = UNIT_LST_PUS.Text
        PUS_FACT = FNCT_CALCFACT.Calc_Fact("PUS", PUS_TXT, 0)
        ' Inlet pressure in internal units; for example, a typed 2 with a unit factor of 0.5 gives
        ' 1.
        PIN_AS_CALC = FNCT_CVAL.CVal(DAT_PIN.Text) * PUS_FACT


        ' *** INITIALIZE SOME VARIABLES ***

        If (FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, SG, VISC, CPCV, HV, PRP_FILE, PA_METHOD, Z_METHOD, 0) < 0) Then
            ' A negative return from Get_GP_Calc_Values means the base conditions cannot be used,
            ' so focus moves to the Base Conditions button.
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' *** GET THE PRESSURE VALUES ***

        If (FNCT_CALCFACT.Pus_Is_Abs(PUS_TXT) <> 0) Then
            ' With an absolute pressure unit nothing is added to the inlet pressure.
            P1A = 0
        ElseIf PA_METHOD = 11 Then
            ' Under method 11 the Z field holds a pressure, so it is converted with the pressure
            ' factor of the Z unit rather than a length factor.
            P1A = FNCT_CVAL.CVal(DAT_Z.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
        Else
            ' Otherwise Z is an elevation, converted to internal length units and turned into
            ' atmospheric pressure by Calc_Patm. Z_UND is set only in this branch; in the other
            ' two it stays zero, and that zero is the elevation passed to every Calc_Pipe call.
            Z_FACT = FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_ZUS.Text, 0)
            Z_UND = FNCT_CVAL.CVal(DAT_Z.Text) * Z_FACT
            P1A = FNCT_PATM.Calc_Patm(Z_UND, Z_UND, PA_METHOD)
        End If

        ' Rejects a negative atmospheric pressure before anything else uses it.
        If (P1A < 0) Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        ' *** GET THE TEMPERATURE VALUES ***

        T1R = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS.Text, "R", FNCT_CVAL.CVal(DAT_T.Text))

        ' *** EFV OPERATING DATA ***

        If (FNCT_PROP.Find_EFV(LST_EFV.Text, EFV_D, EFV_L, EFV_RGH, EFV_EFF, EFV_STR) = False) Then
            ' Find_EFV failed, so the valve code supplied no diameter, length, roughness,
            ' efficiency or data-file name.
            calc_msg = "Unacceptable EFV Size/Type Code."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_EFV.Focus()
            Exit Sub
        End If

        ' *** GET THE PIPE INSIDE DIAMETER ***

        PIPE_STR = LST_PIPESIZE.Text
        ' Find_D supplies the pipe inside diameter DI and the roughness used by the
        ' equivalent-length and maximum-length steps.
        If (FNCT_PROP.Find_D(PIPE_STR, PIPE_OD, PIPE_WT, DI, PIPE_RGH, PIPE_EFF, 0) = False) Then
            calc_msg = "Unacceptable Pipe Size/Type Code."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_PIPESIZE.Focus()
            Exit Sub
        End If

        ' *** VALIDATE THE DATA VALUES ***

        LUS_TXT = UNIT_LST_LUS.Text
        LUS_FACT = FNCT_CALCFACT.Calc_Fact("LUS", LUS_TXT, 0)
        VELUS_TXT = UNIT_LST_VELUS.Text
        VELUS_FACT = FNCT_CALCFACT.Calc_Fact("VELUS", VELUS_TXT, 0)
        ' The pipe efficiency from Find_D is replaced with 1 before it reaches the maximum-length
        ' calculation.
        PIPE_EFF = 1

        ' The equation list's item data selects the flow equation for all three Calc_Pipe calls
        ' and for Equiv_Pipe_L.
        EQ_CODE = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ)

        QUS_TXT = UNIT_LST_QUS.Text
        QUS_FACT = FNCT_CALCFACT.Calc_Fact("QUS", QUS_TXT, 0)
        Q_UND = FNCT_CVAL.CVal(DAT_Q.Text) * QUS_FACT

        ' A zero valve diameter or a length that is not positive leaves nothing to size the valve
        ' with, so the run stops.
        If (EFV_D = 0 Or EFV_L <= 0) Then
            calc_msg = "Unacceptable EFV Equivalent Diameter & Length Values."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_EFV.Focus()
            Exit Sub
        End If

        ' A zero load passes; only negative loads are rejected.
        If (Q_UND < 0.0#) Then
            calc_msg = "Unacceptable Required Capacity Value."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
            Exit Sub
        End If

        ' Calc_T was asked for "R", an absolute scale, so zero or below cannot be a real
        ' temperature.
        If (T1R <= 0) Then
            calc_msg = "Unacceptable Inlet Temperature Value."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_T.Focus()
            Exit Sub
        End If

        ' The inlet pressure must be positive in the unit as typed, whether or not that unit is
        ' absolute.
        If (PIN_AS_CALC <= 0) Then
            calc_msg = "Unacceptable Inlet Pressure Value."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PIN.Focus()
            Exit Sub
        End If

        If (P1A < 0) Then
            calc_msg = "Unacceptable Atmospheric Pressure Value."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        ' ZF is fixed at 1 for every Calc_Pipe call in this method.
        ZF = 1

        ' *** STATIC EFV FLOW PRESSURE DROP CALCULATION ***

        If (FNCT_PIPECALC.Calc_Pipe(EQ_CODE, "P2", EFV_D, EFV_L, EFV_EFF, EFV_RGH, Q_UND, PIN_AS_CALC, PO, Z_UND, Z_UND, PB, TB, T1R, SG, VISC, CPCV, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) <> 0) Then
            ' A nonzero return from Calc_Pipe in "P2" mode counts as failure. On success PO holds
            ' the valve outlet pressure for load Q_UND entering at PIN_AS_CALC.
            calc_msg = "Error Calculating EFV Pressure/Flow Rate Values."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Sub
        End If

        ' A negative outlet pressure means the inlet pressure cannot push the load through the
        ' valve.
        If (PO < 0) Then
            calc_msg = "Insufficient EFV Capacity."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Sub
        End If

        ' *** PIPE EQUIVALENT LENGTH CALCULATION ***

        If (EFV_D <> 0) Then EQL = FNCT_CALC.Equiv_Pipe_L(DI, EFV_D, EFV_L, EQ_CODE)

        ' The velocity uses the valve diameter and PO + P1A, so atmospheric pressure is added only
        ' for non-absolute units. For example, PO 58.5 and P1A 14.2 give 72.7; the result is then
        ' divided by VELUS_FACT into the display unit.
        VEL_LIMIT = FNCT_CALC.Calc_Velocity_Limit(CPCV, T1R, SG, 0, 0)
        VEL_OUT = FNCT_CALC.Calc_Velocity(Q_UND, EFV_D, PB, PO + P1A, T1R, TB, 1, 1, 0) / VELUS_FACT

        ' *** CHECK FOR THE EFV DATA FILE ***

        If (FNCT_FILE.File_Ck(PROP_PATH & EFV_STR & ".efv", 0) = 0) Then
            ' Without the valve data file there are no trip or bypass values. The method returns
            ' here, so the results stay empty and CALC_DONE stays 0, even though PO and the
            ' velocity were already worked out.
            EFV_MIN_FLOW = -1
            EFV_MAX_FLOW = -1
            EFV_BYPASS = -1
            L_MAX = -1
            Exit Sub
        End If

        ' *** CALCULATE THE EFV MIN AND MAX TRIP FLOW RATES AND BYPASS RATES ***

        EFV_MIN_FLOW = FNCT_EFV.Get_EFV_Val(EFV_STR, "QMIN", PIN_AS_CALC, PB, TB)
        EFV_MAX_FLOW = FNCT_EFV.Get_EFV_Val(EFV_STR, "QMAX", PIN_AS_CALC, PB, TB)
        EFV_BYPASS = FNCT_EFV.Get_EFV_Val(EFV_STR, "BYPASS", PIN_AS_CALC, PB, TB)

        ' *** CALCULATE THE PRESSURE DROP FOR THE MAX FLOW RATE ***

        If (FNCT_PIPECALC.Calc_Pipe(EQ_CODE, "P2", EFV_D, EFV_L, EFV_EFF, EFV_RGH, EFV_MAX_FLOW, PIN_AS_CALC, P_MAXTRIP, Z_UND, Z_UND, PB, TB, T1R, SG, VISC, CPCV, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) <> 0) Or (P_MAXTRIP <= 0) Then
            ' P_MAXTRIP is the valve outlet pressure while the maximum trip flow passes. A failed
            ' call or a pressure that is not positive blocks the protected length, but the other
            ' results are still shown.
            ERROR_NO = -2
        End If

        ' *** CALCULATE THE PIPE LENGTH FOR THE EFV LINE PRESSURE DROP ***

        If (FNCT_PIPECALC.Calc_Pipe(EQ_CODE, "L", DI, L_MAX, PIPE_EFF, PIPE_RGH, EFV_MAX_FLOW, P_MAXTRIP, 0, Z_UND, Z_UND, PB, TB, T1R, SG, VISC, CPCV, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) <> 0) Or (L_MAX <= 0) Then
            ' In "L" mode Calc_Pipe solves for length: here, the length of pipe of diameter DI
            ' that takes P_MAXTRIP down to zero at the maximum trip flow. An error code of -3
            ' overwrites -2, and either one keeps the length from being shown.
            ERROR_NO = -3
        End If

        ' *** DISPLAY THE CALCULATION RESULTS ***

        DAT_POUT.Text = Format((PO / PUS_FACT), FNCT_DEC.DEC(10).FORMAT_STR)
        DAT_VELOUT.ForeColor = Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_OUT, VEL_LIMIT / VELUS_FACT, 1))

        DAT_VELOUT.Text = Format(VEL_OUT, FNCT_DEC.DEC(14).FORMAT_STR)
        ' Pressure drop across the valve. For example, PIN_AS_CALC 60 and PO 58.5 with PUS_FACT 1
        ' show 1.5 followed by the unit text.
        DAT_DP.Text = Format((PIN_AS_CALC - PO) / PUS_FACT, FNCT_DEC.DEC(10).FORMAT_STR) & " " & PUS_TXT

        ' Equivalent length of the valve as pipe of diameter DI, shown in the chosen length unit.
        DAT_EQL.Text = Format(EQL / LUS_FACT, FNCT_DEC.DEC(9).FORMAT_STR)
        DAT_QMAX_EFV.ForeColor = Set_VB_Color(-2147483640)

        ' DAT_QMAX_EFV shows the bypass rate, under the Max Bypass Rate label. Zero or a negative
        ' value means no rate was obtained.
        If (EFV_BYPASS <= 0.0#) Then
            DAT_QMAX_EFV.Text = "*Not Calculated*"
        Else
            DAT_QMAX_EFV.Text = Format(EFV_BYPASS / QUS_FACT, FNCT_DEC.DEC(6).FORMAT_STR) & " " & QUS_TXT
        End If

        DAT_MINTRIP.ForeColor = Set_VB_Color(-2147483640)

        ' A load above the minimum trip flow raises a warning, but the results are still written.
        ' For example, a load of 500 against a minimum trip flow of 400, both in internal units,
        ' warns and changes the field's colour.
        If (EFV_MIN_FLOW > 0) Then
            If (Q_UND > EFV_MIN_FLOW) Then
                calc_msg = "Warning - The Load Value Is Greater Than The Minimum Trip Flow For The Selected EFV."
                MSG_STR = calc_msg & FNCT_PRINT.LINEFEED & "To Correct:"
                MSG_STR = MSG_STR & FNCT_PRINT.LINEFEED & "   - Select A Larger Capacity EFV"
                MSG_STR = MSG_STR & FNCT_PRINT.LINEFEED & "   - Decrease The Load Value"
                MsgBox(MSG_STR, MsgBoxStyle.Exclamation, "LantaNia Warning...")
                DAT_MINTRIP.ForeColor = Set_VB_Color(255)
            End If

            DAT_MINTRIP.Text = Format(EFV_MIN_FLOW / QUS_FACT, FNCT_DEC.DEC(6).FORMAT_STR) & " " & QUS_TXT
        Else
            DAT_MINTRIP.Text = "*Not Calculated*"
        End If

        DAT_MAXTRIP.ForeColor = Set_VB_Color(-2147483640)

        ' The maximum trip flow is shown only when the minimum trip flow is also positive.
        If (EFV_MIN_FLOW > 0 And EFV_MAX_FLOW > 0.0#) Then
            DAT_MAXTRIP.Text = Format(EFV_MAX_FLOW / QUS_FACT, FNCT_DEC.DEC(6).FORMAT_STR) & " " & QUS_TXT
        Else
            DAT_MAXTRIP.Text = "*Not Calculated*"
        End If

        DAT_LMAX.ForeColor = Set_VB_Color(-2147483640)

        ' The length is shown only when it is positive and neither of the last two Calc_Pipe calls
        ' failed.
        If (L_MAX > 0 And ERROR_NO = 0) Then
            DAT_LMAX.Text = Format((L_MAX / LUS_FACT), FNCT_DEC.DEC(9).FORMAT_STR) & " " & LUS_TXT
        Else
            DAT_LMAX.Text = "*Not Calculated*"
        End If

        ' Marks the results as current; the button loses the asterisks Clear_Form put on it.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
    End Sub

    ''' <summary>
    ''' Opens the base conditions dialog. When the dialog is accepted, this reloads GP, rebuilds the
    ''' elevation or atmospheric pressure field for a possibly new method, and clears stale results.
    ''' APP_CANCEL is the shared flag the dialog uses to report a cancel.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        Dim LCONTROL As Short
        LCONTROL = 0

        FNCT_BASE.Set_Base_Props(LCONTROL, GP)
        If (APP_CANCEL <> 0) Then Exit Sub

        LCONTROL = 0
        FNCT_BASE.Get_Base_Props(LCONTROL, GP)
        Set_Patm(GP.PATM_METHOD)
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Results are cleared before Calculate so a run that stops on an error never leaves old values
    ''' on screen. CALC_OK is set even if the run fails, so from then on Enter recalculates.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Clear_Form()
        CALC_OK = 1
        Calculate()
        If OK_LIST <> 0 Then CMD_NOTE.Enabled = True
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' The prompt appears only when a named file is in use and CHANGED is set; a Cancel answer
        ' keeps the form open.
        If Not (FILENAME = "") And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If

        ' A CANCEL_OK of 0 lets FormClosed write the form's ini file.
        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' A CANCEL_OK of 1 makes FormClosed skip writing the ini file, so the current inputs are
        ' not written.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_EFV_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_EFV_INFO.Click
        Dim CODE As Short

        ' The valve's item data is the same index that Print_Handler uses into EFV; -1 means
        ' nothing usable is selected.
        CODE = FNCT_LIST.Get_List_Itemdata(LST_EFV)

        If CODE <> -1 Then
            FNCT_APP.Show_Device(8, 0, CODE, "", "", "", "", "")
            Exit Sub
        End If

        MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' After a successful pick, CALC_OK is reset so Enter will not recalculate until Calculate
        ' is clicked, and the title shows the lower-cased file name.
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click
        Dim CODE As Short

        ' Pipe info finds the index from the list text, unlike valve info, which uses item data.
        CODE = FNCT_PROP.Get_Pipe_Idx((LST_PIPESIZE.Text))

        If CODE <> -1 Then
            FNCT_APP.Show_Device(0, 0, CODE, "", "", "", "", "")
            Exit Sub
        End If

        MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' SetPrint reports a cancelled dialog through APP_CANCEL.
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)
    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user backs out; otherwise Save_Data writes to FILENAME
        ' as it stands after the call.
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_SEL_EFV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_EFV.Click
        ' The current code reaches the selection dialog through EFV_SELECT_LAST_CODE, and the
        ' chosen code comes back the same way unless the dialog is cancelled.
        EFV_SELECT_LAST_CODE = LST_EFV.Text
        SelectEFV.ShowDialog()
        If APP_CANCEL Then Exit Sub
        FNCT_LIST.Set_List(LST_EFV, EFV_SELECT_LAST_CODE)
    End Sub

    Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
        PIPE_SELECT_LAST_CODE = LST_PIPESIZE.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL Then Exit Sub
        FNCT_LIST.Set_List(LST_PIPESIZE, PIPE_SELECT_LAST_CODE)
    End Sub

    Private Sub DAT_LST_EFVST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_EFV.KeyPress
        ' Enter in any input runs CK_Calc, which either recalculates or only clears, depending on
        ' CALC_OK.
        If FNCT_FORMS.Key_Press(eventSender, eventArgs) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_PIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PIN.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_PIN)
    End Sub

    Private Sub DAT_PIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PIN.KeyPress
        If FNCT_FORMS.Key_Press(eventSender, eventArgs) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_Q)
    End Sub

    Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        If FNCT_FORMS.Key_Press(eventSender, eventArgs) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_T_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_T)
    End Sub

    Private Sub DAT_T_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        If FNCT_FORMS.Key_Press(eventSender, eventArgs) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If FNCT_FORMS.Key_Press(eventSender, eventArgs) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_LST_EQ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_EQ.KeyPress
        If FNCT_FORMS.Key_Press(eventSender, eventArgs) = Keys.Return Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Whenever the form loses focus, copies its inputs into SHARED_PIPE_DATA. It skips this when
    ''' the form is closing by Cancel or when PREF(2) is zero; CalcEFV_Paint reads the same
    ''' structure back.
    ''' </summary>
    Private Sub CalcEFV_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        FNCT_SHARED.SHARED_FORMNO = FORMNO
        FNCT_SHARED.SHARED_FORM = Me

        ' Clear_Share receives this form's STYLE, which Load sets to 1, before the fields are
        ' filled.
        Clear_Share(APPFORM(FORMNO).STYLE)

        With SHARED_PIPE_DATA
            .EQ = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ)
            .TYPE = LST_EFV.Text
            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .P1 = DAT_PIN.Text
            ' The outlet pressure is shared as P2 even though it is a calculated field on this
            ' screen.
            .P2 = DAT_POUT.Text
            .PUS = UNIT_LST_PUS.Text
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text
            .LUS = UNIT_LST_LUS.Text
            .VELUS = UNIT_LST_VELUS.Text
            .CODE = LST_PIPESIZE.Text
        End With
    End Sub

    ''' <summary>
    ''' Fills every list, runs Form_Initialize and arms the first paint. While FORM_LOADING is 1,
    ''' the Clear_Form calls raised by list changes only set CHANGED.
    ''' </summary>
    Private Sub CalcEFV_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0
        ' BASE_BLOCK is set here and released in FormClosed.
        BASE_BLOCK = 1
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 1

        FNCT_LIST.Make_List("EQ", DAT_LST_EQ, -1)

        FNCT_LIST.Make_List_Prop(LST_EFV, "EFV", -1)
        FNCT_LIST.Make_List_Prop(LST_PIPESIZE, "PIPE", -1)

        FNCT_LIST.Make_List_Units(UNIT_LST_LUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        ' The pressure unit list is built from both the "PUS" and "PUS_ABS" sets; Calculate tells
        ' the absolute units apart with Pus_Is_Abs.
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)

        ' A negative result from Form_Initialize sends GP through Ck_Base_Prefs.
        If (Form_Initialize(Me, VER_NO, FRM_INI_PATH) < 0) Then FNCT_BASE.Ck_Base_Prefs(GP)

        ' Every calculated field gets the same background, replacing the designer's colour.
        DAT_DP.BackColor = Set_VB_Color(8454143)
        DAT_EQL.BackColor = Set_VB_Color(8454143)
        DAT_LMAX.BackColor = Set_VB_Color(8454143)
        DAT_VELOUT.BackColor = Set_VB_Color(8454143)

        DAT_MINTRIP.BackColor = Set_VB_Color(8454143)
        DAT_MAXTRIP.BackColor = Set_VB_Color(8454143)
        DAT_QMAX_EFV.BackColor = Set_VB_Color(8454143)

        DAT_POUT.BackColor = Set_VB_Color(8454143)

        ' Arming FIRST_PAINT here means shared data is applied only after the form and its lists
        ' exist.
        FIRST_PAINT = -1
        FORM_LOADING = 0
    End Sub

    ''' <summary>
    ''' On the first paint with sharing on, copies inputs from SHARED_PIPE_DATA into the form. A
    ''' Ck_Shared_Form result of 0 skips the copy, and 2 hands the form to Set_Shared_Form instead.
    ''' </summary>
    Private Sub CalcEFV_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        If FIRST_PAINT = 0 Then GoTo SKIP_PAINT

        If (PREF(PREF_IDX_SHARE_DATA) = 0) Then GoTo SKIP_PAINT

        Select Case Ck_Shared_Form(FORMNO)
            Case SHARE_FORMNO.NONE
                GoTo SKIP_PAINT
            Case SHARE_FORMNO.SAME
                Set_Shared_Form(Me)
                GoTo SKIP_PAINT
        End Select

        With SHARED_PIPE_DATA
            ' Most fields are applied only when present, so an empty shared value keeps the form's
            ' own; the flow unit is set regardless.
            If (MakeStr(.CODE) <> "") Then FNCT_LIST.Set_List(LST_PIPESIZE, .CODE)

            If (.EQ <> 0) Then FNCT_LIST.Set_List_Itemdata(DAT_LST_EQ, .EQ)

            If (.TYPE <> "") Then FNCT_LIST.Set_List(LST_EFV, .TYPE)

            If (.Q <> "") Then DAT_Q.Text = .Q

            FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)

            If (.P1 <> "") Then
                DAT_PIN.Text = .P1

                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)

                ' The handler is called directly so the outlet unit label and the result clearing
                ' follow the restored pressure unit.
                UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())

                ' When there is no shared outlet pressure, the inlet pressure fills the outlet
                ' field.
                If (.P2 <> "") Then
                    DAT_POUT.Text = .P2
                Else
                    DAT_POUT.Text = .P1
                End If
            End If

            If (.Z1 <> "") Then
                ' Set_Patm runs before the Z units are set because it rebuilds UNIT_LST_ZUS for
                ' the shared method, which this form's base conditions take too.
                GP.PATM_METHOD = .PA_METHOD
                Set_Patm(.PA_METHOD)
                DAT_Z.Text = .Z1
                FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
            End If

            If (.T1 <> "") Then
                DAT_T.Text = .T1
                FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
            End If

            If (.LUS <> "") Then FNCT_LIST.Set_List(UNIT_LST_LUS, .LUS)
            If (.VELUS <> "") Then FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)
        End With

SKIP_PAINT:
        ' Each control change above ran Clear_Form and set CHANGED, so it is reset here. This
        ' reset happens only on the first paint.
        If FIRST_PAINT <> 0 Then CHANGED = 0
        FIRST_PAINT = 0
    End Sub

    Private Sub CalcEFV_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim CFIL_STR As String

        ' Only closes that did not come through Cancel write the current data to the form's ini
        ' file under FRM_INI_PATH.
        If CANCEL_OK = 0 Then
            CFIL_STR = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(CFIL_STR)
        End If

        Save_Form(Me, FORMNO, 0, 1)

        ' Releases the block taken in Load.
        BASE_BLOCK = 0
    End Sub

    ''' <summary>
    ''' Writes, in order: VER_NO, PRGM_VER, the four numeric inputs, the nine list texts, the gas
    ''' properties, then title, project, prepared, reviewed and notes. Get_GC60 reads in the same
    ''' order, so both must change together. A failing statement stops the write, closes the file
    ''' and shows a message.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)
        Dim H As Short

        On Error GoTo SAVE_ERROR
        H = FreeFile()
        FileOpen(H, FILE, OpenMode.Output)
        ' *** VERSION ***
        PrintLine(H, VER_NO)
        ' The program version line is read back only as text.
        PrintLine(H, PRGM_VER)
        ' *** EFV OPERATING DATA ***
        WriteLine(H, FNCT_CVAL.CVal(DAT_Q.Text))
        WriteLine(H, FNCT_CVAL.CVal(DAT_PIN.Text))
        WriteLine(H, FNCT_CVAL.CVal(DAT_T.Text))
        WriteLine(H, FNCT_CVAL.CVal(DAT_Z.Text))
        ' *** List DATA ***
        PrintLine(H, LST_EFV.Text)
        PrintLine(H, UNIT_LST_QUS.Text)
        PrintLine(H, UNIT_LST_PUS.Text)
        PrintLine(H, UNIT_LST_TUS.Text)
        PrintLine(H, UNIT_LST_ZUS.Text)
        PrintLine(H, UNIT_LST_LUS.Text)
        PrintLine(H, UNIT_LST_VELUS.Text)
        PrintLine(H, LST_PIPESIZE.Text)
        ' The equation is stored as its display text, which Get_GC60 matches with Set_List.
        PrintLine(H, DAT_LST_EQ.Text)
        ' *** GAS PROPERTIES ***
        FNCT_GP.Write_GP(H, GP)
        PrintLine(H, LOCAL_TITLE)
        PrintLine(H, LOCAL_PROJECT)
        PrintLine(H, LOCAL_PREPARED)
        PrintLine(H, LOCAL_REVIEWED)
        PrintLine(H, LOCAL_NOTES)
        FileClose(H)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub

SAVE_ERROR:
        MsgBox("Unable To Save Calculation File - " & FILE, MsgBoxStyle.Critical, "LantaNia Error...")
        Resume SAVE_CLOSE
SAVE_CLOSE:
        On Error Resume Next
        FileClose(H)
    End Sub

    ''' <summary>
    ''' Every input change calls this. CHANGED is set before the FORM_LOADING check, so changes made
    ''' during loading still count.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        DAT_VELOUT.Text = ""
        DAT_DP.Text = ""
        DAT_LMAX.Text = ""
        DAT_EQL.Text = ""
        DAT_MINTRIP.Text = ""
        DAT_QMAX_EFV.Text = ""
        DAT_MAXTRIP.Text = ""
        DAT_POUT.Text = ""
        CALC_DONE = 0
        ' The asterisks on the button signal results that are missing or stale.
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub

    ''' <summary>
    ''' Leaves list selections and GP as they are; only values, results, notes and the file name are
    ''' reset.
    ''' </summary>
    Public Sub Clear_All()
        CALC_OK = 0
        DAT_Q.Text = ""

        DAT_PIN.Text = ""
        DAT_POUT.Text = ""

        DAT_T.Text = ""
        DAT_Z.Text = ""
        DAT_DP.Text = ""
        DAT_EQL.Text = ""
        DAT_LMAX.Text = ""
        DAT_MAXTRIP.Text = ""
        DAT_MINTRIP.Text = ""
        DAT_QMAX_EFV.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Clear_Form()
        FILENAME = ""
        Me.Text = FORM_TITLE & "..."
    End Sub

    ''' <summary>
    ''' Prints a single page: the inputs, the results when CALC_DONE is set, then base properties,
    ''' comments, messages, references and notes. Any runtime error jumps to PRINT_ERROR. There a
    ''' Cancel answer ends with PERR -3, and any other answer retries the failing statement.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim PERR As Short
        Dim CAPTION As Short
        Dim KOP As Short
        Dim PROP_TEMP As FNCT_PROP.BASE_PROP_OK
        Dim LSTR As String

        ' PRINT_EVENT and the PRINT_Y cursor are shared print state that the Do_Print helpers read
        ' and advance.
        APP_CANCEL = 0 : PERR = 0
        CAPTION = 1
        SKIP_DATE = 0
        PRINT_EVENT = e
        On Error GoTo PRINT_ERROR

        Calc_Line_Height(PRINT_EVENT)

        Do_Print_Title("Excess Flow Valve Values Calculation", LOCAL_TITLE, CAPTION)

        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, CAPTION)
        Do_Print_Filename(FILENAME, CAPTION)
        Do_Print_Calc_Title(0, CAPTION, "")

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Operating Data...", 0, CAPTION, 0)

        Do_One_Line("  Required Capacity", DAT_Q.Text & " " & UNIT_LST_QUS.Text, CAPTION, 0)
        Do_One_Line("  Inlet Pressure", DAT_PIN.Text & " " & UNIT_LST_PUS.Text, CAPTION, 0)

        ' Result lines appear only after a completed calculation; otherwise those fields may be
        ' empty.
        If CALC_DONE Then Do_One_Line("  Outlet Pressure", DAT_POUT.Text & " " & UNIT_LST_PUS.Text, CAPTION, 0)
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, CAPTION)

        Do_One_Line("  Inlet Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, CAPTION, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Excess Flow Valve Data...", 0, CAPTION, 0)
        Do_One_Line("  EFV Size/Type Code", LST_EFV.Text, CAPTION, 0)

        If CALC_DONE Then
            Do_One_Line("  Minimum EFV Trip Flow", DAT_MINTRIP.Text, CAPTION, 0)
            Do_One_Line("  Maximum EFV Trip Flow", DAT_MAXTRIP.Text, CAPTION, 0)
            Do_One_Line("  Maximum Bypass Rate", DAT_QMAX_EFV.Text, CAPTION, 0)
            Do_One_Line("  Equivalent Length", DAT_EQL.Text, CAPTION, 0)
            Do_One_Line("  Pressure Drop", (DAT_DP.Text), CAPTION, 0)
            Do_One_Line("  Outlet Velocity", DAT_VELOUT.Text & " " & UNIT_LST_VELUS.Text, CAPTION, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Pipe Data...", 0, CAPTION, 0)

        Do_One_Line("  Pipe Size/Type Code", (LST_PIPESIZE.Text), CAPTION, 0)

        Do_One_Line("  Pipe Flow Equation", (DAT_LST_EQ.Text), CAPTION, 0)

        ' The note depends on the OLE value of the length field's text colour.
        If System.Drawing.ColorTranslator.ToOle(DAT_LMAX.ForeColor) = 255 Then
            LSTR = " *** Less Than Service Length ***"
        Else
            LSTR = ""
        End If

        If CALC_DONE Then Do_One_Line("  Maximum Protected Length", DAT_LMAX.Text & LSTR, CAPTION, 0)

        ' Flags passed to Print_Base_Props together with GP and the P1A from the last calculation.
        With PROP_TEMP
            .PB = 1
            .TB = 1
            .V = 1
            .SG = 1
            .CPCV = 0
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 0
            .Z_METHOD = 0
        End With

        Print_Base_Props(GP, PROP_TEMP, P1A, 0, CAPTION, 1)

        Do_Print_Notes_Title(CAPTION)

        If (CALC_DONE = 0) Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("*** Calculation Not Completed ***", 0, CAPTION, 0)
        Else
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Comments:", 0, CAPTION, 0)
            KOP = FNCT_LIST.Get_List_Itemdata(LST_EFV)
            ' KOP indexes the EFV table; -1 means there is no valid selection, so no description
            ' is printed.
            If KOP > -1 Then
                LSTR = MakeStr(EFV(KOP).DESC)
                If LSTR <> "" Then Do_Print_Notes("EFV Description - " & LSTR, 0.1, CAPTION, 0)
            End If
        End If

        If calc_msg <> "" Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("*** " & calc_msg & " ***", 0, CAPTION, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0, CAPTION, 0)

        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, CAPTION, 0)
        Do_Print_Notes("Pipe Flow Equation - " & Get_Pipe_Eq_Ref(FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ)), 0.1, CAPTION, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, CAPTION, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, CAPTION, 0)

        Do_Print_Prgm(-CAPTION)

        ' Lets a pending cancel be processed; if APP_CANCEL is then -1, PERR -2 is reported.
        Application.DoEvents()
        If APP_CANCEL = -1 Then
            PERR = -2
        End If

CLEANUP:
        ' The report never continues onto a second page.
        PRINT_EVENT.HasMorePages = False

        SetPrint.Close()

        On Error GoTo 0
        Set_App_Wait(0)

        Do_Print_Msg(PERR)
        Exit Sub

PRINT_ERROR:
        If MsgBox("Unknown Print Error.", MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or _
        MsgBoxStyle.Question Or MsgBoxStyle.Critical, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PERR = -3
            Resume CLEANUP
        End If

        ' Resume with no label retries the statement that failed.
        Resume
    End Sub

    ''' <summary>
    ''' Configures the Z field and its unit list for an atmospheric pressure method, recording the
    ''' mode in LBL_Z.Tag.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim ZS As String
        Dim X As Short

        ZS = UNIT_LST_ZUS.Text
        X = 0

        ' X records whether the field was already in pressure mode, so its pressure unit can be
        ' kept when method 11 is chosen again.
        If LBL_Z.Tag = 1 Then X = 1

        Select Case PA_METHOD
            Case 0
                LBL_Z.Tag = -1 ' NO Z INPUT
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False

            Case 11
                LBL_Z.Tag = 1 ' INPUT IS PATM - ABSOLUTE
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True

                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

                If X <> 0 Then
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, ZS)
                Else
                    ' Coming from another mode, the old unit was not a pressure, so the absolute
                    ' counterpart of the inlet pressure unit is chosen.
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If

            Case Else
                LBL_Z.Tag = 0 ' INPUT IS ELEVATION
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True

                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)

                ' The previous unit text is reapplied after the list is rebuilt.
                FNCT_LIST.Set_List(UNIT_LST_ZUS, ZS)
        End Select
    End Sub

    ''' <summary>
    ''' CALC_OK stays 0 until Calculate is clicked, so before that Enter only clears the results.
    ''' </summary>
    Public Sub CK_Calc()
        If CALC_OK <> 0 Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If
    End Sub

    Private Sub LST_PIPESIZE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_PIPESIZE.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub LST_PIPESIZE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_PIPESIZE.KeyPress
        If FNCT_FORMS.Key_Press(eventSender, eventArgs) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_LUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
        If FNCT_FORMS.Key_Press(sender, e) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If FNCT_FORMS.Key_Press(sender, e) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        ' The outlet pressure has no unit list of its own; its label copies the inlet pressure
        ' unit.
        UNITS_POUT.Text = UNIT_LST_PUS.Text
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Reads a file in the order Save_Data writes it. On Error Resume Next means a short or damaged
    ''' file can load partly without any message. The closing Clear_Form marks the data as changed
    ''' and the results as stale.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String)
        Dim CFILE As Short
        Dim VX As Single
        Dim VZ As String
        Dim VERSION As String = ""

        On Error Resume Next
        CALC_OK = 0

        CFILE = FreeFile()

        FileOpen(CFILE, DATAFILE, OpenMode.Input)

        ' *** VERSION ***
        Input(CFILE, VERSION)
        ' Input reads VER_NO from the first line; LineInput then overwrites VERSION with the
        ' program version, which is never checked.
        VERSION = LineInput(CFILE)

        ' *** EFV OPERATING DATA ***
        Input(CFILE, VX) : DAT_Q.Text = Format(VX, "0.##########")
        ' Values are shown with up to ten decimals and no trailing zeros.
        Input(CFILE, VX) : DAT_PIN.Text = Format(VX, "0.##########")
        Input(CFILE, VX) : DAT_T.Text = Format(VX, "0.##########")
        Input(CFILE, VX) : DAT_Z.Text = Format(VX, "0.##########")

        ' *** EFV TYPE CODE ***
        Input(CFILE, VERSION)
        ' VERSION is reused as a scratch string for the valve code.
        FNCT_LIST.Set_List(LST_EFV, VERSION)

        ' *** List DATA ***
        FNCT_LIST.Set_List(UNIT_LST_QUS, LineInput(CFILE))
        FNCT_LIST.Set_List(UNIT_LST_PUS, LineInput(CFILE))
        FNCT_LIST.Set_List(UNIT_LST_TUS, LineInput(CFILE))
        ' The Z unit is held in VZ because Set_Patm below rebuilds UNIT_LST_ZUS and would lose a
        ' selection made now.
        VZ = LineInput(CFILE)
        FNCT_LIST.Set_List(UNIT_LST_LUS, LineInput(CFILE))
        FNCT_LIST.Set_List(UNIT_LST_VELUS, LineInput(CFILE))

        ' *** PIPE DATA ***
        FNCT_LIST.Set_List(LST_PIPESIZE, LineInput(CFILE))
        FNCT_LIST.Set_List(DAT_LST_EQ, LineInput(CFILE))

        ' *** GAS PROPERTIES ***
        Read_GP_GC60(CFILE, GP, 1)

        ' *** CHECK ATMOSPHERIC PRESSURE ***
        Set_Patm(GP.PATM_METHOD)

        ' These lines follow the gas properties, so Read_GP_GC60 must consume exactly what
        ' Write_GP wrote.
        LOCAL_TITLE = LineInput(CFILE)
        LOCAL_PROJECT = LineInput(CFILE)
        LOCAL_PREPARED = LineInput(CFILE)
        LOCAL_REVIEWED = LineInput(CFILE)
        LOCAL_NOTES = CalcNotes.Notes_IO(CFILE)

        FileClose(CFILE)
        On Error GoTo 0

        ' *** GET AND SET THE Z UNITS ***
        FNCT_LIST.Set_List(UNIT_LST_ZUS, VZ)

        Clear_Form()
    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        If FNCT_FORMS.Key_Press(sender, e) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If FNCT_FORMS.Key_Press(sender, e) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_VELUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        If FNCT_FORMS.Key_Press(sender, e) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If FNCT_FORMS.Key_Press(sender, e) = Keys.Return Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Any change of these unit lists makes the shown results stale, so they are cleared.
    ''' </summary>
    Private Sub UNIT_LST_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged, UNIT_LST_VELUS.SelectedIndexChanged, UNIT_LST_TUS.SelectedIndexChanged, UNIT_LST_QUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub DAT_LST_EQ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_LST_EQ.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub DAT_LST_EFV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_EFV.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_LUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub DAT_Z_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_Z.TextChanged
        Clear_Form()
    End Sub

    Private Sub DAT_Q_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_Q.TextChanged
        Clear_Form()
    End Sub

    Private Sub DAT_PIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_PIN.TextChanged
        Clear_Form()
    End Sub

    Private Sub DAT_T_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_T.TextChanged
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Returns 1 after loading a file whose version line equals VER_NO, 0 when the caller passed
    ''' "CANCEL", and -1 for any other version.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO  '6.0 version
                Me.Get_GC60(filename)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select

        File_Router = 1
    End Function

    Private Sub CMD_CON_MEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        ' Opens a second copy of this screen; Open_Duplicate_Form receives both the current form
        ' and the new one.
        Dim frm As CalcEFV
        frm = New CalcEFV
        Open_Duplicate_Form(Me, frm)
    End Sub

End Class
