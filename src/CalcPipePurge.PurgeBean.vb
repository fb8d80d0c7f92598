Imports System.Math

Partial Friend Class CalcPipePurge
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 when nothing sets a code, -1 or -7 when a Calc_Pipe call fails, -3 when no
    ''' pressure or flow solution is bracketed, and -10 when the bisection runs past 100 passes or
    ''' its step falls below Q_TOL. A later assignment can overwrite -1 or -7, because those
    ''' failures do not stop the run. STACKS, VEL_FACT, D1, L1 and ET are ByRef and are changed for
    ''' the caller.
    ''' </summary>
    Function Calc_Purge_Bean(ByRef STYLE As Short,
                         ByRef EQ As Short,
                         ByRef D1 As Single,
                         ByRef L1 As Single,
                         ByRef E1 As Single,
                         ByRef R1 As Single,
                         ByRef TF As Single,
                         ByRef Z1 As Single,
                         ByRef D2 As Single,
                         ByRef L2 As Single,
                         ByRef E2 As Single,
                         ByRef R2 As Single,
                         ByRef PB As Single,
                         ByRef TB As Single,
                         ByRef SG1 As Single,
                         ByRef MU1 As Single,
                         ByRef CPCV1 As Single,
                         ByRef SG2 As Single,
                         ByRef MU2 As Single,
                         ByRef CPCV2 As Single,
                         ByRef PATM As Single,
                         ByRef Calc_Z As Short,
                         ByRef PRP As String,
                         ByRef PO As Single,
                         ByRef VI As Double,
                         ByRef VF As Double,
                         ByRef ET As Single,
                         ByRef IGNORED As Short,
                         ByRef STACKS As Short,
                         ByRef DISP_EFF As Single,
                         ByRef MARGIN_VAL As Single,
                         ByRef SLUG_L As Single,
                         ByRef VEL_FACT As Single,
                         ByRef VEL_MIN As Single) As Short

        ' FLOW is a scratch flow used while setting the target velocity; Q_PURGE holds the solved
        ' purge flow used in every later velocity, volume and report line.
        Dim FLOW As Double,
            Q_PURGE As Double

        Dim count As Short

        ' PO_SAVE keeps the vent outlet pressure fixed, because the pipe calls and the Q_PURGE = 0
        ' test compare against it.
        Dim PO_SAVE As Single,
            P_VENT_OUT As Single,
            PS_SAVE As Single

        Dim VEL_PIPE_MAX As Single,                 'Maximum Pipe Velocity
            VEL_PIPE_MIN As Single,                 'Minimum Pipe Velocity
            STK_VEL_MIN As Single,                'Minimum Stack Velocity
            STK_VEL_Max As Single        'Maximum Stack Velocity

        Dim V_temp As Single,
            V_cr As Single           'Individual Velocity
        Dim V_PIN As Double          'Inlet Pipe Velocity

        Dim SLUG_VOL As Double       'Inert Slug Volume

        Dim UNIT_NAME As String
        Dim Unit_Fact As Single

        Dim I As Double,
            ITS As Short
        Dim Intern_Diam As Single

        Dim ZF_LOC As Single

        Dim ZB_LOC As Single,
            RE_MIN As Double,
            RE_MAX As Double

        Dim R_MIN As Single

        Dim FLM_VEL As Single

        Dim TRANS_FACT As Single

        Dim L_COMP As Single

        Dim VOL_INIT As Double

        Dim D_COMP As Single

        Dim P_START As Single

        Dim IDIAM_MAX As Single

        Dim D_SEG As Single

        Dim REP_FLAG As Short                   'Sonic Pipe Velocity Flags

        Dim ITERATION As Short

        Dim LOOPA As Short

        ' INCR_P is the supply-pressure step, Q_MIN and Q_MAX bracket the trial flow Q_TRIAL, and
        ' P_JUNCT_PIPE and P_JUNCT_VENT are the junction pressures seen from the segment side and
        ' the vent side.
        Dim INCR_P As Single,
            Q_STEP As Double,
            Q_TRIAL As Double,
            Q_MIN As Double,
            Q_MAX As Double,
            P_JUNCT_VENT As Single,
            P_JUNCT_PIPE As Single,
            LP_CALC As Short,
            LP_FLAG As Short		'Calculation Flow Flags

        Dim VENT_VEL As Single,
            SEG_VEL As Single,
            P_INLET As Single

        Dim REPORT_TXT As String

        Dim P_SUPPLY As Single,
            VEL_REQ As Single

        Dim RE_PIPE As Double

        Dim SG_LIGHT As Single, MU_LIGHT As Single
        Dim VT_LAMMAX As Single
        Dim P_PASS_START As Single

        ZB_LOC = 1

        ' Forcing at least one stack prevents a division by zero when the flow is split as Q_PURGE /
        ' STACKS. The caller's value also changes, because STACKS is ByRef.
        If STACKS = 0 Then STACKS = 1

        'Save the Outlet Pressure
        PO_SAVE = PO

        'Save the Pressure
        P_VENT_OUT = PO_SAVE

        ' Style 3 takes VEL_MIN as the starting supply pressure and ignores the velocity factor.
        ' Other styles leave P_START at 0 below, so the pressure search starts from zero gauge.
        Select Case STYLE
            Case 3
                P_SUPPLY = VEL_MIN
                VEL_FACT = 1
                PS_SAVE = P_VENT_OUT
            Case Else
                P_SUPPLY = P_VENT_OUT
                PS_SAVE = P_SUPPLY
        End Select

        LP_FLAG = 0

        'Set the Number of Possible Iterations
        ITS = MAX_ITS * 5

        ' Puts the application into a wait state; CLEAN_UP clears it, and every GoTo exit passes
        ' through that label.
        Set_App_Wait(-1)

        Dim V_sonic As Single
        ' The reported sonic velocity is the lower of the values for the two gases.
        V_sonic = Calc_Sonic_GPSA(CPCV1, TF, SG1)
        R_MIN = Calc_Sonic_GPSA(CPCV2, TF, SG2)
        If R_MIN < V_sonic Then V_sonic = R_MIN

        'Use Flame Speed Velocity Limit for Natural Gas or Air-Natural Gas Mixtures
        R_MIN = 0

        'Set Flame Speed to zero

        If SG1 <> 1 And SG1 <> 0.967F Then
            ' Flame speed stays zero only when both specific gravities are exactly 1 or 0.967;
            ' otherwise Calc_Flame_Speed(PRP) is used.
            R_MIN = Calc_Flame_Speed(PRP)
        Else
            If SG2 <> 1 And SG2 <> 0.967F Then R_MIN = Calc_Flame_Speed(PRP)
        End If

        'Select the Properties of the Lighter Gas
        If SG1 < SG2 Then
            ' The lighter gas's gravity and viscosity are kept in SG_LIGHT and MU_LIGHT, and are
            ' used for every Reynolds number in the report.
            SG_LIGHT = SG1
            MU_LIGHT = MU1
        Else
            SG_LIGHT = SG2
            MU_LIGHT = MU2
        End If

        ZF_LOC = 1

        'Set Base Z-Factor to One
        ZB_LOC = 1

        VT_LAMMAX = 0

        'Set the Default Stratification Velocity to zero

        For I = 0 To COMP_SEG.Items.Count - 1
            ' VT_LAMMAX ends as the largest stratification velocity across segments, which style 0
            ' uses as its target.
            D_SEG = Get_Comp_D(COMP_SEG.Items.Item(I).ToString)
            V_cr = Calc_Strat_Vel(2, D_SEG, SG1, MU1, SG2, MU2, PB, TB)
            If V_cr > VT_LAMMAX Then
                VT_LAMMAX = V_cr
            End If
        Next
        Intern_Diam = 0

        'Set the Default Internal Diameter

        For I = 0 To COMP_SEG.Items.Count - 1
            ' Intern_Diam becomes the largest segment diameter and is the reference diameter for
            ' the target and inlet velocities.
            D_SEG = Get_Comp_D(COMP_SEG.Items.Item(I).ToString)
            If D_SEG > Intern_Diam Then Intern_Diam = D_SEG
        Next I

        'Set the Pipeline Velocity
        P_START = 0

        ' Sets the target pipe velocity. Styles 2 and 5 use fixed values, style 4 uses VEL_MIN,
        ' and style 3 uses the velocity of the flow that the given pipe passes at the starting
        ' pressure. Styles 1, 6 and 7 get their target inside the loop.
        Select Case STYLE
            Case 0
                VEL_REQ = VT_LAMMAX
            Case 2
                VEL_REQ = 44
            Case 3          'User Diameter, Length, and Pressure
                P_START = P_SUPPLY
                ' Solves for the flow ("Q") through the segment between P_START and the outlet
                ' pressure. On failure the return code is marked -7, but the calculation
                ' continues.
                If Calc_Pipe(EQ, "Q", D1, L1, E1, R2, FLOW,
                     P_START, P_VENT_OUT, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM,
                     ZF_LOC, 0, 0, 0, 0, 0, Nothing) <> 0 Then Calc_Purge_Bean = -7
                VEL_REQ = Calc_Velocity(FLOW, Intern_Diam, PB, P_START + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)

            Case 4          'Minimum Velocity for Pipeline
                VEL_REQ = VEL_MIN

            Case 5
                VEL_REQ = 3.33
        End Select

INPUT_LP:
        Do
            'Reset Increment Variable
            INCR_P = 100
            ' P_PASS_START records the start pressure of this pass, so that the result can be
            ' compared against it afterwards.
            P_PASS_START = P_START

            '*** Set Pipeline State of Velocity
            Select Case STYLE
                Case 1, 6, 7
                    '*** Input Absolute Surface Roughness

                    Select Case STYLE
                        Case 1
                            ' Styles 1, 6 and 7 differ only in the critical Reynolds number. That
                            ' number is converted to a flow with Calc_Re_Q and then to a velocity
                            ' at the current start pressure.
                            RE_MIN = Calc_Re_Critical(Intern_Diam, R1)
                        Case 6
                            RE_MIN = 4000     'Use a Critical Reynolds Number Limit
                        Case 7
                            'Calculate NPS Reynolds Number
                            TRANS_FACT = 4 * Log10(3.7 * Intern_Diam / R2)
                            ' Equals (3.7·D/R2)·1.4·4·log10(3.7·D/R2), with a floor of 4000. For D
                            ' = 12 and R2 = 0.0018 the ratio is about 24667, TRANS_FACT is about
                            ' 17.57, and RE_MIN is about 606,700.
                            RE_MIN = (10 ^ (TRANS_FACT / 4)) * 1.4 * TRANS_FACT
                            If RE_MIN < 4000 Then RE_MIN = 4000
                    End Select

                    'Calculate Velocity for Pipe Exit Conditions
                    FLOW = Calc_Re_Q(SG1, RE_MIN, PB, MU1, Intern_Diam, TB)
                    VEL_REQ = Calc_Velocity(FLOW, Intern_Diam, PB, P_PASS_START + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                    FLM_VEL = VEL_REQ

                Case 3
                    If Calc_Pipe(EQ, "Q", D1, L1, E1, R2, FLOW,
                           P_PASS_START, P_VENT_OUT, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM,
                           ZF_LOC, 0, 0, 0, 0, 0, Nothing) <> 0 Then Calc_Purge_Bean = -7
                    VEL_REQ = Calc_Velocity(FLOW, Intern_Diam, PB, P_PASS_START + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)

            End Select

            ITERATION = 0

            ' Scales the target by VEL_FACT; style 3 forced that factor to 1 above.
            VEL_REQ *= VEL_FACT

FIND_DELTA_P:
            P_SUPPLY = P_START
            ITERATION += 1
            ' Steps the supply pressure in 11 steps of INCR_P from P_START. For example, P_START = 0
            ' and INCR_P = 100 test 0, 100, …, 1000.
            For I = 0 To 10
                P_SUPPLY = P_START + I * INCR_P
                ' A supply pressure equal to the outlet pressure gives no driving pressure
                ' difference, so the flow is taken as zero.
                If P_SUPPLY = PO_SAVE Then
                    Q_PURGE = 0
                Else

                    LOOPA = 0
                    ' Starts a wide flow bracket. Each pass splits it into ten steps, for example
                    ' a first step of about 1e8.
                    Q_MAX = 999999999
                    Q_MIN = 0
                    LP_CALC = 0
                    Do
                        LOOPA = LOOPA + 1
                        If LOOPA > 100 Then
                            Calc_Purge_Bean = -10
                            GoTo CLEAN_UP
                        End If

                        Q_STEP = (Q_MAX - Q_MIN) * 0.1
                        For count = 0 To 10
                            Q_TRIAL = Q_MIN + count * Q_STEP

                            If Q_TRIAL <> 0 Then

                                ' Segment pipe: given the supply pressure and trial flow Q_TRIAL,
                                ' returns the downstream junction pressure P_JUNCT_PIPE.
                                If Calc_Pipe(EQ, "P2", D1, L1, E1, R1, Q_TRIAL,
                                P_SUPPLY, P_JUNCT_PIPE, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM,
                                ZF_LOC, 0, SEG_VEL, 0, 0, 0, Nothing) <> 0 Then Calc_Purge_Bean = -1

                                ' Vent pipe: returns the upstream pressure P_JUNCT_VENT needed to
                                ' push the same Q_TRIAL out at the outlet pressure.
                                If Calc_Pipe(EQ, "P1", D2, L2, E2, R2, Q_TRIAL, P_JUNCT_VENT, PO_SAVE, Z1, Z1, PB,
                                        TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF_LOC, 0, VENT_VEL, 0, 0, 0, Nothing) <> 0 Then Calc_Purge_Bean = -1

                                If Q_TRIAL <> 0 Then
                                    ' When the two junction pressures agree within P_TOL, Q_TRIAL is
                                    ' the flow that balances both pipes.
                                    If Abs(P_JUNCT_PIPE - P_JUNCT_VENT) < P_TOL Then
                                        LP_CALC = 1
                                        Exit For
                                    End If
                                End If
                                ' When the vent needs more pressure than the segment delivers,
                                ' Q_TRIAL is too large, so the crossing lies in the previous step.
                                If P_JUNCT_VENT > P_JUNCT_PIPE Then LP_CALC = -2 : Exit For

                            End If
                        Next count
                        ' LP_CALC 0 means no step crossed over. 1 means converged. -2 narrows the
                        ' bracket to the step just before the crossing: if Q_TRIAL = 1e8 overshoots,
                        ' the next pass searches 0 to 1e8 in steps of 1e7.
                        Select Case LP_CALC
                            Case 0          'No solution
                                GoTo EXIT_NO_SOLUTION
                            Case 1
                                Q_PURGE = Q_TRIAL
                                P_INLET = P_JUNCT_PIPE
                                'Release the Procedure
                                GoTo FLOW_LOOP
                            Case -2
                                If Q_STEP < Q_TOL Then
                                    Calc_Purge_Bean = -10
                                    GoTo CLEAN_UP
                                End If

                                Q_MIN = Q_TRIAL - Q_STEP
                                Q_MAX = Q_TRIAL

                                If Q_MIN < 0 Then
                                    Q_MIN = 0
                                    Q_MAX = Q_STEP
                                Else
                                    ' A crossing at the first step leaves no lower step, so the
                                    ' bracket restarts from zero flow.
                                    If count = 0 Then Q_MIN = 0

                                End If
                            Case Else
                                GoTo FLOW_LOOP
                        End Select
                    Loop

EXIT_NO_SOLUTION:
                    Calc_Purge_Bean = -3
                    GoTo CLEAN_UP

                End If


FLOW_LOOP:
                ' Inlet velocity of the solved flow at the trial supply pressure, in the largest
                ' segment.
                V_PIN = Calc_Velocity(Q_PURGE, Intern_Diam, PB, P_SUPPLY + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)

                '*** Set Unit Conditions for all Applications
                Select Case STYLE
                    Case 3
                        LP_FLAG = 1
                        Exit For
                    Case Else
                        System.Diagnostics.Debug.WriteLine(Str(P_SUPPLY) + Str(V_PIN) + Str(Q_PURGE))
                        '*** Check Range of Calculations - Not for Specific Pipe Calculation
                        If Abs(V_PIN - VEL_REQ) < VEL_TOL Then
                            LP_FLAG = 1
                            Exit For
                        End If

                        ' On overshoot the search backs up one step and refines tenfold. If 300
                        ' overshoots with a step of 100, the next sweep runs from 200 in steps of
                        ' 10. Once INCR_P is below P_TOL, the overshoot is accepted as flag 2 and
                        ' stepping continues.
                        If V_PIN > VEL_REQ Then	'Reset Calculation Number
                            If INCR_P < P_TOL Then
                                LP_FLAG = 2
                            Else
                                P_START = P_SUPPLY - INCR_P
                                INCR_P = INCR_P / 10
                                LP_FLAG = -1
                                Exit For
                            End If
                        End If

                End Select
            Next I

            ' Flag 0 means the sweep ended without reaching the target. Flags 1 and 2 restart the
            ' outer loop when the found pressure differs from that pass's start pressure by more
            ' than P_TOL, so the target can be recomputed. Flag -1 refines at most 10 times before
            ' falling through with the current values.
            Select Case LP_FLAG
                Case 0          'Flag = 0 if no Solution Found
                    Calc_Purge_Bean = -3
                    GoTo CLEAN_UP

                Case 1, 2
                    Select Case STYLE
                        Case 1, 6, 7
                            '*** Reset Starting and Ending Pressures, and Pressure Increments
                            If Abs(P_PASS_START - P_SUPPLY) > P_TOL Then
                                P_START = P_SUPPLY
                                GoTo INPUT_LP
                            End If
                        Case 3
                            '*** Reset Staring and Ending Pressures, and Pressure Increments for Specific Pipe
                            If Abs(P_PASS_START - P_SUPPLY) > P_TOL Then GoTo INPUT_LP
                    End Select


                Case -1
                    If ITERATION < 10 Then GoTo FIND_DELTA_P

            End Select

            Exit Do
        Loop

VOL_CALCS:
        '****************************************
        'Calculate the Minimum and Maximum Pipe Velocities
        VEL_PIPE_MAX = 0
        VEL_PIPE_MIN = 9999999
        RE_MIN = 1.0E+16
        RE_MAX = 0

        ET = 0
        ' For each segment, velocity is lowest at the supply pressure and highest at the junction
        ' pressure P_INLET, because the same standard flow occupies more volume at lower absolute
        ' pressure.
        For I = 0 To COMP_SEG.Items.Count - 1
            D_COMP = Get_Comp_D(COMP_SEG.Items.Item(I).ToString)

            '*** Calculate the Minimum Pipe Velocity
            V_temp = Calc_Velocity(Q_PURGE, D_COMP, PB, P_SUPPLY + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
            If V_temp < VEL_PIPE_MIN Then VEL_PIPE_MIN = V_temp

            '*** Calculate the Maximum Pipe Velocity
            V_temp = Calc_Velocity(Q_PURGE, D_COMP, PB, P_INLET + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
            If V_temp > VEL_PIPE_MAX Then VEL_PIPE_MAX = V_temp

            '*** Calculate Pipe Purge Time
            V_temp = Calc_Velocity(Q_PURGE, D_COMP, PB, Calc_Pave(P_SUPPLY + PATM, P_INLET + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)

            ' Purge time sums length over velocity at the average of the two absolute pressures. A
            ' segment with zero velocity adds nothing.
            L_COMP = Get_Comp_L(COMP_SEG.Items.Item(I).ToString)

            'Kazakov Equation
            If V_temp <> 0 Then ET = ET + L_COMP / V_temp

            '*** Calculate the Minimum and Maximum Reynolds Number in the Pipe
            RE_PIPE = Calc_Re(SG_LIGHT, Q_PURGE, PB, MU_LIGHT, D_COMP, TB)

            If RE_PIPE < RE_MIN Then RE_MIN = RE_PIPE
            If RE_PIPE > RE_MAX Then RE_MAX = RE_PIPE
        Next I

        ' Each stack carries Q_PURGE / STACKS. Stack velocity is lowest at P_INLET and highest at
        ' the outlet pressure. The Reynolds numbers still use the full flow.
        If COMP_VENT.Items.Count <> 0 Then
            '****************************************
            'Calculate the Minimum and Maximum Stack Velocities
            STK_VEL_MIN = 9999999
            STK_VEL_Max = 0

            For I = 0 To COMP_VENT.Items.Count - 1
                D_COMP = Get_Comp_D(COMP_VENT.Items.Item(I).ToString)

                '*** Calculate the Minimum Stack Velocity
                V_temp = Calc_Velocity(Q_PURGE / STACKS, D_COMP, PB, P_INLET + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                ' STK_VEL_MIN starts at 9999999 so that the first stack sets the minimum.
                If V_temp < STK_VEL_MIN Then STK_VEL_MIN = V_temp

                V_temp = Calc_Velocity(Q_PURGE / STACKS, D_COMP, PB, PO_SAVE + PATM, TF, TB, ZF_LOC, ZB_LOC, 0)
                If V_temp > STK_VEL_Max Then STK_VEL_Max = V_temp


                '*** Calculate the Minimum and Maximum Reynolds Number in the Pipe
                RE_PIPE = Calc_Re(SG_LIGHT, Q_PURGE, PB, MU_LIGHT, D_COMP, TB)

                If RE_PIPE < RE_MIN Then RE_MIN = RE_PIPE
                If RE_PIPE > RE_MAX Then RE_MAX = RE_PIPE
            Next I
        Else
            'Vent considered to be open
            STK_VEL_MIN = 0
            STK_VEL_Max = 0
        End If

        ' D1 and L1 are passed by reference here, and then give the initial content volume at the
        ' outlet pressure.
        Call Get_Comp_Values(COMP_SEG, 97, D1, L1, R2, 0, 0, 0, 0)
        '*** Calculate the Segment Initial Volume
        VOL_INIT = Calc_Vol(D1, L1, PO_SAVE + PATM, TF, ZF_LOC, PB, TB, ZB_LOC)

        '*** Calculate the Purge Time
        '*** Modified from Kazakov Equation by Adding Safety Margin
        ET = ET * MARGIN_VAL / DISP_EFF

        'Set Minimum Purge Time
        If ET < 1 Then ET = 1

        'Find Maximum Diameter
        IDIAM_MAX = 0
        ' Reuses D1 as scratch to find the largest segment diameter. The slug volume is that
        ' diameter over SLUG_L at the supply pressure.
        For I = 0 To COMP_SEG.Items.Count - 1
            D1 = Get_Comp_D(COMP_SEG.Items.Item(I).ToString)
            If D1 > IDIAM_MAX Then IDIAM_MAX = D1
        Next
        '*** Calculate the Size of the Slug
        SLUG_VOL = Calc_Vol(IDIAM_MAX, SLUG_L, P_SUPPLY + PATM, TF, ZF_LOC, PB, TB, ZB_LOC)

        ' Each report value is divided by the factor for the unit chosen in its combo box.
        UNIT_NAME = UNIT_LST_VOLUS.Text
        Unit_Fact = Calc_Fact(("VOLUS"), UNIT_NAME, 0)

        ' Purge medium volume is ET·Q_PURGE/3600 before unit conversion. For example, ET = 240 and
        ' Q_PURGE = 9000 give 600.
        REPORT_TXT = "" & "  Volume Of Initial Content In The Pipe Segment = " & Format((VOL_INIT / Unit_Fact), ".0") & Chr(32) & (UNIT_NAME) & LINEFEED & "  Volume Of Purge Medium Used = " & Format(((ET * Q_PURGE) / 3600) / Unit_Fact, ".0") & Chr(32) & (UNIT_NAME) & LINEFEED & LINEFEED

        UNIT_NAME = UNIT_LST_QUS.Text
        Unit_Fact = Calc_Fact("QUS", UNIT_NAME, 0)

        ' Styles 3 and 4 report the flow as calculated; the others report it as the minimum
        ' required.
        Select Case STYLE
            Case 3, 4
                REPORT_TXT += "  Calculated Flow Rate = " & Format((Q_PURGE) / Unit_Fact, "0.000") & " " & (UNIT_NAME) & LINEFEED & LINEFEED
            Case Else
                REPORT_TXT += "  Required Minimum Flow Rate = " & Format((Q_PURGE) / Unit_Fact, "0.000") & " " & (UNIT_NAME) & LINEFEED & LINEFEED
        End Select

        UNIT_NAME = UNIT_LST_VELUS.Text

        'Find Minimum Pipe Velocity Depending Upon Application
        Unit_Fact = Calc_Fact(("VELUS"), UNIT_NAME, 0)
        ' The velocity label depends on how the target was chosen. Styles 1 and 7 print FLM_VEL,
        ' while the others print the target VEL_REQ.
        Select Case STYLE
            Case 1, 7
                REPORT_TXT += "  Minimum Velocity For Critical Reynolds Number = " & Format((FLM_VEL) / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED
            Case 2
                REPORT_TXT += "  Minimum Allowed Velocity = " & Format((VEL_REQ) / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED
            Case Else
                REPORT_TXT += "  Desired Minimum Velocity = " & Format((VEL_REQ) / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED
        End Select

        REPORT_TXT += LINEFEED
        REPORT_TXT += "  Estimated Stratification Velocity = " & Format((VT_LAMMAX) / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED
        REPORT_TXT += "  Estimated Sonic Velocity = " & Format((V_sonic) / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED & LINEFEED

        'Calculate Pipe Velocities
        REPORT_TXT += "  Minimum Pipe Velocity = " & Format(VEL_PIPE_MIN / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED
        REPORT_TXT += "  Maximum Pipe Velocity = " & Format(VEL_PIPE_MAX / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED

        Select Case REP_FLAG
            Case 1, 3
                REPORT_TXT += "*** Pipe Velocity Limited To Sonic Velocity" & LINEFEED
        End Select

        REPORT_TXT += LINEFEED

        REPORT_TXT += "  Minimum Reynolds Number = " & Format(RE_MIN, "0") & LINEFEED
        REPORT_TXT += "  Maximum Reynolds Number = " & Format(RE_MAX, "0") & LINEFEED
        REPORT_TXT += LINEFEED


        REPORT_TXT += "  Estimated Flame Speed = " & Format(R_MIN / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED

        'Calculate Stack Velocities
        REPORT_TXT += "  Minimum Stack Velocity = " & Format(STK_VEL_MIN / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED
        REPORT_TXT += "  Maximum Stack Velocity = " & Format(STK_VEL_Max / Unit_Fact, "0.0") & " " & (UNIT_NAME) & LINEFEED
        If REP_FLAG > 1 Then REPORT_TXT += "*** Stack Velocity Limited To Sonic Velocity" & LINEFEED

PRESSURE_CALCS:
        UNIT_NAME = UNIT_LST_PUS.Text
        Unit_Fact = Calc_Fact(("PUS"), UNIT_NAME, 0)

        REPORT_TXT += LINEFEED & "  Vent Outlet Pressure = " & Format((PO_SAVE) / Unit_Fact, "0.00") & " " & (UNIT_NAME) & LINEFEED

        REPORT_TXT += LINEFEED

        UNIT_NAME = UNIT_LST_PUS.Text
        Unit_Fact = Calc_Fact(("PUS"), UNIT_NAME, 0)

        ' The reported supply pressure is held to at least 1 in pressure units before conversion.
        If P_SUPPLY < 1 Then
            P_SUPPLY = 1
        End If

        ' Style 3 omits the supply-pressure line, because that pressure was an input.
        Select Case STYLE
            Case 3
            Case Else
                REPORT_TXT += "  Minimum Pipe Purge Supply Pressure = " & Format((P_SUPPLY) / Unit_Fact, "0.00") & " " & (UNIT_NAME) & LINEFEED & LINEFEED
        End Select


        '***Print Estimated Time to Purge the Pipe Segments
        UNIT_NAME = UNIT_LST_TIMEUS.Text
        Unit_Fact = Calc_Fact(("TIMESUS"), UNIT_NAME, 0)

        REPORT_TXT += "  Minimum Purge Time = " & Format((ET) / Unit_Fact, "0.00") & " " & (UNIT_NAME) & LINEFEED & LINEFEED

        'Calculate Required Inert Slug Volume (No Slug Volume Used = 0.0)
        If SLUG_L <> 0.0# Then
            UNIT_NAME = UNIT_LST_VOLUS.Text
            Unit_Fact = Calc_Fact(("VOLUS"), UNIT_NAME, 0)

            REPORT_TXT += "  Required Inert Slug Volume = " & Format((SLUG_VOL) / Unit_Fact, ".0") & " " & (UNIT_NAME)
        End If

        ' The full report replaces the text box contents in one assignment, after all the lines
        ' have been built.
        DAT_CALC.Text = REPORT_TXT

        Select Case REP_FLAG
            Case 1
                Calc_Purge_Bean = -4
            Case 2
                Calc_Purge_Bean = -5
            Case 3
                Calc_Purge_Bean = -6
        End Select

' Every exit path passes through here, so the wait state set at the start is cleared before
' returning.
CLEAN_UP:
        Set_App_Wait(0)
        Return Calc_Purge_Bean

    End Function

End Class
