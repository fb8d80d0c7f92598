Option Explicit On

''' <summary>
''' Single calculation window: reads meter, pressure, flow, elevation or atmospheric pressure, and
''' temperature inputs, combines them with the base-condition set in GP, and produces the rated
''' capacity adjustment factor plus either the inlet pressure or the flow rate, whichever label the
''' user marked as calculated.
''' </summary>
Friend Class CalcRotary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Which input is solved for: CALC_ITEM_P (1) or CALC_ITEM_Q (3), taken from the clicked
    ''' label's Tag in Calc_Click; any other value makes Calculate stop with "No Item Selected".
    ''' </summary>
    Private CALC_ITEM As Short
    Dim DETAIL As String
    Dim FILENAME As String
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    ''' <summary>
    ''' Set to 1 once Calculate has been requested; CK_Calc uses it so that pressing Enter in a
    ''' field recalculates rather than just clearing the result.
    ''' </summary>
    Dim CALC_OK As Short
    ''' <summary>
    ''' Atmospheric pressure added to gauge inlet pressure during a calculation; kept at form level
    ''' because Print_Handler passes it to Print_Base_Props.
    ''' </summary>
    Dim PATM As Single
    ''' <summary>
    ''' Flowing compressibility from the last calculation, starting at 1 on load; Print_Handler also
    ''' reads it.
    ''' </summary>
    Dim ZF As Single
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    ''' <summary>
    ''' 1 only after a successful non-table calculation; Clear_Form resets it and Print_Handler uses
    ''' it to choose between the result notes and "Calculation Not Completed".
    ''' </summary>
    Dim CALC_DONE As Short
    ''' <summary>
    ''' Nonzero when the user cancelled, which stops Deactivate from sharing data and FormClosed
    ''' from writing the ini file.
    ''' </summary>
    Dim CANCEL_OK As Short
    ''' <summary>
    ''' Passed to Calc_ZF on each call; Print_Handler prints a warning note whenever it is nonzero.
    ''' </summary>
    Dim IGNORED As Short
    Dim ROE As Single
    Dim ROESTP As Single
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' While 1, Clear_Form returns right after setting CHANGED, so list events raised during Load
    ''' leave the result box and the table window alone.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Set by every Clear_Form call; reset to 0 by the first Paint, an open and a save. CMD_CLOSE
    ''' only offers to save when it is nonzero and a file name is set.
    ''' </summary>
    Dim CHANGED As Short
    ''' <summary>
    ''' Typed as Object so show/close are late-bound; it holds the CalcTable opened by a table
    ''' calculation, and Clear_Form and FormClosed close it inside Try blocks because it may be
    ''' Nothing or already closed.
    ''' </summary>
    Dim form_calc_table As Object
    ''' <summary>
    ''' Base-condition property set for this form: edited through CMD_BASE, written by Write_GP,
    ''' read back by Read_GP or Read_GP_GC60, and passed to the table window.
    ''' </summary>
    Private GP As FNCT_PROP.BASE_PROP
    Dim calc_msg As String = ""

    ''' <summary>
    ''' These two values must match the Tag strings of CALC_LBL_P ("1") and CALC_LBL_Q ("3"), since
    ''' Calc_Click converts the Tag directly into CALC_ITEM.
    ''' </summary>
    Const CALC_ITEM_P As Short = 1
    Const CALC_ITEM_Q As Short = 3
    ''' <summary>
    ''' Written as the first line of every saved file; File_Router compares it with the version
    ''' string it is given to choose a reader.
    ''' </summary>
    Const VER_NO As String = "GC61_RTRY"
    ''' <summary>
    ''' Index of this form in APPFORM and the key used when exchanging values through the shared
    ''' meter data.
    ''' </summary>
    Const FORMNO As Short = 92
    Const FORM_TITLE As String = "Rotary Meter Values"
    Const FILE_EXT As String = "rtm"

    ''' <summary>
    ''' Validates inputs, converts them to calculation units, works out atmospheric pressure and
    ''' compressibility, then either opens a table window (calc_type 1) or calls
    ''' FNCT_METER.Calc_Rotary and writes results back in display units; when pressure is the
    ''' unknown it repeats until the pressure settles.
    ''' </summary>
    Private Sub Calculate(ByRef calc_type As Short)
        Dim PRP_FILE As String = ""
        Dim RMTR_IDX As Short
        Dim DP_CALC As Single
        Dim PB As Single
        Dim TB As Single
        Dim SG As Single
        Dim V As Single
        Dim CPCV As Single
        Dim HV As Single
        Dim PA_METHOD As Short
        Dim Z_METHOD As Short
        Dim ZUS_STR As String
        Dim PUS_STR As String
        Dim pb_factor As Single
        Dim q_factor As Single
        Dim PF As Single
        Dim PFS As Double
        Dim ZVAL As Single
        Dim ELEV As Single
        Dim ZB As Single
        Dim FILE_ERROR As Short
        Dim CALC_METHOD_STR As String = ""
        Dim PF_OLD As Double
        Dim KOUNT As Short
        Dim CMETH As Short
        Dim TF As Single

        IGNORED = 0
        On Error GoTo CALC_ERROR
        ' A negative item-data value means the meter text does not match any list entry, so
        ' nothing can be calculated.
        RMTR_IDX = CShort(FNCT_LIST.Get_List_Itemdata(DAT_LST_METER))
        If RMTR_IDX < 0 Then
            MsgBox("Unacceptable Meter Size/Type Code.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            Exit Sub
        End If

        PUS_STR = UNIT_LST_PUS.Text
        pb_factor = FNCT_CALCFACT.Calc_Fact("PUS", PUS_STR, 0)
        ' Each entered value is multiplied by its unit factor, e.g. 10 entered with a factor of 2
        ' gives PF = 20; the results are later divided by the same factor to show them in the
        ' selected unit.
        PF = CSng(FNCT_CVAL.CVal(DAT_P.Text) * pb_factor)

        q_factor = FNCT_CALCFACT.Calc_Fact("QUS", CStr(UNIT_LST_QUS.Text), 0)
        PFS = FNCT_CVAL.CVal(DAT_Q.Text) * q_factor

        ZUS_STR = UNIT_LST_ZUS.Text
        ZVAL = CSng(FNCT_CVAL.CVal(DAT_Z.Text))
        ' ZVAL keeps the raw number because, under atmospheric-pressure method 11, the same box
        ' holds a pressure rather than an elevation.
        ELEV = CSng(ZVAL * FNCT_CALCFACT.Calc_Fact("LUS", ZUS_STR, 0))
        ' PB, TB, SG and the PA_METHOD and Z_METHOD selectors used below are taken from this call;
        ' a negative return means the base conditions are unusable, so focus moves to the Base
        ' Conditions button.
        If FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, SG, V, CPCV, HV, PRP_FILE, PA_METHOD, Z_METHOD, 0) < 0 Then
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' An absolute pressure unit already includes atmosphere, so PATM is 0 and adding it later
        ' changes nothing.
        If FNCT_CALCFACT.Pus_Is_Abs(PUS_STR) Then
            PATM = 0
        ElseIf PA_METHOD = 11 Then
            ' Method 11 turns the elevation box into an "Atm Pressure" box (see Set_Patm), so its
            ' value is converted with a pressure factor looked up from the ZUS unit text.
            PATM = CSng(ZVAL * FNCT_CALCFACT.Calc_Fact("PUS", ZUS_STR, 0))
        Else
            PATM = CSng(FNCT_PATM.Calc_Patm(ELEV, ELEV, PA_METHOD))
        End If
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            DAT_Z.Focus()
            GoTo CALC_EXIT
        End If
        ' PF becomes absolute from here on: with 5 entered, a factor of 1 and PATM 14.7, PF =
        ' 19.7; the converged result has PATM removed again before display.
        PF = PF + PATM
        ' Temperature is converted to the "R" scale, so a value at or below zero there is rejected
        ' a few lines further on.
        TF = CSng(FNCT_CALCFACT.Calc_T(CStr(UNIT_LST_TUS.Text), "R", FNCT_CVAL.CVal(DAT_TF.Text)))
        CMETH = CShort(FNCT_LIST.Get_List_Itemdata(LST_METHOD))
        If CMETH < 0 Then
            MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If
        Select Case CALC_ITEM
            Case CALC_ITEM_P
                CALC_METHOD_STR = "P"
            Case CALC_ITEM_Q
                CALC_METHOD_STR = "Q"
            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
                Exit Sub
        End Select
        ' Flow is an input unless Q is the unknown, so it must be positive in every other case.
        If (PFS <= 0) And (CALC_ITEM <> CALC_ITEM_Q) Then
            MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            DAT_Q.Focus()
            Exit Sub
        End If
        If TF <= 0 Then
            MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            DAT_TF.Focus()
            Exit Sub
        End If
        If PF < 0 Then
            MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
        End If
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            DAT_Z.Focus()
            GoTo CALC_EXIT
        End If
        ' PF_OLD and KOUNT drive the pressure loop below: convergence is judged by how far PF
        ' moved between passes.
        PF_OLD = PF
        KOUNT = 0
        Do
            ' Z method 11 takes base and flowing compressibility straight from the two manual
            ' boxes that Set_ZF shows; any other method computes both values through Calc_ZF.
            If Z_METHOD = 11 Then
                ZB = CSng(FNCT_CVAL.CVal(DAT_ZB.Text))
                ZF = CSng(FNCT_CVAL.CVal(DAT_ZF.Text))
                If ZB <= 0 Then
                    MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
                    DAT_ZB.Focus()
                    Exit Sub
                End If
                If ZF <= 0 Then
                    MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
                    DAT_ZF.Focus()
                    Exit Sub
                End If
            Else
                ' Base compressibility is evaluated at base pressure and base temperature (PB, TB
                ' passed as the flowing values); a result of exactly 0 marks a method this routine
                ' cannot use.
                ZB = FNCT_ZF.Calc_ZF(Z_METHOD, PB, PATM, PB, TB, SG, TB, PRP_FILE, ROE, IGNORED, 0, 1)
                If ZB = 0 Then
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
                    GoTo CALC_EXIT
                End If
                If ZB < 0 Then
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
                    ZB = 1
                End If
                ' Flowing compressibility uses the current absolute PF and TF, so during the
                ' pressure loop it is recomputed on every pass.
                ZF = FNCT_ZF.Calc_ZF(Z_METHOD, PF, PATM, PB, TB, SG, TF, PRP_FILE, ROE, IGNORED, 0, 1)
                If ZF < 0 Then
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
                    ZF = 1
                End If
            End If

            ' calc_type 1 comes from the "Calculate Table Of Results" menu: the prepared inputs
            ' are copied into FNCT_TABLE's shared fields and a CalcTable window is opened instead
            ' of calculating a single result.
            Select Case calc_type
                Case 1
                    FNCT_TABLE.calc_tbl_rot_mtr_idx = RMTR_IDX
                    FNCT_TABLE.calc_tbl_tf = TF
                    FNCT_TABLE.calc_tbl_sg = SG
                    FNCT_TABLE.calc_tbl_pb = PB
                    FNCT_TABLE.calc_tbl_tb = TB
                    FNCT_TABLE.calc_tbl_zb = ZB
                    FNCT_TABLE.calc_tbl_zf = 1

                    FNCT_TABLE.calc_tbl_patm = PATM

                    FNCT_TABLE.calc_tbl_rot_size_type = DAT_LST_METER.Text
                    FNCT_TABLE.calc_tbl_calc_method = CMETH
                    FNCT_TABLE.calc_tbl_calc_method_str = FNCT_APP.MakeStr(LST_METHOD.Text)

                    FNCT_TABLE.calc_tbl_gp = GP
                    FNCT_TABLE.calc_table_idx = CALC_TABLE_ROTARY
                    FNCT_TABLE.calc_tbl_units_are_abs = CBool(FNCT_CALCFACT.Pus_Is_Abs(UNIT_LST_PUS.Text))

                    ' The reference is kept so that any later Clear_Form or closing of this form
                    ' also closes the table, which would otherwise show results for inputs that
                    ' have since changed.
                    form_calc_table = New CalcTable
                    form_calc_table.show()

                    ' Leaving through CALC_EXIT means CALC_DONE stays 0 and DAT_CALC stays empty
                    ' for a table run.
                    GoTo CALC_EXIT
            End Select

            ' CALC_METHOD_STR ("P" or "Q") tells the routine which quantity is unknown; any
            ' nonzero return is treated as failure, and the adjustment factor comes back in
            ' DP_CALC.
            FILE_ERROR = FNCT_METER.Calc_Rotary(CMETH, CALC_METHOD_STR, RMTR_IDX, PF, PFS, TF, SG, PB, TB, ZB, ZF, DP_CALC)
            If FILE_ERROR <> 0 Then
                MsgBox("Calculation Error.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
                Exit Sub
            End If

            Select Case CALC_ITEM
                Case CALC_ITEM_P
                    ' Pressure is accepted once two passes differ by less than P_TOL; PATM is then
                    ' removed so the gauge value is shown in the user's unit.
                    If System.Math.Abs(PF - PF_OLD) < FNCT_GLOBAL.P_TOL Then
                        PF = PF - PATM
                        DAT_P.Text = Format(PF / pb_factor, FNCT_DEC.DEC(10).FORMAT_STR)
                        Exit Do
                    Else
                        ' KOUNT counts passes that did not converge, so Calc_Rotary runs at most
                        ' 11 times; after the last one the calculation stops with a message.
                        If KOUNT < 10 Then
                            PF_OLD = PF
                            KOUNT = KOUNT + 1
                        Else
                            MsgBox("Calculation Error - The Inlet Pressure Calculation Did Not Converge.", MsgBoxStyle.Critical, "LantaNia Error...")
                            Exit Sub
                        End If
                    End If
                Case CALC_ITEM_Q
                    ' Solving for flow needs no iteration, because the compressibility factors
                    ' depend only on pressure and temperature, which are both inputs here.
                    DAT_Q.Text = Format(PFS / q_factor, FNCT_DEC.DEC(6).FORMAT_STR)
                    Exit Do
                Case Else
                    Exit Do
            End Select
        Loop
        ' DEC(37) is set to three decimals in CalcRotary_Load, so the factor is always shown to
        ' that precision.
        DAT_CALC.Text = Format(DP_CALC, FNCT_DEC.DEC(37).FORMAT_STR)

        CALC_DONE = 1
        ' Removing the asterisks from the button caption is the visible sign that the displayed
        ' result matches the current inputs; Clear_Form puts them back.
        CMD_CALC.Text = "Ca&lculate"

CALC_EXIT:
        On Error GoTo 0
        Exit Sub

' Any runtime error in the calculation (for example a bad unit conversion) lands here; the wait
' state is cleared before the message so the cursor does not stay busy.
CALC_ERROR:
        Call FNCT_APP.Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
        Resume CALC_EXIT
    End Sub
    ''' <summary>
    ''' Marks which quantity is the unknown: both labels and both boxes are reset first, then only
    ''' the chosen label is underlined and its box set up as a calculated field, so exactly one of P
    ''' and Q is ever marked.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As System.Windows.Forms.TextBox)
        FNCT_FORMS.Set_Font_Underline(CALC_LBL_P, 0)
        FNCT_FORMS.Set_Font_Underline(CALC_LBL_Q, 0)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_P, 0, TT)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        FNCT_FORMS.Set_Calc(DAT_P, 0, 0, TT)
        FNCT_FORMS.Set_Calc(DAT_Q, 0, 0, TT)
        CALC_ITEM = CShort(LBL.Tag)
        FNCT_FORMS.Set_Font_Underline(LBL, 1)
        FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
        FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
        ' A calculated box should not keep the caret, so focus moves to the next tab stop.
        If DAT.Focused Then
            SelectNextControl(DAT, True, True, True, True)
        End If
        Clear_Form()
        ' Table output is only offered when flow is the unknown, matching the FNCT_TABLE hand-off
        ' in Calculate.
        Select Case CALC_ITEM
            Case CALC_ITEM_Q
                MENU_CALC_TABLE.Enabled = True
            Case Else
                MENU_CALC_TABLE.Enabled = False
        End Select
    End Sub
    Private Sub CALC_LBL_P_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P.Click
        Calc_Click(CALC_LBL_P, DAT_P)
    End Sub
    Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
        Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub
        ''' <summary>
        ''' Opens the base-condition editor on GP; only when it was not cancelled is GP read back
        ''' and the atmospheric and compressibility inputs rebuilt for the possibly new methods,
        ''' which also invalidates the current result.
        ''' </summary>
        Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
            Dim IDX As Short = 0
            FNCT_BASE.Set_Base_Props(IDX, GP)
            If FNCT_GLOBAL.APP_CANCEL = 0 Then
                IDX = 0
                FNCT_BASE.Get_Base_Props(IDX, GP)
                Set_Patm(GP.PATM_METHOD)
                Set_ZF(GP.Z_METHOD)
                Clear_Form()
            End If
        End Sub
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Dim calc_type As Short
        ' The old result is cleared before calculating, so a calculation that fails leaves the
        ' result box empty instead of stale.
        Clear_Form()
        CALC_OK = 1
        calc_type = 0
        Call Calculate(calc_type)
    End Sub
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub
    ''' <summary>
    ''' Offers to save to the current file only when one is open and something changed; the
    ''' CANCEL_OK reset ensures FormClosed still writes the ini state.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        If (FILENAME <> "") And (CHANGED <> 0) Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OKCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If
        CANCEL_OK = 0
        Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub
    Private Sub CMD_METER_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO_METER.Click
        Dim METER_SIZE As Short
        METER_SIZE = CShort(FNCT_LIST.Get_List_Itemdata(DAT_LST_METER))
        ' -1 from Get_List_Itemdata means the typed code matches no list entry, so there is no
        ' device data to show.
        If METER_SIZE <> -1 Then
            FNCT_APP.Show_Device(7, 0, METER_SIZE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "LantaNia Warning...")
        End If
    End Sub
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' The form passes itself so the chosen file can be loaded into it; on success the previous
        ' result is dropped and the file name goes into the caption.
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = "Rotary Meter Values - " & LCase(FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' SetPrint reports cancellation through the global APP_CANCEL; printing itself runs
        ' through Print_Calc, which uses this form's Print_Handler.
        SetPrint.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub
        Print_Calc(Me)
    End Sub
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user backs out; any other result continues to write
        ' FILENAME and show it in the caption.
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = "Rotary Meter Values - " & LCase(FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_SEL_METER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_METER.Click
        ' The three globals pass the current code, selection style and list name to the
        ' SelectMeter dialog, which returns the pick in MTR_SELECT_LAST_CODE.
        MTR_SELECT_LAST_CODE = DAT_LST_METER.Text
        MTR_SELECT_STYLE = 1
        MTR_SELECT_STR = "METER_R"
        SelectMeter.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub
        Call FNCT_LIST.Set_List(DAT_LST_METER, MTR_SELECT_LAST_CODE)
    End Sub
    Private Sub DAT_LST_METER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_METER.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub DAT_LST_METER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_METER.KeyPress
        ' Form_Key_Press_Clear processes the key and returns its code; 13 (Enter) is used here and
        ' in the other KeyPress handlers as a shortcut to recalculate.
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        Call Form_Got_Focus(DAT_P)
    End Sub
    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        Call Form_Got_Focus(DAT_Q)
    End Sub
    Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_TF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TF.Enter
        Call Form_Got_Focus(DAT_TF)
    End Sub
    Private Sub DAT_TF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TF.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        Call Form_Got_Focus(DAT_Z)
    End Sub
    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_ZB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZB.Enter
        Call Form_Got_Focus(DAT_ZB)
    End Sub
    Private Sub DAT_ZB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZF.Enter
        Call Form_Got_Focus(DAT_ZF)
    End Sub
    Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' When the shared-data preference is on, the current inputs are copied into SHARED_METER_DATA
    ''' each time this window loses focus, so another form can pick them up; ZB and ZF are copied
    ''' only while the manual compressibility boxes are shown.
    ''' </summary>
    Private Sub CalcRotary_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)
        With SHARED_METER_DATA
            .TYPE = 1
            .P = DAT_P.Text
            .PUS = UNIT_LST_PUS.Text
            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .Z = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .TF = DAT_TF.Text
            .TUS = UNIT_LST_TUS.Text
            If DAT_ZB.Visible Then
                .ZB = DAT_ZB.Text
                .ZF = DAT_ZF.Text
            End If
            .Z_METHOD = GP.Z_METHOD
        End With
    End Sub
    Private Sub CalcRotary_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so dividing by &H10000 gives 1 for
        ' Shift, 2 for Ctrl and 4 for Alt; only Ctrl on its own passes the next test.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift <> 2 Then Exit Sub
        Select Case KeyCode
            Case System.Windows.Forms.Keys.D
                ' Ctrl+D shows the DETAIL text, but only once a flowing temperature has been
                ' entered.
                If DAT_TF.Text = "" Then Exit Sub
                MsgBox(DETAIL, MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Detailed Calculation Values...")
        End Select
    End Sub
    Private Sub CalcRotary_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim LST As System.Windows.Forms.ComboBox

        CALC_OK = 0
        ' BASE_BLOCK is set while this form is open and cleared again in FormClosed.
        BASE_BLOCK = 1
        ZF = 1

        ' Building the lists below raises SelectedIndexChanged events that call Clear_Form; this
        ' flag keeps those calls from changing the result display during load.
        FORM_LOADING = 1
        CALC_DONE = 0

        ' The starred caption means no current result; Calculate removes the stars after success.
        CMD_CALC.Text = "*** Ca&lculate ***"

        Call FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Call FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
        APPFORM(FORMNO).STYLE = 5
        LST = DAT_LST_METER
        ' Make_List_Prop takes the combo through a local variable that is then assigned back to
        ' the field.
        Call FNCT_LIST.Make_List_Prop(LST, "METER_R", -1)
        DAT_LST_METER = LST

        Call FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)

        With LST_METHOD
            .Items.Clear()
            ' Only one method exists; its item data 0 is what Calculate and Print_Handler's
            ' reference lookup expect.
            .Items.Add(New FNCT_LIST.LISTITEM("Generic Rotary Meter Flow", 0))
        End With
        With DEC(37)
            .FORMAT_STR = Set_Dec(3)
        End With
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        DAT_CALC.BackColor = Set_VB_Color(8454143)
        ' -1 is True in VB, so the next Paint performs the one-time import of shared data.
        FIRST_PAINT = -1

        FORM_LOADING = 0
    End Sub
    ''' <summary>
    ''' On the first paint only, values may be pulled in from another form according to
    ''' Ck_Shared_Form: 0 leaves the form alone, 2 delegates to Set_Shared_Form, and any other
    ''' result copies each group of non-empty shared fields with its unit.
    ''' </summary>
    Private Sub CalcRotary_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        With SHARED_METER_DATA
            If FIRST_PAINT Then
                If PREF(PREF_IDX_SHARE_DATA) Then
                    Select Case Ck_Shared_Form(FORMNO)
                        Case SHARE_FORMNO.NONE

                        Case SHARE_FORMNO.SAME
                            Call Set_Shared_Form(Me)
                        Case Else
                            If .P <> "" Then
                                DAT_P.Text = .P
                                Call FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                Call FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            End If
                            If .Z <> "" Then
                                ' Set_Patm runs before the value and unit are filled in because it
                                ' rebuilds the ZUS unit list for the shared atmospheric method.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_Z.Text = (.Z)
                                Call FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
                            End If

                            If .TF <> "" Then
                                DAT_TF.Text = .TF
                                Call FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .ZB <> "" Then
                                ' Set_ZF makes the manual compressibility boxes visible before
                                ' they are filled.
                                Call Set_ZF(.Z_METHOD)
                                DAT_ZB.Text = .ZB
                                DAT_ZF.Text = .ZF
                            End If
                    End Select
                End If
                FIRST_PAINT = 0
                CHANGED = 0
            End If

        End With
    End Sub
    Private Sub CalcRotary_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Unless cancelled, the current inputs are written to the form's ini file in the normal
        ' save format; the table window is then closed if one is open.
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0
        Try
            form_calc_table.close()
        Catch ex As Exception
            ' do nothing
        End Try
    End Sub
    ''' <summary>
    ''' Writes one calculation: version tag, program version, six numeric inputs, the four unit
    ''' texts, meter, method, CALC_ITEM, the GP block, then the title, project, prepared, reviewed
    ''' and notes text; Get_GC60 reads back exactly this order.
    ''' </summary>
    Sub Save_Data(ByRef FILENAME As String)
        Dim FNO As Short

        On Error GoTo SAVE_DATA_ERROR

        ' FreeFile supplies an unused file number; errors skip to the close so the handle is
        ' always released, with no message.
        FNO = CShort(FreeFile)
        FileOpen(FNO, FILENAME, OpenMode.Output)

        PrintLine(FNO, VER_NO)
        PrintLine(FNO, PRGM_VER)

        ' Numbers pass through CVal before WriteLine, so blank or non-numeric boxes are stored as
        ' numbers and reload formatted.
        WriteLine(FNO, CVal(DAT_P.Text))
        WriteLine(FNO, CVal(DAT_Q.Text))
        WriteLine(FNO, CVal(DAT_TF.Text))
        WriteLine(FNO, CVal(DAT_Z.Text))
        WriteLine(FNO, CVal(DAT_ZB.Text))
        WriteLine(FNO, CVal(DAT_ZF.Text))
        PrintLine(FNO, UNIT_LST_PUS.Text)
        PrintLine(FNO, UNIT_LST_QUS.Text)
        PrintLine(FNO, UNIT_LST_TUS.Text)
        PrintLine(FNO, UNIT_LST_ZUS.Text)
        PrintLine(FNO, DAT_LST_METER.Text)
        PrintLine(FNO, LST_METHOD.Text)
        PrintLine(FNO, CALC_ITEM)
        Call Write_GP(FNO, GP)
        PrintLine(FNO, LOCAL_TITLE)
        PrintLine(FNO, LOCAL_PROJECT)
        PrintLine(FNO, LOCAL_PREPARED)
        PrintLine(FNO, LOCAL_REVIEWED)
        PrintLine(FNO, LOCAL_NOTES)

SAVE_DATA_EXIT:
        FileClose(FNO)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub
SAVE_DATA_ERROR:
        GoTo SAVE_DATA_EXIT
    End Sub
    ''' <summary>
    ''' Invalidates any displayed result after an input change: marks the form changed, blanks the
    ''' result, restores the starred button, and closes any table built from the old inputs.
    ''' </summary>
    Sub Clear_Form()

        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        DAT_CALC.Text = ""

        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Try
            form_calc_table.close()
        Catch ex As Exception
            ' do nothing
        End Try
    End Sub
    ''' <summary>
    ''' Print callback for one page: header and project block, method, meter inputs, the manual
    ''' compressibility pair only when shown, the result, base properties, then notes, references
    ''' and the user's notes, finishing with the print status message.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim msg_str As String = ""
        Dim ERR_FLAG As Short
        Dim idx As Short
        Dim LOCAL_GP As FNCT_PROP.BASE_PROP_OK

        APP_CANCEL = 0
        ERR_FLAG = 0
        idx = 0
        SKIP_DATE = 0
        ' The event args are stored globally because the Do_Print helpers draw through PRINT_EVENT
        ' and advance PRINT_Y themselves.
        PRINT_EVENT = e  'Make the event arguments global

        On Error GoTo PRINT_HANDLER_ERROR

        Call Calc_Line_Height(PRINT_EVENT)

        Call Do_Print_Title("Rotary Meter Values Calculation", LOCAL_TITLE, 1)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, 1)
        Call Do_Print_Filename(FILENAME, 1)

        Call Do_Print_Calc_Title(0, 1, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_One_Line("Calculation Method", LST_METHOD.Text, 1, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Meter Data...", 0, 1, 0)
        Call Do_One_Line("  Meter Size/Type Code", (DAT_LST_METER.Text), 1, 0)
        Call Do_One_Line("  Inlet Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, 1, 0)
        Call Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, 1, 0)
        Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, 1)
        Call Do_One_Line("  Gas Flowing Temperature", DAT_TF.Text & " " & UNIT_LST_TUS.Text, 1, 0)
        If LBL_ZB.Visible Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Call Do_One_Line("  Compressibility Factor (Base)", DAT_ZB.Text, 1, 0)
            Call Do_One_Line("  Compressibility Factor (Flowing)", DAT_ZF.Text, 1, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0, 1, 0)
        Call Do_One_Line("  Rated Capacity Adjustment Factor", DAT_CALC.Text, 1, 0)

        ' Every flag in LOCAL_GP is set before it goes to Print_Base_Props together with the real
        ' GP and this calculation's PATM and ZF.
        LOCAL_GP.PB = 1
        LOCAL_GP.TB = 1
        LOCAL_GP.V = 0
        LOCAL_GP.SG = 1
        LOCAL_GP.CPCV = 0
        LOCAL_GP.HV = 0
        LOCAL_GP.PRP = 1
        LOCAL_GP.PATM = 1
        LOCAL_GP.PATM_METHOD = 1
        LOCAL_GP.ZF = 1
        LOCAL_GP.Z_METHOD = 1
        Call Print_Base_Props(GP, LOCAL_GP, PATM, ZF, 1, 1)
        Call Do_Print_Notes_Title(1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Result notes are printed only after a successful calculation; otherwise a single "not
        ' completed" line appears.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case CALC_ITEM_P
                    Call Do_Print_Notes("The Inlet Pressure value was calculated.", 0, 1, 0)
                Case CALC_ITEM_Q
                    Call Do_Print_Notes("The Flow Rate value was calculated.", 0, 1, 0)
            End Select
            If IGNORED Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, 1, 0)
            End If

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Comments:", 0, 1, 0)
            Call Do_Print_Notes("These calculations are only valid for establishing the capacity of rotary type displacement meters.", 0.1, 1, 0)
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, 1, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, 1, 0)
        idx = CShort(FNCT_LIST.Get_List_Itemdata(LST_METHOD))
        ' References follow the method's item data; only method 0 has text, so any other value
        ' prints an empty reference.
        Select Case idx
            Case 0
                msg_str = "American Gas Association, GEOP Series, Measurement, Book M-1, 1993.; " & "DMD Dresser, The Application of Temperature and/or Pressure Correction Factors in Gas Measurement, RM 135, 1999."
            Case Else

        End Select
        Call Do_Print_Notes("Calculation Method - " & msg_str, 0.1, 1, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, 1, 0)
        Call Do_Print_Notes("Compressibility Factor Method - " & FNCT_REF.Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, 1, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, 1, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, 1, 0)

        Call Do_Print_Prgm(-1)

        ' DoEvents lets a cancel request set APP_CANCEL = -1, which is reported through ERR_FLAG
        ' -2.
        Application.DoEvents()
        If APP_CANCEL = -1 Then
            ERR_FLAG = -2
            GoTo PRINT_HANDLER_OK_EXIT
        End If

PRINT_HANDLER_OK_EXIT:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Call Set_App_Wait(0)
        Call Do_Print_Msg(ERR_FLAG)
        Exit Sub

' Retry resumes the statement that failed; Cancel jumps to the normal exit with ERR_FLAG -3 so the
' print dialog is still closed and the wait state cleared.
PRINT_HANDLER_ERROR:
        Select MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...")
            Case MsgBoxResult.Cancel
                APP_CANCEL = -1
                ERR_FLAG = -3
                Resume PRINT_HANDLER_OK_EXIT
            Case Else
                Resume
        End Select
    End Sub
    ''' <summary>
    ''' Reads the older "GC50_RTRY" layout: after two header lines it skips a block of component
    ''' values, then reads P, Q, elevation and TF, unit texts converted from legacy names, meter,
    ''' method, CALC_ITEM, GP and the notes.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim FNO As Short
        Dim BIGTEMP As String = ""
        Dim MULTTEMP As Single
        Dim C_LOOP As Short
        Dim COMP_UPPER As Short
        Dim COMP_OFFSET As Short

        On Error GoTo GET_DATA_ERROR

        CALC_OK = 0
        FNO = CShort(FreeFile)

        FileOpen(FNO, DATAFILE, OpenMode.Input)

        Input(FNO, BIGTEMP)
        BIGTEMP = LineInput(FNO)
        Input(FNO, COMP_OFFSET)
        Input(FNO, COMP_UPPER)
        ' COMP_UPPER + 1 values are skipped here (e.g. 21 for COMP_UPPER 20), and the next loop
        ' skips COMP_OFFSET - 99 more, none when COMP_OFFSET is below 100.
        For C_LOOP = 0 To COMP_UPPER
            Input(FNO, BIGTEMP)
        Next C_LOOP
        For C_LOOP = 100 To COMP_OFFSET
            Input(FNO, BIGTEMP)
        Next C_LOOP
        Input(FNO, MULTTEMP)
        DAT_P.Text = Format(MULTTEMP, "0.##########")
        Input(FNO, MULTTEMP)
        DAT_Q.Text = Format(MULTTEMP, "0.##########")

        Input(FNO, MULTTEMP)
        DAT_Z.Text = Format(MULTTEMP, "0.##########")
        Input(FNO, MULTTEMP)
        DAT_TF.Text = Format(MULTTEMP, "0.##########")

        Input(FNO, BIGTEMP)
        BIGTEMP = FNCT_UNITS.Convert_Legacy_Units(BIGTEMP)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS, BIGTEMP)

        Input(FNO, BIGTEMP)
        BIGTEMP = FNCT_UNITS.Convert_Legacy_Units(BIGTEMP)
        Call FNCT_LIST.Set_List(UNIT_LST_QUS, BIGTEMP)

        ' The elevation unit is held until after Set_Patm and Calc_Click, because Set_Patm
        ' rebuilds the ZUS list and would discard a unit selected earlier.
        Dim old_z_unit As String = ""
        Input(FNO, old_z_unit)
        old_z_unit = FNCT_UNITS.Convert_Legacy_Units(old_z_unit)

        Input(FNO, BIGTEMP)
        BIGTEMP = FNCT_UNITS.Convert_Legacy_Units(BIGTEMP)
        Call FNCT_LIST.Set_List(UNIT_LST_TUS, BIGTEMP)

        Input(FNO, BIGTEMP)
        Call FNCT_LIST.Set_List(DAT_LST_METER, BIGTEMP)

        Input(FNO, BIGTEMP)
        Call FNCT_LIST.Set_List(LST_METHOD, BIGTEMP)

        Input(FNO, CALC_ITEM)
        Call FNCT_GP.Read_GP(FNO, GP, 0)
        Call Set_Patm(GP.PATM_METHOD)
        Call Set_ZF(GP.Z_METHOD)

        LOCAL_TITLE = LineInput(FNO)
        LOCAL_PROJECT = LineInput(FNO)
        LOCAL_PREPARED = LineInput(FNO)
        LOCAL_REVIEWED = LineInput(FNO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FNO)

' Reached both normally and after any read error, so a truncated file still closes and keeps
' whatever fields were already loaded.
GET_DATA_EXIT:

        FileClose(FNO)

        On Error GoTo 0

        ' Replaying the label click restores the underline and calculated-box state for the saved
        ' unknown; it clears the result, and any other stored value leaves both labels as they
        ' were.
        Select Case CALC_ITEM
            Case CALC_ITEM_P
                Call Calc_Click(CALC_LBL_P, DAT_P)
            Case CALC_ITEM_Q
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
        End Select
        Call FNCT_LIST.Set_List(UNIT_LST_ZUS, old_z_unit)
        Clear_Form()
        Exit Sub

GET_DATA_ERROR:
        Resume GET_DATA_EXIT
    End Sub
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Resets inputs and notes for a new calculation; ZB and ZF go to 1 rather than blank so the
    ''' manual compressibility boxes stay valid, and dropping FILENAME turns off the save prompt on
    ''' close.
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
        Me.Text = FORM_TITLE & "..."
    End Sub
    ''' <summary>
    ''' Reconfigures the elevation box for the atmospheric-pressure method: 0 disables it, 11
    ''' relabels it "Atm Pressure:" with absolute pressure units, and anything else shows
    ''' "Elevation:" with length units; the earlier unit text is restored where it still fits.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim QSAVE As String

        QSAVE = UNIT_LST_ZUS.Text
        Dim SAVE_ABS As Short = 0
        ' A label starting with "A" means the box was already in atmospheric-pressure mode, so the
        ' saved unit is an absolute pressure unit and can be kept.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then
            SAVE_ABS = 1
        End If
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

                Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If SAVE_ABS Then
                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, QSAVE)
                Else
                    ' On switching into pressure mode, the absolute counterpart of the inlet
                    ' pressure unit is picked as the default.
                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else

                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True

                Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Call FNCT_LIST.Set_List(UNIT_LST_ZUS, QSAVE)
        End Select
    End Sub

    ''' <summary>
    ''' Enter recalculates only after a calculation has been requested since the last load or clear;
    ''' before that it just invalidates the result.
    ''' </summary>
    Sub CK_Calc()
        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If
    End Sub
    ''' <summary>
    ''' Compressibility method 11 means manual factors, so the ZB and ZF boxes are shown and any
    ''' blank or nonpositive entry is reset to 1, which Calculate would otherwise reject; other
    ''' methods hide them.
    ''' </summary>
    Sub Set_ZF(ByRef Z_METHOD As Short)
        Select Case Z_METHOD
            Case 11
                LBL_ZB.Visible = True
                DAT_ZB.Visible = True

                If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"

                LBL_ZF.Visible = True
                DAT_ZF.Visible = True

                If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"
            Case Else
                LBL_ZB.Visible = False
                DAT_ZB.Visible = False

                LBL_ZF.Visible = False
                DAT_ZF.Visible = False
        End Select
    End Sub
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Reads files in the Save_Data layout; verno above 60 makes Read_GP_GC60 use its newer GP
    ''' format, and as in Get_GC50 the ZUS unit is applied only after Set_Patm and Calc_Click.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim FNO As Short
        Dim MULTTEMP As Single
        Dim BIGTEMP As String = ""

        On Error GoTo GET_DATA_ERROR

        CALC_OK = 0
        FNO = CShort(FreeFile)

        FileOpen(FNO, DATAFILE, OpenMode.Input)

        Input(FNO, BIGTEMP)
        BIGTEMP = LineInput(FNO)

        Input(FNO, MULTTEMP)
        DAT_P.Text = Format(MULTTEMP, "0.##########")
        Input(FNO, MULTTEMP)
        DAT_Q.Text = Format(MULTTEMP, "0.##########")
        Input(FNO, MULTTEMP)
        DAT_TF.Text = Format(MULTTEMP, "0.##########")
        Input(FNO, MULTTEMP)
        DAT_Z.Text = Format(MULTTEMP, "0.##########")
        Input(FNO, MULTTEMP)
        DAT_ZB.Text = Format(MULTTEMP, "0.##########")
        Input(FNO, MULTTEMP)
        DAT_ZF.Text = Format(MULTTEMP, "0.##########")

        Input(FNO, BIGTEMP)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS, BIGTEMP)
        Input(FNO, BIGTEMP)
        Call FNCT_LIST.Set_List(UNIT_LST_QUS, BIGTEMP)
        Input(FNO, BIGTEMP)
        Call FNCT_LIST.Set_List(UNIT_LST_TUS, BIGTEMP)
        ' cdf holds the elevation or atmospheric unit text read here and applied at the exit.
        Dim cdf As String = ""
        Input(FNO, cdf)
        Input(FNO, BIGTEMP)
        Call FNCT_LIST.Set_List(DAT_LST_METER, BIGTEMP)
        Input(FNO, BIGTEMP)
        Call FNCT_LIST.Set_List(LST_METHOD, BIGTEMP)

        Input(FNO, CALC_ITEM)
        If verno > 60 Then
            Call FNCT_GP.Read_GP_GC60(FNO, GP, 1)
        Else

            Call FNCT_GP.Read_GP_GC60(FNO, GP, 0)
        End If
        Call Set_Patm(GP.PATM_METHOD)
        Call Set_ZF(GP.Z_METHOD)

        LOCAL_TITLE = LineInput(FNO)
        LOCAL_PROJECT = LineInput(FNO)
        LOCAL_PREPARED = LineInput(FNO)
        LOCAL_REVIEWED = LineInput(FNO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FNO)

GET_DATA_EXIT:
        FileClose(FNO)
        On Error GoTo 0

        Select Case CALC_ITEM
            Case CALC_ITEM_P
                Call Calc_Click(CALC_LBL_P, DAT_P)
            Case CALC_ITEM_Q
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
        End Select
        Call FNCT_LIST.Set_List(UNIT_LST_ZUS, cdf)
        Clear_Form()
        Exit Sub

GET_DATA_ERROR:
        Resume GET_DATA_EXIT
    End Sub

    ''' <summary>
    ''' Focus starts on the method list once the form is first shown.
    ''' </summary>
    Private Sub CalcRotary_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LST_METHOD.Focus()
    End Sub

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' Same preparation as CMD_CALC_Click, but calc_type 1 makes Calculate open the table window
    ''' instead of producing a single result.
    ''' </summary>
    Private Sub MENU_CALC_TABLE_Click(sender As Object, e As EventArgs) Handles MENU_CALC_TABLE.Click
        Dim calc_type As Short
        Clear_Form()
        CALC_OK = 1
        calc_type = 1
        Call Calculate(calc_type)
    End Sub
    ''' <summary>
    ''' Routes a file to the matching reader by version string: the current and GC60 tags use
    ''' Get_GC60 with 61 or 60, GC50 uses Get_GC50; returns 1 when loaded, 0 for "CANCEL" and -1 for
    ''' any unknown tag.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short

        Dim func_return_ok As Short = 0

        Select Case ver_str

            Case VER_NO
                Get_GC60(filename, 61)
            Case "GC60_RTRY"
                Get_GC60(filename, 60)
            Case "GC50_RTRY"
                Get_GC50(filename)
            Case "CANCEL"
                Return func_return_ok
            Case Else
                func_return_ok = -1
                Return func_return_ok
        End Select
        func_return_ok = 1
        Return func_return_ok
    End Function

    ''' <summary>
    ''' A new CalcRotary attaches itself to the MDI parent in its constructor; Open_Duplicate_Form
    ''' receives both forms to set up the copy.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim build_new As New CalcRotary

        Call FNCT_FORMS.Open_Duplicate_Form(Me, build_new)
    End Sub
End Class
