Module FNCT_GPA_2172_09

    ''' <summary>
    ''' Returns the compressibility Z for the gas stored in PRP at pressure PF, using one of two
    ''' virial forms chosen by CALC_METHOD. A return of -1 means the user declined the pressure
    ''' warning or the properties could not be read. IGNORED tells the caller whether a pressure
    ''' warning was overridden, and verbose, passed by reference, is set to -1 whenever a message
    ''' box was shown.
    ''' </summary>
    Function Calc_GPA_2172_09_Z(ByRef PF As Single, ByRef PATM As Single, ByRef PRP As String, ByRef CALC_METHOD As Short, ByRef IGNORED As Short, ByRef CK_OK As Short, ByRef verbose As Short) As Double

        ' #################################
        ' ### CALCULATES THE COMPRESSIBILITY Z FROM GPA 2172-09, CORRECTED
        ' #################################

        Dim Z As Double
        ' These are placeholder sizes; the coefficient arrays are resized to 24 or 24 by 24 once
        ' the method is known.
        Dim B(0), AB(1, 0) As Single
        Dim MM, MIX, COMP, UHV As Single
        Dim N2 As Short
        Dim E(0) As Single
        Dim COMMENTS, SRCE, GPV As String    ' Holds Gas Properties Comments, Source Information and GPV Version #
        Dim SUM_B2 As Double
        Dim I, J As Short
        Dim TMP As Double

        ' Because Z starts at 1, a CALC_METHOD other than 0 or 1 falls through all three Select
        ' blocks and returns 1.
        Z = 1
        IGNORED = 0
        ' Sized for 24 components, indices 0 to 23, which every loop below walks.
        ReDim E(23)

        Select Case CALC_METHOD
            Case 0
                ' #############################
                ' ### Warn The User That The Pressure Must Be Near Atmospheric
                If PATM <> 0 Then
                    ' The check is one-sided and relative. With PATM = 14.696, PF = 16.5 gives
                    ' (16.5 - 14.696) / 14.696 = 0.123 and warns, while a PF below PATM never
                    ' warns. A zero PATM skips the check, so it never divides by zero.
                    If (PF - PATM) / PATM > 0.1 Then
                        ' Without verbose no dialog appears and the calculation continues with
                        ' IGNORED left at 0.
                        If verbose Then
                            verbose = -1
                            ' Yes, which is not the default button, records the override in
                            ' IGNORED; No aborts with the -1 sentinel.
                            If MsgBox("Out-Of-Limits Pressure Value(s). The Selected Method Requires That The Pressure Be Near Atmospheric. The Pressure Is Greater Than 10% Different Than The Atmospheric Pressure - Ignore & Continue...", MsgBoxStyle.Question + MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") = MsgBoxResult.Yes Then
                                IGNORED = 1
                            Else
                                Z = -1
                                Return Z
                            End If
                        End If
                    End If
                End If
        End Select

        ' A zero return from Get_GP is treated as a read failure; the composition is read into E.
        If Get_GP(1, PRP, E, MM, COMMENTS, MIX, SRCE, COMP, N2, UHV, 0) = 0 Then
            If verbose Then
                MsgBox("Error Reading Gas Properties File " + PRP + ".", MsgBoxStyle.Critical, "LantaNia Error...")
                verbose = -1
            End If
            Z = -1
            Return Z
        End If

        ' Only the table the chosen method needs is built; the other keeps its placeholder size.
        Select Case CALC_METHOD
            Case 0
                ReDim B(23)
                Call Calc_GPA_BI(B)
            Case 1
                ReDim AB(23, 23)
                Call Calc_GPA_BIJ(AB)
        End Select

        ' #############################
        ' ### Adjust For % Values
        For I = 0 To 23
            ' Turns stored percentages into fractions, so a pure gas at 100 becomes 1; both sums
            ' below assume fractions.
            E(I) = E(I) * 0.01
        Next

        Select Case CALC_METHOD
            ' #################################
            ' ### Calculate The Compressibility
            Case 0
                SUM_B2 = 0
                For I = 0 To 23
                    ' Method 0 sums each fraction times its single coefficient, then squares the
                    ' total. For pure index 0, E(0) = 1 and B(0) = 0.0116 give 0.00013456, so at
                    ' PF = 14.696 Z = 1 - 0.0019775 = 0.99802.
                    SUM_B2 = SUM_B2 + E(I) * B(I)
                Next
                Z = 1 - PF * SUM_B2 ^ 2
            Case 1
                ' Components 9 to 12 are folded into index 8 before the double sum, and the loops
                ' below skip them, so their share is counted once under index 8's coefficients.
                For I = 9 To 12
                    E(8) = E(8) + E(I)
                Next

                ' ####################################
                ' ### The Simplified Method
                ' ####################################
                SUM_B2 = 0
                For I = 0 To 23
                    If I < 9 Or I > 12 Then
                        For J = 0 To 23
                            If J < 9 Or J > 12 Then
                                ' Only one cell of each unlike pair is set in AB (AB(0,2) but not
                                ' AB(2,0), AB(20,19) but not AB(19,20)). Doubling the set cell
                                ' while its mirror adds zero therefore counts each cross term
                                ' 2·xi·xj·Bij once. Rows and columns 1, 13 to 16 and 23 are all
                                ' zero and add nothing.
                                TMP = E(I) * E(J) * AB(I, J) * 0.001
                                If I <> J Then TMP = TMP * 2
                                SUM_B2 = SUM_B2 + TMP
                            End If
                        Next
                    End If
                Next
                ' Together with the 0.001 in TMP, the coefficients are scaled by 1e-6. For pure
                ' index 0, SUM_B2 = -0.135, so at PF = 14.696 Z = 1 - 0.001984 = 0.99802.
                Z = 1 + PF * SUM_B2 * 0.001

        End Select

        Return Z

    End Function

    ''' <summary>
    ''' Fills the single-coefficient table for method 0, so B must reach index 22. B(23) is never
    ''' assigned and keeps the zero from ReDim. That entry and the explicit zeros leave the sum
    ''' unchanged.
    ''' </summary>
    Sub Calc_GPA_BI(ByRef B() As Single)


        ' #################################
        ' ### Assign Virial Coefficients
        ' #################################

        B(0) = 0.0116
        B(1) = 0.0207
        B(2) = 0.0238
        B(3) = 0.0347
        B(4) = 0.0441
        B(5) = 0.047
        B(6) = 0.0576
        B(7) = 0.0606
        B(8) = 0.0776
        B(9) = 0.0951
        B(10) = 0.1128
        B(11) = 0.1307
        B(12) = 0.1556
        B(13) = 0.00537
        B(14) = 0.0651
        B(15) = 0
        B(16) = 0
        B(17) = 0.0195
        B(18) = 0.0239
        B(19) = 0
        B(20) = 0
        B(21) = 0.00442
        B(22) = 0.0072

    End Sub

    ''' <summary>
    ''' Fills the pairwise table for method 1, so BIJ must reach index 23 in both dimensions. The
    ''' table is zeroed first, so every cell not listed below contributes nothing to the double sum.
    ''' </summary>
    Sub Calc_GPA_BIJ(ByRef BIJ(,) As Single)

        Dim I, J As Short

        ' #################################
        ' ### Assign Interaction Coefficients
        For I = 0 To 23
            For J = 0 To 23
                BIJ(I, J) = 0
            Next
        Next

        BIJ(0, 0) = -135
        BIJ(0, 2) = -281
        BIJ(0, 3) = -425
        BIJ(0, 4) = -457
        BIJ(0, 5) = -560
        BIJ(0, 6) = -632
        BIJ(0, 7) = -675
        BIJ(0, 8) = -793
        BIJ(2, 2) = -569
        BIJ(2, 3) = -833
        BIJ(2, 4) = -1005
        BIJ(2, 5) = -1106
        BIJ(2, 6) = -1293
        BIJ(2, 7) = -1379
        BIJ(2, 8) = -1652
        BIJ(3, 3) = -1183
        BIJ(3, 4) = -1522
        BIJ(3, 5) = -1666
        BIJ(3, 6) = -1953
        BIJ(3, 7) = -2068
        BIJ(3, 8) = -2542
        BIJ(4, 4) = -2097
        BIJ(4, 5) = -1982
        BIJ(4, 6) = -2556
        BIJ(4, 7) = -2614
        BIJ(4, 8) = -3317
        BIJ(5, 5) = -2289
        BIJ(5, 6) = -2671
        BIJ(5, 7) = -2915
        BIJ(5, 8) = -3404
        BIJ(6, 6) = -3375
        BIJ(6, 7) = -3504
        BIJ(6, 8) = -4452
        BIJ(7, 7) = -3978
        BIJ(7, 8) = -4739
        BIJ(8, 8) = -6434
        BIJ(20, 20) = 41
        BIJ(20, 19) = 46
        BIJ(20, 21) = 35
        BIJ(20, 22) = 32
        BIJ(20, 18) = 2
        BIJ(20, 17) = -66
        BIJ(20, 0) = 22
        BIJ(20, 2) = 32
        BIJ(20, 3) = 16
        BIJ(20, 4) = 0
        BIJ(20, 5) = 26
        BIJ(20, 6) = 69
        BIJ(20, 7) = -12
        BIJ(20, 8) = -10
        BIJ(19, 19) = 34
        BIJ(19, 21) = 60
        BIJ(19, 22) = 63
        BIJ(19, 18) = 43
        BIJ(19, 17) = 51
        BIJ(19, 0) = 70
        BIJ(19, 2) = 57
        BIJ(19, 3) = 98
        BIJ(19, 4) = 75
        BIJ(19, 5) = 128
        BIJ(19, 6) = 75
        BIJ(19, 7) = 75
        BIJ(19, 8) = 80
        BIJ(21, 21) = -19
        BIJ(21, 22) = -37
        BIJ(21, 18) = -135
        BIJ(21, 17) = -144
        BIJ(21, 0) = -60
        BIJ(21, 2) = -152
        BIJ(21, 3) = -237
        BIJ(21, 4) = -213
        BIJ(21, 5) = -250
        BIJ(21, 6) = -326
        BIJ(21, 7) = -280
        BIJ(21, 8) = -373
        BIJ(22, 22) = -53
        BIJ(22, 18) = -161
        BIJ(22, 17) = -118
        BIJ(22, 0) = -52
        BIJ(22, 2) = -124
        BIJ(22, 3) = -201
        BIJ(22, 4) = -270
        BIJ(22, 5) = -293
        BIJ(22, 6) = -391
        BIJ(22, 7) = -474
        BIJ(22, 8) = -508
        BIJ(18, 18) = -641
        BIJ(18, 17) = -416
        BIJ(18, 0) = -241
        BIJ(18, 2) = -445
        BIJ(18, 3) = -842
        BIJ(18, 4) = -1112
        BIJ(18, 5) = -1152
        BIJ(18, 6) = -1436
        BIJ(18, 7) = -1476
        BIJ(18, 8) = -1876
        BIJ(17, 17) = -388
        BIJ(17, 0) = -181
        BIJ(17, 2) = -385
        BIJ(17, 3) = -618
        BIJ(17, 4) = -819
        BIJ(17, 5) = -862
        BIJ(17, 6) = -1063
        BIJ(17, 7) = -1091
        BIJ(17, 8) = -1379
    End Sub

    ''' <summary>
    ''' Returns V for IDX shifted linearly with temperature, V + (519.67 - T) * DV. For IDX 0 at T =
    ''' 529.67 this gives 1010 - 10 * 2.377827 = 986.22. At T = 519.67, V is returned unchanged.
    ''' </summary>
    Function Calc_GPA_2145_HV_DT(ByVal T As Single, ByVal IDX As Short) As Single

        Dim V, DV As Single

        Select Case IDX
            Case 0 : V = 1010 : DV = 2.377827
            Case 1 : V = 1599.7 : DV = 3.764069
            Case 2 : V = 1769.7 : DV = 4.122561
            Case 3 : V = 2516.1 : DV = 5.957464
            Case 4 : V = 3251.9 : DV = 7.598969
            Case 5 : V = 3262.3 : DV = 7.670177
            Case 6 : V = 4000.9 : DV = 9.304004
            Case 7 : V = 4008.7 : DV = 9.290286
            Case 8 : V = 4755.9 : DV = 11.18437
            Case 9 : V = 5502.6 : DV = 12.77297
            Case 10 : V = 6249 : DV = 14.66157
            Case 11 : V = 6996.3 : DV = 16.45565
            Case 12 : V = 7742.9 : DV = 18.14425
            Case 13 : V = 637.1 : DV = 1.482566
            ' The trailing assignments override the first pair, so index 14 returns 0 at every
            ' temperature, like indices 15 and above.
            Case 14 : V = 50.31 : DV = 0.139741 : V = 0 : DV = 0
            Case Else : V = 0 : DV = 0
        End Select

        V = V + (519.67 - T) * DV

        Calc_GPA_2145_HV_DT = V
    End Function

    ''' <summary>
    ''' Regroups the 24-entry composition PP into slots, sums each slot times a fixed value, then
    ''' rescales by base pressure and temperature. The sum loop covers slots 1 to 14, so P(15) does
    ''' not enter it, and slots whose V is 0 add nothing. The result scales linearly with PP, so its
    ''' units follow whatever PP holds.
    ''' </summary>
    Function Calc_GPA_2172_09_C1_HV(ByRef PB As Single, ByRef TB As Single, ByRef PP() As Single) As Single
        ' #################################
        ' ### CALCULATES THE MOLAR HV FROM GPA 2145-09, CORRECTED
        ' #################################

        Dim GPA_2145_09_AG8CORR_HV As Single
        Dim I As Short
        Dim P(), V() As Single
        Dim PBS As Single
        Dim TCF As Single

        PBS = 14.696
        ' TCF is what Calc_T returns for 60 in the F-to-R conversion; the final TCF / TB factor is
        ' 1 when TB equals it.
        TCF = FNCT_CALCFACT.Calc_T("F", "R", 60)
        ReDim P(15)
        P(1) = PP(0)    ' ' C1
        P(2) = PP(1) + PP(2)    ' ' C2 & C2=
        P(3) = PP(3)    ' ' C3
        P(4) = PP(4)    ' ' iC4
        P(5) = PP(5)    ' ' nC4
        P(6) = PP(6)    ' ' iC5
        P(7) = PP(7)    ' ' nC5
        ' Indices 8 through 12 are lumped into one slot and share V(8).
        P(8) = PP(8) + PP(9) + PP(10) + PP(11) + PP(12)    ' ' C6 + C7+C8+C9+C10
        P(9) = PP(20)   ' ' N2
        P(10) = PP(19)  ' ' CO2
        P(11) = PP(21)  ' ' H2
        P(12) = PP(13) + PP(22) + PP(23) + PP(15)  ' ' CO + O2 + Air + He
        P(13) = PP(18)  ' ' H2S
        P(14) = PP(17) + PP(16)  ' ' H2O + SO2
        P(15) = PP(14)  ' ' Ar

        ReDim V(15)
        V(1) = 1010 : V(2) = 1769.7 : V(3) = 2516.1 : V(4) = 3251.9 : V(5) = 3262.3 : V(6) = 4000.9 : V(7) = 4008.7 : V(8) = 5129.2 : V(9) = 324.2 : V(10) = 0 : V(11) = 0 : V(12) = 0 : V(13) = 637.1 : V(14) = 0 : V(15) = 50.31

        GPA_2145_09_AG8CORR_HV = 0
        For I = 1 To 14
            GPA_2145_09_AG8CORR_HV = GPA_2145_09_AG8CORR_HV + P(I) * V(I)
        Next

        ' Erase releases both local arrays; nothing after this reads them.
        Erase P, V

        ' ### Now Calculate The Molar HV
        ' ### At PB & TBF Form C1 File
        Calc_GPA_2172_09_C1_HV = GPA_2145_09_AG8CORR_HV * PB / PBS * TCF / TB

    End Function

    ''' <summary>
    ''' Uses the same regrouping, sum and rescaling as Calc_GPA_2172_09_C1_HV. The only difference
    ''' is the value applied to the lumped slot 8: 5278.5 instead of 5129.2.
    ''' </summary>
    Function Calc_GPA_2172_09_C2_HV(ByRef PB As Single, ByRef TB As Single, ByRef PP() As Single) As Single
        ' #################################
        ' ### CALCULATES THE MOLAR HV FROM GPA 2145-09, CORRECTED
        ' #################################

        Dim GPA_2145_09_AG8CORR_HV As Single
        Dim I As Short
        Dim P(), V() As Single
        Dim PBS As Single
        Dim TCF As Single

        PBS = 14.696
        TCF = FNCT_CALCFACT.Calc_T("F", "R", 60)
        ReDim P(15)
        P(1) = PP(0)    ' ' C1
        P(2) = PP(1) + PP(2)    ' ' C2 & C2=
        P(3) = PP(3)    ' ' C3
        P(4) = PP(4)    ' ' iC4
        P(5) = PP(5)    ' ' nC4
        P(6) = PP(6)    ' ' iC5
        P(7) = PP(7)    ' ' nC5
        P(8) = PP(8) + PP(9) + PP(10) + PP(11) + PP(12)    ' ' C6 + C7+C8+C9+C10
        P(9) = PP(20)   ' ' N2
        P(10) = PP(19)  ' ' CO2
        P(11) = PP(21)  ' ' H2
        P(12) = PP(13) + PP(22) + PP(23) + PP(15)  ' ' CO + O2 + Air + He
        P(13) = PP(18)  ' ' H2S
        P(14) = PP(17) + PP(16)  ' ' H2O + SO2
        P(15) = PP(14)  ' ' Ar

        ReDim V(15)
        V(1) = 1010 : V(2) = 1769.7 : V(3) = 2516.1 : V(4) = 3251.9 : V(5) = 3262.3 : V(6) = 4000.9 : V(7) = 4008.7 : V(8) = 5278.5 : V(9) = 324.2 : V(10) = 0 : V(11) = 0 : V(12) = 0 : V(13) = 637.1 : V(14) = 0 : V(15) = 50.31

        GPA_2145_09_AG8CORR_HV = 0
        For I = 1 To 14
            GPA_2145_09_AG8CORR_HV = GPA_2145_09_AG8CORR_HV + P(I) * V(I)
        Next

        Erase P, V

        ' ### Now Calculate The Molar HV
        ' ### At PB & TBF Form C1 File
        Calc_GPA_2172_09_C2_HV = GPA_2145_09_AG8CORR_HV * PB / PBS * TCF / TB

    End Function

    ''' <summary>
    ''' Takes a temperature-shifted value per component from Calc_GPA_2145_HV_DT at TB, sums PP(I)
    ''' times it, and scales by PB / 14.696. TB acts only through those values, and the result
    ''' carries no TCF / TB factor. Indices 14 to 23 get 0 from the helper. For PP(0) = 1 alone at
    ''' TB = 519.67 and PB = 14.696, the result is 1010.
    ''' </summary>
    Function Calc_GPA_2172_09_HV(ByRef PB As Single, ByRef TB As Single, ByRef PP() As Single) As Single

        ' #################################
        ' ### CALCULATES THE MOLAR HV FROM GPA 2145-09, CORRECTED
        ' #################################

        Dim I As Short
        Dim V(23), PBS, TCF As Single

        PBS = 14.696
        TCF = FNCT_CALCFACT.Calc_T("F", "R", 60)

        For I = 0 To 23
            V(I) = Calc_GPA_2145_HV_DT(TB, I)
        Next

        Calc_GPA_2172_09_HV = 0
        For I = 0 To 23
            ' Accumulates in the function's own return variable, which was set to 0 just above.
            Calc_GPA_2172_09_HV = PP(I) * V(I) + Calc_GPA_2172_09_HV
        Next

        ' ### Now Calculate The Molar HV
        ' ### At PB & TB
        ' ### PB & TB Form C1 File & Met File
        Calc_GPA_2172_09_HV = Calc_GPA_2172_09_HV * PB / PBS

    End Function

    ''' <summary>
    ''' Starts from the H_B table and corrects each component by an integrated heat-capacity
    ''' polynomial A + B·T + C·T² and a mixing term. It then multiplies by PF / (R·TF) and a fixed
    ''' factor. Set_App_Wait(-1) at the start and Set_App_Wait(0) at the end must stay paired, or an
    ''' exit between them would skip the reset.
    ''' </summary>
    Function Calc_GPA_2172_86_HV(ByRef PB As Single, ByRef TB As Single, ByRef PP() As Single) As Single

        ' #################################
        ' ### CALCULATES THE MOLAR HV FROM GPA 2145-09, CORRECTED
        ' #################################

        Dim AA, BB, CC As Single
        Dim I As Short
        Dim P(), A(), B(), C() As Single
        Dim BI(,) As Single
        Dim H_B() As Single
        Dim TREF, TR, T1, T2, T3, A_IG, H_I, MARG, BETA, TOT_MOLARHV As Single
        Dim PF, TF As Single

        Call Set_App_Wait(-1)

        ' ############################
        ' ### Local Array
        ReDim P(21)

        ' ### Fill Local Array
        P(1) = PP(0)    ' ' C1
        P(2) = PP(1) + PP(2)    ' ' C2 & C2=
        P(3) = PP(3)    ' ' C3
        P(4) = PP(4)    ' ' iC4
        P(5) = PP(5)    ' ' nC4
        P(6) = PP(6)    ' ' iC5
        P(7) = PP(7)    ' ' nC5
        P(8) = PP(8)    ' ' C6
        P(9) = PP(9)    ' ' C7
        P(10) = PP(10)    ' ' C8
        P(11) = PP(11)    ' ' C9
        P(12) = PP(12)    ' ' C10
        P(13) = PP(20)   ' ' N2
        P(14) = PP(19)  ' ' CO2
        P(15) = PP(14)  ' ' H2
        P(16) = PP(16)  ' ' H2O
        P(17) = PP(21)  ' ' CO
        P(18) = PP(13) + PP(22) + PP(23)  ' ' O2 + AIR + He
        P(19) = PP(18)  ' ' H2S
        P(20) = PP(15)  ' ' C2=
        P(21) = PP(17)  ' ' SO2
        ' A, B and C run to index 22, one beyond P. Indices 15, 18, 21 and 22 also serve as
        ' building blocks in the combined coefficients below.
        ReDim A(22) : ReDim B(22) : ReDim C(22)

        ' ###########################
        ' ### Assign Coefficients
        A(1) = 4.1947 : A(2) = 5.9569 : A(3) = 8.2671 : A(4) = 10.824 : A(5) = 11.109 : A(6) = 13.412 : A(7) = 13.587 : A(8) = 16.134 : A(9) = 18.642 : A(10) = 21.192 : A(11) = 23.73 : A(12) = 26.28 : A(13) = 3.433 : A(14) = 2.5 : A(15) = 4.026 : A(16) = 3.503 : A(17) = 3.502 : A(18) = 3.52 : A(19) = 4.07 : A(20) = 2.5 : A(21) = 4.324 : A(22) = 4.707
        B(1) = 0.003639 : B(2) = 0.01377 : B(3) = 0.02286 : B(4) = 0.03153 : B(5) = 0.02875 : B(6) = 0.0354 : B(7) = 0.03288 : B(8) = 0.03986 : B(9) = 0.04786 : B(10) = 0.0548 : B(11) = 0.06172 : B(12) = 0.06869 : B(13) = 0.00155 : B(15) = 0.00041 : B(16) = 0.00009 : B(17) = 0.00006 : B(18) = 0.00044 : B(19) = 0.00118 : B(21) = 0.0058 : B(22) = 0.00439
        C(1) = 0.0000149 : C(2) = 0.0000169 : C(3) = 0.000019 : C(4) = 0.0000082 : C(5) = 0.0000182 : C(6) = 0.000014 : C(7) = 0.000014 : C(8) = 0.000036 : C(9) = 0.0000384 : C(10) = 0.000043 : C(11) = 0.0000476 : C(12) = 0.0000525 : C(13) = -0.0000074 : C(15) = 0.00000255 : C(16) = 0.0000009 : C(18) = 0.0000028 : C(19) = 0.0000028 : C(21) = -0.0000065 : C(22) = 0.0000013

        ' ############################
        ' ### Create A Combination Table
        ReDim BI(22, 3)
        ' BI holds, per component, the weights for the coefficients at index 18 (column 1), 15
        ' (column 2) and 21 (column 3) used in Case Else. Column 2 also becomes BETA.
        BI(1, 1) = -2 : BI(2, 1) = -3.5 : BI(3, 1) = -5 : BI(4, 1) = -6.5 : BI(5, 1) = -6.5 : BI(6, 1) = -8 : BI(7, 1) = -8 : BI(8, 1) = -9.5 : BI(9, 1) = -11 : BI(10, 1) = -12.5 : BI(11, 1) = -14 : BI(12, 1) = -15.5 : BI(13, 1) = -0.5 : BI(16, 1) = -0.5
        BI(1, 2) = 2 : BI(2, 2) = 3 : BI(3, 2) = 4 : BI(4, 2) = 5 : BI(5, 2) = 5 : BI(6, 2) = 6 : BI(7, 2) = 6 : BI(8, 2) = 7 : BI(9, 2) = 8 : BI(10, 2) = 9 : BI(11, 2) = 10 : BI(12, 2) = 11 : BI(15, 2) = 1
        BI(1, 3) = 1 : BI(2, 3) = 2 : BI(3, 3) = 3 : BI(4, 3) = 4 : BI(5, 3) = 4 : BI(6, 3) = 5 : BI(7, 3) = 5 : BI(8, 3) = 6 : BI(9, 3) = 7 : BI(10, 3) = 8 : BI(11, 3) = 9 : BI(12, 3) = 10 : BI(16, 3) = 1

        ' ###########################
        ' ### Molar Enthalpy Data At 0 Deg-F
        ReDim H_B(21)
        H_B(1) = 890.65 : H_B(2) = 1560.69 : H_B(3) = 2219.17 : H_B(4) = 2868.2 : H_B(5) = 2877.4 : H_B(6) = 3528.83 : H_B(7) = 3535.77 : H_B(8) = 4194.95 : H_B(9) = 4853.43 : H_B(10) = 5511.8 : H_B(11) = 6171.15 : H_B(12) = 6829.77 : H_B(13) = 285.83 : H_B(15) = 44.106 : H_B(16) = 282.98 : H_B(19) = 562.01

        TREF = 25
        ' Converts TB from Rankine to Celsius, so TB = 519.67 gives 15.556 and T1 = -9.444.
        TR = 0.5555555555555556 * TB - 273.15
        T1 = TR - TREF
        ' T2 and T3 are (TR² - TREF²)/2 and (TR³ - TREF³)/3 in factored form. Paired with B and C,
        ' they integrate the polynomial from TREF to TR.
        T2 = T1 * (TR + TREF) / 2
        T3 = T1 * (TR * TR + TR * TREF + TREF * TREF) / 3
        TOT_MOLARHV = 0
        For I = 1 To 21
            ' Components with a zero or negative share are skipped entirely.
            If P(I) > 0 Then
                Select Case I
                    ' For these indices AA, BB and CC equal the component's own coefficients and
                    ' BETA is 0, so A_IG and H_I cancel and the term is just H_B(I). H_B is never
                    ' set for 14, 17, 18, 20 and 21, so these contribute 0.
                    Case 14, 17, 18, 20, 21
                        AA = A(I)
                        BB = B(I)
                        CC = C(I)
                        BETA = 0
                    Case 19
                        AA = A(15) + A(22) - 1.5 * A(18)
                        BB = B(15) + B(22) - 1.5 * B(18)
                        CC = C(15) + C(22) - 1.5 * C(18)
                        BETA = 1
                    Case Else
                        ' Case Else mixes the coefficients of indices 21, 15 and 18 by that
                        ' component's BI weights.
                        AA = BI(I, 3) * A(21) + BI(I, 2) * A(15) + BI(I, 1) * A(18)
                        BB = BI(I, 3) * B(21) + BI(I, 2) * B(15) + BI(I, 1) * B(18)
                        CC = BI(I, 3) * C(21) + BI(I, 2) * C(15) + BI(I, 1) * C(18)
                        BETA = BI(I, 2)
                End Select

                ' 0.00831448 is the gas constant 8.31448 J/(mol·K) expressed in kJ. A_IG
                ' integrates the combined coefficients and H_I the component's own.
                A_IG = 0.00831448 * (AA * T1 + BB * T2 + CC * T3)
                H_I = 0.00831448 * (A(I) * T1 + B(I) * T2 + C(I) * T3)

                ' ### Calculate The Margules Eq
                MARG = BETA * (-0.04135 * T1 + 0.00003724 * T1 * T1)   ' ### In KJ/G-MOL
                ' Each share is weighted by H_B minus the combined change, plus the component's
                ' own change and the mixing term.
                TOT_MOLARHV = TOT_MOLARHV + P(I) * (H_B(I) - A_IG + H_I + MARG)
            End If
        Next

        ' Dividing psi by 0.0001450377 psi per pascal gives pascals, and dividing Rankine by 1.8
        ' gives kelvin, so PF / (8.31448 * TF) is ideal-gas moles per cubic metre.
        PF = PB / 0.0001450377      ' ### F-2-C Pressure -- 14.696 PSI @ 29.9213 IN-HG
        TF = TB / 1.8               ' ### F-2-C Temp -- 519.67 DEG-F @ 288.15 DEG-K
        Calc_GPA_2172_86_HV = TOT_MOLARHV * PF / (8.31448 * TF) * 0.02683919

        Call Set_App_Wait(0)

    End Function

    ''' <summary>
    ''' Returns the X-weighted sum of the CP table divided by the X-weighted sum of the TEMP table,
    ''' reading X(0) to X(23), so X must reach index 23. Both sums scale alike, so percentages and
    ''' fractions give the same ratio. An all-zero composition returns 0 rather than dividing by
    ''' zero. For X(0) = 1 alone the result is 0.5266 / 0.4028 = 1.307.
    ''' </summary>
    Function Calc_GPA_CPCV(ByRef X() As Single) As Single

        ' #################################
        ' ### NOTES: CALCULATES CP/CV FOR ALL GASES
        ' ### Requires Array of 23 Dimensions
        ' ### C1 = 1st Element Spectra = 0 or
        ' ### Array Element 0
        ' ### N2 = 9 or 5
        ' ### O2 = 14 or 12
        ' ### Ar = 16 or 14
        ' ### H2S = 19 or 18
        ' ### H2 = 21 or 19
        ' ### V1.4 - APR 15,1999
        ' ################################

        Dim CP() As Single
        Dim TEMP() As Single
        Dim I As Short
        Dim SUM As Single
        Dim KAPPA As Single

        ' ### Create Separate CV Array
        ReDim TEMP(23)
        TEMP(0) = 0.4028
        TEMP(1) = 0.2865
        TEMP(2) = 0.3418
        TEMP(3) = 0.3423
        TEMP(4) = 0.3525
        TEMP(5) = 0.3608
        TEMP(6) = 0.3553
        TEMP(7) = 0.3603
        TEMP(8) = 0.3626
        TEMP(9) = 0.3643
        TEMP(10) = 0.3655
        TEMP(11) = 0.3665
        TEMP(12) = 0.3673
        TEMP(13) = 0.1714
        TEMP(14) = 0.33455
        TEMP(15) = 0.0739
        TEMP(16) = 0.1779
        TEMP(17) = 0.1541
        TEMP(18) = 0.18
        TEMP(19) = 0.7442
        TEMP(20) = 2.443
        TEMP(21) = 0.1774
        TEMP(22) = 0.1569
        ' Index 23 is 0 in both tables, so that component never affects either sum.
        TEMP(23) = 0

        ' ### SUM UP THE OVERALL HEAT CAPACITY @ FACTOR * % * COMP
        SUM = 0
        For I = 0 To 23
            SUM = X(I) * TEMP(I) + SUM
        Next I

        ' ### NOW FOR CP
        ReDim CP(23)
        CP(0) = 0.5266
        CP(1) = 0.3573
        CP(2) = 0.4079
        CP(3) = 0.3873
        CP(4) = 0.3866
        CP(5) = 0.3949
        CP(6) = 0.3828
        CP(7) = 0.3879
        CP(8) = 0.3857
        CP(9) = 0.3841
        CP(10) = 0.3829
        CP(11) = 0.382
        CP(12) = 0.3813
        CP(13) = 0.2399
        CP(14) = 0.44478
        CP(15) = 0.1233
        CP(16) = 0.2484
        CP(17) = 0.1992
        CP(18) = 0.2383
        CP(19) = 1.2404
        CP(20) = 3.446
        CP(21) = 0.2483
        CP(22) = 0.2189
        CP(23) = 0

        ' ### SUM UP THE OVERALL HEAT CAPACITY @ FACTOR * % * COMP
        KAPPA = 0
        For I = 0 To 23
            KAPPA = X(I) * CP(I) + KAPPA
        Next I
        If SUM <> 0 Then Calc_GPA_CPCV = KAPPA / SUM Else Calc_GPA_CPCV = 0

    End Function


End Module
