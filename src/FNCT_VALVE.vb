Option Strict Off
Option Explicit On
Module FNCT_VALVE
    ' Calculates Cv from flow and pressure drop or pressure drop from flow and cv, etc


    Function Calc_Crane(ByRef CALC_VAR As String, ByRef VLV_INDEX As Short, ByRef CV As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef SG As Single, ByRef CPCV As Single) As Short
        ' Calculates the CV, Q, Pdrop or P2 for a Crane valve
        Dim ITERS As Short
        Dim Y As Single
        Dim P2_OLD, CV_OLD As Single
        Dim D As Single
        Calc_Crane = 0
        ' The stored valve diameter is multiplied by Calc_Fact for the record's DUS field before
        ' it feeds the D^4/CV^2 chart entry in Calc_Crane_Y.
        D = VLV(VLV_INDEX).D * Calc_Fact("DUS", VLV(VLV_INDEX).DUS, 0)

        Select Case CALC_VAR
            Case "CV"
                ' Starting estimate taken with Y = 1. The first Y inside the loop is sized from
                ' the CV value the caller passed in, and later passes use the CV just computed.
                CV_OLD = Q / 1362 * (TF * SG / (P1 * P1 - P1 * P2)) ^ 0.5
                Do
                    Y = Calc_Crane_Y(P1, P2, D, CV, CPCV)
                    CV = Q / (1362 * Y) * (TF * SG / (P1 * P1 - P1 * P2)) ^ 0.5
                    ' Stops once successive CV values differ by no more than Q_TOL, or after
                    ' MAX_ITS passes, keeping the last CV either way.
                    If Not (Math.Abs(CV - CV_OLD) > Q_TOL And ITERS < MAX_ITS) Then Exit Do
                    ITERS = ITERS + 1
                    CV_OLD = CV
                Loop
            Case "Q"
                Y = Calc_Crane_Y(P1, P2, D, CV, CPCV)
                ' Worked example: CV=10, P1=100, P2=95, TF=520, SG=1 is a 5% drop, so Y=1.
                ' P1²−P1·P2=500, 500/520≈0.962, its root ≈0.981, and Q≈1362·10·0.981≈13,360.
                Q = 1362 * CV * Y * (TF * SG) ^ (-0.5) * (P1 * P1 - P1 * P2) ^ 0.5
            Case "P1"
                ' Positive root of P1² − P2·P1 − TF·SG·(Q/(1362·CV·Y))² = 0, taken first with Y=1;
                ' the loop repeats it with the chart Y. P2_OLD here holds the previous P1.
                P2_OLD = (P2 + (P2 * P2 + 4 * TF * SG * (Q / (CV * 1362)) ^ 2) ^ 0.5) * 0.5
                Do
                    Y = Calc_Crane_Y(P1, P2, D, CV, CPCV)
                    P1 = (P2 + (P2 * P2 + 4 * TF * SG * (Q / (CV * Y * 1362)) ^ 2) ^ 0.5) * 0.5
                    If Not (Math.Abs(P1 - P2_OLD) > P_TOL And ITERS < MAX_ITS) Then Exit Do
                    ITERS = ITERS + 1
                    P2_OLD = P1
                Loop
            Case "P2"
                ' The same equation rearranged for P2 with Y=1. A result at or below zero sets P2
                ' to 0 and returns -1 without iterating.
                P2_OLD = (P1 ^ 2 - (Q / (CV * 1362)) ^ 2 * TF * SG) / P1
                If P2_OLD <= 0 Then
                    P2 = 0
                    Calc_Crane = -1
                Else
                    Do
                        Y = Calc_Crane_Y(P1, P2, D, CV, CPCV)
                        P2 = (P1 ^ 2 - (Q / (CV * Y * 1362)) ^ 2 * TF * SG) / P1
                        If Not (Math.Abs(P2 - P2_OLD) > P_TOL And ITERS < MAX_ITS) Then Exit Do
                        ITERS = ITERS + 1
                        P2_OLD = P2
                    Loop
                End If
        End Select
    End Function

    ''' <summary>
    ''' Expansion factor from piecewise-linear chart fits, chosen by the fractional drop x =
    ''' (P1−P2)/P1, the ratio 891·D^4/CV^2 and CPCV. In each band Y = 1 − slope·x until x reaches
    ''' the band's breakpoint, after which Y is held at a fixed floor.
    ''' </summary>
    Function Calc_Crane_Y(ByRef P1 As Single, ByRef P2 As Single, ByRef D As Single, ByRef CV As Single, ByRef CPCV As Single) As Single
        Dim CRANE_DATA_S1, CRANE_DATA_S2 As Single
        Dim CRANE_DATA_L1 As Single
        Dim D4OVCV2 As Single
        Dim XT_PCT As Single

        XT_PCT = (P1 - P2) / P1
        ' Drops of 10% or less use Y = 1 with no chart lookup.
        If XT_PCT <= 0.1 Then
            Calc_Crane_Y = 1
            Exit Function
        End If
        ' calculate D^4/Cv^2 for curve entry

        D4OVCV2 = CSng(891 * D ^ 4 / (CV * CV))

        ' assume low cp/cv value
        If CPCV <= 1.3D Then

            ' Bands are open at the top, so a ratio of exactly 1.5 falls in the "< 2" band.
            ' Example: ratio 5 and x = 0.3 use the "< 6" row; 0.3 < 0.678, so Y = 1 − 0.486726·0.3
            ' ≈ 0.854.
            Select Case D4OVCV2
                Case Is < 1.5
                    If XT_PCT < 0.525 Then CRANE_DATA_S1 = 1 - (0.739048 * XT_PCT) Else CRANE_DATA_S1 = 0.612
                Case Is < 2
                    If XT_PCT < 0.55 Then CRANE_DATA_S1 = 1 - (0.670909 * XT_PCT) Else CRANE_DATA_S1 = 0.631
                Case Is < 3
                    If XT_PCT < 0.593 Then CRANE_DATA_S1 = 1 - (0.615514 * XT_PCT) Else CRANE_DATA_S1 = 0.635
                Case Is < 4
                    If XT_PCT < 0.642 Then CRANE_DATA_S1 = 1 - (0.53271 * XT_PCT) Else CRANE_DATA_S1 = 0.658
                Case Is < 6
                    If XT_PCT < 0.678 Then CRANE_DATA_S1 = 1 - (0.486726 * XT_PCT) Else CRANE_DATA_S1 = 0.67
                Case Is < 8
                    If XT_PCT < 0.722 Then CRANE_DATA_S1 = 1 - (0.436288 * XT_PCT) Else CRANE_DATA_S1 = 0.685
                Case Is < 10
                    If XT_PCT < 0.75 Then CRANE_DATA_S1 = 1 - (0.402667 * XT_PCT) Else CRANE_DATA_S1 = 0.698
                Case Is < 15
                    If XT_PCT < 0.773 Then CRANE_DATA_S1 = 1 - (0.38163 * XT_PCT) Else CRANE_DATA_S1 = 0.705
                Case Is < 20
                    If XT_PCT < 0.807 Then CRANE_DATA_S1 = 1 - (0.349442 * XT_PCT) Else CRANE_DATA_S1 = 0.718
                Case Is < 40
                    If XT_PCT < 0.831 Then CRANE_DATA_S1 = 1 - (0.33935 * XT_PCT) Else CRANE_DATA_S1 = 0.718
                Case Is < 100
                    If XT_PCT < 0.877 Then CRANE_DATA_S1 = 1 - (0.321551 * XT_PCT) Else CRANE_DATA_S1 = 0.718
                Case Else
                    If XT_PCT < 0.92 Then CRANE_DATA_S1 = 1 - (0.306522 * XT_PCT) Else CRANE_DATA_S1 = 0.718
            End Select

            ' Use the F F value (ORIFICE CHART) for caclulations

            Calc_Crane_Y = CRANE_DATA_S1

        ElseIf CPCV >= 1.3D AndAlso CPCV <= 1.4D Then

            ' Lower of the two tables bracketing CPCV between 1.3 and 1.4. It repeats the low-CPCV
            ' table exactly, and CPCV of exactly 1.3 never reaches it because the first branch
            ' takes values up to 1.3.
            Select Case D4OVCV2
                Case Is < 1.5
                    If XT_PCT < 0.525 Then CRANE_DATA_S1 = 1 - (0.739048 * XT_PCT) Else CRANE_DATA_S1 = 0.612
                Case Is < 2
                    If XT_PCT < 0.55 Then CRANE_DATA_S1 = 1 - (0.670909 * XT_PCT) Else CRANE_DATA_S1 = 0.631
                Case Is < 3
                    If XT_PCT < 0.593 Then CRANE_DATA_S1 = 1 - (0.615514 * XT_PCT) Else CRANE_DATA_S1 = 0.635
                Case Is < 4
                    If XT_PCT < 0.642 Then CRANE_DATA_S1 = 1 - (0.53271 * XT_PCT) Else CRANE_DATA_S1 = 0.658
                Case Is < 6
                    If XT_PCT < 0.678 Then CRANE_DATA_S1 = 1 - (0.486726 * XT_PCT) Else CRANE_DATA_S1 = 0.67
                Case Is < 8
                    If XT_PCT < 0.722 Then CRANE_DATA_S1 = 1 - (0.436288 * XT_PCT) Else CRANE_DATA_S1 = 0.685
                Case Is < 10
                    If XT_PCT < 0.75 Then CRANE_DATA_S1 = 1 - (0.402667 * XT_PCT) Else CRANE_DATA_S1 = 0.698
                Case Is < 15
                    If XT_PCT < 0.773 Then CRANE_DATA_S1 = 1 - (0.38163 * XT_PCT) Else CRANE_DATA_S1 = 0.705
                Case Is < 20
                    If XT_PCT < 0.807 Then CRANE_DATA_S1 = 1 - (0.349442 * XT_PCT) Else CRANE_DATA_S1 = 0.718
                Case Is < 40
                    If XT_PCT < 0.831 Then CRANE_DATA_S1 = 1 - (0.33935 * XT_PCT) Else CRANE_DATA_S1 = 0.718
                Case Is < 100
                    If XT_PCT < 0.877 Then CRANE_DATA_S1 = 1 - (0.321551 * XT_PCT) Else CRANE_DATA_S1 = 0.718
                Case Else
                    If XT_PCT < 0.92 Then CRANE_DATA_S1 = 1 - (0.306522 * XT_PCT) Else CRANE_DATA_S1 = 0.718
            End Select

            ' Upper table, identical to the high-CPCV table below, so Y does not jump at CPCV =
            ' 1.4.
            Select Case D4OVCV2
                Case Is < 1.5
                    If XT_PCT < 0.552 Then CRANE_DATA_S2 = 1 - (0.746377 * XT_PCT) Else CRANE_DATA_S2 = 0.588
                Case Is < 2
                    If XT_PCT < 0.576 Then CRANE_DATA_S2 = 1 - (0.684028 * XT_PCT) Else CRANE_DATA_S2 = 0.606
                Case Is < 3
                    If XT_PCT < 0.612 Then CRANE_DATA_S2 = 1 - (0.617647 * XT_PCT) Else CRANE_DATA_S2 = 0.622
                Case Is < 4
                    If XT_PCT < 0.662 Then CRANE_DATA_S2 = 1 - (0.545317 * XT_PCT) Else CRANE_DATA_S2 = 0.639
                Case Is < 6
                    If XT_PCT < 0.697 Then CRANE_DATA_S2 = 1 - (0.503587 * XT_PCT) Else CRANE_DATA_S2 = 0.649
                Case Is < 8
                    If XT_PCT < 0.737 Then CRANE_DATA_S2 = 1 - (0.446404 * XT_PCT) Else CRANE_DATA_S2 = 0.671
                Case Is < 10
                    If XT_PCT < 0.762 Then CRANE_DATA_S2 = 1 - (0.413386 * XT_PCT) Else CRANE_DATA_S2 = 0.685
                Case Is < 15
                    If XT_PCT < 0.784 Then CRANE_DATA_S2 = 1 - (0.389031 * XT_PCT) Else CRANE_DATA_S2 = 0.695
                Case Is < 20
                    If XT_PCT < 0.818 Then CRANE_DATA_S2 = 1 - (0.364303 * XT_PCT) Else CRANE_DATA_S2 = 0.702
                Case Is < 40
                    If XT_PCT < 0.839 Then CRANE_DATA_S2 = 1 - (0.34565 * XT_PCT) Else CRANE_DATA_S2 = 0.71
                Case Is < 100
                    If XT_PCT < 0.883 Then CRANE_DATA_S2 = 1 - (0.328426 * XT_PCT) Else CRANE_DATA_S2 = 0.71
                Case Else
                    If XT_PCT < 0.926 Then CRANE_DATA_S2 = 1 - (0.313175 * XT_PCT) Else CRANE_DATA_S2 = 0.71
            End Select

            ' Linear interpolation across the 0.1-wide CPCV span, where (CPCV−1.3)·10 runs from 0
            ' to 1. Example at ratio 5, x = 0.3, CPCV = 1.35: S1 ≈ 0.8540, S2 = 1 − 0.503587·0.3 ≈
            ' 0.8489, so Y ≈ 0.8540 − 0.0051·0.5 ≈ 0.8515.
            Calc_Crane_Y = CSng(CRANE_DATA_S1 + ((CRANE_DATA_S2 - CRANE_DATA_S1) * (CPCV - 1.3) * 10))

        Else

            ' else must be high Cp/Cv value
            Select Case D4OVCV2
                ' CPCV above 1.4 uses the same rows as the upper interpolation table.
                Case Is < 1.5
                    If XT_PCT < 0.552 Then CRANE_DATA_L1 = 1 - (0.746377 * XT_PCT) Else CRANE_DATA_L1 = 0.588
                Case Is < 2
                    If XT_PCT < 0.576 Then CRANE_DATA_L1 = 1 - (0.684028 * XT_PCT) Else CRANE_DATA_L1 = 0.606
                Case Is < 3
                    If XT_PCT < 0.612 Then CRANE_DATA_L1 = 1 - (0.617647 * XT_PCT) Else CRANE_DATA_L1 = 0.622
                Case Is < 4
                    If XT_PCT < 0.662 Then CRANE_DATA_L1 = 1 - (0.545317 * XT_PCT) Else CRANE_DATA_L1 = 0.639
                Case Is < 6
                    If XT_PCT < 0.697 Then CRANE_DATA_L1 = 1 - (0.503587 * XT_PCT) Else CRANE_DATA_L1 = 0.649
                Case Is < 8
                    If XT_PCT < 0.737 Then CRANE_DATA_L1 = 1 - (0.446404 * XT_PCT) Else CRANE_DATA_L1 = 0.671
                Case Is < 10
                    If XT_PCT < 0.762 Then CRANE_DATA_L1 = 1 - (0.413386 * XT_PCT) Else CRANE_DATA_L1 = 0.685
                Case Is < 15
                    If XT_PCT < 0.784 Then CRANE_DATA_L1 = 1 - (0.389031 * XT_PCT) Else CRANE_DATA_L1 = 0.695
                Case Is < 20
                    If XT_PCT < 0.818 Then CRANE_DATA_L1 = 1 - (0.364303 * XT_PCT) Else CRANE_DATA_L1 = 0.702
                Case Is < 40
                    If XT_PCT < 0.839 Then CRANE_DATA_L1 = 1 - (0.34565 * XT_PCT) Else CRANE_DATA_L1 = 0.71
                Case Is < 100
                    If XT_PCT < 0.883 Then CRANE_DATA_L1 = 1 - (0.328426 * XT_PCT) Else CRANE_DATA_L1 = 0.71
                Case Else
                    If XT_PCT < 0.926 Then CRANE_DATA_L1 = 1 - (0.313175 * XT_PCT) Else CRANE_DATA_L1 = 0.71
            End Select

            Calc_Crane_Y = CRANE_DATA_L1

        End If

    End Function

    ''' <summary>
    ''' Resistance-coefficient form in which P1·(P1−P2) = E·F·Q². F arrives in the argument slot
    ''' other valve types use for CV, and the "CV" case returns F. Returns -1 only when the computed
    ''' P2 is not positive.
    ''' </summary>
    Function Calc_Rockwell(ByRef CALC_VAR As String, ByRef VLV_INDEX As Short, ByRef F As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef SG As Single, ByRef CPCV As Single) As Short
        ' Calculates the CV, Q, Pdrop or P2 for a Rockwell valve
        Dim E, D1 As Single
        Dim PCAIR As Single
        Calc_Rockwell = 0
        D1 = VLV(VLV_INDEX).D * Calc_Fact("DUS", VLV(VLV_INDEX).DUS, 0)
        PCAIR = 1
        ' E groups the gas terms with the squared inverse area 4/(π·D1²), so E falls with the
        ' fourth power of D1. PCAIR is fixed at 1 and leaves E unchanged.
        E = 373 * SG * PCAIR * TF * (4 / (3.141592654 * 1000000 * D1 * D1)) ^ 2
        Select Case CALC_VAR
            Case "CV"
                F = (P1 * P1 - P1 * P2) / (E * Q * Q)
            Case "Q"
                Q = CDbl(((P1 * P1 - P1 * P2) / (E * F)) ^ 0.5)
            Case "P1"
                ' Positive root of P1² − P2·P1 − E·F·Q² = 0.
                P1 = CSng((P2 + (P2 * P2 + 4 * Q * Q * E * F) ^ 0.5) * 0.5)
            Case "P2"
                ' The same relation solved for P2. A non-positive result is clamped to 0 and
                ' flagged with -1.
                P2 = CSng(P1 - E * F * Q * Q / P1)
                If P2 <= 0 Then
                    P2 = 0
                    Calc_Rockwell = -1
                End If
        End Select
    End Function


    ''' <summary>
    ''' Dispatches on the valve record's EQ field: 1 runs Calc_Crane, and 2 runs Calc_Rockwell with
    ''' CV carrying the resistance coefficient F. Returns -1 when EQ is 0, 1 or 2; EQ 0 leaves every
    ''' argument unchanged. Returns 0 for an index outside 1..UBound(VLV) or any other EQ. The -1
    ''' from a clamped P2 is not passed on, so the caller sees only P2 = 0.
    ''' </summary>
    Function Calc_Valve(ByRef CALC_VAR As String, ByRef Index As Short, ByRef CV As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef SG As Single, ByRef CPCV As Single) As Short
        If Index < 1 Then Exit Function
        If Index > UBound(VLV) Then Exit Function
        Select Case VLV(Index).EQ
            Case 0
                'Do nothing
            Case 1
                Calc_Crane(CALC_VAR, Index, CV, Q, P1, P2, TF, SG, CPCV)
            Case 2
                Calc_Rockwell(CALC_VAR, Index, CV, Q, P1, P2, TF, SG, CPCV)
            Case Else
                Exit Function
        End Select
        Calc_Valve = -1

    End Function

    ''' <summary>
    ''' Uses Q = sqrt(520/(SG·TF))·CV·P1·sin(59.638/IDEL·sqrt(x)), where x = (P1−P2)/P1 and the
    ''' angle is in radians. When x ≥ 0.64 the sine is replaced by 1 and FLOW_MODE becomes 2.
    ''' FLOW_MODE stays 1 on the sine branch and is 0 after a failed P1 search. Arguments come in
    ''' SG, TF order, unlike the TF, SG order of Calc_Crane.
    ''' </summary>
    Sub Calc_Universal(ByRef CALC_VAR As String, ByRef VLV_INDEX As Short, ByRef CV As Single, ByRef Q As Single, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef FLOW_MODE As Short)
        ' Based on Fisher (1985) 0500-23 Universal Method
        Dim DP_RATIO As Single
        Dim THETA As Single
        Dim I, J As Short
        Dim CONVER As Single
        Dim DP_UP As Single
        Dim DP_CENTRE As Single
        Dim DP_INTERV As Single
        Dim SUM_FLAG As Single
        Dim P_TRY As Single
        FLOW_MODE = 1
        ' IDEL is read from the valve record's P1 field, not from the P1 argument.
        Dim IDEL As Single = VLV(VLV_INDEX).P1

        Select Case CALC_VAR
            Case "CV"
                DP_RATIO = (P1 - P2) / P1
                If DP_RATIO < 0.64 Then
                    ' Dividing by the root through the −0.5 power gives CV =
                    ' Q/(P1·sqrt(520/(SG·TF))·sin(...)).
                    CV = Q / P1 * (520 / (SG * TF)) ^ (-0.5) / Math.Sin(59.638 / IDEL * DP_RATIO ^ 0.5)
                Else
                    CV = CSng(Q / P1 * (520 / (SG * TF)) ^ (-0.5))
                    FLOW_MODE = 2
                End If
            Case "Q"
                DP_RATIO = (P1 - P2) / P1
                If DP_RATIO < 0.64 Then
                    Q = CSng(((520 / (SG * TF)) ^ 0.5 * CV) * P1 * Math.Sin(59.638 / IDEL * DP_RATIO ^ 0.5))
                Else
                    Q = CSng((520 / (SG * TF)) ^ 0.5 * CV * P1)
                    FLOW_MODE = 2
                End If

            Case "P1"
                SUM_FLAG = 0
                ' CONVER·P1·sin(THETA·sqrt(x)) is the flow at a given P1, so each trial's implied
                ' P1 is Q divided by CONVER·sin(...).
                CONVER = (520 / (SG * TF)) ^ 0.5 * CV
                THETA = 59.638 / IDEL

                ' Bracketed search for P1 between P2 + 0.001 and 3·P2. The bracket only ever
                ' shrinks, so a P1 above 3·P2 is never found.
                DP_UP = (P2 * 3)
                DP_CENTRE = (P2 + 0.001)

                Do
                    I = I + 1
                    DP_INTERV = (DP_UP - DP_CENTRE) / 10
                    ' Tries 11 evenly spaced inlet pressures. It stops at the first trial whose
                    ' implied P1 is within P_TOL of the trial (solved), or whose implied P1 falls
                    ' below the trial (the curves have crossed).
                    For J = 0 To 10
                        P_TRY = DP_CENTRE + J * DP_INTERV
                        DP_RATIO = Math.Abs(P_TRY - P2) / P_TRY
                        ' The sine form is used for every trial, even where the trial ratio
                        ' reaches 0.64.
                        P1 = CSng(Q / (CONVER * Math.Sin(THETA * DP_RATIO ^ 0.5)))
                        If Math.Abs(P1 - P_TRY) < P_TOL Then
                            SUM_FLAG = -1
                            Exit For
                        End If
                        If P1 < P_TRY Then Exit For
                    Next J
                    ' With no solution yet, the bracket narrows to run from the point before the
                    ' crossing to the crossing point, so each pass is a tenth as wide. For P2 =
                    ' 100 the first step is about 20.0 and the next about 2.0. The search gives up
                    ' after 100 passes.
                    If Not SUM_FLAG Then
                        DP_UP = P_TRY
                        DP_CENTRE = CSng(DP_CENTRE + (CStr(J - 1)) * DP_INTERV)
                        If I >= 100 Then Exit Do
                    Else
                        Exit Do
                    End If
                Loop
                ' On success the final P1 is kept, and FLOW_MODE becomes 2 when the last trial
                ' ratio is 0.64 or more. On failure P1 = 0 and FLOW_MODE = 0.
                If SUM_FLAG <> 0 Then
                    If DP_RATIO >= 0.64 Then FLOW_MODE = 2
                Else
                    P1 = 0
                    FLOW_MODE = 0
                End If
            Case "P2"
                ' Inverts the sine form: sqrt(x) =
                ' IDEL/59.638·Arcsin(Q/(sqrt(520/(SG·TF))·CV·P1)), then P2 = P1·(1−x). The flow
                ' mode is then judged from the resulting ratio.
                P2 = CSng(P1 * (1 - (IDEL / 59.638 * Arcsin(Q * (520 / (SG * TF)) ^ (-0.5) / (CV * P1))) ^ 2))
                DP_RATIO = (P1 - P2) / P1
                If DP_RATIO >= 0.64 Then FLOW_MODE = 2

        End Select
    End Sub

End Module
