Option Strict Off
Option Explicit On
''' <summary>
''' Diaphragm meter sizing screen. It reads the inputs and units from its boxes and converts them to
''' internal units. It solves for whichever of inlet pressure, differential pressure or flow rate is
''' marked as calculated, then writes the answer back in the user's units next to a rated capacity
''' adjustment factor. Nearly every edit goes through Clear_Form, so a shown result never outlives
''' the inputs that produced it.
''' </summary>
Friend Class CalcDiaphragm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Which value is solved for: 1 inlet pressure, 2 differential pressure, 3 flow rate. These
	''' match the CALC_ITEM_* constants and the Tag of the three red labels. Any other value makes
	''' Calculate refuse to run.
	''' </summary>
	Private CALC_ITEM As Short
	Private DETAIL As String
	Private CALC_FILE As String
	''' <summary>
	''' Nonzero from Load until the first Paint, which imports shared data once and then clears it.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	''' <summary>
	''' Set to 1 by the Calculate button and the table menu, and to 0 by load, open, clear and the
	''' file readers. CK_Calc reruns the calculation on Enter only while it is set.
	''' </summary>
	Private CALC_OK As Short
	''' <summary>
	''' Atmospheric pressure from the last Calculate, in the internal pressure unit. It is zero when
	''' the inlet pressure unit is absolute. Print_Handler hands it to Print_Base_Props.
	''' </summary>
	Private PATM As Single
	''' <summary>
	''' Base and flowing compressibility from the last Calculate. They are either typed in (Z method
	''' 11) or computed by Calc_ZF.
	''' </summary>
	Private ZF, ZB As Single
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	''' <summary>
	''' Nonzero only after a full, successful Calculate. Clear_Form resets it, and the report prints
	''' "Calculation Not Completed" while it is zero.
	''' </summary>
	Private CALC_DONE As Short
	''' <summary>
	''' Set to 1 only by Cancel. It stops Deactivate from sharing values and stops FormClosed from
	''' writing the .ini file.
	''' </summary>
	Private CANCEL_OK As Short
	''' <summary>
	''' Reset to 0 at the start of each Calculate and passed to Calc_ZF. The report adds a warning
	''' line when it is nonzero.
	''' </summary>
	Private IGNORED As Short 'Used As Flag To Indicate User Wants To Set Control To Calculated Value
	Private ROE, ROESTP As Single
	Private FRM_INI_PATH As String
	''' <summary>
	''' Nonzero during Load, so list set-up events that reach Clear_Form only mark the form changed.
	''' </summary>
	Private FORM_LOADING As Short
	''' <summary>
	''' Set by Clear_Form; cleared by the first Paint, an open and a save. Close offers to save only
	''' when this is set and a file name is known.
	''' </summary>
	Private CHANGED As Short
	''' <summary>
	''' Late-bound handle to the CalcTable window opened by the table menu. Every close call on it
	''' is wrapped in Try, because it may be Nothing or already closed.
	''' </summary>
	Private form_calc_table As Object
	''' <summary>
	''' Base gas properties for this screen. They are filled by the base conditions dialog or a
	''' loaded file, read by Calculate, and written to saved files by Write_GP.
	''' </summary>
	Private GP As BASE_PROP
	Private calc_msg As String = ""
	Private Const CALC_ITEM_P As Short = 1
	Private Const CALC_ITEM_DP As Short = 2
	Private Const CALC_ITEM_Q As Short = 3
	''' <summary>
	''' Tag written as the first line of every saved file; File_Router matches it to pick the
	''' current reader.
	''' </summary>
	Private Const VER_NO As String = "GC61_DPM"
	''' <summary>
	''' Index of this screen in APPFORM, and the number compared by the data sharing routines.
	''' </summary>
	Private Const FORMNO As Short = 56
	Private Const FORM_TITLE As String = "Diaphragm Meter Values"
	Private Const FILE_EXT As String = "dpm"

    ''' <summary>
    ''' Solves for the marked item. With calc_type 0 it runs the solver and fills the boxes; with
    ''' calc_type 1 it copies the same converted inputs into the calc_tbl_* globals and opens a
    ''' CalcTable window instead. Inputs are multiplied by Calc_Fact factors and gauge pressure is
    ''' made absolute by adding PATM. Results are divided by the same factors before display, so the
    ''' answer appears in whatever units are selected.
    ''' </summary>
    Private Sub Calculate(ByRef calc_type As Short)
        Dim CALC_ITEM_STR As String
        Dim CALC_METHOD As Short
        Dim LOCAL_METER_IDX As Short

        Dim CP_UNITS As String
        Dim DP_UNITS As String
        Dim Q_UNITS As String
        Dim Z_UNITS As String
        Dim CT_UNITS As String
        Dim PRP_FILE As String = ""

        Dim P_CONV As Single
        Dim DP_CONV As Single
        Dim Q_CONV As Single

        Dim FLOW_RATE As Double
        Dim CONV_ELEVATION As Single

        Dim CPM_VALUE As Single
        Dim CDP_VALUE As Single

        Dim FLOW_TEMPERATURE As Single
        Dim CAPACITY_FACTOR As Single
        Dim ELEVATION As Single
        Dim OLD_ABS_PRESSURE As Double
        Dim ITER_COUNTER As Short

        Dim CB_PRESSURE As Single
        Dim CB_TEMPERATURE As Single
        Dim SG_TOTAL As Single
        Dim MU As Single
        Dim CPCV As Single
        Dim HV As Single
        Dim PA_METHOD As Short
        Dim Z_METHOD As Short

        ' Reset here so a violation ignored in an earlier run does not carry into this run's
        ' report.
        IGNORED = 0

        ' Any runtime error from here on, such as a failed conversion of typed text, goes to
        ' Input_Data_Error, which reports it and leaves through Calc_Exit.
        On Error GoTo Input_Data_Error

        ' A negative item data value means the meter box text matches no listed meter.
        LOCAL_METER_IDX = Get_List_Itemdata(DAT_LST_METER)

        If LOCAL_METER_IDX < 0 Then
            MsgBox("Unacceptable Meter Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Sub
        End If

        ' Each value is scaled by its unit factor. For example, if the selected unit had a factor
        ' of 2, a typed 5 would enter the solver as 10, and the result is divided by the same
        ' factor on the way out.
        CP_UNITS = UNIT_LST_PUS.Text
        P_CONV = Calc_Fact("PUS", CP_UNITS, 0)
        CPM_VALUE = CVal(DAT_P.Text) * P_CONV
        DP_UNITS = UNIT_LST_DPUS.Text
        DP_CONV = Calc_Fact("PUS", DP_UNITS, 0)
        CDP_VALUE = CVal(DAT_DP.Text) * DP_CONV
        Q_UNITS = UNIT_LST_QUS.Text
        Q_CONV = Calc_Fact("QUS", Q_UNITS, 0)
        FLOW_RATE = CVal(DAT_Q.Text) * Q_CONV

        ' DAT_Z holds an elevation, or an atmospheric pressure under atmospheric method 11.
        ' CONV_ELEVATION is that entry converted as a length.
        Z_UNITS = UNIT_LST_ZUS.Text
        ELEVATION = CVal(DAT_Z.Text)
        CONV_ELEVATION = ELEVATION * Calc_Fact("LUS", Z_UNITS, 0)

        ' Get_GP_Calc_Values unpacks GP into base pressure, base temperature, total specific
        ' gravity, the atmospheric pressure and Z methods, and related values. A negative return
        ' means the base conditions cannot be used.
        If Get_GP_Calc_Values(GP, CB_PRESSURE, CB_TEMPERATURE, SG_TOTAL, MU, CPCV, HV, PRP_FILE, PA_METHOD, Z_METHOD, 0) < 0 Then
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' With an absolute unit the entered pressure is already absolute, so no offset is added.
        ' Otherwise method 11 takes the typed value as the atmospheric pressure itself, converted
        ' with the pressure factor of the unit chosen in the elevation unit box. Any other method
        ' derives it from the converted elevation.
        If Pus_Is_Abs(CP_UNITS) Then
            PATM = 0
        Else
            If PA_METHOD = 11 Then
                PATM = ELEVATION * Calc_Fact("PUS", Z_UNITS, 0)
            Else
                PATM = Calc_Patm(CONV_ELEVATION, CONV_ELEVATION, PA_METHOD)
            End If
        End If

        ' From here on CPM_VALUE is absolute. For example, gauge 10 with PATM of, say, 14.7 (both
        ' in internal units) becomes 24.7. The offset is removed again before an inlet pressure
        ' result is shown.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        Else
            CPM_VALUE = CPM_VALUE + PATM
        End If

        CT_UNITS = UNIT_LST_TUS.Text
        ' Calc_T converts the flowing temperature to the "R" scale; a result of zero or below is
        ' rejected further down.
        FLOW_TEMPERATURE = Calc_T(CT_UNITS, "R", CVal(DAT_TF.Text))

        ' The method item data is 3, 2 or 1, as added in Load, and Calc_Diaphragm receives it
        ' unchanged.
        CALC_METHOD = Get_List_Itemdata(LST_METHOD)

        If CALC_METHOD < 0 Then
            MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If

        ' CALC_ITEM_STR is the text code Calc_Diaphragm takes for the solved item.
        Select Case CALC_ITEM

            Case 1
                CALC_ITEM_STR = "P"

            Case 2
                CALC_ITEM_STR = "DP"

            Case 3
                CALC_ITEM_STR = "Q"

            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub

        End Select

        ' Each known input must be positive. The item being solved for is exempt, because its box
        ' may be blank or hold a stale number.
        If CDP_VALUE <= 0 And CALC_ITEM <> CALC_ITEM_DP Then
            MsgBox("Unacceptable Differential Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_DP.Focus()
            Exit Sub
        End If

        If FLOW_RATE <= 0 And CALC_ITEM <> CALC_ITEM_Q Then
            MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
            Exit Sub
        End If

        ' The checks run in order and stop at the first failure, focusing the box to correct. The
        ' last one requires the absolute inlet pressure to be at least the differential, so that
        ' inlet minus differential is not negative.
        If FLOW_TEMPERATURE <= 0 Then
            MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_TF.Focus()
            Exit Sub

        ElseIf CPM_VALUE < 0 And CALC_ITEM <> CALC_ITEM_P Then
            MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub

        ElseIf PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub

        ElseIf CPM_VALUE < CDP_VALUE And CALC_ITEM <> CALC_ITEM_P And CALC_ITEM <> CALC_ITEM_DP Then
            MsgBox("Unacceptable Differential Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_DP.Focus()
            Exit Sub

        End If

        ' Only an inlet pressure solve loops. Each pass re-evaluates the flowing compressibility
        ' at the last solved pressure, and the loop stops when the pressure moves less than P_TOL.
        ' ITER_COUNTER starts at 0 and the loop ends once a non-converged pass sees 10, so there
        ' are at most 11 solver calls. Other items leave after one pass.
        OLD_ABS_PRESSURE = CPM_VALUE
        ITER_COUNTER = 0

        Do

            ' Z method 11 takes both factors as typed, and entries of zero or below are rejected.
            If Z_METHOD = 11 Then

                ZB = CVal(DAT_ZB.Text)
                ZF = CVal(DAT_ZF.Text)

                If ZB <= 0 Then
                    MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_ZB.Focus()
                    Exit Sub
                ElseIf ZF <= 0 Then
                    MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_ZF.Focus()
                    Exit Sub
                End If

            Else

                ' Base compressibility is evaluated at base pressure and base temperature, so it
                ' is the same on every pass.
                ZB = Calc_ZF(Z_METHOD, CB_PRESSURE, PATM, CB_PRESSURE, CB_TEMPERATURE, SG_TOTAL, CB_TEMPERATURE, PRP_FILE, ROE, IGNORED, 0, 1)

                ' Zero from Calc_ZF means the chosen Z method is not supported here, and the run
                ' is abandoned. A negative value means the evaluation failed, and unity is used
                ' with a warning.
                If ZB = 0 Then
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo Calc_Exit
                ElseIf ZB < 0 Then
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZB = 1
                End If

                ' On the first inlet pressure pass the inlet pressure is still unknown, so unity
                ' is used. Later passes use the pressure from the previous solve.
                If CALC_ITEM = CALC_ITEM_P And ITER_COUNTER = 0 Then
                    ZF = 1
                Else
                    ZF = Calc_ZF(Z_METHOD, CPM_VALUE, PATM, CB_PRESSURE, CB_TEMPERATURE, SG_TOTAL, FLOW_TEMPERATURE, PRP_FILE, ROE, IGNORED, 0, 1)
                End If

                If ZF < 0 Then
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZF = 1
                End If

            End If

            ' Table mode stops here on the first pass, before any solve. The menu that sends
            ' calc_type 1 is enabled only while flow rate is the calculated item.
            If calc_type = 1 Then

                calc_tbl_diaph_mtr_idx = LOCAL_METER_IDX
                calc_tbl_diaph_z1 = CONV_ELEVATION
                calc_tbl_tf = FLOW_TEMPERATURE
                calc_tbl_sg = SG_TOTAL
                calc_tbl_pb = CB_PRESSURE
                calc_tbl_tb = CB_TEMPERATURE
                calc_tbl_zb = ZB
                calc_tbl_zf = 1
                calc_tbl_patm = PATM
                calc_tbl_diaph_size_type = DAT_LST_METER.Text
                calc_tbl_calc_method = CALC_METHOD
                calc_tbl_calc_method_str = MakeStr(LST_METHOD.Text)
                calc_tbl_gp = GP
                calc_table_idx = CALC_TABLE_DIAPH

                If Pus_Is_Abs(UNIT_LST_PUS.Text) Then
                    calc_tbl_units_are_abs = True
                Else
                    calc_tbl_units_are_abs = False
                End If

                ' A new CalcTable window is created on every request. The older one has already
                ' been closed by Clear_Form, which the menu handler calls first.
                form_calc_table = New CalcTable
                form_calc_table.show()

                GoTo Calc_Exit

            End If

            ' Calc_Diaphragm solves in place: the solved quantity is read back from the same
            ' variable that was passed in (CPM_VALUE, CDP_VALUE or FLOW_RATE). CAPACITY_FACTOR
            ' receives the capacity adjustment factor. Zero means success, and -1 and -2 are the
            ' specific failures reported below.
            Select Case Calc_Diaphragm(CALC_METHOD, CALC_ITEM_STR, LOCAL_METER_IDX, CPM_VALUE, CDP_VALUE, FLOW_RATE, FLOW_TEMPERATURE, SG_TOTAL, CB_PRESSURE, CB_TEMPERATURE, ZB, ZF, CAPACITY_FACTOR, 1)

                Case 0
                    'Do Nothing Just Continue

                Case -1
                    MsgBox("Calculation Error - The Frictional Pressure Loss Exceeds The Specified Differential Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub

                Case -2
                    MsgBox("Calculation Error - Negative Inlet Pressure Calculated. Invalid Differential Pressure Or Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub

                Case Else
                    MsgBox("Calculation Error.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub

            End Select

            Select Case CALC_ITEM

                Case CALC_ITEM_P
                    ' On convergence the atmospheric offset is removed and the pressure is
                    ' converted back to the selected unit before display.
                    If System.Math.Abs(CPM_VALUE - OLD_ABS_PRESSURE) < P_TOL Then
                        CPM_VALUE = CPM_VALUE - PATM
                        DAT_P.Text = Format(CPM_VALUE / P_CONV, DEC(10).FORMAT_STR)
                        Exit Do
                    ElseIf ITER_COUNTER >= 10 Then
                        MsgBox("Calculation Error - The Inlet Pressure Calculation Did Not Converge.", MsgBoxStyle.Critical, "LantaNia Error...")
                        Exit Sub
                    End If

                    OLD_ABS_PRESSURE = CPM_VALUE
                    ITER_COUNTER = ITER_COUNTER + 1

                Case CALC_ITEM_DP
                    ' Differential pressure and flow rate need one pass, because the flowing
                    ' compressibility was already computed from the known inlet pressure.
                    DAT_DP.Text = Format(CDP_VALUE / DP_CONV, DEC(10).FORMAT_STR)
                    Exit Do

                Case CALC_ITEM_Q
                    DAT_Q.Text = Format(FLOW_RATE / Q_CONV, DEC(6).FORMAT_STR)
                    Exit Do

                Case Else
                    Exit Do

            End Select

        Loop

        ' Reached only when the loop exits normally. The button caption loses its asterisks to
        ' show the result is current.
        DAT_CALC.Text = Format(CAPACITY_FACTOR, DEC(37).FORMAT_STR)
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

Calc_Exit:

        On Error GoTo 0
        Exit Sub

' Set_App_Wait(0) restores the normal state before the message. Resume Calc_Exit leaves the
' handler so the On Error reset runs.
Input_Data_Error:

        Call Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume Calc_Exit

    End Sub

    ''' <summary>
    ''' Marks which item is solved for. All three labels, tips and boxes are first reset to the
    ''' input style, then the chosen pair is underlined and styled as calculated. CALC_ITEM is taken
    ''' from the label's Tag ("1", "2" or "3"), which converts implicitly because Option Strict is
    ''' off. Focus moves off the chosen box so the user is not left typing into an output.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As System.Windows.Forms.TextBox)


        Call Set_Font_Underline(CALC_LBL_P, 0)
        Call Set_Font_Underline(CALC_LBL_DP, 0)
        Call Set_Font_Underline(CALC_LBL_Q, 0)

        Call Set_Calc_Tip_(CALC_LBL_P, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_DP, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_Q, 0, TT)

        Call Set_Calc(DAT_P, 0, 0, TT)
        Call Set_Calc(DAT_DP, 0, 0, TT)
        Call Set_Calc(DAT_Q, 0, 0, TT)

        CALC_ITEM = LBL.Tag

        Call Set_Font_Underline(LBL, 1)

        Call Set_Calc_Tip_(LBL, 1, TT)
        Call Set_Calc(DAT, 1, 0, TT)

        If DAT.Focused Then Call Me.SelectNextControl(DAT, True, True, True, True)

        ' Changing the solved item invalidates any shown result and closes an open table.
        Call Clear_Form()

        ' The table of results is offered only for flow rate, matching the table branch in
        ' Calculate.
        Select Case CALC_ITEM

            Case CALC_ITEM_Q

                MENU_CALC_TABLE.Enabled = True

            Case Else

                MENU_CALC_TABLE.Enabled = False

        End Select

    End Sub

    Private Sub CALC_LBL_DP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_DP.Click
        Call Calc_Click(CALC_LBL_DP, DAT_DP)
    End Sub

    Private Sub CALC_LBL_P_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P.Click
        Call Calc_Click(CALC_LBL_P, DAT_P)
    End Sub

    Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
        Call Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub

    ''' <summary>
    ''' Set_Base_Props shows the base conditions for editing. Only when it ends with APP_CANCEL at 0
    ''' are the values taken back into GP and the atmospheric pressure and compressibility controls
    ''' reconfigured for the chosen methods.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        'Check Current Base Values...
        Call Set_Base_Props(0, GP)

        If APP_CANCEL = 0 Then

            'Get Base Values...
            Call Get_Base_Props(0, GP)

            'Set Patm Routine...
            Call Set_Patm(GP.PATM_METHOD)

            'Set Z Routine...
            Call Set_ZF(GP.Z_METHOD)

            'Clear The Form...
            Call Clear_Form()

        End If

        ' Any open results table is closed whether or not the dialog was cancelled.
        Try
            form_calc_table.close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clear_Form runs first so a failed calculation leaves no old result. CALC_OK then arms
    ''' recalculation on Enter.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Call Clear_Form()
        CALC_OK = 1
        Call Calculate(0)
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub

    ''' <summary>
    ''' The prompt appears only for a named file with changes. Cancel keeps the form open, and No
    ''' closes without writing the file. Either way CANCEL_OK is 0, so FormClosed still stores the
    ''' values in the .ini file.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        'Save The Current Values If Needed...
        If CALC_FILE <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Call Save_Data(CALC_FILE)
            End Select
        End If

        'Finish...
        CANCEL_OK = 0
        Me.Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF((Me.Name))
    End Sub

    ''' <summary>
    ''' The meter's item data is the code passed to Show_Device. A value of -1 means the typed text
    ''' matches no listed meter.
    ''' </summary>
    Private Sub CMD_METER_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_METER_INFO.Click

        Dim MSIZTYP As Short

        'Set Some Variables...
        MSIZTYP = Get_List_Itemdata(DAT_LST_METER)

        If MSIZTYP <> -1 Then
            Call Show_Device(7, 0, MSIZTYP, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' On success the result box is cleared, CALC_OK is dropped so Enter does not recalculate
        ' until Calculate is pressed, and the caption shows CALC_FILE in lower case.
        If Get_File(Me, 1, CALC_FILE, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Me.Text = "Diaphragm Meter Values - " & LCase(CALC_FILE) & "..."
        End If
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        ' SetPrint is shown modally. If it leaves APP_CANCEL set, nothing is printed.
        SetPrint.ShowDialog()

        If APP_CANCEL Then Exit Sub 'Act On Cancel...

        Call Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user backs out. Otherwise the data are written to
        ' CALC_FILE and the caption shows its name.
        If File_IO(2, FILE_EXT, CALC_FILE, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(CALC_FILE)
            Me.Text = "Diaphragm Meter Values - " & LCase(CALC_FILE) & "..."
        End If
    End Sub

    ''' <summary>
    ''' The selector reads the current code and list name from the MTR_SELECT_* globals and returns
    ''' the chosen code in MTR_SELECT_LAST_CODE. That code is applied to the meter box unless the
    ''' dialog was cancelled.
    ''' </summary>
    Private Sub CMD_SEL_METER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_METER.Click

        'Select A Meter - Apply Size/Type Property...
        MTR_SELECT_LAST_CODE = DAT_LST_METER.Text
        MTR_SELECT_STYLE = 0
        MTR_SELECT_STR = "METER_D"

        SelectMeter.ShowDialog()

        If APP_CANCEL Then Exit Sub 'Act On Cancel...

        Call Set_List(DAT_LST_METER, MTR_SELECT_LAST_CODE)

    End Sub

    ''' <summary>
    ''' Every input box and list follows the same pair of handlers: Form_Got_Focus on entry, and
    ''' Form_Key_Press_Clear on a key press. A return of 13 (Enter) from Form_Key_Press_Clear hands
    ''' over to CK_Calc.
    ''' </summary>
    Private Sub DAT_DP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DP.Enter
        Call Form_Got_Focus(DAT_DP)
    End Sub

    Private Sub DAT_DP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DP.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' Picking another meter invalidates the shown factor.
    ''' </summary>
    Private Sub DAT_LST_METER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_METER.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_LST_METER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_METER.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        Call Form_Got_Focus(DAT_P)
    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        Call Form_Got_Focus(DAT_Q)
    End Sub

    Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TF.Enter
        Call Form_Got_Focus(DAT_TF)
    End Sub

    Private Sub DAT_TF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TF.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        Call Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_ZB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZB.Enter
        Call Form_Got_Focus(DAT_ZB)
    End Sub

    Private Sub DAT_ZB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZF.Enter
        Call Form_Got_Focus(DAT_ZF)
    End Sub

    Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' When sharing is enabled, leaving this form publishes its raw box texts, units and method
    ''' codes in SHARED_METER_DATA. It also records this form in SHARED_FORMNO and SHARED_FORM so
    ''' another screen can pick the values up. A close by Cancel skips this.
    ''' </summary>
    Private Sub CalcMeter_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        If CANCEL_OK Then Exit Sub

        If PREF(PREF_IDX_SHARE_DATA) Then 'Check Sharing Preference...

            SHARED_FORMNO = FORMNO
            SHARED_FORM = Me

            Call Clear_Share(APPFORM(FORMNO).STYLE)

            With SHARED_METER_DATA

                .TYPE = 0

                'Set Values to Share...
                .P = DAT_P.Text
                .PUS = UNIT_LST_PUS.Text

                .DP = DAT_DP.Text
                .DPUS = UNIT_LST_DPUS.Text

                .Q = DAT_Q.Text
                .QUS = UNIT_LST_QUS.Text

                .Z = DAT_Z.Text
                .ZUS = UNIT_LST_ZUS.Text

                .PA_METHOD = GP.PATM_METHOD

                .TF = DAT_TF.Text
                .TUS = UNIT_LST_TUS.Text

                ' The compressibility factors are written only when their boxes are visible, which
                ' is under Z method 11. A receiving Paint copies them only when .ZB is not empty.
                If DAT_ZB.Visible Then
                    .ZB = DAT_ZB.Text
                    .ZF = DAT_ZF.Text
                End If

                .Z_METHOD = GP.Z_METHOD

            End With

        End If

    End Sub

    ''' <summary>
    ''' Dividing KeyData by &amp;H10000 leaves the modifier bits, where Shift is 1, Control 2 and
    ''' Alt 4. So only Ctrl+D with no other modifier, and a non-empty temperature box, shows the
    ''' DETAIL text. KeyPreview is on, so the form sees keys before its controls do.
    ''' </summary>
    Private Sub CalcMeter_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift <> 2 Then Exit Sub
        If KeyCode <> System.Windows.Forms.Keys.D Then Exit Sub
        If DAT_TF.Text = "" Then Exit Sub

        MsgBox(DETAIL, MsgBoxStyle.Information, "Detailed Calculation Values.")

    End Sub

    ''' <summary>
    ''' FORM_LOADING stays 1 for the whole set-up, so list events that call Clear_Form only flag a
    ''' change.
    ''' </summary>
    Private Sub CalcMeter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'Clear The calculation Done Flag...
        CALC_OK = 0

        'Set The Base Block Flag...
        BASE_BLOCK = 1

        'Set Z Factor As Double-Check...
        ZF = 1

        'Set Form Loading Flag...
        FORM_LOADING = 1

        'Clear The calculation Done Flag...
        CALC_DONE = 0

        'Set The calc Button Caption...
        CMD_CALC.Text = "*** Ca&lculate ***"

        'Center The Form...
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        'Check & Enable The Help Button...
        Call Enable_Help_CMD(Me.Name, CMD_HELP)

        'Save the form's style...
        APPFORM(FORMNO).STYLE = 5

        'Set Up Meter List Boxes...
        Call Make_List_Prop(DAT_LST_METER, "METER_D", -1)

        'Set Up Units Boxes...
        Call Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' Filling the inlet pressure list from both "PUS" and "PUS_ABS" lets it offer gauge and
        ' absolute units. That is why Calculate tests Pus_Is_Abs before adding PATM.
        Call Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        Call Make_List_Units(UNIT_LST_DPUS, "PUS", -1)
        Call Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        Call Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)
        Call Make_List_Units(UNIT_LST_TUS, "TUS", -1)

        'Set up equation style lists...
        With LST_METHOD
            .Items.Clear()
            ' The item data 3, 2, 1 is the method code passed to Calc_Diaphragm and matched in
            ' Print_Handler's references. It does not follow list order.
            .Items.Add(New LISTITEM("GRI/SWRI Diaphragm Meter Sizing", 3))
            .Items.Add(New LISTITEM("Rockwell Diaphragm Meter Sizing", 2))
            .Items.Add(New LISTITEM("Sprague Diaphragm Meter Sizing", 1))
        End With

        'Set Up Number Formats...
        DEC(37).FORMAT_STR = Set_Dec(3)

        'Initialize The Form...
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        'Set Backgrounds...
        DAT_CALC.BackColor = Set_VB_Color(8454143)

        'Set First Paint Flag...
        FIRST_PAINT = -1

        'Clear The Form Loading Flag...
        FORM_LOADING = 0

    End Sub

    ''' <summary>
    ''' Runs on every repaint, but only the first one imports shared values. It also clears CHANGED
    ''' that one time.
    ''' </summary>
    Private Sub CalcMeter_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim FORM_PTR As System.Windows.Forms.Form

        'Set Focus On First Paint & Do Calculation If Needed...
        If FIRST_PAINT Then

            If PREF(PREF_IDX_SHARE_DATA) Then 'Check Sharing Preference...

                ' Ck_Shared_Form returns 0 when nothing is shared, and 2 when the shared data came
                ' from this same form, which is then handed to Set_Shared_Form. Any other value
                ' copies the non-empty fields of SHARED_METER_DATA into the boxes.
                Select Case Ck_Shared_Form(FORMNO)

                    Case SHARE_FORMNO.NONE
                        'No Data Shared...
                        'Do Nothing

                    Case SHARE_FORMNO.SAME
                        'Data From This Form Shared...
                        FORM_PTR = Me
                        Call Set_Shared_Form(FORM_PTR)

                    Case Else

                        'Set Initial Form Values...
                        With SHARED_METER_DATA

                            If .P <> "" Then
                                DAT_P.Text = .P
                                Call Set_List(UNIT_LST_PUS, .PUS)
                            End If

                            If .DP <> "" Then
                                DAT_DP.Text = .DP
                                Call Set_List(UNIT_LST_DPUS, .DPUS)
                            End If

                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                Call Set_List(UNIT_LST_QUS, .QUS)
                            End If

                            If .Z <> "" Then
                                ' Set_Patm runs before the value and unit are placed, because it
                                ' rebuilds the elevation unit list for the sharer's atmospheric
                                ' method, which this form's base conditions take too.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z
                                Call Set_List(UNIT_LST_ZUS, .ZUS)
                            End If

                            If .TF <> "" Then
                                DAT_TF.Text = .TF
                                Call Set_List(UNIT_LST_TUS, .TUS)
                            End If

                            If .ZB <> "" Then
                                ' Likewise, Set_ZF shows the compressibility boxes for method 11
                                ' before they are filled.
                                Call Set_ZF(.Z_METHOD)
                                DAT_ZB.Text = .ZB
                                DAT_ZF.Text = .ZF
                            End If

                        End With

                End Select

            End If

            FIRST_PAINT = 0

            'Clear The Changed Flag...
            CHANGED = 0
        End If


    End Sub

    ''' <summary>
    ''' Unless the form was closed by Cancel, the current inputs are saved to an .ini file under
    ''' FRM_INI_PATH, the folder passed to Form_Initialize at load, in the Save_Data layout. The
    ''' position is always saved, and BASE_BLOCK, set to 1 at load, is released.
    ''' </summary>
    Private Sub CalcMeter_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim FILE As String 'File Save Path

        If CANCEL_OK = 0 Then

            'Save Initial Values...
            FILE = FRM_INI_PATH & Me.Name & ".ini"
            Call Save_Data(FILE)

        End If

        'Save the form's position...
        Call Save_Form(Me, FORMNO, 0, 1)

        'Done With Base Values Now Available...
        BASE_BLOCK = 0

        Try
            form_calc_table.close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes the layout that Get_GC60 reads back. It holds two header lines (VER_NO and PRGM_VER),
    ''' the seven numeric inputs via WriteLine, and the five unit names, meter, method and CALC_ITEM
    ''' via PrintLine. Then come GP via Write_GP and the title, project, prepared, reviewed and
    ''' notes lines. Any change here must be matched in Get_GC60, or saved files will be read into
    ''' the wrong fields.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        Dim OUTFILE As Short

        ' A failed open or write is reported in a message, and the file is closed.
        On Error GoTo Save_Error

        OUTFILE = FreeFile()

        FileOpen(OUTFILE, FILE, OpenMode.Output)

        PrintLine(OUTFILE, VER_NO)
        PrintLine(OUTFILE, PRGM_VER)

        ' Numbers pass through CVal first, so the file holds numeric values rather than box text.
        WriteLine(OUTFILE, CVal(DAT_P.Text))
        WriteLine(OUTFILE, CVal(DAT_DP.Text))
        WriteLine(OUTFILE, CVal(DAT_Q.Text))
        WriteLine(OUTFILE, CVal(DAT_Z.Text))
        WriteLine(OUTFILE, CVal(DAT_TF.Text))
        WriteLine(OUTFILE, CVal(DAT_ZB.Text))
        WriteLine(OUTFILE, CVal(DAT_ZF.Text))

        PrintLine(OUTFILE, UNIT_LST_PUS.Text)
        PrintLine(OUTFILE, UNIT_LST_DPUS.Text)
        PrintLine(OUTFILE, UNIT_LST_QUS.Text)
        PrintLine(OUTFILE, UNIT_LST_ZUS.Text)
        PrintLine(OUTFILE, UNIT_LST_TUS.Text)

        PrintLine(OUTFILE, DAT_LST_METER.Text)
        PrintLine(OUTFILE, LST_METHOD.Text)

        PrintLine(OUTFILE, CALC_ITEM)

        Call Write_GP(OUTFILE, GP)

        PrintLine(OUTFILE, LOCAL_TITLE)
        PrintLine(OUTFILE, LOCAL_PROJECT)
        PrintLine(OUTFILE, LOCAL_PREPARED)
        PrintLine(OUTFILE, LOCAL_REVIEWED)
        PrintLine(OUTFILE, LOCAL_NOTES)

        FileClose(OUTFILE)
        CHANGED = 0

        On Error GoTo 0

        Exit Sub

Save_Error:

        MsgBox("Unable To Save File " & LCase(FILE) & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume Save_Close

Save_Close:

        On Error Resume Next
        FileClose(OUTFILE)
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Called after almost every edit. It marks the form changed and, outside Load, empties the
    ''' factor box, clears CALC_DONE, restores the starred button caption and closes any results
    ''' table.
    ''' </summary>
    Public Sub Clear_Form()

        'Set the "changed" flag...
        CHANGED = 1

        ' During Load only the changed flag is set.
        If FORM_LOADING Then Exit Sub

        DAT_CALC.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        Try
            form_calc_table.close()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Draws one report page by advancing PRINT_Y through the shared print helpers. The page holds
    ''' the title and project block, the method, the meter inputs as shown in the boxes with their
    ''' units, the factor and the base properties. Then come notes on which item was calculated,
    ''' references for the chosen methods, and the user's notes. HasMorePages is always set False,
    ''' so the report is a single page.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        Dim PRINTER_STATUS As Short = 0
        Dim BASE_PARAM As BASE_PROP_OK
        Dim TEMP_MSG As String
        Dim CF_MM As Short = 1

        ' Reset so a cancel from an earlier print does not carry over.
        APP_CANCEL = 0

        'Indicate Not To Print The Date & Time At Bottom Of Page By Default...
        SKIP_DATE = 0

        'Do Header & Check Print Margins...
        PRINT_EVENT = e

        'Calculate Some Basic Line Heights...
        On Error GoTo PRINTER_ERROR

        Call Calc_Line_Height(PRINT_EVENT)

        'Print Title...
        Call Do_Print_Title("Diaphragm Meter Values Calculation", LOCAL_TITLE, CF_MM)

        'Print Project Information...
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, CF_MM)

        'Print Filename...
        Call Do_Print_Filename(CALC_FILE, CF_MM)

        'Print Calculation Title...
        Call Do_Print_Calc_Title(0, CF_MM, "")

        'Space Down 1 Line...
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'Print Calculation Method...
        Call Do_One_Line("Calculation Method", LST_METHOD.Text, CF_MM, 0)

        'Space Down 1 Line...
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Meter Data...", 0, CF_MM, 0)
        Call Do_One_Line("  Meter Size/Type Code", DAT_LST_METER.Text, CF_MM, 0)
        Call Do_One_Line("  Inlet Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, CF_MM, 0)
        Call Do_One_Line("  Differential Pressure", DAT_DP.Text & " " & UNIT_LST_DPUS.Text, CF_MM, 0)
        Call Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, CF_MM, 0)
        Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, CF_MM)
        Call Do_One_Line("  Gas Flowing Temperature", DAT_TF.Text & " " & UNIT_LST_TUS.Text, CF_MM, 0)

        'If The Variable Base Is Used
        If LBL_ZB.Visible Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_One_Line("  Compressibility Factor (Base)", DAT_ZB.Text, CF_MM, 0)
            Call Do_One_Line("  Compressibility Factor (Flowing)", DAT_ZF.Text, CF_MM, 0)
        End If

        'Space Down 1 Line...
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Calculated Values...", 0, CF_MM, 0)
        Call Do_One_Line("  Rated Capacity Adjustment Factor", DAT_CALC.Text, CF_MM, 0)


        ' These flags are passed to Print_Base_Props together with PATM and ZF from the last
        ' Calculate.
        With BASE_PARAM
            .PB = 1
            .TB = 1
            .V = 0
            .SG = 1
            .CPCV = 0
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 0
            .Z_METHOD = 1
        End With

        Call Print_Base_Props(GP, BASE_PARAM, PATM, ZF, CF_MM, 1)

        'Space Down...
        Call Do_Print_Notes_Title(CF_MM)

        'Space Down 1 Line...
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' The calculated-item note appears only after a completed calculation; otherwise the
        ' report says it was not completed.
        If CALC_DONE Then

            Select Case CALC_ITEM

                Case 1
                    'Inlet Pressure...
                    Call Do_Print_Notes("The Inlet Pressure value was calculated.", 0, CF_MM, 0)

                Case 2 'Differential Pressure...
                    Call Do_Print_Notes("The Differential Pressure value was calculated.", 0, CF_MM, 0)

                Case 3 'Flow...
                    Call Do_Print_Notes("The Flow Rate value was calculated.", 0, CF_MM, 0)

            End Select

            If IGNORED Then
                'Space2 Down Another Line...
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, CF_MM, 0)
            End If

            'Space2 Down 1 Line...
            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Call Do_Print_Notes("Comments:", 0, CF_MM, 0)

            Call Do_Print_Notes("These calculations are only valid for establishing the capacity of diaphragm type displacement meters.", 0.1!, CF_MM, 0)

        Else

            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, CF_MM, 0)

        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, CF_MM, 0)

        ' References follow the method item data from Load (1, 2 or 3). Code 0 has a text of its
        ' own, and anything else, such as no selection, gives no reference.
        Select Case Get_List_Itemdata(LST_METHOD)
            Case 0
                TEMP_MSG = "Derived. See the Calculation Reference for documentation."
            Case 1
                TEMP_MSG = "American Gas Association, GEOP Series, Measurement, Book M-1, 1993.; Diaphragm Meter Capacity Ratings At Elevated Pressure, The 55th International School Of Hydrocarbons, Howard W Berhegger, Sprague Meter Division of Textron, 1980."
            Case 2
                TEMP_MSG = "American Gas Association, GEOP Series, Measurement, Book M-1, 1993.; Effect Of High Differential On Diaphragm Meter Accuracy, 29th Annual Gas Measurement Short Course, H J Evans, Rockwell Manufacturing Company."
            Case 3
                TEMP_MSG = "American Gas Association, GEOP Series, Measurement, Book M-1, 1993.; Gas Research Institute, Elevated Pressure Effects On Diaphragm Meters, GRI-94/0466, 1994."
            Case Else
                TEMP_MSG = "No Reference Available."
        End Select

        Call Do_Print_Notes("Calculation Method - " & TEMP_MSG, 0.1!, CF_MM, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1!, CF_MM, 0)
        Call Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1!, CF_MM, 0)

        'Space Down 1 Line...
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Calculation Notes:", 0, CF_MM, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1!, CF_MM, 0)

        'Print Last Bit Of Stuff...
        Call Do_Print_Prgm(-CF_MM)

        ' DoEvents lets a pending cancel be processed. APP_CANCEL at -1 then turns the status into
        ' -2 for Do_Print_Msg.
        System.Windows.Forms.Application.DoEvents()
        If APP_CANCEL = -1 Then
            PRINTER_STATUS = -2
        End If

PRINT_EXIT:

        PRINT_EVENT.HasMorePages = False

        SetPrint.Close()

        On Error GoTo 0

        Call Set_App_Wait(0)
        Call Do_Print_Msg(PRINTER_STATUS)

        Exit Sub

' Retry resumes at the statement that failed. Cancel sets status -3 and jumps to PRINT_EXIT, which
' still closes SetPrint and reports the status.
PRINTER_ERROR:

        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PRINTER_STATUS = -3
            Resume PRINT_EXIT
        End If

        Resume

    End Sub

    ''' <summary>
    ''' Reads the "GC50_MTR" layout. After the two header lines it skips an extra header block, then
    ''' reads the same fields as Get_GC60, passing every unit name through Convert_Legacy_Units.
    ''' Errors are skipped statement by statement under Resume Next.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)

        Dim LOCAL_FILENO As Short
        Dim LOCAL_STR As String = ""
        Dim LOCAL_SINGLE As Single
        Dim NUM_USTR As Short
        Dim NUM_DATA As Short
        Dim USER_UNITS As String = ""
        Dim IDX As Short

        On Error Resume Next

        'set clear calculation done flag
        CALC_OK = 0

        'Open data file
        LOCAL_FILENO = FreeFile()
        FileOpen(LOCAL_FILENO, DATAFILE, OpenMode.Input)

        'Read data from file...
        Input(LOCAL_FILENO, LOCAL_STR)
        LOCAL_STR = LineInput(LOCAL_FILENO)

        ' The first loop runs from 0, so NUM_USTR + 1 strings are skipped. The second loop skips
        ' NUM_DATA - 99 more: NUM_DATA 102 skips 3, and anything below 100 skips none.
        Input(LOCAL_FILENO, NUM_DATA)
        Input(LOCAL_FILENO, NUM_USTR)

        For IDX = 0 To NUM_USTR
            Input(LOCAL_FILENO, LOCAL_STR)
        Next

        For IDX = 100 To NUM_DATA
            Input(LOCAL_FILENO, LOCAL_STR)
        Next


        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_P.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_DP.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_Q.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_Z.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_TF.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_ZB.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_ZF.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_STR)
        LOCAL_STR = Convert_Legacy_Units(LOCAL_STR)
        Call Set_List(UNIT_LST_PUS, LOCAL_STR)

        Input(LOCAL_FILENO, LOCAL_STR)
        LOCAL_STR = Convert_Legacy_Units(LOCAL_STR)
        Call Set_List(UNIT_LST_DPUS, LOCAL_STR)

        Input(LOCAL_FILENO, LOCAL_STR)
        LOCAL_STR = Convert_Legacy_Units(LOCAL_STR)
        Call Set_List(UNIT_LST_QUS, LOCAL_STR)

        ' The elevation unit is applied only at the end, after Set_Patm has rebuilt its list for
        ' the loaded atmospheric method.
        Input(LOCAL_FILENO, USER_UNITS)
        USER_UNITS = Convert_Legacy_Units(USER_UNITS)

        Input(LOCAL_FILENO, LOCAL_STR)
        LOCAL_STR = Convert_Legacy_Units(LOCAL_STR)
        Call Set_List(UNIT_LST_TUS, LOCAL_STR)

        Input(LOCAL_FILENO, LOCAL_STR)
        Call Set_List(DAT_LST_METER, LOCAL_STR)

        Input(LOCAL_FILENO, LOCAL_STR)
        Call Set_List(LST_METHOD, LOCAL_STR)

        ' Calc_Click restores the underline, styling and table-menu state for the saved item.
        ' Values other than 1 to 3 leave the labels untouched.
        Input(LOCAL_FILENO, CALC_ITEM)

        Select Case CALC_ITEM

            Case 1
                Call Calc_Click(CALC_LBL_P, DAT_P)

            Case 2
                Call Calc_Click(CALC_LBL_DP, DAT_DP)

            Case 3
                Call Calc_Click(CALC_LBL_Q, DAT_Q)

        End Select

        ' Read with flag 0, as Get_GC60 does for "GC60_MTR" files; only files tagged VER_NO use 1.
        Call Read_GP_GC60(LOCAL_FILENO, GP, 0)

        'Set Patm Routine...
        Call Set_Patm(GP.PATM_METHOD)

        'Set Z Routine...
        Call Set_ZF(GP.Z_METHOD)

        LOCAL_TITLE = LineInput(LOCAL_FILENO)
        LOCAL_PROJECT = LineInput(LOCAL_FILENO)
        LOCAL_PREPARED = LineInput(LOCAL_FILENO)
        LOCAL_REVIEWED = LineInput(LOCAL_FILENO)
        LOCAL_NOTES = CalcNotes.Notes_IO(LOCAL_FILENO)

        FileClose(LOCAL_FILENO)

        On Error GoTo 0

        Call Set_List(UNIT_LST_ZUS, USER_UNITS)

        ' The final Clear_Form drops any shown result. CALC_OK was set to 0 above, so Enter does
        ' not recalculate until Calculate is pressed.
        Call Clear_Form()

    End Sub

    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' Empties every input and the notes, and resets the compressibility boxes to "1" so Z method
    ''' 11 starts from unity. It also forgets the file name and restores the plain caption. Units,
    ''' meter, method, calculated item and GP are kept.
    ''' </summary>
    Public Sub Clear_All()
        'set clear calculate status flag
        CALC_OK = 0
        DAT_P.Text = ""
        DAT_DP.Text = ""
        DAT_Q.Text = ""
        DAT_Z.Text = ""
        DAT_TF.Text = ""
        DAT_ZB.Text = "1"
        DAT_ZF.Text = "1"
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Call Clear_Form()
        CALC_FILE = ""
        Me.Text = "Diaphragm Meter Values..."
    End Sub

    ''' <summary>
    ''' Configures the elevation row for an atmospheric pressure method. Method 0 disables it, 11
    ''' turns it into a direct atmospheric pressure entry with absolute pressure units, and anything
    ''' else makes it an elevation with length units.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim ELEV_UNIT As String 'Local String To Store Selected Elevation Unit
        Dim Was_Abs As Short

        ELEV_UNIT = UNIT_LST_ZUS.Text

        Was_Abs = 0
        ' A label starting with "A" ("Atm Pressure:") shows the row was already in pressure mode,
        ' so its unit can be kept. Switching into that mode instead picks the absolute form of the
        ' inlet pressure unit via Set_Pus_Abs.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then Was_Abs = 1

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
                Call Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If Was_Abs Then
                    Call Set_List(UNIT_LST_ZUS, ELEV_UNIT)
                Else
                    Call Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If

            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Call Set_List(UNIT_LST_ZUS, ELEV_UNIT)

        End Select

    End Sub

    ''' <summary>
    ''' Enter in an input recalculates only if Calculate has been pressed since the last load, open
    ''' or clear. Before that it just clears the result.
    ''' </summary>
    Public Sub CK_Calc()

        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub

    ''' <summary>
    ''' Method 11 shows the base and flowing compressibility boxes and puts "1" in any holding a
    ''' value of zero or less, since Calculate rejects those. Other methods hide the boxes, and
    ''' Calc_ZF supplies the factors.
    ''' </summary>
    Public Sub Set_ZF(ByRef Z_METHOD As Short)

        Select Case Z_METHOD

            Case 11
                'Variable Base...

                LBL_ZB.Visible = True
                DAT_ZB.Visible = True
                If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"

                LBL_ZF.Visible = True
                DAT_ZF.Visible = True
                If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"

            Case Else
                'Fixed Base or Simple Z Table...

                LBL_ZB.Visible = False
                DAT_ZB.Visible = False

                LBL_ZF.Visible = False
                DAT_ZF.Visible = False

        End Select

    End Sub

    Private Sub UNIT_LST_DPUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DPUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_DPUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DPUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' A new inlet pressure unit may switch between gauge and absolute input, which changes whether
    ''' PATM is added.
    ''' </summary>
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Call Clear_Form()
        Try
            form_calc_table.close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' Reads files in the Save_Data layout, field for field. It serves both "GC60_MTR" files (verno
    ''' 60) and current VER_NO files (verno 61); verno only changes how Read_GP_GC60 reads the base
    ''' properties. Errors are skipped statement by statement under Resume Next.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim LOCAL_FILENO As Short 'Data File Number
        Dim LOCAL_STR As String = "" 'Input String Variable
        Dim LOCAL_SINGLE As Single 'Input Value Variable
        Dim USER_UNITS As String = "" 'Input String Variable

        On Error Resume Next

        'set clear calculated flag
        CALC_OK = 0
        'Get Unit Number For File...
        LOCAL_FILENO = FreeFile()

        'Open File For Input...
        FileOpen(LOCAL_FILENO, DATAFILE, OpenMode.Input)

        'Read data from file...
        Input(LOCAL_FILENO, LOCAL_STR)
        ' Input takes the version tag and LineInput takes the program version line; neither is
        ' used.
        LOCAL_STR = LineInput(LOCAL_FILENO)

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_P.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_DP.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_Q.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_Z.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_TF.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_ZB.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_SINGLE)
        DAT_ZF.Text = Format(LOCAL_SINGLE, "0.##########")

        Input(LOCAL_FILENO, LOCAL_STR)
        Call Set_List(UNIT_LST_PUS, LOCAL_STR)

        Input(LOCAL_FILENO, LOCAL_STR)
        Call Set_List(UNIT_LST_DPUS, LOCAL_STR)

        Input(LOCAL_FILENO, LOCAL_STR)
        Call Set_List(UNIT_LST_QUS, LOCAL_STR)

        ' Held until Set_Patm below has rebuilt the elevation unit list for the loaded method.
        Input(LOCAL_FILENO, USER_UNITS)

        Input(LOCAL_FILENO, LOCAL_STR)
        Call Set_List(UNIT_LST_TUS, LOCAL_STR)

        Input(LOCAL_FILENO, LOCAL_STR)
        Call Set_List(DAT_LST_METER, LOCAL_STR)

        Input(LOCAL_FILENO, LOCAL_STR)
        Call Set_List(LST_METHOD, LOCAL_STR)

        Input(LOCAL_FILENO, CALC_ITEM)

        Select Case CALC_ITEM

            Case 1
                Call Calc_Click(CALC_LBL_P, DAT_P)

            Case 2
                Call Calc_Click(CALC_LBL_DP, DAT_DP)

            Case 3
                Call Calc_Click(CALC_LBL_Q, DAT_Q)

        End Select

        ' Only files routed from File_Router with the VER_NO tag arrive with verno above 60.
        If verno > 60 Then
            Call Read_GP_GC60(LOCAL_FILENO, GP, 1)
        Else
            Call Read_GP_GC60(LOCAL_FILENO, GP, 0)
        End If

        'Set Patm Routine...
        Call Set_Patm(GP.PATM_METHOD)

        'Set Z Routine...
        Call Set_ZF(GP.Z_METHOD)

        LOCAL_TITLE = LineInput(LOCAL_FILENO)
        LOCAL_PROJECT = LineInput(LOCAL_FILENO)
        LOCAL_PREPARED = LineInput(LOCAL_FILENO)
        LOCAL_REVIEWED = LineInput(LOCAL_FILENO)
        LOCAL_NOTES = CalcNotes.Notes_IO(LOCAL_FILENO)

        FileClose(LOCAL_FILENO)

        On Error GoTo 0


        'Set the user units for the elevation
        Call Set_List(UNIT_LST_ZUS, USER_UNITS)

        'Clear form...
        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' Focus starts on the method list once the form is visible.
    ''' </summary>
    Private Sub CalcDiaphragm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LST_METHOD.Focus()
    End Sub

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' Same preparation as the Calculate button, but Calculate(1) opens the results table instead
    ''' of solving.
    ''' </summary>
    Private Sub MENU_CALC_TABLE_Click(sender As Object, e As EventArgs) Handles MENU_CALC_TABLE.Click
        Call Clear_Form()
        CALC_OK = 1
        Call Calculate(1)
    End Sub

    ''' <summary>
    ''' Chooses a reader by the version tag ver_str. It returns 1 when a known layout was read, 0
    ''' for "CANCEL" and -1 for any other tag.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short

        'Initialize the file router status...
        File_Router = 0

        Select Case ver_str

            Case "GC50_MTR"

                Call Get_GC50(filename)
                File_Router = 1

            Case "GC60_MTR"

                Call Get_GC60(filename, 60)
                File_Router = 1

            Case VER_NO

                Call Get_GC60(filename, 61)
                File_Router = 1

            Case "CANCEL"
                'Do nothing here...

            Case Else
                'Unrecognized file type...
                File_Router = -1

        End Select

    End Function

    ''' <summary>
    ''' Open_Duplicate_Form receives this form and a fresh CalcDiaphragm, whose constructor makes it
    ''' an MDI child of LantaNia.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim CF As New CalcDiaphragm
        Call Open_Duplicate_Form(Me, CF)
    End Sub

End Class
