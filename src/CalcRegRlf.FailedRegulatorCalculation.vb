Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

#Region "Calc_Fail - Calculates Regulation With Failed Minimum Relief Capacity."

    ''' <summary>
    ''' Models a station whose regulator has failed open and sizes the relief path for that case.
    ''' Results come back through the ByRef arguments: pressures, flows, temperatures, velocities
    ''' and the relief valve mode. It reads and checks the form's entries, then runs three
    ''' bracketing searches. Returns 1 on success and -99 after showing a message. Returns -60 for a
    ''' regulator whose EQ_F is 9, -3 when Calc_Reg fails, and -2 on a runtime error. Returns -5, 6
    ''' or -7 when the first, second or third search passes 100 iterations.
    ''' </summary>
    Public Function Calc_Fail(ByRef Q_IN As Double, ByRef Q_OUT As Double, ByRef Q_STACK As Double, ByRef Q_MAX As Double, ByRef Q_MIN As Double, ByRef REG_Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef P3 As Single, ByRef P4 As Single, ByRef P_RV As Single, ByRef P5 As Single, ByRef P6 As Single, ByRef P7 As Single, ByRef RV_COUNT As Short, ByRef RLF_MIN_DP As Single, ByRef RLF_Q As Double, ByRef RV_MODE As Short, ByRef VEL12 As Single, ByRef VEL34 As Single, ByRef VEL47 As Single, ByRef VEL56 As Single, ByRef VEL_REG As Single, ByRef VEL_RV As Single, ByRef TF12 As Single, ByRef TF34 As Single, ByRef TF56 As Single, ByRef REG_MODE As Short, ByRef MAOP_INT As Single, ByRef MAOP_DN As Single, ByRef RV_MIN_P As Single, ByVal REGCODE As Short, ByRef pb As Single, ByRef tb As Single, ByRef sg As Single, ByRef mu As Single, ByRef cpcv As Single, ByRef patm_method As Short) As Short
        '***************************************************************************************
        'LOCALS:
        '***************************************************************************************
        Dim DIN_SUP, L_SUP, K_SUP, DIN_INT, L_INT, K_INT, L34, D34, L_RV, D_RV As Single
        Dim DIN_STK, L_STK, K_STK, DIN_DN, L_DN, K_DN, P_TEE, D_VEL As Single
        Dim P2X, P3X, P5X, P6X, P_REG, P_RV_OUT, P_CHOKE As Single
        Dim P_BUILDUP, CG_REG, CG_RLF, EFF_SUP, EFF_INT, EFF_STK, CF_EFF, CF_P1, CF_P3, CF_Q, CF_RLF As Single
        Dim P_MIN_VENT, P_SET, P_VENT, P_PASS, P_RESET, P_ALLOW_INT As Single
        Dim Z_LEN, Z_ELEV As Single
        Dim Z_UNITS As String
        Dim ZB_VEL, DPS, D_RLF, D_REG As Single
        Dim VEL_SOS12, VEL_SOS34, VEL_MAX As Single
        ' Search state shared by all three searches: DQX is the lower end of the flow bracket, QX
        ' the upper end, TX a tenth of their span and INC the step index. STATUS holds 0 while no
        ' limit has been found, -1 after a pressure limit, -3 after a velocity limit, and 2 on the
        ' final pass after the bracket is narrower than Q_TOL.
        Dim VEL_X, TX, DQX, QX, Q_RLF, Q_TOT As Double
        Dim JNC, ITER, RD, INC, RC, RT, RV, STATUS As Short
        Dim EQ_CODE_SUP, EQ_CODE_INT, EQ_CODE_STK, EQ_CODE_DN As Short
        Dim COMP_DIS_SUP, COMP_DIS_INT, COMP_DIS_STK, COMP_DIS_DN As Short
        ' VEL_CHK and NO_WARN are copied from PREF(1) and PREF(12). INT_CTRL records which end of
        ' the intermediate piping the relief search holds at its allowable pressure.
        Dim VEL_CHK, NO_WARN, INT_CTRL As Short

        ' Any runtime error jumps to ERROR_PROC, which returns -2, calls Set_App_Wait(0) and
        ' resumes at the common exit.
        On Error GoTo ERROR_PROC

        ' Stays 1 unless a failure path below overwrites it; the success path also leaves through
        ' CALC_BAD_EXIT.
        Calc_Fail = 1

        ' The list's item data code selects how Get_Comp_Values reads the supply components into
        ' DIN_SUP, L_SUP and K_SUP. The item count is kept separately so that an empty section can
        ' be warned about and bypassed below.
        EQ_CODE_SUP = Get_List_Itemdata(DAT_LST_EQ_SUP)
        COMP_DIS_SUP = COMP_SUPPLY.Items.Count

        Call Get_Comp_Values(COMP_SUPPLY, EQ_CODE_SUP, DIN_SUP, L_SUP, K_SUP, 0, 0, 0, 0)

        ' One efficiency unit factor is applied to the supply, intermediate and stack efficiencies
        ' alike.
        CF_EFF = Calc_Fact("EUS", UNIT_LST_EUS.Text, 0)

        EFF_SUP = CVal(DAT_EFF_SUP.Text) * CF_EFF

        CF_Q = Calc_Fact("QUS", UNIT_LST_QUS.Text, 0)

        CF_P1 = Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0)

        ' Pressures in this method are gauge values. PATM is added wherever a pressure is passed
        ' to a flow, regulator, relief or velocity routine as absolute, and subtracted from the
        ' absolute results they return.
        P1 = CVal(DAT_PMAX_SUP.Text) * CF_P1

        ' The raw entry is kept because atmospheric method 11 reads it directly as a pressure in
        ' its own units, while other methods use the converted Z_LEN.
        Z_ELEV = CVal(DAT_Z.Text)

        Z_UNITS = UNIT_LST_ZUS.Text

        Z_LEN = Z_ELEV * Calc_Fact("LUS", Z_UNITS, 0)

        ' The supply temperature is converted to "R"; a result at or below zero is rejected before
        ' any flow calculation uses it.
        TF12 = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T_SUP.Text))
        If TF12 <= 0 Then GoTo CALC_BAD_SUP_T

        '******************************************************************************************
        'Find regulator.
        '******************************************************************************************
        RC = Find_Prop_IDX(1, DAT_LST_REG.Text)
        ' Find_Prop_IDX returns 0 when the selected regulator is not in the table; REG(RC) is only
        ' read after this check.
        If RC = 0 Then GoTo CALC_BAD_REG
        ' A regulator entry with EQ_F = 9 ends the calculation with -60 and shows no message from
        ' here.
        If REG(RC).EQ_F = 9 Then GoTo CALC_BAD_HEATC
        CG_REG = REG(RC).CG_F

        DPS = 0
        ' DPS is the smallest pressure drop the searches allow across the regulator; a non-zero
        ' PREF(11) leaves it at 0, so the regulator result is used as computed.
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then _
            DPS = REG(RC).DP * Calc_Fact("PUS", REG(RC).PUS, 0)

        ' D_REG drives the regulator body velocity checks in the balance searches; a zero diameter
        ' turns those checks off.
        D_REG = REG(RC).D * Calc_Fact("DUS", REG(RC).DUS, 0)

        '******************************************************************************************
        'Intermediate piping.
        '******************************************************************************************
        EQ_CODE_INT = Get_List_Itemdata(DAT_LST_EQ_INT)

        EFF_INT = CVal(DAT_EFF_INT.Text) * CF_EFF

        RV_COUNT = CVal(DAT_LST_NV.Text)
        ' Zero or negative entries become 1, so the divisions and multiplications by RV_COUNT
        ' below never see zero.
        If RV_COUNT <= 0 Then RV_COUNT = 1

        COMP_DIS_INT = COMP_INT.Items.Count

        ' The intermediate read also fills L34/D34, used below for the section from the
        ' intermediate pipe to the tee, and L_RV/D_RV, used for the lateral that carries one
        ' valve's flow from the tee to its relief valve.
        Call Get_Comp_Values(COMP_INT, EQ_CODE_INT, DIN_INT, L_INT, K_INT, L34, D34, L_RV, D_RV)

        '******************************************************************************************
        'Find relief valve.
        '******************************************************************************************
        RV = Find_Prop_IDX(6, DAT_LST_RLF.Text)
        If RV = 0 Then GoTo CALC_BAD_RLF

        CF_RLF = Calc_Fact("PUS", RLF(RV).PUS, 0)

        '******************************************************************************************
        'Minimum differential pressure across relief valve and relief valve reset pressure.
        '******************************************************************************************
        RLF_MIN_DP = 0
        ' Like DPS, the minimum relief valve differential is switched off by a non-zero PREF(11).
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then RLF_MIN_DP = RLF(RV).DP_MIN * CF_RLF
        P_RESET = RLF(RV).DP_RESET * CF_RLF

        CG_RLF = CVal(DAT_CG_RLF.Text)

        ' For relief equation codes 12, 13 and 14 the entered sizing factor is converted with the
        ' "AUS" factor; other codes use it as entered.
        Select Case RLF(RV).EQ
            Case 12, 13, 14
                CG_RLF = CG_RLF * Calc_Fact("AUS", UNIT_LST_AUS.Text, 0)

        End Select

        ' D_RLF is the relief outlet diameter used in the relief velocity checks; zero turns those
        ' checks off.
        D_RLF = RLF(RV).D_OUT * Calc_Fact("DUS", RLF(RV).AUS, 0)

        '******************************************************************************************
        'Convert relief valve set and buildup pressure
        '******************************************************************************************
        CF_P3 = Calc_Fact("PUS", UNIT_LST_PUS3.Text, 0)

        P_SET = CVal(DAT_PSET_RLF.Text) * CF_P3

        P_BUILDUP = CVal(DAT_BUILDUP.Text) * CF_P3

        ' RV_MIN_P is set plus buildup, e.g. set 50 and buildup 5 give 55. The first balance
        ' branch rejects any point whose regulator outlet falls below it, and the final mode check
        ' compares P_RV with it.
        RV_MIN_P = P_SET + P_BUILDUP

        ' A reset differential of 3 under a set pressure of 50 gives a reset pressure of 47.
        P_RESET = P_SET - P_RESET

        '*******************************************************************************************
        'Check stack piping
        '*******************************************************************************************
        EQ_CODE_STK = Get_List_Itemdata(DAT_LST_EQ_STK)

        EFF_STK = CVal(DAT_EFF_STK.Text) * CF_EFF

        COMP_DIS_STK = COMP_STACK.Items.Count

        Call Get_Comp_Values(COMP_STACK, EQ_CODE_STK, DIN_STK, L_STK, K_STK, 0, 0, 0, 0)

        '***********************************************************************************************
        'Vent pressure at the stack outlet.
        '***********************************************************************************************
        P_VENT = CVal(DAT_PVENT.Text) * CF_P3

        '*******************************************************************************************
        ' Check outlet piping:
        '*******************************************************************************************
        EQ_CODE_DN = EQ_CODE_INT

        COMP_DIS_DN = COMP_OUT.Items.Count

        Call Get_Comp_Values(COMP_OUT, EQ_CODE_DN, DIN_DN, L_DN, K_DN, 0, 0, 0, 0)

        '*******************************************************************************************
        ' Check input data
        '*******************************************************************************************
        Q_MIN = CVal(DAT_QMIN_OUT.Text) * CF_Q
        Q_MAX = CVal(DAT_QMAX_OUT.Text) * CF_Q

        ' Method 11 takes the entry as the atmospheric pressure itself; any other method derives
        ' it from the converted elevation through Calc_Patm.
        Select Case patm_method
            Case 11
                ' PATM is not declared in this method, so the value set here stays in place after
                ' the method returns.
                PATM = Z_ELEV * Calc_Fact("PUS", Z_UNITS, 0)
            Case Else
                PATM = Calc_Patm(Z_LEN, Z_LEN, patm_method)
        End Select
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Calc_Fail = -99
            GoTo CALC_BAD_EXIT
        End If

        VEL_CHK = PREF(PREF_IDX_SONIC_PIPE)
        NO_WARN = PREF(PREF_IDX_ALLOW_EMPTY)

        ' With warnings on, the user may decline an empty section, which returns -99 with that
        ' section's tab shown. An accepted empty section later passes its inlet pressure through
        ' unchanged.
        If COMP_DIS_SUP = 0 Then
            If NO_WARN = 0 Then
                If MsgBox("No Components Are Assigned To The Supply Piping - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    TAB.SelectedIndex = 1
                    COMP_SUPPLY.Focus()
                    Calc_Fail = -99
                    GoTo CALC_BAD_EXIT
                End If
            End If
        End If

        '******************************************************************************************
        'Check upstream piping
        '******************************************************************************************
        If COMP_DIS_SUP <> 0 Then
            ' A section that has components must give a positive diameter and length. Zero values
            ' are still bypassed by the Not (x = 0) tests in the searches.
            If DIN_SUP <= 0 Or L_SUP <= 0 Then GoTo CALC_BAD_COMP_SUP
        End If

        If COMP_DIS_INT = 0 Then
            If NO_WARN = 0 Then
                If MsgBox("No Components Are Assigned To The Intermediate Piping - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    TAB.SelectedIndex = 3
                    COMP_INT.Focus()
                    Calc_Fail = -99
                    GoTo CALC_BAD_EXIT
                End If
            End If
        End If

        '******************************************************************************************
        'Check intermediate piping
        '******************************************************************************************
        If COMP_DIS_INT <> 0 Then
            If DIN_INT <= 0 Or L_INT <= 0 Then GoTo CALC_BAD_COMP_INT
        End If

        If COMP_DIS_STK = 0 Then
            If NO_WARN = 0 Then
                If MsgBox("No Components Are Assigned To The Stack Piping - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    TAB.SelectedIndex = 5
                    COMP_STACK.Focus()
                    Calc_Fail = -99
                    GoTo CALC_BAD_EXIT
                End If
            End If
        End If

        '******************************************************************************************
        'Check stack piping
        '******************************************************************************************
        If COMP_DIS_STK <> 0 Then
            If DIN_STK <= 0 Or L_STK <= 0 Then GoTo CALC_BAD_COMP_STK
        End If


        If COMP_DIS_DN = 0 Then
            If NO_WARN = 0 Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    TAB.SelectedIndex = 6
                    COMP_OUT.Focus()
                    Calc_Fail = -99
                    GoTo CALC_BAD_EXIT
                End If
            End If
        End If

        '******************************************************************************************
        'Check downstream piping
        '******************************************************************************************
        If COMP_DIS_DN <> 0 Then
            If DIN_DN <= 0 Or L_DN <= 0 Then GoTo CALC_BAD_COMP_DN
        End If

        If EFF_SUP <= 0 Then GoTo CALC_BAD_EFF_SUP

        If EFF_INT <= 0 Then GoTo CALC_BAD_EFF_INT

        If EFF_STK <= 0 Then GoTo CALC_BAD_EFF_STK

        ' Inlet and set pressures are gauge values, so anything below -PATM would be below
        ' absolute zero.
        If P1 < -PATM Then GoTo CALC_BAD_P1

        If CG_REG <= 0 Then GoTo CALC_BAD_CG_REG

        If MAOP_DN < 0 Then GoTo CALC_BAD_MAOP_DN

        If CG_RLF <= 0 Then GoTo CALC_BAD_CG_RV

        If P_SET < -PATM Then GoTo CALC_BAD_PCL

        If Q_MIN < 0 Then GoTo CALC_BAD_Q_MIN

        If Q_MAX < 0 Then GoTo CALC_BAD_Q_MAX

        If Q_MAX < Q_MIN Then GoTo CALC_BAD_Q_MIN_MAX

        ' Ck_GP_Values checks the gas properties in GP; a result of 0 returns -99 without a
        ' message from this method.
        If Ck_GP_Values(GP, 1, 1, 0) = 0 Then
            Calc_Fail = -99
            GoTo CALC_BAD_EXIT
        End If

        If PATM < 0 Then GoTo CALC_BAD_ZF

        '*******************************************************************************************
        ' Determine the regulator flow rate at which the regulator outlet pressure falls below the
        ' relief valve reset pressure.
        '*******************************************************************************************
        Q_OUT = Q_MIN

        JNC = 0

        RD = -1

        ITER = 0

        QX = Q_OUT + 1

        DQX = Q_OUT + 0.1

        STATUS = 0

        ' ZB_VEL and ZF are fixed at 1. ZF is passed to every pipe, regulator, relief and velocity
        ' call below, and ZB_VEL, as the base Z factor, to the final regulator and relief velocity
        ' outputs.
        ZB_VEL = 1

        ZF = 1

        ' Set_App_Wait(0) is called before each dialog shown after the searches and on the runtime
        ' error path.
        Call Set_App_Wait(-1)

        ' The first search treats the relief valve reset pressure as the lowest acceptable
        ' pressure at the regulator inlet and outlet.
        P_PASS = P_RESET

        ' The large value is the starting upper bound of the flow bracket. Because Q_MAX is ByRef,
        ' the caller also receives it.
        Q_MAX = 9999999999.0

        ' The sonic velocity at supply temperature is the velocity limit for the supply pipe in
        ' this search.
        VEL_SOS12 = Calc_Sonic_GPSA(cpcv, TF12, sg)

        VEL_MAX = VEL_SOS12

        ITER = 0

        QX = Q_MAX

        DQX = 0

        STATUS = 0

        ' Each pass tries 11 evenly spaced flows from DQX to QX and stops at the first that breaks
        ' a limit; the bracket then shrinks to the last step before it. Example: QX = 9999999999,
        ' DQX = 0 gives TX ≈ 1e9. A failure at INC 1 sets DQX ≈ 0 and QX ≈ 1e9, so each pass cuts
        ' the range by ten.
        Do
            ITER = ITER + 1

            If ITER > 100 Then
                Calc_Fail = -5
                GoTo CALC_BAD_EXIT
            End If

            ' TX is one tenth of the bracket, so INC 0 to 10 lands on both ends of it.
            TX = (QX - DQX) * 0.1

            For INC = 0 To 10

                '******************************************************************************************
                'Regulator flowrate for this step.
                '******************************************************************************************
                REG_Q = DQX + INC * TX

                ' Zero flow cannot be evaluated and is skipped; the very first point of the first
                ' pass is always 0.
                If REG_Q <= 0 Then GoTo NEXT_REG_Q

                '******************************************************************************************
                'Pressure at the regulator inlet.
                '******************************************************************************************
                If COMP_DIS_SUP <> 0 Then

                    ' A zero diameter or length means the section is bypassed, and the inlet
                    ' pressure reaches the regulator unchanged.
                    If Not (DIN_SUP = 0) And Not (L_SUP = 0) Then

                        ' In the "P2" mode Calc_Pipe fills the downstream pressure argument from
                        ' the upstream one, here P2X from P1 at REG_Q. The "P1" mode used later
                        ' fills the upstream argument from the downstream one.
                        Call Calc_Pipe(EQ_CODE_SUP, "P2", DIN_SUP, L_SUP, EFF_SUP, K_SUP, REG_Q, P1, P2X, Z_LEN, Z_LEN, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, _
                                       ZF, 0, 0, 0, 0, 0, Nothing)

                        If VEL_CHK <> 0 Then

                            ' The velocity is taken at the pipe's outlet pressure, where the gas
                            ' is least dense; exceeding sonic speed marks this flow as too high.
                            If Calc_Velocity(REG_Q, DIN_SUP, pb, P2X + PATM, TF12, tb, ZF, 1, 0) > VEL_SOS12 Then
                                'VELOCITY THROUGH SUPPLY PIPE has been exceeded.
                                STATUS = -3
                                Exit For
                            End If

                        End If

                    Else

                        P2X = P1

                    End If

                Else

                    P2X = P1

                End If

                ' Once the regulator inlet falls below the reset pressure this flow is past the
                ' limit, and the bracket closes on the previous step.
                If P2X < P_PASS Then
                    STATUS = -1
                    Exit For
                End If

                ' Calc_Reg takes the absolute inlet pressure and returns the absolute outlet
                ' pressure in P3X. A zero return value ends the method with -3.
                If Calc_Reg("P2", RC, CG_REG, REG_Q, P2X + PATM, P3X, PATM, pb, tb, sg, TF12, cpcv, 1, REG_MODE, 0, 0) = 0 Then GoTo CALC_BAD_REG_CALC

                P3X = P3X - PATM

                ' Enforces the minimum regulator drop: for P2X = 100 and a computed outlet of 98
                ' with DPS = 5, the outlet becomes 95.
                If (P2X - P3X) < DPS Then

                    P3X = P2X - DPS

                End If


                If P3X < P_PASS Then
                    STATUS = -1
                    Exit For
                End If

                If VEL_CHK <> 0 And Not (D_REG = 0) Then

                    If Calc_Velocity(REG_Q, D_REG, pb, P3X + PATM, TF12, tb, ZF, 1, 0) > VEL_SOS12 Then
                        STATUS = -3
                        Exit For
                    End If

                End If

                ' On the final pass (STATUS 2) the first flow that passes every check is kept, and
                ' the loop leaves with that point's pressures.
                If STATUS = 2 Then Exit For

NEXT_REG_Q:
            Next INC

            Select Case STATUS

                ' No limit was reached anywhere up to the upper bound; REG_Q is reported as 0, and
                ' the later branch test then takes the first balance search.
                Case 0
                    REG_Q = 0

                    Exit Do

                Case -3
                    'VELOCITY THROUGH SUPPLY PIPE has been exceeded.
                    Exit Select

                Case -1
                    'PRESSURE BELOW RESET PRESSURE.
                    Exit Select

                Case Else
                    Exit Do

            End Select

            ' The new lower bound is the step before the failing flow, and the failing flow
            ' becomes the new upper bound via QX = REG_Q.
            DQX = REG_Q - TX

            If DQX < 0 Then

                DQX = 0

            ElseIf INC = 0 Then

                DQX = DQX - TX

                If DQX < 0 Then DQX = 0

                REG_Q = REG_Q + TX

            End If

            ' Once a step is smaller than Q_TOL, the next pass collapses the bracket onto the last
            ' good flow (QX = DQX, TX = 0). It then exits through the STATUS = 2 test on the first
            ' point that passes.
            If TX < Q_TOL Then

                STATUS = 2

                QX = REG_Q - TX

            Else

                STATUS = 0

                QX = REG_Q

            End If

        Loop

        '******************************************************************************************
        'Allowable outlet and intermediate pressures.
        '******************************************************************************************
        P4 = Calc_Allowable(MAOP_DN, REGCODE)

        P_ALLOW_INT = Calc_Allowable(MAOP_INT, REGCODE)

        ' The lower allowable pressure governs. If intermediate 40 is below outlet 50, P3 is held
        ' at 40 and P4 is computed forward. If intermediate is 60 against outlet 50, P4 stays at
        ' 50, and P3 is computed back and must not exceed 60.
        If P_ALLOW_INT <= P4 Then
            P3 = P_ALLOW_INT
            INT_CTRL = 1
        Else
            INT_CTRL = 0
        End If

        P_MIN_VENT = P_VENT

        RT = 1

        Q_RLF = 0

        Q_MAX = 9999999999.0

        '******************************************************************************************
        'Determine relief valve flowrate, RLF_Q.
        '******************************************************************************************
        ITER = 0

        QX = Q_MAX

        DQX = 0

        STATUS = 0

        ' The relief search starts the intermediate and stack temperatures at the supply
        ' temperature and does not update them.
        TF34 = TF12

        TF56 = TF12

        VEL_SOS34 = Calc_Sonic_GPSA(cpcv, TF34, sg)

        VEL_MAX = VEL_SOS34

        ' Searches for the largest flow per relief valve that the allowable pressures can drive
        ' through the intermediate pipe, tee, lateral, valve and stack. The bracketing is the same
        ' as in the first search.
        Do
            ITER = ITER + 1

            If ITER > 100 Then
                Calc_Fail = 6
                GoTo CALC_BAD_EXIT
            End If

            TX = (QX - DQX) * 0.1

            For INC = 0 To 10

                RLF_Q = DQX + INC * TX

                ' The intermediate pipe and the run to the tee carry the flow of all valves, while
                ' each lateral, valve and stack carries one valve's share.
                Q_TOT = RLF_Q * RV_COUNT

                If RLF_Q <= 0 Then GoTo NEXT_RLF_Q

                If INT_CTRL <> 0 Then

                    If COMP_DIS_INT <> 0 Then

                        If Not (DIN_INT = 0) And Not (L_INT = 0) Then

                            ' P3 is fixed at the intermediate allowable pressure, so P4 is derived
                            ' from it at the total relief flow.
                            Call Calc_Pipe(EQ_CODE_INT, "P2", DIN_INT, L_INT, EFF_INT, K_INT, Q_TOT, P3, P4, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, _
                                           ZF, 0, 0, 0, 0, 0, Nothing)

                            If VEL_CHK <> 0 Then

                                If Calc_Velocity(Q_TOT, DIN_INT, pb, P4 + PATM, TF34, tb, ZF, 1, 0) > VEL_MAX Then
                                    'VELOCITY THROUGH INTERMEDIATE PIPE has been exceeded.
                                    STATUS = -3
                                    Exit For
                                End If

                            End If

                        Else

                            P4 = P3

                        End If

                    Else

                        P4 = P3

                    End If

                Else

                    ' P4 is fixed at the outlet allowable pressure, so P3 is derived upstream from
                    ' it, checking velocity at P4 first.
                    If COMP_DIS_INT <> 0 Then

                        If Not (DIN_INT = 0) And Not (L_INT = 0) Then

                            If VEL_CHK <> 0 Then

                                If Calc_Velocity(Q_TOT, DIN_INT, pb, P4 + PATM, TF34, tb, ZF, 1, 0) > VEL_MAX Then
                                    'VELOCITY THROUGH INTERMEDIATE PIPE has been exceeded.
                                    STATUS = -3
                                    Exit For
                                End If

                            End If

                            Call Calc_Pipe(EQ_CODE_INT, "P1", DIN_INT, L_INT, EFF_INT, K_INT, Q_TOT, P3, P4, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, _
                                           ZF, 0, 0, 0, 0, 0, Nothing)

                        Else

                            P3 = P4

                        End If

                    Else

                        P3 = P4

                    End If

                    '******************************************************************************************
                    'Regulator outlet pressure can not exceed the allowable intermediate pressure.
                    '******************************************************************************************
                    If P3 > P_ALLOW_INT Then
                        STATUS = -1
                        Exit For
                    End If

                End If

                '******************************************************************************************
                'Pressure at the tee and at the relief valve inlet.
                '******************************************************************************************
                If COMP_DIS_INT <> 0 Then
                    If Not (D34 = 0) Or Not (L34 = 0) Then

                        Call Calc_Pipe(EQ_CODE_INT, "P2", D34, L34, EFF_INT, K_INT, Q_TOT, P4, P_TEE, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, _
                                       ZF, 0, 0, 0, 0, 0, Nothing)

                        If VEL_CHK <> 0 Then

                            If Calc_Velocity(Q_TOT, D34, pb, P_TEE + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                STATUS = -3
                                Exit For
                            End If

                        End If

                    Else
                        P_TEE = P4
                    End If

                    If Not (D_RV = 0) And Not (L_RV = 0) Then

                        Call Calc_Pipe(EQ_CODE_INT, "P2", D_RV, L_RV, EFF_INT, K_INT, RLF_Q, P_TEE, P_RV, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, _
                                       ZF, 0, 0, 0, 0, 0, Nothing)

                        If VEL_CHK <> 0 Then

                            If Calc_Velocity(RLF_Q, D_RV, pb, P_RV + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                'FLOW TO RV HAS BEEN CHOKED.
                                STATUS = -3
                                Exit For
                            End If

                        End If

                    Else

                        P_RV = P_TEE

                    End If
                Else
                    ' With no intermediate components, the valve inlet sees P3 directly.
                    P4 = P3
                    P_TEE = P4
                    P_RV = P_TEE
                End If

                ' The relief valve inlet cannot fall below the vent pressure and still discharge.
                If P_RV < P_VENT Then
                    STATUS = -1
                    Exit For
                End If

                ' The "P2" mode returns the valve's absolute outlet pressure from its absolute
                ' inlet at RLF_Q, and RV_MODE is passed by reference.
                Call Calc_Relief("P2", RV, CG_RLF, RLF_Q, P_RV + PATM, P_RV_OUT, TF34, pb, tb, PATM, sg, cpcv, ZF, RV_MODE, 0, 1, 0)

                P_RV_OUT = P_RV_OUT - PATM

                ' Keeps at least RLF_MIN_DP across the valve: with P_RV = 20 and a required 2, an
                ' outlet above 18 is lowered to 18.
                If (P_RV - P_RV_OUT) < RLF_MIN_DP Then

                    P_RV_OUT = P_RV - RLF_MIN_DP

                End If

                If P_RV_OUT < P_VENT Then
                    STATUS = -1
                    Exit For
                End If

                If VEL_CHK <> 0 Then
                    If Not (D_RLF = 0) Then

                        ' The relief outlet velocity is limited by the sonic speed at supply
                        ' temperature, VEL_SOS12.
                        If Calc_Velocity(RLF_Q, D_RLF, pb, P_RV_OUT + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS12 Then
                            'VELOCITY THROUGH RELIEF VALVE has been exceeded.
                            STATUS = -3
                            Exit For
                        End If

                    End If
                End If

                '******************************************************************************************
                'Stack piping from the relief valve outlet to the vent.
                '******************************************************************************************
                P6X = P_VENT

                If COMP_DIS_STK <> 0 Then

                    If Not (DIN_STK = 0) And Not (L_STK = 0) Then

                        If VEL_CHK <> 0 Then

                            If Calc_Velocity(RLF_Q, DIN_STK, pb, P6X + PATM, TF56, tb, ZF, 1, 0) > VEL_MAX Then

                                P_CHOKE = Calc_Velocity_P(RLF_Q, DIN_STK, pb, VEL_MAX, TF56, tb, ZF, 1)

                                If P_CHOKE > P_VENT + PATM Then P6X = P_CHOKE - PATM

                            End If

                        End If

                        ' Derives the stack inlet pressure P5X from the outlet pressure P6X at one
                        ' valve's flow.
                        Call Calc_Pipe(EQ_CODE_STK, "P1", DIN_STK, L_STK, EFF_STK, K_STK, RLF_Q, P5X, P6X, Z_LEN, Z_LEN, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, _
                                       ZF, 0, 0, 0, 0, 0, Nothing)

                    Else

                        P5X = P6X

                    End If

                Else

                    P5X = P6X

                End If

                ' The stack needs more back pressure than the valve outlet provides, so this flow
                ' is too high.
                If P5X > P_RV_OUT Then
                    STATUS = -1
                    Exit For
                End If

                If STATUS = 2 Then Exit For

NEXT_RLF_Q:
            Next INC

            Select Case STATUS

                ' Same bracket update as the first search, except that a failure at the first
                ' point restarts the lower bound at 0.
                Case -1, -3

                    DQX = RLF_Q - TX
                    If DQX < 0 Then
                        DQX = 0
                    ElseIf INC = 0 Then
                        DQX = 0
                    End If
                    If TX < Q_TOL Then
                        STATUS = 2
                        QX = RLF_Q - TX
                    Else
                        STATUS = 0
                        QX = RLF_Q
                    End If

                ' STATUS 0 means no limit was found up to the bound, and STATUS 2 means the final
                ' pass settled on the last good flow.
                Case Else

                    Exit Do

            End Select

        Loop

        '******************************************************************************************
        'Convert relief valve flowrate to station rate.
        '******************************************************************************************
        Select Case STATUS

            ' Only a converged search gives a relief capacity: per-valve flow times RV_COUNT, e.g.
            ' 1000 × 2 = 2000. Any other status reports 0.
            Case 1, 2

                RLF_Q = RLF_Q * RV_COUNT

            Case Else

                RLF_Q = 0

        End Select

        ' The first search's regulator flow is compared with the station relief capacity to choose
        ' between the two balance searches. The first branch demands a regulator outlet of at
        ' least RV_MIN_P; the second only requires it to stay above the vent pressure.
        If REG_Q <= RLF_Q Then

            Q_MAX = 9999999999.0

            Call Set_App_Wait(-1)

            ITER = 0
            QX = Q_MAX
            DQX = 0
            STATUS = 0
            TF34 = TF12
            TF56 = TF12

            ' Searches for the largest flow Q_IN through the failed regulator for which the
            ' pressure the regulator delivers (a forward walk from P1) stays at or above the
            ' pressure needed to push the excess through the relief path (a backward walk from the
            ' vent).
            Do
                ITER = ITER + 1

                If ITER > 100 Then
                    Calc_Fail = -7
                    GoTo CALC_BAD_EXIT
                End If

                TX = (QX - DQX) * 0.1

                For INC = 0 To 10

                    ' Sonic limits are recomputed at each step from the temperatures left by the
                    ' previous step, so they lag the current flow by one step.
                    VEL_SOS34 = Calc_Sonic_GPSA(cpcv, TF34, sg)

                    VEL_MAX = Calc_Sonic_GPSA(cpcv, TF56, sg)

                    Q_IN = DQX + INC * TX

                    If Q_IN <= 0 Then GoTo NEXT_REG_Q_MAX


                    If COMP_DIS_SUP <> 0 Then

                        If Not (DIN_SUP = 0) And Not (L_SUP = 0) Then

                            Call Calc_Pipe(EQ_CODE_SUP, "P2", DIN_SUP, L_SUP, EFF_SUP, K_SUP, Q_IN, P1, P2, Z_LEN, Z_LEN, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, _
                                           ZF, 0, 0, 0, 0, 0, Nothing)

                            If VEL_CHK <> 0 Then

                                If Calc_Velocity(Q_IN, DIN_SUP, pb, P2 + PATM, TF12, tb, ZF, 1, 0) > VEL_SOS12 Then
                                    'VELOCITY THROUGH SUPPLY PIPE has been exceeded.
                                    STATUS = -3
                                    Exit For
                                End If

                            End If

                        Else

                            P2 = P1

                        End If

                    Else

                        P2 = P1

                    End If

                    ' The regulator inlet may not fall below the vent pressure in this search.
                    If P2 < P_VENT Then
                        STATUS = -1
                        Exit For
                    End If

                    If Calc_Reg("P2", RC, CG_REG, Q_IN, P2 + PATM, P_REG, PATM, pb, tb, sg, TF12, cpcv, 1, REG_MODE, 0, 0) = 0 Then GoTo CALC_BAD_REG_CALC

                    P_REG = P_REG - PATM

                    If (P2 - P_REG) < DPS Then
                        P_REG = P2 - DPS
                    End If

                    ' In this branch the failed regulator must still hold its outlet at or above
                    ' set plus buildup pressure.
                    If P_REG < RV_MIN_P Then
                        STATUS = -1
                        Exit For
                    End If


                    If Not (D_REG = 0) And VEL_CHK <> 0 Then

                        If Calc_Velocity(Q_IN, D_REG, pb, P_REG + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                            'FLOW THROUGH REGULATOR BODY HAS BEEN CHOKED.
                            STATUS = -3
                            Exit For
                        End If

                    End If

                    ' Regulator flow beyond the downstream demand goes to the relief valves. With
                    ' Q_IN = 5000, Q_OUT = 1200 and 2 valves, Q_TOT = 3800 and each stack gets
                    ' 1900.
                    Q_TOT = Q_IN - Q_OUT

                    ' A flow below the demand sends nothing to relief. The step is neither
                    ' evaluated nor counted as failing, so the scan moves on to higher flows.
                    If Q_TOT < 0 Then

                        Q_TOT = 0

                    Else

                        Q_STACK = Q_TOT / RV_COUNT

                        P6 = P_VENT

                        If COMP_DIS_STK <> 0 Then

                            If Not (DIN_STK = 0) And Not (L_STK = 0) Then

                                If VEL_CHK <> 0 Then

                                    ' The same choke rule as in the relief search raises the stack
                                    ' outlet pressure when the vent velocity would exceed sonic
                                    ' speed.
                                    If Calc_Velocity(Q_STACK, DIN_STK, pb, P_VENT + PATM, TF56, tb, ZF, 1, 0) > VEL_MAX Then

                                        P_CHOKE = Calc_Velocity_P(Q_STACK, DIN_STK, pb, VEL_MAX, TF56, tb, ZF, 1)

                                        If P_CHOKE > P_VENT + PATM Then P6 = P_CHOKE - PATM

                                    End If
                                End If

                                Call Calc_Pipe(EQ_CODE_STK, "P1", DIN_STK, L_STK, EFF_STK, K_STK, Q_STACK, P5, P6, Z_LEN, Z_LEN, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, _
                                               ZF, 0, 0, 0, 0, 0, Nothing)

                            Else

                                P5 = P6

                            End If

                        Else

                            P5 = P6

                        End If

                        ' If the stack inlet already needs more pressure than the regulator outlet
                        ' gives, this flow cannot be relieved.
                        If P5 > P_REG Then
                            STATUS = -1
                            Exit For
                        End If


                        If Not (D_RLF = 0) And VEL_CHK <> 0 Then

                            If Calc_Velocity(Q_STACK, D_RLF, pb, P5 + PATM, TF56, tb, ZF, 1, 0) > VEL_MAX Then
                                'VELOCITY THROUGH RELIEF VALVE has been exceeded.
                                STATUS = -3
                                Exit For
                            End If

                        End If

                        ' In the "P1" mode Calc_Relief returns the absolute valve inlet pressure
                        ' needed to pass Q_STACK against the absolute outlet P5 + PATM.
                        Call Calc_Relief("P1", RV, CG_RLF, Q_STACK, P_RV, P5 + PATM, TF34, pb, tb, PATM, sg, cpcv, ZF, RV_MODE, 0, 1, 0)

                        P_RV = P_RV - PATM

                        ' The valve inlet is kept at least RLF_MIN_DP above the stack inlet, e.g.
                        ' P5 = 10 with a 2 minimum gives at least 12.
                        If (P_RV - P5) < RLF_MIN_DP Then
                            P_RV = P5 + RLF_MIN_DP
                        End If

                        If P_RV > P_REG Then
                            STATUS = -1
                            Exit For
                        End If

                        ' The stack temperature is the intermediate temperature plus Calc_T_JT's
                        ' change across the drop from P_RV to P5. It is used for the stack and
                        ' sonic values at the next step.
                        TF56 = TF34 + Calc_T_JT(P_RV, P5, PATM, PATM)

                        ' The backward walk uses each valve's flow in its lateral, the total
                        ' relief flow from the tee back to P4, and the full regulator flow through
                        ' the intermediate pipe back to P3.
                        If COMP_DIS_INT <> 0 Then

                            If Not (D_RV = 0) And Not (L_RV = 0) Then

                                If VEL_CHK <> 0 Then

                                    If Calc_Velocity(Q_STACK, D_RV, pb, P_RV + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                        STATUS = -3
                                        Exit For
                                    End If

                                End If

                                Call Calc_Pipe(EQ_CODE_INT, "P1", D_RV, L_RV, EFF_INT, K_INT, Q_STACK, P_TEE, P_RV, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, _
                                               PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                            Else

                                P_TEE = P_RV

                            End If

                            If Not (D34 = 0) Or Not (L34 = 0) Then

                                If VEL_CHK <> 0 Then

                                    If Calc_Velocity(Q_TOT, D34, pb, P_TEE + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                        STATUS = -3
                                        Exit For
                                    End If

                                End If

                                Call Calc_Pipe(EQ_CODE_INT, "P1", D34, L34, EFF_INT, K_INT, Q_TOT, P4, P_TEE, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, _
                                               PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                            Else

                                P4 = P_TEE

                            End If

                            If Not (DIN_INT = 0) And Not (L_INT = 0) Then

                                If VEL_CHK <> 0 Then

                                    If Calc_Velocity(Q_IN, DIN_INT, pb, P4 + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                        STATUS = -3
                                        Exit For
                                    End If

                                End If

                                Call Calc_Pipe(EQ_CODE_INT, "P1", DIN_INT, L_INT, EFF_INT, K_INT, Q_IN, P3, P4, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, _
                                               PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                            Else

                                P3 = P4

                            End If

                        Else

                            P_TEE = P_RV

                            P4 = P_TEE

                            P3 = P4

                        End If

                        ' The relief path would need more pressure at the regulator outlet than
                        ' the regulator delivers, so the flow is past the balance point.
                        If P3 > P_REG Then
                            STATUS = -1
                            Exit For
                        End If

                        ' The intermediate temperature follows the drop across the regulator from
                        ' P2 to P3 for the next step.
                        TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)

                        If STATUS = 2 Then Exit For

                    End If

NEXT_REG_Q_MAX:
                Next INC

                ' Same bracket update as the relief search.
                Select Case STATUS

                    Case -1, -3

                        DQX = Q_IN - TX
                        If DQX < 0 Then
                            DQX = 0
                        ElseIf INC = 0 Then
                            DQX = 0
                        End If
                        If TX < Q_TOL Then
                            STATUS = 2
                            QX = Q_IN - TX
                        Else
                            STATUS = 0
                            QX = Q_IN
                        End If

                    Case Else

                        Exit Do

                End Select

            Loop

        Else

            Q_MAX = 9999999999.0

            Call Set_App_Wait(-1)

            ITER = 0
            QX = Q_MAX
            DQX = 0
            STATUS = 0
            VEL_SOS12 = Calc_Sonic_GPSA(cpcv, TF12, sg)

            TF34 = TF12

            TF56 = TF12

            P6 = P_VENT

            Do
                ITER = ITER + 1

                If ITER > 100 Then
                    Calc_Fail = -7
                    GoTo CALC_BAD_EXIT
                End If

                TX = (QX - DQX) * 0.1

                For INC = 0 To 10

                    Q_IN = DQX + INC * TX

                    If Q_IN <= 0 Then GoTo NEXT_REG_Q_MAX_2

                    Q_TOT = Q_IN - Q_OUT

                    If Q_TOT < 0 Then

                        Q_TOT = 0

                    Else

                        Q_STACK = Q_TOT / RV_COUNT

                        If COMP_DIS_SUP <> 0 Then

                            If Not (DIN_SUP = 0) And Not (L_SUP = 0) Then

                                Call Calc_Pipe(EQ_CODE_SUP, "P2", DIN_SUP, L_SUP, EFF_SUP, K_SUP, Q_IN, P1, P2, Z_LEN, Z_LEN, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, _
                                               ZF, 0, 0, 0, 0, 0, Nothing)

                                If VEL_CHK <> 0 Then

                                    If Calc_Velocity(Q_IN, DIN_SUP, pb, P2 + PATM, TF12, tb, ZF, 1, 0) > VEL_SOS12 Then
                                        'VELOCITY THROUGH SUPPLY PIPE has been exceeded.
                                        STATUS = -3
                                        Exit For
                                    End If

                                End If

                            Else

                                P2 = P1

                            End If

                        Else

                            P2 = P1

                        End If

                        If P2 < P_VENT Then
                            STATUS = -1
                            Exit For
                        End If


                        If Calc_Reg("P2", RC, CG_REG, Q_IN, P2 + PATM, P_REG, PATM, pb, tb, sg, TF12, cpcv, 1, REG_MODE, 0, 0) = 0 Then GoTo CALC_BAD_REG_CALC

                        P_REG = P_REG - PATM

                        If (P2 - P_REG) < DPS Then
                            P_REG = P2 - DPS
                        End If

                        If P_REG < P_VENT Then
                            STATUS = -1
                            Exit For
                        End If


                        If Not (D_REG = 0) And VEL_CHK <> 0 Then

                            If Calc_Velocity(Q_IN, D_REG, pb, P_REG + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                'FLOW THROUGH REGULATOR BODY HAS BEEN CHOKED.
                                STATUS = -3
                                Exit For
                            End If

                        End If

                        If COMP_DIS_STK <> 0 Then

                            If Not (DIN_STK = 0) And Not (L_STK = 0) Then

                                P6 = P_VENT

                                If VEL_CHK <> 0 Then

                                    If Calc_Velocity(Q_STACK, DIN_STK, pb, P_VENT + PATM, TF56, tb, ZF, 1, 0) > VEL_MAX Then

                                        P_CHOKE = Calc_Velocity_P(Q_STACK, DIN_STK, pb, VEL_MAX, TF56, tb, ZF, 1)

                                        If P_CHOKE > P_VENT + PATM Then P6 = P_CHOKE - PATM

                                    End If

                                End If

                                Call Calc_Pipe(EQ_CODE_STK, "P1", DIN_STK, L_STK, EFF_STK, K_STK, Q_STACK, P5, P6, Z_LEN, Z_LEN, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, _
                                               ZF, 0, 0, 0, 0, 0, Nothing)

                            Else

                                P5 = P6

                            End If

                        Else

                            P5 = P6

                        End If

                        If P5 > P_REG Then
                            STATUS = -1
                            Exit For
                        End If

                        Call Calc_Relief("P1", RV, CG_RLF, Q_STACK, P_RV, P5 + PATM, TF34, pb, tb, PATM, sg, cpcv, ZF, RV_MODE, 0, 1, 0)

                        ' Calc_Relief reports mode 4 through RV_MODE, and that point is treated as
                        ' failing.
                        If RV_MODE = 4 Then
                            STATUS = -1
                            Exit For
                        End If

                        P_RV = P_RV - PATM

                        If (P_RV - P5) < RLF_MIN_DP Then
                            P_RV = P5 + RLF_MIN_DP
                        End If

                        If P_RV > P_REG Then
                            STATUS = -1
                            Exit For
                        End If

                        ' The relief sonic limit is refreshed from the new stack temperature
                        ' before the relief outlet velocity check.
                        TF56 = TF34 + Calc_T_JT(P_RV, P5, PATM, PATM)

                        VEL_MAX = Calc_Sonic_GPSA(cpcv, TF56, sg)

                        If Not (D_RLF = 0) And VEL_CHK <> 0 Then

                            If Calc_Velocity(Q_STACK, D_RLF, pb, P5 + PATM, TF56, tb, ZF, 1, 0) > VEL_MAX Then
                                'VELOCITY THROUGH RELIEF VALVE has been exceeded.
                                STATUS = -3
                                Exit For
                            End If

                        End If

                        If COMP_DIS_INT <> 0 Then

                            If Not (D_RV = 0) And Not (L_RV = 0) Then

                                Call Calc_Pipe(EQ_CODE_INT, "P1", D_RV, L_RV, EFF_INT, K_INT, Q_STACK, P_TEE, P_RV, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, _
                                               PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                If VEL_CHK <> 0 Then

                                    If Calc_Velocity(Q_STACK, D_RV, pb, P_RV + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                        STATUS = -3
                                        Exit For
                                    End If
                                End If

                            Else

                                P_TEE = P_RV

                            End If

                            If Not (D34 = 0) Or Not (L34 = 0) Then

                                Call Calc_Pipe(EQ_CODE_INT, "P1", D34, L34, EFF_INT, K_INT, Q_TOT, P4, P_TEE, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, _
                                               PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                If VEL_CHK <> 0 Then

                                    If Calc_Velocity(Q_TOT, D34, pb, P_TEE + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                        STATUS = -3
                                        Exit For
                                    End If
                                End If

                            Else

                                P4 = P_TEE

                            End If

                            If Not (DIN_INT = 0) And Not (L_INT = 0) Then

                                Call Calc_Pipe(EQ_CODE_INT, "P1", DIN_INT, L_INT, EFF_INT, K_INT, Q_IN, P3, P4, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, _
                                               PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                If VEL_CHK <> 0 Then

                                    If Calc_Velocity(Q_IN, DIN_INT, pb, P4 + PATM, TF34, tb, ZF, 1, 0) > VEL_SOS34 Then
                                        STATUS = -3
                                        Exit For
                                    End If
                                End If

                            Else

                                P3 = P4

                            End If

                        Else

                            P4 = P_RV

                            P_TEE = P4

                            P3 = P_TEE

                        End If

                        ' The intermediate temperature and its sonic speed are refreshed here, and
                        ' the next step's regulator body and intermediate checks use them.
                        TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)

                        VEL_SOS34 = Calc_Sonic_GPSA(cpcv, TF34, sg)

                        If P3 > P_REG Then
                            STATUS = -1
                            Exit For
                        End If

                        If STATUS = 2 Then Exit For

                    End If

NEXT_REG_Q_MAX_2:
                Next INC

                Select Case STATUS

                    Case -1, -3

                        DQX = Q_IN - TX
                        If DQX < 0 Then
                            DQX = 0
                        ElseIf INC = 0 Then
                            DQX = 0
                        End If
                        If TX < Q_TOL Then
                            STATUS = 2
                            QX = Q_IN - TX
                        Else
                            STATUS = 0
                            QX = Q_IN
                        End If

                    Case Else

                        Exit Do

                End Select

            Loop

        End If

        Select Case STATUS

            Case 0

            Case 1, 2

                ' After convergence, a regulator flow below the demand means the station cannot
                ' supply the minimum outlet flow even with its regulator wide open.
                If Q_OUT > Q_IN Then

                    Call Set_App_Wait(0)

                    MsgBox("The Specified Downstream Flow Rate Value Exceeds The Upstream Capacity Of The Station. The Solution Could Not Be Completed.", MsgBoxStyle.Critical, "LantaNia Error...")

                    TAB.SelectedIndex = 6

                    DAT_QMIN_OUT.Focus()

                    Calc_Fail = -99

                    GoTo CALC_BAD_EXIT

                End If

            Case -2
                Call Set_App_Wait(0)
                MsgBox("The Required Capacity Exceeds The Unchoked Capacity Of The Upstream Piping. The Solution Could Not Be Completed.", MsgBoxStyle.Critical, "LantaNia Error...")

                Calc_Fail = -99

                GoTo CALC_BAD_EXIT

        End Select

        ' The wait state is cleared before the final results are computed.
        Call Set_App_Wait(0)

        If JNC Then GoTo CALC_BAD_Q_OUT

        '******************************************************************************************
        'Calculate pressure drop in downstream piping.
        '******************************************************************************************
        Call Calc_Pipe(EQ_CODE_DN, "P2", DIN_DN, L_DN, EFF_INT, K_DN, Q_OUT, P4, P7, Z_LEN, Z_LEN, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, _
                       0, 0, 0, 0, 0, Nothing)

        '******************************************************************************************
        'Determine relief valve operating status.
        '******************************************************************************************

        RV_MODE = 0

        If P_RV < (P5 + RLF_MIN_DP) Then RV_MODE = -1

        If P_RV < P_RESET Then RV_MODE = -3

        If P_RV > RV_MIN_P Then RV_MODE = -4

        If P_SET > P1 Then RV_MODE = -5

        If P_RV < RV_MIN_P Then

            If P_RV > P_RESET Then RV_MODE = -6

        End If

        ' The reported velocities use the pressures and flows from the last point the balance
        ' search accepted; a zero diameter reports 0.
        If Not (DIN_SUP = 0) Then
            VEL12 = Calc_Velocity(Q_IN, DIN_SUP, pb, P2 + PATM, TF12, tb, ZF, 1, 0)
        Else
            VEL12 = 0
        End If

        If Not (DIN_INT = 0) Then
            VEL34 = Calc_Velocity(Q_IN, DIN_INT, pb, P4 + PATM, TF34, tb, ZF, 1, 0)
        Else
            VEL34 = 0
        End If

        ' VEL34 ends as the highest of the intermediate pipe, tee run and valve lateral
        ' velocities. VEL_X keeps its previous value when a diameter is zero.
        If Not (D34 = 0) Then
            VEL_X = Calc_Velocity(Q_STACK * RV_COUNT, D34, pb, P_TEE + PATM, TF34, tb, ZF, 1, 0)
        End If

        If VEL_X > VEL34 Then VEL34 = VEL_X

        If Not (D_RV = 0) Then
            VEL_X = Calc_Velocity(Q_STACK, D_RV, pb, P_RV + PATM, TF34, tb, ZF, 1, 0)
        End If

        If VEL_X > VEL34 Then VEL34 = VEL_X

        If Not (DIN_STK = 0) Then
            VEL56 = Calc_Velocity(Q_STACK, DIN_STK, pb, P6 + PATM, TF56, tb, ZF, 1, 0)
        Else
            VEL56 = 0
        End If

        ' VEL47 is taken at the outlet pressure P7, where the outlet piping's velocity is highest.
        VEL47 = Calc_Velocity(Q_OUT, DIN_DN, pb, P7 + PATM, TF34, tb, ZF, 1, 0)


        ' The regulator velocity is capped at the intermediate sonic speed. A regulator with no
        ' body diameter reports -1.
        D_VEL = REG(RC).D

        If Not (D_VEL = 0) Then
            D_VEL = D_VEL * Calc_Fact("DUS", REG(RC).DUS, 0)

            VEL_REG = Calc_Velocity(Q_IN, D_VEL, pb, P3 + PATM, TF34, tb, ZF, ZB_VEL, 0)

            If VEL_REG > VEL_SOS34 Then VEL_REG = VEL_SOS34
        Else
            VEL_REG = -1
        End If

        ' The relief velocity is taken at the stack inlet pressure P5 with one valve's flow. A
        ' zero outlet diameter reports -1.
        D_VEL = RLF(RV).D_OUT * Calc_Fact("DUS", RLF(RV).AUS, 0)

        If Not (D_VEL = 0) Then
            VEL_RV = Calc_Velocity(Q_STACK, D_VEL, pb, P5 + PATM, TF56, tb, ZF, ZB_VEL, 0)
        Else
            VEL_RV = -1
        End If

        GoTo CALC_BAD_EXIT

' Each handler below shows a message, switches to the tab that holds the bad entry, focuses it and
' sets -99 before leaving through CALC_BAD_EXIT.
CALC_BAD_SUP_T:

        MsgBox("Unacceptable Supply Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 1

        DAT_T_SUP.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_REG:

        MsgBox("Unacceptable Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 2

        DAT_LST_REG.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

' The regulator table entry flagged with EQ_F 9 is reported to the caller only through the -60
' return value.
CALC_BAD_HEATC:

        Calc_Fail = -60

        GoTo CALC_BAD_EXIT

CALC_BAD_RLF:

        MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 4

        DAT_LST_RLF.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_EFF_SUP:

        MsgBox("Unacceptable Upstream Pipe Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 1

        DAT_EFF_SUP.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT


CALC_BAD_EFF_INT:

        MsgBox("Unacceptable Intermediate Pipe Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 3

        DAT_EFF_INT.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_EFF_STK:

        MsgBox("Unacceptable Stack Pipe Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 5

        DAT_EFF_STK.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_P1:

        MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 1

        DAT_PMAX_SUP.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_CG_REG:

        MsgBox("Unacceptable Regulator Rated Valve Factor.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 2

        DAT_LST_REG.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_MAOP_DN:

        MsgBox("Unacceptable Outlet MAOP Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 7

        DAT_MAOPOUT.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_CG_RV:

        MsgBox("Unacceptable Relief Valve Sizing Factor.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 4

        DAT_CG_RLF.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_PCL:

        MsgBox("Unacceptable Relief Valve Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 4

        DAT_PSET_RLF.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_Q_MIN:

        MsgBox("Unacceptable Minimum Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 6

        DAT_QMIN_OUT.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_Q_MAX:

        MsgBox("Unacceptable Maximum Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 6

        DAT_QMAX_OUT.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_Q_MIN_MAX:

        MsgBox("Unacceptable Minimum Or Maximum Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 6

        DAT_QMIN_OUT.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_ZF:

        MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 1

        DAT_Z.Focus()

        GoTo CALC_BAD_EXIT

CALC_BAD_COMP_DN:

        MsgBox("Unacceptable Outlet Components.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 6

        COMP_OUT.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_COMP_SUP:

        MsgBox("Unacceptable Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 1

        COMP_SUPPLY.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_COMP_INT:

        MsgBox("Unacceptable Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 3

        COMP_INT.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

CALC_BAD_COMP_STK:

        MsgBox("Unacceptable Stack Components.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 5

        COMP_STACK.Focus()

        Calc_Fail = -99

        GoTo CALC_BAD_EXIT

' Calc_Reg returned 0 in one of the searches; no message is shown from here.
CALC_BAD_REG_CALC:

        Calc_Fail = -3

        GoTo CALC_BAD_EXIT

' The handler sets -99 and then falls through into CALC_BAD_EXIT.
CALC_BAD_Q_OUT:

        MsgBox("Unacceptable Downstream Flow Rate Value Or Insufficent Supply Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")

        TAB.SelectedIndex = 6

        DAT_QMIN_OUT.Focus()

        Calc_Fail = -99

' Every path, success included, ends here and switches error handling off before returning.
CALC_BAD_EXIT:

        On Error GoTo 0

        Exit Function

' A runtime error anywhere above returns -2, calls Set_App_Wait(0) and resumes at the common exit.
ERROR_PROC:

        Calc_Fail = -2

        Call Set_App_Wait(0)

        Resume CALC_BAD_EXIT

    End Function

#End Region

End Class
