Option Strict Off
Option Explicit On

Imports LantaNia.FNCT_GLOBAL

Partial Friend Class CalcPipePurge
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns 0 unless a code is assigned. -10 means the iteration limit was hit or no bracket was
    ''' found, -1 or -2 means Calc_Pipe failed for the pipe or stack section, and 2 means the step
    ''' shrank below Q_TOL without an exact match. After the report, -4 (pipe choked), -5 (stack
    ''' choked) and -3 (minimum velocity not met) are assigned in that order, so -3 wins when
    ''' several apply. ET returns the purge time through its ByRef parameter.
    ''' </summary>
    Function Calc_Purge_Bean_Set_Velocity(ByRef STYLE As Short, ByRef EQ As Short, ByRef D1 As Single, ByRef L1 As Single, ByRef E1 As Single, ByRef R1 As Single, ByRef TF As Single, ByRef Z1 As Single, ByRef D2 As Single, ByRef L2 As Single, ByRef E2 As Single, ByRef R2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG1 As Single, ByRef MU1 As Single, ByRef CPCV1 As Single, ByRef SG2 As Single, ByRef MU2 As Single, ByRef CPCV2 As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef P_STACK As Single, ByRef VI As Double, ByRef VF As Double, ByRef ET As Single, ByRef IGNORED As Short, ByRef STACKS As Short, ByRef DISP_EFF As Single, ByRef MARGIN_VAL As Single, ByRef SLUG_L As Single, ByRef VEL_FACT As Single, ByRef VEL_MIN As Single) As Short
        Dim P_SUPPLY, P_MID, STACK_PRESSURE, VELOCITY, SEG_VELOCITY, VEL_STACK_MAX, VEL_STACK_MIN, STRAT_VEL As Single
        Dim D_COMP As Single
        Dim MIN_FLOW, Q_MAX, Q_MIN, VOL_SLUG, INCR, Q_STEP, Q_TRIAL, VOL_INIT, MIN_RE, MAX_RE, RE_SEG As Double
        Dim UNIT_NAME, REPORT_TXT As String
        Dim UNIT_FACT, ZB_LOC, L_TEMP, SONIC_VEL_STACK, SONIC_VEL_PIPE As Single
        Dim CALC_INCREMENT As Short
        Dim MAX_V, MIN_V, V_PIPE_MIN As Single
        Dim PIPE_CHOKED, STACK_CHOKED, VEL_MIN_MET As Short
        Dim V1_CHOKE, V2_CHOKE, V_CHK As Short
        Dim MAX_PURGE_BEAN_D, MIN_PURGE_BEAN_D, MAX_VENT_BEAN_D, MIN_VENT_BEAN_D As Single
        Dim BASE_SPEED_FLAME As Single
        Dim FLOW_MATCH_TOL As Single
        If STACKS = 0 Then STACKS = 1
        ' The search needs a match within a tenth of VEL_TOL, while the final report flags a
        ' shortfall only beyond the full VEL_TOL.
        FLOW_MATCH_TOL = VEL_TOL * 0.1

        Set_App_Wait(True)
        BASE_SPEED_FLAME = 0
        ' The flame speed is calculated only when either gravity differs from both listed values;
        ' otherwise a speed of zero is reported.
        If (SG1 <> 1 And SG1 <> 0.967F) Or (SG2 <> 1 And SG2 <> 0.967F) Then BASE_SPEED_FLAME = Calc_Flame_Speed(PRP)
        ZF = 1
        ZB_LOC = 1

        MAX_PURGE_BEAN_D = 0
        ' Starts high so the first component replaces it; with an empty list the start values
        ' remain.
        MIN_PURGE_BEAN_D = 100000000.0
        STRAT_VEL = 0

        For INCR = 0 To COMP_SEG.Items.Count() - 1
            D_COMP = Get_Comp_D((COMP_SEG.Items(INCR).ToString))
            If D_COMP > MAX_PURGE_BEAN_D Then MAX_PURGE_BEAN_D = D_COMP
            If D_COMP < MIN_PURGE_BEAN_D Then MIN_PURGE_BEAN_D = D_COMP
            ' The largest stratification velocity over all segment diameters becomes the target
            ' when STYLE is 0.
            VELOCITY = Calc_Strat_Vel(2, D_COMP, SG1, MU1, SG2, MU2, PB, TB)
            If VELOCITY > STRAT_VEL Then STRAT_VEL = VELOCITY
        Next INCR

        MAX_VENT_BEAN_D = 0
        MIN_VENT_BEAN_D = 100000000.0
        For INCR = 0 To COMP_VENT.Items.Count() - 1
            D_COMP = Get_Comp_D((COMP_VENT.Items(INCR).ToString))
            If D_COMP > MAX_VENT_BEAN_D Then MAX_VENT_BEAN_D = D_COMP
            If D_COMP < MIN_VENT_BEAN_D Then MIN_VENT_BEAN_D = D_COMP
        Next INCR


        ' Any STYLE not listed leaves MIN_V at 0.
        Select Case STYLE
            Case 0
                MIN_V = STRAT_VEL
            Case 2
                MIN_V = 44
            Case 4
                MIN_V = VEL_MIN
            Case 5
                MIN_V = 3.33
        End Select

        ' PREF(1) is tested as a boolean: when nonzero, a trial that exceeds sonic speed ends the
        ' sweep so the bracket can narrow.
        V1_CHOKE = PREF(PREF_IDX_SONIC_PIPE)
        V2_CHOKE = PREF(PREF_IDX_ALLOW_EMPTY)


        SONIC_VEL_PIPE = Calc_Sonic_GPSA(CPCV1, TF, SG1)
        SONIC_VEL_STACK = Calc_Sonic_GPSA(CPCV2, TF, SG2)
        '
        '   Begin loops that iterate to an end pressure for a given velocity
        '
        CALC_INCREMENT = 0
        ' The first bracket runs from 0 to 999999999, so the first pass tests 0, about 1e8, about
        ' 2e8 and so on.
        Q_MAX = 999999999.0#
        Q_MIN = 0.0#
Ln35:
        CALC_INCREMENT = CALC_INCREMENT + 1
        If CALC_INCREMENT > MAX_ITS Then
            Calc_Purge_Bean_Set_Velocity = -10
            GoTo Ln44
        End If
        ' Splitting the bracket into ten steps gives 11 test points, both ends included.
        Q_STEP = (Q_MAX - Q_MIN) * 0.1
        V_CHK = 0
        For INCR = 0 To 10
            Q_TRIAL = Q_MIN + CSng(INCR) * Q_STEP
            ' A flow of zero gives no velocity, so that point is skipped.
            If Q_TRIAL <> 0.0# Then
                ' The narrowest vent at the outlet pressure gives the highest stack velocity.
                VEL_STACK_MAX = Calc_Velocity(Q_TRIAL, MIN_VENT_BEAN_D, PB, P_STACK + PATM, TF, TB, ZF, ZB_LOC)
                If V2_CHOKE Then
                    If VEL_STACK_MAX > SONIC_VEL_STACK Then
                        V_CHK = -2
                        GoTo Ln42
                    End If
                End If
                STACK_PRESSURE = P_STACK
                ' The order matters: the stack section solves P_MID from the outlet pressure, and
                ' the pipe section then needs that P_MID to solve P_SUPPLY.
                If Calc_Pipe(EQ, "P1", D2, L2, E2, R2, Q_TRIAL, P_MID, STACK_PRESSURE, Z1, Z1, PB, TB, TF, SG2, MU2, CPCV2, PATM, PATM, ZF, 0, SEG_VELOCITY) <> 0 Then
                    Calc_Purge_Bean_Set_Velocity = -2
                    V_CHK = -3
                    GoTo Ln42
                End If
                If Calc_Pipe(EQ, "P1", D1, L1, E1, R1, Q_TRIAL, P_SUPPLY, P_MID, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF, 0, SEG_VELOCITY) <> 0 Then
                    Calc_Purge_Bean_Set_Velocity = -1
                    V_CHK = -3
                    GoTo Ln42
                End If
                ' The narrowest purge component at the mid pressure gives the highest pipe
                ' velocity.
                MAX_V = Calc_Velocity(Q_TRIAL, MIN_PURGE_BEAN_D, PB, P_MID + PATM, TF, TB, ZF, ZB_LOC)
                If V1_CHOKE Then
                    If MAX_V > SONIC_VEL_PIPE Then
                        V_CHK = -2
                        GoTo Ln42
                    End If
                End If
                ' The widest component at the supply pressure gives the lowest pipe velocity,
                ' which is the value matched to MIN_V.
                V_PIPE_MIN = Calc_Velocity(Q_TRIAL, MAX_PURGE_BEAN_D, PB, P_SUPPLY + PATM, TF, TB, ZF, ZB_LOC)
                If Math.Abs(V_PIPE_MIN - MIN_V) < FLOW_MATCH_TOL Then
                    V_CHK = 1
                    GoTo Ln42
                ElseIf V_PIPE_MIN > MIN_V Then
                    V_CHK = -1
                    GoTo Ln42
                End If
            End If
        Next INCR
Ln42:
        Select Case V_CHK
            Case -3
                GoTo Ln44
            Case 0
                Calc_Purge_Bean_Set_Velocity = -10
                GoTo Ln44
            Case 1
                MIN_FLOW = Q_TRIAL
                GoTo Ln45
            Case -2
                GoTo Ln39
            Case -1
                GoTo Ln39
            Case Else
                GoTo Ln45
        End Select
' Once the step is below Q_TOL, the last flow tried is accepted with code 2, and V_CHK 2 falls to
' Case Else.
Ln39:
        If Q_STEP < Q_TOL Then
            Calc_Purge_Bean_Set_Velocity = 2
            MIN_FLOW = Q_TRIAL
            V_CHK = 2
            GoTo Ln42
        End If

        ' The new bracket spans from the point before the overshoot to the overshoot itself. For
        ' example, with a bracket of 0 to 1000 (step 100) and an overshoot at 400, the new bracket
        ' is 300 to 400 with a step of 10.
        Q_MIN = Q_TRIAL - Q_STEP
        Q_MAX = Q_TRIAL
        If Q_MIN < 0 Then
            Q_MIN = 0
            Q_MAX = Q_STEP
        Else
            If INCR = 0 Then Q_MIN = 0
        End If
        GoTo Ln35
Ln45:
        ' Velocities are recomputed at the accepted flow, using the pressures left by the last
        ' trial.
        V_PIPE_MIN = Calc_Velocity(MIN_FLOW, MAX_PURGE_BEAN_D, PB, P_SUPPLY + PATM, TF, TB, ZF, ZB_LOC)
        MAX_V = Calc_Velocity(MIN_FLOW, MIN_PURGE_BEAN_D, PB, P_MID + PATM, TF, TB, ZF, ZB_LOC)
        VEL_STACK_MIN = Calc_Velocity(MIN_FLOW, MAX_VENT_BEAN_D, PB, P_MID + PATM, TF, TB, ZF, ZB_LOC)
        VEL_STACK_MAX = Calc_Velocity(MIN_FLOW, MIN_VENT_BEAN_D, PB, STACK_PRESSURE + PATM, TF, TB, ZF, ZB_LOC)

        PIPE_CHOKED = 0
        If MAX_V >= SONIC_VEL_PIPE Then PIPE_CHOKED = 1
        STACK_CHOKED = 0
        If VEL_STACK_MAX >= SONIC_VEL_STACK Then STACK_CHOKED = 1
        VEL_MIN_MET = 1
        ' VEL_MIN_MET is cleared only when the lowest velocity falls short of the target by more
        ' than VEL_TOL.
        If V_PIPE_MIN < MIN_V Then
            If Math.Abs(V_PIPE_MIN - MIN_V) > VEL_TOL Then VEL_MIN_MET = 0
        End If

        MIN_RE = 10000000000000000.0#
        MAX_RE = 0
        ET = 0.0#
        For INCR = 0 To COMP_SEG.Items.Count() - 1
            D_COMP = Get_Comp_D((COMP_SEG.Items(INCR).ToString))
            ' Each segment velocity uses the average of the supply and mid pressures.
            SEG_VELOCITY = Calc_Velocity(MIN_FLOW, D_COMP, PB, Calc_Pave(P_SUPPLY + PATM, P_MID + PATM), TF, TB, ZF, ZB_LOC)
            L_TEMP = Get_Comp_L((COMP_SEG.Items(INCR).ToString))
            If SEG_VELOCITY <> 0.0# Then ET = ET + L_TEMP / SEG_VELOCITY
            RE_SEG = Calc_Re(SG1, MIN_FLOW, PB, MU1, D_COMP, TB)
            If RE_SEG < MIN_RE Then MIN_RE = RE_SEG
            If RE_SEG > MAX_RE Then MAX_RE = RE_SEG
        Next INCR
        ' The transit time is the sum of length over velocity across the segments, scaled by
        ' margin over efficiency. For example, segments of 100 and 200 at velocities 10 and 20
        ' give 20; with a margin of 1.5 and an efficiency of 0.5 this becomes 60. The result is
        ' never allowed below 1.
        ET = ET * MARGIN_VAL / DISP_EFF
        If ET < 1 Then ET = 1
        ' With no vent components, both stack velocities are reported as zero.
        If COMP_VENT.Items.Count() = 0 Then
            VEL_STACK_MIN = 0.0#
            VEL_STACK_MAX = 0.0#
        End If

        Get_Comp_Values(COMP_SEG, 97, D1, L1, R2, 0)

        ' VOL_INIT is the content volume at the vent outlet pressure. VOL_SLUG is a slug of length
        ' SLUG_L in the widest component at the supply pressure.
        VOL_INIT = Calc_Vol(D1, L1, P_STACK + PATM, TF, ZF, PB, TB, ZB_LOC)
        VOL_SLUG = Calc_Vol(MAX_PURGE_BEAN_D, SLUG_L, P_SUPPLY + PATM, TF, ZF, PB, TB, ZB_LOC)

        UNIT_NAME = UNIT_LST_VOLUS.Text
        UNIT_FACT = Calc_Fact("VOLUS", UNIT_NAME)
        REPORT_TXT = "  Volume Of Initial Content In The Pipe Segment = " & Format(VOL_INIT / UNIT_FACT, ".0") & " " & UNIT_NAME & LINEFEED
        ' The purge volume is ET times the flow, divided by 3600 and then by the unit factor.
        REPORT_TXT = REPORT_TXT & "  Volume Of Purge Medium Used = " & Format(ET * MIN_FLOW / 3600 / UNIT_FACT, ".0") & " " & UNIT_NAME & LINEFEED
        UNIT_NAME = UNIT_LST_QUS.Text
        UNIT_FACT = Calc_Fact("QUS", UNIT_NAME)
        REPORT_TXT = REPORT_TXT & "  Calculated Minimum Flow Rate = " & Format(MIN_FLOW / UNIT_FACT, "0.000") & " " & UNIT_NAME & LINEFEED

        UNIT_NAME = UNIT_LST_VELUS.Text
        UNIT_FACT = Calc_Fact("VELUS", UNIT_NAME)
        REPORT_TXT = REPORT_TXT & "  Estimated Stratification Velocity = " & Format(STRAT_VEL / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        REPORT_TXT = REPORT_TXT & "  Estimated Sonic Velocity For Pipe Section (Based On Purge Medium) = " & Format(SONIC_VEL_PIPE / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        REPORT_TXT = REPORT_TXT & "  Estimated Sonic Velocity For Stack Section (Based On Initial Contents) = " & Format(SONIC_VEL_STACK / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED

        REPORT_TXT = REPORT_TXT & "  Desired Minimum Pipe Velocity = " & Format(MIN_V / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        REPORT_TXT = REPORT_TXT & "  Calculated Minimum Pipe Velocity = " & Format(V_PIPE_MIN / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        REPORT_TXT = REPORT_TXT & "  Calculated Maximum Pipe Velocity = " & Format(MAX_V / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        If VEL_MIN_MET = 0 Then REPORT_TXT = REPORT_TXT & "*** Minimum Desired Pipe Velocity Not Meet" & LINEFEED
        If PIPE_CHOKED Then REPORT_TXT = REPORT_TXT & "*** Pipe Flow Is Choked - Velocity Limited To Sonic Velocity" & LINEFEED

        REPORT_TXT = REPORT_TXT & "  Minimum Pipe Reynolds Number = " & Format(MIN_RE, "0") & LINEFEED
        REPORT_TXT = REPORT_TXT & "  Maximum Pipe Reynolds Number = " & Format(MAX_RE, "0") & LINEFEED
        ' UNIT_FACT still holds the velocity factor here, so the flame speed is shown in velocity
        ' units.
        REPORT_TXT = REPORT_TXT & "  Estimated Flame Speed = " & Format(BASE_SPEED_FLAME / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED

        REPORT_TXT = REPORT_TXT & "  Minimum Stack Velocity = " & Format(VEL_STACK_MIN / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        REPORT_TXT = REPORT_TXT & "  Maximum Stack Velocity = " & Format(VEL_STACK_MAX / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        If STACK_CHOKED Then REPORT_TXT = REPORT_TXT & "*** Stack Flow Is Choked - Velocity Limited To Sonic Velocity" & LINEFEED

        UNIT_NAME = UNIT_LST_PUS.Text
        UNIT_FACT = Calc_Fact("PUS", UNIT_NAME)
        REPORT_TXT = REPORT_TXT & "  Vent Outlet Pressure = " & Format(P_STACK / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        REPORT_TXT = REPORT_TXT & LINEFEED
        UNIT_NAME = UNIT_LST_PUS.Text
        UNIT_FACT = Calc_Fact("PUS", UNIT_NAME)
        ' The floor of 1 applies only to the displayed supply pressure, after all calculations are
        ' done.
        If P_SUPPLY < 1 Then P_SUPPLY = 1
        REPORT_TXT = REPORT_TXT & "  Minimum Pipe Purge Supply Pressure = " & Format(P_SUPPLY / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        UNIT_NAME = UNIT_LST_TIMEUS.Text
        UNIT_FACT = Calc_Fact("TIMESUS", UNIT_NAME)
        REPORT_TXT = REPORT_TXT & "  Minimum Purge Time = " & Format(ET / UNIT_FACT, "0.00") & " " & UNIT_NAME & LINEFEED
        If SLUG_L <> 0 Then
            UNIT_NAME = UNIT_LST_VOLUS.Text
            UNIT_FACT = Calc_Fact("VOLUS", UNIT_NAME)
            REPORT_TXT = REPORT_TXT & "  Required Inert Slug Volume = " & Format(VOL_SLUG / UNIT_FACT, ".0") & " " & UNIT_NAME
        End If
        DAT_CALC.Text = REPORT_TXT
        ' Each later assignment overrides the earlier ones, so the last condition that holds sets
        ' the return code.
        If PIPE_CHOKED Then Calc_Purge_Bean_Set_Velocity = -4
        If STACK_CHOKED Then Calc_Purge_Bean_Set_Velocity = -5
        If VEL_MIN_MET = 0 Then Calc_Purge_Bean_Set_Velocity = -3
Ln44:
        Set_App_Wait(False)
    End Function
End Class
