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
        Dim P_SUPPLY, P_MID, STACK_PRESSURE, VELOCITY, SEG_VELOCITY, MAX_STACK_D, MIN_STACK_D, BEAN_SIZE_VELOCITY_MAX As Single
        Dim BEAN1 As Single
        Dim MAX_VALUE, MAX_STACK_TIP, MIN_STACK_TIP, TEST_VOLUME, INCR, VOL_STEP, VOLUME_SAVED, Q1, MIN_RE, MAX_RE, V As Double
        Dim DAT1, DAT2 As String
        Dim UNIT_FACT, V_FACT, L_TEMP, SONIC_VEL_STACK, SONIC_VEL_PIPE As Single
        Dim CALC_INCREMENT As Short
        Dim MAX_V, MIN_V, V_PIPE_MIN As Single
        Dim V1, V2, V_TEMP As Short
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
        V_FACT = 1

        MAX_PURGE_BEAN_D = 0
        ' Starts high so the first component replaces it; with an empty list the start values
        ' remain.
        MIN_PURGE_BEAN_D = 100000000.0
        BEAN_SIZE_VELOCITY_MAX = 0

        For INCR = 0 To COMP_SEG.Items.Count() - 1
            BEAN1 = Get_Comp_D((COMP_SEG.Items(INCR).ToString))
            If BEAN1 > MAX_PURGE_BEAN_D Then MAX_PURGE_BEAN_D = BEAN1
            If BEAN1 < MIN_PURGE_BEAN_D Then MIN_PURGE_BEAN_D = BEAN1
            ' The largest stratification velocity over all segment diameters becomes the target
            ' when STYLE is 0.
            VELOCITY = Calc_Strat_Vel(2, BEAN1, SG1, MU1, SG2, MU2, PB, TB)
            If VELOCITY > BEAN_SIZE_VELOCITY_MAX Then BEAN_SIZE_VELOCITY_MAX = VELOCITY
        Next INCR

        MAX_VENT_BEAN_D = 0
        MIN_VENT_BEAN_D = 100000000.0
        For INCR = 0 To COMP_VENT.Items.Count() - 1
            BEAN1 = Get_Comp_D((COMP_VENT.Items(INCR).ToString))
            If BEAN1 > MAX_VENT_BEAN_D Then MAX_VENT_BEAN_D = BEAN1
            If BEAN1 < MIN_VENT_BEAN_D Then MIN_VENT_BEAN_D = BEAN1
        Next INCR


        ' Any STYLE not listed leaves MIN_V at 0.
        Select Case STYLE
            Case 0
                MIN_V = BEAN_SIZE_VELOCITY_MAX
            Case 2
                MIN_V = 44
            Case 4
                MIN_V = VEL_MIN
            Case 5
                MIN_V = 3.33
        End Select

        ' PREF(1) is tested as a boolean: when nonzero, a trial that exceeds sonic speed ends the
        ' sweep so the bracket can narrow.
        V1_CHOKE = PREF(1)
        V2_CHOKE = PREF(12)


        SONIC_VEL_PIPE = Calc_Sonic_GPSA(CPCV1, TF, SG1)
        SONIC_VEL_STACK = Calc_Sonic_GPSA(CPCV2, TF, SG2)
        '
        '   Begin loops that iterate to an end pressure for a given velocity
        '
        CALC_INCREMENT = 0
        ' The first bracket runs from 0 to 999999999, so the first pass tests 0, about 1e8, about
        ' 2e8 and so on.
        MAX_STACK_TIP = 999999999.0#
        MIN_STACK_TIP = 0.0#
Ln35:
        CALC_INCREMENT = CALC_INCREMENT + 1
        If CALC_INCREMENT > MAX_ITS Then
            Calc_Purge_Bean_Set_Velocity = -10
            GoTo Ln44
        End If
        ' Splitting the bracket into ten steps gives 11 test points, both ends included.
        VOL_STEP = (MAX_STACK_TIP - MIN_STACK_TIP) * 0.1
        V_CHK = 0
        For INCR = 0 To 10
            VOLUME_SAVED = MIN_STACK_TIP + CSng(INCR) * VOL_STEP
            ' A flow of zero gives no velocity, so that point is skipped.
            If VOLUME_SAVED <> 0.0# Then
                ' The narrowest vent at the outlet pressure gives the highest stack velocity.
                MAX_STACK_D = Calc_Velocity(VOLUME_SAVED, MIN_VENT_BEAN_D, PB, P_STACK + PATM, TF, TB, ZF, V_FACT)
                If V2_CHOKE Then
                    If MAX_STACK_D > SONIC_VEL_STACK Then
                        V_CHK = -2
                        GoTo Ln42
                    End If
                End If
                STACK_PRESSURE = P_STACK
                ' The order matters: the stack section solves P_MID from the outlet pressure, and
                ' the pipe section then needs that P_MID to solve P_SUPPLY.
                If Calc_Pipe(EQ, "P1", D2, L2, E2, R2, VOLUME_SAVED, P_MID, STACK_PRESSURE, Z1, Z1, PB, TB, TF, SG2, MU2, CPCV2, PATM, PATM, ZF, 0, SEG_VELOCITY) <> 0 Then
                    Calc_Purge_Bean_Set_Velocity = -2
                    V_CHK = -3
                    GoTo Ln42
                End If
                If Calc_Pipe(EQ, "P1", D1, L1, E1, R1, VOLUME_SAVED, P_SUPPLY, P_MID, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF, 0, SEG_VELOCITY) <> 0 Then
                    Calc_Purge_Bean_Set_Velocity = -1
                    V_CHK = -3
                    GoTo Ln42
                End If
                ' The narrowest purge component at the mid pressure gives the highest pipe
                ' velocity.
                MAX_V = Calc_Velocity(VOLUME_SAVED, MIN_PURGE_BEAN_D, PB, P_MID + PATM, TF, TB, ZF, V_FACT)
                If V1_CHOKE Then
                    If MAX_V > SONIC_VEL_PIPE Then
                        V_CHK = -2
                        GoTo Ln42
                    End If
                End If
                ' The widest component at the supply pressure gives the lowest pipe velocity,
                ' which is the value matched to MIN_V.
                V_PIPE_MIN = Calc_Velocity(VOLUME_SAVED, MAX_PURGE_BEAN_D, PB, P_SUPPLY + PATM, TF, TB, ZF, V_FACT)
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
                MAX_VALUE = VOLUME_SAVED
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
        If VOL_STEP < Q_TOL Then
            Calc_Purge_Bean_Set_Velocity = 2
            MAX_VALUE = VOLUME_SAVED
            V_CHK = 2
            GoTo Ln42
        End If

        ' The new bracket spans from the point before the overshoot to the overshoot itself. For
        ' example, with a bracket of 0 to 1000 (step 100) and an overshoot at 400, the new bracket
        ' is 300 to 400 with a step of 10.
        MIN_STACK_TIP = VOLUME_SAVED - VOL_STEP
        MAX_STACK_TIP = VOLUME_SAVED
        If MIN_STACK_TIP < 0 Then
            MIN_STACK_TIP = 0
            MAX_STACK_TIP = VOL_STEP
        Else
            If INCR = 0 Then MIN_STACK_TIP = 0
        End If
        GoTo Ln35
Ln45:
        ' Velocities are recomputed at the accepted flow, using the pressures left by the last
        ' trial.
        V_PIPE_MIN = Calc_Velocity(MAX_VALUE, MAX_PURGE_BEAN_D, PB, P_SUPPLY + PATM, TF, TB, ZF, V_FACT)
        MAX_V = Calc_Velocity(MAX_VALUE, MIN_PURGE_BEAN_D, PB, P_MID + PATM, TF, TB, ZF, V_FACT)
        MIN_STACK_D = Calc_Velocity(MAX_VALUE, MAX_VENT_BEAN_D, PB, P_MID + PATM, TF, TB, ZF, V_FACT)
        MAX_STACK_D = Calc_Velocity(MAX_VALUE, MIN_VENT_BEAN_D, PB, STACK_PRESSURE + PATM, TF, TB, ZF, V_FACT)

        V1 = 0
        If MAX_V >= SONIC_VEL_PIPE Then V1 = 1
        V2 = 0
        If MAX_STACK_D >= SONIC_VEL_STACK Then V2 = 1
        V_TEMP = 1
        ' V_TEMP is cleared only when the lowest velocity falls short of the target by more than
        ' VEL_TOL.
        If V_PIPE_MIN < MIN_V Then
            If Math.Abs(V_PIPE_MIN - MIN_V) > VEL_TOL Then V_TEMP = 0
        End If

        MIN_RE = 10000000000000000.0#
        MAX_RE = 0
        ET = 0.0#
        For INCR = 0 To COMP_SEG.Items.Count() - 1
            BEAN1 = Get_Comp_D((COMP_SEG.Items(INCR).ToString))
            ' Each segment velocity uses the average of the supply and mid pressures.
            SEG_VELOCITY = Calc_Velocity(MAX_VALUE, BEAN1, PB, Calc_Pave(P_SUPPLY + PATM, P_MID + PATM), TF, TB, ZF, V_FACT)
            L_TEMP = Get_Comp_L((COMP_SEG.Items(INCR).ToString))
            If SEG_VELOCITY <> 0.0# Then ET = ET + L_TEMP / SEG_VELOCITY
            V = Calc_Re(SG1, MAX_VALUE, PB, MU1, BEAN1, TB)
            If V < MIN_RE Then MIN_RE = V
            If V > MAX_RE Then MAX_RE = V
        Next INCR
        ' The transit time is the sum of length over velocity across the segments, scaled by
        ' margin over efficiency. For example, segments of 100 and 200 at velocities 10 and 20
        ' give 20; with a margin of 1.5 and an efficiency of 0.5 this becomes 60. The result is
        ' never allowed below 1.
        ET = ET * MARGIN_VAL / DISP_EFF
        If ET < 1 Then ET = 1
        ' With no vent components, both stack velocities are reported as zero.
        If COMP_VENT.Items.Count() = 0 Then
            MIN_STACK_D = 0.0#
            MAX_STACK_D = 0.0#
        End If

        Get_Comp_Values(COMP_SEG, 97, D1, L1, R2, 0)

        ' Q1 is the content volume at the vent outlet pressure. TEST_VOLUME is a slug of length
        ' SLUG_L in the widest component at the supply pressure.
        Q1 = Calc_Vol(D1, L1, P_STACK + PATM, TF, ZF, PB, TB, V_FACT)
        TEST_VOLUME = Calc_Vol(MAX_PURGE_BEAN_D, SLUG_L, P_SUPPLY + PATM, TF, ZF, PB, TB, V_FACT)

        DAT1 = UNIT_LST_VOLUS.Text
        UNIT_FACT = Calc_Fact("VOLUS", DAT1)
        DAT2 = "  Volume Of Initial Content In The Pipe Segment = " & Format(Q1 / UNIT_FACT, ".0") & " " & DAT1 & LINEFEED
        ' The purge volume is ET times the flow, divided by 3600 and then by the unit factor.
        DAT2 = DAT2 & "  Volume Of Purge Medium Used = " & Format(ET * MAX_VALUE / 3600 / UNIT_FACT, ".0") & " " & DAT1 & LINEFEED
        DAT1 = UNIT_LST_QUS.Text
        UNIT_FACT = Calc_Fact("QUS", DAT1)
        DAT2 = DAT2 & "  Calculated Minimum Flow Rate = " & Format(MAX_VALUE / UNIT_FACT, "0.000") & " " & DAT1 & LINEFEED

        DAT1 = UNIT_LST_VELUS.Text
        UNIT_FACT = Calc_Fact("VELUS", DAT1)
        DAT2 = DAT2 & "  Estimated Stratification Velocity = " & Format(BEAN_SIZE_VELOCITY_MAX / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        DAT2 = DAT2 & "  Estimated Sonic Velocity For Pipe Section (Based On Purge Medium) = " & Format(SONIC_VEL_PIPE / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        DAT2 = DAT2 & "  Estimated Sonic Velocity For Stack Section (Based On Initial Contents) = " & Format(SONIC_VEL_STACK / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED

        DAT2 = DAT2 & "  Desired Minimum Pipe Velocity = " & Format(MIN_V / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        DAT2 = DAT2 & "  Calculated Minimum Pipe Velocity = " & Format(V_PIPE_MIN / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        DAT2 = DAT2 & "  Calculated Maximum Pipe Velocity = " & Format(MAX_V / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        If V_TEMP = 0 Then DAT2 = DAT2 & "*** Minimum Desired Pipe Velocity Not Meet" & LINEFEED
        If V1 Then DAT2 = DAT2 & "*** Pipe Flow Is Choked - Velocity Limited To Sonic Velocity" & LINEFEED

        DAT2 = DAT2 & "  Minimum Pipe Reynolds Number = " & Format(MIN_RE, "0") & LINEFEED
        DAT2 = DAT2 & "  Maximum Pipe Reynolds Number = " & Format(MAX_RE, "0") & LINEFEED
        ' UNIT_FACT still holds the velocity factor here, so the flame speed is shown in velocity
        ' units.
        DAT2 = DAT2 & "  Estimated Flame Speed = " & Format(BASE_SPEED_FLAME / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED

        DAT2 = DAT2 & "  Minimum Stack Velocity = " & Format(MIN_STACK_D / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        DAT2 = DAT2 & "  Maximum Stack Velocity = " & Format(MAX_STACK_D / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        If V2 Then DAT2 = DAT2 & "*** Stack Flow Is Choked - Velocity Limited To Sonic Velocity" & LINEFEED

        DAT1 = UNIT_LST_PUS.Text
        UNIT_FACT = Calc_Fact("PUS", DAT1)
        DAT2 = DAT2 & "  Vent Outlet Pressure = " & Format(P_STACK / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        DAT2 = DAT2 & LINEFEED
        DAT1 = UNIT_LST_PUS.Text
        UNIT_FACT = Calc_Fact("PUS", DAT1)
        ' The floor of 1 applies only to the displayed supply pressure, after all calculations are
        ' done.
        If P_SUPPLY < 1 Then P_SUPPLY = 1
        DAT2 = DAT2 & "  Minimum Pipe Purge Supply Pressure = " & Format(P_SUPPLY / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        DAT1 = UNIT_LST_TIMEUS.Text
        UNIT_FACT = Calc_Fact("TIMESUS", DAT1)
        DAT2 = DAT2 & "  Minimum Purge Time = " & Format(ET / UNIT_FACT, "0.00") & " " & DAT1 & LINEFEED
        If SLUG_L <> 0 Then
            DAT1 = UNIT_LST_VOLUS.Text
            UNIT_FACT = Calc_Fact("VOLUS", DAT1)
            DAT2 = DAT2 & "  Required Inert Slug Volume = " & Format(TEST_VOLUME / UNIT_FACT, ".0") & " " & DAT1
        End If
        DAT_CALC.Text = DAT2
        ' Each later assignment overrides the earlier ones, so the last condition that holds sets
        ' the return code.
        If V1 Then Calc_Purge_Bean_Set_Velocity = -4
        If V2 Then Calc_Purge_Bean_Set_Velocity = -5
        If V_TEMP = 0 Then Calc_Purge_Bean_Set_Velocity = -3
Ln44:
        Set_App_Wait(False)
    End Function
End Class
