Partial Friend Class CalcTurbine
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the Tag of the clicked calculated-item label: 1 for inlet pressure, 3 for flow rate.
    ''' Calc_Click sets it, and the file readers load it. Calculate refuses to run unless it matches
    ''' one of the CALC_ITEM_ constants.
    ''' </summary>
    Private CALC_ITEM As Short 'Currently Selected Calc Item
    ''' <summary>
    ''' Text shown by Ctrl+D in CalcTurbine_KeyDown, and only when DAT_TF is not empty.
    ''' </summary>
    Private DETAIL As String
    ''' <summary>
    ''' Path of the calculation file tied to this form. An empty string means no file, so Close
    ''' skips the save prompt. Clear_All empties it.
    ''' </summary>
    Private FILENAME As String
    ''' <summary>
    ''' Load sets it to -1 and the first Paint sets it to 0, so shared data from another form is
    ''' pulled in only once.
    ''' </summary>
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    ''' <summary>
    ''' Nonzero once Calculate or the table menu has been used. After that, pressing Enter in any
    ''' input recalculates through CK_Calc instead of only clearing the results. Load, Open,
    ''' Clear_All and both file readers reset it to 0.
    ''' </summary>
    Private CALC_OK As Short
    ''' <summary>
    ''' Atmospheric pressure in calculation units that Calculate adds to the entered pressure. It is
    ''' 0 when the inlet pressure units are absolute. Its last value is also printed with the base
    ''' conditions.
    ''' </summary>
    Private PATM As Single
    Private ZF As Single 'Compressibility Factor (Flowing Conditions)
    ''' <summary>
    ''' Title, project, prepared-by, reviewed-by and notes strings go through Show_Notes and are
    ''' saved, loaded and printed in this order.
    ''' </summary>
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' Set to 1 only after results are written to the output boxes, and reset by Clear_Form.
    ''' Print_Handler prints the calculated-item notes only while it is set.
    ''' </summary>
    Private CALC_DONE As Short
    ''' <summary>
    ''' Set to 1 by Cancel. That skips the .ini save in FormClosed and the sharing of entries in
    ''' Deactivate. Close sets it back to 0.
    ''' </summary>
    Private CANCEL_OK As Short
    ''' <summary>
    ''' Passed to Calc_ZF and reset to 0 at the start of every Calculate. A nonzero value makes the
    ''' printout flag an ignored calculation violation.
    ''' </summary>
    Private IGNORED As Short
    Private ROE As Single
    Private ROESTP As Single
    ''' <summary>
    ''' No line in this form assigns it. FormClosed builds the state-file path from it plus the form
    ''' Name and ".ini".
    ''' </summary>
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' Set to 1 during Load, so the Clear_Form calls fired while lists are filled leave the results
    ''' and the table alone.
    ''' </summary>
    Private FORM_LOADING As Short
    ''' <summary>
    ''' Clear_Form sets it to 1; the first Paint, an open and a save set it back to 0. Close asks
    ''' to save only while it is nonzero and a file is attached.
    ''' </summary>
    Private CHANGED As Short
    ''' <summary>
    ''' Late-bound reference to the results-table form opened by Calculate(1). Every close of it is
    ''' wrapped in Try because it may be Nothing or already disposed.
    ''' </summary>
    Dim form_calc_table

    ''' <summary>
    ''' Base conditions record. The base-conditions dialog fills it, Write_GP saves it and
    ''' Read_GP_GC60 loads it. Calculate takes PB, TB, SG and the method codes from it.
    ''' </summary>
    Dim GP As BASE_PROP
    Dim calc_msg As String = ""
    ''' <summary>
    ''' First line of every saved file. File_Router compares a file's tag with it to choose the
    ''' reader.
    ''' </summary>
    Const VER_NO As String = "GC61_TURB"
    Const FORMNO As Short = 93 'Unique Form Number/Identifier

    ''' <summary>
    ''' Values match the Tags on CALC_LBL_P ("1") and CALC_LBL_Q ("3"). No label on this form
    ''' carries 2, so CALC_ITEM_DP only arrives through a loaded file.
    ''' </summary>
    Const CALC_ITEM_P As Short = 1
    Const CALC_ITEM_DP As Short = 2
    Const CALC_ITEM_Q As Short = 3

    Const FORM_TITLE As String = "Turbine Meter Values"
    Const FILE_EXT As String = "tbm"

    ''' <summary>
    ''' With calc_type 0 it solves for the selected item and fills the four result boxes. With
    ''' calc_type 1 it runs the same checks and conversions, then hands the inputs to a CalcTable
    ''' form instead. Values are converted to calculation units going in and divided by the same
    ''' factors coming out.
    ''' </summary>
    Private Sub Calculate(ByRef calc_type As Short)
        Dim CALC_EQN As String
        Dim GP_PA_METHOD As Short
        Dim GP_Z_METHOD As Short
        Dim ESTDIFF_CVT As Single
        Dim METER As Short
        Dim CALC_METHOD As Short
        Dim P_CONV As Single
        Dim P_CVT As Single
        Dim P_INIT As Double
        Dim P_IT As Short
        Dim Q_CONV As Single
        Dim Q_CVT As Double
        Dim QMINADJ_CVT As Double
        Dim RANGE As Single
        Dim Z_CONV As Single
        Dim Z_CVT As Single
        Dim PA_CONV As Single
        Dim PUS As String
        Dim QUS As String
        Dim ZUS As String
        Dim Z As Single
        Dim TB As Single
        Dim ZB As Single
        Dim T_CONV As Single
        Dim SG As Single
        Dim MU As Single
        Dim CPCV As Single
        Dim HV As Single
        Dim PB As Single
        Dim PRP_FILE As String = ""
        ' Per-run state: violations are cleared, and both compressibility factors start at unity
        ' unless they are computed or entered below.
        IGNORED = 0
        ZB = 1.0#
        ZF = 1.0#

        'CK METER SELECT
        On Error GoTo L8
        ' A negative item index means the meter text matches no list entry.
        METER = Get_List_Itemdata(DAT_LST_METER)
        If METER < 0 Then
            MsgBox("Unacceptable Meter Size/Type Code.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
            Exit Sub
        End If
        PUS = UNIT_LST_PUS.Text
        ' PA_CONV is kept so that the solved pressure can be divided back into the user's units.
        ' For example, P_CVT / PA_CONV gives the value written to DAT_P.
        PA_CONV = Calc_Fact("PUS", PUS, 0) 'CONVERT INLET PRESS FOR CALC
        P_CVT = CVal(DAT_P.Text) * PA_CONV 'CONVERT INLET PRESS TO DB
        ' Factor for the differential units. It is used only to convert the estimated differential
        ' back for display.
        P_CONV = Calc_Fact("PUS", UNIT_LST_DPUS.Text, 0)
        QUS = UNIT_LST_QUS.Text
        Q_CONV = Calc_Fact("QUS", QUS, 0)
        Q_CVT = CVal(DAT_Q.Text) * Q_CONV
        ZUS = UNIT_LST_ZUS.Text
        ' The raw value is kept because under atmospheric method 11 this field holds a pressure,
        ' not an elevation.
        Z = CVal(DAT_Z.Text)
        Z_CVT = Z * Calc_Fact("LUS", ZUS, 0)
        ' A negative return means the base conditions cannot be used. Focus moves to the Base
        ' Conditions button.
        If Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP_FILE, GP_PA_METHOD, GP_Z_METHOD, 0) < 0 Then
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If
        ' Absolute units already include the atmosphere, so nothing is added.
        If Pus_Is_Abs(PUS) Then
            PATM = 0.0#
        Else
            ' For GP_PA_METHOD 11 the field holds atmospheric pressure in the pressure units that
            ' Set_Patm loads into UNIT_LST_ZUS. Any other method derives it from the converted
            ' elevation.
            Select Case GP_PA_METHOD
                Case 11
                    PATM = Z * Calc_Fact("PUS", ZUS, 0)
                Case Else
                    PATM = Calc_Patm(Z_CVT, Z_CVT, GP_PA_METHOD)
            End Select
        End If
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_Z.Focus()
        Else
            ' From here P_CVT is absolute pressure in calculation units.
            P_CVT = P_CVT + PATM 'IN DB UNITS
            ' Converted to the "R" temperature unit. A non-positive result is rejected inside the
            ' loop.
            T_CONV = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_TF.Text)) 'CONVERT GAS TEMP FOR CALC
            ' P_INIT is the reference for the convergence test when pressure is the solved item.
            P_INIT = P_CVT 'SAVE INIT INLET PRESS
            P_IT = 0

            ' When pressure is solved, each pass recomputes ZF at the latest P_CVT and calls
            ' Calc_Turbine again. This repeats until P_CVT moves less than P_TOL or ten retries
            ' have run. Other items leave after one pass.
            Do
                ' Z method 11 uses factors typed by the user. Both must be positive.
                If GP_Z_METHOD = 11 Then
                    ZB = CVal(DAT_ZB.Text)
                    ZF = CVal(DAT_ZF.Text)
                    If ZB <= 0 Then
                        MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                        DAT_ZB.Focus()
                        Exit Sub
                    End If
                    If ZF <= 0 Then
                        MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                        DAT_ZF.Focus()
                        Exit Sub
                    End If
                Else
                    ' Base compressibility is evaluated at base pressure and base temperature.
                    ZB = Calc_ZF(GP_Z_METHOD, PB, PATM, PB, TB, SG, TB, PRP_FILE, ROE, IGNORED, False, 1)
                    Select Case ZB
                        Case 0
                            MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                            Exit Sub
                        Case Is < 0
                            MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                            ZB = 1.0#
                    End Select
                    ' On the first pressure-solving pass the pressure is still the entered guess,
                    ' so ZF is taken as unity. Later passes use the pressure produced by the
                    ' previous pass.
                    If CALC_ITEM = CALC_ITEM_P And P_IT = 0 Then
                        ZF = 1.0#
                    Else
                        ZF = Calc_ZF(GP_Z_METHOD, P_CVT, PATM, PB, TB, SG, T_CONV, PRP_FILE, ROE, IGNORED, False, 1)
                    End If
                    Select Case ZF
                        Case Is < 0
                            MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                            ZF = 1.0#
                    End Select
                End If
                'CALCULATE
                CALC_METHOD = Get_List_Itemdata(LST_METHOD)
                Select Case CALC_METHOD
                    Case Is < 0
                        MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                        LST_METHOD.Focus()
                        Exit Sub
                End Select
                Select Case CALC_ITEM
                    Case CALC_ITEM_P 'P
                        CALC_EQN = "P"
                    Case CALC_ITEM_DP 'DP
                        CALC_EQN = "DP"
                    Case CALC_ITEM_Q 'Flow Rate
                        CALC_EQN = "Q"
                    Case Else
                        MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                        Exit Sub
                End Select
                ' The flow rate must be positive unless it is the value being solved.
                If Q_CVT <= 0 And CALC_ITEM <> CALC_ITEM_Q Then
                    MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                    DAT_Q.Focus()
                    Exit Sub
                End If
                If T_CONV <= 0 Then
                    MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                    DAT_TF.Focus()
                    Exit Sub
                End If
                If P_CVT < 0 Then
                    MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                    DAT_P.Focus()
                    Exit Sub
                End If
                If PATM < 0 Then
                    MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                    DAT_Z.Focus()
                    Exit Sub
                End If
                Select Case calc_type
                    ' Table mode stores the validated, converted inputs in the shared calc_tbl_
                    ' variables. It then opens CalcTable and leaves without touching the result
                    ' boxes.
                    Case 1 'Calc table
                        calc_tbl_turb_mtr_idx = METER
                        calc_tbl_tf = T_CONV
                        calc_tbl_sg = SG
                        calc_tbl_pb = PB
                        calc_tbl_tb = TB
                        calc_tbl_zb = ZB
                        calc_tbl_zf = 1.0#
                        calc_tbl_patm = PATM
                        calc_tbl_turb_range = RANGE
                        calc_tbl_turb_size_type = DAT_LST_METER.Text
                        calc_tbl_calc_method = CALC_METHOD
                        calc_tbl_calc_method_str = MakeStr(LST_METHOD.Text)
                        calc_tbl_gp = GP
                        calc_table_idx = CALC_TABLE_TURBINE
                        If Pus_Is_Abs(UNIT_LST_PUS.Text) Then
                            calc_tbl_units_are_abs = True
                        Else
                            calc_tbl_units_are_abs = False
                        End If
                        ' The table form is kept in form_calc_table, so Clear_Form, the
                        ' base-conditions handler and FormClosed can close it when inputs change.
                        form_calc_table = New CalcTable
                        form_calc_table.show()
                        Exit Sub
                End Select
                ' A True return from Calc_Turbine means failure. P_CVT, Q_CVT and the four results
                ' come back through its arguments.
                If Calc_Turbine(CALC_METHOD, CALC_EQN, METER, P_CVT, ESTDIFF_CVT, Q_CVT, T_CONV, SG, PB, TB, ZB, ZF, QMINADJ_CVT, RANGE, Z_CONV) Then
                    MsgBox("Calculation Error.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
                    Exit Sub
                End If
                'Adjust P & Retry
                Select Case CALC_ITEM
                    Case CALC_ITEM_P 'P
                        ' Example: entered 100 with first-pass result 114.7. The change of 14.7
                        ' exceeds P_TOL, so P_INIT becomes 114.7 and P_IT 1, and the next pass
                        ' recomputes ZF at 114.7. It stops once two passes agree within P_TOL.
                        If Math.Abs(P_CVT - P_INIT) < P_TOL Then
                            ' The atmosphere is removed and the factor divided out, so DAT_P shows
                            ' the result in the same gauge or absolute units the user chose.
                            P_CVT = P_CVT - PATM
                            DAT_P.Text = Format(P_CVT / PA_CONV, DEC(10).FORMAT_STR)
                            Exit Do
                        ElseIf P_IT < 10 Then
                            P_INIT = P_CVT
                            P_IT += 1
                        Else
                            ' After ten retries the calculation stops with a message.
                            MsgBox("Calculation Error - The Inlet Pressure Calculation Did Not Converge.", MsgBoxStyle.Critical, "LantaNia Error...")
                            Exit Sub
                        End If
                    Case CALC_ITEM_Q 'FLOW RATE
                        GoTo L4
                    Case Else
                        GoTo L5
                End Select
            Loop
            GoTo L5
' The solved flow is written back in the user's flow units before the shared result display at L5.
L4:         DAT_Q.Text = Format(Q_CVT / Q_CONV, DEC(6).FORMAT_STR)

' Result display: QMINADJ gets the flow unit appended, rangeability is shown as a ratio followed
' by " : 1", and the estimated differential is in UNIT_LST_DPUS units.
L5:         DAT_FACTOR.Text = Format(Z_CONV, DEC(37).FORMAT_STR)
            DAT_QMINADJ.Text = Format(QMINADJ_CVT / Q_CONV, DEC(6).FORMAT_STR) & " " & QUS
            DAT_RANGE.Text = Format(RANGE, DEC(6).FORMAT_STR) & " : 1"
            DAT_ESTDIFF.Text = Format(ESTDIFF_CVT / P_CONV, DEC(10).FORMAT_STR)
            CALC_DONE = 1
            ' Removes the asterisks that Clear_Form puts on the button to mark results as stale.
            CMD_CALC.Text = "Ca&lculate"
        End If

' Normal exit. It also receives L8's Resume, so the error handler is always switched off here.
L7:     On Error GoTo 0
        Exit Sub
' Set_App_Wait(0) is called here, as in the print path, before the error is reported.
L8:     Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "LantaNia Error...")
        Resume L7
    End Sub

    ''' <summary>
    ''' Marks one label and text box as the solved item. Both candidates are reset first, so only
    ''' one is marked at a time. It then clears the results, and enables the table menu only when
    ''' flow rate is the solved item.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Label, ByRef DAT As TextBox)
        Set_Font_Underline(CALC_LBL_P, 0)
        Set_Font_Underline(CALC_LBL_Q, 0)
        Set_Calc_Tip_(CALC_LBL_P, 0, TT)
        Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Set_Calc(DAT_P, 0, 0, TT)
        Set_Calc(DAT_Q, 0, 0, TT)
        ' The label's Tag becomes CALC_ITEM. For example, clicking "Flow Rate:" (Tag "3") selects
        ' CALC_ITEM_Q.
        CALC_ITEM = CShort(LBL.Tag)
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)
        ' Focus is moved on because Calculate will overwrite this box's value.
        If DAT.Focused Then
            SelectNextControl(DAT, True, True, True, True)
        End If
        Clear_Form()
        Select Case CALC_ITEM
            Case CALC_ITEM_Q
                MENU_CALC_TABLE.Enabled = True
            Case Else
                MENU_CALC_TABLE.Enabled = False
        End Select
    End Sub

    Private Sub CALC_LBL_P_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_P.Click
        Calc_Click(CALC_LBL_P, DAT_P)
    End Sub

    Private Sub CALC_LBL_Q_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_Q.Click
        Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub

    ''' <summary>
    ''' Opens the base-conditions editor. If APP_CANCEL is 0, GP is reloaded and the atmospheric
    ''' field and compressibility boxes are re-laid for the new methods before the results are
    ''' cleared. The table form is closed either way.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_BASE.Click
        Set_Base_Props(0, GP)
        If APP_CANCEL = 0 Then
            Get_Base_Props(0, GP)
            Set_Patm(GP.PATM_METHOD)
            Set_ZF(GP.Z_METHOD)
            Clear_Form()
        End If
        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Results are cleared first, so a failed calculation never leaves old values shown. CALC_OK
    ''' makes later Enter presses recalculate.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CALC.Click
        Clear_Form()
        CALC_OK = 1
        Calculate(0)
    End Sub

    ''' <summary>
    ''' CANCEL_OK = 1 makes FormClosed skip the .ini save.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    ''' <summary>
    ''' The prompt appears only for an attached file with changes. Yes saves, No closes without
    ''' saving, and Cancel keeps the form open. The .ini state is saved on close in every case
    ''' because CANCEL_OK is 0.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CLOSE.Click
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If
        CANCEL_OK = 0
        Close()
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Name)
    End Sub

    Private Sub CMD_METER_INFO_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_METER_INFO.Click
        'SHOW METER ABSTRACT DATA
        Dim METER As Short
        METER = Get_List_Itemdata(DAT_LST_METER)
        ' Get_List_Itemdata gives -1 when the typed code matches no list entry.
        If METER <> -1 Then 'SHOW SELECTION ASSOCIATED WITH THE CODE
            Show_Device(7, 0, METER, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_NOTE.Click
        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_OPEN.Click
        ' A True return from Get_File marks the form as needing a fresh Calculate and shows the
        ' file name in the title.
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_PRINT.Click
        ' Nonzero APP_CANCEL after the print setup dialog aborts printing.
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)
    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_SAVE.Click
        ' A "CANCEL" answer stops the save. Otherwise Save_Data writes to FILENAME as it stands
        ' after File_IO, and the title is updated.
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub
        Save_Data(FILENAME)
        Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
    End Sub

    Private Sub CMD_SEL_METER_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_SEL_METER.Click
        ' The selection dialog talks through the MTR_SELECT_ globals. It is seeded with the
        ' current code, and on accept the returned code is put back into the list.
        MTR_SELECT_LAST_CODE = DAT_LST_METER.Text
        MTR_SELECT_STYLE = 2
        MTR_SELECT_STR = "METER_T"
        SelectMeter.ShowDialog()
        If APP_CANCEL = 0 Then Set_List(DAT_LST_METER, MTR_SELECT_LAST_CODE)
    End Sub

    Private Sub DAT_LST_METER_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_LST_METER.SelectedIndexChanged
        ' Any change of meter invalidates the shown results.
        Clear_Form()
    End Sub

    Private Sub DAT_LST_METER_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_LST_METER.KeyPress
        ' Form_Key_Press_Clear returns 13 for Enter. Enter then recalculates or clears through
        ' CK_Calc, and the other input handlers below follow the same pattern.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_P.Enter
        Form_Got_Focus(DAT_P)
    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_P.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_Q_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_Q.Enter
        Form_Got_Focus(DAT_Q)
    End Sub

    Private Sub DAT_Q_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_Q.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_TF_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_TF.Enter
        Form_Got_Focus(DAT_TF)
    End Sub

    Private Sub DAT_TF_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_TF.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_Z.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_ZB_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_ZB.Enter
        Form_Got_Focus(DAT_ZB)
    End Sub

    Private Sub DAT_ZB_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_ZB.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_ZF_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_ZF.Enter
        Form_Got_Focus(DAT_ZF)
    End Sub

    Private Sub DAT_ZF_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_ZF.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub CalcTurbine_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Deactivate
        ' Skipped after Cancel. When PREF(2) is on, the current entries and units are published in
        ' SHARED_METER_DATA with TYPE 2, so another form can pick them up in its first Paint.
        If CANCEL_OK = 0 Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                SHARED_FORMNO = FORMNO
                SHARED_FORM = Me
                Clear_Share(APPFORM(FORMNO).STYLE)
                With SHARED_METER_DATA
                    .TYPE = 2
                    .P = DAT_P.Text
                    .PUS = UNIT_LST_PUS.Text
                    .Q = DAT_Q.Text
                    .QUS = UNIT_LST_QUS.Text
                    .Z = DAT_Z.Text
                    .ZUS = UNIT_LST_ZUS.Text
                    .PA_METHOD = GP.PATM_METHOD
                    .TF = DAT_TF.Text
                    .TUS = UNIT_LST_TUS.Text
                    ' The factors are shared only while the boxes are shown, that is under
                    ' compressibility method 11.
                    If DAT_ZB.Visible Then
                        .ZB = DAT_ZB.Text
                        .ZF = DAT_ZF.Text
                    End If
                    .Z_METHOD = GP.Z_METHOD
                End With
            End If
        End If
    End Sub

    Private Sub CalcTurbine_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 leaves the modifier bits. Exactly 2 is Control alone, so
        ' Ctrl+Shift+D (3) is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift <> 2 Then Exit Sub
        Select Case KeyCode
            Case System.Windows.Forms.Keys.D
                If DAT_TF.Text <> "" Then MsgBox(DETAIL, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Detailed Calculation Values...")
        End Select
    End Sub

    Private Sub CalcTurbine_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        CALC_OK = 0
        ' BASE_BLOCK stays 1 while the form is open and is released in FormClosed.
        BASE_BLOCK = 1 ' SET TO CK FOR UNIT CHANGE IN BASE COND
        ZF = 1.0# 'ASSUME UNITY
        ' FORM_LOADING = 1 keeps Clear_Form from touching results while the lists below are
        ' populated.
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Enable_Help_CMD(Name, CMD_HELP)
        APPFORM(FORMNO).STYLE = 5
        Make_List_Prop(DAT_LST_METER, "METER_T", -1)
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' The second call adds the absolute pressure units to the same list, so inlet pressure can
        ' be given either way.
        Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0) 'TO SELECT ABSOLUTE UNITS
        Make_List_Units(UNIT_LST_DPUS, "PUS", -1)
        Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)
        Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        With LST_METHOD
            .Items.Clear()
            .Items.Add(New LISTITEM("Generic Turbine Meter Flow", 0))
        End With
        ' DEC(37) is the format used for the capacity adjustment factor in Calculate.
        DEC(37).FORMAT_STR = Set_Dec(3)
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        DAT_QMINADJ.BackColor = Set_VB_Color(&H80FFFF) 'CALC COLOR
        DAT_RANGE.BackColor = Set_VB_Color(&H80FFFF)
        DAT_ESTDIFF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_FACTOR.BackColor = Set_VB_Color(&H80FFFF)

        ' FIRST_PAINT = -1 arms the one-time shared-data import in Paint. Clearing FORM_LOADING
        ' re-enables Clear_Form.
        FIRST_PAINT = -1
        FORM_LOADING = 0
    End Sub

    Private Sub CalcTurbine_Paint(ByVal eventSender As Object, ByVal eventArgs As PaintEventArgs) Handles Me.Paint
        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                ' Ck_Shared_Form returning 0 does nothing, 2 calls Set_Shared_Form, and any other
                ' value copies the non-empty shared entries together with their units.
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Set_Shared_Form(Me)
                    Case Else
                        With SHARED_METER_DATA
                            If .P <> "" Then
                                DAT_P.Text = .P
                                Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                Set_List(UNIT_LST_QUS, .QUS)
                            End If
                            If .Z <> "" Then
                                ' Set_Patm runs before the value is set, so the label and unit
                                ' list match the shared atmospheric method.
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z
                                Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .TF <> "" Then
                                DAT_TF.Text = .TF
                                Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .ZB <> "" Then
                                ' Set_ZF runs before the factors are copied, so the factor boxes
                                ' are visible to receive them.
                                Set_ZF(.Z_METHOD)
                                DAT_ZB.Text = .ZB
                                DAT_ZF.Text = .ZF
                            End If
                        End With
                End Select
            End If
            FIRST_PAINT = 0
            CHANGED = 0
        End If
    End Sub

    Private Sub CalcTurbine_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        ' The current entries go to the form's .ini file unless the form was cancelled. BASE_BLOCK
        ' is then released and any open table form closed.
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Name & ".ini")
        Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0 'RELEASE BASE UNIT BLOCK
        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the file format the readers expect, in this fixed order: VER_NO line, PRGM_VER line,
    ''' P, Q, Z, TF, ZB, ZF numbers, then the unit texts PUS, DPUS, QUS, ZUS, TUS, then meter,
    ''' method, CALC_ITEM, the GP block, then title, project, prepared, reviewed and notes. Get_GC60
    ''' reads the same sequence, so any change must be made in both. A write error closes the file
    ''' and is reported.
    ''' </summary>
    Sub Save_Data(ByRef FILENAME As String)
        Dim T As Short
        On Error GoTo SAVE_ERR
        T = FreeFile()
        FileOpen(T, FILENAME, OpenMode.Output)
        PrintLine(T, VER_NO) 'VERSION NUMBER
        PrintLine(T, PRGM_VER) 'PROGRAM VERSION NUMBER

        WriteLine(T, CVal(DAT_P.Text))
        WriteLine(T, CVal(DAT_Q.Text))
        WriteLine(T, CVal(DAT_Z.Text))
        WriteLine(T, CVal(DAT_TF.Text))
        WriteLine(T, CVal(DAT_ZB.Text))
        WriteLine(T, CVal(DAT_ZF.Text))
        PrintLine(T, UNIT_LST_PUS.Text)
        PrintLine(T, UNIT_LST_DPUS.Text)
        PrintLine(T, UNIT_LST_QUS.Text)
        PrintLine(T, UNIT_LST_ZUS.Text)
        PrintLine(T, UNIT_LST_TUS.Text)
        PrintLine(T, DAT_LST_METER.Text)
        PrintLine(T, LST_METHOD.Text)
        PrintLine(T, CALC_ITEM)
        Write_GP(T, GP)
        PrintLine(T, LOCAL_TITLE)
        PrintLine(T, LOCAL_PROJECT)
        PrintLine(T, LOCAL_PREPARED)
        PrintLine(T, LOCAL_REVIEWED)
        PrintLine(T, LOCAL_NOTES)
        FileClose(T)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(T)
        MsgBox("Error Saving Calculation File " & FILENAME & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    Sub Clear_Form()
        ' CHANGED is set before the loading check, so even changes made during Load count as
        ' edits.
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        DAT_FACTOR.Text = ""
        DAT_QMINADJ.Text = ""
        DAT_RANGE.Text = ""
        DAT_ESTDIFF.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        ' Any table form is closed because its inputs no longer match the form.
        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prints the whole report within one page event, with PAGE_NO passed to each Do_ helper.
    ''' HasMorePages is always set to False at the end.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim CALC_TXT As String
        Dim PAGE_NO As Short = 1
        APP_CANCEL = 0
        SKIP_DATE = 0
        PRINT_EVENT = e
        On Error GoTo PROC_ERR

        Calc_Line_Height(PRINT_EVENT)
        Do_Print_Title("Turbine Meter Values Calculation", LOCAL_TITLE, PAGE_NO)

        'PRINT PROJECT INFO
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)

        'PRINT APP INFO
        Do_Print_Filename(FILENAME, PAGE_NO)

        'CK PAGE OVERFLOW
        Do_Print_Calc_Title(0, PAGE_NO, "")

        PRINT_Y += PRINT_LSPACE 'PUT A BLANK LINE IN

        'SELECTION METHOD
        'GET CORRECT METHOD TITLE FROM THE LIST
        Do_One_Line("Calculation Method", LST_METHOD.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE : Do_Print_Notes("Meter Data...", 0, PAGE_NO, 0)
        Do_One_Line("  Meter Size/Type Code", DAT_LST_METER.Text, PAGE_NO, 0)
        Do_One_Line("  Inlet Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, PAGE_NO, 0)
        Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, PAGE_NO, 0)
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PAGE_NO)
        Do_One_Line("  Gas Flowing Temperature", DAT_TF.Text & " " & UNIT_LST_TUS.Text, PAGE_NO, 0)
        If LBL_ZB.Visible Then
            PRINT_Y += (PRINT_LSPACE)
            Do_One_Line("  Compressibility Factor (Base)", DAT_ZB.Text, PAGE_NO, 0)
            Do_One_Line("  Compressibility Factor (Flowing)", DAT_ZF.Text, PAGE_NO, 0)
        End If

        PRINT_Y += PRINT_LSPACE : Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
        Do_One_Line("  Adjusted Minimum Flow Rate", DAT_QMINADJ.Text, PAGE_NO, 0)
        Do_One_Line("  Estimated Differential", DAT_ESTDIFF.Text & " " & UNIT_LST_DPUS.Text, PAGE_NO, 0)
        Do_One_Line("  Rangeability", DAT_RANGE.Text, PAGE_NO, 0)
        Do_One_Line("  Rated Capacity Adjustment Factor", DAT_FACTOR.Text, PAGE_NO, 0)
        ' A BASE_PROP_OK record with each field at -1 or 0 goes to Print_Base_Props, along with
        ' PATM and ZF from the last calculation.
        Dim DISPLAY_BASE_PS As BASE_PROP_OK
        'BASE COND
        With DISPLAY_BASE_PS
            .PB = -1
            .TB = -1
            .V = 0
            .SG = -1
            .CPCV = 0
            .HV = 0
            .PRP = -1
            .PATM = -1
            .PATM_METHOD = -1
            .ZF = -1
            .Z_METHOD = -1
        End With
        Print_Base_Props(GP, DISPLAY_BASE_PS, PATM, ZF, PAGE_NO, 1)

        PRINT_Y += (PRINT_LSPACE) : Do_Print_Notes_Title(PAGE_NO)
        'SAY VALUE IS CALCULATED
        PRINT_Y += PRINT_LSPACE
        ' The solved-item and violation notes appear only after a completed calculation. Otherwise
        ' a not-completed line is printed.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case CALC_ITEM_P
                    Do_Print_Notes("The Inlet Pressure value was calculated.", 0, PAGE_NO, 0)
                Case CALC_ITEM_DP
                    Do_Print_Notes("The Differential Pressure value was calculated.", 0, PAGE_NO, 0)
                Case CALC_ITEM_Q
                    Do_Print_Notes("The Flow Rate value was calculated.", 0, PAGE_NO, 0)
            End Select

            If IGNORED Then
                PRINT_Y += PRINT_LSPACE : Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, PAGE_NO, 0)
            End If

            PRINT_Y += PRINT_LSPACE : Do_Print_Notes("Comments:", 0, PAGE_NO, 0)
            Do_Print_Notes("These calculations are only valid for establishing the capacity of turbine type inferential meters.", 0.1, PAGE_NO, 0)

        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, PAGE_NO, 0)
        End If

        PRINT_Y += PRINT_LSPACE : Do_Print_Notes("References:", 0, PAGE_NO, 0)
        'CALC METHOD

        Dim CALC_METHOD As Short = Get_List_Itemdata(LST_METHOD)
        ' The reference text follows the selected method's item data. Any value other than 0 or 1
        ' prints a no-reference line.
        Select Case CALC_METHOD
            Case 0
                CALC_TXT = "American Gas Association, GEOP Series, Measurement, Book M-1, 1993."
                CALC_TXT = CALC_TXT & "; American Gas Association, Report No 7, Measurement of Natural Gas by Turbine Meters, 2006."
            Case 1
                CALC_TXT = "Sprague Method As Presented At The 55th International School Of Hydrocarbons, 1980."
            Case Else
                CALC_METHOD = 0
                CALC_TXT = "No Reference Available."
        End Select
        Do_Print_Notes("Calculation Method - " & CALC_TXT, 0.1, PAGE_NO, 0)

        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PAGE_NO, 0)
        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE : Do_Print_Notes("Calculation Notes:", 0, PAGE_NO, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)

        'CK PAGE OVERFLOW
        Do_Print_Prgm(-PAGE_NO)

        System.Windows.Forms.Application.DoEvents()

        ' A -1 left in APP_CANCEL becomes -2 before Do_Print_Msg reports the outcome.
        If APP_CANCEL = -1 Then
            APP_CANCEL = -2
            GoTo FINISH_UP
        End If

        'WRAP UP
FINISH_UP:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        'RELEASE CLICKS AND FREE ANY OBJECTS
        On Error GoTo 0

        Set_App_Wait(0)

        Call Do_Print_Msg(APP_CANCEL)
        Exit Sub

PROC_ERR:
        ' Cancel sets APP_CANCEL to -1 and finishes up. Any other answer retries the failing
        ' statement through Resume.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            Resume FINISH_UP
        End If
        Resume
    End Sub

    ''' <summary>
    ''' Reads the older file layout. After the header it reads two counts and skips PB+1 fields and
    ''' then the fields numbered 100 to SG. For example, SG = 102 skips three fields and any SG
    ''' below 100 skips none. The remaining fields follow Save_Data's order, with unit strings
    ''' passed through Convert_Legacy_Units.
    ''' </summary>
    Sub Get_GC50(ByRef DATAFILE As String)
        Dim T, I As Short
        Dim FL_DT As String = ""
        Dim TMP_SING As Single
        Dim PB As Short
        Dim SG As Short
        Dim VER_STR As String = ""
        On Error Resume Next
        CALC_OK = 0
        T = FreeFile()
        FileOpen(T, DATAFILE, OpenMode.Input)
        Input(T, FL_DT)
        FL_DT = LineInput(T)
        Input(T, SG)
        Input(T, PB)
        For I = 0 To PB
            Input(T, FL_DT)
        Next
        For I = 100 To SG
            Input(T, FL_DT)
        Next
        Input(T, TMP_SING) : DAT_P.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_Q.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_Z.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_TF.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_ZB.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_ZF.Text = Format(TMP_SING, "0.##########")
        Input(T, FL_DT) : FL_DT = Convert_Legacy_Units(FL_DT) : Set_List(UNIT_LST_PUS, FL_DT) 'PUS
        Input(T, FL_DT) : FL_DT = Convert_Legacy_Units(FL_DT) : Set_List(UNIT_LST_DPUS, FL_DT) 'DPUS
        Input(T, FL_DT) : FL_DT = Convert_Legacy_Units(FL_DT) : Set_List(UNIT_LST_QUS, FL_DT) 'QUS
        ' The elevation unit is held in VER_STR until the end, because Set_Patm below rebuilds
        ' UNIT_LST_ZUS.
        Input(T, VER_STR) : VER_STR = Convert_Legacy_Units(VER_STR) 'ZUS
        Input(T, FL_DT) : FL_DT = Convert_Legacy_Units(FL_DT) : Set_List(UNIT_LST_TUS, FL_DT) 'TUS
        Input(T, FL_DT) : Set_List(DAT_LST_METER, FL_DT)
        Input(T, FL_DT) : Set_List(LST_METHOD, FL_DT)
        'GRAB THE CALC ITEM SELECTED
        Input(T, CALC_ITEM)
        ' Calc_Click marks the loaded item and clears results. A stored 2 sets CALC_ITEM without
        ' marking any label.
        Select Case CALC_ITEM
            Case CALC_ITEM_P 'P
                Calc_Click(CALC_LBL_P, DAT_P)
            Case CALC_ITEM_Q 'Q
                Calc_Click(CALC_LBL_Q, DAT_Q)
        End Select
        Read_GP_GC60(T, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)
        LOCAL_TITLE = LineInput(T)
        LOCAL_PROJECT = LineInput(T)
        LOCAL_PREPARED = LineInput(T)
        LOCAL_REVIEWED = LineInput(T)
        LOCAL_NOTES = CalcNotes.Notes_IO(T)
        FileClose(T)
        On Error GoTo 0
        ' The file's elevation or atmospheric unit is applied only now, after Set_Patm has rebuilt
        ' the unit list for the loaded method.
        Set_List(UNIT_LST_ZUS, VER_STR) : Clear_Form()
    End Sub

    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Resets every entry and the notes, and detaches the file. The factors go back to "1" instead
    ''' of empty, so method 11 starts with valid values.
    ''' </summary>
    Sub Clear_All()
        CALC_OK = 0
        DAT_P.Text = ""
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
        Clear_Form()
        FILENAME = ""
        Text = FORM_TITLE & "..."
    End Sub

    ''' <summary>
    ''' Method 0 disables the elevation field. Method 11 turns it into an atmospheric-pressure field
    ''' with absolute pressure units. Any other method makes it an elevation field. The unit text is
    ''' saved first because Make_List_Units repopulates the list.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim TUS As String = UNIT_LST_ZUS.Text 'SAVE UNIT STRING
        Dim ABS_Pus As Short = 0
        ' A label starting with "A" means the field is already "Atm Pressure:", so the user's
        ' absolute unit is kept. Otherwise the absolute counterpart of the inlet pressure unit is
        ' chosen.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then ABS_Pus = 1 'CHK ABS UNITS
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
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1) 'ABSOLUTE VALUES ONLY
                If ABS_Pus Then
                    Set_List(UNIT_LST_ZUS, TUS)
                Else
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Set_List(UNIT_LST_ZUS, TUS)
        End Select
    End Sub


    Sub CK_Calc()
        ' Enter recalculates only after a calculation has been asked for. Before that it just
        ' clears results.
        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If
    End Sub

    Sub Set_ZF(ByRef Z_METHOD As Short)
        Select Case Z_METHOD
            Case 11

                ' Non-positive factors are replaced by "1", so showing the boxes never leaves
                ' values that Calculate would reject.
                LBL_ZB.Visible = True : DAT_ZB.Visible = True : If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"
                LBL_ZF.Visible = True : DAT_ZF.Visible = True : If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"
            Case Else
                LBL_ZB.Visible = False : DAT_ZB.Visible = False
                LBL_ZF.Visible = False : DAT_ZF.Visible = False
        End Select
    End Sub

    Private Sub UNIT_LST_DPUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_DPUS.SelectedIndexChanged
        ' Unit changes invalidate results, since outputs are converted with these units.
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_DPUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_DPUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Reads Save_Data's layout. The first two reads pass over the VER_NO and PRGM_VER lines. A
    ''' verno above 60 selects mode 1 of Read_GP_GC60; File_Router passes 61 for current files and
    ''' 60 for "GC60_TURB" files.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim T As Short
        Dim FL_DT As String = ""
        Dim TMP_SING As Single
        Dim VER_STR As String = ""
        On Error Resume Next
        CALC_OK = 0
        T = FreeFile()
        FileOpen(T, DATAFILE, OpenMode.Input)
        Input(T, FL_DT)
        'LETS READ & PASS OVER DATA AS ENTRY
        FL_DT = LineInput(T)
        Input(T, TMP_SING) : DAT_P.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_Q.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_Z.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_TF.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_ZB.Text = Format(TMP_SING, "0.##########")
        Input(T, TMP_SING) : DAT_ZF.Text = Format(TMP_SING, "0.##########")
        Input(T, FL_DT) : Set_List(UNIT_LST_PUS, FL_DT)
        Input(T, FL_DT) : Set_List(UNIT_LST_DPUS, FL_DT)
        Input(T, FL_DT) : Set_List(UNIT_LST_QUS, FL_DT)
        ' The ZUS unit is held back and applied after Set_Patm rebuilds that list, as in Get_GC50.
        Input(T, VER_STR)
        Input(T, FL_DT) : Set_List(UNIT_LST_TUS, FL_DT)
        Input(T, FL_DT) : Set_List(DAT_LST_METER, FL_DT)
        Input(T, FL_DT) : Set_List(LST_METHOD, FL_DT)
        'GRAB THE CALC ITEM SELECTED
        Input(T, CALC_ITEM)
        Select Case CALC_ITEM
            Case CALC_ITEM_P 'P
                Calc_Click(CALC_LBL_P, DAT_P)
            Case CALC_ITEM_Q 'FLOW RATE
                Calc_Click(CALC_LBL_Q, DAT_Q)
        End Select
        If verno > 60 Then
            Read_GP_GC60(T, GP, 1)
        Else
            Read_GP_GC60(T, GP, 0)
        End If
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)
        LOCAL_TITLE = LineInput(T)
        LOCAL_PROJECT = LineInput(T)
        LOCAL_PREPARED = LineInput(T)
        LOCAL_REVIEWED = LineInput(T)
        LOCAL_NOTES = CalcNotes.Notes_IO(T)
        FileClose(T)
        On Error GoTo 0
        Set_List(UNIT_LST_ZUS, VER_STR)
        Clear_Form()
    End Sub

    Private Sub CalcTurbine_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LST_METHOD.Focus()
    End Sub

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' Runs Calculate in table mode. The menu is enabled only while flow rate is the solved item.
    ''' </summary>
    Private Sub MENU_CALC_TABLE_Click(sender As Object, e As EventArgs) Handles MENU_CALC_TABLE.Click
        Clear_Form()
        CALC_OK = 1
        Calculate(1)
    End Sub

    ''' <summary>
    ''' Returns 1 after loading, -1 for an unrecognised tag and 0 for "CANCEL". For example,
    ''' "GC60_TURB" jumps to GC60 and calls Get_GC60 with 60.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 61)
            Case "GC60_TURB"
                GoTo GC60
            Case "GC50_TURB"
                Get_GC50(filename)
            Case "CANCEL"
                Exit Function
            Case Else
                Return -1
        End Select
        Return 1

GC60:
        Get_GC60(filename, 60)
        Return 1

    End Function

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new instance of this form is created and passed with this one to Open_Duplicate_Form.
        Dim calc_turb_dup As New CalcTurbine
        Open_Duplicate_Form(Me, calc_turb_dup)
    End Sub
End Class
