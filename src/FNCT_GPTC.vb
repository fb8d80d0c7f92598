Module FNCT_GPTC


    'Subroutine To Calculate Generalized Piping Stress Calculations (ASME B31.G)...
    Public Sub Calc_GPTC(ByRef D As Single, ByRef T As Single, ByRef P As Single, ByRef BD As Single, ByRef H As Single, ByRef L As Single, ByRef BACKFILL As Short, ByRef IFACT As Short, ByRef SUPPORT As Short, ByRef ST As Single, ByRef S_HOOP As Single, ByRef S_EXT As Single, ByRef OMEGA As Single, ByRef CALC_VAR As String)

        Dim A As Single
        Dim B As Single
        Dim C As Single
        Dim E As Single
        Dim F As Single
        Dim I As Integer
        ' M holds the load term 0.0833·C·OMEGA·BD² + 0.0104·L·D·A/(π·H²), whose first part grows
        ' with trench width squared and whose second falls with depth squared; the "P" case reuses
        ' M for the whole stress numerator.
        Dim M As Double
        Dim X As Double
        Dim Y As Double
        Dim Z As Double
        Dim S_SUM As Single
        Dim W1 As Single
        Dim W2 As Single


        'Define Constants...
        '0=4"; 1=6"; 2=8"; 3=10"; 4=12"; 5=16"; 6=20"...
        Select Case SUPPORT
            ' SUPPORT 0–6 picks the E and F pair used in S_EXT; any other value leaves both at 0,
            ' so the direct S_EXT formula yields 0.
            Case 0  '4"
                E = 0.11
                F = 0.294

            Case 1  '6"
                E = 0.108
                F = 0.235

            Case 2  '8"
                E = 0.103
                F = 0.189

            Case 3  '10"
                E = 0.096
                F = 0.157

            Case 4  '12"
                E = 0.089
                F = 0.138

            Case 5  '16"
                E = 0.085
                F = 0.128

            Case 6  '20"
                E = 0.083
                F = 0.125

        End Select

        ' IFACT 0–3 scales the L term by A = 0.5, 1, 1.5 or 2; any other value leaves A at 0 and
        ' removes L from M.
        Select Case IFACT
            Case 0
                A = 0.5

            Case 1
                A = 1

            Case 2
                A = 1.5

            Case 3
                A = 2

        End Select


        ' CALC_VAR names the unknown to solve for; that argument is overwritten, the others are
        ' read as inputs, and S_HOOP and S_EXT receive the stresses at the solution.
        Select Case CALC_VAR

            Case "D"
                C = Calc_GPTC_CD(H, BD, BACKFILL)

                ' Starts at D = 1.0 and rescales by the relative stress error; ST 20000 against
                ' S_SUM 15000 scales D by 1.25, since a larger D raises both stresses.
                D = 1.0
                For I = 1 To 100
                    M = 0.0833 * C * OMEGA * BD * BD + 0.0104 * L * D * A / (3.141592654 * H * H)
                    S_EXT = 3 * F * M * 3.0E+07 * D * T / (3.0E+07 * T ^ 3 + 3 * E * P * D ^ 3)
                    S_HOOP = P * D / (2 * T)
                    S_SUM = S_HOOP + S_EXT
                    ' Stops once within 1 unit of ST; otherwise all 100 passes run and the last D
                    ' is kept.
                    If Math.Abs(ST - S_SUM) < 1 Then Exit For

                    D = D * (1 + (ST - S_SUM) / ST)

                Next I

                ' ST is overwritten with the stress actually reached, which differs from the
                ' target when the loop did not converge.
                ST = S_SUM


            Case "T"
                C = Calc_GPTC_CD(H, BD, BACKFILL)

                ' The starting guess puts hoop stress alone at half of ST; a thicker wall lowers
                ' stress, so T is multiplied by 1 − error/ST, and S_SUM 10000 against ST 20000
                ' halves T.
                T = P * D / ST
                For I = 1 To 30
                    M = 0.0833 * C * OMEGA * BD * BD + 0.0104 * L * D * A / (3.141592654 * H * H)
                    S_EXT = 3 * F * M * 3.0E+07 * D * T / (3.0E+07 * T ^ 3 + 3 * E * P * D ^ 3)
                    S_HOOP = P * D / (2 * T)
                    S_SUM = S_HOOP + S_EXT
                    If Math.Abs(ST - S_SUM) < 1 Then Exit For

                    T = T * (1 - (ST - S_SUM) / ST)

                Next I
                ST = S_SUM


            Case "P"
                C = Calc_GPTC_CD(H, BD, BACKFILL)

                ' Closed form for P: with a = 3.0E+07·T³ and b = 3·E·D³, ST = P·D/(2T) + M/(a +
                ' b·P) multiplied out gives X·P² + Y·P + Z = 0 with X, Y and Z as below.
                M = 0.0833 * C * OMEGA * BD * BD + 0.0104 * L * D * A / (3.141592654 * H * H)
                M = 3 * F * M * 3.0E+07 * D * T
                X = D / (2 * T) * 3 * E * D ^ 3
                Y = D / (2 * T) * 3.0E+07F * T ^ 3 - ST * 3 * E * D ^ 3
                Z = M - ST * 3.0E+07F * T ^ 3

                W1 = (-Y + (Y ^ 2 - 4 * X * Z) ^ 0.5) / (2 * X)
                W2 = (-Y - (Y ^ 2 - 4 * X * Z) ^ 0.5) / (2 * X)

                ' The larger root of the quadratic is taken as P, and the stresses below are
                ' recomputed from it.
                If W1 > W2 Then
                    P = W1
                Else
                    P = W2
                End If


                S_EXT = M / (3.0E+07 * T ^ 3 + 3 * E * P * D ^ 3)
                S_HOOP = P * D / (2 * T)

            Case "W"
                S_HOOP = P * D / (2 * T)

                ' If hoop stress alone reaches ST, no trench width can satisfy it; the routine
                ' returns with BD set to 0.
                If S_HOOP >= ST Then
                    BD = 0
                    Exit Sub
                Else
                    B = D / 12
                    ' The width search starts at B = D/12; a ratio H/B under 0.5 returns BD = 0
                    ' without searching.
                    If H / B < 0.5 Then
                        BD = 0
                        Exit Sub
                    Else

                        ' BD steps up by 0.001 from B for at most 100000 steps, stopping at the
                        ' first width whose combined stress reaches ST; if none does, BD ends at B
                        ' + 100.
                        For I = 1 To 100000
                            BD = B + I * 0.001
                            C = Calc_GPTC_CD(H, BD, BACKFILL)
                            M = 0.0833 * C * OMEGA * BD * BD + 0.0104 * L * D * A / (3.141592654 * H * H)
                            S_EXT = 3 * F * M * 3.0E+07 * D * T / (3.0E+07 * T ^ 3 + 3 * E * P * D ^ 3)
                            S_SUM = S_HOOP + S_EXT
                            If S_SUM >= ST Then Exit For

                        Next I

                    End If
                End If

            Case "H"
                S_HOOP = P * D / (2 * T)

                ' Hoop stress alone at or above ST returns both H and ST as 0.
                If S_HOOP >= ST Then
                    H = 0
                    ST = 0
                    Exit Sub
                Else
                    B = BD * 0.5
                    ' Depth starts 0.001 above BD/2 and rises in 0.001 steps, stopping at the
                    ' first depth whose combined stress is at or below ST.
                    For I = 1 To 100000
                        H = B + 0.001 * I
                        C = Calc_GPTC_CD(H, BD, BACKFILL)
                        M = 0.0833 * C * OMEGA * BD * BD + 0.0104 * L * D * A / (3.141592654 * H * H)
                        S_EXT = 3 * F * M * 3.0E+07 * D * T / (3.0E+07 * T ^ 3 + 3 * E * P * D ^ 3)
                        S_SUM = S_HOOP + S_EXT
                        If S_SUM <= ST Then Exit For

                    Next I
                End If

            Case "L"
                S_HOOP = P * D / (2 * T)
                S_EXT = ST - S_HOOP

                C = Calc_GPTC_CD(H, BD, BACKFILL)

                ' Inverts the S_EXT formula for M from the stress left after hoop, then removes
                ' the soil part of M and solves the live-load term for L; a negative L means soil
                ' load alone exceeds the remaining stress.
                M = S_EXT * (3.0E+07 * T ^ 3 + 3 * E * P * D ^ 3) / (3 * F * 3.0E+07F * D * T)

                L = (M - 0.0833 * C * OMEGA * BD * BD) * 3.141592654 * H * H / (0.0104 * D * A)

            Case "ST"

                C = Calc_GPTC_CD(H, BD, BACKFILL)

                M = 0.0833 * C * OMEGA * BD * BD + 0.0104 * L * D * A / (3.141592654 * H * H)
                S_EXT = 3 * F * M * 3.0E+07 * D * T / (3.0E+07 * T ^ 3 + 3 * E * P * D ^ 3)
                S_HOOP = P * D / (2 * T)

                ' Direct case: every input is given and the result is the sum of hoop and external
                ' stresses.
                ST = S_HOOP + S_EXT

        End Select

    End Sub


    'Function To Calculate The Drag Coefficient Of A Buried Pipe (B31.G Appendix B)...
    '0=Side Drag Coefficient Of Earth On Buried Pipe; 1=Side Drag Coefficient Of Cohesionless/Partially Cohesive/Cohesive Soils On Buried Pipe; 2=Side Drag Coefficient Of Cohesive Soils On Buried Pipe; 3=Side Drag Coefficient Of Cohesionless Soils On Buried Pipe...
    Public Function Calc_GPTC_CD(ByRef H As Single, ByRef BD As Single, ByRef BACKFILL As Short) As Single

        Dim HOR As Single

        'Initialize The Default Value...
        Calc_GPTC_CD = 0

        'Calculate The Aspect Ratio...
        HOR = H / BD

        ' BACKFILL 0–4 each has its own curve and any other value returns 0; each curve is clamped
        ' below HOR 0.5 and above 15, and a BD of 0 with positive H makes HOR infinite, taking the
        ' above-15 value.
        Select Case BACKFILL

            Case 0  '0
                'Determine The Drag Coefficient...
                Select Case HOR

                    Case Is < 0.5
                        Calc_GPTC_CD = 0.455

                    Case Is > 15
                        Calc_GPTC_CD = 2.599

                    Case Else
                        ' Seventh-degree fit in HOR; traced for this curve, HOR 1 gives about
                        ' 0.830 and HOR 0.5 about 0.455, matching the lower clamp so the curve
                        ' joins without a step.
                        Calc_GPTC_CD = 0.000628974 + 0.997581 * HOR - 0.189073 * HOR ^ 2 + 0.0228037 * HOR ^ 3 - 0.00184336 * HOR ^ 4 + 0.0000963905 * HOR ^ 5 - 0.00000292174 * HOR ^ 6 + 0.0000000386845 * HOR ^ 7

                End Select


            Case 1  '1
                'Determine The Drag Coefficient...
                Select Case HOR

                    Case Is < 0.5
                        Calc_GPTC_CD = 0.461

                    Case Is > 15
                        Calc_GPTC_CD = 3.03

                    Case Else
                        Calc_GPTC_CD = 0.000797124 + 0.998223 * HOR - 0.163485 * HOR ^ 2 + 0.0174335 * HOR ^ 3 - 0.00130018 * HOR ^ 4 + 0.0000660372 * HOR ^ 5 - 0.0000020343 * HOR ^ 6 + 0.0000000282527 * HOR ^ 7

                End Select


            Case 2  '2
                'Determine The Drag Coefficient...
                Select Case HOR

                    Case Is < 0.5
                        Calc_GPTC_CD = 0.464

                    Case Is > 15
                        Calc_GPTC_CD = 3.333

                    Case Else
                        Calc_GPTC_CD = -0.00164999 + 1.00195 * HOR - 0.149525 * HOR ^ 2 + 0.014334 * HOR ^ 3 - 0.0009263 * HOR ^ 4 + 0.0000383729 * HOR ^ 5 - 0.00000088954 * HOR ^ 6 + 0.00000000831602 * HOR ^ 7

                End Select


            Case 3  '3
                'Determine The Drag Coefficient...
                Select Case HOR

                    Case Is < 0.5
                        Calc_GPTC_CD = 0.469

                    Case Is > 15
                        Calc_GPTC_CD = 3.846

                    Case Else
                        Calc_GPTC_CD = -0.000658905 + 1.00214 * HOR - 0.131429 * HOR ^ 2 + 0.0115967 * HOR ^ 3 - 0.00075311 * HOR ^ 4 + 0.0000349463 * HOR ^ 5 - 0.00000101032 * HOR ^ 6 + 0.0000000132638 * HOR ^ 7

                End Select


            Case 4  '4
                'Determine The Drag Coefficient...
                Select Case HOR

                    Case Is < 0.5
                        Calc_GPTC_CD = 0.474

                    Case Is > 15
                        Calc_GPTC_CD = 4.545

                    Case Else
                        Calc_GPTC_CD = 0.000202117 + 1.00084 * HOR - 0.110787 * HOR ^ 2 + 0.00829341 * HOR ^ 3 - 0.000469715 * HOR ^ 4 + 0.0000200636 * HOR ^ 5 - 0.000000566942 * HOR ^ 6 + 0.00000000762801 * HOR ^ 7

                End Select

        End Select

    End Function

End Module
