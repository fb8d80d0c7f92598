Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks
''' <summary>
''' Fitting calculation screen. Clicking a red label marks flow, inlet pressure or outlet pressure
''' as the unknown. Calculate solves that unknown from the selected fitting's equivalent dimensions,
''' then solves again for the length of the selected straight pipe that gives the same drop. Inputs
''' are published to shared data on deactivate and pulled back in on the first paint. Saved files
''' from several format generations are read through File_Router.
''' </summary>
Friend Class CalcFitting
    Inherits System.Windows.Forms.Form

	' Var Declarations...
    Const VER_NO As String = "GC61_FTG"
    ''' <summary>
    ''' Which value is solved: 1 flow rate, 2 inlet pressure, 3 outlet pressure. It comes from the
    ''' Tag of the clicked label, and any other value makes Calculate stop with a message.
    ''' </summary>
    Private CALC_ITEM As Short
    ''' <summary>
    ''' Path of the opened or saved calculation file. Empty means none, which also stops Close from
    ''' offering to save.
    ''' </summary>
    Private FILENAME As String
    ''' <summary>
    ''' Set at load and cleared after the first paint, so shared data is pulled in once per form
    ''' instance.
    ''' </summary>
    Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	Private OK_LIST As Short
	''' <summary>
	''' Set to 1 by the Calculate button; while nonzero, pressing Return in an input recalculates at
	''' once instead of just clearing results. Opening, clearing or reading a file resets it to 0.
	''' </summary>
	Private CALC_OK As Short
	''' <summary>
	''' Atmospheric pressure in base pressure units, the allowance for gauge pressures. It is zero
	''' when the chosen pressure units are absolute, and it is also handed to the base property
	''' printout.
	''' </summary>
	Private PATM As Single
	Private VEL_LIMIT As Single
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	''' <summary>
	''' Slot of this screen in APPFORM, also used for placement, saving and the shared-form check.
	''' </summary>
	Private Const FORMNO As Short = 24
	Private Const FORM_TITLE As String = "Fitting Values"
	''' <summary>
	''' 1 while the results shown match the inputs; Clear_Form resets it and the printout then
	''' reports the calculation as not completed.
	''' </summary>
	Private CALC_DONE As Short
	''' <summary>
	''' 1 when closing through Cancel: FormClosed then skips writing the ini file and Deactivate
	''' skips publishing shared data.
	''' </summary>
	Private CANCEL_OK As Short
	Private Const FILE_EXT As String = "fit"
	Private FRM_INI_PATH As String
	''' <summary>
	''' Nonzero during Load so Clear_Form, fired by selection events while the lists are filled,
	''' leaves the result boxes and button caption alone.
	''' </summary>
	Private FORM_LOADING As Short
	''' <summary>
	''' Set by every Clear_Form call; cleared on the first paint, an open and a save. Close offers
	''' to save only when it is set and a file is open.
	''' </summary>
	Private CHANGED As Short
	''' <summary>
	''' Base conditions for this calculation, including the atmospheric pressure method; written to
	''' and read from files with the inputs.
	''' </summary>
	Private GP As BASE_PROP

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' Makes the form a child of the main window and shows that window so the child has a
        ' visible parent.
        MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    ''' <summary>
    ''' Inputs are turned into base units with Calc_Fact, checked, and passed to Calc_Pipe with the
    ''' fitting's equivalent values; the solved value is divided by the same factor for display. For
    ''' example, 100 typed in a flow unit with factor f becomes 100·f internally and is shown as 100
    ''' again. A second Calc_Pipe pass in "L" mode finds the straight pipe length, then pressure
    ''' drop and outlet velocity are shown. Any runtime error jumps to LOCAL_ERR.
    ''' </summary>
    Private Sub Calculate(ByRef Q_CK_ONLY As Short)

        Dim GP_PB, GP_TB, GP_SG, GP_MU, GP_CPCV As Single
        Dim GP_HV As Single
        Dim Q_CALC As Double
        Dim VEL_CALC As Single, VEL_UNITS As String
        Dim DH_CALC As Single
        Dim PIPE_L_CALC As Single, PIPE_D_CALC As Single
        Dim PIPE_OD_CALC As Single, PIPE_WT_CALC As Single
        Dim EQ_D_CALC As Single, EQ_L_CALC As Single, EQ_R_CALC As Single
        Dim PDAT_CNV, ZDAT_CNV, QDAT_CNV As Single
        Dim P1_CALC, P2_CALC As Single
        Dim Z_CALC As Single
        Dim PA_UNITS As String, Q_UNITS As String, Z_UNITS As String
        Dim TS1_CNV As Single
        Dim EQ_NO As Short
        Dim EQ_ITEM As Short
        Dim GP_PATM_METHOD As Short
        Dim PIPE_EFF As Single
        Dim Z_METHOD As Short
        Dim FLOW_ZF As Single
        Dim str_result As String

        Dim GP_PRP_FILE As String = ""

        On Error GoTo LOCAL_ERR

        ' Item data of the fitting list is the index into FTG; each stored value is scaled from
        ' that fitting's own units into base units.
        EQ_ITEM = Get_List_Itemdata(LST_FITST)
        EQ_D_CALC = FTG(EQ_ITEM).EQ_D * Calc_Fact("DUS", FTG(EQ_ITEM).DUS, 0)
        EQ_L_CALC = FTG(EQ_ITEM).EQ_L * Calc_Fact("LUS", FTG(EQ_ITEM).LUS, 0)
        ' EQ_R is scaled with the diameter factor, so it is stored in the fitting's DUS units.
        EQ_R_CALC = FTG(EQ_ITEM).EQ_R * Calc_Fact("DUS", FTG(EQ_ITEM).DUS, 0)
        Q_UNITS = UNIT_LST_QUS.Text
        QDAT_CNV = Calc_Fact("QUS", Q_UNITS, 0)
        Q_CALC = CVal(DAT_Q.Text) * QDAT_CNV
        PA_UNITS = UNIT_LST_PUS.Text
        PDAT_CNV = Calc_Fact("PUS", PA_UNITS, 0)
        ' Both pressures share one unit list, so one factor converts both.
        P1_CALC = CVal(DAT_PIN.Text) * PDAT_CNV
        P2_CALC = CVal(DAT_POUT.Text) * PDAT_CNV
        ' Temperature goes through Calc_T into the "R" scale rather than a plain factor, since
        ' temperature scales differ by an offset as well as a ratio.
        TS1_CNV = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_TAVG.Text))
        Z_CALC = CVal(DAT_Z.Text)
        Z_UNITS = UNIT_LST_ZUS.Text
        ' Elevation in base length units; the same value is later passed for both ends of the
        ' fitting.
        ZDAT_CNV = Z_CALC * Calc_Fact("LUS", Z_UNITS, 0)
        EQ_NO = Get_List_Itemdata(LST_FLOWEQ)

        ' Loads the base values from GP; a negative return stops here with focus sent to the Base
        ' Conditions button.
        If Get_GP_Calc_Values(GP, GP_PB, GP_TB, GP_SG, GP_MU, GP_CPCV, GP_HV, GP_PRP_FILE, GP_PATM_METHOD, Z_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", 16, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' With absolute pressure units no atmosphere is added. With method 11 the Z box holds an
        ' atmospheric pressure typed in directly, in the pressure units Set_Patm put in
        ' UNIT_LST_ZUS; otherwise it is computed from the elevation.
        If Pus_Is_Abs(PA_UNITS) <> 0 Then
            PATM = 0
        Else


            If GP_PATM_METHOD = 11 Then
                PATM = Z_CALC * Calc_Fact("PUS", Z_UNITS, 0)
            Else
                PATM = Calc_Patm(ZDAT_CNV, ZDAT_CNV, GP_PATM_METHOD)
            End If

        End If

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", 16, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        'Handle the calculation...
        Select Case CALC_ITEM

            Case 1
                str_result = "Q"
            Case 2
                str_result = "P1"
            Case 3
                str_result = "P2"
            Case Else
                MsgBox("No Item Selected For Calculation.", 16, "LantaNia Error...")
                Exit Sub
        End Select

        ' Stops without a message from this routine if the base values fail Ck_GP_Values.
        If Ck_GP_Values(GP, 1, 1, 0) = False Then Exit Sub

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", 16, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        ElseIf Q_CALC < 0 And str_result <> "Q" Then
            MsgBox("Unacceptable Flow Rate Value.", 16, "LantaNia Error...")
            DAT_Q.Focus()
            Exit Sub
        ElseIf P1_CALC < -PATM And str_result <> "P1" Then
            MsgBox("Unacceptable Inlet Pressure Value.", 16, "LantaNia Error...")
            DAT_PIN.Focus()
            Exit Sub
        ElseIf P2_CALC < -PATM And str_result <> "P2" Then
            MsgBox("Unacceptable Outlet Pressure Value.", 16, "LantaNia Error...")
            DAT_POUT.Focus()
            Exit Sub
        End If

        ' The converted temperature must be above zero on the absolute scale.
        If TS1_CNV <= 0 Then
            MsgBox("Unacceptable Flowing Temperature Value.", 16, "LantaNia Error...")
            DAT_TAVG.Focus()
            Exit Sub
        End If

        ' Both Calc_Pipe passes below take a pipe efficiency of 1 and a flowing compressibility
        ' factor (ZF) of 1.
        PIPE_EFF = 1
        FLOW_ZF = 1

        ' str_result tells Calc_Pipe which of Q_CALC, P1_CALC or P2_CALC to solve, and the display
        ' below reads that variable back. Elevation and PATM are passed twice, once for each end.
        ' A nonzero return is treated as an unusable flow equation.
        If Calc_Pipe(EQ_NO, str_result, EQ_D_CALC, EQ_L_CALC, PIPE_EFF, EQ_R_CALC, Q_CALC, P1_CALC, P2_CALC, ZDAT_CNV, ZDAT_CNV, GP_PB, GP_TB, TS1_CNV, GP_SG, GP_MU, GP_CPCV, PATM, PATM, FLOW_ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
            MsgBox("Unacceptable Pipe Flow Equation.", 16, "LantaNia Error...")
            LST_FLOWEQ.Focus()
            Exit Sub
        End If

        'Show results on screen...
        Select Case str_result

            Case "Q"
                ' Divides by the factor used on input so the result appears in the units the user
                ' chose; DEC(n) supplies the display format.
                DAT_Q.Text = Format(Q_CALC / QDAT_CNV, DEC(6).FORMAT_STR)
            Case "P1"
                DAT_PIN.Text = Format(P1_CALC / PDAT_CNV, DEC(10).FORMAT_STR)
            Case "P2"
                DAT_POUT.Text = Format(P2_CALC / PDAT_CNV, DEC(10).FORMAT_STR)
        End Select

        VEL_UNITS = UNIT_LST_VELUS.Text

        ' Velocity uses the absolute outlet pressure, P2 plus PATM; a zero equivalent diameter
        ' skips the velocity and shows 0.
        If EQ_D_CALC <> 0 Then
            VEL_CALC = Calc_Velocity(Q_CALC, EQ_D_CALC, GP_PB, P2_CALC + PATM, TS1_CNV, GP_TB, 1, 1, 0)
        Else
            VEL_CALC = 0
        End If

        'Check equiv pipe size values...
        PIPE_L_CALC = 0
        ' Find_D fills the straight pipe's inside diameter from the pipe size text. On failure
        ' only a message is shown, and drop and velocity are still displayed below.
        If Find_D(LST_PIPESIZE.Text, PIPE_OD_CALC, PIPE_WT_CALC, PIPE_D_CALC, EQ_R_CALC, 0, 0) = False Then
            MsgBox("Error Calculating Equivalent Length.", 16, "LantaNia Error...")
        Else
            ' Same equation, flow and pressures, but solving "L" over the pipe's diameter, so
            ' PIPE_L_CALC is the straight length with the fitting's pressure drop. It is shown in
            ' UNITS_PIPEL, which tracks UNIT_LST_LUS.
            If Calc_Pipe(EQ_NO, "L", PIPE_D_CALC, PIPE_L_CALC, PIPE_EFF, EQ_R_CALC, Q_CALC, P1_CALC, P2_CALC, ZDAT_CNV, ZDAT_CNV, GP_PB, GP_TB, TS1_CNV, GP_SG, GP_MU, GP_CPCV, PATM, PATM, FLOW_ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                MsgBox("Error Calculating Equivalent Length.", 16, "LantaNia Error...")
            Else
                'Calc OK - Show result...
                DAT_PIPEL.Text = Format(PIPE_L_CALC / Calc_Fact("LUS", UNITS_PIPEL.Text, 0), DEC(9).FORMAT_STR)
            End If
        End If

        'Display results...
        DH_CALC = P1_CALC - P2_CALC
        ' Drop is inlet minus outlet in the chosen units with the unit name appended; an inlet of
        ' 10 and an outlet of 8 show 2 followed by the unit.
        DAT_DP.Text = Format(DH_CALC / PDAT_CNV, DEC(10).FORMAT_STR) & " " & PA_UNITS

        ' The velocity text color comes from comparing the velocity with this limit through
        ' Set_Calc_Color.
        VEL_LIMIT = Calc_Velocity_Limit(GP_CPCV, TS1_CNV, GP_SG, 0, 0)
        DAT_VELOUT.ForeColor = Set_VB_Color(Set_Calc_Color(VEL_CALC, VEL_LIMIT, 0))
        DAT_VELOUT.Text = Format(VEL_CALC / Calc_Fact("VELUS", VEL_UNITS, 0), DEC(14).FORMAT_STR)

        ' Marks the results as current; the caption loses the asterisks that Clear_Form adds.
        CALC_DONE = 1

        CMD_CALC.Text = "Ca&lculate"

LOCAL_EXIT:

        On Error GoTo 0
        Exit Sub

' Clears the wait state, reports the failure and resumes at LOCAL_EXIT, so the handler is switched
' off before leaving.
LOCAL_ERR:

        Set_App_Wait(0)

        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", 16, "LantaNia Error...")
        Resume LOCAL_EXIT

    End Sub

    ''' <summary>
    ''' Each of the three red labels marks its own box as the unknown through Calc_Click.
    ''' </summary>
    Private Sub CALC_LBL_PIN_Click(eventSender As Object, eventArgs As EventArgs) Handles CALC_LBL_PIN.Click
        Calc_Click(CALC_LBL_PIN, DAT_PIN)
    End Sub

    Private Sub CALC_LBL_POUT_Click(eventSender As Object, eventArgs As EventArgs) Handles CALC_LBL_POUT.Click
        Calc_Click(CALC_LBL_POUT, DAT_POUT)
    End Sub

    Private Sub CALC_LBL_Q_Click(eventSender As Object, eventArgs As EventArgs) Handles CALC_LBL_Q.Click
        Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub

    ''' <summary>
    ''' Opens the base conditions editor on GP. Unless cancelled, it reloads GP, reconfigures the
    ''' elevation box for a possibly changed atmospheric method and invalidates the results.
    ''' </summary>
    Private Sub CMD_BCOND_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_BASE.Click
        Dim PA_METHOD As Short
        PA_METHOD = 0
        Set_Base_Props(PA_METHOD, GP)
        If APP_CANCEL Then Exit Sub
        PA_METHOD = 0
        Get_Base_Props(PA_METHOD, GP)
        Call Set_Patm(GP.PATM_METHOD)
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Results are cleared before solving, so a failed run leaves none from an earlier run; CALC_OK
    ''' then makes Return key presses recalculate.
    ''' </summary>
    Private Sub CMD_CALC_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CALC.Click
        Clear_Form()
        CALC_OK = 1
        Dim DM As Short
        DM = 0
        Calculate(DM)
        If OK_LIST Then CMD_NOTE.Enabled = True
    End Sub

    Private Sub CMD_CLEAR_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CLOSE.Click
        Dim response As Short

        ' MsgBox style 35 gives Yes, No and Cancel: Cancel keeps the form open, Yes saves first,
        ' No closes without saving. FormClosed still writes the ini file because CANCEL_OK is 0.
        If FILENAME <> "" And CHANGED Then

            response = MsgBox("Save Changes To Calculation File Before Closing.", 35, "LantaNia Message...")

            If response = vbCancel Then Exit Sub
            If response = vbYes Then Call Save_Data(FILENAME)

        End If

        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_CANCEL_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CANCEL.Click
        ' Closing this way skips the ini save in FormClosed.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_FIT_INFO_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_FIT_INFO.Click
        Dim CODE As Short
        CODE = Get_List_Itemdata(LST_FITST)
        ' -1 means no fitting item data is available for the current selection.
        If CODE <> -1 Then
            Show_Device(5, 0, CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", 48, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_HELP_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_HELP.Click
        ' Help is found by the form's Name.
        Show_Help_PDF(Name)
    End Sub

    Private Sub CMD_NOTE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_OPEN.Click
        ' On success, results are invalidated and CALC_OK is reset so edits don't recalculate on
        ' their own; the title shows the file name in lower case.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = False
            Me.Text = "Fitting Values - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_PIPE_INFO_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_PIPE_INFO.Click
        Dim CODE As Short
        ' The pipe index is looked up from the displayed text, not from item data as for fittings.
        CODE = Get_Pipe_Idx(LST_PIPESIZE.Text)
        If CODE <> -1 Then
            Show_Device(0, 0, CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", 48, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_PRINT_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_PRINT.Click

        ' Printing goes ahead only if the SetPrint dialog leaves APP_CANCEL unset.
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub

        Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user backs out; otherwise FILENAME is then used as the
        ' save target.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Me.Text = "Fitting Values - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_SEL_FIT_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_SEL_FIT.Click
        ' The current code is handed to the selector through a global and read back from it unless
        ' the dialog was cancelled.
        FITTING_SELECT_LAST_CODE = LST_FITST.Text
        SelectFitting.ShowDialog()
        If APP_CANCEL = 0 Then Set_List(LST_FITST, FITTING_SELECT_LAST_CODE)
    End Sub

    Private Sub CMD_SEL_PIPE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_SEL_PIPE.Click
        ' Same hand-off through a global as the fitting selector.
        PIPE_SELECT_LAST_CODE = LST_PIPESIZE.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL = 0 Then Set_List(LST_PIPESIZE, PIPE_SELECT_LAST_CODE)
    End Sub

    Private Sub DAT_LST_FITST_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles LST_FITST.SelectedIndexChanged
        Dim CODE As Short
        CODE = Get_List_Itemdata(LST_FITST)
        If CODE > -1 Then
            ' Converts from the fitting's own units to base and then to the displayed unit: an
            ' EQ_L of 3 with fitting factor a and display factor b shows 3·a/b. CK_Calc afterwards
            ' recalculates or clears.
            DAT_EQL.Text = Format(FTG(CODE).EQ_L * Calc_Fact("LUS", FTG(CODE).LUS, 0) / Calc_Fact("LUS", UNIT_LST_LUS.Text, 0), DEC(9).FORMAT_STR)
        Else
            DAT_EQL.Text = "Not Found"
        End If
        CK_Calc()
    End Sub

    Private Sub DAT_LST_FITST_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles LST_FITST.KeyPress
        ' As in every KeyPress handler here, the Return key leads to CK_Calc.
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_LST_FLOWEQ_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles LST_FLOWEQ.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_PIN_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_PIN.Enter
        ' Each data box runs Form_Got_Focus when entered.
        Form_Got_Focus(DAT_PIN)
    End Sub

    Private Sub DAT_PIN_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_PIN.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_POUT_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_POUT.Enter
        Form_Got_Focus(DAT_POUT)
    End Sub

    Private Sub DAT_POUT_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_POUT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_Q_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_Q.Enter
        Form_Got_Focus(DAT_Q)
    End Sub

    Private Sub DAT_Q_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_Q.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_TAVG_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_TAVG.Enter
        Form_Got_Focus(DAT_TAVG)
    End Sub

    Private Sub DAT_TAVG_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_TAVG.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_Z_Enter(eventSender As Object, eventArgs As EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles DAT_Z.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    ''' <summary>
    ''' When the sharing preference PREF(2) is on and the form is not cancelling, the current inputs
    ''' are published as text to SHARED_PIPE_DATA. The form is registered as the source, so another
    ''' screen can pick the values up on its first paint.
    ''' </summary>
    Private Sub CalcFitting_Deactivate(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Deactivate
        If CANCEL_OK Then Exit Sub

        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me

        Clear_Share(APPFORM(FORMNO).STYLE)

        With SHARED_PIPE_DATA

            .EQ = Get_List_Itemdata(LST_FLOWEQ)

            .TYPE = LST_FITST.Text

            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text

            'Dual P - Low/High...
            .P1 = DAT_PIN.Text
            ' Both pressures are stored; the Paint reader falls back to P1 when P2 is blank.
            .P2 = DAT_POUT.Text

            .PUS = UNIT_LST_PUS.Text

            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text

            .PA_METHOD = GP.PATM_METHOD

            .T1 = DAT_TAVG.Text
            .TUS = UNIT_LST_TUS.Text

            .LUS = UNIT_LST_LUS.Text

            .VELUS = UNIT_LST_VELUS.Text

            .CODE = LST_PIPESIZE.Text

        End With

    End Sub

    Private Sub CalcFitting_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        CALC_OK = 0
        ' BASE_BLOCK is set for the form's lifetime and cleared in FormClosed.
        BASE_BLOCK = 1
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Enable_Help_CMD(Name, CMD_HELP)
        APPFORM(FORMNO).STYLE = 1
        ' Lists are filled while FORM_LOADING is set, so their selection events don't touch the
        ' results.
        Call Make_List("EQ_FIT", LST_FLOWEQ, -1)
        Call Make_List_Prop(LST_FITST, "FITTING", -1)
        Make_List_Prop(LST_PIPESIZE, "PIPE", -1)
        Make_List_Units(UNIT_LST_LUS, "LUS", -1)
        Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' The pressure list is filled from both the PUS and PUS_ABS sets with different flags;
        ' Calculate relies on Pus_Is_Abs to tell which kind is selected.
        Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        DAT_DP.BackColor = Set_VB_Color(8454143)
        DAT_EQL.BackColor = Set_VB_Color(8454143)
        DAT_PIPEL.BackColor = Set_VB_Color(8454143)
        DAT_VELOUT.BackColor = Set_VB_Color(8454143)
        ' Shared data is applied on the first Paint rather than here.
        FIRST_PAINT = True
        FORM_LOADING = 0
    End Sub

    Private Sub CalcFitting_Paint(eventSender As Object, eventArgs As PaintEventArgs) Handles MyBase.Paint
        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                ' Ck_Shared_Form decides the action: 0 does nothing, 2 calls Set_Shared_Form, and
                ' any other value copies SHARED_PIPE_DATA field by field, skipping blanks.
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Set_Shared_Form(Me)
                    Case Else
                        With SHARED_PIPE_DATA
                            If MakeStr(.CODE) <> "" Then Set_List(LST_PIPESIZE, .CODE)
                            If .EQ Then Set_List_Itemdata(LST_FLOWEQ, .EQ)
                            If .TYPE <> "" Then Set_List(LST_FITST, .TYPE)
                            If .Q <> "" Then DAT_Q.Text = .Q
                            Set_List(UNIT_LST_QUS, .QUS)
                            'Dual P - Low/High...
                            If .P1 <> "" Then
                                DAT_PIN.Text = .P1
                                Set_List(UNIT_LST_PUS, .PUS)
                                ' The handler is called directly so UNITS_POUT follows the
                                ' pressure unit just set.
                                UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
                                If .P2 <> "" Then
                                    DAT_POUT.Text = .P2
                                Else
                                    ' A blank shared outlet pressure takes the inlet value.
                                    DAT_POUT.Text = .P1
                                End If
                            End If
                            If .Z1 <> "" Then
                                ' Set_Patm runs before the value and unit are set because it
                                ' rebuilds the Z unit list for the method.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .T1 <> "" Then
                                DAT_TAVG.Text = .T1
                                Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .LUS <> "" Then
                                Set_List(UNIT_LST_LUS, .LUS)
                                ' The direct call updates the pipe length unit label and the
                                ' equivalent length display.
                                UNIT_LST_LUS_SelectedIndexChanged(UNIT_LST_LUS, New System.EventArgs())
                            End If
                            If .VELUS <> "" Then Set_List(UNIT_LST_VELUS, .VELUS)
                        End With
                End Select
            End If

            FIRST_PAINT = False
            CHANGED = False
        End If


    End Sub

    Private Sub CalcFitting_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        If CANCEL_OK = 0 Then
            ' Unless cancelled, the inputs are written in calculation-file format to this form's
            ' ini file under FRM_INI_PATH.
            Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If
        Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0
    End Sub


    ''' <summary>
    ''' Writes one calculation in the current format: version token, PRGM_VER, the five inputs
    ''' through CVal, then fitting, flow equation item data, six unit names, pipe size, CALC_ITEM,
    ''' GP, title, project, prepared, reviewed and notes. Get_GC60 reads the same order, so any
    ''' change must be made in both. A write error stops the routine and shows a message.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        Dim IO As Short

        On Error GoTo SAVE_ERR

        IO = FreeFile()

        FileOpen(IO, FILE, OpenMode.Output)
        PrintLine(IO, VER_NO)
        PrintLine(IO, PRGM_VER)

        ' WriteLine writes delimited fields that Input reads back, while the PrintLine lines are
        ' read back whole with LineInput.
        WriteLine(IO, CVal(DAT_Q.Text))
        WriteLine(IO, CVal(DAT_PIN.Text))
        WriteLine(IO, CVal(DAT_POUT.Text))
        WriteLine(IO, CVal(DAT_TAVG.Text))
        WriteLine(IO, CVal(DAT_Z.Text))

        PrintLine(IO, LST_FITST.Text)
        PrintLine(IO, Get_List_Itemdata(LST_FLOWEQ))
        PrintLine(IO, UNIT_LST_QUS.Text)
        PrintLine(IO, UNIT_LST_PUS.Text)
        PrintLine(IO, UNIT_LST_TUS.Text)
        PrintLine(IO, UNIT_LST_ZUS.Text)
        PrintLine(IO, UNIT_LST_LUS.Text)
        PrintLine(IO, UNIT_LST_VELUS.Text)

        PrintLine(IO, LST_PIPESIZE.Text)
        PrintLine(IO, CALC_ITEM)

        Write_GP(IO, GP)

        PrintLine(IO, LOCAL_TITLE)
        PrintLine(IO, LOCAL_PROJECT)
        PrintLine(IO, LOCAL_PREPARED)
        PrintLine(IO, LOCAL_REVIEWED)
        PrintLine(IO, LOCAL_NOTES)

        FileClose(IO)
        CHANGED = False

        On Error GoTo 0
        Exit Sub

SAVE_ERR:

        Resume SAVE_FAIL

SAVE_FAIL:

        On Error Resume Next
        FileClose(IO)
        On Error GoTo 0

        MsgBox("Unable To Save Calculation File - " & FILE, 16, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' Reads the oldest format. The first token and eight values are skipped; then come the
    ''' equivalent length, the five inputs and two stored results. Unit names are converted, and the
    ''' flow equation is stored as text and mapped to a code. This format has no project, prepared
    ''' or reviewed fields, so they are cleared.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)

        Dim TMP As String = ""
        Dim COUNT As Short
        Dim VAL As Single
        Dim CODE As Short

        On Error Resume Next

        CALC_OK = 0
        Dim IO As Short = FreeFile()

        FileOpen(IO, DATAFILE, OpenMode.Input)

        Input(IO, TMP)

        For COUNT = 0 To 7
            Input(IO, VAL)
        Next COUNT

        Input(IO, VAL) : DAT_EQL.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_Q.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_PIN.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_POUT.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_TAVG.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_Z.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_DP.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_VELOUT.Text = Format(VAL, "0.##########")

        Input(IO, TMP) : Set_List(LST_FITST, TMP)
        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_LUS, TMP)
        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_QUS, TMP)
        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_PUS, TMP)

        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_TUS, TMP)
        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_ZUS, TMP)
        TMP = LineInput(IO) : CODE = Map_PipeEq_Str(TMP)
        Set_List_Itemdata(LST_FLOWEQ, CODE)
        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_VELUS, TMP)

        ' Here the unknown is numbered 0 to 2; Calc_Click then sets CALC_ITEM from the label Tag,
        ' leaving it in the 1 to 3 numbering used elsewhere.
        Input(IO, CALC_ITEM)

        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 1
                Calc_Click(CALC_LBL_PIN, DAT_PIN)
            Case 2
                Calc_Click(CALC_LBL_POUT, DAT_POUT)
        End Select

        LOCAL_TITLE = LineInput(IO)

        LOCAL_NOTES = CalcNotes.Notes_IO(IO)

        FileClose(IO)

        On Error GoTo 0

        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""

        ' Unless the form is loading, Clear_Form blanks the pressure drop and velocity just read
        ' from the file.
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Marks the results stale. CHANGED is set even while loading; the boxes, flag and caption are
    ''' reset only after loading.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        DAT_VELOUT.Text = ""
        DAT_DP.Text = ""
        DAT_PIPEL.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub

    ''' <summary>
    ''' Reads the GC50 and GC51 formats. END_READ and PA_METHOD control how many header items are
    ''' skipped: PA_METHOD+1, then END_READ-99, or none below 100. For example, PA_METHOD 2 and
    ''' END_READ 101 skip 3 and then 2 items. A nonzero VERNO means the flow equation is stored as a
    ''' number; otherwise it is text mapped by Map_PipeEq_Str.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)

        Dim TMP As String = ""
        Dim CK_UNITS As String
        Dim PA_METHOD As Short
        Dim END_READ As Short
        Dim COUNT As Short
        Dim VAL As Single
        Dim CODE As Short

        On Error Resume Next

        CALC_OK = 0

        Dim IO As Short = FreeFile()

        FileOpen(IO, DATAFILE, OpenMode.Input)

        Input(IO, TMP)
        TMP = LineInput(IO)

        Input(IO, END_READ)
        Input(IO, PA_METHOD)

        For COUNT = 0 To PA_METHOD
            Input(IO, TMP)
        Next COUNT
        For COUNT = 100 To END_READ
            Input(IO, TMP)
        Next COUNT

        Input(IO, VAL) : DAT_Q.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_PIN.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_POUT.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_TAVG.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_Z.Text = Format(VAL, "0.##########")
        Input(IO, TMP) : Set_List(LST_FITST, TMP)

        If VERNO Then
            Input(IO, CODE)
        Else
            Input(IO, TMP) : CODE = Map_PipeEq_Str(TMP)
        End If

        Set_List_Itemdata(LST_FLOWEQ, CODE)

        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_QUS, TMP)

        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_PUS, TMP)

        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_TUS, TMP)

        ' The Z unit is held back and applied after Set_Patm, because Set_Patm rebuilds that list
        ' for the atmospheric method.
        CK_UNITS = LineInput(IO) : CK_UNITS = Convert_Legacy_Units(CK_UNITS)

        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_LUS, TMP)

        TMP = LineInput(IO) : TMP = Convert_Legacy_Units(TMP)
        Set_List(UNIT_LST_VELUS, TMP)

        TMP = LineInput(IO) : Set_List(LST_PIPESIZE, TMP)

        Input(IO, CALC_ITEM)

        Select Case CALC_ITEM
            Case 1
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 2
                Calc_Click(CALC_LBL_PIN, DAT_PIN)
            Case 3
                Calc_Click(CALC_LBL_POUT, DAT_POUT)
        End Select

        ' GP is read with flag 0, and its atmospheric method then reconfigures the Z box.
        Call Read_GP_GC60(IO, GP, 0)
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(IO)
        LOCAL_PROJECT = LineInput(IO)
        LOCAL_PREPARED = LineInput(IO)
        LOCAL_REVIEWED = LineInput(IO)
        LOCAL_NOTES = CalcNotes.Notes_IO(IO)

        FileClose(IO)

        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, CK_UNITS)

        Clear_Form()

    End Sub

    ''' <summary>
    ''' Resets the values and notes and detaches the form from its file; list selections, units and
    ''' the marked unknown stay as they are.
    ''' </summary>
    Public Sub Clear_All()

        CALC_OK = 0

        DAT_Q.Text = ""
        DAT_PIN.Text = ""
        DAT_POUT.Text = ""
        DAT_TAVG.Text = ""
        DAT_Z.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Clear_Form()

        FILENAME = ""

        Me.Text = "Fitting Values..."

    End Sub

    ''' <summary>
    ''' PrintPage handler that lays out one page: headings, fitting data, operating data, results,
    ''' equivalent pipe, base properties, then notes and references.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        APP_CANCEL = 0

        Dim MSG_CODE As Short = 0
        Dim MSG_LINE As String
        Dim CALC_TITLE As String

        Dim P_PROPS As BASE_PROP_OK

        ' FIS is passed to every print helper; the closing Do_Print_Prgm call gets it negated.
        Dim FIS As Short = 1

        SKIP_DATE = 0

        PRINT_EVENT = e

        On Error GoTo NO_PRINT

        Calc_Line_Height(PRINT_EVENT)

        CALC_TITLE = FORM_TITLE & " Calculation"

        Do_Print_Title(CALC_TITLE, LOCAL_TITLE, FIS)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, FIS)
        Do_Print_Filename(FILENAME, FIS)

        Do_Print_Calc_Title(0, FIS, "")

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Fitting Data...", 0, FIS, 0)
        Do_One_Line("  Fitting Size/Type Code", LST_FITST.Text, FIS, 0)
        Do_One_Line("  Equivalent Length", DAT_EQL.Text & " " & UNIT_LST_LUS.Text, FIS, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Operating Data...", 0, FIS, 0)
        Do_One_Line("  Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, FIS, 0)
        Do_One_Line("  Inlet Pressure", DAT_PIN.Text & " " & UNIT_LST_PUS.Text, FIS, 0)
        Do_One_Line("  Outlet Pressure", DAT_POUT.Text & " " & UNIT_LST_PUS.Text, FIS, 0)
        Do_One_Line("  Average Temperature", DAT_TAVG.Text & " " & UNIT_LST_TUS.Text, FIS, 0)

        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, FIS)

        Do_One_Line("  Pipe Flow Equation", LST_FLOWEQ.Text, FIS, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, FIS, 0)
        Do_One_Line("  Pressure Drop", DAT_DP.Text, FIS, 0)
        Do_One_Line("  Outlet Velocity", DAT_VELOUT.Text & " " & UNIT_LST_VELUS.Text, FIS, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Equivalent Pipe...", 0, FIS, 0)
        Do_One_Line("  Pipe Size", LST_PIPESIZE.Text, FIS, 0)
        Do_One_Line("  Pipe Length", DAT_PIPEL.Text & " " & UNITS_PIPEL.Text, FIS, 0)

        ' One flag per base property for Print_Base_Props: CPCV, HV, ZF and Z_METHOD get 0 and the
        ' rest get 1.
        P_PROPS.PB = 1
        P_PROPS.TB = 1
        P_PROPS.V = 1
        P_PROPS.SG = 1
        P_PROPS.CPCV = 0
        P_PROPS.HV = 0
        P_PROPS.PRP = 1
        P_PROPS.PATM = 1
        P_PROPS.PATM_METHOD = 1
        P_PROPS.ZF = 0
        P_PROPS.Z_METHOD = 0

        Call Print_Base_Props(GP, P_PROPS, PATM, 0, FIS, 1)

        Do_Print_Notes_Title(FIS)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' States which value was solved only while the results are current; otherwise prints that
        ' the calculation is not completed.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case 1
                    Do_Print_Notes("The Flow Rate value was calculated.", 0, FIS, 0)
                Case 2
                    Do_Print_Notes("The Inlet Pressure value was calculated.", 0, FIS, 0)
                Case 3
                    Do_Print_Notes("The Outlet Pressure value was calculated.", 0, FIS, 0)
            End Select
        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, FIS, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("References:", 0, FIS, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, FIS, 0)
        Do_Print_Notes("Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(LST_FLOWEQ)), 0.1, FIS, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Calculation Notes:", 0, FIS, 0)

        Dim CODE As Short
        CODE = Get_List_Itemdata(LST_FITST)
        ' Prints the selected fitting's DESC from FTG when it is not blank.
        If CODE > -1 Then
            MSG_LINE = MakeStr(FTG(CODE).DESC)
            If MSG_LINE <> "" Then Do_Print_Notes("Regulator Description - " & MSG_LINE, 0.1, FIS, 0)
        End If

        Do_Print_Notes(LOCAL_NOTES, 0.1, FIS, 0)

        Call Do_Print_Prgm(-FIS)

        ' DoEvents processes pending messages, so APP_CANCEL can change before it is checked.
        System.Windows.Forms.Application.DoEvents()

        If APP_CANCEL = True Then
            MSG_CODE = -2
        Else

        End If

NEXT_PAGE:

        ' HasMorePages is always False, so output stays on a single page.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0

        Set_App_Wait(0)
        Do_Print_Msg(MSG_CODE)

        Exit Sub

NO_PRINT:

        ' Retry resumes at the statement that failed; Cancel records code -3 and jumps to
        ' NEXT_PAGE to finish.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbRetryCancel + vbExclamation, "LantaNia Error...") = vbCancel Then
            APP_CANCEL = True
            MSG_CODE = -3
            Resume NEXT_PAGE
        Else
            Resume
        End If

    End Sub

    ''' <summary>
    ''' Reconfigures the Z box for the atmospheric pressure method. Method 0 disables it. Method 11
    ''' relabels it as atmospheric pressure with absolute pressure units. Any other method uses it
    ''' as elevation with ZUS units.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim OLD_US As String
        Dim Z_UNIT_CHANGE As Short
        OLD_US = UNIT_LST_ZUS.Text
        Z_UNIT_CHANGE = 0
        ' A label starting with "A" means the box is already in atmospheric pressure mode, so its
        ' unit is kept. Otherwise the absolute counterpart of the current pressure unit is chosen
        ' through Set_Pus_Abs.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then Z_UNIT_CHANGE = 1
        Select Case PA_METHOD
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If Z_UNIT_CHANGE Then
                    Set_List(UNIT_LST_ZUS, OLD_US)
                Else
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Set_List(UNIT_LST_ZUS, OLD_US)
        End Select
    End Sub


    ''' <summary>
    ''' Recalculates if Calculate has been used since the last reset, otherwise just invalidates the
    ''' results.
    ''' </summary>
    Public Sub CK_Calc()
        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If
    End Sub

    ''' <summary>
    ''' LBL and DAT are untyped and late-bound under Option Strict Off. The marking is cleared from
    ''' all three labels and boxes, then set on the chosen pair, and CALC_ITEM takes the label's Tag
    ''' "1", "2" or "3".
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL, ByRef DAT)
        Set_Font_Underline(CALC_LBL_PIN, False)
        Set_Font_Underline(CALC_LBL_POUT, False)
        Set_Font_Underline(CALC_LBL_Q, False)
        Set_Calc_Tip_(CALC_LBL_Q, False, TT)
        Set_Calc_Tip_(CALC_LBL_PIN, False, TT)
        Set_Calc_Tip_(CALC_LBL_POUT, False, TT)
        Set_Calc(DAT_Q, False, False, TT)
        Set_Calc(DAT_PIN, False, False, TT)
        Set_Calc(DAT_POUT, False, False, TT)
        CALC_ITEM = LBL.Tag
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, False, TT)
        ' Focus moves on if it sits in the box just marked as calculated.
        If DAT.Focused Then SelectNextControl(DAT, True, True, True, True)
        Clear_Form()
    End Sub

    Private Sub LST_PIPESIZE_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles LST_PIPESIZE.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub LST_PIPESIZE_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles LST_PIPESIZE.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub


    Private Sub UNIT_LST_LUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_LUS_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged
        ' The pipe length unit label follows the length list; the fitting handler then recomputes
        ' the equivalent length and runs CK_Calc.
        UNITS_PIPEL.Text = UNIT_LST_LUS.Text
        DAT_LST_FITST_SelectedIndexChanged(LST_FITST, New System.EventArgs())
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        ' The outlet pressure unit label mirrors the pressure list, which serves both pressures.
        UNITS_POUT.Text = UNIT_LST_PUS.Text
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Reads the GC60 and GC61 formats in Save_Data order; unit names are used as stored, without
    ''' legacy conversion. A verno above 60 reads GP with flag 1.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim TMP As String = ""
        Dim CK_UNITS As String
        Dim VAL As Single
        Dim CODE As Short

        On Error Resume Next

        CALC_OK = 0

        Dim IO As Short = FreeFile()

        FileOpen(IO, DATAFILE, OpenMode.Input)

        Input(IO, TMP)
        TMP = LineInput(IO)

        Input(IO, VAL) : DAT_Q.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_PIN.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_POUT.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_TAVG.Text = Format(VAL, "0.##########")
        Input(IO, VAL) : DAT_Z.Text = Format(VAL, "0.##########")
        Input(IO, TMP) : Set_List(LST_FITST, TMP)
        Input(IO, CODE) : Set_List_Itemdata(LST_FLOWEQ, CODE)

        TMP = LineInput(IO) : Set_List(UNIT_LST_QUS, TMP)
        TMP = LineInput(IO) : Set_List(UNIT_LST_PUS, TMP)
        TMP = LineInput(IO) : Set_List(UNIT_LST_TUS, TMP)
        ' Applied to the Z list after Set_Patm has rebuilt it.
        CK_UNITS = LineInput(IO)
        TMP = LineInput(IO) : Set_List(UNIT_LST_LUS, TMP)
        TMP = LineInput(IO) : Set_List(UNIT_LST_VELUS, TMP)
        TMP = LineInput(IO) : Set_List(LST_PIPESIZE, TMP)

        Input(IO, CALC_ITEM)
        Select Case CALC_ITEM
            Case 1
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 2
                Calc_Click(CALC_LBL_PIN, DAT_PIN)
            Case 3
                Calc_Click(CALC_LBL_POUT, DAT_POUT)
        End Select

        If verno > 60 Then
            Call Read_GP_GC60(IO, GP, 1)
        Else
            Call Read_GP_GC60(IO, GP, 0)
        End If
        Call Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(IO)
        LOCAL_PROJECT = LineInput(IO)
        LOCAL_PREPARED = LineInput(IO)
        LOCAL_REVIEWED = LineInput(IO)
        LOCAL_NOTES = CalcNotes.Notes_IO(IO)

        FileClose(IO)

        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, CK_UNITS)

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Return Then CK_Calc()
    End Sub


    Private Sub UNIT_LST_TUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_VELUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Return Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Return Then CK_Calc()
    End Sub


    ''' <summary>
    ''' Any of these unit changes invalidates the results; the length and pressure lists have their
    ''' own handlers because they also update labels.
    ''' </summary>
    Private Sub UNIT_LST_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles UNIT_LST_QUS.SelectedIndexChanged,
            UNIT_LST_TUS.SelectedIndexChanged,
            UNIT_LST_VELUS.SelectedIndexChanged,
            UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub CalcFitting_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LST_FITST.Focus()
    End Sub

    ''' <summary>
    ''' Routes a file by its header token to the matching reader. It returns 1 when read, 0 for
    ''' "CANCEL" and -1 for an unknown token.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        Dim SUCCESS As Short = 0

        Select Case ver_str

            Case VER_NO
                ' The 61 or 60 passed here selects which GP reading variant Get_GC60 uses.
                Call Get_GC60(filename, 61)
            Case "GC60_FTG"
                Call Get_GC60(filename, 60)
            Case "GC51_FTG"
                Call Get_GC50(filename, 1)
            Case "GC50_FTG"
                Call Get_GC50(filename, 0)
            Case "GC40_FIT"
                Call Get_GC40(filename)
            Case "CANCEL"
                GoTo GET_OUT
            Case Else
                SUCCESS = -1
                GoTo GET_OUT
        End Select

        SUCCESS = 1

GET_OUT:

        File_Router = SUCCESS

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new instance of this screen is handed with this one to Open_Duplicate_Form.
        Dim new_frm As New CalcFitting
        Open_Duplicate_Form(Me, new_frm)
    End Sub
End Class
