Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

#Region " Fail Open for PV Top with no rupture disc "
    ''' <summary>
    ''' Returns 0 on success and -1 if any helper reports an error; ALLOW_EMPTY is only passed on.
    ''' </summary>
    Public Function Calc_Fail_Fail_1(ByRef ALLOW_EMPTY As Short) As Short

        Dim k As Short
        Dim count As Short
        Dim Q_Old, Q_Max, Q_New As Double
        Dim P_STAGE_OUT, Q_FACT As Single
        Dim VERBOSE_OK As Short
        Dim QUS, PUS As String
        Dim PFACT As Single
        Dim Q_Prev As Double
        Dim EQ_STK As Short
        Dim TF, Z1 As Single
        Dim E_FACT As Single
        Dim D_INT, E_INT, L_INT, R_INT As Single
        Dim EQ_INT As Short
        Dim E_STK As Single

        QUS = ""
        PUS = ""

        count = 0

        Q_Old = 0.0#
        VERBOSE_OK = 1
        Q_Prev = 0.0

        ' Each pass feeds the previous flow Q_Prev back into Calc_Fail_First and stops once two
        ' successive Calc_Fail_Second flows differ by at most Q_TOL; after 100 passes the last
        ' values are used regardless.
        For k = 1 To 100
            Q_Max = Q_Old

            If Calc_Fail_First(Q_Old, P_STAGE_OUT, PUS, PFACT, Q_Prev, QUS, Q_FACT, E_FACT, Z1, PATM, TF, D_INT, E_INT, L_INT, R_INT, EQ_INT, E_STK, EQ_STK, VERBOSE_OK, ALLOW_EMPTY) Then GoTo Err_Handler
            If Calc_Fail_Second(Q_New, P_STAGE_OUT, PUS, PFACT, QUS, Q_FACT, E_FACT, Z1, PATM, TF, D_INT, E_INT, L_INT, R_INT, EQ_INT, E_STK, EQ_STK, VERBOSE_OK, ALLOW_EMPTY) Then GoTo Err_Handler
            If Math.Abs(Q_New - Q_Prev) <= Q_TOL Then Exit For
            Q_Prev = Q_New
        Next k

        ' Runs once, on the stage outlet pressure and intermediate piping left by the iteration.
        If Calc_Normal_Outlet(P_STAGE_OUT, Z1, PATM, TF, D_INT, L_INT, R_INT, E_INT, EQ_INT, ALLOW_EMPTY) Then GoTo Err_Handler

Sub_Exit:
        Calc_Fail_Fail_1 = count
        Exit Function

Err_Handler:
        count = -1
        GoTo Sub_Exit

    End Function
#End Region

#Region " Calculate REV from QMAX tailpipe "
    Public Function Calc_Max_RV(ByRef MAOP_INT As Single, ByRef PATM As Single, ByRef RLF_INDEX As Short, ByRef CV As Single,
                            ByRef SET_P_RLF As Single, ByRef MIN_DP As Single, ByRef Q_MAX As Double, ByRef P_STACK As Single,
                            ByRef TF As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef ZF As Single,
                            ByRef EQ56 As Short, ByRef D56 As Single, ByRef L56 As Single, ByRef E56 As Single,
                            ByRef R56 As Single, ByRef Z1 As Single) As Short
        Dim P_RLF_OUT As Single
        Dim P_VENT_OUT As Single
        Dim IVENT As Short
        Dim QSTEP As Double
        Dim Q1 As Double
        Dim Q2 As Double
        Dim IRES As Short
        Dim k As Short
        Dim icount As Short
        Dim VENT_LIM As Single
        Dim err_num As Short

        ' A nonzero MAOP_INT takes the limit from the allowable pressure; otherwise it is relief
        ' set point plus MIN_DP plus P_STACK, all gauge, and PATM then makes it absolute.
        If MAOP_INT <> 0 Then
            VENT_LIM = Calc_Allowable(MAOP_INT, REGCODE)
        Else
            VENT_LIM = SET_P_RLF + MIN_DP + P_STACK
        End If

        VENT_LIM = VENT_LIM + PATM

        Q2 = 9999999999.0#
        Q1 = 0.1
        IVENT = 0
        IRES = 0
        icount = 0

        ' Each pass samples 11 evenly spaced flows from Q1 to Q2. For example, the first pass
        ' steps about 1e9 from 0.1; if P_VENT_OUT first falls below P_STACK at k = 3, the next
        ' bracket is about 2e9 to 3e9, stepping near 1e8.
        Do
            icount = icount + 1
            QSTEP = (Q2 - Q1) / 10
            For k = 0 To 10
                Q_MAX = Q1 + k * QSTEP
                ' Q1 can be reset to zero, so that sample is skipped.
                If Q_MAX <= 0 Then GoTo Continue2
                ' Z1 is original inlet

                ' inlet has no other devices
                err_no = Calc_Relief("P2", RLF_INDEX, CV, Q_MAX, VENT_LIM, P_RLF_OUT, TF, pb, tb, PATM, SG, CPCV, ZF, err_num, SET_P_RLF, verbose, ignored)

                If err_no = -2367 Then
                    IRES = -1
                    Exit Do
                End If

                Call Ck_Verbose(verbose)

                ' P_RLF_OUT is gauge
                P_RLF_OUT = P_RLF_OUT - PATM

                ' Below stack pressure nothing vents, so this flow is already too high.
                If P_RLF_OUT < P_STACK Then
                    ' no flow
                    IVENT = -1
                    Exit For
                End If
                ' Now get P_VENT_OUT at the vent outlet.
                If MAOP_INT <> 0 AndAlso MAOP_INT - P_RLF_OUT < MIN_DP Then P_RLF_OUT = MAOP_INT - MIN_DP
                ' When D56 is nonzero, Calc_Pipe derives P_VENT_OUT from the capped P_RLF_OUT across
                ' the vent piping at Q_MAX; otherwise no pipe loss is applied.
                If D56 Then
                    Calc_Pipe(EQ56, "P2", D56, L56, E56, R56, Q_MAX, P_RLF_OUT, P_VENT_OUT, Z1, Z1, pb, tb, TF, SG, mu, CPCV, PATM, PATM, ZF, 0, 0, 0.0#, 0, 0, Nothing)
                Else
                    P_VENT_OUT = P_RLF_OUT
                End If
                If Math.Abs(P_VENT_OUT - P_STACK) < P_TOL Then
                    IVENT = 1
                    Exit For
                ElseIf P_VENT_OUT < P_STACK Then
                    IVENT = -1
                    Exit For
                ElseIf IVENT = 2 Then
                    Exit For
                End If
Continue2:
            Next k
            ' -1 means the limit was crossed and the bracket narrows; 1 (P_VENT_OUT within P_TOL)
            ' or 2 means done; 0 means no sample crossed, which becomes a failure.
            If IVENT >= 0 Then Exit Do
            ' now reset Q1 to Q_MAX - QSTEP
            Q1 = Q_MAX - QSTEP
            If Q1 < 0.0# Then
                Q1 = 0.0#
            Else
                If k = 0 Then Q1 = 0.0#
            End If
            ' Once the step is below Q_TOL, both ends collapse to the last flow still above
            ' P_STACK, so the final pass returns that flow.
            Select Case QSTEP
                Case Is < Q_TOL
                    IVENT = 2
                    Q2 = Q_MAX - QSTEP
                Case Else
                    IVENT = 0
                    Q2 = Q_MAX
            End Select
        Loop
        If IVENT = 0 Then IRES = -1

Sub_Exit:
        ' Any failure reports zero flow.
        If IRES Then Q_MAX = 0.0#
        Calc_Max_RV = IRES
        Exit Function

    End Function
#End Region
End Class
