Imports System.Math
Partial Friend Class CalcPipePurge
    Inherits System.Windows.Forms.Form

    'Calculations-------------------------------------------------------


    ''' <summary>
    ''' Returns the stratification velocity for diameter D, chosen by METHOD. A METHOD value other
    ''' than 0, 1 or 2 falls through the empty Case Else and leaves the function at its default of
    ''' 0. PB and TB are accepted but not used by any branch.
    ''' </summary>
    Public Function Calc_Strat_Vel(ByRef METHOD As Short, ByRef D As Single, ByRef SG1 As Single, ByRef MU1 As Single, ByRef SG2 As Single, ByRef MU2 As Single, ByRef PB As Single, ByRef TB As Single) As Single
        Dim VR1 As Single
        Select Case METHOD
            Case 0
                ' METHOD 0 ignores all inputs and returns a fixed value.
                Calc_Strat_Vel = 3.33
            Case 1
                ' The gravity of the first gas picks the table. With SG1 = 0.6 the first table is
                ' used. Each Case Is <= picks the first band at or above D, so D = 7 gives 2.5,
                ' and any D above 46 gives 6.
                If SG1 < (5 / 8) Then
                    Select Case D
                        Case Is <= 2
                            Calc_Strat_Vel = 8.0#
                        Case Is <= 4
                            Calc_Strat_Vel = 3.5
                        Case Is <= 6
                            Calc_Strat_Vel = 2.1
                        Case Is <= 8
                            Calc_Strat_Vel = 2.5
                        Case Is <= 10
                            Calc_Strat_Vel = 2.8
                        Case Is <= 12
                            Calc_Strat_Vel = 3
                        Case Is <= 14
                            Calc_Strat_Vel = 3.3
                        Case Is <= 16
                            Calc_Strat_Vel = 3.5
                        Case Is <= 18
                            Calc_Strat_Vel = 3.7
                        Case Is <= 20
                            Calc_Strat_Vel = 3.9
                        Case Is <= 22
                            Calc_Strat_Vel = 4.1
                        Case Is <= 24
                            Calc_Strat_Vel = 4.4
                        Case Is <= 26
                            Calc_Strat_Vel = 4.5
                        Case Is <= 28
                            Calc_Strat_Vel = 4.6
                        Case Is <= 30
                            Calc_Strat_Vel = 4.8
                        Case Is <= 32
                            Calc_Strat_Vel = 4.9
                        Case Is <= 34
                            Calc_Strat_Vel = 5.1
                        Case Is <= 36
                            Calc_Strat_Vel = 5.3
                        Case Is <= 38
                            Calc_Strat_Vel = 5.4
                        Case Is <= 40
                            Calc_Strat_Vel = 5.5
                        Case Is <= 42
                            Calc_Strat_Vel = 5.6
                        Case Is <= 44
                            Calc_Strat_Vel = 5.75
                        Case Is <= 46
                            Calc_Strat_Vel = 5.9
                        Case Else
                            Calc_Strat_Vel = 6
                    End Select
                Else
                    ' Table used when SG1 is at least 5/8. D = 7 lands in the <= 8 band and gives
                    ' 1.9.
                    Select Case D
                        Case Is <= 2
                            Calc_Strat_Vel = 7.5
                        Case Is <= 4
                            Calc_Strat_Vel = 1.9
                        Case Is <= 6
                            Calc_Strat_Vel = 1.6
                        Case Is <= 8
                            Calc_Strat_Vel = 1.9
                        Case Is <= 10
                            Calc_Strat_Vel = 2.2
                        Case Is <= 12
                            Calc_Strat_Vel = 2.4
                        Case Is <= 14
                            Calc_Strat_Vel = 2.6
                        Case Is <= 16
                            Calc_Strat_Vel = 2.7
                        Case Is <= 18
                            Calc_Strat_Vel = 2.9
                        Case Is <= 20
                            Calc_Strat_Vel = 3.1
                        Case Is <= 22
                            Calc_Strat_Vel = 3.3
                        Case Is <= 24
                            Calc_Strat_Vel = 3.4
                        Case Is <= 26
                            Calc_Strat_Vel = 3.5
                        Case Is <= 28
                            Calc_Strat_Vel = 3.6
                        Case Is <= 30
                            Calc_Strat_Vel = 3.7
                        Case Is <= 32
                            Calc_Strat_Vel = 3.8
                        Case Is <= 34
                            Calc_Strat_Vel = 4
                        Case Is <= 36
                            Calc_Strat_Vel = 4.1
                        Case Is <= 38
                            Calc_Strat_Vel = 4.3
                        Case Is <= 40
                            Calc_Strat_Vel = 4.3
                        Case Is <= 42
                            Calc_Strat_Vel = 4.4
                        Case Is <= 44
                            Calc_Strat_Vel = 4.5
                        Case Is <= 46
                            Calc_Strat_Vel = 4.6
                        Case Else
                            Calc_Strat_Vel = 4.7
                    End Select
                End If
            Case 2
                ' For diameters above 5, the result depends on the gravity contrast of the two
                ' gases. Example: SG1 = 0.6, SG2 = 1, D = 12 gives 64.4*0.4/1.6 = 16.1, then
                ' 0.7*(16.1*12/12)^0.5 ≈ 2.81.
                If D > 5 Then
                    Calc_Strat_Vel = 64.4 * Abs(SG1 - SG2) / (SG1 + SG2)
                    Calc_Strat_Vel = 0.7 * (Calc_Strat_Vel * D / 12) ^ 0.5
                Else
                    If D > 0 Then
                        ' Each gas gets a value scaled by its own viscosity and gravity, and the
                        ' larger of the two is kept by the next lines.
                        Calc_Strat_Vel = 4000 * MU1 / ((SG1 / 13.334) * D / 12)
                        VR1 = 4000 * MU2 / ((SG2 / 13.334) * D / 12)
                        If VR1 > Calc_Strat_Vel Then Calc_Strat_Vel = VR1
                    Else
                        ' A zero or negative diameter returns 0 instead of dividing by zero.
                        Calc_Strat_Vel = 0
                    End If
                End If
            Case Else

        End Select

    End Function

    ''' <summary>
    ''' Any nonzero CALC_OK counts as true and repeats the full purge calculation through the button
    ''' handler. Zero clears the form instead.
    ''' </summary>
    Public Sub CK_Calc()

        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub

    ''' <summary>
    ''' Sizes a purge iteratively and writes the report to DAT_CALC. Sonic speed, flame speed and
    ''' stratification are found first. Then the ITS loop repeats until the inlet pressure (or, for
    ''' STYLE 3, the stack inlet pressure) stops changing. Each pass turns segment velocities into a
    ''' flow, then solves the stack inlet pressure P_STACK_IN from P_STACK_OUT and the inlet
    ''' pressure PIN from P_STACK_IN. Because the arguments are ByRef, the writes to STACKS,
    ''' VEL_FACT, ET, D1, L1 and R2 reach the caller.
    ''' </summary>
    Public Function Calc_Purge_Bean_Q(ByRef STYLE As Short, ByRef EQ As Short, ByRef D1 As Single, ByRef L1 As Single, ByRef E1 As Single, ByRef TF As Single, ByRef Z1 As Single, ByRef D2 As Single, ByRef L2 As Single, ByRef E2 As Single, ByRef R2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG1 As Single, ByRef MU1 As Single, ByRef CPCV1 As Single, ByRef SG2 As Single, ByRef MU2 As Single, ByRef CPCV2 As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PO As Single, ByRef VI As Double, ByRef VF As Double, ByRef ET As Single, ByRef IGNORED As Short, ByRef STACKS As Short, ByRef DISP_EFF As Single, ByRef MARGIN_VAL As Single, ByRef SLUG_L As Single, ByRef VEL_FACT As Single, ByRef VEL_MIN As Single) As Short
        Dim PRES As Short
        Dim PIN As Single
        Dim VEL As Single
        Dim q As Double
        Dim Q_FLAME As Double
        Dim CNT As Short
        Dim P_STACK_IN As Single
        Dim P_STACK_OUT As Single
        Dim VMIN As Single
        Dim ZF_LOC As Single
        Dim VEL_ALL As Single
        Dim ZB_LOC As Single
        Dim VS As Single
        Dim VOLUME As Double
        Dim PIPE_VOLUME As Double
        Dim RE_CRIT As Double
        Dim Del As Single
        Dim VEL_CRIT As Single
        Dim LEN_TOT As Single
        Dim Q_DESIGN As Double
        Dim VEL_MIN_P As Single
        Dim VEL_MIN_S As Single
        Dim VEL_MAX_P As Single
        Dim Q_SEG_MAX As Double
        Dim VEL_MIN_VENT As Single
        Dim VEL_MAX_VENT As Single
        Dim DISPLACED_MAX As Double
        Dim PIN_MIN As Single
        Dim VS_LIMITED As Short
        Dim STACK_LIMITED As Short
        Dim SLUG_VOLUME As Double
        Dim D_MAX_SEG As Single
        Dim RN As Short
        Dim FACT As Single
        Dim D As Single

        Dim S As String
        Dim TXT_UNITS As String
        Dim TXT As String
        Dim I As Double
        Dim ERR As Short

        ZB_LOC = 1
        ' Zero stacks is treated as one, so the divisions by STACKS below never divide by zero.
        ' The caller's value is also changed.
        If STACKS = 0 Then STACKS = 1

        P_STACK_OUT = PO
        P_STACK_IN = P_STACK_OUT

        ' STYLE 3 starts from an inlet pressure taken from the VEL_MIN argument and forces
        ' VEL_FACT to 1. Every other style starts with the inlet pressure equal to the stack
        ' outlet pressure PO.
        Select Case STYLE
            Case 3
                PIN = VEL_MIN
                VEL_FACT = 1
                PIN_MIN = P_STACK_IN
            Case Else
                PIN = P_STACK_IN
                PIN_MIN = PIN
        End Select

        PRES = False
        ' Caps the ITS passes at five times the global iteration limit. If the cap is reached
        ' without convergence, PRES stays 0.
        RN = FNCT_GLOBAL.MAX_ITS * 5
        ' Turns the wait state on. The method has no early exit, so every path reaches the
        ' Set_App_Wait(0) call at the end.
        Call FNCT_APP.Set_App_Wait(-1)


        'Find the minimum sonic velocity that is met by all pipes or segments---
        '-----------------------------------------------------------------------
        VS = FNCT_SOS.Calc_Sonic_GPSA(CPCV1, TF, SG1)
        VEL_ALL = FNCT_SOS.Calc_Sonic_GPSA(CPCV2, TF, SG2)
        ' VS keeps the lower sonic velocity of the two gases, so one cap serves both.
        If VEL_ALL < VS Then VS = VEL_ALL
        '-----------------------------------------------------------------------

        'Find minimum flame speed that is met by all pipes or segments---------
        '-----------------------------------------------------------------------
        VEL_ALL = 0
        ' A flame speed is computed only when one of the gravities is neither 1 nor 0.967.
        ' Otherwise VEL_ALL stays 0 and feeds Q_FLAME as such.
        If SG1 <> 1 And SG1 <> 0.967! Then
            VEL_ALL = Calc_Flame_Speed(PRP)
        Else
            If SG2 <> 1 And SG2 <> 0.967! Then
                VEL_ALL = Calc_Flame_Speed(PRP)
            End If
        End If

        'Find maximum velocity in the stack as a final limit.
        ZF_LOC = 1 : ZB_LOC = 1
        ' Converts the flame speed, times VEL_FACT, into a flow through the stack diameter at
        ' outlet pressure, or through the pipe diameter when D2 is 0. The result is multiplied by
        ' STACKS to give a total flow.
        If D2 > 0 Then
            Q_FLAME = FNCT_CALC.Calc_Velocity_Q(VEL_ALL * VEL_FACT, D2, PB, P_STACK_OUT + PATM, TF, TB, ZF_LOC, ZB_LOC) * STACKS
        Else
            Q_FLAME = FNCT_CALC.Calc_Velocity_Q(VEL_ALL * VEL_FACT, D1, PB, P_STACK_OUT + PATM, TF, TB, ZF_LOC, ZB_LOC) * STACKS
        End If
        '------------------------------------------------------------------------

        'Find the stratification velocity (VMIN) that is to be met by all
        'pipes segments
        '------------------------------------------------------------------------
        VMIN = 0
        For I = 0 To COMP_SEG.Items.Count - 1
            S = COMP_SEG.Items(I).ToString
            D = FNCT_COMP.Get_Comp_D(S)
            ' Method 2 is always used here. After the loop, VEL_CRIT still holds the last
            ' segment's value, which STYLE 0 uses as its velocity.
            VEL_CRIT = Calc_Strat_Vel(2, D, SG1, MU1, SG2, MU2, PB, TB)
            If VEL_CRIT > VMIN Then VMIN = VEL_CRIT
        Next I
        '------------------------------------------------------------------------

ITS:

        ' Counts passes through the ITS label. It is compared with RN and starts at 0.
        CNT = CNT + 1
        VOLUME = 0
        Q_SEG_MAX = 0
        VEL_MIN_S = 0
        ' The per-pass maxima are reset so that each iteration is judged only on the current PIN.
        VS_LIMITED = 0

        'Calculate the maximum pipe segment velocity and purge flow rate
        'to be used in the stack calculation.
        For I = 0 To COMP_SEG.Items.Count - 1
            S = COMP_SEG.Items(I).ToString
            D = FNCT_COMP.Get_Comp_D(S)
            ' STYLE selects how each segment's purge velocity is found. STYLE 1, 6 and 7 first
            ' pick a critical Reynolds number and derive the flow and velocity from it.
            Select Case STYLE
                Case 0
                    VEL = VEL_CRIT
                Case 1, 6, 7
                    Select Case STYLE
                        Case 1
                            RE_CRIT = Calc_Re_Critical(D, R2)
                        Case 6
                            RE_CRIT = 4000
                        Case 7
                            ' The Reynolds number rises with the ratio of D to R2 and is floored
                            ' at 4000. Example: D = 6, R2 = 0.0006 gives Del ≈ 18.27 and a
                            ' Reynolds number of about 37000*1.4*18.27 ≈ 946000.
                            Del = 4 * Log10(3.7 * D / R2)
                            RE_CRIT = 10 ^ (Del / 4) * 1.4 * Del
                            If RE_CRIT < 4000 Then RE_CRIT = 4000
                    End Select
                    q = Calc_Re_Q(SG1, RE_CRIT, PB, MU1, D, TB)
                    VEL = FNCT_CALC.Calc_Velocity(q, D, PB, PIN + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                Case 2
                    VEL = 44
                Case 3 'Single units operated one at a time.
                    ' For STYLE 3, solves the flow q through the main pipe D1 from PIN down to
                    ' P_STACK_IN. A failed solve sets ERR to -7 but the pass continues.
                    If FNCT_PIPECALC.Calc_Pipe(EQ, "Q", D1, L1, E1, R2, q, PIN, P_STACK_IN, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF_LOC, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                        ERR = -7
                    End If
                    VEL = FNCT_CALC.Calc_Velocity(q, D, PB, PIN + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                Case 4
                    VEL = VEL_MIN
                Case 5
                    VEL = 3.33
            End Select

            ' Caps any velocity above the sonic value and records a pipe limit (value 1) in
            ' VS_LIMITED.
            If VEL > VS Then
                VEL = VS
                VS_LIMITED = 1
            End If
            ' Despite its name, VEL_MIN_S keeps the largest capped segment velocity. The report
            ' prints it as the style's minimum velocity.
            If VEL > VEL_MIN_S Then VEL_MIN_S = VEL
            ' Converts the capped velocity back into a flow for this segment's diameter. Q_SEG_MAX
            ' keeps the largest flow over all segments.
            q = FNCT_CALC.Calc_Velocity_Q(VEL, D, PB, PIN + PATM, TF, TB, ZF_LOC, ZB_LOC) * VEL_FACT
            If q > Q_SEG_MAX Then Q_SEG_MAX = q

        Next I

        STACK_LIMITED = 0
        DISPLACED_MAX = Q_SEG_MAX
        ' If the flow per stack would exceed sonic velocity in the stack, the displaced flow is
        ' reduced to the flow that gives sonic velocity in D2. The value 2 is recorded as a stack
        ' limit.
        If FNCT_CALC.Calc_Velocity(Q_SEG_MAX / STACKS, D2, PB, P_STACK_OUT + PATM, TF, TB, ZF_LOC, ZB_LOC, 0) > VS Then
            q = FNCT_CALC.Calc_Velocity_Q(VS, D2, PB, P_STACK_OUT + PATM, TF, TB, ZF_LOC, ZB_LOC)
            If q < DISPLACED_MAX Then DISPLACED_MAX = q
            STACK_LIMITED = 2
        End If

        ' Combines the limits: 0 is none, 1 is pipe, 2 is stack and 3 is both. This code drives
        ' the report warnings and the ERR values at the end.
        VS_LIMITED = VS_LIMITED + STACK_LIMITED

        'Assume the flow rate for the stack from the maximum purge flow rate
        'of the complete system, and recalculate the fuel gas supply pipe pressure drop
        'so the a proper PSTACK can be back calculated.
        Q_DESIGN = Q_FLAME
        ' The design flow is the larger of the flame-speed flow Q_FLAME and the displaced flow summed
        ' over all stacks.
        If DISPLACED_MAX * STACKS > Q_DESIGN Then Q_DESIGN = DISPLACED_MAX * STACKS

        If D2 > 0 Then
            ' Back-calculates the stack inlet pressure P_STACK_IN from the outlet P_STACK_OUT at the
            ' design flow. Without a stack diameter, P_STACK_IN simply equals P_STACK_OUT.
            If FNCT_PIPECALC.Calc_Pipe(EQ, "P1", D2, L2, E2, R2, Q_DESIGN, P_STACK_IN, P_STACK_OUT, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF_LOC, 0, 0, 0, 0, 0, Nothing) <> 0 Then ERR = -1
        Else
            P_STACK_IN = P_STACK_OUT
        End If

        'Calculate the pipeline inlet pressure from the max purge flow rate
        If FNCT_PIPECALC.Calc_Pipe(EQ, "P1", D1, L1, E1, R2, Q_DESIGN, PIN, P_STACK_IN, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF_LOC, 0, 0, 0, 0, 0, Nothing) <> 0 Then
            ' A failed inlet pressure solve records -2. Iteration still continues with whatever
            ' PIN now holds.
            ERR = -2
        End If

        Select Case STYLE
            Case 3 'Sinlge units operated one at a time.
                ' STYLE 3 converges on P_STACK_IN. PIN_MIN holds the previous pass's P_STACK_IN, and the loop
                ' repeats while the change exceeds P_TOL and passes remain.
                If Abs(PIN_MIN - P_STACK_IN) > P_TOL Then
                    If CNT < RN Then
                        PIN_MIN = P_STACK_IN
                        GoTo ITS
                    End If
                Else
                    PRES = 1
                End If
            Case Else
                ' Other styles converge on PIN. On a miss, the next guess is Calc_Pave of the new
                ' and previous absolute inlet pressures, which damps oscillation between passes.
                If Not Abs(PIN_MIN - PIN) > P_TOL Then
                    PRES = 1
                ElseIf CNT < RN Then
                    PIN = FNCT_CALC.Calc_Pave(PIN + PATM, PIN_MIN + PATM) - PATM
                    PIN_MIN = PIN
                    GoTo ITS
                End If
        End Select

        ' No convergence within RN passes gives ERR -3, and no report is written.
        If PRES = 0 Then
            ERR = -3
        Else
            'Find display velocity range for all pipeline segments----------------------------
            VEL_MAX_P = 0
            ' Sentinels, so that the first segment sets both the minimum and the maximum.
            VEL_MIN_P = 9999999
            ' ET accumulates the time the design flow takes to cross each segment.
            ET = 0
            'Calculate the flowing pressures, Pin- Pstack, include the higher velocity
            'resulting from the intentional tie-in, and the velocities for all
            'pipe segments.
            '------------------------------------------------------------------------
            For I = 0 To COMP_SEG.Items.Count - 1
                S = COMP_SEG.Items(I).ToString
                D = FNCT_COMP.Get_Comp_D(S)

                '============================================================
                VEL = FNCT_CALC.Calc_Velocity(Q_DESIGN, D, PB, PIN + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                If VEL < VEL_MIN_P Then VEL_MIN_P = VEL
                VEL = FNCT_CALC.Calc_Velocity(Q_DESIGN, D, PB, P_STACK_IN + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                If VEL > VEL_MAX_P Then VEL_MAX_P = VEL
                '============================================================
                VEL = FNCT_CALC.Calc_Velocity(Q_DESIGN, D, PB, FNCT_CALC.Calc_Pave(PIN + PATM, P_STACK_IN + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
                S = COMP_SEG.Items(I).ToString
                LEN_TOT = FNCT_COMP.Get_Comp_L(S)

                ' Each segment adds its length over its velocity at average pressure. Lengths 100
                ' and 50 at velocities 10 and 5 give ET = 20. Zero velocities are skipped.
                If VEL <> 0 Then ET += LEN_TOT / VEL
            Next I
            'Calculate the actual purge time

            'The display velocity range is determined by assuming the maximum flow
            'rate of all pipelines is evenly divided between the stacks.  This allows
            'the temporary MinDisplay and MaxDisplay to be set to this average value,
            'and then calculated accurately by the calc_velocity routine.  A more
            'exact method would be to calculate the flow rate of each stack based on its
            'pressure drop.

            'Find display velocity range for all vent pipe segments--------------------
            If COMP_VENT.Items.Count <> 0 Then

                VEL_MIN_VENT = 9999999
                VEL_MAX_VENT = 0
                For I = 0 To COMP_VENT.Items.Count - 1
                    S = COMP_VENT.Items(I).ToString
                    D = FNCT_COMP.Get_Comp_D(S)

                    ' The design flow is split evenly across stacks. The minimum is taken at P_STACK_IN
                    ' and the maximum at P_STACK_OUT.
                    VEL = FNCT_CALC.Calc_Velocity(Q_DESIGN / STACKS, D, PB, P_STACK_IN + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                    If VEL < VEL_MIN_VENT Then VEL_MIN_VENT = VEL
                    VEL = FNCT_CALC.Calc_Velocity(Q_DESIGN / STACKS, D, PB, P_STACK_OUT + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                    If VEL > VEL_MAX_VENT Then VEL_MAX_VENT = VEL

                Next I
            Else
                ' With no vent segments, both stack velocities are reported as 0.
                VEL_MIN_VENT = 0 : VEL_MAX_VENT = 0
            End If
            '---------------------------------------------------------------------------

            '===========================================================================
            'Modifications for Release 6.0ddb

            Call Get_Comp_Values(COMP_SEG, 97, D1, L1, R2, 0, 0, 0, 0)
            ' The initial content volume uses the D1 and L1 that Get_Comp_Values just wrote, at
            ' outlet pressure. These writes also reach the caller.
            PIPE_VOLUME = Calc_Vol(D1, L1, P_STACK_OUT + PATM, TF, ZF_LOC, PB, TB, ZB_LOC)
            ' Scales the transit time by margin over displacement efficiency. ET = 20, MARGIN_VAL
            ' = 1.5 and DISP_EFF = 0.75 give 40. The result is floored at 1.
            ET = ET * MARGIN_VAL / DISP_EFF
            If ET < 1 Then ET = 1
            ' The slug volume is based on the widest segment over length SLUG_L at inlet pressure.
            D_MAX_SEG = 0
            For I = 0 To COMP_SEG.Items.Count - 1
                D1 = FNCT_COMP.Get_Comp_D(COMP_SEG.Items(I).ToString)
                If D1 > D_MAX_SEG Then D_MAX_SEG = D1
            Next I

            SLUG_VOLUME = Calc_Vol(D_MAX_SEG, SLUG_L, PIN + PATM, TF, ZF_LOC, PB, TB, ZB_LOC)
            S = UNIT_LST_VOLUS.Text
            TXT_UNITS = "VOLUS"
            ' Internal values are divided by the factor for the unit chosen in each list. This
            ' pattern repeats for every unit group below.
            FACT = FNCT_CALCFACT.Calc_Fact(TXT_UNITS, S, 0)
            TXT = "  Volume Of Initial Content In The Pipe Segment = " _
                            & Format$(PIPE_VOLUME / FACT, ".0") & " " & S & LINEFEED
            ' The purge medium volume is the purge time times the design flow, with the flow
            ' divided by 3600 before the unit factor.
            TXT = TXT & "  Volume Of Purge Medium Used = " _
                            & Format$(ET * Q_DESIGN / 3600 / FACT, ".0") & " " _
                            & S & LINEFEED & LINEFEED
            'Modifications for Release 6.0ddb
            '===========================================================================

            S = UNIT_LST_QUS.Text
            TXT_UNITS = "QUS"
            FACT = FNCT_CALCFACT.Calc_Fact(TXT_UNITS, S, 0)

            ' STYLE 3 prints no flow line, STYLE 4 labels the flow as calculated, and every other
            ' style labels it as a required minimum.
            Select Case STYLE
                Case 3
                Case 4
                    TXT = TXT _
                    & "  Calculated Flow Rate = " _
                    & Format$(Q_DESIGN / FACT, "0.000") & " " & S & LINEFEED & LINEFEED
                Case Else
                    TXT = TXT _
                    & "  Required Minimum Flow Rate = " _
                    & Format$(Q_DESIGN / FACT, "0.000") & " " & S & LINEFEED & LINEFEED
            End Select

            S = UNIT_LST_VELUS.Text
            TXT_UNITS = "VELUS"
            FACT = FNCT_CALCFACT.Calc_Fact(TXT_UNITS, S, 0)

            ' Only STYLE 1, 2, 4 and 7 report the style velocity. The stratification and sonic
            ' lines below are printed for every style.
            Select Case STYLE
                Case 1, 7
                    TXT = TXT _
                    & "  Minimum Velocity For Critical Reynolds Number = " _
                    & Format$(VEL_MIN_S / FACT, "0.0") & " " & S & LINEFEED

                Case 2
                    TXT = TXT _
                    & "  Minimum Allowed Velocity = " _
                    & Format$(VEL_MIN_S / FACT, "0.0") & " " & S & LINEFEED
                Case 4
                    TXT = TXT _
                    & "  Desired Minimum Velocity = " _
                    & Format$(VEL_MIN_S / FACT, "0.0") & " " & S & LINEFEED
            End Select
            TXT = TXT & LINEFEED _
                            & "  Estimated Stratification Velocity = " _
                            & Format$(VMIN / FACT, "0.0") & " " & S & LINEFEED

            TXT = TXT _
                            & "  Estimated Sonic Velocity = " _
                            & Format$(VS / FACT, "0.0") & " " & S & LINEFEED _
                            & LINEFEED

            TXT = TXT _
            & "  Minimum Pipe Velocity = " _
            & Format$(VEL_MIN_P / FACT, "0.0") & " " & S & LINEFEED
            TXT = TXT _
            & "  Maximum Pipe Velocity = " _
            & Format$(VEL_MAX_P / FACT, "0.0") & " " & S & LINEFEED

            ' Codes 1 and 3 include the pipe limit, and codes above 1 include the stack limit.
            Select Case VS_LIMITED
                Case 1, 3
                    TXT = TXT _
                    & "*** Pipe Velocity Limited To Sonic Velocity" & LINEFEED
            End Select

            TXT = TXT & LINEFEED

            TXT = TXT _
            & "  Estimated Flame Speed = " _
            & Format$(VEL_ALL / FACT, "0.0") & " " & S & LINEFEED
            TXT = TXT _
            & "  Minimum Stack Velocity = " _
            & Format$(VEL_MIN_VENT / FACT, "0.0") & " " & S & LINEFEED
            TXT = TXT _
            & "  Maximum Stack Velocity = " _
            & Format$(VEL_MAX_VENT / FACT, "0.0") & " " & S & LINEFEED

            If VS_LIMITED > 1 Then
                TXT = TXT & "*** Stack Velocity Limited To Sonic Velocity" & LINEFEED

            End If
            '---------------------------------------------------------------------------
            S = UNIT_LST_PUS.Text
            TXT_UNITS = "PUS"
            FACT = FNCT_CALCFACT.Calc_Fact(TXT_UNITS, S, 0)

            TXT = TXT & LINEFEED _
            & "Stack Inlet Pressure = " _
            & Format$(P_STACK_IN / FACT, "0.00") & " " & S & LINEFEED
            TXT = TXT _
            & "Stack Outlet Pressure = " _
            & Format$(P_STACK_OUT / FACT, "0.00") & " " & S & LINEFEED
            TXT = TXT & LINEFEED

            S = UNIT_LST_PUS.Text
            TXT_UNITS = "PUS"
            FACT = FNCT_CALCFACT.Calc_Fact(TXT_UNITS, S, 0)

            ' Only the displayed supply pressure is affected, since the slug volume has already
            ' used PIN.
            If PIN < 1 Then PIN = 1

            ' STYLE 3 omits the supply pressure, because PIN was an input there.
            Select Case STYLE
                Case 3 'Sinlge units operated one at a time.
                Case Else
                    TXT = TXT & "  Minimum Pipe Purge Supply Pressure = " _
                    & Format$(PIN / FACT, "0.00") & " " & S & LINEFEED & LINEFEED
            End Select

            S = UNIT_LST_TIMEUS.Text
            TXT_UNITS = "TIMESUS"
            FACT = FNCT_CALCFACT.Calc_Fact(TXT_UNITS, S, 0)
            TXT = TXT & "  Minimum Purge Time = " _
                            & Format$(ET / FACT, "0.00") & " " & S _
                            & LINEFEED & LINEFEED
            '===========================================================================
            'Modifications for Release 6.0ddb

            If Not SLUG_L = 0 Then
                ' The slug line appears only when a slug length was given.
                S = UNIT_LST_VOLUS.Text
                TXT_UNITS = "VOLUS"
                FACT = FNCT_CALCFACT.Calc_Fact(TXT_UNITS, S, 0)
                TXT = TXT & "  Required Inert Slug Volume = " _
                        & Format$(SLUG_VOLUME / FACT, ".0") & " " & S _
                        & LINEFEED
            End If

            'Modifications for Release 6.0ddb
            '===========================================================================
            DAT_CALC.Text = TXT

            ' Sonic limits set ERR to -4, -5 or -6 for the pipe, stack and both cases. This
            ' overwrites any earlier -1, -2 or -7.
            Select Case VS_LIMITED
                Case 1
                    ERR = -4
                Case 2
                    ERR = -5
                Case 3
                    ERR = -6
            End Select
        End If

        ' Ends the wait state set at the start.
        Call FNCT_APP.Set_App_Wait(0)
        Calc_Purge_Bean_Q = ERR

    End Function

End Class
