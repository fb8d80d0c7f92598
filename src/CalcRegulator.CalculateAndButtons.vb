Imports Microsoft.VisualBasic.PowerPacks
Partial Friend Class CalcRegulator
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Private WithEvents LN_2 As LineShape
    Private WithEvents LN_1 As LineShape
    Private WithEvents ShapeContainer2 As ShapeContainer
	''' <summary>
	''' CMD_CON_MEN is the only control in this group declared Public; the other shapes and menu
	''' items are Private or Friend.
	''' </summary>
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region
    ''' <summary>
    ''' Solves for one regulator quantity. It reads the inputs and converts them to base units with
    ''' the Calc_Fact factors, then finds PATM and applies droop between setpoint and outlet. Next
    ''' it makes the pressures absolute, validates them, and either hands the values to the
    ''' calculation table (calc_type 1) or calls Calc_Reg and writes the results back in the user's
    ''' units. Any runtime error jumps to except, which shows one generic message.
    ''' </summary>
    Private Sub Calculate(ByRef calc_type As Short)

        ' calculate regulator values
        ' all pressures are absolute

        Dim base_press, base_temp, base_sg, base_exp, base_mu, base_hv As Single
        Dim base_patm_method, base_z_method As Short
        Dim base_prp_file As String = ""
        Dim z As String
        Dim pout As Single
        Dim calc_val As Short

        'calc_type 0 = calculate all values
        'calc_type 1 = calculate for table value


        On Error GoTo except
        ' calc_msg is cleared first so a message from an earlier run cannot outlive this one.
        calc_msg = ""

        ' get regulator model/size
        calc_val = CShort(FNCT_LIST.Get_List_Itemdata(DAT_LST_ST))
        If calc_val < 0 Then
            calc_msg = "Invalid Size/Type Code. Select Another & Try Again."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_ST.Focus()
            Exit Sub
        End If

        ' convert pressure differential to psid
        Dim base_delta_p As Single
        ' base_delta_p stays 0 unless PREF(11) is 0. In that case it becomes the model's minimum
        ' differential DP, converted from the model's own unit PUS, and it is used only to colour
        ' DAT_DP.
        base_delta_p = 0
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then base_delta_p = CDbl(REG(calc_val).DP) * FNCT_CALCFACT.Calc_Fact("PUS", REG(calc_val).PUS, 0)

        ' convert coefficient factor
        Dim rated_cval As Single
        ' rated_cval is the rated factor from DAT_CGRATE and is used only for the ratio display near the
        ' end.
        rated_cval = FNCT_CVAL.CVal(DAT_CGRATE.Text)

        ' convert calc factor
        Dim calc_cval As Single
        If DAT_CGCALC.Enabled = True Then
            calc_cval = FNCT_CVAL.CVal(DAT_CGCALC.Text)
        Else
            ' vapor flow rate is not calculated, set to dummy value to bypass next check
            calc_cval = 0.1
        End If

        ' get droop units

        Dim cg_style As Short
        ' cg_style is 0 for the normal option and 2 otherwise. Only style 0 applies droop and
        ' writes a setpoint, and the value also picks TABLE_C or TABLE_F and is passed to
        ' Calc_Reg.
        If OPT_NORMAL.Checked = True Then cg_style = 0 Else cg_style = 2

        ' convert flow rate
        Dim q As Double
        Dim q_fact As Single
        Dim qus_units As String = UNIT_LST_QUS.Text
        ' Flow is multiplied into base units by q_fact, and q_fact is kept so a solved flow can be
        ' divided back. For example, with a factor of 1000 an entry of 5 gives q = 5000, shown
        ' again as 5000 / 1000 = 5.
        q_fact = FNCT_CALCFACT.Calc_Fact("QUS", qus_units, 0)
        q = FNCT_CVAL.CVal(DAT_Q.Text) * q_fact

        ' convert pressures
        Dim pin As Single
        Dim pin_fact As Single
        Dim pus1_units As String = UNIT_LST_PUS1.Text
        ' pin_fact converts the inlet pressure. It is reused to show a solved P1 and the pressure drop,
        ' so both appear in the inlet unit.
        pin_fact = FNCT_CALCFACT.Calc_Fact("PUS", pus1_units, 0)
        pin = FNCT_CVAL.CVal(DAT_PIN.Text) * pin_fact

        Dim pout_fact As Single
        Dim pus2_units As String = UNIT_LST_PUS2.Text
        ' Outlet and setpoint share one unit list, so pout_fact converts both gauge entries and turns
        ' both back for display.
        pout_fact = FNCT_CALCFACT.Calc_Fact("PUS", pus2_units, 0)
        Dim pout_base As Single
        pout_base = FNCT_CVAL.CVal(DAT_POUT.Text) * pout_fact

        Dim pset_base As Single
        pset_base = FNCT_CVAL.CVal(DAT_PSET.Text) * pout_fact

        ' convert temperature
        Dim tf As Single
        Dim t_units As String = UNIT_LST_TUS.Text
        ' The flowing temperature is held in Rankine. t_out is also in Rankine and is converted
        ' back to the user's unit only for display.
        tf = FNCT_CALCFACT.Calc_T(t_units, "R", FNCT_CVAL.CVal(DAT_TIN.Text))

        ' convert compressibility & displacement volume/speed
        Dim zi As Single
        ' DAT_Z serves two uses. With base_patm_method 11 it is read as a pressure, and otherwise
        ' zi_base is its value scaled by the length (LUS) factor of the same unit list.
        zi = FNCT_CVAL.CVal(DAT_Z.Text)
        Dim zi_base As Single
        Dim zus_patm As String = UNIT_LST_ZUS.Text

        zi_base = zi * FNCT_CALCFACT.Calc_Fact("LUS", zus_patm, 0)

        ' get base conditions
        If FNCT_GP.Get_GP_Calc_Values(GP, base_press, base_temp, base_sg, base_mu, base_exp, base_hv, _
                base_prp_file, base_patm_method, base_z_method, 0) < 0 Then
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' PATM is the gauge-to-absolute offset used by every pressure step below. With
        ' base_patm_method 11 it is the entered pressure converted by the PUS factor, and otherwise
        ' Calc_Patm computes it from zi_base.
        If base_patm_method = 11 Then
            PATM = zi * FNCT_CALCFACT.Calc_Fact("PUS", zus_patm, 0)
        Else
            PATM = FNCT_PATM.Calc_Patm(zi_base, zi_base, base_patm_method)
        End If

        ' A negative PATM stops the run before any pressure is made absolute.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        Else
            ' ok
        End If

        ' convert droop value
        Dim droop_idx As Short
        Dim droop_fact, droop_val As Single
        Dim droop_units As String
        ' droop_idx 0 is a percent of the gauge setpoint, 2 is a percent of the absolute setpoint,
        ' and 1 is a pressure offset in the chosen unit. droop_fact 0.01 turns a percent into a
        ' fraction, so 10 percent becomes droop_val 0.1.
        Select Case UCase(UNIT_LST_DROOP.Text)
            Case "PERCENT"
                ' don't include atmospheric pressure
                droop_idx = 0
                droop_fact = 0.01
            Case "PERCENT (ABS)"
                ' include atmospheric pressure
                droop_idx = 2
                droop_fact = 0.01
            Case Else
                droop_idx = 1
                droop_units = UNIT_LST_DROOP.Text
                droop_fact = FNCT_CALCFACT.Calc_Fact("PUS", droop_units, 0)
        End Select
        droop_val = FNCT_CVAL.CVal(DAT_LST_DROOP.Text) * droop_fact

        ' convert calculation value into pressure or insert into combo list
        If cg_style = 0 Then
            ' Normal style only. CALC_ITEM_2 4 derives the outlet from the setpoint, and 7 derives
            ' the setpoint from the outlet, both before the pressures are made absolute.
            Select Case CALC_ITEM_2
                Case 4
                    ' pset is always gauge
                    ' convert column value
                    Select Case droop_idx
                        Case 0
                            ' Example: a setpoint of 100 with 10 percent droop gives an outlet of
                            ' 100 × 0.9 = 90.
                            pout_base = pset_base * (1 - droop_val)
                        Case 2
                            ' Example with PATM 14.7: (100 + 14.7) × 0.9 − 14.7 = 88.53 gauge.
                            pout_base = (pset_base + PATM) * (1 - droop_val) - PATM
                        Case Else
                            ' Example: a droop of 5 pressure units on a setpoint of 100 gives 95.
                            pout_base = pset_base - droop_val
                    End Select
                Case 7
                    ' pset is always gauge
                    ' convert column value
                    Select Case droop_idx
                        Case 0
                            ' Inverse of the percent case: an outlet of 90 with droop 0.1 gives a
                            ' setpoint of 100.
                            pset_base = pout_base / (1 - droop_val)
                        Case 2
                            ' Inverse of the absolute-percent case: (88.53 + 14.7) / 0.9 − 14.7 =
                            ' 100.
                            pset_base = (pout_base + PATM) / (1 - droop_val) - PATM
                        Case Else
                            pset_base = pout_base + droop_val

                    End Select
            End Select
        End If


        ' convert pressures to absolute
        pin = pin + PATM
        ' From here on pin and pout are absolute. Calc_Reg, Calc_T_JT and the velocity step all
        ' receive absolute values.
        pout = pout_base + PATM


        ' validate input values

        Select Case CALC_ITEM
            ' z is the code handed to Calc_Reg and also decides which field receives the solved
            ' result. Any CALC_ITEM outside 0–3 ends the run.
            Case 0 ' p2
                z = "P2"
            Case 1 ' cg
                z = "CG"
            Case 2 ' q
                z = "Q"
            Case 3 ' p1
                z = "P1"
            Case Else
                calc_msg = "No Item Selected For Calculation."
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select

        ' Each input is checked only when it is not the quantity being solved. The first failing
        ' check shows its message, and because the remaining work sits in the Else branch, nothing
        ' is calculated after it.
        If calc_cval <= 0 And Me.CALC_ITEM <> 1 Then
            calc_msg = "Unacceptable Valve Factor / Area Value."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_CGCALC.Focus()

        ElseIf q <= 0 And CALC_ITEM <> 2 Then
            calc_msg = "Unacceptable Flow Rate Value."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
        ElseIf pin <= 0 And CALC_ITEM <> 3 Then
            calc_msg = "Unacceptable Inlet Pressure Value."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PIN.Focus()
        Else
            ' A non-positive outlet is accepted when the outlet itself is being solved.
            If pout <= 0 Then
                Select Case CALC_ITEM
                    Case 0, 4
                        'Do Nothing
                    Case Else
                        calc_msg = "Unacceptable Outlet Pressure Value."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        DAT_POUT.Focus()
                        Exit Sub
                End Select
            End If
            ' An inlet at or below the outlet is accepted only while solving the outlet or the
            ' inlet, since one of the two is then an output.
            If pin <= pout Then
                Select Case CALC_ITEM
                    Case 0, 3
                        'Do Nothing
                    Case Else
                        calc_msg = "Unacceptable Inlet Or Outlet Pressure Value. Outlet Pressure Must Be Less Than Inlet Pressure."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        DAT_POUT.Focus()
                        Exit Sub
                End Select
            End If
            If PATM < 0 Then
                calc_msg = "Unacceptable Atmospheric Pressure Value."
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
            Else
                ' valid input values

                ' set z factor
                ' this is regulator outlet conditions and is normally equal to 1
                ' this is accounted for in normal valve factor correlations
                ZF = 1.0

                ' set critical flow factor
                Dim cff As Single
                ' cff stays 1.0 and is used only as an argument to the velocity calculation.
                cff = 1.0

                ' set calc flag to -1 ( in case a value different than z-critical is returned )
                Dim calc_reg_flag As Short
                ' If the flag is still -1 when the flow mode is shown, the mode reads Not
                ' Calculated.
                calc_reg_flag = -1

                ' calculate

                If calc_type = 1 Then
                    ' calculate a series of values for the calculation table

                    If cg_style = 0 Then
                        ' A non-empty TABLE_C string (normal style) or TABLE_F string (other
                        ' style) on the selected model blocks the table function.
                        If FNCT_APP.MakeStr(REG(calc_val).TABLE_C) <> "" Then
                            MsgBox("The Calculate Table Function Does Not Support This Regulator Model.", _
                                        MsgBoxStyle.Critical, "LantaNia Error...")
                            Exit Sub
                        End If
                    Else
                        If FNCT_APP.MakeStr(REG(calc_val).TABLE_F) <> "" Then
                            MsgBox("The Calculate Table Function Does Not Support This Regulator Model.", _
                                        MsgBoxStyle.Critical, "LantaNia Error...")
                            Exit Sub
                        End If
                    End If

                    ' The current inputs and base conditions are copied into the shared calc_tbl_
                    ' fields before the CalcTable form is created and shown.
                    calc_tbl_reg_idx = calc_val
                    calc_tbl_reg_cg = calc_cval
                    calc_tbl_patm = PATM
                    calc_tbl_pb = base_press
                    calc_tbl_tb = base_temp
                    calc_tbl_sg = base_sg
                    calc_tbl_tf = tf
                    calc_tbl_cpcv = base_exp
                    calc_tbl_reg_cg_style = cg_style
                    calc_tbl_reg_size_type = DAT_LST_ST.Text
                    calc_tbl_gp = GP

                    calc_table_idx = CALC_TABLE_REG

                    form_calc_table = New CalcTable

                    form_calc_table.Show()
                    ' Table mode returns here without calling Calc_Reg, so no result field on this
                    ' form is updated.
                    Exit Sub
                End If

                ' check calculation flag for errors
                Select Case FNCT_REG.Calc_Reg(z, calc_val, calc_cval, q, pin, pout, PATM, base_press, base_temp, _
                        base_sg, tf, base_exp, 1, calc_reg_flag, cg_style, 0)

                    ' Return 2 only warns and the run continues to the display steps. Any return
                    ' not listed here also continues, and every other listed code stops the run.
                    Case 2
                        ' warning - out of bounds
                        calc_msg = "The Entered Values Are Outside The Range Of Values Included In The Assigned Sizing Table. " & _
                            "The Calculated Values Are Based On The Assigned Equation, Valve Factor & Parameters."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Exclamation, "LantaNia Warning...")

                    Case 0
                        calc_msg = "Error Calculating Regulator Values."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        Exit Sub

                    Case -1
                        calc_msg = "Unacceptable Valve Factor."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        DAT_CGCALC.Focus()
                        Exit Sub

                    Case -2
                        calc_msg = "Unacceptable Flow Rate."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        DAT_Q.Focus()
                        Exit Sub
                    Case -3
                        calc_msg = "Unacceptable Pressure Value."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        DAT_PIN.Focus()
                        Exit Sub

                    Case -5
                        calc_msg = "Unacceptable Flowing Temperature Value."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        DAT_TIN.Focus()
                        Exit Sub

                    Case -6
                        ' The message quotes DP in the model's own unit PUS, not the converted
                        ' base_delta_p.
                        calc_msg = "Unacceptable Pressure Differential. This Regulator Requires A Minimum Differential Of " & _
                            Format(REG(calc_val).DP, DEC(10).FORMAT_STR) & " " & Trim(REG(calc_val).PUS) & "."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        DAT_PIN.Focus()
                        Exit Sub

                    Case -10
                        calc_msg = "Unable To Calculate. The Entered Values Are Outside The Range Of Values Included In " & _
                            "The Assigned Sizing Table."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        Exit Sub

                    Case -11
                        calc_msg = "Unable To Calculate. The Assigned Sizing Table Was Not Found."
                        MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                        Exit Sub

                End Select

                ' calculate flowing temperature for o/s velocity calcs all pressures are absolute
                Dim t_out As Single
                ' t_out is the inlet temperature plus the Joule-Thomson change returned for the
                ' absolute inlet and outlet pressures, still in Rankine.
                t_out = tf + FNCT_CALC_T.Calc_T_JT(pin, pout, PATM, PATM)

                ' display values
                If z = "CG" Then DAT_CGCALC.Text = Format(calc_cval, DEC(40).FORMAT_STR)
                ' The solved flow is shown in the user's unit by reversing the q_fact conversion.
                If z = "Q" Then DAT_Q.Text = Format(q / q_fact, DEC(6).FORMAT_STR)


                If z = "P1" Then
                    If pin > 0 Then
                        ' The absolute result is shown as gauge. Example: pin 114.7 with PATM 14.7
                        ' and pin_fact 1 shows 100.
                        DAT_PIN.Text = Format((pin - PATM) / pin_fact, DEC(10).FORMAT_STR)
                    Else
                        DAT_PIN.Text = "Error"
                    End If
                End If
                If z = "P2" Then
                    If pin > 0 Then
                        ' Once the outlet is solved, the setpoint is rebuilt from it by inverting
                        ' the chosen droop form. Here pout is still absolute, so each case removes
                        ' PATM.
                        DAT_POUT.Text = Format((pout - PATM) / pout_fact, DEC(10).FORMAT_STR)
                        If cg_style = 0 Then
                            Select Case droop_idx
                                Case 0
                                    pset_base = ((pout - PATM) / (1 - droop_val))
                                Case 2
                                    ' Example: an absolute pout of 103.23 with droop 0.1 gives
                                    ' 114.7 − 14.7 = 100, matching the forward case above.
                                    pset_base = (((pout) / (1 - droop_val))) - PATM
                                Case Else
                                    pset_base = pout + droop_val - PATM
                            End Select

                            DAT_PSET.Text = Format(pset_base / pout_fact, DEC(10).FORMAT_STR)
                        Else
                            ' The non-normal style has no setpoint relation, so *N/C* is shown.
                            DAT_PSET.Text = "*N/C*"
                        End If
                    Else
                        DAT_POUT.Text = "Error"
                        DAT_PSET.Text = "Error"
                    End If
                End If

                ' display values
                If OPT_NORMAL.Checked = True Then
                    ' When something other than the outlet was solved, the outlet or setpoint
                    ' derived from droop before the run is written back.
                    If z <> "P2" Then
                        Select Case CALC_ITEM_2
                            Case 4
                                DAT_POUT.Text = Format((pout - PATM) / pout_fact, DEC(10).FORMAT_STR)
                            Case 7
                                DAT_PSET.Text = Format((pset_base / pout_fact), DEC(10).FORMAT_STR)
                        End Select
                    End If
                End If

                ' The outlet temperature is converted from Rankine into the unit chosen for the
                ' inlet temperature.
                DAT_TOUT.Text = Format(FNCT_CALCFACT.Calc_T("R", t_units, t_out), DEC(13).FORMAT_STR) & " " & UNIT_LST_TUS.Text

                ' display delta p
                Dim delta_p As Single
                ' Both pressures include PATM, so their difference equals the gauge difference. It
                ' is coloured against base_delta_p and shown in the inlet unit.
                delta_p = pin - pout
                DAT_DP.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(base_delta_p, delta_p, 0))
                DAT_DP.Text = Format((delta_p / pin_fact), DEC(10).FORMAT_STR) & " " & pus1_units

                ' display cg ratio
                If rated_cval > 0 Then
                    ' Example: a calculated factor of 5 against a rated factor of 10 shows 50%.
                    ' The rated_cval > 0 test avoids dividing by zero.
                    DAT_RATIO.Text = Format(calc_cval / rated_cval * 100, DEC(35).FORMAT_STR) & "%"
                Else
                    DAT_RATIO.Text = "N/A"
                End If

                ' The flag value returned with Calc_Reg picks the flow mode text, and only case 3
                ' uses a different colour.
                Select Case calc_reg_flag

                    Case -1
                        DAT_MODE.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                        DAT_MODE.Text = "*Not Calculated*"

                    Case 0
                        DAT_MODE.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                        DAT_MODE.Text = "N/A"

                    Case 1
                        ' sub-sonic
                        DAT_MODE.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                        DAT_MODE.Text = "Sub-Sonic - Normal Flow"
                    Case 2
                        ' sonic
                        DAT_MODE.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                        DAT_MODE.Text = "Sonic - Critical Flow"
                    Case 3
                        ' over cap.
                        DAT_MODE.ForeColor = FNCT_COLOR.Set_VB_Color(255)
                        DAT_MODE.Text = "Over Capacity!!!"
                End Select

                ' calculate velocity
                Dim tpd As Single
                ' D of 0 for the model means no velocity is computed and *N/C* is shown.
                tpd = REG(calc_val).D

                Dim velocity, velocity_fact, velocity_limit As Single
                If tpd <> 0 Then
                    velocity_fact = FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0)

                    ' The diameter is converted from the model's own unit DUS.
                    tpd = tpd * FNCT_CALCFACT.Calc_Fact("DUS", REG(calc_val).DUS, 0)

                    'calculate velocity with calculated patm adjust pressure
                    velocity = FNCT_CALC.Calc_Velocity(q, tpd, base_press, pout, t_out, base_temp, ZF, cff, FNCT_SOS.Calc_Sonic_GPSA(base_exp, t_out, base_sg))

                    velocity_limit = FNCT_CALC.Calc_Velocity_Limit(base_exp, t_out, base_sg, 0, 0)

                    ' display velocity
                    DAT_VEL.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(velocity, velocity_limit, 0))
                    DAT_VEL.Text = Format(velocity / velocity_fact, DEC(14).FORMAT_STR)
                Else
                    DAT_VEL.Text = "*N/C*"
                End If

                ' OK_LIST and CALC_DONE are set only on this path, after validation and Calc_Reg
                ' have both succeeded.
                OK_LIST = -1

                CALC_DONE = 1
                CMD_CALC.Text = "Ca&lculate"

            End If
        End If
exit_calc:
        On Error GoTo 0
        Exit Sub
' Any runtime error in Calculate lands here. It clears the wait state, shows a generic message,
' and Resume exit_calc clears the error and leaves the method.
except:
        Call FNCT_APP.Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume exit_calc
    End Sub
    Private Sub CALC_LBL_P_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P.Click
        ' Each result label passes itself and its text box to Calc_Click.
        Calc_Click(CALC_LBL_P, DAT_POUT)
    End Sub
    Private Sub CALC_LBL_PIN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PIN.Click
        ' Clicks are ignored while the label's colour code is &H80000012.
        If FNCT_COLOR.Get_VB_Color(CALC_LBL_PIN.ForeColor) <> &H80000012 Then
            Calc_Click(CALC_LBL_PIN, DAT_PIN)
        End If
    End Sub
    Private Sub CALC_LBL_POUT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_POUT.Click
        ' Outlet and setpoint labels respond only in the normal style, and not while CALC_ITEM is
        ' 0.
        If OPT_NORMAL.Checked = True Then
            If CALC_ITEM <> 0 Then
                Calc_Click(CALC_LBL_POUT, DAT_POUT)
            End If
        End If
    End Sub
    Private Sub CALC_LBL_PSET_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PSET.Click
        If OPT_NORMAL.Checked = True Then
            If CALC_ITEM <> 0 Then
                Calc_Click(CALC_LBL_PSET, DAT_PSET)
            End If
        End If
    End Sub
    Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
        Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub
    Private Sub CALC_LBL_CG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_CG.Click
        Calc_Click(CALC_LBL_CG, DAT_CGCALC)
    End Sub
    ''' <summary>
    ''' After the base conditions dialog, APP_CANCEL 0 means it was accepted, so GP is reloaded, the
    ''' PATM method is reapplied and old results are cleared. Closing the table form always runs,
    ''' and any exception from it, such as when form_calc_table is Nothing, is swallowed.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        Call FNCT_BASE.Set_Base_Props(0, GP)
        If APP_CANCEL = 0 Then
            FNCT_BASE.Get_Base_Props(0, GP)
            Call Set_Patm(GP.PATM_METHOD)

            Call Clear_Form()

        End If
        Try
            form_calc_table.close()
        Catch ex As Exception
            Exit Sub
        End Try


    End Sub
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Old results are cleared and CALC_OK is set before a full calculation (type 0) runs.
        Call Clear_Form()
        CALC_OK = 1
        Calculate(0)
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' The save prompt appears only when a file is named and CHANGED is non-zero. Cancel keeps
        ' the form open, Yes saves first, and No closes without saving.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If
        CANCEL_OK = 0
        Me.Close()
    End Sub
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' CANCEL_OK is 1 here and 0 after a normal close, which is how the two exits differ.
        CANCEL_OK = 1
        Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub
End Class
