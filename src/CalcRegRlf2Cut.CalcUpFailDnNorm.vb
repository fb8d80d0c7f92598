Imports LantaNia.FNCT_GLOBAL
Imports LantaNia.FNCT_PIPECALC

Partial Class CalcRegRlf2Cut

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the largest flow the wide-open first-stage regulator can pass. For that flow, the
    ''' station inlet pressure it needs must match the given inlet pressure, with the relief valves
    ''' venting everything above the downstream minimum flow. The method then carries the minimum
    ''' flow through the normally working second stage and writes every pressure, flow, velocity and
    ''' MAOP ratio into the form. Returns 0 on success, -1 for rejected input or no solution, -99
    ''' when the user declines to go on with an empty piping list, and -3 when a regulator
    ''' calculation fails. A nonzero ALLOW_EMPTY accepts empty piping lists without asking.
    ''' </summary>
    Private Function Calc_UpFail_DnNorm(ByRef ALLOW_EMPTY As Short) As Short

        Dim D1 As Single
        Dim L1 As Single
        Dim Sup_Rough As Single
        Dim D2 As Single
        Dim L2 As Single
        Dim Int_Rough As Single
        Dim Stk_D As Single
        Dim Stk_L As Single
        Dim Stk_Rough As Single
        Dim Sup2_D As Single
        Dim Sup2_L As Single
        Dim Sup2_Rough As Single
        Dim Int2_D As Single
        Dim Int2_L As Single
        Dim Int2_Rough As Single
        Dim Out_D As Single
        Dim Out_L As Single
        Dim Out_Rough As Single
        Dim Hdr_L As Single
        Dim Hdr_D As Single
        Dim Lat_L As Single
        Dim Lat_D As Single
        Dim err As Short

        Dim I As Long
        Dim L As Short
        Dim J As Short
        Dim Sup_EQN As Short
        Dim Int_EQN As Short
        Dim Stk_EQN As Short
        Dim Int2_EQN As Short
        Dim Reg1_Size_IDX As Short
        Dim Reg2_Size_IDX As Short
        Dim Msg_Flag As Short
        Dim Q_Step As Double
        Dim Q_Low As Double
        Dim Q_Upper As Double
        Dim MaxP As Single
        Dim Q_RLF As Double
        Dim Rlf_Pout As Single
        Dim Reg1_cg As Single
        Dim Reg2_cg As Single
        Dim Q_Trial As Double
        Dim Reg2_Set_P As Single
        Dim Reg1_Q As Double
        Dim Reg1_InP As Single
        Dim Reg1_Pout As Single
        Dim Sup_InP As Single
        Dim Reset_P As Single
        Dim MinQ As Double
        Dim Rlf_Pin As Single
        Dim Hdr_Pout As Single
        Dim Int_Pout As Single

        Dim Pipe_MAOP As Single
        Dim Calc_MaxP As Single

        Dim TempStr As String
        Dim Q_UNITS As String
        Dim Sup_UNITS As String
        Dim Int_UNITS As String
        Dim Out_UNITS As String
        Dim Reg2_UNITS As String
        Dim Rlf2_UNITS As String
        Dim Elev_UNITS As String
        Dim vel_units As String

        Dim Q1 As Single
        Dim Sup_Fact As Single
        Dim Reg1_Fact As Single
        Dim Rlf_Fact As Single
        Dim Reg2_Fact As Single
        Dim Rlf2_Fact As Single
        Dim Eff_Fact As Single
        Dim cF As Single
        Dim ZB As Single

        Dim Ck_Sup As Short
        Dim Ck_Int As Short
        Dim Ck_Stk As Short
        Dim Ck_Pout As Short
        Dim Ck_Int2 As Short
        Dim Ck_Out As Short
        Dim errno As Short

        Dim vel1 As Single
        Dim vel2 As Single
        Dim Rlf_vel As Single
        Dim Stk_vel As Single
        Dim Sup2_vel As Single
        Dim Int2_vel As Single
        Dim Stk2_vel As Single
        Dim Out_vel As Single
        Dim cin_vel As Single
        Dim vel_Lim As Single

        Dim RV_IDX As Short
        Dim RV_KLF As Single
        Dim RV_No As Short
        Dim Stk_Pout As Single
        Dim RV_POUT As Single
        Dim RV_Q As Double
        Dim Min_P_Rlf As Single
        Dim Sup_D_P As Single

        Dim Sup_Eff As Single
        Dim Int_Eff As Single
        Dim Int2_Eff As Single
        Dim Stk_Eff As Single
        Dim StkOUT_MaxP As Single
        Dim Int1_MAOP As Single
        Dim Stk2_Pout As Single
        Dim Reg2_Pin As Single
        Dim Reg2_Pout As Single
        Dim Int2_Pout As Single
        Dim Dwn_POut As Single

        Dim Elev As Single
        Dim Elev_LUS As Single
        Dim Reg1_IN_TEMP As Single

        ' Any run-time error jumps to Err_Handler, which clears the wait state, sets CALC_ERR to
        ' -9 and leaves through Err_Exit; the return value stays at whatever it was last set to.
        On Error GoTo Err_Handler

        ' Set Default Return Indicator To Value For Normal Termination.

        Calc_UpFail_DnNorm = 0

        '	Set Component Factors And Line Velocity Dimensional Factors.

        I = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_SUP1)
        ' The item data of the selected equation entry becomes the equation code that Calc_Pipe
        ' uses for the supply piping; a value outside the Short range raises an error that
        ' Err_Handler catches.
        Sup_EQN = CShort(I)

        ' The item count is kept so later checks can tell an empty supply list, whose pressure
        ' then passes straight through, from a list whose summed values are invalid.
        Ck_Sup = CShort(COMP_SUP1.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_SUP1, Sup_EQN, D1, L1, Sup_Rough)

        ' Eff_Fact is read once from the supply efficiency unit list and is reused to scale the
        ' intermediate, stack and second-stage efficiency entries as well.
        Eff_Fact = FNCT_CALCFACT.Calc_Fact("EUS", UNIT_LST_EUS_SUP1.Text)
        Sup_Eff = FNCT_CVAL.CVal(DAT_EFF_SUP1.Text) * Eff_Fact

        Q_UNITS = UNIT_LST_QUS.Text
        ' Q1 converts flows entered in the chosen units to internal units, and every flow shown on
        ' the form is divided by it again.
        Q1 = FNCT_CALCFACT.Calc_Fact("QUS", Q_UNITS)

        Sup_UNITS = UNIT_LST_PUS_SUP1.Text
        Sup_Fact = FNCT_CALCFACT.Calc_Fact("PUS", Sup_UNITS)
        ' MaxP is the station inlet pressure in internal gauge units; the flow search drives the
        ' computed supply inlet pressure towards this value.
        MaxP = FNCT_CVAL.CVal(DAT_MAXP_SUP1.Text) * Sup_Fact

        Elev = FNCT_CVAL.CVal(DAT_ELEV_SUP1.Text)
        Elev_UNITS = UNIT_LST_ZUS_SUP1.Text
        ' Elev_LUS is passed as both the start and the end elevation of every pipe call, so the
        ' piping runs are treated as level.
        Elev_LUS = (Elev * FNCT_CALCFACT.Calc_Fact("LUS", Elev_UNITS))

        ' Set All Phase Temperatures And Pressures.

        Reg1_IN_TEMP = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS_SUP1.Text, "R", FNCT_CVAL.CVal(DAT_TEMP_SUP1.Text))
        ' Calc_T converts the entry to the "R" scale; a result at or below zero is rejected and
        ' the temperature field gets focus.
        If Reg1_IN_TEMP <= 0 Then
            Call MsgBox("Unacceptable Average Temperature.", MsgBoxStyle.Critical, "LantaNia Error...")
            ' Each rejection switches the tab pages to the one that holds the bad entry and
            ' focuses it before returning -1.
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            Call DAT_TEMP_SUP1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        '	Check The Regulator Data.
        Reg1_Size_IDX = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG1.Text)
        ' An index of 0 is treated as an unknown regulator code; a nonzero index selects the
        ' regulator's CG_F factor from the property table.
        If Reg1_Size_IDX = 0 Then
            Call MsgBox("Unacceptable Upstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            Call DAT_LST_REG1.Focus()
            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If
        ' Reg1_cg enters every first-stage regulator call; it is tested for a positive value only
        ' after all the piping checks.
        Reg1_cg = FNCT_PROP.REG(Reg1_Size_IDX).CG_F

        Int_UNITS = UNIT_LST_PUS_REG1.Text
        Reg1_Fact = FNCT_CALCFACT.Calc_Fact("PUS", Int_UNITS)

        '	Initialize The Relief Valve Count.
        RV_No = FNCT_CVAL.CVal(DAT_LST_NO_RLF1.Text)

        ' Int_Eff is the efficiency used for every intermediate piping run, including the relief
        ' lateral and header branches.
        Int_Eff = FNCT_CVAL.CVal(DAT_EFF_INT1.Text) * Eff_Fact
        I = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT1)
        Int_EQN = CShort(I)

        Ck_Int = CShort(COMP_INT1.Items.Count)
        ' Besides the totals for the intermediate piping, this call gives separate header and
        ' lateral width and length pairs; a zero length for either later skips that branch and
        ' passes its pressure straight through.
        FNCT_COMP.Get_Comp_Values(COMP_INT1, Int_EQN, D2, L2, Int_Rough, Hdr_L, Hdr_D, Lat_L, Lat_D)

        ' Int1_MAOP is the intermediate pressure field converted with the first-stage regulator
        ' units; it feeds Calc_Max_RV after the search.
        Int1_MAOP = FNCT_CVAL.CVal(DAT_INT1.Text) * Reg1_Fact

        '	Get Relief Valve Data.
        RV_IDX = FNCT_PROP.Find_Prop_IDX(6, DAT_LST_RLF1.Text)
        ' Relief valve codes are looked up in property table 6; index 0 means no match and aborts
        ' with -1.
        If RV_IDX = 0 Then
            Call MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_BOTTOM1.SelectedIndex = TB_RLF
            TB_TOP.SelectedIndex = TB_1ST
            Call DAT_LST_RLF1.Focus()
            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If
        RV_KLF = FNCT_CVAL.CVal(DAT_FACTOR_RLF1.Text)
        ' For relief equations 12, 13, 14, 19 and 20 the entered factor is scaled by an area unit
        ' factor; for every other equation it is used as typed.
        Select Case FNCT_PROP.RLF(RV_IDX).EQ

            Case 12, 13, 14, 19, 20
                RV_KLF = RV_KLF * FNCT_CALCFACT.Calc_Fact("AUS", UNIT_LST_AUS_RLF1.Text)

        End Select
        Out_UNITS = UNIT_LST_PUS_RLF1.Text
        Rlf_Fact = FNCT_CALCFACT.Calc_Fact("PUS", Out_UNITS)
        RV_POUT = FNCT_CVAL.CVal(DAT_SETP_RLF1.Text) * Rlf_Fact
        ' cF converts the relief table's own pressure units, so that DP_RESET and DP_MIN can be
        ' compared with the user's pressures.
        cF = FNCT_CALCFACT.Calc_Fact("PUS", FNCT_PROP.RLF(RV_IDX).PUS)
        Reset_P = FNCT_PROP.RLF(RV_IDX).DP_RESET * cF
        ' Reset_P is the set pressure minus the reset differential, taken before the build-up is
        ' added; e.g. set 50, reset 5 and build-up 3 give Reset_P 45 and RV_POUT 53.
        Reset_P = RV_POUT - Reset_P
        Min_P_Rlf = 0
        ' When PREF(11) is nonzero, Min_P_Rlf stays 0, so the later under-differential warning can
        ' appear only if the flowing differential is negative.
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then Min_P_Rlf = FNCT_PROP.RLF(RV_IDX).DP_MIN * cF
        Sup_D_P = FNCT_CVAL.CVal(DAT_BUILD_RLF1.Text) * Rlf_Fact  ' Minimum Buildup
        ' From here on RV_POUT holds set pressure plus build-up, and that sum is what Calc_Relief
        ' and the first regulator call receive.
        RV_POUT = RV_POUT + Sup_D_P

        '	Initialize The Stack Piping Parameters.

        Stk_Eff = FNCT_CVAL.CVal(DAT_EFF_STK1.Text) * Eff_Fact

        I = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_STK1)
        Stk_EQN = CShort(I)

        Ck_Stk = CShort(COMP_STK1.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_STK1, Stk_EQN, Stk_D, Stk_L, Stk_Rough)

        ' Stk_Pout is the pressure at the stack outlet, in relief valve units; the search works
        ' backwards from this point to the station inlet.
        Stk_Pout = FNCT_CVAL.CVal(DAT_QOUTP_STK1.Text) * Rlf_Fact

        ' patm_method 11 takes the elevation entry as an atmospheric pressure and converts it with
        ' a pressure factor; every other method computes PATM from the elevation.
        Select Case patm_method

            Case 11

                PATM = Elev * FNCT_CALCFACT.Calc_Fact("PUS", Elev_UNITS)
            Case Else
                PATM = FNCT_PATM.Calc_Patm(Elev_LUS, Elev_LUS, patm_method)
        End Select

        ' PATM must be known before the gauge-pressure checks below, since each of them rejects a
        ' value below -PATM, that is, below zero absolute.
        If PATM < 0 Then
            Call MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            Call DAT_ELEV_SUP1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        If Stk_Pout < -PATM Then
            Call MsgBox("Unacceptable First Stage Stack Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_STK
            Call DAT_QOUTP_STK1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        '	Check Valid Supply Components.

        If Ck_Sup = 0 Then
            ' With ALLOW_EMPTY at 0 the user is asked, with No as the default button; any answer
            ' but Yes returns -99, so the caller can tell a declined run from bad data.
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Supply Piping - Ignore & Continue...", MsgBoxStyle.Exclamation Or vbYesNo Or vbDefaultButton2, "LantaNia Error...") <> vbYes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_SUP
                    Call COMP_SUP1.Focus()

                    Calc_UpFail_DnNorm = -99
                    GoTo Err_Exit
                End If
            End If
        End If

        ' Widths and lengths come from the component totals, so a nonempty list must sum to
        ' positive values before a pipe equation can use them.
        If Ck_Sup <> 0 Then
            If D1 <= 0 Or L1 <= 0 Then
                Call MsgBox("Unacceptable First Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                Call COMP_SUP1.Focus()

                Calc_UpFail_DnNorm = -1
                GoTo Err_Exit
            End If

            ' The supply efficiency is checked only when supply components exist, because an empty
            ' list never reaches Calc_Pipe.
            If Sup_Eff <= 0 Then
                Call MsgBox("Unacceptable Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                Call DAT_EFF_SUP1.Focus()

                Calc_UpFail_DnNorm = -1
                GoTo Err_Exit
            End If
        End If

        ' An empty intermediate list later makes the regulator outlet, header and lateral
        ' pressures all equal the relief inlet pressure.
        If Ck_Int = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Intermediate Piping - Ignore & Continue...", MsgBoxStyle.Exclamation Or vbYesNo Or vbDefaultButton2, "LantaNia Error...") <> vbYes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_INT
                    Call COMP_INT1.Focus()

                    Calc_UpFail_DnNorm = -99
                    GoTo Err_Exit
                End If
            End If
        End If

        If Ck_Int <> 0 Then
            If D2 <= 0 Or L2 <= 0 Then
                Call MsgBox("Unacceptable First Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_INT
                Call COMP_INT1.Focus()

                Calc_UpFail_DnNorm = -1
                GoTo Err_Exit
            End If
        End If

        If Ck_Stk = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Stack Piping - Ignore & Continue...", MsgBoxStyle.Exclamation Or vbYesNo Or vbDefaultButton2, "LantaNia Error...") <> vbYes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_STK
                    Call COMP_STK1.Focus()

                    Calc_UpFail_DnNorm = -99
                    GoTo Err_Exit
                End If
            End If
        End If

        If Ck_Stk <> 0 Then
            If Stk_D <= 0 Or Stk_L <= 0 Then
                Call MsgBox("Unacceptable First Stage Stack Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_STK
                Call COMP_STK1.Focus()

                Calc_UpFail_DnNorm = -1
                GoTo Err_Exit
            End If
        End If

        ' Unlike the supply efficiency, the intermediate and stack efficiencies are checked even
        ' when their lists are empty.
        If Int_Eff <= 0 Then
            Call MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_INT
            Call DAT_EFF_INT1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        If Stk_Eff <= 0 Then
            Call MsgBox("Unacceptable Stack Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_STK
            Call DAT_EFF_STK1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        If MaxP < -PATM Then
            Call MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            Call DAT_MAXP_SUP1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        If Reg1_cg <= 0 Then
            Call MsgBox("Unacceptable Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            Call DAT_WFACT_REG1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        ' The value tested already includes the minimum build-up added above, not only the set
        ' pressure.
        If RV_POUT < -PATM Then
            Call MsgBox("Unacceptable First Stage Relief Valve Set Pressure " &
            "Plus Minimum Build-Up Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            Call DAT_SETP_RLF1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        ' Ck_GP_Values shows no message here; a zero result simply aborts with -1.
        If FNCT_GP.Ck_GP_Values(GP, 1, 1, 0) = 0 Then

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        If PATM < 0 Then
            Call MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            Call DAT_ELEV_SUP1.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        '	Check Valid Downstream Components.

        Ck_Pout = CShort(COMP_SUP2.Items.Count)
        ' The second-stage supply list is read now but is validated later, after the regulator and
        ' relief count checks.
        FNCT_COMP.Get_Comp_Values(COMP_SUP2, Int_EQN, Sup2_D, Sup2_L, Sup2_Rough)

        '	Check Reg 2 Size/Type.

        Reg2_Size_IDX = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG2.Text)
        If Reg2_Size_IDX = 0 Then
            Call MsgBox("Unacceptable Downstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            Call DAT_LST_REG2.Focus()
            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If
        Reg2_cg = FNCT_PROP.REG(Reg2_Size_IDX).CG_F

        Reg2_UNITS = UNIT_LST_PUS_REG2.Text
        Reg2_Fact = FNCT_CALCFACT.Calc_Fact("PUS", Reg2_UNITS)
        ' Reg2_Set_P later caps the second regulator's outlet, so it must lie between zero
        ' absolute and the station inlet pressure.
        Reg2_Set_P = FNCT_CVAL.CVal(DAT_SETP_REG2.Text) * Reg2_Fact

        Int2_Eff = FNCT_CVAL.CVal(DAT_EFF_INT2.Text) * Eff_Fact
        I = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT2)
        Int2_EQN = CShort(I)

        Ck_Int2 = CShort(COMP_INT2.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_INT2, Int2_EQN, Int2_D, Int2_L, Int2_Rough)

        Rlf2_UNITS = UNIT_LST_PUS_RLF2.Text
        Rlf2_Fact = FNCT_CALCFACT.Calc_Fact("PUS", Rlf2_UNITS)
        ' Stk2_Pout is shown unchanged as both the inlet and the outlet of the second-stage stack,
        ' because no flow passes the second relief valve in this case.
        Stk2_Pout = FNCT_CVAL.CVal(DAT_QOUTP_STK2.Text) * Rlf2_Fact

        Ck_Out = CShort(COMP_OUTLET.Items.Count)

        '	Check The Outlet Piping Data.

        FNCT_COMP.Get_Comp_Values(COMP_OUTLET, Int2_EQN, Out_D, Out_L, Out_Rough)

        ' MinQ is the flow the downstream system keeps drawing; it sets the lower bound of the
        ' search and is the only flow carried by the second stage.
        MinQ = FNCT_CVAL.CVal(DAT_MINQ_DOWN.Text) * Q1
        ' A count of zero or less would make the per-valve flow split divide by zero or change
        ' sign.
        If RV_No <= 0 Then
            Call MsgBox("Unacceptable First Stage Relief Valve Count.", MsgBoxStyle.Critical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            Call DAT_LST_NO_RLF1.Focus()
            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        If Ck_Pout = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Supply Piping - Ignore & Continue...", MsgBoxStyle.Exclamation Or vbYesNo Or vbDefaultButton2, "LantaNia Error...") <> vbYes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_SUP
                    Call COMP_SUP2.Focus()

                    Calc_UpFail_DnNorm = -99
                    GoTo Err_Exit
                End If
            End If
        End If

        If Ck_Pout <> 0 Then
            If Sup2_D <= 0 Or Sup2_L <= 0 Then
                Call MsgBox("Unacceptable Second Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_SUP
                Call COMP_SUP2.Focus()

                Calc_UpFail_DnNorm = -1
                GoTo Err_Exit
            End If
        End If

        If Ck_Int2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Intermediate Piping - Ignore & Continue...", MsgBoxStyle.Exclamation Or vbYesNo Or vbDefaultButton2, "LantaNia Error...") <> vbYes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_INT
                    Call COMP_INT2.Focus()

                    Calc_UpFail_DnNorm = -99
                    GoTo Err_Exit
                End If
            End If
        End If

        If Ck_Int2 <> 0 Then
            If Int2_D <= 0 Or Int2_L <= 0 Then
                Call MsgBox("Unacceptable Second Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_INT
                Call COMP_INT2.Focus()

                Calc_UpFail_DnNorm = -1
                GoTo Err_Exit
            End If
        End If

        If Int2_Eff <= 0 Then
            Call MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_INT
            Call DAT_EFF_INT2.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        ' Outlet piping has no bottom tab of its own, so only the top tab is switched.
        If Ck_Out = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", MsgBoxStyle.Exclamation Or vbYesNo Or vbDefaultButton2, "LantaNia Error...") <> vbYes Then
                    TB_TOP.SelectedIndex = TB_OUT

                    Call COMP_OUTLET.Focus()

                    Calc_UpFail_DnNorm = -99
                    GoTo Err_Exit
                End If
            End If
        End If

        If Ck_Out <> 0 Then
            If Out_D <= 0 Or Out_L <= 0 Then
                Call MsgBox("Unacceptable Outlet Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_OUT

                Call COMP_OUTLET.Focus()

                Calc_UpFail_DnNorm = -1
                GoTo Err_Exit
            End If
        End If

        If Reg2_cg <= 0 Then
            Call MsgBox("Unacceptable Second Stage Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            Call DAT_LST_REG2.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        If Reg2_Set_P < -PATM Then
            Call MsgBox("Unacceptable Second Stage Regulator Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            Call DAT_SETP_REG2.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        ' The set pressure is compared with the station inlet, not with the intermediate pressure
        ' found later.
        If Reg2_Set_P > MaxP Then
            Call MsgBox("Second Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            Call DAT_SETP_REG2.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        ' A negative MinQ would put the lower bound of the search below zero flow.
        If MinQ < 0 Then
            Call MsgBox("Unacceptable Minimum Downstream Rate Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_OUT
            Call DAT_MINQ_DOWN.Focus()

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit
        End If

        '	Calculate The Regulator Flowrate.

        If FNCT_REG.Calc_Reg("Q", Reg1_Size_IDX, Reg1_cg, Reg1_Q, MaxP + PATM, RV_POUT + PATM,
             PATM, pb, tb, sg, Reg1_IN_TEMP, cpcv, 1, Msg_Flag, 0, 0) = 0 Then
            Call MsgBox("Error Calculating First Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_UpFail_DnNorm = -3
            GoTo Err_Exit
        End If

        ' Q_Upper is the upper flow bound of the search; starting it this large makes the first
        ' pass sweep from MinQ upwards in ten very wide steps.
        Q_Upper = 9999999999.0

        '	Use A Binary Search Technique To Locate The Flowrate.

        J = 0
        ' Q_Low holds the lower flow bound of the current pass, Q_Step its step, and Q_Trial
        ' the trial flow.
        Q_Low = MinQ
        ' ZF is reset to 1 before any pipe, relief or regulator call, so every run of the search
        ' starts from the same value.
        ZF = 1

        ZB = 1
        ' err carries the search state: 0 means no limit was reached, -1 a computed pressure
        ' exceeded MaxP, 1 the inlet pressure matched within P_TOL, and 2 the step fell below
        ' Q_TOL so the next valid trial is accepted.
        err = 0

        ' The wait state set here is cleared on every exit path, since both Err_Exit and
        ' Err_Handler call Set_App_Wait(0).
        Call FNCT_APP.Set_App_Wait(-1)

        Do
            J = CShort(J + 1)
            ' Each pass splits the current range into ten steps and tests eleven points; e.g.
            ' bounds 0 and 1000 test 0, 100, 200 and so on up to 1000.
            Q_Step = (Q_Upper - Q_Low) / 10

            For L = 0 To 10
                Q_Trial = Q_Low + L * Q_Step
                ' A trial flow of zero or less is skipped, which happens at L = 0 whenever the
                ' lower bound is 0.
                If Q_Trial <= 0 Then
                Else

                    ' Flow above the downstream minimum is vented by the relief valves, split
                    ' evenly; e.g. a trial of 1200, MinQ 200 and 2 valves give Q_RLF 500 per valve.
                    Q_RLF = (Q_Trial - MinQ) / RV_No


                    ' After the lower bound has been reset to 0, a trial flow can fall below MinQ,
                    ' so the per-valve flow is clamped at zero.
                    If Q_RLF < 0 Then Q_RLF = 0

                    If Ck_Stk <> 0 Then
                        ' In "P1" mode the pipe call works back from the known stack outlet
                        ' pressure Stk_Pout to the pressure Rlf_Pout at the relief valve outlet,
                        ' for one valve's flow.
                        Call FNCT_PIPECALC.Calc_Pipe(Stk_EQN, "P1",
                                            Stk_D, Stk_L, Stk_Eff, Stk_Rough, Q_RLF, Rlf_Pout, Stk_Pout,
                                            Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
                    Else
                        Rlf_Pout = Stk_Pout
                    End If


                    ' Any intermediate pressure above MaxP marks this trial flow as too large; the
                    ' pass stops at this L so the bounds can be narrowed from the previous point.
                    If Rlf_Pout > MaxP Then
                        err = -1
                        Exit For
                    End If

                    ' Calc_Relief gives in Rlf_Pin the absolute inlet pressure the valve needs to
                    ' pass Q_RLF against the absolute outlet Rlf_Pout + PATM.
                    err_no = FNCT_RV.Calc_Relief("P1", RV_IDX, RV_KLF, Q_RLF, Rlf_Pin,
                        Rlf_Pout + PATM, Reg1_IN_TEMP, pb, tb, PATM, sg, cpcv, ZF, Msg_Flag, RV_POUT, verbose, ignored)

                    ' This one return code goes straight to Err_Handler instead of the normal
                    ' result path.
                    If err_no = -2367 Then GoTo Err_Handler

                    Call FNCT_MSG.Ck_Verbose(verbose)

                    ' The value is converted back to gauge so it can be compared with MaxP and fed
                    ' to the pipe calls, which take gauge pressures with PATM passed separately.
                    Rlf_Pin = Rlf_Pin - PATM
                    If Rlf_Pin > MaxP Then
                        err = -1
                        Exit For
                    End If

                    ' Working upstream from the relief inlet, the lateral carries one valve's
                    ' flow, the header carries all valves' flow, and the intermediate main carries
                    ' the full trial flow, giving the regulator outlet pressure Reg1_Pout.
                    If Ck_Int <> 0 Then

                        If Lat_L <> 0 Then
                            Call FNCT_PIPECALC.Calc_Pipe(Int_EQN, "P1",
                                                Lat_D, Lat_L, Int_Eff, Int_Rough, Q_RLF, Hdr_Pout, Rlf_Pin,
                                                Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
                        Else
                            Hdr_Pout = Rlf_Pin
                        End If

                        If Hdr_L <> 0 Then
                            Call FNCT_PIPECALC.Calc_Pipe(Int_EQN, "P1",
                                                Hdr_D, Hdr_L, Int_Eff, Int_Rough, Q_RLF * RV_No, Int_Pout, Hdr_Pout,
                                                Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
                        Else
                            Int_Pout = Hdr_Pout
                        End If

                        Call FNCT_PIPECALC.Calc_Pipe(Int_EQN, "P1",
                                                   D2, L2, Int_Eff, Int_Rough, Q_Trial, Reg1_Pout, Int_Pout,
                                                   Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)

                    Else

                        Hdr_Pout = Rlf_Pin
                        Int_Pout = Hdr_Pout
                        Reg1_Pout = Int_Pout

                    End If

                    ' In "P1" mode the regulator call finds the absolute inlet pressure Reg1_InP
                    ' needed to pass the trial flow to the absolute outlet Reg1_Pout + PATM.
                    If FNCT_REG.Calc_Reg("P1", Reg1_Size_IDX,
                       Reg1_cg, Q_Trial, Reg1_InP, Reg1_Pout + PATM,
                       PATM, pb, tb, sg, Reg1_IN_TEMP, cpcv, 1, Msg_Flag, 0, 0) = 0 Then
                        Call MsgBox("Error Calculating First Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                        Calc_UpFail_DnNorm = -3
                        GoTo Err_Exit
                    End If

                    Reg1_InP = Reg1_InP - PATM

                    If Reg1_InP > MaxP Then
                        err = -1
                        Exit For

                    End If


                    ' The supply piping adds the last drop, giving Sup_InP, the station inlet
                    ' pressure this trial flow would need.
                    If Ck_Sup <> 0 Then
                        Call FNCT_PIPECALC.Calc_Pipe(Sup_EQN, "P1",
                                                   D1, L1, Sup_Eff, Sup_Rough, Q_Trial, Sup_InP, Reg1_InP,
                                                   Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
                    Else
                        Sup_InP = Reg1_InP
                    End If

                    ' A match within P_TOL ends the search with this trial flow and its Q_RLF as
                    ' the result.
                    If System.Math.Abs(MaxP - Sup_InP) < P_TOL Then
                        err = 1
                        Exit For
                    End If

                    If Sup_InP > MaxP Then
                        err = -1
                        Exit For
                    End If

                    ' When the previous pass set err to 2, the first trial that trips no limit is
                    ' accepted as the final flow.
                    If err = 2 Then Exit For
                End If
            Next
            ' On err 1 or 2 the pressures and flows of the last trial are still in their
            ' variables, and Success_out relies on them.
            If err = 1 OrElse err = 2 Then
                GoTo Success_out
            ElseIf err < 0 Then ' Pressure Required Is Too High, Decrease The Flow.
                ' The new lower bound is the last grid point before the trip, and the tripping
                ' point becomes the new upper bound; e.g. bounds 0 to 1000 tripping at 300 give
                ' 200 to 300 with a step of 10.
                Q_Low = Q_Trial - Q_Step
                If Q_Low < 0 Then
                    Q_Low = 0
                ElseIf L = 0 Then
                    Q_Low = 0
                End If
                ' Once the step is below Q_TOL, err 2 makes the next pass accept its first valid
                ' trial, which starts at the last point that did not trip.
                If Q_Step < Q_TOL Then
                    err = 2
                    Q_Upper = Q_Trial - Q_Step
                Else
                    err = 0
                    Q_Upper = Q_Trial
                End If
            Else
                ' Ending a pass with err 0 means no trial up to Q_Upper tripped a limit, so no
                ' flow met the inlet pressure.
                Exit Do
            End If
        Loop

        ' This failure returns -1 without showing any message.
        If err = 0 Then

            Calc_UpFail_DnNorm = -1
            GoTo Err_Exit

        End If

Success_out:

        '	Calculate All Intermediate And End Pressures At Each Component End.

        StkOUT_MaxP = Stk_Pout
        ' The stack is recomputed for the accepted per-valve flow, starting again from the stack
        ' outlet pressure Stk_Pout.
        If Ck_Stk <> 0 Then
            Call FNCT_PIPECALC.Calc_Pipe(Stk_EQN, "P1",
                Stk_D, Stk_L, Stk_Eff, Stk_Rough, Q_RLF, Rlf_Pout, StkOUT_MaxP,
                Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
        Else
            Rlf_Pout = StkOUT_MaxP
        End If
        ' If the relief inlet pressure found is below the reset point, the inlet is taken as set
        ' pressure plus build-up and errno marks popping. The intermediate pressures back to the
        ' regulator outlet are then recomputed from that value; e.g. Reset_P 45 and Rlf_Pin 42 give
        ' Rlf_Pin 53 when RV_POUT is 53.
        If Rlf_Pin < Reset_P Then
            Rlf_Pin = RV_POUT
            errno = 1
            If Ck_Int <> 0 Then
                If Lat_L <> 0 Then
                    Call FNCT_PIPECALC.Calc_Pipe(Int_EQN, "P1",
                                        Lat_D, Lat_L, Int_Eff, Int_Rough, Q_RLF, Hdr_Pout, Rlf_Pin,
                                        Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
                Else
                    Hdr_Pout = Rlf_Pin
                End If

                If Hdr_L <> 0 Then
                    Call FNCT_PIPECALC.Calc_Pipe(Int_EQN, "P1",
                                        Hdr_D, Hdr_L, Int_Eff, Int_Rough, Q_RLF * RV_No, Int_Pout, Hdr_Pout,
                                        Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
                Else
                    Int_Pout = Hdr_Pout
                End If

                Call FNCT_PIPECALC.Calc_Pipe(Int_EQN, "P1",
                                        D2, L2, Int_Eff, Int_Rough, Q_Trial, Reg1_Pout, Int_Pout,
                                        Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)

            Else
                Hdr_Pout = Rlf_Pin
                Int_Pout = Hdr_Pout
                Reg1_Pout = Int_Pout
            End If
        End If

        ' RV_Q is assigned nowhere else in this method, so the relief capacity shown at DAT_RLFV1
        ' depends on this call.
        Call Calc_Max_RV(Int1_MAOP, PATM, RV_IDX, RV_KLF, RV_POUT, Min_P_Rlf, RV_Q, Stk_Pout, Reg1_IN_TEMP,
                         sg, cpcv, ZF, Stk_EQN, Stk_D, Stk_L, Stk_Eff, Stk_Rough, Elev_LUS)

        '	Calculate The Downstream Pressures And Check The Maximum Values.

        If Ck_Pout <> 0 Then
            ' From here the second stage is solved forwards in "P2" mode, from a known upstream
            ' pressure to the downstream pressure, for the minimum flow only. It starts at the
            ' intermediate outlet pressure Int_Pout, the header's inlet.
            Call FNCT_PIPECALC.Calc_Pipe(Int_EQN, "P2",
                                Sup2_D, Sup2_L, Int_Eff, Sup2_Rough, MinQ, Int_Pout, Reg2_Pin,
                                Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
        Else
            Reg2_Pin = Int_Pout
        End If

        ' In "P2" mode the call finds the absolute outlet of the second regulator for MinQ at
        ' inlet Reg2_Pin + PATM; a zero return aborts with -3.
        If FNCT_REG.Calc_Reg("P2", Reg2_Size_IDX,
           Reg2_cg, MinQ, Reg2_Pin + PATM, Reg2_Pout,
           PATM, pb, tb, sg, Reg1_IN_TEMP, cpcv, 1, Msg_Flag, 0, 0) = 0 Then
            Call MsgBox("Error Calculating Second Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_UpFail_DnNorm = -3
            GoTo Err_Exit
        End If

        Reg2_Pout = Reg2_Pout - PATM
        ' The working regulator is held at its set point; e.g. a computed outlet of 2.3 with a set
        ' pressure of 2.0 shows 2.0.
        If Reg2_Pout > Reg2_Set_P Then Reg2_Pout = Reg2_Set_P

        If Ck_Int2 <> 0 Then
            Call FNCT_PIPECALC.Calc_Pipe(Int2_EQN, "P2",
                                Int2_D, Int2_L, Int2_Eff, Int2_Rough, MinQ, Reg2_Pout, Int2_Pout,
                                Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
        Else
            Int2_Pout = Reg2_Pout
        End If

        If Ck_Out <> 0 Then
            Call FNCT_PIPECALC.Calc_Pipe(Int2_EQN, "P2",
                                Out_D, Out_L, Int2_Eff, Out_Rough, MinQ, Int2_Pout, Dwn_POut,
                                Elev_LUS, Elev_LUS, pb, tb, Reg1_IN_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0)
        Else
            Dwn_POut = Int2_Pout
        End If

        '	Print The Data Into The Textboxes.

        vel_units = UNIT_LST_VELUS.Text
        ' cin_vel converts internal velocities to the chosen display units, and every velocity
        ' shown is divided by it.
        cin_vel = FNCT_CALCFACT.Calc_Fact("VELUS", vel_units)
        If D1 <> 0 Then
            ' Supply velocity is evaluated at the absolute pressure at the regulator inlet, the
            ' outlet end of the supply run.
            vel1 = FNCT_CALC.Calc_Velocity(Q_Trial, D1,
                                             pb, Reg1_InP + PATM, Reg1_IN_TEMP, tb, ZF, ZB)
        Else
            vel1 = 0
        End If

        ' The intermediate main, header and lateral are all evaluated at the relief inlet pressure
        ' Rlf_Pin, and the largest of the three is shown as the intermediate velocity.
        If D2 <> 0 Then
            vel2 = FNCT_CALC.Calc_Velocity(Q_Trial, D2, pb,
                                             Rlf_Pin + PATM, Reg1_IN_TEMP, tb, ZF, ZB)
        Else
            vel2 = 0
        End If

        If Hdr_D <> 0 Then
            Rlf_vel = FNCT_CALC.Calc_Velocity(
                Q_RLF * RV_No, Hdr_D, pb, Rlf_Pin + PATM, Reg1_IN_TEMP, tb, ZF, ZB)
        End If

        ' Rlf_vel starts at 0, so a zero header width leaves the header out of this comparison.
        If Rlf_vel > vel2 Then vel2 = Rlf_vel

        If Lat_D <> 0 Then
            Rlf_vel = FNCT_CALC.Calc_Velocity(Q_RLF, Lat_D,
                                             pb, Rlf_Pin + PATM, Reg1_IN_TEMP, tb, ZF, ZB)
        End If

        If Rlf_vel > vel2 Then vel2 = Rlf_vel

        ' Stack velocity uses one valve's flow at the stack outlet pressure.
        If Stk_D <> 0 Then
            Stk_vel = FNCT_CALC.Calc_Velocity(Q_RLF, Stk_D,
                                             pb, Stk_Pout + PATM, Reg1_IN_TEMP, tb, ZF, ZB)
        Else
            Stk_vel = 0
        End If

        If Sup2_D <> 0 Then
            Sup2_vel = FNCT_CALC.Calc_Velocity(
                MinQ, Sup2_D, pb, Reg2_Pin + PATM, Reg1_IN_TEMP, tb, ZF, ZB)
        Else
            Sup2_vel = 0
        End If


        If Int2_D <> 0 Then
            Int2_vel = FNCT_CALC.Calc_Velocity(
                MinQ, Int2_D, pb, Int2_Pout + PATM, Reg1_IN_TEMP, tb, ZF, ZB)
        Else
            Int2_vel = 0
        End If

        ' No flow passes the second relief valve, so its stack velocity is set to 0.
        Stk2_vel = 0
        If Out_D <> 0 Then
            Out_vel = FNCT_CALC.Calc_Velocity(
                MinQ, Out_D, pb, Dwn_POut + PATM, Reg1_IN_TEMP, tb, ZF, ZB)
        Else
            Out_vel = 0
        End If

        ' The leading spaces separate the values from the unit names in the text fields.
        Q_UNITS = " " & Q_UNITS
        Sup_UNITS = " " & Sup_UNITS
        Int_UNITS = " " & Int_UNITS
        Out_UNITS = " " & Out_UNITS
        vel_units = " " & vel_units


        ' This limit uses last argument 1 and applies to the first-stage velocities; it is
        ' recomputed with 0 before the second-stage fields are filled.
        vel_Lim = FNCT_CALC.Calc_Velocity_Limit(cpcv, Reg1_IN_TEMP, sg, 1)

        ' Internal values are divided by the same factors used to read them, so each field shows
        ' the units chosen on the form.
        DAT_INP_SUP1.Text = Format(MaxP / Sup_Fact, DEC(10).FORMAT_STR) & Sup_UNITS
        DAT_OUTP_SUP1.Text = Format(Reg1_InP / Sup_Fact, DEC(10).FORMAT_STR) & Sup_UNITS
        ' DAT_Q_SUP1 shows the accepted trial flow, the full flow through the failed-open
        ' regulator.
        DAT_Q_SUP1.Text = Format(Q_Trial / Q1, DEC(6).FORMAT_STR) & Q_UNITS

        DAT_MAXVEL_SUP1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(vel1, vel_Lim, 0))
        DAT_MAXVEL_SUP1.Text = Format(vel1 / cin_vel, DEC(14).FORMAT_STR)


        ' The regulator inlet equals the supply outlet, so its text is copied rather than
        ' formatted again.
        DAT_INP_REG1.Text = DAT_OUTP_SUP1.Text
        DAT_OUTP_REG1.Text = Format(Reg1_Pout / Reg1_Fact, DEC(10).FORMAT_STR) & Int_UNITS
        DAT_Q_REG1.Text = DAT_Q_SUP1.Text

        DAT_INP_INT1.Text = DAT_OUTP_REG1.Text
        DAT_OUTP_INT1.Text = Format(Int_Pout / Reg1_Fact, DEC(10).FORMAT_STR) & Int_UNITS
        DAT_Q_INT1.Text = DAT_Q_SUP1.Text

        DAT_MAXVEL_INT1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(vel2, vel_Lim, 0))
        DAT_MAXVEL_INT1.Text = Format(vel2 / cin_vel, DEC(14).FORMAT_STR) & vel_units


        DAT_INP_RLF1.Text = Format(Rlf_Pin / Reg1_Fact, DEC(10).FORMAT_STR) & Int_UNITS
        DAT_OUTP_RLF1.Text = Format(Rlf_Pout / Rlf_Fact, DEC(10).FORMAT_STR) & Out_UNITS
        DAT_Q_RLF1.Text = Format(Q_RLF / Q1, DEC(6).FORMAT_STR) & Q_UNITS

        ' errno is nonzero only when the reset branch after the search ran.
        If errno Then

            TempStr = "Popping - "
            TempStr = TempStr & "The Full Open Inlet Pressure To The Relief Valve Is Less Than The Set Pressure Minus The Reset Pressure."
            TempStr = TempStr & "The Valve Will Cycle Open And Closed."
        Else
            TempStr = "Continuously Open - "
            TempStr = TempStr & "The Full Open Inlet Pressure To The Relief Valve Is Greater Than The Set Pressure Minus The Reset Pressure."
            TempStr = TempStr & "The Valve Will Remain Open."
        End If
        ' Example: a relief inlet of 55, an outlet of 52 and a minimum differential of 5 leave a
        ' differential of 3, so the warning is appended.
        If Rlf_Pin - Rlf_Pout < Min_P_Rlf Then
            TempStr = TempStr & " *** The Flowing Differential Across The Relief Valve Is Less Than The Specified Minimum - The Valve May Not Fully Open."
        End If
        DAT_OP_RLF1.Text = TempStr

        DAT_INP_STK1.Text = DAT_OUTP_RLF1.Text
        DAT_OUTP_STK1.Text = Format(StkOUT_MaxP / Rlf_Fact, DEC(10).FORMAT_STR) & Out_UNITS
        DAT_Q_STK1.Text = DAT_Q_RLF1.Text

        DAT_MAXVEL_STK1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(Stk_vel, vel_Lim, 0))
        DAT_MAXVEL_STK1.Text = Format(Stk_vel / cin_vel, DEC(14).FORMAT_STR) & vel_units


        ' The relief capacity field is coloured by comparing the regulator's full-open flow with
        ' the relief capacity RV_Q.
        DAT_RLFV1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(Q_Trial, RV_Q, 0))
        DAT_REG1.Text = Format(Q_Trial / Q1, DEC(6).FORMAT_STR) & Q_UNITS
        DAT_RLFV1.Text = Format(RV_Q / Q1, DEC(6).FORMAT_STR) & Q_UNITS

        ' Pipe MAOP values come straight from their text fields without a unit factor, so the
        ' computed pressure is converted back to display units before the comparison.
        Pipe_MAOP = FNCT_CVAL.CVal(DAT_UP_SUP1.Text)
        Calc_MaxP = MaxP / Sup_Fact

        DAT_UP1_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pipe_MAOP, Calc_MaxP, 0, REGCODE))
        DAT_UP1_MAXC.Text = Format(Calc_MaxP, DEC(10).FORMAT_STR) & Sup_UNITS
        DAT_UP1_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_UP_SUP1.Text), DEC(10).FORMAT_STR) & Sup_UNITS

        DAT_UP1_MAOP.ForeColor = DAT_UP1_MAXC.ForeColor
        ' The ratio is a percentage; e.g. 45 against an MAOP of 60 shows 75. A zero or negative
        ' MAOP shows the filler text instead of dividing.
        If Pipe_MAOP > 0 Then
            DAT_UP1_MAOP.Text = Format(
                Calc_MaxP / Pipe_MAOP * 100, DEC(35).FORMAT_STR)
        Else
            DAT_UP1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If


        Pipe_MAOP = FNCT_CVAL.CVal(DAT_INT1.Text)
        ' The intermediate maximum is the regulator outlet pressure found for the failed-open
        ' case.
        Calc_MaxP = Reg1_Pout / Reg1_Fact

        DAT_INT1_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pipe_MAOP, Calc_MaxP, 1, REGCODE))
        DAT_INT1_MAXC.Text = Format(Calc_MaxP, DEC(10).FORMAT_STR) & Int_UNITS


        DAT_INT1_MAXA.ForeColor = DAT_INT1_MAXC.ForeColor
        DAT_INT1_MAXA.Text = Format(Pipe_MAOP, DEC(10).FORMAT_STR) & Int_UNITS


        DAT_INT1_MAOP.ForeColor = DAT_INT1_MAXA.ForeColor
        If Pipe_MAOP > 0 Then
            DAT_INT1_MAOP.Text = Format(
                Calc_MaxP / Pipe_MAOP * 100, DEC(35).FORMAT_STR)
        Else
            DAT_INT1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If


        Reg2_UNITS = " " & Reg2_UNITS
        Rlf2_UNITS = " " & Rlf2_UNITS

        ' Second-stage velocities are judged against the limit computed with last argument 0.
        vel_Lim = FNCT_CALC.Calc_Velocity_Limit(cpcv, Reg1_IN_TEMP, sg, 0)

        ' The second stage starts where the first-stage intermediate piping ends, so its inlet
        ' text is copied.
        DAT_INP_SUP2.Text = DAT_OUTP_INT1.Text
        DAT_OUTP_SUP2.Text = Format(Reg2_Pin / Reg1_Fact, DEC(10).FORMAT_STR) & Int_UNITS
        DAT_Q_SUP2.Text = Format(MinQ / Q1, DEC(6).FORMAT_STR) & Q_UNITS

        DAT_MAXVEL_SUP2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(Sup2_vel, vel_Lim, 0))
        DAT_MAXVEL_SUP2.Text = Format(Sup2_vel / cin_vel, DEC(14).FORMAT_STR) & vel_units


        DAT_INP_REG2.Text = DAT_OUTP_SUP2.Text
        DAT_OUTP_REG2.Text = Format(Reg2_Pout / Reg2_Fact, DEC(10).FORMAT_STR) & Reg2_UNITS
        DAT_Q_REG2.Text = DAT_Q_SUP2.Text

        DAT_INP_INT2.Text = DAT_OUTP_REG2.Text
        DAT_OUTP_INT2.Text = Format(Int2_Pout / Reg2_Fact, DEC(10).FORMAT_STR) & Reg2_UNITS
        DAT_Q_INT2.Text = DAT_Q_SUP2.Text

        DAT_MAXVEL_INT2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(Int2_vel, vel_Lim, 0))
        DAT_MAXVEL_INT2.Text = Format(Int2_vel / cin_vel,
               DEC(14).FORMAT_STR) & vel_units


        DAT_INP_RLF2.Text = DAT_OUTP_INT2.Text
        DAT_OUTP_RLF2.Text = Format(Stk2_Pout / Rlf2_Fact, DEC(10).FORMAT_STR) & Rlf2_UNITS
        ' The second relief valve stays closed under normal second-stage operation, so zero flow
        ' is shown.
        DAT_Q_RLF2.Text = Format(0, DEC(6).FORMAT_STR) & Q_UNITS

        TempStr = "Continuously Closed - "
        TempStr = TempStr & "Normal Operating Conditions. The Valve Will Remain Closed."

        DAT_OP_RLF2.Text = TempStr


        DAT_INP_STK2.Text = DAT_OUTP_RLF2.Text
        ' With no flow there is no pressure drop across the stack, so its outlet equals its inlet.
        DAT_OUTP_STK2.Text = DAT_INP_STK2.Text
        DAT_Q_STK2.Text = DAT_Q_RLF2.Text

        DAT_MAXVEL_STK2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(Stk2_vel, vel_Lim, 0))
        DAT_MAXVEL_STK2.Text = Format(Stk2_vel / cin_vel,
               DEC(14).FORMAT_STR) & vel_units

        Pipe_MAOP = FNCT_CVAL.CVal(DAT_UP_SUP2.Text)
        ' The second-stage upstream maximum uses the relief inlet pressure Rlf_Pin, not the
        ' second-stage supply pressures.
        Calc_MaxP = Rlf_Pin / Reg1_Fact

        DAT_UP2_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pipe_MAOP, Calc_MaxP, 1, REGCODE))
        DAT_UP2_MAXC.Text = Format(Calc_MaxP, DEC(10).FORMAT_STR) & Int_UNITS

        DAT_UP2_MAXA.ForeColor = DAT_UP2_MAXC.ForeColor
        DAT_UP2_MAXA.Text = Format(
           Pipe_MAOP, DEC(10).FORMAT_STR) & Int_UNITS

        DAT_UP2_MAOP.ForeColor = DAT_UP2_MAXA.ForeColor
        If Pipe_MAOP > 0 Then
            DAT_UP2_MAOP.Text = Format(
                Calc_MaxP / Pipe_MAOP * 100, DEC(35).FORMAT_STR)
        Else
            DAT_UP2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If


        Pipe_MAOP = FNCT_CVAL.CVal(DAT_INT2.Text)
        ' Calc_MaxP is read back from the formatted text written above, so it carries that field's
        ' rounding.
        Calc_MaxP = FNCT_CVAL.CVal(DAT_INP_INT2.Text)

        DAT_INT2_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pipe_MAOP, Calc_MaxP, 0, REGCODE))
        DAT_INT2_MAXC.Text = Format(Calc_MaxP, DEC(10).FORMAT_STR) & Reg2_UNITS
        DAT_INT2_MAXA.ForeColor = DAT_INT2_MAXC.ForeColor
        DAT_INT2_MAXA.Text = Format(Pipe_MAOP, DEC(10).FORMAT_STR) & Reg2_UNITS
        DAT_INT2_MAOP.ForeColor = DAT_INT2_MAXA.ForeColor
        If Pipe_MAOP > 0 Then
            DAT_INT2_MAOP.Text = Format(
                Calc_MaxP / Pipe_MAOP * 100, DEC(35).FORMAT_STR)
        Else
            DAT_INT2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If


        DAT_INP_DOWN.Text = DAT_OUTP_INT2.Text
        DAT_OUTP_DOWN.Text = Format(Dwn_POut / Reg2_Fact, DEC(10).FORMAT_STR) & Reg2_UNITS
        DAT_Q_DOWN.Text = Format(MinQ / Q1, DEC(6).FORMAT_STR) & Q_UNITS

        DAT_MAXVEL_DOWN.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(Out_vel, vel_Lim, 0))
        DAT_MAXVEL_DOWN.Text = Format(Out_vel / cin_vel, DEC(14).FORMAT_STR) & " " & vel_units


        Pipe_MAOP = FNCT_CVAL.CVal(DAT_OUTLET.Text)
        ' The outlet maximum is read from the second-stage intermediate outlet field, not from the
        ' computed outlet pressure Dwn_POut.
        Calc_MaxP = FNCT_CVAL.CVal(DAT_OUTP_INT2.Text)

        DAT_OUT_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pipe_MAOP, Calc_MaxP, 0, REGCODE))
        DAT_OUT_MAXC.Text = Format(Calc_MaxP, DEC(10).FORMAT_STR) & Reg2_UNITS

        DAT_OUT_MAXA.ForeColor = DAT_OUT_MAXC.ForeColor
        DAT_OUT_MAXA.Text = Format(
                      Pipe_MAOP, DEC(10).FORMAT_STR) & Reg2_UNITS


        DAT_OUT_MAOP.ForeColor = DAT_OUT_MAXA.ForeColor
        If Pipe_MAOP > 0 Then
            DAT_OUT_MAOP.Text = Format(
                Calc_MaxP / Pipe_MAOP * 100, DEC(35).FORMAT_STR)
        Else
            DAT_OUT_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

' Every path, successful or not, passes through here to clear the wait state set before the
' search.
Err_Exit:

        Call FNCT_APP.Set_App_Wait(0)

        On Error GoTo 0

        Exit Function

Err_Handler:

        Call FNCT_APP.Set_App_Wait(0)
        Call MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        ' CALC_ERR signals the run-time failure to other code; the return value is not changed
        ' here.
        CALC_ERR = -9
        ' Resume Err_Exit clears the error and finishes through the normal exit.
        Resume Err_Exit

    End Function
End Class
