Partial Friend Class CalcBendStress
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Solves a beam fixed at both ends for the one quantity named by CALC_VAR ("L", "P", "S" or
    ''' "W"), writes it back through its ByRef argument, then fills reactions, end moments and peak
    ''' deflection. Returns 1 on success and -1 when no answer exists. A is the load's distance from
    ''' the first end, and A may come back changed.
    ''' </summary>
    Public Function Calc_Fixed_Fixed(ByRef CALC_VAR As String, ByRef D As Single, ByRef T As Single, ByRef L As Single, ByRef W As Single, ByRef P As Single, ByRef A As Single, ByRef E As Single, ByRef S As Single, ByRef M1 As Single, ByRef M2 As Single, ByRef R1 As Single, ByRef R2 As Single, ByRef MMAX As Single, ByRef DMAX As Single) As Short
        'CALCULATED VARIABLES

        Dim PB, DX, B, C, D1, D2, M3 As Single
        Dim V As Single
        Dim TEST As Short
        Dim TEST_L As Short

        'INITIALISE VARIABLES
        Calc_Fixed_Fixed = 1
        TEST = 0
        ' Mirrors the load so A is always the longer part, for example L = 120, A = 30 gives B =
        ' 30, A = 90 and TEST = -1. The results are swapped back at the end.
        If Not CALC_VAR = "L" Then
            If A > L / 2 Then
                B = L - A
            Else
                B = A
                A = L - B
                TEST = -1
            End If
        End If
        ' PB is the step of every scan along the span, so positions and results are only as fine
        ' as this step.
        PB = 1
        Select Case CALC_VAR
            Case "L"
                Call Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                If P = 0 Then
                    ' Length from W*L^2/12 = MMAX, for example MMAX = 1200, W = 1 gives L = 120.
                    L = (12 * MMAX / W) ^ 0.5
                    B = L
                Else
                    ' M3 keeps the search start, so a jump back to Gas50 rescans from A + PB with
                    ' the smaller step V.
                    M3 = A
                    V = 12
Gas50:
                    M2 = 0
                    TEST_L = 0
                    ' L grows from just past the load. At each length the larger fixed-end moment,
                    ' uniform plus point load, is compared with MMAX.
                    For L = M3 + PB To 1000000000.0! Step V
                        B = L - A
                        D2 = W * (L ^ 2) / 12
                        M1 = P * A * B ^ 2 / (L ^ 2)
                        M2 = P * A ^ 2 * B / L ^ 2
                        If M1 > M2 Then
                            DX = D2 + M1
                        Else
                            DX = D2 + M2
                        End If
                        ' While V is above D_TOL the first overshoot only cuts the step by ten and
                        ' restarts (12, 1.2, 0.12 ...). Once the step is fine enough, the L that
                        ' first overshoots is kept.
                        If DX > MMAX Then
                            If V > D_TOL Then
                                TEST_L = -1
                            Else
                                TEST_L = 1
                            End If
                            Exit For
                        End If
                    Next L
                    If TEST_L = -1 Then
                        V = V / 10
                        GoTo Gas50
                    End If
                    ' MMAX was never exceeded up to the loop limit, so no length is reported.
                    If TEST_L = 0 Then
                        Calc_Fixed_Fixed = -1
                        Exit Function
                    End If
                End If
            Case "P"
                Call Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                M1 = W * L * L / 12
                ' The uniform load alone already passes the allowable end moment, so no point load
                ' fits. The +1 lets a moment up to one unit over MMAX through.
                If M1 > MMAX + 1 Then
                    Calc_Fixed_Fixed = -1
                    Exit Function
                End If
                ' After mirroring B is the shorter part. Zero puts the load on a support, where
                ' every point-load moment term is zero and P cannot be solved.
                If B = 0 Then
                    Calc_Fixed_Fixed = -1
                    Exit Function
                End If
                ' A large starting value, so the smallest valid P from the scans wins.
                P = 1000000000.0!
                For C = 0 To A Step PB
                    ' D1 is the moment at C per unit point load. The next line solves for the P
                    ' that brings point plus uniform moment to MMAX, and only non-negative answers
                    ' are kept.
                    D1 = B * B * ((3 * A + B) * C / L ^ 3 - A / L ^ 2)
                    If D1 <> 0 Then
                        D2 = (MMAX - W * (6 * L * C - L * L - 6 * C * C) / 12) / D1
                        If D2 >= 0 Then If D2 < P Then P = D2
                    End If
                Next C
                ' Also checks the end moment P*A^2*B/L^2 + W*L^2/12, the larger end moment because
                ' A >= B after mirroring.
                D2 = (MMAX - W * L * L / 12) * L * L / (A * A * B)
                If D2 < P Then P = D2
            Case "S"
                ' Finds the peak moment magnitude from the first end to the load and at the second
                ' end, then turns it into stress.
                MMAX = 0
                For C = 0 To A Step PB
                    M1 = Math.Abs(P * B * B * ((3 * A + B) * C / L ^ 3 - A / L ^ 2) + W * (6 * L * C - L * L - 6 * C * C) / 12)
                    If M1 > MMAX Then MMAX = M1
                Next C
                M2 = P * A * A * B / (L ^ 2) + W * L * L / 12
                If M2 > MMAX Then MMAX = M2
                S = Calc_Stress(D, T, MMAX, MOI, SM)
            Case "W"
                Call Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                M1 = P * A * A * B / (L ^ 2)
                ' The point load's end moment alone must stay within MMAX + 1 before any uniform
                ' load can be found.
                If M1 > MMAX + 1 Then
                    Calc_Fixed_Fixed = -1
                    Exit Function
                End If
                W = 1000000000.0!
                For C = 0 To A Step PB
                    ' Solves for the W at which the moment at C reaches MMAX. Abs takes the
                    ' magnitude because the uniform term changes sign along the span.
                    D2 = Math.Abs(12 * (MMAX - P * B * B * ((3 * A + B) * C / L ^ 3 - A / L ^ 2)) / (6 * L * C - L * L - 6 * C * C))
                    If D2 < W Then W = D2
                Next C
                D2 = 12 * (MMAX - P * A * A * B / (L ^ 2)) / L ^ 2
                If D2 < W Then W = D2
        End Select
        'Calculate reactions, moments and maximum deflection
        R1 = P * B * B * (3 * A + B) / L ^ 3 + W * L * 0.5
        R2 = P + W * L - R1
        ' M1 and M2 are the two fixed-end moments, each the point-load share plus W*L^2/12.
        M1 = P * A * B * B / L ^ 2 + W * L * L / 12
        M2 = P * A * A * B / (L ^ 2) + W * L * L / 12
        DMAX = 0
        ' Adds uniform and point-load deflection at each step from the first end to the load. Case
        ' A is reached only when A is a whole number of steps, otherwise V keeps its value from
        ' the previous step.
        For M3 = 0 To A Step PB
            D2 = W * M3 ^ 2 / (24 * E * MOI) * (L - M3) ^ 2
            Select Case M3
                Case Is < A
                    V = P * B ^ 2 * M3 ^ 2 / (6 * E * MOI * L ^ 3) * (3 * A * L - 3 * A * M3 - B * M3)
                Case A
                    V = P * A ^ 3 * B ^ 3 / (3 * E * MOI * L ^ 3)
            End Select
            DX = D2 + V
            If DX > DMAX Then DMAX = DX
        Next M3

        ' Swaps the two segment lengths so the second scan covers the other side of the load.
        ' Because A is ByRef, the caller sees the new A.
        A = B : B = L - A
        For M3 = 0 To A Step PB
            D2 = W * M3 ^ 2 / (24 * E * MOI) * (L - M3) ^ 2
            Select Case M3
                Case Is < A
                    V = P * B ^ 2 * M3 ^ 2 / (6 * E * MOI * L ^ 3) * (3 * A * L - 3 * A * M3 - B * M3)
                Case A
                    V = P * A ^ 3 * B ^ 3 / (3 * E * MOI * L ^ 3)
            End Select
            DX = D2 + V
            If DX > DMAX Then DMAX = DX
        Next M3
        ' The peak is divided by 12 once, after both scans.
        DMAX = DMAX / 12

        ' Undoes the mirroring so R1/M1 and R2/M2 match the caller's end order.
        If TEST Then
            V = R1 : R1 = R2 : R2 = V
            V = M1 : M1 = M2 : M2 = V
        End If

    End Function
    ''' <summary>
    ''' Same contract as Calc_Fixed_Fixed, for a beam pinned at the first end and fixed at the
    ''' second. The load is not mirrored, so B is always L - A. A nonzero SWAP_END swaps the
    ''' returned reactions and moments.
    ''' </summary>
    Public Function Calc_Pinned_Fixed(ByRef CALC_VAR As String, ByRef SWAP_END As Short, ByRef D As Single, ByRef T As Single, ByRef L As Single, ByRef W As Single, ByRef P As Single, ByRef A As Single, ByRef E As Single, ByRef S As Single, ByRef M1 As Single, ByRef M2 As Single, ByRef R1 As Single, ByRef R2 As Single, ByRef MMAX As Single, ByRef DMAX As Single) As Short
        'CALCULATED VARIABLES

        Dim PB, DX, B, C, D1, D2 As Single
        Dim V As Single
        Dim TEST As Short

        'INITIALISE VARIABLES
        Calc_Pinned_Fixed = 1
        B = L - A
        PB = 1
        Select Case CALC_VAR
            Case "L"
                Call Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                If P = 0 Then
                    ' Length from W*L^2/8 = MMAX, for example MMAX = 1800, W = 1 gives L = 120.
                    L = (8 * MMAX / W) ^ 0.5
                    B = L
                Else
                    ' A point load at the pinned end gives no search range, so the function fails.
                    If A = 0 Then
                        Calc_Pinned_Fixed = -1
                        Exit Function
                    Else
                        ' Loads more than 120 from the end use a coarser step of 12 for both the
                        ' length search and the moment scans.
                        If A > 120 Then
                            PB = 12
                        Else
                            PB = 1
                        End If
                    End If
                    TEST = 0
                    For L = A To A * 1000! Step PB
                        B = L - A
                        M2 = 0
                        ' For C up to A the moment is the pinned-end reaction times C plus the
                        ' uniform term. Beyond A the point load's lever P*(C - A) is taken off.
                        ' The peak magnitude is kept in M2.
                        For C = 0 To A Step PB
                            M1 = Math.Abs(P * B * B * C * (A + 2 * L) / (2 * (L ^ 3)) + (0.375 * L * C - 0.5 * C * C) * W)
                            If M1 > M2 Then M2 = M1
                        Next C
                        For C = A + PB To L Step PB
                            M1 = Math.Abs(P * B * B * C * (A + 2 * L) / (2 * (L ^ 3)) - P * (C - A) + (0.375 * L * C - 0.5 * C * C) * W)
                            If M1 > M2 Then M2 = M1
                        Next C
                        ' When the peak first exceeds MMAX, L steps back to the last length that
                        ' passed.
                        If M2 - MMAX > 0 Then
                            TEST = -1
                            L = L - PB : Exit For
                        End If
                    Next L
                    ' No length up to 1000*A exceeded MMAX, so the function fails.
                    If Not (TEST) Then
                        Calc_Pinned_Fixed = -1
                        Exit Function
                    Else
                        B = L - A
                    End If
                End If
            Case "P"
                Call Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                M1 = W * L * L / 8
                If M1 > MMAX + 1 Then
                    Calc_Pinned_Fixed = -1
                    Exit Function
                End If
                ' If the uniform load alone is within one unit of MMAX, P is set to 0 and the
                ' function returns 1 at once. Reactions, moments and deflection are left as they
                ' were passed in.
                If MMAX + 1 > M1 And M1 > MMAX - 1 Then
                    P = 0
                    Exit Function
                End If
                If B = 0 Then
                    Calc_Pinned_Fixed = -1
                    Exit Function
                End If
                ' When A is 0 the scans are skipped and P keeps the value passed in.
                Select Case A
                    Case 0
                    Case L
                    Case Else
                        P = 1000000000.0!
                        ' Left of the load the moment is positive, so each step solves for the P
                        ' that makes it equal +MMAX.
                        For C = PB To A Step PB
                            D2 = (MMAX - W * (0.375 * L * C - 0.5 * C * C)) * (2 * (L ^ 3)) / (B * B * C * (A + 2 * L))
                            If D2 >= 0 Then
                                If D2 < P Then P = D2
                            End If
                        Next C

                        ' Right of the load the moment can turn negative, so each step solves
                        ' against -MMAX.
                        For C = A + PB To L - PB Step PB
                            D2 = (-MMAX - W * (0.375 * L * C - 0.5 * C * C)) / (B * B * C * (A + 2 * L) / (2 * (L ^ 3)) - C + A)
                            If D2 >= 0 Then
                                If D2 < P Then P = D2
                            End If
                        Next C
                        ' A last check at the fixed end, C = L.
                        D2 = (-MMAX - W * (0.375 * L * L - 0.5 * L * L)) / (B * B * L * (A + 2 * L) / (2 * (L ^ 3)) - L + A)
                        If D2 >= 0 Then
                            If D2 < P Then P = D2
                        End If
                End Select
            Case "S"
                MMAX = 0
                For C = 0 To A Step PB
                    M1 = Math.Abs(P * B * B * C * (A + 2 * L) / (2 * (L ^ 3)) + (0.375 * L * C - 0.5 * C * C) * W)
                    If M1 > MMAX Then MMAX = M1
                Next C
                For C = A + PB To L - PB Step PB
                    M1 = Math.Abs(P * B * B * C * (A + 2 * L) / (2 * (L ^ 3)) - P * (C - A) + (0.375 * L * C - 0.5 * C * C) * W)
                    If M1 > MMAX Then MMAX = M1
                Next C
                ' Fixed-end moment, compared last because the scan stops one step short of L.
                M1 = P * A * B * (A + L) / (2 * L * L) + W * L * L / 8
                If M1 > MMAX Then MMAX = M1
                S = Calc_Stress(D, T, MMAX, MOI, SM)
            Case "W"
                Call Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                ' Two moments from the point load alone must each stay within MMAX + 1 before any
                ' W is possible.
                M1 = P * A * B * B * (A + 2 * L) / (2 * (L ^ 3))
                If M1 > MMAX + 1 Then
                    Calc_Pinned_Fixed = -1
                    Exit Function
                End If
                M1 = P * A * B * (A + L) / (2 * L * L)
                If M1 > MMAX + 1 Then
                    Calc_Pinned_Fixed = -1
                    Exit Function
                End If
                W = 1000000000.0!
                For C = PB To A Step PB
                    ' Where D1 is 0 the uniform term vanishes, and D2 keeps its value from the
                    ' previous step.
                    D1 = 0.375 * L * C - C * C / 2
                    If D1 <> 0 Then
                        D2 = (MMAX - P * B * B * C * (A + 2 * L) / (2 * (L ^ 3))) / D1
                    End If
                    If D2 >= 0 Then
                        If D2 < W Then W = D2
                    End If
                Next C
                For C = A + PB To L Step PB
                    D1 = 0.375 * L * C - C * C / 2
                    If D1 <> 0 Then
                        D2 = (-MMAX - P * (B * B * C * (A + 2 * L) / (2 * (L ^ 3)) - C + A)) / D1
                    End If
                    If D2 >= 0 Then
                        If D2 < W Then W = D2
                    End If
                Next C
                D1 = 0.375 * L * L - L * L / 2
                If D1 <> 0 Then
                    D2 = (-MMAX - P * (B * B * L * (A + 2 * L) / (2 * (L ^ 3)) - L + A)) / D1
                End If
                If D2 >= 0 Then
                    If D2 < W Then W = D2
                End If
        End Select
        'Calculate reactions, moments and maximum deflection
        R1 = P * B * B * (A + 2 * L) / (2 * (L ^ 3)) + 0.375 * W * L
        R2 = P + W * L - R1
        ' The pinned end carries no moment, and M2 is the fixed-end moment.
        M1 = 0
        M2 = P * A * B * (A + L) / (2 * L * L) + W * L * L / 8
        DMAX = 0
        ' Scans the whole span with three point-load deflection forms: before, at and after the
        ' load. The "at" form runs only when A is a whole number of steps.
        For C = 0 To L Step PB
            D2 = W * C / (48 * E * MOI) * (L ^ 3 - 3 * L * C ^ 2 + 2 * C ^ 3)
            Select Case C
                Case Is < A
                    V = P * B ^ 2 * C / (12 * E * MOI * L ^ 3) * (3 * A * L ^ 2 - 2 * L * C ^ 2 - A * C ^ 2)
                Case A
                    V = P * A ^ 2 * B ^ 3 / (12 * E * MOI * L ^ 3) * (3 * L + A)
                Case Else
                    V = P * A / (12 * E * MOI * L ^ 3) * (L - C) ^ 2 * (3 * L ^ 2 * C - A ^ 2 * C - 2 * A ^ 2 * L)
            End Select
            DX = D2 + V
            If DX > DMAX Then DMAX = DX
        Next C
        DMAX = DMAX / 12
        ' Reports the results in the caller's end order when the pinned end is physically the
        ' second one.
        If SWAP_END Then
            V = R1 : R1 = R2 : R2 = V
            V = M1 : M1 = M2 : M2 = V
        End If
    End Function
    ''' <summary>
    ''' Loads a saved calculation file into the form, replays its choice of unknowns, then refreshes
    ''' the wall-thickness list and clears results.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim I1, I2 As Short
        Dim S1 As String
        Dim S2 As Short
        Dim S3 As Short
        Dim TEMP As Single

        ' With Resume Next a failed read is skipped and the rest go on, so a short or damaged file
        ' leaves later controls unchanged.
        S1 = "" : On Error Resume Next

        CALC_OK = 0
        I1 = FreeFile()
        FileOpen(I1, DATAFILE, OpenMode.Input)
        ' A header string, then S3 and S2, which set how many entries to skip.
        Input(I1, S1) : Input(I1, S3) : Input(I1, S2)
        ' Skips S2 + 1 entries, then S3 - 99 more. For example S3 = 102 skips three, and S3 below
        ' 100 skips none.
        For I2 = 0 To S2
            Input(I1, S1)
        Next I2
        For I2 = 100 To S3
            Input(I1, S1)
        Next I2
        ' Ten numbers follow in this fixed order, each shown with up to ten decimals.
        Input(I1, TEMP) : DAT_THICK.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_L.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_LOAD.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_PTLD.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_LOC.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_MOD.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_SMYS.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_BSTRESS.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_PSMYS.Text = Format(TEMP, "0.##########")
        Input(I1, TEMP) : DAT_DEN.Text = Format(TEMP, "0.##########")
        Input(I1, S1) : DAT_LST_OD.Text = S1
        Input(I1, S1) : Call Set_List(DAT_LST_ENDA, S1)
        Input(I1, S1) : Call Set_List(DAT_LST_ENDB, S1)
        ' Unit codes pass through Convert_Legacy_Units before being selected in their lists.
        Input(I1, S1) : S1 = Convert_Legacy_Units(S1) : Call Set_List(UNIT_LST_DUS, S1)
        Input(I1, S1) : S1 = Convert_Legacy_Units(S1) : Call Set_List(UNIT_LST_LUS, S1)
        Input(I1, S1) : S1 = Convert_Legacy_Units(S1) : Call Set_List(UNIT_LST_WTLUS, S1)
        Input(I1, S1) : S1 = Convert_Legacy_Units(S1) : Call Set_List(UNIT_LST_MUS, S1)
        Input(I1, S1) : S1 = Convert_Legacy_Units(S1) : Call Set_List(UNIT_LST_SUS, S1)
        Input(I1, S1) : S1 = Convert_Legacy_Units(S1) : Call Set_List(UNIT_LST_DENUS, S1)
        Input(I1, S1) : S1 = Convert_Legacy_Units(S1) : Call Set_List(UNIT_LST_MAXUS, S1)
        ' Cleared so the Calc_Click calls below start from no selection.
        CALC_ITEM = 0 : CALC_ITEM_2 = 0
        ' First code picks the main unknown: 2 length, 3 uniform load, 4 point load, 10 bending
        ' stress. Other values select nothing.
        Input(I1, S2)
        Select Case S2
            Case 2 : Call Calc_Click(CALC_LBL_L, DAT_L)
            Case 3 : Call Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
            Case 4 : Call Calc_Click(CALC_LBL_PTLD, DAT_PTLD)
            Case 10 : Call Calc_Click(CALC_LBL_BSTRESS, DAT_BSTRESS)
            Case Else
        End Select
        ' Second code is ignored when it equals the current CALC_ITEM_2. Otherwise 9 picks the
        ' SMYS field and 11 the PSMYS field.
        Input(I1, S2)
        Select Case S2
            Case CALC_ITEM_2
            Case 9 : Call Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 11 : Call Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS)
            Case Else
        End Select
        LOCAL_TITLE = LineInput(I1)
        LOCAL_PROJECT = LineInput(I1)
        LOCAL_PREPARED = LineInput(I1)
        LOCAL_REVIEWED = LineInput(I1)
        LOCAL_NOTES = CalcNotes.Notes_IO(I1)
        FileClose(I1)

        ' Restores normal error handling, so errors in the form refresh below are raised.
        On Error GoTo 0
        LST_CONTENT.SelectedIndex = 0
        ' Refreshes the wall-thickness choices from the loaded OD and length unit.
        Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
        Call Clear_Form()
    End Sub
    Public Sub Set_Wall_T()
        ' A SelectedIndex of -1 means the OD was typed rather than picked from the list, and 0
        ' instead of 1 is passed to Set_Calc.
        If Not DAT_LST_OD.SelectedIndex = -1 Then
            Call Set_Calc(DAT_THICK, 1, 0, TT)
        Else
            Call Set_Calc(DAT_THICK, 0, 0, TT)
        End If
    End Sub
End Class
