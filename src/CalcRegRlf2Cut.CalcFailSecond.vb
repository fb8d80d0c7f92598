Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the second stage inputs, then searches for the inlet flow Q_IN at which the
    ''' pressure needed upstream of the first stage piping equals the available inlet pressure P3.
    ''' Each trial works upstream from the stack outlet through the relief valves, the intermediate
    ''' piping, the regulator, the supply piping and the first stage piping. Returns 0 on success,
    ''' -1 for a bad input or no solution, -99 when the user declines empty piping, -3 for a
    ''' regulator error, -4 for a pipe error and -9 for a runtime error.
    ''' </summary>
    Private Function Calc_Fail_Second(ByRef Q_IN As Double, ByRef P3 As Single, ByRef PUS_3 As String, ByRef PFACT_3 As Single, ByRef QUS As String, ByRef Q_FACT As Single, ByRef E_FACT As Single, ByRef Z1 As Single, ByRef PATM As Single, ByRef TF As Single, ByRef D_34 As Single, ByRef E_34 As Single, ByRef L_34 As Single, ByRef R_34 As Single, ByRef EQ_34 As Short, ByRef E_56 As Single, ByRef EQ_56 As Short, ByRef VERBOSE_OK As Short, ByRef ALLOW_EMPTY As Short) As Short
        ' Any runtime error jumps to ERR_HANDLE, which returns -9 and leaves through the common
        ' exit.
        On Error GoTo ERR_HANDLE
        Dim I As Short
        Dim N34 As Single, N_RLF As Single
        Dim ROW As Short
        Dim PS As Single, PS2 As Single
        Dim PFACT_A As Single, PFACT_B As Single, PFACT_R As Single
        Dim PUS_A As String, PUS_B As String
        Dim G As Double, QE2 As Double, QMIN_2 As Double, QMAX As Double
        Dim CV_REG As Short, CV_RLF As Short
        Dim POPPING As Short
        Dim KX As Short
        Dim BUS As String
        Dim A As Single, B As Single
        Dim NC2 As Short
        Dim Q2 As Double
        Dim DP_RLF As Single, LP As Single
        Dim BU_RLF As Single
        Dim EL2 As Short
        Dim E2 As Single
        Dim U As Single, R As Single
        Dim ZB As Single
        Dim VEL_2_34 As Single, VEL_2_23 As Single, VEL_2_32 As Single, VEL_2_45 As Single
        Dim ERR_FACT_U As String
        Dim VEL_FACT As Single, VEL_MAX As Single
        Dim NUM_COMP2 As Short, NC_EL2 As Short, NC_EL22 As Short
        Dim QX As Short
        Dim F As Double, QE2_MAX As Double
        Dim LOOP_CNTL2 As Short
        Dim D_SUP2 As Single, L_SUP2 As Single, R_SUP2 As Single
        Dim D2 As Single, L22 As Single, R2 As Single
        Dim L_HDR As Single, D_HDR As Single, L_CTL As Single, D_CTL As Single
        Dim D_STK2 As Single, L_STK2 As Single, R_STK2 As Single
        Dim PG2 As Single, PG22 As Single, P_STK As Single
        Dim P_HDR_OUT As Single, P22 As Single, P32 As Single, P_SUP2_IN As Single, P_INT1_IN As Single

        ' POPPING is set only after a solution is found, when the relief valve cannot stay open at
        ' the solved flow; it chooses the operating message.
        POPPING = 0
        Calc_Fail_Second = 0

        ' With no supply components, the supply piping is treated as having no pressure drop, so
        ' P_SUP2_IN equals the regulator inlet pressure PG22.
        NUM_COMP2 = COMP_SUP2.Items.Count

        ' The header and controller slots get zeros here; only the intermediate list reads them
        ' back.
        Call Get_Comp_Values(COMP_SUP2, EQ_34, D_SUP2, L_SUP2, R_SUP2, 0, 0, 0, 0)

        'CHECK SECOND STAGE REGULATOR 
        CV_REG = Find_Prop_IDX(1, DAT_LST_REG2.Text)
        ' An index of 0 is treated as an unknown code. Every validation failure below shows a
        ' message, selects the tab of the offending field, focuses it, sets the return value and
        ' jumps to the common exit.
        If CV_REG = 0 Then
            MsgBox("Unacceptable Regulator Size/Type Code.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_LST_REG2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        'GET REGULATOR FACTOR AND SET UNITS IF NEEDED
        N34 = REG(CV_REG).CG_F
        ' PFACT_A converts the regulator's pressure units to internal units; it also scales the
        ' intermediate MAOP and the relief build-up pressure.
        PUS_A = UNIT_LST_PUS_REG2.Text
        PFACT_A = Calc_Fact("PUS", PUS_A, 0)
        A = CVal(DAT_SETP_REG2.Text) * PFACT_A

        'GET NUMBER OF RELIEF VALVES
        KX = CVal(DAT_LST_NO_RLF2.Text)

        ' E2 is the intermediate pipe efficiency, scaled by the same factor the caller used for
        ' the other efficiencies.
        E2 = CVal(DAT_EFF_INT2.Text) * E_FACT

        'CHECK SECOND STAGE INTERMEDIATE/CONTROLLER PRESSURE CUTOFF REGULATOR EQ
        EL2 = Get_List_Itemdata(DAT_LST_EQN_INT2)
        NC_EL2 = COMP_INT2.Items.Count
        ' This list also returns header and controller lengths and diameters; a zero length makes
        ' the loop skip that segment.
        Call Get_Comp_Values(COMP_INT2, EL2, D2, L22, R2, L_HDR, D_HDR, L_CTL, D_CTL)
        ' QMIN_2 is the downstream minimum flow, which is not relieved; only flow above it is
        ' shared among the relief valves.
        QMIN_2 = CVal(DAT_MINQ_DOWN.Text) * Q_FACT
        PS2 = CVal(DAT_INT2.Text) * PFACT_A

        'CHECK SECOND STAGE RELIEF VALVE 
        CV_RLF = Find_Prop_IDX(6, DAT_LST_RLF2.Text)
        If CV_RLF = 0 Then
            MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_LST_RLF2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        ' For relief equation types 12, 13, 14, 19 and 20 the factor is converted with the AUS unit
        ' factor; other types use the entered value as is.
        N_RLF = CVal(DAT_FACT_RLF2.Text)
        Select Case RLF(CV_RLF).EQ
            Case 12, 13, 14, 19, 20
                N_RLF *= Calc_Fact("AUS", UNIT_LST_AUS_RLF2.Text, 0)
            Case Else
                '* NOTHING
        End Select

        PUS_B = UNIT_LST_PUS_RLF2.Text
        PFACT_B = Calc_Fact("PUS", PUS_B, 0)
        B = CVal(DAT_SETP_RLF2.Text) * PFACT_B

        ' The reset differential is stored in the valve's own pressure units. DP_RLF is the
        ' reclose pressure: set pressure minus reset, for example 60 - 5 = 55. It is taken before
        ' the build-up is added to B.
        PFACT_R = Calc_Fact("PUS", RLF(CV_RLF).PUS, 0)
        DP_RLF = RLF(CV_RLF).DP_RESET * PFACT_R
        DP_RLF = B - DP_RLF
        ' The minimum flowing differential is applied only when PREF(11) is 0; otherwise LP stays
        ' 0.
        LP = 0
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then
            LP = RLF(CV_RLF).DP_MIN * PFACT_R
        End If

        ' From here on B is the set pressure plus build-up; the relief calculations and the range
        ' checks use this sum.
        BU_RLF = CVal(DAT_BUILD_RLF2.Text) * PFACT_A
        B += BU_RLF

        'CHECK SECOND STAGE STACK COMPONENTS
        NC_EL22 = COMP_STK2.Items.Count

        Call Get_Comp_Values(COMP_STK2, EQ_56, D_STK2, L_STK2, R_STK2, 0, 0, 0, 0)
        ' The stack outlet pressure is in relief valve units and may not fall below -PATM, which
        ' is zero absolute.
        PS = CVal(DAT_QOUTP_STK2.Text) * PFACT_B
        If PS < -(PATM) Then
            MsgBox("Unacceptable Second Stage Stack Outlet Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_STK
            DAT_QOUTP_STK2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        'CHECK RELIEF VALVE COUNT 
        If KX <= 0 Then
            ' The count must be positive because the per-valve relief flow F is the excess flow
            ' divided by KX.
            MsgBox("Unacceptable Second Stage Relief Valve Count.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_LST_NO_RLF2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        '2ND STAGE SUPPLY PIPE
        If VERBOSE_OK Then
            ' An empty list prompts only when VERBOSE_OK is set and ALLOW_EMPTY is false. Any
            ' answer but Yes returns -99, so the caller can tell a user cancel from bad data.
            If NUM_COMP2 = 0 Then
                If ALLOW_EMPTY = False Then
                    If MsgBox("No Components Are Assigned To The Second Stage Supply Piping - Ignore & Continue...", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        TB_TOP.SelectedIndex = TB_2ND
                        TB_BOTTOM2.SelectedIndex = TB_SUP
                        COMP_SUP2.Focus()
                        Calc_Fail_Second = -99
                        GoTo L1010
                    End If
                End If
            End If
        End If

        ' A non-empty component list must give a positive total diameter and length.
        If NUM_COMP2 Then
            If D_SUP2 <= 0 Or L_SUP2 <= 0 Then
                MsgBox("Unacceptable Second Stage Supply Components.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_SUP
                COMP_SUP2.Focus()
                Calc_Fail_Second = -1
                GoTo L1010
            End If
        End If

        '2ND STAGE INTERMEDIATE PIPE
        If VERBOSE_OK Then
            If NC_EL2 = 0 Then
                If ALLOW_EMPTY = False Then
                    If MsgBox("No Components Are Assigned To The Second Stage Intermediate Piping - Ignore & Continue...", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        TB_TOP.SelectedIndex = TB_2ND
                        TB_BOTTOM2.SelectedIndex = TB_INT
                        COMP_INT2.Focus()
                        Calc_Fail_Second = -99
                        GoTo L1010
                    End If
                End If
            End If
        End If

        If NC_EL2 Then
            If D2 <= 0 Or L22 <= 0 Then
                MsgBox("Unacceptable Second Stage Intermediate Components.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_INT
                COMP_INT2.Focus()
                Calc_Fail_Second = -1
                GoTo L1010
            End If
        End If

        '2ND STAGE STACK PIPE
        If VERBOSE_OK Then
            If NC_EL22 = 0 Then
                If ALLOW_EMPTY = False Then
                    If MsgBox("No Components Are Assigned To The Second Stage Stack Piping - Ignore & Continue...", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        TB_TOP.SelectedIndex = TB_2ND
                        TB_BOTTOM2.SelectedIndex = TB_STK
                        COMP_STK2.Focus()
                        Calc_Fail_Second = -99
                        GoTo L1010
                    End If
                End If
            End If
        End If

        If NC_EL22 Then
            If D_STK2 <= 0 Or L_STK2 <= 0 Then
                MsgBox("Unacceptable Second Stage Stack Components.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_STK
                COMP_STK2.Focus()
                Calc_Fail_Second = -1
                GoTo L1010
            End If
        End If

        'CHECK SECOND STAGE INTERMEDIATE EFFICIENCY VALUE
        If E2 <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_INT
            DAT_EFF_INT2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        ' The inlet must be at least the stack outlet pressure, or no flow could reach the stack.
        If P3 < PS Then
            MsgBox("Inlet Pressure Value Less Than Minimum Stack Pressure.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM2.SelectedIndex = TB_SUP
            DAT_SETP_REG1.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        If N34 <= 0 Then
            MsgBox("Unacceptable Regulator Factor.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_WFACT_REG2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        If PS2 < 0 Then
            MsgBox("Unacceptable Intermediate MAOP Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_COMP
            DAT_INT2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        If N_RLF <= 0 Then
            MsgBox("Unacceptable Relief Valve Factor.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_FACT_RLF2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        ' The pressure checks that follow require -PATM <= PS <= B, A <= B <= P3 and A <= P3. For
        ' example, PS 0, A 50, B 60 and P3 100 pass all of them.
        If B < -PATM Then
            MsgBox("Unacceptable Second Stage Relief Valve Set Pressure Plus Minimum Build-Up Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_SETP_RLF2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        If B < PS Then
            MsgBox("Unacceptable Second Stage Relief Valve Set Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_SETP_RLF2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        If (B < A) Then
            MsgBox("Second Stage Relief Valve Set Pressure Less Than Regulator Set Pressure.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_SETP_RLF2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        If (B > P3) Then
            MsgBox("Second Stage Relief Valve Set Pressure Plus Minimum Build-Up Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_SETP_RLF2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        If (A > P3) Then
            MsgBox("Second Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_SETP_REG2.Focus()
            Calc_Fail_Second = -1
            GoTo L1010
        End If

        ' QMAX starts very large, so the first sweep brackets any realistic flow.
        QMAX = 9999999999.0
        I = 0

        '* LOOP UNTIL DELTA-P < P_TOL -- CHECK TO ENSURE THAT LOWER FLOW RATE IS ACCEPTABLE
        QE2 = QMIN_2 + 0.1
        '* CALCULATE MAX CUT INITIAL VALUES
        ZF = 1
        ' ZB is passed to every velocity calculation. NC2 = 0 means no trial has converged or
        ' overshot yet.
        ZB = 1
        Q2 = 0
        NC2 = 0

        Call Set_App_Wait(True)

' Each pass splits [QE2, QMAX] into ten steps and tries eleven flows. For example, QE2 100.1 and
' QMAX 1100.1 give G = 100 and trials 100.1, 200.1, ..., 1100.1.
LOOP_CHECK:

        I += 1
        '* FLOW INCREMENT
        G = (QMAX - QE2) / 10.0
        For ROW = 0 To 10
            ' Trials of zero or less are skipped, and NC2 is left unchanged for them.
            Q_IN = QE2 + (ROW * G)
            If Q_IN > 0 Then

                If LOOP_CNTL2 = 0 Then
                    ' The flow above the minimum is split equally among the valves: Q_IN 500,
                    ' QMIN_2 100 and KX 2 give F = 200. A flow below the minimum gives F = 0.
                    F = (Q_IN - QMIN_2) / KX
                    If F < 0 Then F = 0
                End If

                '2ND STAGE STACK PIPE
                If NC_EL22 Then
                    ' Each valve has its own stack. The pipe is solved upstream from the outlet
                    ' pressure PS with one valve's flow F, giving the stack inlet pressure P_STK.
                    Call Calc_Pipe(EQ_56, "P1", D_STK2, L_STK2, E_56, R_STK2, F, P_STK, PS, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P_STK = PS
                End If

                ' Needing more than the inlet pressure P3 at any point means this trial flow is
                ' too high. NC2 = -1 records the overshoot.
                If P_STK > P3 Then
                    NC2 = -1
                    Exit For
                End If
                '2ND STAGE RELIEF VALVE 
                err_no = Calc_Relief("P1", CV_RLF, N_RLF, F, PG2, _
                                  P_STK + PATM, TF, pb, tb, PATM, _
                                  sg, cpcv, ZF, QX, B, verbose, ignored)

                ' Error code -2367 from the relief calculation is reported as a general
                ' calculation error.
                If err_no = -2367 Then
                    Call Set_App_Wait(False)
                    MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    Calc_Fail_Second = -9
                    GoTo L1010
                End If

                Call Ck_Verbose(verbose)
                ' Calc_Relief works in absolute pressure; PG2 is converted back to gauge as the
                ' relief inlet pressure needed to pass F.
                PG2 -= PATM

                If PG2 > P3 Then
                    NC2 = -1
                    Exit For
                End If

                '2ND STAGE INTERMEDIATE PIPE (INCLUDING CONTROLLERS) 
                If NC_EL2 Then
                    ' The controller line carries one valve's flow F. The header carries the total
                    ' relief flow F * KX. The main intermediate pipe carries the full flow Q_IN.
                    ' Each is solved upstream from the pressure downstream of it.
                    If L_CTL <> 0 Then
                        Call Calc_Pipe(EL2, "P1", D_CTL, L_CTL, E2, R2, F, P_HDR_OUT, PG2, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_HDR_OUT = PG2
                    End If

                    If L_HDR <> 0 Then
                        Call Calc_Pipe(EL2, "P1", D_HDR, L_HDR, E2, R2, F * KX, P22, P_HDR_OUT, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P22 = P_HDR_OUT
                    End If

                    Call Calc_Pipe(EL2, "P1", D2, L22, E2, R2, Q_IN, P32, P22, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    ' With no intermediate components there is no drop, so all intermediate
                    ' pressures equal the relief inlet pressure.
                    P_HDR_OUT = PG2
                    P22 = P_HDR_OUT
                    P32 = P22
                End If

                '* CALC REGULATOR INLET PRESSURE
                If Calc_Reg("P1", CV_REG, N34, Q_IN, PG22, P32 + PATM, PATM, pb, tb, sg, TF, cpcv, 1, QX, 2, 0) = 0 Then
                    ' A zero return from Calc_Reg is treated as failure and returns -3. The
                    ' regulator is solved for its inlet PG22 from its absolute outlet pressure P32
                    ' + PATM.
                    MsgBox("Error Calculating Second Stage Regulator Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    Calc_Fail_Second = -3
                    GoTo L1010
                End If
                ' PG22 is returned as absolute and is converted back to gauge.
                PG22 -= PATM

                If P32 > P3 Then
                    NC2 = -1
                    Exit For
                End If

                '2ND STAGE SUPPLY PIPE 
                If NUM_COMP2 Then
                    ' A nonzero return from Calc_Pipe is treated as failure here (-4); the earlier
                    ' Call statements ignore the result.
                    If Calc_Pipe(EQ_34, "P1", D_SUP2, L_SUP2, E_34, R_SUP2, Q_IN, P_SUP2_IN, PG22, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        MsgBox("Error Calculating Second Stage Supply Piping Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                        Calc_Fail_Second = -4
                        GoTo L1010
                    End If
                Else
                    P_SUP2_IN = PG22
                End If

                If P_SUP2_IN > P3 Then
                    NC2 = -1
                    Exit For
                End If

                'FIRST STAGE SCRUBBER TO SECOND STAGE REGULATOR LOOP
                If Calc_Pipe(EQ_34, "P1", D_34, L_34, E_34, R_34, Q_IN, P_INT1_IN, P_SUP2_IN, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) Then
                    MsgBox("Error Calculating First Stage Intermediate Piping Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    Calc_Fail_Second = -4
                    GoTo L1010
                End If

                ' The search converges when the required upstream pressure P_INT1_IN is within
                ' P_TOL of P3.
                If (Math.Abs(P3 - P_INT1_IN)) < P_TOL Then
                    NC2 = 1 'HAVE FOUND THE SOLUTION
                    Exit For
                End If

                If P_INT1_IN > P3 Then
                    NC2 = -1
                    Exit For
                End If

                ' NC2 = 2 is set in the previous pass once the step fell below Q_TOL. This pass
                ' then accepts the first positive trial that neither overshoots nor converges.
                If NC2 = 2 Then Exit For
            End If
        Next ROW

        ' NC2 still 0 after a full sweep means no trial flow reached P3, even at QMAX, so the
        ' calculation fails with -1.
        Select Case NC2
            Case 1, 2
                GoTo L1000
            Case 0
                MsgBox("Error Calculating Regulator & Relief Valve Flow Rate Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                Calc_Fail_Second = -1
                GoTo L1010
            Case Is < 0
                '* HAVE PASSED THE SOLUTION POINT - WILL INTERPOLATE BFORE LOOPING AGAIN
                QE2 = Q_IN - G
                If QE2 < 0 Then
                    QE2 = 0
                ElseIf ROW = 0 Then
                    QE2 = 0
                End If
                ' Once G is below Q_TOL, QMAX is set to the last good flow and NC2 to 2, so the
                ' next pass finishes on that flow.
                If G < Q_TOL Then
                    NC2 = 2
                    QMAX = Q_IN - G
                Else
                    NC2 = 0
                    QMAX = Q_IN
                End If
                GoTo LOOP_CHECK
        End Select

L1000:

        ' If the relief inlet pressure at the solved flow is below the reclose pressure, the valve
        ' cycles. The inlet is then taken at B, and the intermediate pressures are recomputed from
        ' it. The main pipe uses F * KX + QMIN_2, which equals Q_IN when Q_IN >= QMIN_2.
        If PG2 < DP_RLF Then
            PG2 = B
            POPPING = 1
            If NC_EL2 Then
                If L_CTL <> 0 Then
                    Call Calc_Pipe(EL2, "P1", D_CTL, L_CTL, E2, R2, F, P_HDR_OUT, PG2, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P_HDR_OUT = PG2
                End If

                If L_HDR <> 0 Then
                    Call Calc_Pipe(EL2, "P1", D_HDR, L_HDR, E2, R2, F * KX, P22, P_HDR_OUT, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P22 = P_HDR_OUT
                End If

                Call Calc_Pipe(EL2, "P1", D2, L22, E2, R2, F * KX + QMIN_2, P32, P22, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
            Else
                P_HDR_OUT = PG2
                P22 = P_HDR_OUT
                P32 = P22
            End If
        End If

        'CALC RELIEF VALVE FLOW AT SECOND STAGE RELIEF VALVE SET PRESSURE
        Call Calc_Max_RV(PS2, PATM, CV_RLF, N_RLF, B, LP, QE2_MAX, PS, TF, sg, cpcv, ZF, EQ_56, D_STK2, L_STK2, E_56, R_STK2, Z1)
        ' Calc_Max_RV gives the capacity of one valve; multiplying by KX gives the total for all
        ' relief valves.
        QE2_MAX *= KX

        '* CALCULATE MAXIMUM VELOCITY LIMIT
        VEL_MAX = Calc_Velocity_Limit(cpcv, TF, sg, 1, 0)

        ERR_FACT_U = UNIT_LST_VELUS.Text
        VEL_FACT = Calc_Fact("VELUS", ERR_FACT_U, 0)

        ' Each segment's velocity uses its flow, its diameter and the absolute pressure at its
        ' downstream end. A zero diameter reports 0.
        If D_SUP2 Then
            VEL_2_34 = Calc_Velocity(Q_IN, D_SUP2, pb, PG22 + PATM, TF, tb, ZF, ZB, 0)
        Else
            VEL_2_34 = 0
        End If

        If D2 Then
            VEL_2_23 = Calc_Velocity(Q_IN, D2, pb, P22 + PATM, TF, tb, ZF, ZB, 0)
        Else
            VEL_2_23 = 0
        End If

        ' The intermediate velocity shown is the largest of the main pipe, header and controller
        ' velocities. VEL_2_32 starts at 0, so a missing header does not change the maximum.
        If D_HDR Then
            VEL_2_32 = Calc_Velocity(F * KX, D_HDR, pb, P_HDR_OUT + PATM, TF, tb, ZF, ZB, 0)
        End If

        If VEL_2_32 > VEL_2_23 Then VEL_2_23 = VEL_2_32
        If D_CTL Then VEL_2_32 = Calc_Velocity(F, D_CTL, pb, PG2 + PATM, TF, tb, ZF, ZB, 0)
        If VEL_2_32 > VEL_2_23 Then VEL_2_23 = VEL_2_32
        If D_STK2 Then
            VEL_2_45 = Calc_Velocity(F, D_STK2, pb, PS + PATM, TF, tb, ZF, ZB, 0)
        Else
            VEL_2_45 = 0
        End If

        ' The unit strings get a leading space for display. Because they are ByRef, the caller's
        ' QUS and PUS_3 change too.
        QUS = " " + QUS
        PUS_3 = " " & PUS_3
        PUS_B = " " & PUS_B
        PUS_A = " " & PUS_A

        ' Displayed values are internal values divided by the matching unit factor. Supply
        ' pressures use the caller's inlet units PUS_3.
        DAT_INP_SUP2.Text = Format(P_SUP2_IN / PFACT_3, DEC(10).FORMAT_STR) & PUS_3
        DAT_OUTP_SUP2.Text = Format(PG22 / PFACT_3, DEC(10).FORMAT_STR) & PUS_3
        DAT_Q_SUP2.Text = Format(Q_IN / Q_FACT, DEC(6).FORMAT_STR) & QUS

        DAT_MAXVEL_SUP2.ForeColor = Set_VB_Color(Set_Calc_Color(VEL_2_34, VEL_MAX, 0))
        DAT_MAXVEL_SUP2.Text = Format(VEL_2_34 / VEL_FACT, DEC(14).FORMAT_STR) & " " & ERR_FACT_U

        ' The regulator inlet is the supply outlet, and the intermediate inlet is the regulator
        ' outlet, so those fields reuse the text already formatted.
        DAT_INP_REG2.Text = DAT_OUTP_SUP2.Text
        DAT_OUTP_REG2.Text = Format(P32 / PFACT_A, DEC(10).FORMAT_STR) & PUS_A
        DAT_Q_REG2.Text = DAT_Q_SUP2.Text

        DAT_INP_INT2.Text = DAT_OUTP_REG2.Text
        DAT_OUTP_INT2.Text = Format(P22 / PFACT_A, DEC(10).FORMAT_STR) & PUS_A
        DAT_Q_INT2.Text = DAT_Q_SUP2.Text

        DAT_MAXVEL_INT2.ForeColor = Set_VB_Color(Set_Calc_Color(VEL_2_23, VEL_MAX, 0))
        DAT_MAXVEL_INT2.Text = Format(VEL_2_23 / VEL_FACT, DEC(14).FORMAT_STR) & " " & ERR_FACT_U

        ' The relief inlet is shown in regulator units and its outlet in relief units; the relief
        ' flow shown is per valve.
        DAT_INP_RLF2.Text = Format(PG2 / PFACT_A, DEC(10).FORMAT_STR) & PUS_A
        DAT_OUTP_RLF2.Text = Format(P_STK / PFACT_B, DEC(10).FORMAT_STR) & PUS_B
        DAT_Q_RLF2.Text = Format(F / Q_FACT, DEC(6).FORMAT_STR) & QUS

        If POPPING Then
            BUS = "Popping - "
            BUS += "The Full Open Inlet Pressure To The Relief Valve Is Less Than The Set Pressure Minus The Reset Pressure."
            BUS += "The Valve Will Cycle Open And Closed."
        Else
            BUS = "Continuously Open - "
            BUS += "The Full Open Inlet Pressure To The Relief Valve Is Greater Than The Set Pressure Minus The Reset Pressure."
            BUS += "The Valve Will Remain Open."
        End If

        ' The warning is added when the pressure across the relief valve at the solved flow is
        ' below LP.
        If PG2 - P_STK < LP Then
            BUS += " *** The Flowing Differential Across The Relief Valve Is Less Than The Specified Minimum - The Valve May Not Fully Open."
        End If

        DAT_OP_RLF2.Text = BUS
        DAT_INP_STK2.Text = DAT_OUTP_RLF2.Text
        DAT_OUTP_STK2.Text = Format(PS / PFACT_B, DEC(10).FORMAT_STR) & PUS_B
        DAT_Q_STK2.Text = DAT_Q_RLF2.Text

        DAT_MAXVEL_STK2.ForeColor = Set_VB_Color(Set_Calc_Color(VEL_2_45, VEL_MAX, 0))
        DAT_MAXVEL_STK2.Text = Format(VEL_2_45 / VEL_FACT, DEC(14).FORMAT_STR) & " " & ERR_FACT_U

        DAT_REG2.Text = Format(Q_IN / Q_FACT, DEC(6).FORMAT_STR) & QUS
        ' The relief capacity field is coloured by comparing Q2 with the total capacity QE2_MAX.
        Q2 = F * KX
        DAT_RLFV2.ForeColor = Set_VB_Color(Set_Calc_Color(Q2, QE2_MAX, 0))
        DAT_RLFV2.Text = Format(QE2_MAX / Q_FACT, DEC(6).FORMAT_STR) & QUS
        'CALCULATE DELTA-P OR % OF MAOP - REGULATOR 
        U = CVal(DAT_UP_SUP2.Text)
        ' The percentage of MAOP is the required supply inlet pressure divided by the entered MAOP
        ' U. For example, R 90 and U 100 give 90. A U of 0 or less shows a filler instead of
        ' dividing.
        R = P_SUP2_IN / PFACT_3
        DAT_UP2_MAXA.ForeColor = Set_VB_Color(Set_MAOP_Color(U, R, 1, REGCODE))
        DAT_UP2_MAXA.Text = Format(U, DEC(10).FORMAT_STR) + PUS_3
        DAT_UP2_MAXC.ForeColor = DAT_UP2_MAXA.ForeColor
        DAT_UP2_MAXC.Text = Format(R, DEC(10).FORMAT_STR) + PUS_3

        DAT_UP2_MAOP.ForeColor = DAT_UP2_MAXA.ForeColor
        If U > 0 Then
            DAT_UP2_MAOP.Text = Format(R / U * 100, DEC(35).FORMAT_STR)
        Else
            DAT_UP2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        'CALCULATE DELTA-P OR % OF MAOP - INTERMEDIATE CONTROLLER CUTOFF REGULATOR VALVE 
        U = CVal(DAT_INT2.Text)
        ' The intermediate MAOP check uses the regulator outlet pressure P32.
        R = P32 / PFACT_A
        DAT_INT2_MAXC.ForeColor = Set_VB_Color(Set_MAOP_Color(U, R, 1, REGCODE))
        DAT_INT2_MAXC.Text = Format(R, DEC(10).FORMAT_STR) + PUS_A
        DAT_INT2_MAXA.Text = Format(U, DEC(10).FORMAT_STR) + PUS_A
        DAT_INT2_MAOP.ForeColor = DAT_INT2_MAXC.ForeColor
        If U > 0 Then
            DAT_INT2_MAOP.Text = Format(R / U * 100, DEC(35).FORMAT_STR)
        Else
            DAT_INT2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        ' These ByRef parameters are reached only on success. The caller's first stage piping
        ' variables are overwritten with the second stage intermediate piping, and P3 with the
        ' header outlet pressure P22.
        D_34 = D2
        L_34 = L22
        R_34 = R2
        E_34 = E2
        EQ_34 = EL2
        P3 = P22

' This is the common exit for success and failure. It clears the error handler and sets the
' caller's VERBOSE_OK to False, so later calls skip the empty-piping prompts.
L1010:
        On Error GoTo 0
        VERBOSE_OK = False

        Exit Function

' The error handler switches off the wait state set before the search, reports the failure,
' returns -9 and resumes at the common exit.
ERR_HANDLE:
        Call Set_App_Wait(False)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
        Calc_Fail_Second = -9
        Resume L1010
    End Function

End Class
