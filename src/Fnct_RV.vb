''' <summary>
''' Sizes gas relief valves by several methods. Calc_Relief checks the table index and the gas term,
''' then dispatches on the equation code in FNCT_PROP.RLF(Index).EQ to a regulator, ASME, API,
''' AG_90, AGCO or F70PR routine. Each routine takes a CALC_VAR key ("CG", "Q", "P1" or "P2") that
''' names the unknown, computes it from the other values and writes it back through its ByRef
''' arguments, so the caller's variable is overwritten. FLOW_MODE comes back as 1 for subsonic flow,
''' 2 for critical flow, 3 when a requested flow exceeds critical capacity, and negative in AGCO for
''' a rejected pressure ratio. Map_Rlf_Table_Aus stands apart and turns area unit names into storage
''' labels.
''' </summary>
Module FNCT_RV
    Const five_twenty_rankine As Integer = 520
    ''' <summary>
    ''' Reference pressure in the base-condition term of the API, AG_90 and AGCO methods; with PB =
    ''' 14.7 the ratio bp_const / PB is 1.
    ''' </summary>
    Const bp_const As Double = 14.7
    ''' <summary>
    ''' FLOW_MODE values as Calc_Relief and the routines it calls return them; 4 is the regulator
    ''' routines' flow above the maximum capacity.
    ''' </summary>
    Public Enum RV_MODE_TYPE As Short
        RV_MODE_NA = 0
        RV_MODE_NORM = 1
        RV_MODE_CRIT = 2
        RV_MODE_OVER = 3
        MAX_EXCEEDS_CAP = 4
    End Enum
    '''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' Calc_RV_ASME
    ''' </summary>
    ''' <param name="CALC_VAR"></param>
    ''' <param name="Index"></param>
    ''' <param name="A"></param>
    ''' <param name="Q"></param>
    ''' <param name="P1"></param>
    ''' <param name="P2"></param>
    ''' <param name="TF"></param>
    ''' <param name="SG"></param>
    ''' <param name="CPCV"></param>
    ''' <param name="Z"></param>
    ''' <param name="PB"></param>
    ''' <param name="TB"></param>
    ''' <param name="FLOW_MODE"></param>
    Public Sub Calc_RV_ASME(ByRef CALC_VAR As String, ByRef Index As Short, ByRef A As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef Z As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short)
        ' Iteration counter for the P1 and P2 loops; it starts at 0 and is compared both with
        ' MAX_ITS and with a fixed 100 after the loop.
        Dim N As Short
        Dim FCN As Single
        Dim Y As Single
        Dim X As Single
        Dim CV As Single
        '
        'Set CV if = 0, default to 1
        '
        CV = FNCT_PROP.RLF(Index).P1
        ' CV comes from the P1 field of the relief table row and multiplies only the critical-flow
        ' formulas; the subsonic formulas use CV_DEFAULT alone.
        If CV = 0 Then
            CV = 1
        End If
        '
        Dim CV_DEFAULT As Single
        CV_DEFAULT = FNCT_PROP.RLF(Index).CV
        ' CV_DEFAULT is the discharge coefficient in both regimes, and a stored zero falls back to
        ' 0.975.
        If CV_DEFAULT = 0 Then
            CV_DEFAULT = 0.975
        End If

        '
        'Calculate the critical flow coefficient from ASME eqn (87)
        FCN = 520 * (CPCV * (2 / (CPCV + 1)) ^ ((CPCV + 1) / (CPCV - 1))) ^ 0.5
        ' For CPCV = 1.4, x_crit = (2/2.4)^3.5 ≈ 0.528 and FCN = 520*sqrt(1.4*(2/2.4)^6) ≈ 356, so
        ' an outlet above 0.528 of the inlet pressure is treated as subsonic. CPCV must differ
        ' from 1, because both exponents divide by CPCV - 1.
        Dim x_crit As Single, x_temp As Single,
            P1_temp As Single, P2_temp As Single, P2_crit As Single,
            TERM_2 As Single
        '
        'Calculate the pressure ratio above which vapour flow is critical
        '
        x_crit = (2 / (CPCV + 1)) ^ (CPCV / (CPCV - 1))
        '
        'Set gas term
        '
        TERM_2 = TF * Z * SG
        '
        'Set FLOW_MODE
        '
        FLOW_MODE = 1
        '
        Select Case CALC_VAR
            ' Solves for area. The subsonic branch applies while P2 > P1*x_crit and uses the
            ' expansion factor Y from X = P2/P1. Otherwise the critical formula applies, which
            ' depends on P1 only, and FLOW_MODE becomes 2. When the call comes from Calc_Relief,
            ' the area argument is the caller's CV variable.
            Case "CG"
                ' calculate CG
                If P2 > P1 * x_crit Then
                    'Calculate the coefficient and the area from ASME eqns (90) and (91a)
                    X = P2 / P1
                    ' Example for CPCV = 1.4 and X = 0.8: 3.5 * 0.8^1.4286 * (1 - 0.8^0.2857)/0.2
                    ' ≈ 3.5*0.727*0.309 ≈ 0.786, so Y ≈ 0.886.
                    Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                        ((1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X))) ^ 0.5
                    ' Rearranged from the subsonic flow formula of the Q case, so feeding this A
                    ' back into Q returns the same flow; the pressure term is P1*(P1 - P2).
                    A = Q / (51789 * Y * CV_DEFAULT) * (TERM_2 /
                        (P1 * P1 - P1 * P2)) ^ 0.5
                Else
                    ' In critical flow the outlet pressure has no effect, so only P1 and the CV
                    ' from the table appear.
                    A = Q * (TERM_2) ^ 0.5 / (70.44 * FCN * CV_DEFAULT * CV * P1)
                    '
                    FLOW_MODE = 2
                End If
            Case "Q"
                ' calculate VFR
                If P2 > P1 * x_crit Then
                    X = P2 / P1
                    ' error fix starts here...bug #302.
                    If X = 1 Then
                        ' at this point, coef will equal zero this results in a coeff of 0
                        ' and divides to infinity.  return a q of zero
                        Q = 0
                        Exit Select
                    End If
                    ' error fix ends here...bug #302.
                    Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                        ((1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X))) ^ 0.5
                    ' The same subsonic formula as the CG case, solved for flow; TERM_2 divides,
                    ' so a hotter or heavier gas lowers Q.
                    Q = 51789 * A * Y * CV_DEFAULT * ((P1 * P1 - P1 * P2) / TERM_2) ^ 0.5
                Else
                    ' The critical flow is linear in P1, and the P2 case below reuses this formula
                    ' as its capacity limit.
                    Q = 70.44 * A * FCN * CV_DEFAULT * CV * P1 / (TERM_2) ^ 0.5
                    '
                    FLOW_MODE = 2
                End If
            Case "P1"
                'Calculate the first circuit pressure for sizing purposes
                If Q = 0 Then
                    ' With no flow there is no pressure drop, so the inlet takes the outlet value.
                    P1 = P2
                Else
                    ' The first ratio uses 1.5 times the outlet pressure, while the right-hand
                    ' side of the first update uses the P1 the caller passed in.
                    P1_temp = 1.5 * P2
                    Do
                        X = P2 / P1_temp
                        ' error fix starts here...bug #321.
                        If X = 1 Then
                            X = 0.9999999
                        End If
                        ' error fix ends here...bug #321.
                        Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                        ((1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X))) ^ 0.5
                        ' Fixed-point step from the subsonic formula: P1^2 - P1*P2 =
                        ' TERM_2*(Q/(A*51789*Y*CV_DEFAULT))^2, so P1 = sqrt(P1*P2 + that term),
                        ' with Y taken from the previous estimate.
                        x_temp = P1 * P2 + TERM_2 * (Q / (A * 51789 * Y * CV_DEFAULT)) ^ 2
                        ' A non-positive sum keeps the previous P1, so the root is never taken of
                        ' a negative value.
                        If x_temp > 0 Then
                            P1 = x_temp ^ 0.5
                        End If
                        ' Stops when successive estimates differ by at most P_TOL or when N
                        ' reaches MAX_ITS; in the second case the last estimate is kept.
                        If Math.Abs(P1 - P1_temp) <= FNCT_GLOBAL.P_TOL Or N >= FNCT_GLOBAL.MAX_ITS Then
                            Exit Do
                        End If
                        P1_temp = P1
                        N = N + 1
                    Loop
                    ' An inlet below the outlet is clamped to equal it, and FLOW_MODE stays 1.
                    If (P1 - P2) < 0 Then
                        P1 = P2
                        Exit Select
                    End If
                    ' check for critical flow, and change P1 if critical 
                    ' bug #4883
                    If N < 100 Then
                        ' first check critical flow for existing P1
                        If P2 > (P1 * x_crit) Then
                            ' do nothing, x_crit flow exists, do not recalculate P1
                            Exit Select
                        End If
                    End If
                    ' Reached when the subsonic result would put P2 at or below P1*x_crit, or when
                    ' N reached 100. P1 is then taken from the linear critical formula and
                    ' FLOW_MODE becomes 2.
                    P1 = Q * (TERM_2) ^ 0.5 / (70.44 * FCN * CV_DEFAULT * CV * A)
                    '
                    FLOW_MODE = 2

                End If
            Case "P2"
                'Calculate the second circuit pressure for sizing purposes
                If Q = 0 Then
                    ' With no flow the outlet takes the inlet value.
                    P2 = P1
                Else
                    ' Check for critical flow.
                    P2_crit = 70.44 * A * FCN * CV_DEFAULT * CV * P1 / (TERM_2) ^ 0.5

                    ' P2_crit holds the critical flow the valve passes at this P1, not a pressure.
                    ' A larger Q cannot be reached at any outlet pressure, so P2 becomes 0 and
                    ' FLOW_MODE becomes 3.
                    If Q > P2_crit Then   ' switch to critical calculation
                        P2 = 0
                        FLOW_MODE = 3
                        Exit Select
                    End If

                    ' The iteration starts at the critical ratio, which is the lowest outlet
                    ' pressure of the subsonic range.
                    P2_temp = P1 * x_crit
                    Do
                        'Get the X (P2/P1) for this case from the pressure ratio factor
                        X = P2_temp / P1
                        ' error fix starts here...bug #321.
                        If X = 1 Then
                            X = 0.9999999
                        End If
                        ' error fix ends here...bug #321.

                        'Calculate Y from ASME eqn (91b)
                        Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                        ((1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X))) ^ 0.5
                        ' Subsonic formula solved for P2: P1 - P2 =
                        ' TERM_2*(Q/(51789*A*Y*CV_DEFAULT))^2/P1, with Y from the previous
                        ' estimate.
                        P2 = P1 - (Q / (51789 * A * Y * CV_DEFAULT)) ^ 2 * TERM_2 / P1
                        If P2 < 0 Then ' bypass pressure error, let flow be critical
                            P2 = P1 * x_crit
                            FLOW_MODE = 2
                            Exit Select
                        End If

                        If Math.Abs(P2 - P2_temp) <= FNCT_GLOBAL.P_TOL Or N >= FNCT_GLOBAL.MAX_ITS Then
                            Exit Do
                        End If
                        ' Keeps the next ratio below 1, so the 1 - X divisor in Y stays nonzero.
                        If P2 = P1 Then
                            P2 = 0.9999999 * P1
                        End If
                        P2_temp = P2
                        N = N + 1
                    Loop
                    ' check for critical flow, and change P2 if critical 
                    ' bug #4883
                    If N < 100 Then
                        ' first check critical flow for existing P2
                        If P2 > (P1 * x_crit) Then
                            ' do nothing, x_crit flow exists, do not recalculate P2
                            Exit Select
                        End If
                    End If
                    '  check for critical, if not then 
                    ' do nothing, and let flow be critical
                    P2 = P1 * x_crit
                    '
                    FLOW_MODE = 2
                End If
        End Select
    End Sub
    '
    Public Sub Calc_RV_API(ByRef CALC_VAR As String, ByRef Index As Short, ByRef A As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef Z As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short)
        Dim N As Short
        Dim FCN As Single
        Dim Y As Single
        Dim X As Single
        Dim CV_DEF As Single
        ' Same four modes, regimes and iteration scheme as Calc_RV_ASME, but the flow is scaled to
        ' base conditions through TERM_2, and the discharge coefficient CV_DEF is always 0.975
        ' rather than read from the table.
        Dim CV As Single
        '
        'Set CV based on valve type, default CV = 1
        '
        CV = FNCT_PROP.RLF(Index).P1
        If CV = 0 Then
            CV = 1
        End If
        '
        CV_DEF = 0.975
        'Calculate the critical flow coefficient from ASME eqn (87)
        FCN = 520 * (CPCV * (2 / (CPCV + 1)) ^ ((CPCV + 1) / (CPCV - 1))) ^ 0.5
        Dim x_crit As Single,
            P1_temp As Single, P2_temp As Single, P2_crit As Single,
            TERM_2 As Single
        Dim x_temp As Double
        '
        'Calculate the pressure ratio above which vapour flow is critical
        '
        x_crit = (2 / (CPCV + 1)) ^ (CPCV / (CPCV - 1))
        '
        'Set the gas term from base conditions
        '
        TERM_2 = TB / 520 * bp_const / PB / (TF * Z * SG * 28.96256F) ^ 0.5
        '
        'Set FLOW_MODE
        '
        FLOW_MODE = 1
        ' TERM_2 = (TB/520)*(14.7/PB)/sqrt(TF*Z*SG*28.96256). With TB = 520 and PB = 14.7 the base
        ' factor is 1. Unlike the ASME term it multiplies the flow, so a larger TF, Z or SG lowers
        ' Q for a given area.
        Select Case CALC_VAR
            Case "CG"
                'Calculate the coefficient and the area from API eqns (90) and (91a)
                If P2 > P1 * x_crit Then
                    X = P2 / P1
                    Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                        ((1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X))) ^ 0.5
                    ' Subsonic area with the pressure term P1*(P1 - P2) under the root; feeding
                    ' this A back into the Q formula returns the same flow.
                    A = Q / (278712.0 * TERM_2 * Y * CV_DEF * (P1 * P1 - P1 * P2) ^ 0.5)
                Else
                    ' Critical area, using the table CV and P1 only.
                    A = Q / (379.4089665 * TERM_2 * FCN * CV_DEF * CV * P1)
                    '
                    FLOW_MODE = 2
                End If
            Case "Q"
                ' Here equal pressures are tested directly on P2 and P1 rather than on the ratio.
                If P2 > P1 * x_crit Then
                    ' error fix starts here...bug #302.
                    If P2 = P1 Then
                        ' at this point, coef will equal zero this results in a coeff of 0
                        ' and divides to infinity.  return a q of zero
                        Q = 0
                        Exit Select
                    End If
                    ' error fix ends here...bug #302.
                    X = P2 / P1
                    Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                        ((1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X))) ^ 0.5
                    ' Inverse of the CG subsonic formula.
                    Q = 278712.0 * A * TERM_2 * Y * CV_DEF * (P1 * P1 - P1 * P2) ^ 0.5
                Else
                    ' Critical flow is linear in P1 and A; the P2 case reuses it as its capacity
                    ' limit.
                    Q = 379.4089665 * TERM_2 * A * FCN * CV_DEF * CV * P1
                    '
                    FLOW_MODE = 2
                End If

            Case "P1"
                'Calculate the first circuit pressure for sizing purposes
                If Q = 0 Then
                    P1 = P2
                Else
                    P1_temp = 1.5 * P2
                    Do
                        X = P2 / P1_temp
                        ' error fix starts here...bug #321.
                        If X = 1 Then
                            X = 0.9999999
                        End If
                        ' error fix ends here...bug #321.
                        Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                        ((1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X))) ^ 0.5
                        ' Same fixed-point step as the ASME routine, with TERM_2 inside the
                        ' squared term: P1 = sqrt(P1*P2 + (Q/(A*278712*TERM_2*Y*CV_DEF))^2).
                        x_temp = P1 * P2 + (Q / (A * 278712.0 * TERM_2 * Y * CV_DEF)) ^ 2
                        If x_temp > 0 Then
                            P1 = x_temp ^ 0.5
                        End If
                        If Math.Abs(P1 - P1_temp) <= FNCT_GLOBAL.P_TOL Or N >= FNCT_GLOBAL.MAX_ITS Then
                            Exit Do
                        End If
                        P1_temp = P1
                        N = N + 1
                    Loop
                    ' An inlet below the outlet is clamped to it, and FLOW_MODE stays 1.
                    If (P1 - P2) < 0 Then
                        P1 = P2
                        Exit Select
                    End If
                    ' check for critical flow, and change P1 if critical 
                    ' bug #4883
                    If N < 100 Then
                        ' first check critical flow for existing P1
                        If P2 > (P1 * x_crit) Then
                            ' do nothing, x_crit flow exists, do not recalculate P1
                            Exit Select
                        End If
                    End If

                    ' Critical P1 from the linear formula, used when the subsonic result would
                    ' fall into the critical range or N reached 100.
                    P1 = Q / (379.4089665 * TERM_2 * FCN * CV_DEF * CV * A)
                    '
                    FLOW_MODE = 2

                End If
            Case "P2"
                'Calculate the second circuit pressure for sizing purposes
                If Q = 0 Then
                    P2 = P1
                Else
                    ' Check for critical flow.
                    P2_crit = 379.4089665 * TERM_2 * A * FCN * CV_DEF * CV * P1
                    ' P2_crit is the critical flow at this P1; a Q above it gives P2 = 0 with
                    ' FLOW_MODE 3.
                    If Q > P2_crit Then   ' switch to critical calculation
                        P2 = 0
                        FLOW_MODE = 3
                        Exit Select
                    End If

                    P2_temp = P1 * x_crit
                    Do
                        X = P2_temp / P1
                        ' error fix starts here...bug #321.
                        If X = 1 Then
                            X = 0.9999999
                        End If
                        ' error fix ends here...bug #321.
                        Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                        ((1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X))) ^ 0.5
                        ' Subsonic formula solved for P2, with Y from the previous estimate: P1 -
                        ' P2 = (Q/(278712*TERM_2*Y*CV_DEF*A))^2/P1.
                        P2 = P1 - (Q / (278712.0 * TERM_2 * Y * CV_DEF * A)) ^ 2 / P1
                        If P2 < 0 Then ' bypass pressure error, let flow be critical
                            P2 = P1 * x_crit
                            FLOW_MODE = 2
                            Exit Select
                        End If
                        If Math.Abs(P2 - P2_temp) <= FNCT_GLOBAL.P_TOL Or N >= FNCT_GLOBAL.MAX_ITS Then
                            Exit Do
                        End If
                        ' Keeps the next ratio below 1, so Y stays defined.
                        If P2 = P1 Then
                            P2 = 0.9999999 * P1
                        End If
                        P2_temp = P2
                        N = N + 1
                    Loop

                    ' check for critical flow, and change P2 if critical 
                    ' bug #4883
                    If N < 100 Then
                        ' first check critical flow for existing P2
                        If P2 > (P1 * x_crit) Then
                            ' do nothing, x_crit flow exists, do not recalculate P2
                            Exit Select
                        End If
                    End If
                    '  check for critical, if not then 
                    ' do nothing, and let flow be critical
                    P2 = P1 * x_crit
                    '
                    FLOW_MODE = 2
                End If
        End Select
    End Sub
    '
    Public Sub Calc_RV_GPSA(ByRef CALC_VAR As String, ByRef Index As Short _
        , ByRef A As Single, ByRef Q As Single, ByRef P1 As Double _
        , ByRef P2 As Double, ByRef TF As Single, ByRef SG As Single _
        , ByRef CPCV As Single, ByRef Z As Single, ByRef PB As Single _
        , ByRef TB As Single)
        Dim CV As Single
        Dim FCN As Single
        Dim Y As Single
        Dim TEMP As Single


        '  Per Gpsa method enter CG and then calculate Q or p1 and vice versa.
        '
        'Set CV if = 0, default to 0.975
        '
        CV = FNCT_PROP.VLV(Index).P1
        ' CV here is read from the FNCT_PROP.VLV table, not from RLF like the other methods, and a
        ' zero falls back to 0.975.
        If CV = 0 Then
            CV = 0.975
        End If


        ' Every mode calls Calc_RV_GPSA_R with the current pressures. In the P1 and P2 modes the
        ' unknown pressure is first set to the known one, and TEMP receives the returned ratio.
        Select Case CALC_VAR
            Case "CG"
                TEMP = Calc_RV_GPSA_R(A, Q, P1, P2, TF, SG, CPCV, Z, PB, TB)
            Case "Q"
                TEMP = Calc_RV_GPSA_R(A, Q, P1, P2, TF, SG, CPCV, Z, PB, TB)
            Case "P1"
                'Calculate the first circuit pressure for sizing purposes
                P1 = P2
                TEMP = Calc_RV_GPSA_R(A, Q, P1, P2, TF, SG, CPCV, Z, PB, TB)
            Case "P2"
                'Calculate the second circuit pressure for sizing purposes
                P2 = P1
                TEMP = Calc_RV_GPSA_R(A, Q, P1, P2, TF, SG, CPCV, Z, PB, TB)
        End Select
        'Critical flow coefficient and back-pressure correction, as in Calc_RV_GPSA_R
        FCN = 520 * (CPCV * (2 / (CPCV + 1)) ^ ((CPCV + 1) / (CPCV - 1))) ^ 0.5
        If TEMP > 0.5 Then
            Y = 2.130434782608696 * (CPCV / (CPCV - 1) * TEMP ^ (2 / CPCV) *
                (1 - TEMP ^ ((CPCV - 1) / CPCV)) / (1 - TEMP)) ^ 0.5 * (1 - TEMP) ^ 0.5
        Else
            Y = 1
        End If
        ' Only the CG and Q modes compute a value here; the P1 and P2 modes leave the pressures as
        ' set above.
        Select Case CALC_VAR
            Case "CG"
                A = 1 / (70.461 * FCN * CV * Y) * (TF * SG * Z) ^ 0.5 / P1 _
                    * Q
            Case "Q"
                Q = 70.461 * FCN * CV * Y * A * P1 * (TF * SG * Z) ^ (-0.5)
            Case "P1"
            Case "P2"

        End Select
    End Sub
    '
    Public Function Calc_Relief(ByRef CALC_VAR As String, ByRef Index As Short, ByRef CV As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef PATM As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef Z As Single, ByRef FLOW_MODE As Short, Optional ByRef set_p As Single = 0.0F, Optional ByRef verbose As Short = 1, Optional ByRef ignored As Short = 0) As Short
        ' Status codes: -1 for an index outside 1..UBound(RLF), -2 for a non-positive TF*SG*Z, and
        ' -3 for an unknown equation code. It is 1 after the ASME, API, AG_90 and AGCO routines,
        ' Calc_Reg's own result for regulator codes, and for code 20 it is 0 unless the F70PR
        ' routine returns -2367.
        Dim rtn As Short = 0
        '
        Select Case Index
            Case Is < 1
                rtn = -1
            Case Is > UBound(FNCT_PROP.RLF)
                rtn = -1
            Case Else
                ' Checked before dispatch because the methods take the square root of this product
                ' or divide by it.
                If TF * SG * Z <= 0 Then
                    rtn = -2
                Else
                    Select Case FNCT_PROP.RLF(Index).EQ
                        Case 0, 1, 2, 3, 5, 6, 7, 8, 11, 17, 18
                            ' Regulator equation codes go to Calc_Reg with fixed trailing
                            ' arguments 1 and 0, and its return value becomes the status.
                            rtn = Calc_Reg(CALC_VAR, Index, CV, Q, P1, P2, PATM, PB, TB, SG, TF, CPCV, Z, FLOW_MODE, 1, 0)
                        Case 13
                            ' CV is passed in the area argument, so in CG mode the valve routines
                            ' write the computed area into the caller's CV.
                            Calc_RV_API(CALC_VAR, Index, CV, Q, P1, P2, TF, SG, CPCV, Z, PB, TB, FLOW_MODE)
                            rtn = 1
                        Case 12
                            Calc_RV_ASME(CALC_VAR, Index, CV, Q, P1, P2, TF, SG, CPCV, Z, PB, TB, FLOW_MODE)
                            rtn = 1
                        Case 14
                            Calc_RV_AG_90(CALC_VAR, Index, CV, Q, P1, P2, TF, PB, TB, SG, CPCV, Z, FLOW_MODE)
                            rtn = 1
                        Case 19
                            Call Calc_RV_AGCO(CALC_VAR, Index, CV, Q, P1, P2, TF, PB, TB, SG, CPCV, Z, FLOW_MODE)
                            ' AGCO reports a rejected pressure ratio as a negative FLOW_MODE; that
                            ' value becomes the return code, and FLOW_MODE is reset to 0.
                            If (FLOW_MODE < 0) Then
                                rtn = FLOW_MODE
                                FLOW_MODE = 0
                            Else
                                rtn = 1
                            End If
                        Case 20
                            ' F70PR - Calc_RV_F70PR returns either a zero, any negative value, INPUTEXCESSIVEPR
                            '         or a ACTUAL_SET_PRESSURE
                            ' Return ACTUAL_SET_PRESSURE which happens if P1 is substituted for Set_Pressure,
                            ' and generates a new set pressure value for the user from the actual flow
                            '   INPUTEXCESSIVEPR - is special return value from Calc_RV_F70PR function notifying to
                            ' chose a higher spring
                            ' ignored = 0, false, to not ignore f70pr warnings
                            If Calc_RV_F70PR(CALC_VAR, Index, CV, Q, P1, P2, TF, SG, CPCV, Z, PB, TB, FLOW_MODE,
                                          PATM, verbose, ignored, set_p) = CShort(-2367) Then
                                rtn = -2367
                                ' default result of rtn = 0 
                            End If
                        Case Else
                            ' An equation code outside the listed cases runs no routine and clears
                            ' FLOW_MODE.
                            FLOW_MODE = 0
                            rtn = -3
                    End Select
                End If
        End Select

        Calc_Relief = rtn
    End Function
    '
    Public Sub Calc_RV_AG_90(ByRef CALC_VAR As String, ByRef Index As Short _
        , ByRef A As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single _
        , ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single _
        , ByRef CPCV As Single, ByRef Z As Single, ByRef FLOW_MODE As Short)
        Dim REAL_C As Single
        Dim FCN As Single
        Dim TERM_2 As Single
        Dim Y As Single
        Dim P_LOW As Single
        Dim P_HIGH As Single
        Dim INCREMENT As Single
        Dim IT As Short
        Dim K As Short
        Dim DELTA_P As Double
        Dim Q2 As Double
        Dim PR_TERM As Double
        '
        ' coefficient and exponents of the fitted pressure profile, and the valve CV
        '
        Dim COEF_A As Single = FNCT_PROP.RLF(Index).P1
        ' COEF_A, EXP_P1 and EXP_P2 define the fitted coefficient REAL_C =
        ' COEF_A*P2^EXP_P2/P1^EXP_P1, used while the drop is below 15; CV is used only in the
        ' critical formulas.
        Dim EXP_P1 As Single = FNCT_PROP.RLF(Index).P2
        Dim EXP_P2 As Single = FNCT_PROP.RLF(Index).P3
        Dim CV As Single = FNCT_PROP.RLF(Index).CV
        '
        'Set TERM_2 from base conditions, taking the Z-Factor into account
        '
        TERM_2 = TB / 520 * bp_const / PB / (TF * Z * SG * 28.96256F) ^ 0.5
        '
        'Calculate the critical flow coefficient
        '
        FCN = 520 * (CPCV * (2 / (CPCV + 1)) ^ ((CPCV + 1) / (CPCV - 1))) ^ 0.5
        FLOW_MODE = 1
        ' The regime here is chosen by the pressure drop rather than by the ratio: P1 - P2 below
        ' 15 uses the fitted subsonic formula, and a larger drop uses the critical formula with
        ' FLOW_MODE 2.
        Select Case CALC_VAR
            Case "CG"
                ' calculate CG
                ' computational routine with 2 pressures and VFR as knowns, returns the area "A"
                '
                '   The coefficient of contraction depends upon the pressures, so a pressure
                '   profile which best conforms to the data has been "fitted" to the data.
                If (P1 - P2) < 15 Then '
                    ' Equal pressures return zero area with FLOW_MODE 1 and leave the sub at once.
                    If P2 = P1 Then
                        A = 0
                        Exit Sub
                    End If
                    'Calculate the expansion factor and the coefficient from the fitted profile
                    Y = Math.Pow((CPCV / (CPCV - 1) * (Math.Pow((P2 / P1), (2 / CPCV)) - Math.Pow((P2 / P1), ((CPCV + 1) / CPCV)))), 0.5)
                    ' Y here is sqrt(k/(k-1)*(X^(2/k) - X^((k+1)/k))) with no division by 1 - X,
                    ' so X = 1 gives Y = 0. Example: COEF_A = 1, EXP_P1 = EXP_P2 = 0.5, P1 = 100,
                    ' P2 = 90 gives REAL_C = sqrt(90)/sqrt(100) ≈ 0.949.
                    REAL_C = COEF_A * P2 ^ EXP_P2 / P1 ^ EXP_P1
                    A = Q / (278700 * REAL_C * Y * TERM_2 * P1)
                Else
                    A = Q / (379.2 * FCN * CV * TERM_2 * P1)
                    FLOW_MODE = 2
                End If
            Case "Q"
                ' return q
                '       Returns "Q Vapor Flowrate", for a given P1 INTO P2
                If (P1 - P2) < 15 Then
                    If P2 = P1 Then
                        Q = 0
                        Exit Sub
                    End If
                    'Calculate the expansion factor and the coefficient from the fitted profile
                    Y = Math.Pow((CPCV / (CPCV - 1) * (Math.Pow((P2 / P1), (2 / CPCV)) - Math.Pow((P2 / P1), ((CPCV + 1) / CPCV)))), 0.5)
                    ' Same fitted coefficient as the CG case, so this Q and the CG area are
                    ' inverses of each other.
                    REAL_C = COEF_A * P2 ^ EXP_P2 / P1 ^ EXP_P1
                    Q = 278700 * A * REAL_C * Y * TERM_2 * P1

                Else
                    ' return
                    Q = 379.2 * A * FCN * CV * TERM_2 * P1
                    FLOW_MODE = 2
                End If
            Case "P1"
                ' CALCULATION 1 Flow: Calculate P1 for critical flow
                ' CALCULATION 2 if the pressure drop is below 15, search P1 between P2 and twice that value

                If Q = 0 Then
                    P1 = P2
                Else
                    ' The critical estimate comes first, and its distance above P2 decides whether
                    ' it is kept or used to bound the subsonic search.
                    P1 = Q / (379.2 * FCN * CV * TERM_2 * A)                                 ' per CALCULATION 1
                    ' An estimate below the outlet returns P1 = 0, which marks no solution.
                    If (P1 - P2 < 0) Then
                        ' inlet lt outlet
                        P1 = 0
                        Exit Sub
                    ElseIf ((P1 - P2) < 15) Then
                        ' Grid search between P2 and twice the critical estimate: each pass tries
                        ' 11 evenly spaced pressures, then narrows to the step that brackets Q.
                        P_HIGH = P1 * 2
                        P_LOW = P2
                        Do
                            INCREMENT = (P_HIGH - P_LOW) / 10
                            IT = 0
                            K = 0
                            Do
                                ' At K = 0 the trial equals P2, where Y = 0 and so Q2 = 0, so the
                                ' scan always starts below Q.
                                DELTA_P = P_LOW + K * INCREMENT
                                Y = Math.Pow(CPCV / (CPCV - 1) * (Math.Pow(P2 / DELTA_P, (2 / CPCV)) - Math.Pow(P2 / DELTA_P, ((CPCV + 1) / CPCV))), 0.5)
                                REAL_C = COEF_A * P2 ^ EXP_P2 / DELTA_P ^ EXP_P1
                                Q2 = 278700 * A * REAL_C * Y * TERM_2 * DELTA_P
                                If (Math.Abs(Q2 - Q) < FNCT_GLOBAL.Q_TOL) Then
                                    IT = 1
                                    Exit Do
                                Else
                                    ' Flow rises with the inlet pressure, so the first trial above
                                    ' Q brackets the answer between it and the previous trial.
                                    If (Q2 > Q) Then
                                        IT = -1
                                        Exit Do
                                    End If
                                End If
                                K = K + 1
                            Loop Until K > 10
                            Select Case IT
                                ' No trial up to P_HIGH reached Q within Q_TOL or exceeded it, so
                                ' P1 = 0 is returned with FLOW_MODE 1.
                                Case 0 'does not converge
                                    P1 = 0
                                    Exit Sub
                                Case 1
                                    Exit Do
                                Case -1
                            End Select
                            If (INCREMENT <= FNCT_GLOBAL.P_TOL) Then
                                Exit Do
                            End If
                            ' Example: P_LOW = 100 and P_HIGH = 220 give INCREMENT 12. If the
                            ' trial at 136 is the first above Q, the next pass scans 124 to 136 in
                            ' steps of 1.2.
                            P_LOW = DELTA_P - INCREMENT
                            P_HIGH = DELTA_P
                        Loop
                        ' Ends on the last trial pressure, whether it matched within Q_TOL or the
                        ' bracket shrank to P_TOL.
                        P1 = DELTA_P
                    Else
                        ' A critical estimate 15 or more above P2 is kept as P1.
                        FLOW_MODE = 2
                    End If
                End If
            Case "P2"
                '  P2 CALCULATION from AG_90
                If Q = 0 Then
                    P2 = P1
                Else
                    ' Critical capacity at this P1; a Q within Q_TOL of it puts P2 at the 15
                    ' boundary with FLOW_MODE 2.
                    Q2 = 379.2 * A * FCN * CV * TERM_2 * P1
                    If (Math.Abs(Q2 - Q) <= FNCT_GLOBAL.Q_TOL) Then
                        P2 = P1 - 15
                        FLOW_MODE = 2
                        Exit Select
                    End If
                    ' Scans from P1 - 15 up to P1. Flow falls as the outlet rises, so the first
                    ' trial with Q2 below Q brackets the answer, and later passes refine as in the
                    ' P1 search.
                    P_HIGH = P1
                    P_LOW = P1 - 15
                    Do
                        INCREMENT = (P_HIGH - P_LOW) / 10
                        IT = 0
                        K = 0
                        Do
                            DELTA_P = P_LOW + K * INCREMENT
                            ' A negative trial outlet ends the search with P2 = 0.
                            If (DELTA_P < 0) Then
                                ' outlet pressure = negative number
                                IT = -2
                                Exit Do
                            End If
                            PR_TERM = Math.Pow(DELTA_P / P1, 2 / CPCV) - Math.Pow(DELTA_P / P1, ((CPCV + 1) / CPCV))
                            If (PR_TERM < 0) Then ' negative square root due to coefficients, bug #4081.
                                IT = -2
                                Exit Do
                            Else
                                Y = Math.Pow(CPCV / (CPCV - 1) * PR_TERM, 0.5)
                            End If
                            REAL_C = COEF_A * DELTA_P ^ EXP_P2 / P1 ^ EXP_P1
                            Q2 = 278700 * A * REAL_C * Y * TERM_2 * P1
                            If (Math.Abs(Q2 - Q) < FNCT_GLOBAL.Q_TOL) Then
                                IT = 1
                                Exit Do
                            Else
                                ' A zero flow, as at a trial equal to P1 where Y = 0, counts as
                                ' neither a match nor a bracket, and the scan moves on.
                                If (Q2 = 0) Then
                                ElseIf (Q2 < Q) Then
                                    IT = -1
                                    Exit Do
                                End If
                            End If
                            K = K + 1
                        Loop Until K > 10
                        ' Both -2 and 0 return P2 = 0 with FLOW_MODE 1. The 0 case happens when
                        ' every trial flow stays at or above Q, for example when Q exceeds the
                        ' flow at P1 - 15.
                        Select Case IT
                            Case -2
                                P2 = 0
                                Exit Sub
                            Case 0 'does not converge
                                P2 = 0
                                Exit Sub
                            Case 1
                                Exit Do
                            Case -1
                        End Select
                        If (INCREMENT <= FNCT_GLOBAL.P_TOL) Then
                            Exit Do
                        End If
                        P_LOW = DELTA_P - INCREMENT
                        P_HIGH = DELTA_P
                    Loop
                    P2 = DELTA_P
                End If
        End Select
    End Sub '
    Public Function Calc_RV_GPSA_R(ByRef A As Single, ByRef Q As Single, ByRef P1 As Double, ByRef P2 As Double, ByRef TF As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef Z As Single, ByRef PB As Single, ByRef TB As Single) As Single
        Dim FCN As Single
        Dim Y As Single
        Dim KB As Single
        Dim X As Single
        ' Returns the ratio P2/P1 as Single, after the nudge below moves an exact 1 to 0.9999999.
        X = P2 / P1
        ' bug #345 when pressures are nearly equal, then pg1 = pg2 when
        ' pressures as a floating point are not evaluated to absolutely the same
        ' at once.
        ' this is also true of asme equations for their "cg" calculation
        ' when the pressures are nearly equal, the calculation of x = 1
        ' will result in a divide by zero fault.
        ' adjusting x to a different value will prevent a zero divide result
        If X = 1 Then
            X = 0.9999999
        End If
        '
        'Calculate the Y factor from API eqn (93)
        ' here we set the pressure limit to 0.5...see API 520 vol.1 par. 3.3.4.1
        If X > 0.5 Then
            Y = (CPCV / (CPCV - 1) * X ^ (2 / CPCV) *
                (1 - X ^ ((CPCV - 1) / CPCV)) / (1 - X)) ^ 0.5
            KB = 2.130434782608696 * Y * (1 - X) ^ 0.5
        Else
            KB = 1
        End If
        '
        'Calculate the critical flow coefficient from API eqn (87)
        '
        FCN = 520 * (CPCV * (2 / (CPCV + 1)) ^ ((CPCV + 1) / (CPCV - 1))) ^ 0.5
        '
        Calc_RV_GPSA_R = X
    End Function '
    ''' <summary>
    ''' Critical-only calibration method: any ratio P2/P1 above 0.5 gives a zero result with
    ''' FLOW_MODE -3, which Calc_Relief turns into its return code.
    ''' </summary>
    Public Sub Calc_RV_AGCO(ByRef CALC_VAR As String, ByRef Index As Short, ByRef A As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef Z As Single, ByRef FLOW_MODE As Short)
        '
        ' per AGCO calibration spreadsheet
        '
        Dim CV As Single
        Dim FCN As Single
        Dim TERM_2 As Single
        CV = FNCT_PROP.RLF(Index).P1
        ' This TERM_2 leaves out the 28.96256 factor inside the root that the API and AG_90 terms
        ' use.
        TERM_2 = TB / 520 * bp_const / PB / (TF * Z * SG) ^ 0.5
        ' Fitted critical coefficient as a function of CPCV; CPCV = 1.3 gives 336.158 * 0.920 *
        ' 1.121 ≈ 347.
        FCN = 336.15767 * 0.93806117 ^ CPCV * CPCV ^ 0.43596218
        FLOW_MODE = 1
        Select Case CALC_VAR
            Case "CG"
                '   returns value of a
                ' AREA
                If (P2 / P1) > 0.5 Then
                    A = 0
                    FLOW_MODE = -3
                Else
                    ' The area is linear in Q and inverse in P1; CV is the P1 field of the table
                    ' row.
                    A = Q / (70.41567F * FCN * CV * TERM_2 * P1)
                    FLOW_MODE = 2
                End If
            Case "Q"
                ' VFR
                If (P2 / P1) > 0.5 Then
                    Q = 0
                    FLOW_MODE = -3
                Else
                    Q = 70.41567F * A * FCN * CV * TERM_2 * P1

                    FLOW_MODE = 2
                End If
            Case "P1"
                'INLET PRESSURE
                If Q = 0 Then
                    P1 = P2
                Else
                    ' P1 comes from the critical formula and is then rejected, as P1 = 0, if the
                    ' resulting ratio is above 0.5.
                    P1 = Q / (70.41567F * FCN * CV * TERM_2 * A)

                    If (P2 / P1) > 0.5 Then
                        P1 = 0
                        FLOW_MODE = -3
                        Exit Sub
                    Else
                        FLOW_MODE = 2
                    End If
                End If
            Case "P2"
                'OUTLET PRESSURE
                If Q = 0 Then
                    P2 = P1
                    Exit Select
                End If
                ' A nonzero flow has no outlet-pressure solution in this method, so P2 = 0 with
                ' FLOW_MODE -3.
                P2 = 0
                FLOW_MODE = -3
        End Select
        '
    End Sub
    '
    Public Function Map_Rlf_Table_Aus(ByVal aus As String) As String
        ' convert excel length to sql storage
        Dim d As String = ""
        ' Matching is case-insensitive through UCase. For example, "in" maps to "Inches sq", while
        ' a name not listed, such as "yards", comes back unchanged in its original case.
        Dim val As String = UCase(aus)
        '
        Select Case val
            Case "CENTIMETRES", "CENTIMETERS", "CM"
                d = "cm sq"
            Case "FEET", "FT"
                d = "Feet sq"
            Case "INCHES", "IN"
                d = "Inches sq"
            Case "METRES", "METERS", "M"
                d = "Metres sq"
            Case "MILLIMETRES", "MILLIMETERS", "MM"
                d = "mm sq"
            Case Else
                d = aus
        End Select
        Return d
    End Function
 
End Module
