Partial Friend Class CalcRelief
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Private WithEvents LN_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents UNITS_AREA As System.Windows.Forms.Label
    Public WithEvents LBL_SETP As System.Windows.Forms.Label
    Public WithEvents UNITS_SETP As System.Windows.Forms.Label
    Public WithEvents DAT_SETP As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Runs one of three modes. With Q_CK_ONLY = 0 it reads and checks the inputs, solves for the
    ''' item chosen in CALC_ITEM and shows the results. With calc_type = 1 it fills the calc_tbl_*
    ''' globals and opens CalcTable instead. With a nonzero Q_CK_ONLY it uses that number as the
    ''' valve index and only returns the flow in CK_Q.
    ''' </summary>
    Private Sub Calculate(ByRef Q_CK_ONLY As Short, ByRef calc_type As Short)
        'the variable calc_type tells the function what to calculate
        '1 = Create the Table

        Dim calc_item_txt As String
        ' CK_C_FACT scales both valve factors for some equations, and is divided back out before
        ' display.
        Dim CGCALC, CGRATE, CK_C_FACT As Single
        Dim PB, TB, Sg, MU, CPCV, HV As Single
        Dim PATM_METHOD, Z_METHOD As Short
        Dim PRP_FILE As String = ""
        Dim DP_SAVED As Single
        Dim RV_MODE As Short
        Dim QUS, PUS, ZUS, TUS_TEMP As String
        Dim Q As Double
        Dim CK_Q_MAX, PUS_FACT As Single
        ' Pressures are scaled by PUS_FACT here, and PATM is added later to make them absolute.
        Dim pin, pout, SETP, tmt, tout, zts, tub, patm_calc, Sonic_VEL, AUS_TEMP, VEL, dp As Single
        Dim RLF_IDX As Short
        Dim SELECT_IDX As Long
        Dim OK As Short

        calc_msg = ""

        ignored = 0 'set to ignore equation max allowed ratio error
        ' Any runtime error below goes to PROC_ERR, which shows one generic message and resumes at
        ' PROC_EXIT.
        On Error GoTo PROC_ERR
        ' The selected entry's item data, not its list position, is the index into FNCT_PROP.RLF.
        SELECT_IDX = FNCT_LIST.Get_List_Itemdata(LST_ST) 'get the item selected for calculation
        RLF_IDX = CShort(SELECT_IDX)

        ' CGRATE is only used for the capacity ratio at the end; zero or blank shows N/A.
        CGRATE = FNCT_CVAL.CVal((DAT_CGRATE.Text)) 'in case it is displayed
        CGCALC = FNCT_CVAL.CVal((DAT_CGCALC.Text))

        ' For equations 12, 13, 14, 19 and 20 both factors are multiplied by the area-unit factor.
        ' If Calc_Fact returns 2, a typed 3 becomes 6 for the calculation and is shown again as 6
        ' / 2 = 3.
        Select Case FNCT_PROP.RLF(RLF_IDX).EQ
            Case 12, 13, 14, 19, 20
                CK_C_FACT = FNCT_CALCFACT.Calc_Fact("AUS", UNIT_LST_AUS.Text, 0)
                CGRATE = CGRATE * CK_C_FACT
                CGCALC = CGCALC * CK_C_FACT
            Case Else
                CK_C_FACT = 1
        End Select

        ' Equation 19 cannot solve for outlet pressure, so this is rejected before any other input
        ' is read.
        If CALC_ITEM = CALC_ITEM_POUT Then
            Select Case FNCT_PROP.RLF(RLF_IDX).EQ
                Case 19
                    MsgBox("The Equation Associated With The Selected Relief Valve Does Not Support The Calculation Of The Outlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub
            End Select
        End If

        QUS = UNIT_LST_QUS.Text
        ' CK_Q_MAX is kept so that a computed flow can be turned back into the chosen unit when it
        ' is shown.
        CK_Q_MAX = FNCT_CALCFACT.Calc_Fact("QUS", QUS, 0)
        Q = FNCT_CVAL.CVal((DAT_Q.Text)) * CK_Q_MAX

        PUS = UNIT_LST_PUS.Text
        ' PUS_FACT is reused to convert the computed pressures and the pressure drop back for
        ' display.
        PUS_FACT = FNCT_CALCFACT.Calc_Fact("PUS", PUS, 0)
        pin = FNCT_CVAL.CVal((DAT_PIN.Text)) * PUS_FACT 'convert pressures to atmosphere
        pout = FNCT_CVAL.CVal((DAT_POUT.Text)) * PUS_FACT

        SETP = FNCT_CVAL.CVal((DAT_SETP.Text)) * PUS_FACT 'convert set pressure to atmosphere

        TUS_TEMP = UNIT_LST_TUS.Text
        ' Calc_T converts the typed temperature to R. The outlet temperature is converted back
        ' from R into the same unit when it is shown.
        tmt = FNCT_CALCFACT.Calc_T(TUS_TEMP, "R", FNCT_CVAL.CVal((DAT_TIN.Text))) 'convert to RANKINE

        zts = FNCT_CVAL.CVal((DAT_Z.Text))
        ZUS = UNIT_LST_ZUS.Text
        ' tub is the typed elevation scaled by the length-unit factor. It feeds Calc_Patm below.
        tub = zts * FNCT_CALCFACT.Calc_Fact("LUS", ZUS, 0)

        ' Fills PB, TB, Sg, MU, CPCV, HV, PATM_METHOD and Z_METHOD from the gas properties. A
        ' negative return stops the calculation and sends focus to the base-conditions button.
        If FNCT_GP.Get_GP_Calc_Values((GP), PB, TB, Sg, MU, CPCV, HV, PRP_FILE, PATM_METHOD, Z_METHOD, 0) < 0 Then 'get values from gp
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' When PATM_METHOD is 11, the elevation box is read as a pressure, using the PUS factor for
        ' the ZUS unit text. Otherwise atmospheric pressure comes from Calc_Patm using the elevation.
        If PATM_METHOD = 11 Then
            patm_calc = zts * FNCT_CALCFACT.Calc_Fact("PUS", ZUS, 0)
        Else
            patm_calc = FNCT_PATM.Calc_Patm(tub, tub, PATM_METHOD)
        End If

        ' Absolute units take no atmospheric offset. With gauge units, a typed 50 and a PATM of
        ' 14.7 become 64.7 at the next step.
        If FNCT_CALCFACT.Pus_Is_Abs(PUS) Then
            PATM = 0
        Else
            PATM = patm_calc
        End If

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            GoTo PROC_EXIT
        End If

        pin = pin + PATM 'make sure pressures are in psia
        pout = pout + PATM

        ' Input checks run only in the normal user path. Each check exempts the item being solved
        ' for, because its box is an output.
        If Q_CK_ONLY = 0 Then
            ' calc_item_txt tells Calc_Relief which unknown to solve for. It also picks which box
            ' receives the result.
            Select Case CALC_ITEM 'the unit calc_type selected by user
                Case CALC_ITEM_CG
                    calc_item_txt = "CG" 'set coefficient to allow CG to be calculated
                Case CALC_ITEM_Q
                    calc_item_txt = "Q" 'set equation to allow flow to be calculated
                Case CALC_ITEM_PIN
                    calc_item_txt = "P1"
                Case CALC_ITEM_POUT
                    calc_item_txt = "P2"
                Case Else
                    MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub
            End Select

            If CGCALC <= 0 And CALC_ITEM <> CALC_ITEM_CG Then
                MsgBox("Unacceptable Valve Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_CGCALC.Focus()
                Exit Sub
            End If

            If pin <= 0 And CALC_ITEM <> CALC_ITEM_PIN Then
                MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PIN.Focus()
                Exit Sub
            End If

            If pout <= 0 And CALC_ITEM <> CALC_ITEM_POUT Then
                MsgBox("Unacceptable Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_POUT.Focus()
                Exit Sub
            End If

            ' Equal or reversed pressures are allowed only when one of them is the unknown being
            ' solved for.
            If pin <= pout Then
                Select Case CALC_ITEM
                    Case CALC_ITEM_PIN, CALC_ITEM_POUT 'allow outlet pressure to be greater than inlet pressure if calculating inlet or outlet pressure
                        'do nothing
                    Case Else
                        MsgBox("Unacceptable Pressure Value - Inlet Pressure Must Be Greater Than Outlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                        DAT_PIN.Focus()
                        Exit Sub
                End Select
            End If

            If Q <= 0 And CALC_ITEM <> CALC_ITEM_Q Then
                MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Q.Focus()
                Exit Sub
            End If

            If tmt <= 0 Then
                MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_TIN.Focus()
                Exit Sub
            End If

            If PATM < 0 Then
                MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
                GoTo PROC_EXIT
            End If

            ' The set pressure is required only while its box is enabled.
            If DAT_SETP.Enabled And SETP <= 0 Then
                calc_msg = "Unacceptable Set Pressure Value."
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_SETP.Focus()
                GoTo PROC_EXIT
            End If
        Else
            ' In flow-check mode the argument replaces the list selection, and the valve factor
            ' comes from the VLV table. None of the user checks above apply.
            RLF_IDX = Q_CK_ONLY
            CGCALC = FNCT_PROP.VLV(RLF_IDX).CV
            calc_item_txt = "Q" 'set item to q allow flow to be checked
        End If

        ' Table mode does not support equations 9, 19 and 20. It copies the converted inputs into
        ' the calc_tbl_* globals for CalcTable, shows that form and returns without calculating.
        If calc_type = 1 Then
            Select Case FNCT_PROP.RLF(RLF_IDX).EQ
                Case 9, 19, 20
                    MsgBox("The Calculate Table Function Does Not Support The Selected Relief Valve.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_EXIT
            End Select

            calc_tbl_rlf_idx = RLF_IDX
            calc_tbl_rlf_cv = CGCALC
            calc_tbl_tf = tmt
            calc_tbl_pb = PB
            calc_tbl_tb = TB
            calc_tbl_patm = PATM
            calc_tbl_sg = Sg
            calc_tbl_cpcv = CPCV
            calc_tbl_rlf_size_type = LST_ST.Text
            calc_tbl_gp = GP

            If FNCT_CALCFACT.Pus_Is_Abs((UNIT_LST_PUS).Text) Then
                calc_tbl_units_are_abs = True
            Else
                calc_tbl_units_are_abs = False
            End If

            calc_table_idx = FNCT_TABLE.CALC_TABLE_RLF
            form_calc_table = New CalcTable
            form_calc_table.show()

            GoTo PROC_EXIT 'exit sub after opening calc_table
        End If

        ' The result is read back below from CGCALC, Q, pin or pout, according to calc_item_txt.
        ' RV_MODE is read afterwards to pick the flow-mode text.
        OK = FNCT_RV.Calc_Relief(calc_item_txt, RLF_IDX, CGCALC, Q, pin, pout, tmt, PB, TB, PATM, Sg, CPCV, 1, RV_MODE, SETP, 1, ignored)

        ' The negative codes shown end the calculation. -2367 ends it without a message, and any
        ' other value goes on to the display.
        Select Case OK
            Case -1
                MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
                LST_ST.Focus()
                Exit Sub

            Case -2
                MsgBox("Unacceptable Relief Valve Equation.", MsgBoxStyle.Critical, "LantaNia Error...")
                LST_ST.Focus()
                Exit Sub

            Case -3
                MsgBox("Unacceptable Inlet To Outlet Pressure Difference." & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED & "The Absolute Inlet Pressure Must Be At Least Two Times The Absolute Outlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub 'no focus because required calculation could be for inlet or outlet pressure

            Case -2367
                Exit Sub
        End Select

        ' The outlet temperature is the inlet temperature plus Calc_T_JT for the pressure pair. It
        ' is given patm_calc, so the site value is used even when the units are absolute and PATM
        ' is 0.
        tout = tmt + FNCT_CALC_T.Calc_T_JT(pin, pout, patm_calc, patm_calc)

        ' Flow-check mode hands back the flow in internal units before anything on the form is
        ' changed.
        If Q_CK_ONLY Then
            'check only what the flow rate will be
            'return q back to the function that asked for the check
            CK_Q = CSng(Q)
            Exit Sub
        End If

        'display values on screen

        Select Case calc_item_txt
            Case "CG"
                ' This divides out the area factor applied earlier. For other equations CK_C_FACT
                ' is 1.
                DAT_CGCALC.Text = Format(CGCALC / CK_C_FACT, FNCT_DEC.DEC(40).FORMAT_STR)

            Case "Q"
                DAT_Q.Text = Format(Q / CK_Q_MAX, FNCT_DEC.DEC(6).FORMAT_STR)

            Case "P1"
                ' A pressure is converted back by removing PATM and then dividing by PUS_FACT. For
                ' example, pin 64.7, PATM 14.7 and factor 1 show 50. A non-positive absolute
                ' result shows Error.
                If pin > 0 Then
                    DAT_PIN.Text = Format((pin - PATM) / PUS_FACT, FNCT_DEC.DEC(10).FORMAT_STR)
                Else
                    DAT_PIN.Text = "Error"
                End If

            Case "P2"
                If pout > 0 Then
                    DAT_POUT.Text = Format((pout - PATM) / PUS_FACT, FNCT_DEC.DEC(10).FORMAT_STR)
                Else
                    DAT_POUT.Text = "Error"
                End If
        End Select

        ' VEL_LIMIT is compared with the computed velocity to choose the velocity text colour.
        VEL_LIMIT = FNCT_CALC.Calc_Velocity_Limit(CPCV, tout, Sg, 1, 0)

        'calculate the sonic velocity at the
        'device outlet
        Sonic_VEL = FNCT_SOS.Calc_Sonic_GPSA(CPCV, tout, Sg)

        ' The outlet diameter comes from the valve record's D_OUT and that record's own unit. A
        ' zero diameter means no velocity, shown as *Not Calculated*.
        AUS_TEMP = CSng(FNCT_PROP.RLF(RLF_IDX).D_OUT * FNCT_CALCFACT.Calc_Fact("DUS", FNCT_PROP.RLF(RLF_IDX).AUS, 0))
        If AUS_TEMP <> 0 Then
            VEL = FNCT_CALC.Calc_Velocity(Q, AUS_TEMP, PB, pout, tout, TB, 1, 1, Sonic_VEL)
        Else
            VEL = -1
        End If

        DAT_VEL.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL, VEL_LIMIT, 0))
        If VEL < 0 Then
            DAT_VEL.Text = "*Not Calculated*" 'show that the velocity could not be calculated
        Else
            DAT_VEL.Text = Format(VEL / FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0), FNCT_DEC.DEC(14).FORMAT_STR) 'otherwise display value
        End If

        ' The atmospheric offset cancels in the difference, so dividing by PUS_FACT gives the
        ' display unit directly.
        dp = pin - pout 'dp = differential pressure in psia that is displayed
        DAT_DP.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(DP_SAVED, dp, 0))
        DAT_DP.Text = Format(dp / PUS_FACT, FNCT_DEC.DEC(10).FORMAT_STR) & " " & PUS

        DAT_TOUT.Text = Format(FNCT_CALCFACT.Calc_T("R", TUS_TEMP, tout), FNCT_DEC.DEC(13).FORMAT_STR) & " " & TUS_TEMP

        'show ratio if value > 0

        If CGRATE > 0 Then
            ' Both factors carry the same CK_C_FACT, so it cancels. For example, 80 over 100 shows
            ' 80 and a percent sign at the 2-decimal format set in Load.
            DAT_RATIO.Text = Format((CGCALC / CGRATE) * 100, FNCT_DEC.DEC(35).FORMAT_STR) & "%"
        Else
            DAT_RATIO.Text = " N/A"
        End If
        ' A mode value not listed leaves the earlier text in place.
        Select Case RV_MODE
            Case FNCT_RV.RV_MODE_TYPE.RV_MODE_NA
                DAT_MODE.Text = " N/A"
            Case FNCT_RV.RV_MODE_TYPE.RV_MODE_NORM
                DAT_MODE.Text = "Sub-Sonic - Normal Flow"
            Case FNCT_RV.RV_MODE_TYPE.RV_MODE_CRIT
                DAT_MODE.Text = "Sonic - Critical Flow"
            Case FNCT_RV.RV_MODE_TYPE.RV_MODE_OVER
                DAT_MODE.Text = "Over Capacity!!!"
            Case FNCT_RV.RV_MODE_TYPE.MAX_EXCEEDS_CAP
                DAT_MODE.Text = "Flow Exceeds Capacity"
        End Select

        ' Marks the results as current. Load sets the opposite state, with asterisks on the
        ' button.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

PROC_EXIT:
        On Error GoTo 0
        Exit Sub

PROC_ERR:
        ' Restores mouse and keyboard input in case a wait state was active when the error
        ' happened.
        FNCT_APP.Set_App_Wait(0) 're-enable the mouse and keyboard
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Any edit to an input clears the displayed results through Clear_Form.
    ''' </summary>
    Private Sub DAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.TextChanged, DAT_POUT.TextChanged, DAT_Z.TextChanged, DAT_TIN.TextChanged, DAT_PIN.TextChanged, DAT_CGCALC.TextChanged, DAT_SETP.TextChanged
        Clear_Form()
    End Sub

    Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter, DAT_CGRATE.Enter
        FNCT_FORMS.Form_Got_Focus((eventSender))
    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear handles the key first. The calculation runs only when it returns
    ''' Return.
    ''' </summary>
    Private Sub Dat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress, DAT_POUT.KeyPress, DAT_Z.KeyPress, DAT_TIN.KeyPress, DAT_PIN.KeyPress, DAT_CGCALC.KeyPress, DAT_SETP.KeyPress

        Select Case FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

            Case System.Windows.Forms.Keys.Return
                CK_Calc()
        End Select

    End Sub

    ''' <summary>
    ''' FORM_LOADING is 1 and OK_A_LIST is False while the lists are built and the form is
    ''' initialized. Both are reset at the end.
    ''' </summary>
    Private Sub CalcRelief_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = 0

        BASE_BLOCK = 1 'block calculate base conditions
        ZF = 1 'this allows CS to paint proper for Mbar and G/cm^2

        FORM_LOADING = 1

        CALC_DONE = 0 'show user still needs to calculate
        CMD_CALC.Text = "*** Ca&lculate ***"

        FNCT_FORMS.Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)
        FNCT_HELP.Enable_Help_CMD(Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = FNCT_FORMS.SHARE_STYLE_STA

        OK_A_LIST = False

        FNCT_LIST.Make_List_Prop(LST_ST, "RLF", -1)

        FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' The same pressure list is filled a second time with the PUS_ABS group. Pus_Is_Abs later
        ' decides from the chosen text whether PATM is added.
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_AUS, "AUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)

        ' Formats 40 and 35 are the ones used for the valve factor and the capacity ratio in
        ' Calculate.
        FNCT_DEC.DEC(40).FORMAT_STR = FNCT_DEC.Set_Dec(3)
        FNCT_DEC.DEC(35).FORMAT_STR = FNCT_DEC.Set_Dec(2)
        FNCT_DEC.DEC(44).FORMAT_STR = FNCT_DEC.Set_Dec(3)

        Call FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        Call Set_Pressure()

        ' All the result boxes, DAT_CGRATE included, get one shared background colour.
        DAT_DP.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_MODE.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_RATIO.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_TOUT.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_VEL.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_CGRATE.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)

        ' This lets Paint import shared data once, on the first paint after loading.
        FIRST_PAINT = True 'set to check shared data in paint if old form is hidden

        OK_A_LIST = True
        FORM_LOADING = 0

    End Sub

    ''' <summary>
    ''' On the first paint, and only when PREF(2) is set, looks up shared data for form FORMNO. NONE
    ''' does nothing, and THIS_FORM restores this form's own values. In every other case each
    ''' non-empty field of SHARED_STA_DATA is copied into the matching box or unit list.
    ''' </summary>
    Private Sub CalcRelief_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim [SHARED] As Short
        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                [SHARED] = FNCT_SHARED.Ck_Shared_Form(FORMNO)
                Select Case [SHARED]
                    Case FNCT_SHARED.SHARED_DATA.NONE 'no shared data

                    Case FNCT_SHARED.SHARED_DATA.THIS_FORM 'this form is the last calculated form
                        Call FNCT_SHARED.Set_Shared_Form(Me)
                    Case Else 'this form is not the last calculated form

                        With SHARED_STA_DATA

                            If .Q_MAX <> "" Then
                                DAT_Q.Text = .Q_MAX
                                Call FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            End If

                            If .P1_MIN <> "" Then
                                DAT_PIN.Text = .P1_MIN
                                Call FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                                ' The handler is called directly so the pressure-unit change takes
                                ' effect as if the user had picked the unit.
                                Call UNIT_LST_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
                            End If

                            If .Z1 <> "" Then
                                ' Set_Patm runs before the elevation text is written, so the box
                                ' is read under the shared method.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                Call FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
                            End If

                            If .T1 <> "" Then
                                DAT_TIN.Text = .T1
                                Call FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                            End If

                            If .VELUS <> "" Then
                                Call FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)
                            End If

                            ' Station types 2, 3 and 5 also carry downstream device data. This is
                            ' the area unit, the device code and a set pressure, which goes into
                            ' DAT_POUT.
                            Select Case .STA_TYPE
                                Case 2, 3, 5

                                    If .DEV_DN_AUS <> "" Then
                                        Call FNCT_LIST.Set_List(UNIT_LST_AUS, .DEV_DN_AUS)
                                        Call UNIT_LST_SelectedIndexChanged(UNIT_LST_AUS, New System.EventArgs())
                                    End If

                                    If .DEV_CODE_DN <> "" Then
                                        Call FNCT_LIST.Set_List(LST_ST, .DEV_CODE_DN)
                                        LST_ST.Text = .DEV_CODE_DN
                                    End If

                                    If .SET_P_DN <> "" Then
                                        DAT_POUT.Text = .SET_P_DN
                                    End If

                                    ' This runs even when the other downstream fields are empty.
                                    Call FNCT_LIST.Set_List(UNIT_LST_PUS, .SET_PUS_DN)

                            End Select

                        End With

                End Select

            End If
            FIRST_PAINT = False 'set so it only occurs one time
            CHANGED = 0
        End If
    End Sub
End Class
