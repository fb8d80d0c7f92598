''' <summary>
''' Pipe-flow solvers for the supported equation indices. They share one pattern: set an
''' exponent on diameter (N_EXP), an exponent on the pressure-to-length ratio (M_EXP) and a
''' constant (CNST) for the equation, then rearrange Q = CNST·F·(ΔP/L)^M·D^N·E to isolate
''' whichever variable CALC_VAR names, writing the answer back through the ByRef argument.
''' </summary>
Module FNCT_PIPECALC

    ''' <summary>
    ''' Equation index 60 is routed by Calc_Pipe to Eq_General_DP, which has its own case for
    ''' it.
    ''' </summary>
    Public Const eq_idx_renouard_lp As Int16 = 60

    ''' <summary>
    ''' Solves the squared-pressure form with an elevation correction. The flow law is Q =
    ''' CNST·F·(PTEST/H_2)^M_EXP·D^N_EXP·E, where PTEST is the difference of squared absolute
    ''' pressures and H_2 is the elevation-adjusted length. All arguments are ByRef, so only the
    ''' argument named by CALC_VAR, plus VEL and VEL_CALC, should be read as results. VEL_CALC
    ''' holds the sonic-limited flow for P1/P2 and the downstream pressure actually used for Q.
    ''' </summary>
    Public Sub Eq_General_DP2(ByRef CALC_VAR As String, ByRef EQ As Int16, ByRef D As Single, ByRef L As Single, ByRef E As Single, ByRef R As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef Z1 As Single, ByRef Z2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef V As Single, ByRef CPCV As Single, ByRef P1_ATM As Single, ByRef P2_ATM As Single, ByRef ZF As Single, ByRef VEL As Single, ByRef VEL_CALC As Double)

        Dim DX As Single
        Dim D1 As Single
        Dim D_NEW As Int16
        Dim OF2 As Single
        Dim CNST As Double
        Dim EXP1 As Single
        Dim N_EXP As Single
        Dim M_EXP As Single
        ' F is the friction or transmission factor. Equations that never reset it keep 1, so
        ' it drops out of the product. Otherwise it is the seed value handed to Calc_Friction.
        Dim F As Single = 1
        ' Q_KNOWN 0 means F is computed once. With 2, F is recomputed each pass only when
        ' solving for D. With 1, F is iterated when solving for D or for Q, because F then
        ' depends on the unknown.
        Dim Q_KNOWN As Int16 = 0
        ' PFact stays 1 here. It is passed to every velocity helper and also enters the case
        ' 21 constant.
        Dim PFact As Single = 1.0#
        ' These start at the inputs so the final velocity calculation uses the given P2 and Q,
        ' unless a branch below replaces them.
        Dim P2_ATTEMPT As Single = P2
        Dim Q_RESULT As Double = Q

        Dim PTEST As Single
        Dim H_2 As Single
        Dim iDIr As Int16
        Dim ITS As Int16
        Dim int1 As Double
        Dim isValid As Boolean
        Dim Vel_P2 As Single
        Dim Vel_P1 As Single
        Dim Q_ATTEMPT As Double
        Dim P1_ATTEMPT As Single
        Dim DQ_ATTEMPT As Single
        Dim SSS As Single

        ' SSS is the sonic velocity from CPCV, TF and SG. It is the velocity ceiling applied
        ' wherever PREF(1) is set.
        SSS = FNCT_SOS.Calc_Sonic_GPSA(CPCV, TF, SG)

        ' Each case fixes N_EXP, M_EXP and CNST for its equation. An F of 14 or 14.7519 here
        ' is only a starting guess for the friction iteration. Most constants scale with TB/PB
        ' and divide by (SG·TF·ZF)^M_EXP.
        Select Case EQ

            Case 10

                N_EXP = 2.5#
                M_EXP = 0.5
                CNST = 117.38 * TB / (PB * ((SG * TF * ZF) ^ M_EXP))

                F = 14.0#
                Q_KNOWN = 2

            Case 9

                N_EXP = 2.5#
                M_EXP = 0.5
                CNST = 117.38 * TB / (PB * ((SG * TF * ZF) ^ M_EXP))

                F = 14.0#
                Q_KNOWN = 1

            Case 8

                N_EXP = 2.584
                M_EXP = 0.5
                CNST = 1902.73 * TB / (PB * ((SG * TF * ZF) ^ M_EXP))

            Case 14

                N_EXP = 2.5#
                M_EXP = 0.5

                CNST = 117.38 * TB / (PB * ((SG * TF * ZF) ^ M_EXP))

                F = 14.0#
                Q_KNOWN = 1

            Case 17

                N_EXP = 2.5
                M_EXP = 0.5
                ' This constant depends on SG alone, so base conditions, TF and ZF do not
                ' affect case 17.
                CNST = 2419.7 / (SG ^ M_EXP)

            Case 38

                N_EXP = 2.625#
                M_EXP = 0.541

                CNST = 741.2 * TB / (PB * (V ^ 0.08223) * ((SG ^ 0.848 * TF * ZF) ^ M_EXP))

            Case 19, 31

                N_EXP = 2.5#
                M_EXP = 0.5

                CNST = 117.3 * TB / (PB * ((SG * TF * ZF) ^ M_EXP))

                ' 14.7519 equals the constant term of the Calc_Friction polynomial for cases
                ' 19 and 31. That is its value when log10(Re) = 5, so the iteration starts
                ' near a typical answer.
                F = 14.7519#
                Q_KNOWN = 1

            Case 1

                N_EXP = 2.667#
                M_EXP = 0.556

                ' The viscosity argument V enters the constant for cases 1, 15, 21, 33 and 38,
                ' so these results change with viscosity even though F stays 1.
                CNST = 664 * TB / (PB * (SG ^ 0.4448) * (V ^ 0.1111) * ((TF * ZF) ^ M_EXP))

            Case 33

                N_EXP = 2.623
                M_EXP = 0.541

                CNST = 2237 / (((0.00354 * SG * TF * ((V / (0.000672 * SG)) ^ 0.152)) * ZF) ^ M_EXP)

            Case 15

                N_EXP = 2.725
                M_EXP = 0.575

                CNST = 493.7 * TB / (PB * (SG ^ 0.425) * (V ^ 0.15) * ((TF * ZF) ^ M_EXP))

            Case 13

                N_EXP = 2.5#
                M_EXP = 0.5

                CNST = 1492.8 * TB / (PB * ((TF * SG * ZF) ^ M_EXP))
                F = 14.0#
                Q_KNOWN = 2

            Case 6

                N_EXP = 2.6182
                M_EXP = 0.5392

                CNST = 1846.7 * (TB ^ 1.0788) / ((PB ^ 1.0788) * (SG ^ 0.46) * ((TF * ZF) ^ M_EXP))

            Case 7

                N_EXP = 2.53
                M_EXP = 0.51

                CNST = 2431 * (TB ^ 1.02) / ((PB ^ 1.02) * (SG ^ 0.49) * ((TF * ZF) ^ M_EXP))

            Case 3

                N_EXP = 2.5#
                M_EXP = 0.5

                CNST = 2209 * TB / (PB * ((SG * TF * ZF) ^ M_EXP))

                F = 14.0#
                Q_KNOWN = 2

            Case 4

                N_EXP = 2.667
                M_EXP = 0.5

                CNST = 1312.5 * TB / (PB * ((TF * ZF * SG) ^ M_EXP))

            Case 21

                N_EXP = 2.6247
                M_EXP = 0.5407

                ' PFact is 1 here, so the trailing factor reduces to ZF^M_EXP.
                CNST = 739.92 * TB / (PB * (V ^ 0.08218) * ((SG ^ 0.848 * TF) ^ M_EXP)) * ((ZF / PFact) ^ M_EXP)

            Case 23

                N_EXP = 2.6247
                M_EXP = 0.5407

                ' This constant is purely numeric and ignores gas properties and base
                ' conditions.
                CNST = 18.93 ^ 2.6246719160104988 * 1.6396455530029534 ^ M_EXP

            Case Else

                ' An unrecognised index returns at once, leaving every ByRef argument, VEL and
                ' VEL_CALC untouched.
                Exit Sub

        End Select

        'SET UNCONVERTED Z2-Z1 TO FT AND USE WITH CORRECTION FACTOR IN EXPON. TERM
        DX = 0.0375 * SG * (Z2 - Z1) / (TF * ZF)

        ' EXP1 is e^DX. When both ends are at the same elevation, DX = 0 and EXP1 = 1, and
        ' every formula below reduces to the level-pipe form.
        EXP1 = Math.Exp(DX)

        ' The absolute value keeps the driving term positive even if the pressures are
        ' reversed. For example, P1 = 100 and P2 = 50 with 14.7 atmospheric on a level line
        ' give 114.7² − 64.7² = 13156.09 − 4186.09 = 8970.
        PTEST = Math.Abs((((P1 + P1_ATM) ^ 2) - EXP1 * ((P2 + P2_ATM) ^ 2)))

        ' H_2 = (e^DX − 1)·L/DX, whose limit as DX approaches 0 is L. The branch avoids
        ' dividing by zero on level lines. For example, DX = 0.1 gives H_2 ≈ 1.0517·L.
        If DX = 0 Then
            H_2 = L
        Else
            H_2 = (EXP1 - 1) * L / DX
        End If

        ' F is prepared from the input values here. Q with Q_KNOWN = 1 iterates F later. D
        ' starts from the seed F and refines it inside its loop. R back-calculates F, so it
        ' needs no prior value.
        Select Case CALC_VAR
            Case "Q"
                If Q_KNOWN = 1 Then
                    'FRICTION FACTOR IS CALCULATED IN THE ITERATION BELOW
                Else
                    F = Calc_Friction(EQ, SG, Q, PB, V, D, TB, R, F)
                End If

            Case "D", "R"
            Case Else
                F = Calc_Friction(EQ, SG, Q, PB, V, D, TB, R, F)
        End Select

        ' Each branch rearranges the same flow law for the variable named by CALC_VAR.
        Select Case CALC_VAR
            Case "D"

                VEL_CALC = 0.0#

                Vel_P2 = 0

                ' A nonzero VEL is the allowed maximum velocity. Calc_Velocity_D returns the
                ' diameter at which Q reaches VEL at the downstream absolute pressure, and
                ' that diameter becomes a floor.
                If VEL <> 0 Then
                    Vel_P2 = FNCT_CALC.Calc_Velocity_D(Q, VEL, PB, (P2 + P2_ATM), TF, TB, ZF, PFact)
                    If Vel_P2 > D Then
                        D = Vel_P2
                    End If
                End If

                ' The rearranged law gives D = (Q·H_2^M/(CNST·F·PTEST^M·E))^(1/N). For Q_KNOWN
                ' = 0 one pass suffices. Otherwise F is recomputed from the new D until D
                ' changes by less than D_TOL or D_NEW exceeds MAX_ITS. D1 starts at 0, so the
                ' first pass never stops on tolerance.
                While True
                    If E > 0 And PTEST > 0 Then
                        D = ((Q * (H_2 ^ M_EXP) / (CNST * F * (PTEST ^ M_EXP) * E)) ^ (1 / N_EXP))
                    Else
                        ' 9999999 is the no-solution value. Returning here also skips the
                        ' velocity floors and the final velocity update.
                        D = 9999999.0#
                        Exit Sub
                    End If
                    If Q_KNOWN = 0 Then
                        Exit While
                    End If

                    If (Math.Abs(D - D1) < FNCT_GLOBAL.D_TOL Or D_NEW > FNCT_GLOBAL.MAX_ITS) Then
                        Exit While
                    End If

                    F = Calc_Friction(EQ, SG, Q, PB, V, D, TB, R, F)
                    D_NEW = D_NEW + 1
                    D1 = D

                End While

                ' The loop overwrote any floor applied above, so the velocity-limited diameter
                ' is enforced again after iteration.
                If Vel_P2 > D Then
                    D = Vel_P2
                End If

                ' With PREF(1) set and the sonic speed below the allowed velocity, the
                ' diameter that keeps the flow at sonic speed becomes the floor instead.
                If PREF(PREF_IDX_SONIC_PIPE) Then
                    If SSS < VEL Then
                        Vel_P2 = FNCT_CALC.Calc_Velocity_D(Q, SSS, PB, (P2 + P2_ATM), TF, TB, ZF, PFact)
                        If Vel_P2 > D Then
                            D = Vel_P2
                        End If
                    End If
                End If

            Case "E"

                ' Efficiency is the ratio of the given flow to the flow the law predicts at E
                ' = 1.
                If PTEST > 0 And D > 0 And CNST > 0 And F > 0 Then
                    E = (Q * (H_2 ^ M_EXP) / (CNST * F * (PTEST ^ M_EXP) * (D ^ N_EXP)))
                Else
                    E = 9999999.0#
                End If

            Case "L"

                ' The law is inverted for the effective length H_2, then the elevation
                ' adjustment is undone with L = H_2·DX/(EXP1 − 1). On level lines L = H_2.
                If Q > 0 Then
                    H_2 = ((CNST * F * (PTEST ^ M_EXP) * (D ^ N_EXP) * E / Q) ^ (1 / M_EXP))
                    If DX <> 0 Then
                        L = H_2 * DX / (EXP1 - 1)
                    Else
                        L = H_2
                    End If

                Else
                    L = 9999999.0#
                End If

            Case "P1"

                ' With PREF(1) set, the flow used is the smaller of Q and the flow that
                ' reaches sonic speed through D at the downstream pressure. P1 then follows
                ' from P1abs² = P2abs²·EXP1 + PTEST.
                If E > 0 And D > 0 And CNST > 0 And F > 0 Then
                    Q_RESULT = Q
                    If PREF(PREF_IDX_SONIC_PIPE) Then
                        Q_RESULT = FNCT_CALC.Calc_Velocity_Q(SSS, D, PB, (P2 + P2_ATM), TF, TB, ZF, PFact)
                        If Q_RESULT > Q Then
                            Q_RESULT = Q
                        End If
                    End If
                    PTEST = (Q_RESULT * (H_2 ^ M_EXP) / (CNST * F * (D ^ N_EXP) * E)) ^ (1 / M_EXP)
                    P1 = ((((P2 + P2_ATM) ^ 2) * EXP1 + PTEST) ^ 0.5) - P1_ATM
                Else
                    ' Without positive E, D, CNST and F, no drop is applied and P1 is set to
                    ' P2.
                    P1 = P2
                End If

                ' VEL_CALC reports the flow actually used, which is lower than Q when the
                ' sonic cap applied.
                VEL_CALC = Q_RESULT

            Case "P2"

                Q_RESULT = Q

                ' P2abs² = (P1abs² − PTEST)/EXP1. A non-positive result clamps P2 to zero
                ' absolute, which is −P2_ATM in gauge terms.
                If E > 0 And D > 0 Then
                    PTEST = (((Q * (H_2 ^ M_EXP) / (CNST * F * (D ^ N_EXP) * E)) ^ (1 / M_EXP)))
                    P2 = ((((P1 + P1_ATM) ^ 2) - PTEST) / EXP1)
                    If P2 > 0 Then
                        P2 = (P2 ^ 0.5) - P2_ATM
                    Else
                        P2 = -P2_ATM
                    End If

                    ' Calc_Velocity_P gives the pressure at which flow Q through D moves at
                    ' sonic speed. If the computed P2 is below it, the flow would exceed sonic
                    ' speed, so the code searches for the flow at which the two pressures
                    ' meet.
                    If PREF(PREF_IDX_SONIC_PIPE) Then
                        Vel_P1 = FNCT_CALC.Calc_Velocity_P(Q, D, PB, SSS, TF, TB, ZF, PFact)
                        If Vel_P1 > (P2 + P2_ATM) Then

                            ' The search tries 11 flows from Q_ATTEMPT in steps of int1. For
                            ' example, with Q = 1000, the trials are 0, 100, … 1000. If 700
                            ' first falls below the sonic pressure, the range restarts at 600
                            ' with step 10, narrowing tenfold each round.
                            ITS = 0
                            Q_ATTEMPT = 0.0#
                            int1 = Q / 10

                            While True

                                For iDIr = 0 To 10

                                    Q_RESULT = Q_ATTEMPT + iDIr * int1
                                    PTEST = (((Q_RESULT * (H_2 ^ M_EXP) / (CNST * F * (D ^ N_EXP) * E)) ^ (1 / M_EXP)))
                                    P2 = ((((P1 + P1_ATM) ^ 2) - PTEST) / EXP1)
                                    If P2 > 0 Then
                                        P2 = (P2 ^ 0.5) - P2_ATM
                                    Else
                                        P2 = -P2_ATM
                                    End If
                                    Vel_P1 = FNCT_CALC.Calc_Velocity_P(Q_RESULT, D, PB, SSS, TF, TB, ZF, PFact)
                                    ' A trial is accepted when the downstream absolute
                                    ' pressure is within P_TOL of the sonic pressure for that
                                    ' flow.
                                    isValid = Math.Abs((P2 + P2_ATM) - Vel_P1) < FNCT_GLOBAL.P_TOL
                                    If (isValid) Then
                                        'Got Valid Answer
                                        ITS = 1
                                        Exit For
                                    Else
                                        'Keep Testing
                                        If (P2 + P2_ATM) < Vel_P1 Then
                                            'Last Value Is correct if less than zero
                                            ITS = -1
                                            Q_ATTEMPT = Q_RESULT - int1
                                            int1 = (Q_RESULT - Q_ATTEMPT) / 10
                                            Exit For
                                        End If
                                        'LOOP AGAIN
                                    End If
                                Next
                                ' ITS −1 jumps to the label at the end of the loop body, so
                                ' the next round starts with the narrowed range. ITS 0 means
                                ' no trial crossed the sonic pressure, and the flow result is
                                ' zeroed.
                                If ITS = -1 Then
                                    GoTo RETESTAGAIN
                                ElseIf ITS = 0 Then
                                    'ERROR
                                    Q_RESULT = 0
                                End If
                                Exit While
RETESTAGAIN:
                                'Loop Again
                            End While
                        End If
                    End If
                Else
                    P2 = P1
                End If

                ' VEL_CALC returns the flow after the sonic search. P2_ATTEMPT takes the
                ' solved P2 so the final velocity uses it.
                VEL_CALC = Q_RESULT

                P2_ATTEMPT = P2

            Case "Q"

                ' Q is cleared because it is rewritten every pass. The iteration tracks the
                ' previous pass in OF2.
                Q = 0

                P2_ATTEMPT = P2

                While True
                    If H_2 > 0 Then
                        ' A non-positive H_2 cannot occur for a positive length, so it is
                        ' treated as no solution. The sentinel is returned and the final
                        ' velocity step is skipped.
                        Q_RESULT = CNST * F * ((PTEST / H_2) ^ M_EXP) * (D ^ N_EXP) * E
                    Else
                        Q = 9999999.0#
                        Exit Sub
                    End If

                    'CHECK VEL AND IF SONIC, ADJUST P2 TO MATCH
                    Vel_P2 = P2_ATTEMPT + P2_ATM
                    ' The velocity is evaluated at the downstream absolute pressure, where gas
                    ' density is lowest and velocity highest.
                    VEL = Calc_Velocity(Q_RESULT, D, PB, Vel_P2, TF, TB, ZF, PFact)

                    If PREF(PREF_IDX_SONIC_PIPE) Then
                        ' If the velocity exceeds sonic speed, the downstream pressure is
                        ' raised from 0 in steps of P1/10. Each trial recomputes PTEST and
                        ' flow. Raising P2 both lowers flow and densifies the gas, so velocity
                        ' falls. When it drops below SSS, the search steps back one step and
                        ' refines the step tenfold.
                        If VEL > SSS Then
                            ITS = 0
                            P1_ATTEMPT = 0.0#
                            DQ_ATTEMPT = P1 / 10

                            While True

                                For iDIr = 0 To 10

                                    P2_ATTEMPT = P1_ATTEMPT + iDIr * DQ_ATTEMPT
                                    ' PTEST must be recomputed for each trial P2, because the
                                    ' driving term depends on it.
                                    PTEST = Math.Abs((((P1 + P1_ATM) ^ 2) - EXP1 * ((P2_ATTEMPT + P2_ATM) ^ 2)))

                                    Q_RESULT = CNST * F * ((PTEST / H_2) ^ M_EXP) * (D ^ N_EXP) * E
                                    Vel_P2 = P2_ATTEMPT + P2_ATM
                                    VEL = Calc_Velocity(Q_RESULT, D, PB, Vel_P2, TF, TB, ZF, PFact)

                                    isValid = Math.Abs(VEL - SSS) < FNCT_GLOBAL.VEL_TOL
                                    If (isValid) Then
                                        'Got Valid Answer
                                        ITS = 1
                                        Exit For
                                    Else
                                        'Keep Testing
                                        If VEL < SSS Then
                                            'Last Value Is correct if less than zero
                                            ITS = -1
                                            P1_ATTEMPT = P2_ATTEMPT - DQ_ATTEMPT
                                            DQ_ATTEMPT = (P2_ATTEMPT - P1_ATTEMPT) / 10
                                            Exit For
                                        End If
                                        'LOOP AGAIN
                                    End If
                                Next
                                '======================================================================
                                'DETERMINE NEXT LOOP STEP
                                If ITS = -1 Then
                                    'STEP BACK AND RETEST
                                ElseIf ITS = 0 Then
                                    'ERROR?
                                    P2_ATTEMPT = 0
                                    Exit While
                                Else
                                    'STOP SEARCHING - BEST VALUE IS PASSED BACK
                                    Exit While
                                End If

                                'IF NOT STOPPING - CONTINUE SEARCHING

                            End While

                        End If
                    End If
                    ' VEL_CALC carries the gauge downstream pressure used. It equals P2 unless
                    ' the sonic search raised it.
                    VEL_CALC = P2_ATTEMPT

                    Q = Q_RESULT

                    ' Only Q_KNOWN = 1 re-evaluates friction against the computed flow. It
                    ' stops when the flow changes by less than Q_TOL or the pass count exceeds
                    ' MAX_ITS. OF2 starts at 0, so at least two passes run.
                    If Q_KNOWN <> 1 Then Exit While

                    If Math.Abs(Q_RESULT - OF2) < FNCT_GLOBAL.Q_TOL Then
                        Q = Q_RESULT
                        Exit While
                    End If
                    If D_NEW > FNCT_GLOBAL.MAX_ITS Then
                        Q = Q_RESULT
                        Exit While
                    End If

                    ' F is recomputed from the new flow, and the sonic search reruns on the
                    ' next pass with that F.
                    F = Calc_Friction(EQ, SG, Q_RESULT, PB, V, D, TB, R, F)
                    D_NEW = D_NEW + 1
                    OF2 = Q_RESULT

                End While

            Case "R"

                Dim RE As Single

                ' F is back-calculated from the law using L rather than H_2. The
                ' equation-specific friction relation is then inverted for roughness. Other
                ' equation indices leave R unchanged.
                F = (Q / ((D ^ N_EXP) * E * CNST)) * ((L / PTEST) ^ M_EXP)

                Select Case EQ

                    Case 14

                        RE = Calc_Re(SG, Q, PB, V, D, TB)

                        ' At Re ≤ 2000 roughness has no effect on this friction relation, so R
                        ' is reported as 0.
                        If RE <= 2000 Then
                            R = 0
                            Exit Sub
                        Else
                            ' This inverts the relation of Calc_Friction case 14, F =
                            ' −4·log10(R/(3.7D) + 1.255·F/Re). Solving gives R =
                            ' 3.7D·(10^(−F/4) − 1.255·F/Re), and 2.51/2 equals 1.255.
                            R = 3.7 * D * (10 ^ (-F * 0.25) - 2.51 * F / (2 * RE))
                        End If

                        ' A negative result means the required F is unreachable even for a
                        ' smooth pipe, so roughness is clamped to 0.
                        If R < 0 Then R = 0

                    Case 10

                        ' This inverts Calc_Friction case 10, F = 4·log10(3.7D/R), giving R =
                        ' 3.7D/10^(F/4). For example, F = 19.48 with D = 12 gives about
                        ' 0.0006.
                        R = 3.7 * D / (10 ^ (0.25 * F))

                End Select
        End Select

        ' The reported velocity is taken at the downstream absolute pressure using the result
        ' flow. When PREF(1) is set, SSS is also passed to the helper.
        Vel_P2 = P2_ATTEMPT + P2_ATM

        If PREF(PREF_IDX_SONIC_PIPE) Then
            VEL = Calc_Velocity(Q_RESULT, D, PB, Vel_P2, TF, TB, ZF, PFact, SSS)
        Else
            VEL = Calc_Velocity(Q_RESULT, D, PB, Vel_P2, TF, TB, ZF, PFact)
        End If

    End Sub

    ''' <summary>
    ''' Dispatcher that routes an equation index to one of three solvers and, if CALC_TEMP is
    ''' set, runs the temperature calculation afterwards. It returns 0 on success and −1 for an
    ''' unknown index or a power-equation failure. MU is passed on as the viscosity argument V.
    ''' </summary>
    Public Function Calc_Pipe(ByRef EQ As Int16, ByRef CALC_VAR As String, ByRef D As Single, ByRef L As Single, ByRef E As Single, ByRef R As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef Z1 As Single, ByRef Z2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef MU As Single, ByRef CPCV As Single, ByRef P1A As Single, ByRef P2A As Single, ByRef ZF As Single, ByRef CALC_TEMP As Int16, Optional ByRef VEL As Single = 0, Optional ByRef P2_CALC As Double = 0, Optional ByRef T1 As Single = 0, Optional ByRef T2 As Single = 0, Optional ByRef CALCFORM As CalcPipeFlow = Nothing) As Int16

        Dim T1_NEW As Single
        Dim T1_CALC As Single
        Dim T2_CALC As Single

        'FOR T-CALCS
        Dim I As Short
        Dim ITS As Short
        Dim DX As Single
        Dim L_CALC As Single
        Dim DX_CALC As Single
        Dim XE As Single
        Dim ARW_CNT As Single
        Dim Z_CALC As Single
        Dim N_EXP As Single
        Dim DL As Single
        Dim T2_NEW As Single
        'FOR T-CALCS

        Dim CALC_T_STATUS As Int16

        'SETUP T-CALCS - IF NEEDED

        If (CALC_TEMP) Then
            ' T1_NEW keeps the inlet temperature passed in.
            T1_NEW = T1
            If CALCFORM IsNot Nothing Then
                ' The form supplies the state of the temperature march and may replace
                ' CALC_TEMP. A zero result disables the temperature pass below.
                CALC_TEMP = CALCFORM.Get_T_Vars(I, ITS, DX, L_CALC, DX_CALC, XE, ARW_CNT, Z_CALC, N_EXP, DL, T2_NEW)
            End If
            CALC_T_STATUS = 0
        End If

        Dim EQ_Status As Int16

        EQ_Status = 0

        Select Case EQ
            ' These indices use the squared-pressure solver with elevation correction.
            Case 1, 3, 4, 6, 7, 8, 9, 10, 13, 14, 15, 17, 19, 21, 23, 31, 33, 38

                FNCT_PIPECALC.Eq_General_DP2(CALC_VAR, EQ, D, L, E, R, Q, P1, P2, Z1, Z2, PB, TB, TF, SG, MU, CPCV, P1A, P2A, ZF, VEL, P2_CALC)

            ' These indices use the linear pressure-difference solver, which takes no
            ' elevation term.
            Case 2, 16, 18, 22, 27, 32, 34, 37, eq_idx_renouard_lp

                Eq_General_DP(CALC_VAR, EQ, D, L, E, R, Q, P1, P2, P1A, P2A, Z1, Z2, PB, TB, TF, SG, MU, CPCV, VEL, P2_CALC)

            Case 20
                Eq_Power_DP(CALC_VAR, EQ, D, L, E, R, Q, P1, P2, P1A, P2A, Z1, Z2, PB, TB, TF, SG, MU, CPCV, VEL, P2_CALC)
                ' The power solver sets VEL to −1 when it cannot solve. That is converted to a
                ' −1 status, and the temperature pass is skipped.
                If VEL = -1 Then
                    VEL = 0
                    EQ_Status = -1
                    GoTo AllDone
                End If
            Case Else
                EQ_Status = -1
                GoTo AllDone
        End Select

        ' Temperatures run only after a successful hydraulic solve, using absolute pressures
        ' and the flow narrowed to Single. Locals carry T1 and T2 so the results are written
        ' back only after the call.
        If (CALC_TEMP) Then
            T1_CALC = T1
            T2_CALC = T2
            FNCT_CALC_T.Calc_Pipe_T(CALC_T_STATUS, I, ITS, CSng(Q), D, L, P1 + P1A, P2 + P2A, T1_CALC, T2_CALC, PB, TB, P1A, P2A, ZF, SG, CPCV, L_CALC, DX_CALC, XE, ARW_CNT, Z_CALC, N_EXP, DL, T2_NEW)
            T1 = T1_CALC
            T2 = T2_CALC
        End If

AllDone:

        Return EQ_Status

    End Function


    ''' <summary>
    ''' Returns the friction or transmission factor for an equation index from the Reynolds
    ''' number, diameter and roughness. F is the seed for iterative forms. Indices without a
    ''' case return 1, which makes F neutral in the flow law.
    ''' </summary>
    Public Function Calc_Friction(ByRef EQ As Int16, ByRef SG As Single, ByRef Q As Double, ByRef PB As Single, ByRef V As Single, ByRef D As Single, ByRef TB As Single, ByRef R As Single, ByRef F As Single) As Single

        Dim F1 As Single
        Dim F2 As Single
        Dim D_NEW As Short
        Dim Fanning_F As Single
        Dim RE As Double
        Dim dTmp As Single

        RE = Calc_Re(SG, Q, PB, V, D, TB)

        Select Case UCase(CStr(EQ))
            Case 10
                ' A zero roughness is replaced by 1e-8 so the logarithm stays finite. Because
                ' R is ByRef, the caller's R is changed too.
                If R = 0 Then
                    R = 0.00000001
                End If
                ' For example, D = 12 and R = 0.0006 give 3.7·12/0.0006 = 74000, log10 ≈
                ' 4.869, and F ≈ 19.48.
                Calc_Friction = 4 * FNCT_CALC.Log10(3.7 * D / R)
                Exit Function
            Case 9
                ' This iterates F = 4·log10(Re/F) − 0.6 from the seed until successive values
                ' differ by 0.0001 or MAX_ITS passes run. For example, Re = 1e6 from 14 goes
                ' to 18.815, then 18.302, and settles near 18.346.
                F2 = F
                While True
                    F1 = 4 * FNCT_CALC.Log10(RE / F2) - 0.6
                    If (Math.Abs(F1 - F2) > 0.0001 And D_NEW < FNCT_GLOBAL.MAX_ITS) Then
                        D_NEW = D_NEW + 1
                        F2 = F1
                    Else
                        Exit While
                    End If
                End While
                Calc_Friction = F1
                Exit Function
            Case 14, 34
                ' Re = 0, as when D, TB or viscosity is zero, returns the seed value 14. The
                ' laminar range returns 0.25·√Re; for example, Re = 1600 gives 10. Above 2000,
                ' at most 20 fixed-point passes are run.
                Select Case RE
                    Case 0
                        Calc_Friction = 14.0#
                        Exit Function
                    Case Is <= 2000
                        Calc_Friction = 0.25 * (RE ^ 0.5)
                        Exit Function
                    Case Else
                        F2 = F
                        For D_NEW = 1 To 20
                            ' The natural-log ratio gives log10. The roughness term and the
                            ' Reynolds term both enter the single logarithm.
                            F1 = -4 * Math.Log(R / (D * 3.7) + 1.255 * F2 / RE) / Math.Log(10)
                            If (Math.Abs(F1 - F2) < 0.0001) Then
                                Exit For
                            Else
                                F2 = F1
                            End If
                        Next
                        Calc_Friction = F1
                End Select
            Case 19, 27, 31

                ' This is a quadratic in x = log10(Re) − 5. For example, Re = 1e6 gives x = 1
                ' and F = 14.7519 + 3.5657 + 0.0362 = 18.3538.
                Fanning_F = FNCT_CALC.Log10(RE) - 5
                dTmp = Fanning_F
                Fanning_F = 14.7519 + 3.5657 * dTmp + 0.0362 * dTmp ^ 2

                ' Very low Re can push the quadratic to zero or below, so 0.001 keeps F
                ' positive for the divisions in the solvers.
                If Fanning_F <= 0 Then
                    Calc_Friction = 0.001
                Else
                    Calc_Friction = Fanning_F
                End If

            Case 13
                ' Depends on diameter only. For example, D = 9 gives 1 + 3/30 = 1.1.
                Calc_Friction = 1 + (D ^ 0.5) / 30
            Case 16
                ' Depends on diameter only and is undefined for D ≤ 0. For example, D = 1
                ' gives 9.893589.
                Calc_Friction = 9.893589 + 2.183836 * Math.Log(D)
            Case 2, 3
                ' For example, D = 12 gives 1/(1 + 0.3 + 0.36) = 0.6024, and F ≈ 0.776.
                Calc_Friction = (1 / (1 + 3.6 / D + 0.03 * D)) ^ 0.5
            Case Else
                Calc_Friction = 1.0#
        End Select
    End Function

    ''' <summary>
    ''' Solves the linear form Q = CNST·F·(PTEST/L)^M·D^N·E, where PTEST = P1abs − P2abs. Z1 and
    ''' Z2 are accepted but do not enter it. ZF and PFact are local constants of 1, so the
    ''' caller's compressibility is not used here.
    ''' </summary>
    Public Sub Eq_General_DP(ByRef CALC_VAR As String, ByRef EQ As Int16, ByRef D As Single, ByRef L As Single, ByRef E As Single, ByRef R As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef P1_ATM As Single, ByRef P2_ATM As Single, ByRef Z1 As Single, ByRef Z2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef V As Single, ByRef CPCV As Single, ByRef VEL As Single, ByRef VEL_CALC As Double)

        Dim D_NEW As Int16
        Dim P_TRY As Single
        Dim OF2 As Double
        Dim P_ITS As Int16 = 1
        Dim D1 As Single = 0
        Dim PTEST As Single
        Dim N_EXP As Single
        Dim M_EXP As Single
        Dim F As Single = 1
        Dim Q_KNOWN As Int16 = 0
        Dim CNST As Double
        Dim RE As Double
        Dim SSS As Single
        Dim P_AVE As Single
        Dim Vel_P1 As Single
        Dim Vel_P2 As Single
        Dim ZF As Single = 1
        Dim PFact As Single = 1
        ' The average of the two atmospheric pressures is used only by the case 18 constant.
        Dim PATM_AVE As Single = FNCT_CALC.Calc_Pave(P1_ATM, P2_ATM)
        Dim P1_ABS As Single = P1 + P1_ATM
        Dim P2_ABS As Single = P2 + P2_ATM
        Dim P2_ATTEMPT As Single = P2
        Dim ITS As Int16
        Dim P1_ATTEMPT As Single
        Dim DQ_ATTEMPT As Single
        Dim Q_RESULT As Double = Q
        Dim Q_ATTEMPT As Double
        Dim int1 As Double

        SSS = FNCT_SOS.Calc_Sonic_GPSA(CPCV, TF, SG)

' Case 34 builds its constant from the average line pressure, so the P1 and P2 branches jump back
' here after updating the absolute pressures.
RECALC:
        Select Case EQ

            Case 34

                N_EXP = 2.5
                M_EXP = 0.5
                P_AVE = FNCT_CALC.Calc_Pave(P1_ABS, P2_ABS)
                ' P_AVE makes CNST depend on the current P1_ABS and P2_ABS, so a pressure
                ' solve changes its own constant.
                CNST = 166.13 * TB / PB * ((P_AVE / (SG * TF * ZF)) ^ M_EXP)
                F = 14.0#
                Q_KNOWN = 1
                P_TRY = P1

            Case 37

                N_EXP = 2.625
                M_EXP = 0.541
                CNST = 4619 * TB / (PB * (V ^ 0.08223) * ((SG ^ 0.848 * TF) ^ M_EXP))

            Case 27

                N_EXP = 2.5
                M_EXP = 0.5
                CNST = 165.94 * TB / ((PB * SG * TF) ^ M_EXP)
                F = 14.7519
                Q_KNOWN = 1

            Case 32

                N_EXP = 2.623
                M_EXP = 0.541
                CNST = 13951 / ((0.00354 * SG * TF * ((V / (0.000672 * SG)) ^ 0.152)) ^ M_EXP)

            Case 18

                N_EXP = 2.725
                M_EXP = 0.575
                CNST = 735.4 * (PATM_AVE ^ M_EXP) * TB / (PB * (V ^ 0.15) * (SG ^ 0.425) * (TF ^ M_EXP))

            Case 16

                N_EXP = 2.5
                M_EXP = 0.5
                CNST = 617.7 * TB / (PB * ((SG * TF) ^ M_EXP))
                F = 14.7519
                Q_KNOWN = 2

            Case 2

                N_EXP = 2.5
                M_EXP = 0.5
                CNST = 2209 * TB / (PB * ((SG * TF) ^ M_EXP)) * (27.684 ^ M_EXP)
                F = 14.7519
                Q_KNOWN = 2

            Case 22

                N_EXP = 2.6247
                M_EXP = 0.5407
                CNST = 4607.54 * TB / (PB * (V ^ 0.08218) * ((SG ^ 0.848 * TF) ^ M_EXP))

            Case eq_idx_renouard_lp

                N_EXP = 2.648
                M_EXP = 0.549
                CNST = 12944.84 * TB / PB * ((1 / (SG * TF)) ^ M_EXP)

            Case Else

                Exit Sub

        End Select

        ' PTEST is the plain absolute-pressure difference. For example, 114.7 − 64.7 gives 50.
        PTEST = P1_ABS - P2_ABS

        Select Case CALC_VAR
            Case "Q"
                If Q_KNOWN = 1 Then
                    'FRICTION FACTOR IS CALCULATED IN THE ITERATION BELOW
                Else
                    F = Calc_Friction(EQ, SG, Q, PB, V, D, TB, R, F)
                End If

            Case "D", "R"
            Case Else
                F = Calc_Friction(EQ, SG, Q, PB, V, D, TB, R, F)
        End Select

        Select Case CALC_VAR
            Case "D"

                VEL_CALC = 0.0#

                ' D = (Q·L^M/(CNST·F·PTEST^M·E))^(1/N), with F refined as in Eq_General_DP2.
                ' When Q_KNOWN is nonzero, the tolerance exit returns from the Sub, so the
                ' velocity floors after the loop apply only when Q_KNOWN is 0.
                While True
                    If E > 0 And PTEST > 0 Then
                        D = (Q * (L ^ M_EXP) / (CNST * F * (PTEST ^ M_EXP) * E)) ^ (1 / N_EXP)
                    Else
                        D = 9999999.0#
                        Exit Sub
                    End If
                    If Q_KNOWN = 0 Then
                        Exit While
                    End If

                    If (Math.Abs(D - D1) < FNCT_GLOBAL.D_TOL Or D_NEW > FNCT_GLOBAL.MAX_ITS) Then
                        Exit Sub
                    End If

                    F = Calc_Friction(EQ, SG, Q, PB, V, D, TB, R, F)
                    D_NEW = D_NEW + 1
                    D1 = D

                End While

                ' VEL_CALC = 1 flags that a velocity floor enlarged the diameter. A zero VEL
                ' becomes 1e8, so the sonic test compares against an effectively unlimited
                ' velocity.
                If VEL <> 0 Then
                    Vel_P2 = P2_ABS
                    D1 = FNCT_CALC.Calc_Velocity_D(Q, VEL, PB, Vel_P2, TF, TB, ZF, PFact)
                    If D1 > D Then
                        D = D1
                        VEL_CALC = 1
                    End If
                Else
                    VEL = 100000000.0
                End If

                If PREF(PREF_IDX_SONIC_PIPE) Then
                    If SSS < VEL Then
                        Vel_P2 = P2_ABS
                        D1 = FNCT_CALC.Calc_Velocity_D(Q, SSS, PB, Vel_P2, TF, TB, ZF, PFact)
                        If D1 > D Then
                            D = D1
                            VEL_CALC = 1
                        End If
                    End If
                End If

            Case "L"

                If Q > 0 Then
                    ' L = (CNST·F·PTEST^M·D^N·E/Q)^(1/M). A zero flow has no finite length and
                    ' returns the sentinel.
                    L = (CNST * F * (PTEST ^ M_EXP) * (D ^ N_EXP) * E / Q) ^ (1 / M_EXP)
                Else
                    L = 9999999.0#
                End If

            Case "Q"

                ' Same flow, sonic search and friction iteration as in Eq_General_DP2, except
                ' the trial pressures shift PTEST linearly. D_NEW serves both as the search
                ' loop variable and as the iteration counter.
                While True
                    If L > 0 Then
                        Q = CNST * F * ((PTEST / L) ^ M_EXP) * (D ^ N_EXP) * E
                    Else
                        Q = 9999999.0#
                        Exit Sub
                    End If

                    If PREF(PREF_IDX_SONIC_PIPE) Then
                        Vel_P2 = P2_ABS
                        VEL = FNCT_CALC.Calc_Velocity(Q, D, PB, Vel_P2, TF, TB, ZF, PFact)

                        'CHECK VEL AND IF SONIC, ADJUST P2 TO MATCH
                        If VEL > SSS Then
                            ITS = 0
                            P1_ATTEMPT = 0
                            DQ_ATTEMPT = P1 / 10

                            While True

                                For D_NEW = 0 To 10

                                    P2_ATTEMPT = P1_ATTEMPT + D_NEW * DQ_ATTEMPT
                                    PTEST = P1_ABS - (P2_ATTEMPT + P2_ATM)
                                    Q = CNST * F * ((PTEST / L) ^ M_EXP) * (D ^ N_EXP) * E
                                    Vel_P2 = P2_ATTEMPT + P2_ATM
                                    VEL = FNCT_CALC.Calc_Velocity(Q, D, PB, Vel_P2, TF, TB, ZF, PFact)

                                    If Math.Abs(VEL - SSS) < FNCT_GLOBAL.VEL_TOL Then
                                        'Got Valid Answer
                                        ITS = 1
                                        Exit For
                                    End If
                                    If VEL < SSS Then
                                        'Last Value Is correct if less than zero
                                        ITS = -1
                                        P1_ATTEMPT = P2_ATTEMPT - DQ_ATTEMPT
                                        DQ_ATTEMPT = (P2_ATTEMPT - P1_ATTEMPT) / 10
                                        Exit For
                                    End If
                                    'LOOP AGAIN
                                Next

                                'DETERMINE NEXT LOOP STEP
                                If ITS = -1 Then
                                    'STEP BACK AND RETEST
                                ElseIf ITS = 0 Then
                                    P2_ATTEMPT = 0
                                    Exit While
                                Else
                                    'STOP SEARCHING - BEST VALUE IS PASSED BACK
                                    Exit While
                                End If

                            End While
                        End If
                    End If

                    VEL_CALC = P2_ATTEMPT

                    If Q_KNOWN <> 1 Then Exit While

                    If Math.Abs(Q - OF2) < FNCT_GLOBAL.Q_TOL Or D_NEW > FNCT_GLOBAL.MAX_ITS Then
                        Exit Sub
                    End If

                    F = Calc_Friction(EQ, SG, Q, PB, V, D, TB, R, F)
                    D_NEW = D_NEW + 1
                    OF2 = Q

                End While

            Case "E"

                If PTEST > 0 And D > 0 And CNST > 0 And F > 0 Then
                    E = Q * (L ^ M_EXP) / (CNST * F * (PTEST ^ M_EXP) * (D ^ N_EXP))
                Else
                    E = 9999999.0#
                End If

            Case "P1"

                Q_RESULT = Q

                If E > 0 And D > 0 And CNST > 0 And F > 0 Then
                    ' The sonic cap limits the flow to the one that reaches sonic speed at P2.
                    ' P1 then rises linearly by the drop for that flow.
                    If PREF(PREF_IDX_SONIC_PIPE) Then
                        Q_RESULT = FNCT_CALC.Calc_Velocity_Q(SSS, D, PB, P2_ABS, TF, TB, ZF, PFact)
                        If Q_RESULT > Q Then
                            Q_RESULT = Q
                        End If
                    End If
                    PTEST = (Q_RESULT * (L ^ M_EXP) / (CNST * F * (D ^ N_EXP) * E)) ^ (1 / M_EXP)
                    P1_ABS = P2_ABS + PTEST
                Else
                    P1_ABS = P2_ABS
                End If

                ' For case 34 the constant is rebuilt with the new average pressure. This
                ' repeats until P1_ABS moves by less than P_TOL or P_ITS reaches MAX_ITS.
                If EQ = 34 Then
                    If Math.Abs(P_TRY - P1_ABS) > FNCT_GLOBAL.P_TOL And P_ITS < FNCT_GLOBAL.MAX_ITS Then
                        P_TRY = P1_ABS
                        P_ITS = P_ITS + 1
                        GoTo RECALC
                    End If
                End If

                P1 = P1_ABS - P1_ATM
                VEL_CALC = Q_RESULT

            Case "P2"

                Q_RESULT = Q

                ' P2_ABS = P1_ABS − PTEST, which can go negative here. The sonic flow search
                ' that follows matches the one in Eq_General_DP2.
                If E > 0 And D > 0 Then
                    PTEST = (Q * (L ^ M_EXP) / (CNST * F * (D ^ N_EXP) * E)) ^ (1 / M_EXP)
                    P2_ABS = P1_ABS - PTEST

                    If PREF(PREF_IDX_SONIC_PIPE) Then
                        Vel_P1 = FNCT_CALC.Calc_Velocity_P(Q, D, PB, SSS, TF, TB, ZF, PFact)
                        If Vel_P1 > P2_ABS Then

                            ITS = 0
                            Q_ATTEMPT = 0
                            int1 = Q / 10

                            While True

                                For D_NEW = 0 To 10

                                    Q_RESULT = Q_ATTEMPT + D_NEW * int1
                                    PTEST = (Q_RESULT * (L ^ M_EXP) / (CNST * F * (D ^ N_EXP) * E)) ^ (1 / M_EXP)
                                    P2_ABS = P1_ABS - PTEST
                                    Vel_P1 = FNCT_CALC.Calc_Velocity_P(Q_RESULT, D, PB, SSS, TF, TB, ZF, PFact)

                                    If Math.Abs(P2_ABS - Vel_P1) < FNCT_GLOBAL.P_TOL Then
                                        'Got Valid Answer
                                        ITS = 1
                                        Exit For
                                    End If
                                    If P2_ABS < Vel_P1 Then
                                        'Last Value Is correct if less than zero
                                        ITS = -1
                                        Q_ATTEMPT = Q_RESULT - int1
                                        int1 = (Q_RESULT - Q_ATTEMPT) / 10
                                        Exit For
                                    End If
                                    'LOOP AGAIN
                                Next

                                If ITS = -1 Then
                                    'STEP BACK AND RETEST
                                ElseIf ITS = 0 Then
                                    'ERROR
                                    Q_RESULT = 0
                                    Exit While
                                Else
                                    Exit While
                                End If

                            End While
                        End If
                    End If
                Else
                    P2_ABS = P1_ABS
                End If

                If EQ = 34 Then
                    If Math.Abs(P_TRY - P2) > FNCT_GLOBAL.P_TOL And P_ITS < FNCT_GLOBAL.MAX_ITS Then
                        ' A negative absolute pressure is floored at 0 before rebuilding the
                        ' average-pressure constant.
                        If P2_ABS < 0 Then P2_ABS = 0
                        P_TRY = P2_ABS
                        P_ITS = P_ITS + 1
                        GoTo RECALC
                    End If
                End If

                ' Gauge results are restored by subtracting the downstream atmospheric
                ' pressure.
                P2 = P2_ABS - P2_ATM
                VEL_CALC = Q_RESULT

            Case "R"

                ' F is back-calculated from the law. Only case 34 converts it to roughness,
                ' using the same inversion as case 14 of Eq_General_DP2.
                F = (Q / ((D ^ N_EXP) * E * CNST)) * ((L / PTEST) ^ M_EXP)

                Select Case EQ

                    Case 34

                        RE = Calc_Re(SG, Q, PB, V, D, TB)

                        If RE <= 2000 Then
                            R = 0
                            Exit Sub
                        End If

                        R = 3.7 * D * (10 ^ (-F * 0.25) - 2.51 * F / (2 * RE))

                        If R < 0 Then R = 0

                End Select

        End Select

        Vel_P2 = P2_ATTEMPT + P2_ATM
        ' Velocity is evaluated with Q, not Q_RESULT, at the input downstream pressure. It
        ' always receives SSS.
        VEL = FNCT_CALC.Calc_Velocity(Q, D, PB, Vel_P2, TF, TB, ZF, PFact, SSS)

    End Sub

    ''' <summary>
    ''' Inverse of Calc_Re for flow: Q = Re·MU·D·TB/(0.01146·SG·PB). It returns 0 when SG or PB
    ''' is zero.
    ''' </summary>
    Public Function Calc_Re_Q(ByRef SG As Single, ByRef RE As Double, ByRef PB As Single, ByRef MU As Single, ByRef D As Single, ByRef TB As Single) As Double

        If SG <> 0 And PB <> 0 Then
            Calc_Re_Q = RE * MU * D * TB / (0.01146 * SG * PB)
        Else
            Calc_Re_Q = 0
        End If

    End Function

    ''' <summary>
    ''' Returns 20.912·(D/R)·log10(3.7·D/R), or 0 for a smooth pipe. For example, D/R = 20000
    ''' gives log10(74000) ≈ 4.869 and a result of about 2.04e6.
    ''' </summary>
    Public Function Calc_Re_Critical(ByRef D As Single, ByRef R As Single) As Double

        If R <> 0 Then
            Calc_Re_Critical = 20.912 * D / R * FNCT_CALC.Log10(3.7 * D / R)
        Else
            Calc_Re_Critical = 0
        End If

    End Function

    ''' <summary>
    ''' Inverse of Calc_Re for diameter: D = 0.01146·Q·SG·PB/(Re·MU·TB). Any zero divisor
    ''' returns 0.
    ''' </summary>
    Public Function Calc_Re_D(ByRef SG As Single, ByRef RE As Double, ByRef PB As Single, ByRef MU As Single, ByRef Q As Double, ByRef TB As Single) As Double

        If RE <> 0 And MU <> 0 And TB <> 0 Then
            Calc_Re_D = 0.01146 * Q * SG * PB / (RE * MU * TB)
        Else
            Calc_Re_D = 0
        End If

    End Function

    ''' <summary>
    ''' Re = 0.01146·SG·PB·Q/(MU·D·TB). A zero diameter, temperature or viscosity returns 0,
    ''' which Calc_Friction cases 14 and 34 treat as the seed value 14.
    ''' </summary>
    Public Function Calc_Re(ByRef SG As Single, ByRef Q As Double, ByRef PB As Single, ByRef MU As Single, ByRef D As Single, ByRef TB As Single) As Double

        If D <> 0 And TB <> 0 And MU <> 0 Then
            Calc_Re = 0.01146 * SG * PB * Q / (MU * D * TB)
        Else
            Calc_Re = 0
        End If

    End Function

    ''' <summary>
    ''' Solves the power-law form DP = L·(Q/(CNST·E))^B, where A and B come from a per-diameter
    ''' table. VEL is cleared on entry and set to −1 for unsupported unknowns or missing
    ''' constants; Calc_Pipe turns that into a −1 status. There is no sonic search here.
    ''' </summary>
    Public Sub Eq_Power_DP(ByRef CALC_VAR As String, ByRef EQ As Int16, ByRef D As Single, ByRef L As Single, ByRef E As Single, ByRef R As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef P1_ATM As Single, ByRef P2_ATM As Single, ByRef Z1 As Single, ByRef Z2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef V As Single, ByRef CPCV As Single, ByRef VEL As Single, ByRef VEL_CALC As Double)

        Dim A As Double
        Dim B As Double
        Dim DP As Single
        Dim CNST As Double
        Dim SSS As Single
        Dim Vel_P2 As Single
        Dim PFact As Single = 1
        Dim ZF As Single = 1
        Dim PATM_AVE As Single = FNCT_CALC.Calc_Pave(P1_ATM, P2_ATM)
        Dim P1_ABS As Single = P1 + P1_ATM
        Dim P2_ABS As Single = P2 + P2_ATM
        Dim P2_ATTEMPT As Single = P2
        Dim Q_RESULT As Double = Q

        VEL = 0
        SSS = FNCT_SOS.Calc_Sonic_GPSA(CPCV, TF, SG)

        Select Case EQ
            Case 20
                If CALC_VAR <> "D" Then
                    ' Constants exist only for tabulated diameters, so any other D yields A =
                    ' B = 0 and the failure flag.
                    Get_Pow_Eq_Constants(EQ, D, A, B)
                    If A = 0 Or B = 0 Then VEL = -1
                End If
                CNST = 0.021487 * TB / PB * ((27.707 / A) ^ (1 / B)) / (SG ^ 0.5)
            Case Else
                Exit Sub
        End Select

        DP = P1_ABS - P2_ABS

        Select Case CALC_VAR
            Case "D"

                VEL = -1
                D = 9999999.0#
                Exit Sub

            ' L = (CNST·E/Q)^B·DP.
            Case "L"

                If Q > 0 Then
                    L = ((CNST * E / Q) ^ B) * DP
                Else
                    L = 9999999.0#
                End If

            Case "Q"

                If L > 0 Then
                    ' Q = CNST·(DP/L)^(1/B)·E. VEL_CALC simply returns the unchanged P2.
                    Q = CNST * ((DP / L) ^ (1 / B)) * E
                Else
                    Q = 9999999.0#
                    Exit Sub
                End If

                P2_ATTEMPT = P2
                VEL_CALC = P2_ATTEMPT

            Case "E"

                If DP > 0 And CNST > 0 Then
                    ' E = Q/CNST·(L/DP)^(1/B), which requires a positive drop.
                    E = Q / CNST * ((L / DP) ^ (1 / B))
                Else
                    E = 9999999.0#
                End If

            Case "P1"

                Q_RESULT = Q

                If E > 0 And D > 0 Then
                    If PREF(PREF_IDX_SONIC_PIPE) Then
                        Q_RESULT = FNCT_CALC.Calc_Velocity_Q(SSS, D, PB, P2_ABS, TF, TB, ZF, PFact)
                        If Q_RESULT > Q Then
                            Q_RESULT = Q
                        End If
                    End If
                    ' The drop is computed from Q. P1 is the downstream absolute pressure plus
                    ' that drop.
                    DP = ((Q / (CNST * E)) ^ B) * L
                    P1_ABS = P2_ABS + DP
                Else
                    P1_ABS = P2_ABS
                End If

                P1 = P1_ABS - P1_ATM
                VEL_CALC = Q_RESULT

            Case "P2"

                Q_RESULT = Q

                If E > 0 And D > 0 Then
                    ' P2_ABS = P1_ABS − DP, with no clamp at zero.
                    DP = ((Q / (CNST * E)) ^ B) * L
                    P2_ABS = P1_ABS - DP
                Else
                    P2_ABS = P1_ABS
                End If

                P2 = P2_ABS - P2_ATM
                VEL_CALC = Q_RESULT

            Case "R"

                ' Roughness has no role in the power form, so this reports failure through
                ' VEL.
                VEL = -1
                Exit Sub

        End Select

        Vel_P2 = P2_ATTEMPT + P2_ATM

        ' The −1 flag is kept so the caller can still see the failure.
        If VEL <> -1 Then
            VEL = FNCT_CALC.Calc_Velocity(Q_RESULT, D, PB, Vel_P2, TF, TB, ZF, PFact, SSS)
        End If

    End Sub

    ''' <summary>
    ''' Looks up the power-law coefficients A and B for equation 20. Select Case on a Single
    ''' matches exact values only, so a diameter of 0.374 returns A = B = 0, the failure marker
    ''' checked by Eq_Power_DP.
    ''' </summary>
    Public Sub Get_Pow_Eq_Constants(ByRef EQIDX As Int16, ByRef D As Single, ByRef A As Double, ByRef B As Double)

        A = 0
        B = 0

        Select Case EQIDX
            Case 20
                Select Case D
                    Case 0.375
                        A = 0.0000139087
                        B = 2.1432497711
                    Case 0.5
                        A = 0.0000037132
                        B = 2.0686124565
                    Case 0.75
                        A = 0.0000006157
                        B = 2.0541469082
                    Case 1
                        A = 0.0000002233
                        B = 2.0398046448
                    Case 1.25
                        A = 0.000000062989
                        B = 2.036365073
                    Case 1.5
                        A = 0.000000036618
                        B = 1.9786
                    Case 2
                        A = 0.0000000053604
                        B = 2.01
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Picks a catalogue pipe for a computed diameter D from size group SIZE_GRP and returns a
    ''' description for display. With MULTI_OK set, it marches the joint between the chosen size
    ''' and the next smaller size along the line until the outlet pressure matches P2. The
    ''' chosen diameters and segment lengths are returned in the COMP_ arguments.
    ''' </summary>
    Public Function Calc_Pipe_Sizes(ByRef EQ As Int16, ByRef D As Single, ByRef L As Single, ByRef E As Single, ByRef R As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef Z1 As Single, ByRef Z2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef V As Single, ByRef P1A As Single, ByRef P2A As Single, ByRef ZF As Single, ByRef CALC_TEMP As Int16, ByRef CPCV As Single, ByRef T1 As Single, ByRef T2 As Single, ByRef L_FACT As Single, ByRef L_UNITS As String, ByRef MAX_VEL As Single, ByRef VEL_US As String, ByRef FDEC_L As String, ByRef PA_METHOD As Short, ByRef SIZE_GRP As Short, ByRef MULTI_OK As Short, ByRef COMP_D1 As Single, ByRef COMP_D2 As Single, ByRef COMP_L1 As Single, ByRef COMP_L2 As Single) As String

        Dim D_SEL As Single
        Dim IDX_SEL As Short
        Dim PID_SEL As Short
        Dim P2_MID As Single
        Dim PA_MID As Single
        Dim T_MID As Single
        Dim P2_END As Single
        Dim I As Short
        Dim D1 As Single
        Dim PID1 As Short
        Dim D2 As Single
        Dim PID2 As Short
        Dim L1 As Single
        Dim L2 As Single
        Dim Z_MID As Single
        Dim X As Single
        Dim DL As Single
        Dim STATUS As Short
        Dim VEL_2 As Single
        Dim L_ADD As Single
        Dim CNT As Short
        Dim J As Short
        Dim TMP_IDX As Short
        Dim TMP_D As Single
        Dim RESULT As String = ""
        Dim IDX_LIST() As Short
        Dim D_LIST() As Single

        COMP_L2 = 0
        L_ADD = 0

        If SIZE_GRP < 1 Then
            ' With no group chosen, the computed diameter and the full length are echoed back
            ' unchanged.
            COMP_D1 = D
            COMP_D2 = D
            COMP_L1 = L
            RESULT = "No Material Selected For Pipe Sizing"
        Else
            ' Both lists are 1-based and sized for every catalogue entry. Index 0 stays 0 and
            ' is read as "no smaller size" further down.
            ReDim IDX_LIST(FNCT_PROP.PID_CNT)
            ReDim D_LIST(FNCT_PROP.PID_CNT)

            CNT = 0
            ' Only entries in the requested group with OPTI nonzero are candidates.
            For I = 1 To FNCT_PROP.PID_CNT
                If FNCT_PROP.PID(I).GROUP = SIZE_GRP And FNCT_PROP.PID(I).OPTI <> 0 Then
                    CNT = CNT + 1
                    IDX_LIST(CNT) = I
                    D_LIST(CNT) = FNCT_PROP.PID(I).ID
                End If
            Next

            ' An exchange sort orders the list by inside diameter, ascending, moving the
            ' catalogue index with each diameter.
            For I = 1 To CNT
                For J = I + 1 To CNT
                    If D_LIST(I) > D_LIST(J) Then
                        TMP_IDX = IDX_LIST(I)
                        TMP_D = D_LIST(I)
                        IDX_LIST(I) = IDX_LIST(J)
                        D_LIST(I) = D_LIST(J)
                        IDX_LIST(J) = TMP_IDX
                        D_LIST(J) = TMP_D
                    End If
                Next
            Next

            ' Scans from the largest size down and stops at the first size below D, leaving
            ' the smallest size not below D. For example, sizes 2, 3, 4, 6 with D = 3.5 select
            ' 4 at list position 3.
            For I = CNT To 1 Step -1
                If D > D_LIST(I) Then
                    Exit For
                End If
                D_SEL = D_LIST(I)
                PID_SEL = IDX_LIST(I)
                IDX_SEL = I
            Next

            ' PID_SEL stays 0 when the list is empty or every size is below D.
            If PID_SEL = 0 Then
                RESULT = "A Matching Size Could Not Be Found In The Available Pipe Sizes"
            Else
                If D < D_LIST(1) Then
                    COMP_D1 = D_LIST(1)
                    COMP_D2 = COMP_D1
                    COMP_L1 = L
                    RESULT = FNCT_APP.MakeStr(FNCT_PROP.PIPE(IDX_LIST(1)).TYPE) & " - Smallest Available Size Selected"
                ElseIf D > D_LIST(CNT) Then
                    RESULT = "N/A - Calculated Diameter Is Greater Than The Largest Available Size"
                ElseIf MULTI_OK = 0 Then
                    COMP_D1 = D_SEL
                    COMP_L1 = L
                    RESULT = FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID_SEL).TYPE) & " - Single Size Selected"
                Else
                    ' The larger size D1 runs from the inlet and the next smaller size D2
                    ' follows downstream. When D equals the smallest size exactly, IDX_SEL is
                    ' 1, and D2 reads the unused zero slot.
                    D1 = D_SEL
                    PID1 = PID_SEL
                    COMP_D1 = D_SEL
                    COMP_D2 = COMP_D1
                    COMP_L1 = L
                    D2 = D_LIST(IDX_SEL - 1)
                    PID2 = IDX_LIST(IDX_SEL - 1)

                    If D2 <> 0 Then
                        ' The smaller pipe's velocity is checked at the outlet pressure with
                        ' PFact 1 and no sonic ceiling. If it exceeds MAX_VEL, no composite is
                        ' attempted.
                        VEL_2 = FNCT_CALC.Calc_Velocity(Q, D2, PB, P2 + P2A, TF, TB, ZF, 1, 0)
                    Else
                        VEL_2 = 0
                    End If

                    If VEL_2 > MAX_VEL Then
                        RESULT = FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID_SEL).TYPE) & " - Could Not Calculate Composite - Velocity Criteria Could Not Be Met By Smaller Size"
                    Else
                        L1 = L
                        L2 = 0
                        Z_MID = Z2
                        STATUS = 0
                        ' The joint moves in steps of L/2000. For example, L = 10000 gives a
                        ' step of 5.
                        DL = L / 2000
                        COMP_D2 = D2

                        ' The wait state is set before the march and cleared after it.
                        FNCT_APP.Set_App_Wait(-1)

                        For X = 0 To L Step DL

                            ' The first segment solves for the joint pressure P2_MID from P1
                            ' through D1 over L1. It also produces the joint temperature T_MID
                            ' when temperatures are calculated.
                            If Calc_Pipe(EQ, "P2", D1, L1, E, R, Q, P1, P2_MID, Z1, Z_MID, PB, TB, TF, SG, V, CPCV, P1A, PA_MID, ZF, CALC_TEMP, 0, 0, T1, T_MID, Nothing) <> 0 Then
                                RESULT = "N/A - Error Calculating Composite Sizes."
                                FNCT_APP.Set_App_Wait(0)
                                GoTo SIZES_DONE
                            End If

                            ' The second segment starts from the joint pressure, elevation and
                            ' temperature and runs through D2 over L2 to the outlet, giving
                            ' P2_END.
                            If Calc_Pipe(EQ, "P2", D2, L2 + L_ADD, E, R, Q, P2_MID, P2_END, Z_MID, Z2, PB, TB, TF, SG, V, CPCV, PA_MID, P2A, ZF, CALC_TEMP, 0, 0, T_MID, T2, Nothing) <> 0 Then
                                RESULT = "N/A - Error Calculating Composite Sizes."
                                FNCT_APP.Set_App_Wait(0)
                                GoTo SIZES_DONE
                            End If

                            ' The outlet pressure matches the target within P_TOL, so the
                            ' split is accepted with STATUS 1.
                            If Math.Abs(P2 - P2_END) < FNCT_GLOBAL.P_TOL Then
                                STATUS = 1
                                Exit For
                            End If

                            ' Lengthening the smaller pipe has overshot the target drop. The
                            ' last step is undone, and STATUS 3 records that the split comes
                            ' from stepping back.
                            If P2_END < P2 Then
                                L2 = L2 - DL
                                L1 = L - L2
                                STATUS = 3
                                Exit For
                            End If

                            ' The smaller pipe grows by one step unless that would use the
                            ' whole length. In that case STATUS 2 ends the march.
                            If L - (L2 + DL) > 0 Then
                                L2 = L2 + DL
                                L1 = L - L2
                            Else
                                STATUS = 2
                                Exit For
                            End If

                            ' The joint elevation is interpolated by the fraction L1/L. For
                            ' example, Z1 = 0, Z2 = 100 and L1/L = 0.25 give 25.
                            Z_MID = Z1 + L1 / L * (Z2 - Z1)

                            ' PA_METHOD 11 interpolates the joint's atmospheric pressure
                            ' between the end values. Other methods compute it from the joint
                            ' elevation.
                            If PA_METHOD <> 11 Then
                                PA_MID = FNCT_PATM.Calc_Patm(Z_MID, Z_MID, PA_METHOD)
                            Else
                                PA_MID = FNCT_CALC.Calc_Interpolate(Z_MID, Z1, Z2, P1A, P2A)
                            End If

                        Next

                        FNCT_APP.Set_App_Wait(0)

                        ' A smaller-pipe length below 0.001 is treated as a single-size line.
                        If L2 < 0.001 Then
                            L2 = 0
                            D2 = 0
                            STATUS = 0
                        End If

                        ' Keeps L1 + L2 equal to L after any adjustment above.
                        If L1 <> L Then L2 = L - L1

                        COMP_L1 = L1
                        COMP_L2 = L2

                        ' STATUS 0 reports one size over the full length. The other statuses
                        ' report both sizes with their lengths converted by L_FACT into the
                        ' display units.
                        Select Case STATUS
                            Case 0
                                RESULT = FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID1).TYPE) & " - " & Format(L / L_FACT, FDEC_L) & " " & L_UNITS
                                D2 = D1
                            Case 1
                                RESULT = FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID1).TYPE) & " - " & Format(L1 / L_FACT, FDEC_L) & " " & L_UNITS & ", " & FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID2).TYPE) & " - " & Format(L2 / L_FACT, FDEC_L) & " " & L_UNITS
                            Case 2
                                RESULT = FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID1).TYPE) & " - " & Format(L1 / L_FACT, FDEC_L) & " " & L_UNITS & ", " & FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID2).TYPE) & " - " & Format(L2 / L_FACT, FDEC_L) & " " & L_UNITS
                            Case 3
                                RESULT = FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID1).TYPE) & " - " & Format(L1 / L_FACT, FDEC_L) & " " & L_UNITS & ", " & FNCT_APP.MakeStr(FNCT_PROP.PIPE(PID2).TYPE) & " - " & Format(L2 / L_FACT, FDEC_L) & " " & L_UNITS
                        End Select
                    End If
                End If
            End If
        End If

' Error exits from the march land here as well. The work lists are released before the message is
' returned.
SIZES_DONE:
        Erase IDX_LIST
        Erase D_LIST

        Return RESULT

    End Function

End Module
