Option Strict Off
Option Explicit On

Partial Friend Class CalcRlfSys
    Inherits System.Windows.Forms.Form


    '================================================================
    'CALCULATE CODE
    '================================================================
    Private Sub Calculate()

        ' Working variables for one run. Pressures are held in customary units without PATM. PATM
        ' is added only where a routine is handed an absolute pressure, and it is subtracted again
        ' from any result that comes back absolute.
        Dim eqn_ref_up, eqn_ref_stk As Short
        Dim no_rlf, no_supply_up, no_stack_stk As Short
        Dim calc_code, calc_code_up As Short
        Dim p_calc_atm_rlf, z_calc_atm_rlf As Short
        Dim opt_set, chk_up, one_flag As Short
        Dim iter2, iter4, iter5 As Short
        Dim d_up, l_up, rough_up As Single
        Dim d_hdr_up, l_hdr_up, d_vin_up, l_vin_up As Single
        Dim d_stk, l_stk, rough_stk As Single
        Dim eff_up, eff_stk As Single
        Dim c_cust_fact, c_q_fact, c_rlf_cust, c_vel_fact As Single
        Dim c_pb_rlf, c_tb_rlf, c_gs_rlf, c_mu_rlf, c_kappa_rlf, c_hv_rlf As Single
        Dim z1_rlf, z_calc, zb_rlf As Single
        Dim t_temp1, t_calc_rlf As Single
        Dim l3_vin_vlv, d_rlf As Single
        Dim p1_rlf, dp_rlf2, s_start, dp_min_rlf, dp_reset_rlf As Single
        Dim pin_nom_up, pout_nom_up, pout_hdr_up, pin_rlf, pout_rlf As Single
        Dim pout_calc_stk, pout_nom_stk, p_sonic_stk As Single
        Dim sos_calc, v_up, v_temp, v_calc_stk, v_rlf, v_max1_all As Single
        Dim q_up, q_dn, q_rlf, q_sys As Double
        Dim cp_step, q_step, q_step2, q_err_pout As Double
        Dim c_cust_pus, u_q_up, u_z_rlf, u_t_up, u_velus_rlf, c_rlf_extra As String
        Dim c_prp_rlf As String = ""
        ' pre_iter1 and warn_err are passed to every Calc_Relief call. warn_err becomes 1 when the
        ' user chooses to continue past an empty supply or stack list.
        Dim pre_iter1 As Short = 1
        Dim warn_err As Short = 0

        'Initialize Errror Handling Code.
        On Error GoTo CALC_ERR

        ' Holds the Calc_Relief return code in the flow search, where -2367 ends the run.
        Dim myerr As Long

        '================================================================
        ' Initialize 

        eqn_ref_up = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_UP) 'Get Upstream Piping Equation Reference Value. 
        ' no_rlf is the valve count that the relieved flow is split over. Counts of zero or less are
        ' rejected further down.
        no_rlf = CVal(DAT_LST_NO_V.Text) 'Get Number Of Relief Value Assigned.
        ' An empty supply list makes every supply pressure equal to the valve inlet pressure and
        ' skips all supply pipe calls.
        no_supply_up = COMP_UP.Items.Count 'Check If There Any Items In The Supply List.
        ' Get The Upstream Piping System Information.
        FNCT_COMP.Get_Comp_Values(COMP_UP, eqn_ref_up, d_up, l_up, rough_up, l_hdr_up, d_hdr_up, l_vin_up, d_vin_up)
        ' Calculate The Supply Component Efficiency Factor.
        eff_up = CVal(DAT_EFF_UP.Text) * Calc_Fact("EUS", Me.UNIT_LST_EUS.Text, 0)
        ' Convert The Upstream Capacity Value To Customary Units. 
        u_q_up = UNIT_LST_QUS.Text
        ' Each input is multiplied by its unit factor to reach customary units, and each displayed
        ' result is divided by the same factor, so c_q_fact must not change during the run.
        c_q_fact = Calc_Fact("QUS", u_q_up, 0)
        q_up = CVal(DAT_Q_UP.Text) * c_q_fact
        ' Convert The Upstream Pressure Values To Customary Units. 
        c_cust_pus = UNIT_LST_PUS.Text
        ' This one pressure factor also converts the set, build-up and stack outlet pressures, so
        ' all of them are read in the unit chosen in UNIT_LST_PUS.
        c_cust_fact = Calc_Fact("PUS", c_cust_pus, 0)
        pin_nom_up = CVal(DAT_PIN_UP.Text) * c_cust_fact
        ' The leading space lets the unit name be appended directly after formatted pressure
        ' values.
        c_cust_pus = " " & c_cust_pus
        ' Convert The Elevation Value To Customary Length Units.
        z1_rlf = CVal(DAT_Z.Text)
        u_z_rlf = UNIT_LST_ZUS.Text
        ' z_calc is passed as both end elevations to every pipe call, so no elevation change is
        ' modelled along any pipe run.
        z_calc = z1_rlf * Calc_Fact("LUS", u_z_rlf, 0)
        ' Convert The Temperature Value To Degrees Rankine.
        u_t_up = UNIT_LST_TUS.Text
        ' The flow routines get temperature in degrees Rankine. The exhaust temperature is
        ' converted back to the user's unit only for display.
        t_temp1 = Calc_T(u_t_up, "R", CVal(DAT_TEMP_UP.Text))
        ' Get The Selected Relief Valve Type And Diameter From The List Box.
        calc_code = FNCT_LIST.Get_List_Itemdata(DAT_LST_VALVE)
        ' A negative item value means no usable valve is selected; the value is used below as an
        ' index into FNCT_PROP.RLF.
        If calc_code < 0 Then
            MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 2
            DAT_LST_VALVE.Focus()
            Exit Sub
        End If
        ' Get The Tranditional Valve Size and Units Value From The Text Box and Convert To inches, if Necessary.
        l3_vin_vlv = CVal(DAT_SIZEF.Text)
        ' The DAT_SIZEF value is scaled by the area unit factor only for valves whose RLF equation
        ' code is 12 to 14, 19 or 20. For all other codes it is used as typed.
        Select Case (FNCT_PROP.RLF(calc_code).EQ)
            Case 12 To 14, 19, 20
                l3_vin_vlv = l3_vin_vlv * Calc_Fact("AUS", UNIT_LST_AUS.Text, 0)
        End Select
        ' Get Value For The Relief Valve Set Pressure. 
        p1_rlf = CVal(DAT_SETP.Text) * c_cust_fact

        ' Get The Minimim Downstream Back Pressure Value.
        dp_rlf2 = (CVal(DAT_MIN_BUILD.Text)) * c_cust_fact

        ' Get The Minimum Downstream Build-Up Pressure To Open The Valve.
        s_start = p1_rlf + dp_rlf2

        ' The downstream draw-off is converted with the upstream flow factor, so DAT_Q_DN is read
        ' in the unit chosen for DAT_Q_UP.
        q_dn = (CVal(DAT_Q_DN.Text)) * c_q_fact

        ' Get The Relief Valve Pressure Units Conversion Factor.
        c_rlf_cust = Calc_Fact("PUS", FNCT_PROP.RLF(calc_code).PUS, 0)
        ' Get The Minimum Pressure Drop Value.
        dp_min_rlf = 0.0
        ' dp_min_rlf stays zero unless PREF(11) is zero. In that case the valve's DP_MIN, stated
        ' in the valve table's own pressure unit, is converted to customary units.
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then
            dp_min_rlf = FNCT_PROP.RLF(calc_code).DP_MIN * c_rlf_cust
        End If
        ' dp_reset_rlf is used only to decide the popping or open status at the end.
        dp_reset_rlf = FNCT_PROP.RLF(calc_code).DP_RESET * c_rlf_cust

        ' Initialize Stack Piping System Variables.
        eqn_ref_stk = FNCT_LIST.Get_List_Itemdata(DAT_LST_QEQN_STK) 'Get Stack Piping Equation Reference Value. 
        no_stack_stk = COMP_STACK.Items.Count 'Check If There Any Items In The Stack List.
        ' The stack needs only diameter, length and roughness, so the header and valve-inlet slots
        ' are passed as zeros.
        FNCT_COMP.Get_Comp_Values(COMP_STACK, eqn_ref_stk, d_stk, l_stk, rough_stk, 0, 0, 0, 0)
        eff_stk = CVal(DAT_EFF_STK.Text) * Calc_Fact("EUS", UNIT_LST_EUS.Text, 0)

        ' With the box checked, the stack outlet pressure is zero, so the stack discharges at PATM
        ' once PATM is added.
        If CK_PATM.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            pout_nom_stk = 0.0
        Else
            pout_nom_stk = CVal(DAT_OUTP_STK.Text) * c_cust_fact
        End If

        ' Get The Base Conditions Required For Use In The Gas Compressibility Factor Calculations.
        If Get_GP_Calc_Values(GP, c_pb_rlf, c_tb_rlf, c_gs_rlf, c_mu_rlf, c_kappa_rlf, c_hv_rlf, c_prp_rlf, p_calc_atm_rlf, z_calc_atm_rlf, 0) < 0 Then
            ' A negative return means the gas properties and base conditions could not be set up,
            ' and no later call would have valid inputs.
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' Check If The Pressure Units Are Absolute Pressure.
        If Pus_Is_Abs(c_cust_pus) Then
            ' With absolute pressure units PATM is zero, so every "+ PATM" and "- PATM" below has
            ' no effect.
            PATM = 0.0
        Else
            If (p_calc_atm_rlf = 11) Then
                ' When p_calc_atm_rlf is 11, the DAT_Z value is converted with the pressure factor
                ' of its own unit and used directly as PATM, rather than being treated as an
                ' elevation.
                PATM = z1_rlf * Calc_Fact("PUS", u_z_rlf, 0) 'Calculate Atmospheric Pressure In Customary Pressure Units.
            Else
                ' Otherwise PATM is derived from the customary elevation z_calc.
                PATM = Calc_Patm(z_calc, z_calc, p_calc_atm_rlf) 'Calculate Atmospheric Pressure.
            End If
        End If

        ' Check If The Calculated Atmospheric Values Is Ok To Use.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        ' ZF and zb_rlf are set to 1.0 before any velocity or pipe call that takes them.
        ZF = 1.0
        zb_rlf = 1.0

        ' Set Default Calculated Values For Relief System Temperatures.
        t_calc_rlf = t_temp1
        ' opt_set (PREF(1)) gates the sonic-velocity limiting in both modes. A nonzero chk_up
        ' (PREF(12)) suppresses the prompts about empty component lists.
        opt_set = PREF(PREF_IDX_SONIC_PIPE)
        chk_up = PREF(PREF_IDX_ALLOW_EMPTY)

        If chk_up = 0 Then
            If no_supply_up = 0 Then
                If chk_up = 0 Then
                    ' Answering Yes continues with no supply piping and records the warning in
                    ' warn_err. Any other answer returns the user to the supply list.
                    If MsgBox("No Components Are Assigned To The Supply Piping - Ignore & Continue...", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                        TAB.SelectedIndex = 1
                        COMP_UP.Focus()
                        Exit Sub
                    Else
                        warn_err = 1
                    End If
                End If
            End If
        End If

        ' Check That Supply System Values Have Been Entered.
        If (no_supply_up <> 0) Then
            ' Sizes are checked only when the list has items; an empty list was already accepted
            ' above.
            If ((d_up <= 0 Or l_up <= 0 Or rough_up < 0)) Then
                MsgBox("Unacceptable Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TAB.SelectedIndex = 1
                COMP_UP.Focus()
                Exit Sub
            End If
        End If

        ' Check For Unacceptable Input Or Output Efficiency Values.
        If eff_up <= 0 Then
            MsgBox("Unacceptable Supply Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_EFF_UP.Focus()
            Exit Sub

        End If

        ' Check The Inlet Fluid Flowing Temperature Value.
        If (t_temp1 < 0) Then
            MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_TEMP_UP.Focus()
            Exit Sub
        End If

        ' Check The Relief Valve Set Pressure Value.
        If p1_rlf < 0 Then
            MsgBox("Unacceptable Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 2
            DAT_SETP.Focus()
            Exit Sub
        End If

        If chk_up = 0 Then
            If (no_stack_stk = 0) Then
                If chk_up = 0 Then
                    ' The same prompt for the stack. Accepting it makes the valve outlet and stack
                    ' outlet pressures equal in both modes.
                    If MsgBox("No Components Are Assigned To The Stack Piping - Ignore & Continue...", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                        TAB.SelectedIndex = 3
                        COMP_STACK.Focus()
                        Exit Sub
                    Else
                        warn_err = 1
                    End If
                End If
            End If
        End If

        ' Check That Stack System Values Have Been Entered.
        If no_stack_stk <> 0 Then
            If ((d_stk <= 0 Or l_stk <= 0 Or rough_stk < 0)) Then
                MsgBox("Unacceptable Stack Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TAB.SelectedIndex = 3
                COMP_STACK.Focus()
                Exit Sub
            End If
        End If


        ' Check The Atmospheric Pressure Value.
        If (PATM < 0) Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_Z.Focus()
            Exit Sub
        End If

        ' Check The Relief Valve Count Value.
        If no_rlf <= 0 Then
            MsgBox("Unacceptable Relief Valve Count Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 2
            DAT_LST_NO_V.Focus()
            Exit Sub
        End If

        ' Check The Downstream Piping Fluid Capacity Value.
        If (q_dn < 0.0#) Then
            MsgBox("Unacceptable Downstream Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 2
            DAT_Q_DN.Focus()
            Exit Sub
        End If

        ' Check For Unacceptable Input Or Output Efficiency Values.
        If eff_stk <= 0 Then
            MsgBox("Unacceptable Stack Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 3
            DAT_EFF_STK.Focus()
            Exit Sub

        End If

        ' Check The Outlet Stack Pressure Value.
        If (pout_nom_stk < 0) Then
            MsgBox("Unacceptable Stack Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 3
            DAT_OUTP_STK.Focus()
            Exit Sub
        End If

        ' Get The Minimum Relief Pressure Increase Value.
        If dp_rlf2 < 0 Then
            MsgBox("Unacceptable Minimum Build-Up Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 2
            DAT_MIN_BUILD.Focus()
            Exit Sub
        End If

        ' CALC_ITEM 2 solves the supply inlet pressure for a given flow by working backwards from
        ' the stack outlet. CALC_ITEM 5 solves the flow for a given inlet pressure by scanning
        ' trial flows and working forwards. Any other value leaves calc_code_up at zero, which
        ' ends in the error message below.
        Select Case CALC_ITEM
            Case CALC_ITEM_P 'Calculate Inlet Pressure From User Defined Flow Rate Value.
                ' Check The Upstream Flow Rate Value.
                If q_up < 0 Then
                    MsgBox("Unacceptable Upstream Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 1
                    DAT_Q_UP.Focus()
                    Exit Sub
                End If

                ' The relieved flow is split equally over the valves. For example, 1000 upstream,
                ' 200 downstream and 2 valves give 400 per valve.
                q_rlf = (q_up - q_dn) / no_rlf


                If q_rlf < 0 Then
                    MsgBox("Unacceptable Flow Rate Value - Downstream Value Greater Than Upstream Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 2
                    DAT_Q_DN.Focus()
                    Exit Sub
                End If

                Call Set_App_Wait(-1) 'Set Archway Cursor.
                ' The stack starts at its nominal outlet pressure. It is raised only when opt_set
                ' is on and the outlet velocity exceeds the speed of sound.
                pout_calc_stk = pout_nom_stk 'Initialize Stack Side Pressure Variables.
                t_calc_rlf = t_temp1

                ' sos_calc, taken at the inlet temperature, is the limit for every velocity check
                ' in this mode.
                sos_calc = Calc_Sonic_GPSA(c_kappa_rlf, t_calc_rlf, c_gs_rlf) 'Get The Speed Of Sound.
                If no_stack_stk <> 0 Then
                    If d_stk <> 0 And l_stk <> 0 Then
                        ' If the per-valve flow at the nominal outlet pressure is faster than
                        ' sound, the outlet pressure is replaced by the pressure at which
                        ' Calc_Velocity_P gives exactly sos_calc, less PATM.
                        If Calc_Velocity(q_rlf, d_stk, c_pb_rlf, pout_nom_stk + PATM, t_calc_rlf, c_tb_rlf, ZF, zb_rlf, 0) > sos_calc Then
                            If (opt_set) Then
                                pout_calc_stk = Calc_Velocity_P(q_rlf, d_stk, c_pb_rlf, sos_calc, t_calc_rlf, c_tb_rlf, ZF, zb_rlf) - PATM
                            End If
                        End If
                        ' In "P1" mode the known downstream pressure pout_calc_stk is given. The
                        ' stack inlet is then read from pout_rlf, which is used as the valve
                        ' outlet pressure.
                        Calc_Pipe(eqn_ref_stk, "P1", d_stk, l_stk, eff_stk, rough_stk, q_rlf, pout_rlf, pout_calc_stk, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_calc_rlf, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                    Else
                        ' Without a sized stack, the valve outlet sits at the stack outlet
                        ' pressure.
                        pout_rlf = pout_calc_stk
                    End If
                Else
                    pout_rlf = pout_calc_stk

                End If

                ' Calculate Actual Relief Valve Inlet Pressure.
                Calc_Relief("P1", calc_code, l3_vin_vlv, q_rlf, pin_rlf, pout_rlf + PATM, t_temp1, c_pb_rlf, c_tb_rlf, PATM, c_gs_rlf, c_kappa_rlf, ZF, iter2, p1_rlf, pre_iter1, warn_err)

                ' Returns the valve inlet pressure to the basis without PATM, matching s_start and
                ' pout_rlf.
                pin_rlf = pin_rlf - PATM

                ' The valve inlet is never below set pressure plus minimum build-up. For example,
                ' set 50 and build-up 5 give s_start 55, so a computed 52 becomes 55.
                If (pin_rlf < s_start) Then
                    pin_rlf = s_start
                End If

                ' At least dp_min_rlf must be dropped across the valve. With pout_rlf 10,
                ' dp_min_rlf 3 and pin_rlf 12, pin_rlf becomes 13. This runs after the build-up
                ' floor, so it can lift the inlet above s_start.
                If ((pin_rlf - pout_rlf) < dp_min_rlf) Then
                    pin_rlf = pout_rlf + dp_min_rlf
                End If

                ' The supply is walked backwards in three pieces: each valve inlet pipe with the
                ' per-valve flow, the shared header with all valve flows, and the main pipe with
                ' the full q_up. Each piece's upstream pressure becomes the next piece's
                ' downstream pressure.
                If no_supply_up <> 0 Then
                    If l_vin_up <> 0 Then
                        ' Before each piece, the velocity at its downstream pressure is compared
                        ' with sos_calc. Exceeding it sets -2 and leaves the Select, which skips
                        ' the success code below. Unlike the stack check, this does not depend on
                        ' opt_set.
                        If Calc_Velocity(q_rlf, d_vin_up, c_pb_rlf, pin_rlf + PATM, t_temp1, c_tb_rlf, ZF, zb_rlf, 0) > sos_calc Then
                            calc_code_up = -2 'Give User Option Of What To Do WHEN The Cv Limit Happens.
                            Exit Select
                        End If
                        ' The valve inlet pipe's upstream pressure comes back in pout_hdr_up, the
                        ' downstream end of the header.
                        Calc_Pipe(eqn_ref_up, "P1", d_vin_up, l_vin_up, eff_up, rough_up, q_rlf, pout_hdr_up, pin_rlf, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_temp1, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        pout_hdr_up = pin_rlf
                    End If

                    If l_hdr_up <> 0 Then
                        If Calc_Velocity(q_rlf * no_rlf, d_hdr_up, c_pb_rlf, pout_hdr_up + PATM, t_temp1, c_tb_rlf, ZF, zb_rlf, 0) > sos_calc Then
                            calc_code_up = -2 'Give User Option Of What To Do WHEN The Cv Limit Happens.
                            Exit Select
                        End If
                        ' The header flow q_rlf * no_rlf equals q_up - q_dn. Its upstream end is
                        ' returned in pout_nom_up.
                        Calc_Pipe(eqn_ref_up, "P1", d_hdr_up, l_hdr_up, eff_up, rough_up, q_rlf * no_rlf, pout_nom_up, pout_hdr_up, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_temp1, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        pout_nom_up = pout_hdr_up
                    End If


                    ' The main pipe carries the full q_up, including the draw-off. Its upstream
                    ' end, pin_nom_up, is the solved inlet pressure.
                    If Calc_Velocity(q_up, d_up, c_pb_rlf, pout_nom_up + PATM, t_temp1, c_tb_rlf, ZF, zb_rlf, 0) > sos_calc Then
                        calc_code_up = -2 'Give User Option Of What To Do WHEN The Cv Limit Happens.
                        Exit Select
                    End If
                    Calc_Pipe(eqn_ref_up, "P1", d_up, l_up, eff_up, rough_up, q_up, pin_nom_up, pout_nom_up, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_temp1, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    ' With no supply piping, all supply pressures equal the valve inlet pressure.
                    pout_hdr_up = pin_rlf
                    pout_nom_up = pout_hdr_up
                    pin_nom_up = pout_nom_up
                End If

                ' This is reached only when no supply velocity check failed.
                calc_code_up = 1

            Case CALC_ITEM_Q 'Calculate Flow Rate From User Defined Inlet Pressure Value.
                ' Check The Inlet Supply Pressure Value.
                If pin_nom_up < 0 Then
                    MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 1
                    DAT_PIN_UP.Focus()
                    Exit Sub
                End If


                ' Check That The Inlet Pressure Is Greater Than The Minimum Build Up Value.
                If pin_nom_up < s_start Then
                    ' The flow search needs the inlet to be at least s_start. For example, set 50
                    ' and build-up 5 reject an inlet of 54.
                    MsgBox("Inlet Pressure Less Than Relief Set Pressure Plus Minimum Build-Up Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 1
                    DAT_PIN_UP.Focus()
                    Exit Sub
                End If

                Call Set_App_Wait(-1) 'Set Archway Cursor.

                ' This is the upper bound of the first scan; with q_step at zero it brackets the
                ' search.
                q_err_pout = 9999999999.0#

                iter4 = 0
                q_step2 = q_err_pout
                q_step = 0.0#
                calc_code_up = 0

                sos_calc = Calc_Sonic_GPSA(c_kappa_rlf, t_temp1, c_gs_rlf) 'Get The Speed Of Sound.

                ' Each pass scans 11 evenly spaced flows from q_step to q_step2 and stops at the
                ' first flow that fails a check: -1 for reversed pressure, -3 for a velocity above
                ' sound. The next pass rescans between the last good flow and the failing one,
                ' using a tenth of the step. For example, the first step is about 1e9; if 3e9
                ' fails, the next pass covers 2e9 to 3e9 in steps of about 1e8.
                Do
                    iter4 = iter4 + 1

                    ' cp_step is a tenth of the current bracket, so the eleven points include both
                    ' ends.
                    cp_step = (q_step2 - q_step) * 0.1

                    For iter5 = 0 To 10
                        q_sys = q_step + iter5 * cp_step

                        ' A zero flow is skipped, so a pass starting at zero effectively begins at
                        ' its second point.
                        If q_sys > 0 Then 'Check If The Specified Flow Rate Is Greater Than 0.
                            q_up = q_sys
                            If no_supply_up <> 0 Then
                                If d_up <> 0 And l_up <> 0 Then
                                    ' In "P2" mode the known upstream pressure pin_nom_up is
                                    ' given, and the downstream pressure is read afterwards from
                                    ' pout_nom_up.
                                    Calc_Pipe(eqn_ref_up, "P2", d_up, l_up, eff_up, rough_up, q_up, pin_nom_up, pout_nom_up, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_temp1, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                                    If (opt_set) Then
                                        ' With opt_set on, a velocity above sos_calc at the
                                        ' downstream end marks this trial flow as too high.
                                        If Calc_Velocity(q_up, d_up, c_pb_rlf, pout_nom_up + PATM, t_temp1, c_tb_rlf, ZF, 1, 0) > sos_calc Then
                                            calc_code_up = -3
                                            Exit For
                                        End If
                                    End If
                                Else
                                    pout_nom_up = pin_nom_up
                                End If

                                ' The draw-off leaves after the main pipe. If it exceeds the trial
                                ' flow, the relief flow is clamped to zero; for example, 300
                                ' against 500 gives 0.
                                q_rlf = q_sys - q_dn 'Get Flow Rate From Upstream Piping System.
                                If q_rlf < 0 Then
                                    q_rlf = 0
                                End If

                                If d_hdr_up <> 0 And l_hdr_up <> 0 Then
                                    Calc_Pipe(eqn_ref_up, "P2", d_hdr_up, l_hdr_up, eff_up, rough_up, q_rlf, pout_nom_up, pout_hdr_up, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_temp1, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                                    If (opt_set) Then
                                        If Calc_Velocity(q_rlf, d_hdr_up, c_pb_rlf, pout_hdr_up + PATM, t_temp1, c_tb_rlf, ZF, 1, 0) > sos_calc Then
                                            calc_code_up = -3
                                            Exit For
                                        End If
                                    End If
                                Else
                                    pout_hdr_up = pout_nom_up
                                End If
                                ' The flow is split per valve only after the header, for the valve
                                ' inlet pipe and the valve itself.
                                q_rlf = q_rlf / no_rlf

                                If d_vin_up <> 0 And l_vin_up <> 0 Then
                                    Calc_Pipe(eqn_ref_up, "P2", d_vin_up, l_vin_up, eff_up, rough_up, q_rlf, pout_hdr_up, pin_rlf, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_temp1, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                                    If (opt_set) Then
                                        If Calc_Velocity(q_rlf, d_vin_up, c_pb_rlf, pin_rlf + PATM, t_temp1, c_tb_rlf, ZF, 1, 0) > sos_calc Then
                                            calc_code_up = -3
                                            Exit For
                                        End If
                                    End If
                                Else
                                    pin_rlf = pout_hdr_up
                                End If

                            Else
                                ' Without supply piping, the valve inlet pressure is the given
                                ' inlet pressure.
                                pout_nom_up = pin_nom_up
                                pin_rlf = pout_nom_up
                                q_rlf = (q_sys - q_dn) / no_rlf 'Get Flow Rate From Upstream Piping System.
                                If q_rlf < 0 Then
                                    q_rlf = 0
                                End If
                            End If

                            ' A valve inlet below the stack outlet pressure would mean flow
                            ' running backwards, so this trial is marked -1 and the scan stops.
                            If pin_rlf < pout_nom_stk Then 'Check For Flow Not Going Backwards (Into The Supply Piping System).
                                calc_code_up = -1
                                Exit For
                            End If

                            ' Get Actual Relief Valve Outlet Pressure.
                            myerr = Calc_Relief("P2", calc_code, l3_vin_vlv, q_rlf, pin_rlf + PATM, pout_rlf, t_temp1, c_pb_rlf, c_tb_rlf, PATM, c_gs_rlf, c_kappa_rlf, ZF, iter2, p1_rlf, pre_iter1, warn_err)

                            ' A return of -2367 ends the run at once, with no further message from
                            ' this method.
                            If (myerr = -2367) Then
                                Exit Sub
                            End If
                            pout_rlf = pout_rlf - PATM

                            ' Check For Pressure Drop Less Than The Minimum Relief Valve Pressure Drop.
                            If (pin_rlf - pout_rlf < dp_min_rlf) Then
                                pout_rlf = pin_rlf - dp_min_rlf
                            End If

                            If (pout_rlf < pout_nom_stk) Then 'Check For Flow Not Going Backwards (Into The Supply Piping System).
                                calc_code_up = -1
                                Exit For
                            End If

                            ' Estimate The Downstream Relief Valve Exhaust Temperature.
                            t_calc_rlf = t_temp1 + Calc_T_JT(pin_rlf, pout_rlf, PATM, PATM)


                            If no_stack_stk <> 0 Then
                                If d_stk <> 0 And l_stk <> 0 Then
                                    ' The stack pressure is carried forward from the valve outlet.
                                    ' Its velocity is checked against the sonic speed at the
                                    ' exhaust temperature, not against sos_calc.
                                    Calc_Pipe(eqn_ref_stk, "P2", d_stk, l_stk, eff_stk, rough_stk, q_rlf, pout_rlf, pout_calc_stk, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_calc_rlf, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                                    If (opt_set) Then
                                        If Calc_Velocity(q_rlf, d_stk, c_pb_rlf, pout_calc_stk + PATM, t_calc_rlf, c_tb_rlf, ZF, 1, 0) > Calc_Sonic_GPSA(c_kappa_rlf, t_calc_rlf, c_gs_rlf) Then
                                            calc_code_up = -3
                                            Exit For
                                        End If
                                    End If
                                Else
                                    pout_calc_stk = pout_rlf
                                End If
                            Else
                                pout_calc_stk = pout_rlf
                            End If

                            ' A stack outlet below the nominal outlet pressure is marked -1, like
                            ' the other reversed-pressure checks.
                            If (pout_calc_stk < pout_nom_stk) Then 'Check For Flow Not Going Backwards (Into The Supply Piping System).
                                calc_code_up = -1
                                Exit For
                            End If

                            ' calc_code_up is 2 only after the bracket has shrunk below Q_TOL. The
                            ' first flow that passes every check in that final pass is taken as
                            ' the answer.
                            If calc_code_up = 2 Then
                                Exit For 'Exit For Loop If Limit Is Not Exceeded And Solution Is Found. 
                            End If
                        End If

                    Next iter5

                    ' Check If The Calculated Capacity Of Each Relief Valve Is Appropriate.
                    If calc_code_up <> -3 AndAlso calc_code_up <> -1 Then
                        Exit Do
                    End If

                    ' The new lower bound is the flow scanned just before the failing one. A
                    ' failure at the first point restarts the bracket at zero.
                    q_step = q_sys - cp_step
                    If q_step < 0 Then
                        q_step = 0
                    Else
                        If iter5 = 0 Then
                            q_step = 0
                        End If
                    End If

                    ' Once the step is below Q_TOL, the bracket ends one step short of the failing
                    ' flow, and code 2 makes the next pass accept its first good flow. Otherwise
                    ' the failing flow becomes the new upper bound. Either way the -1 or -3 marker
                    ' is overwritten, so it cannot end the loop.
                    If (cp_step < Q_TOL) Then
                        calc_code_up = 2
                        q_step2 = q_sys - cp_step
                    Else
                        calc_code_up = 0
                        q_step2 = q_sys
                    End If
                Loop

        End Select

        ' Codes 1 and 2 are the successes of the two modes. -2 comes only from the supply velocity
        ' checks, and 0 falls through to the error branch below.
        Select Case calc_code_up
            Case 1, 2
                ' In flow mode q_up is the last trial flow, so a draw-off above it means the
                ' relief flow was clamped to zero.
                If q_dn > q_up Then
                    Call Set_App_Wait(0)
                    MsgBox("The Specified Downstream Flow Rate Exceeds The Upstream Station Capacity - The Solution Could Not Be Completed.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 2
                    DAT_Q_DN.Focus()
                    Exit Sub
                End If
            Case -2
                MsgBox("The Required Capacity Exceeds The Unchoked Capacity Of The Upstream Piping - The Solution Could Not Be Completed.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
            Case 0
        End Select


        ' Get Equivelent Flow Rate Relief Outlet Pressure.
        If d_stk <> 0 Then
            ' The stack is recomputed once more for display. Its outlet pressure is reset to
            ' nominal, or, when opt_set is on and the nominal velocity exceeds sound, set to the
            ' sonic pressure if that is lower than the current outlet.
            v_calc_stk = Calc_Velocity(q_rlf, d_stk, c_pb_rlf, pout_nom_stk + PATM, t_calc_rlf, c_tb_rlf, ZF, 1, 0)
            one_flag = 0
            If (opt_set) Then
                sos_calc = Calc_Sonic_GPSA(c_kappa_rlf, t_calc_rlf, c_gs_rlf) 'Get The Speed Of Sound.
                If (v_calc_stk > sos_calc) Then
                    p_sonic_stk = Calc_Velocity_P(q_rlf, d_stk, c_pb_rlf, sos_calc, t_calc_rlf, c_tb_rlf, ZF, 1)
                    ' If the sonic pressure is not below the outlet already found, that outlet and
                    ' pout_rlf are kept, and no recompute follows.
                    If p_sonic_stk < pout_calc_stk + PATM Then
                        pout_calc_stk = p_sonic_stk - PATM
                        one_flag = 1
                    End If
                Else
                    pout_calc_stk = pout_nom_stk
                    one_flag = 1
                End If
            Else
                pout_calc_stk = pout_nom_stk
                one_flag = 1
            End If


            ' The velocity at the final outlet pressure is the stack velocity that is displayed.
            v_calc_stk = Calc_Velocity(q_rlf, d_stk, c_pb_rlf, pout_calc_stk + PATM, t_calc_rlf, c_tb_rlf, ZF, 1, 0)
            If (one_flag <> 0) Then
                ' This overwrites the valve outlet pressure found by either mode, so the displayed
                ' valve outlet and stack inlet come from this pass.
                Calc_Pipe(eqn_ref_stk, "P1", d_stk, l_stk, eff_stk, rough_stk, q_rlf, pout_rlf, pout_calc_stk, z_calc, z_calc, c_pb_rlf, c_tb_rlf, t_calc_rlf, c_gs_rlf, c_mu_rlf, c_kappa_rlf, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
            End If
        Else
            ' With no stack diameter, the stack velocity shows as zero.
            v_calc_stk = 0.0#
        End If

        Call Set_App_Wait(0)

        ' Only codes 1 and 2 reach this point as successes; a 0 means no solution.
        If calc_code_up <> 0 Then

            ' Display Calculated Relief Valve Values.

            If CALC_ITEM = CALC_ITEM_P Then
                ' The mode's unknown is written back into its input box in the user's unit: the
                ' inlet pressure for mode 2, the flow for mode 5.
                DAT_PIN_UP.Text = Format(pin_nom_up / c_cust_fact, FNCT_DEC.DEC(10).FORMAT_STR) 'Update Upstream Inlet Pressure Display.
            Else
                DAT_Q_UP.Text = Format(q_up / c_q_fact, FNCT_DEC.DEC(6).FORMAT_STR) 'Update Upstream Flow Rate Display.
            End If

            DAT_OUTP_UP.Text = Format(pout_nom_up / c_cust_fact, FNCT_DEC.DEC(10).FORMAT_STR) & c_cust_pus
            DAT_INP_V.Text = Format(pin_rlf / c_cust_fact, FNCT_DEC.DEC(10).FORMAT_STR) & c_cust_pus
            DAT_OUTP_V.Text = Format(pout_rlf / c_cust_fact, FNCT_DEC.DEC(10).FORMAT_STR) & c_cust_pus
            DAT_Q_V.Text = Format(q_rlf / c_q_fact, FNCT_DEC.DEC(6).FORMAT_STR) & " " & u_q_up

            ' The valve is reported as popping when its inlet is below the set pressure less the
            ' reset allowance. With set 50 and reset 3, an inlet of 45 is popping and 48 stays
            ' open.
            If pin_rlf < (p1_rlf - dp_reset_rlf) Then
                c_rlf_extra = "Popping - "
                c_rlf_extra = c_rlf_extra & "The Build-Up Pressure To The Relief Valve Is Less Than The Set Pressure. "
                c_rlf_extra = c_rlf_extra & "The Valve Will Cycle Open And Closed."

                DAT_STATUS.Text = c_rlf_extra
            Else
                c_rlf_extra = "Continuously Open - "
                c_rlf_extra = c_rlf_extra & "The Build-Up Pressure To The Relief Valve Is Greater Than The Set Pressure. "
                c_rlf_extra = c_rlf_extra & "The Valve Will Remain Open."

                DAT_STATUS.Text = c_rlf_extra
            End If

            ' The stack inlet text repeats the valve outlet text.
            DAT_INP_STK.Text = DAT_OUTP_V.Text 'Display Stack Inlet Pressure Value.
            DAT_OUP_STK1.Text = Format(pout_calc_stk / c_cust_fact, FNCT_DEC.DEC(10).FORMAT_STR) & c_cust_pus 'Display Stack Outlet Pressure Value.
            DAT_Q_STK.Text = Format(q_rlf / c_q_fact, FNCT_DEC.DEC(6).FORMAT_STR) & " " & u_q_up 'Display The Stack Flow Rate.

            ' Get The Velocity Units Conversion Factor.
            u_velus_rlf = UNIT_LST_VELUS.Text
            c_vel_fact = Calc_Fact("VELUS", u_velus_rlf, 0)

            ' The option buttons choose the limit: either the sonic speed at inlet temperature or
            ' Calc_Velocity_Limit. VEL_LIMIT is read back from the formatted text, so it carries
            ' the displayed rounding.
            If OPT_SONIC.Checked Then
                DAT_MAXV_ALL.Text = Format(Calc_Sonic_GPSA(c_kappa_rlf, t_temp1, c_gs_rlf) / c_vel_fact, FNCT_DEC.DEC(14).FORMAT_STR)
            End If
            If OPT_PREF.Checked Then
                DAT_MAXV_ALL.Text = Format(Calc_Velocity_Limit(c_kappa_rlf, t_temp1, c_gs_rlf, 0, 0) / c_vel_fact, FNCT_DEC.DEC(14).FORMAT_STR)
            End If
            VEL_LIMIT = CVal(DAT_MAXV_ALL.Text) * c_vel_fact

            ' Calculate Maximum Supply Piping Velocity Values.
            If d_up <> 0 Then
                ' The supply velocity shown is the largest of the main pipe, header and
                ' valve-inlet velocities, each taken at its downstream pressure.
                v_up = Calc_Velocity(q_up, d_up, c_pb_rlf, pout_nom_up + PATM, t_temp1, c_tb_rlf, ZF, 1, 0)
            Else
                v_up = 0
            End If
            If d_hdr_up <> 0 Then
                v_temp = Calc_Velocity(q_rlf * no_rlf, d_hdr_up, c_pb_rlf, pout_hdr_up + PATM, t_temp1, c_tb_rlf, ZF, 1, 0)
            End If
            If v_temp > v_up Then
                v_up = v_temp
            End If
            If d_vin_up <> 0 Then
                v_temp = Calc_Velocity(q_rlf, d_vin_up, c_pb_rlf, pin_rlf + PATM, t_temp1, c_tb_rlf, ZF, 1, 0)
            End If
            If v_temp > v_up Then
                v_up = v_temp
            End If
            ' The colour compares the largest supply velocity with VEL_LIMIT.
            DAT_MAXV_UP.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(v_up, VEL_LIMIT, 0))
            DAT_MAXV_UP.Text = Format(v_up / c_vel_fact, FNCT_DEC.DEC(14).FORMAT_STR)

            ' Calculate The Relief Valve Outlet Velocity.
            d_rlf = FNCT_PROP.RLF(calc_code).D_OUT * Calc_Fact("DUS", FNCT_PROP.RLF(calc_code).AUS, 0)
            If d_rlf <> 0 Then
                v_rlf = Calc_Velocity(q_rlf, d_rlf, c_pb_rlf, pout_rlf + PATM, t_calc_rlf, c_tb_rlf, 1, 1, sos_calc)
            Else
                v_rlf = -1
            End If
            DAT_OUTV_V.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(v_rlf, VEL_LIMIT, 0))
            If v_rlf < 0 Then
                DAT_OUTV_V.Text = "*Not Calculated*"
            Else
                DAT_OUTV_V.Text = Format(v_rlf / c_vel_fact, FNCT_DEC.DEC(14).FORMAT_STR) & " " & u_velus_rlf
            End If

            ' The exhaust temperature is converted back from Rankine to the user's unit.
            DAT_OUTT_V.Text = Format(Calc_T("R", u_t_up, t_calc_rlf), FNCT_DEC.DEC(13).FORMAT_STR) & " " & u_t_up 'Display The Relief Valve Outlet Temperature.


            ' Get Calculated Velocity Color Values.
            DAT_MAXV_STK.ForeColor = Set_VB_Color(Set_Calc_Color(Val(Format(v_calc_stk, "")), Val(Format(VEL_LIMIT, "")), 0)) 'Set Stack Velocity Color.

            ' Display Calculated Maximum Stack Velocity Values.
            DAT_MAXV_STK.Text = Format(v_calc_stk / c_vel_fact, FNCT_DEC.DEC(14).FORMAT_STR) & " " & u_velus_rlf


            ' Calculate The Capacity Requirements.
            If (CALC_ITEM = CALC_ITEM_P) Then DAT_CAP_REQ.Text = Format((q_up - q_dn) / c_q_fact, FNCT_DEC.DEC(6).FORMAT_STR)

            ' Calculate The Capacity Of The No. Of Relief Valves.

            DAT_CAP_CALC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CVal(DAT_CAP_REQ.Text) * c_q_fact, q_rlf * no_rlf, 0))
            ' The total capacity is the per-valve flow times the count. Its colour compares
            ' against DAT_CAP_REQ, which is recomputed only in mode 2.
            DAT_CAP_CALC.Text = Format(q_rlf * no_rlf / c_q_fact, FNCT_DEC.DEC(6).FORMAT_STR) & " " & Me.UNITS_CAPUS.Text


            ' pin_rlf now holds the displayed build-up pressure in the user's unit: the valve
            ' inlet in flow mode, the supply inlet in pressure mode.
            If CALC_ITEM <> CALC_ITEM_P Then
                pin_rlf = pin_rlf / c_cust_fact
            Else
                pin_rlf = pin_nom_up / c_cust_fact
            End If

            ' Show Calculated Relief Build-Up Pressure.
            DAT_BUILD_CALC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(pin_rlf, CVal(DAT_BUILD_ALL.Text), 0))
            ' The build-up colour compares this pressure with DAT_BUILD_ALL.
            DAT_BUILD_CALC.Text = Format(pin_rlf, FNCT_DEC.DEC(10).FORMAT_STR) & " " & UNITS_BUILDUS.Text


            ' The overall maximum covers the supply and stack velocities; the valve outlet
            ' velocity is not included.
            v_max1_all = v_up
            If (v_calc_stk > v_max1_all) Then v_max1_all = v_calc_stk


            ' Show Calculated Maximum Velocities.
            DAT_MAXV_CALC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(Val(Format(v_max1_all, "")), Val(Format(VEL_LIMIT, "")), 0))
            DAT_MAXV_CALC.Text = Format(v_max1_all / c_vel_fact, FNCT_DEC.DEC(14).FORMAT_STR) & " " & UNITS_MAXVUS.Text

        Else
            ' Set Function To Give Error.
            MsgBox("Error Calculating Relief Valve Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            ' On failure, old results are cleared so that none are shown as current.
            Call Clear_Form() 'Clear The Form Of Old Values.
            Exit Sub
        End If


        Call Ck_Error() 'Show If Any Calculation Error Has Occured.

        ' CALC_DONE is set only on this full success path.
        CALC_DONE = 1

        Me.CMD_CALC.Text = "Ca&lculate"

' The common exit point, which turns the error handler off.
CALC_EXIT:
        On Error GoTo 0
        Exit Sub


' Any run-time error above lands here. The cursor is restored before the message, and Resume
' clears the error before leaving through CALC_EXIT.
CALC_ERR:
        Call Set_App_Wait(0)

        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")

        Resume CALC_EXIT

    End Sub

End Class
