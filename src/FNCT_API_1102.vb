Imports System.Math

''' <summary>
''' Computes the effective (von Mises) stress in a buried pipe from three parts (earth load, surface
''' load and internal pressure), and can search one input for the value that keeps that stress
''' within a limit. Calc_API_1102 either evaluates Calc_API_1102_S_EFF once or sweeps one ByRef
''' input through a fixed range, calling it for each trial until the stress falls to the limit.
''' Calc_API_1102_S_EFF builds the stress from coefficient lookups (Calc_API_KHE, BE, EE, FI, the
''' KH/GH/KL/GL families and NH/NL), each a piecewise curve fit chosen by bands of depth H, diameter
''' D or wall ratio T/D. CALC_METHOD 5 selects the *H lookups and divides the load by 144, while any
''' other value selects the *R lookups. After the search, the hoop stress and the two load-stress
''' outputs are derived from the last trial's values.
''' </summary>
Module FNCT_API_1102
    ''' <summary>
    ''' S_EFF does two jobs: for a search it is the limit on entry and the reached stress on exit,
    ''' and for "ST" it is output only. CALC_VAR picks what is overwritten: "D", "T", "P", "W" (BD),
    ''' "H" or "L" (LOAD). Every searched input is ByRef, so the caller always sees the last trial
    ''' value.
    ''' </summary>
    Public Sub Calc_API_1102(ByRef D As Single,
                            ByRef T As Single,
                            ByRef P As Single,
                            ByRef BD As Single,
                            ByRef H As Single,
                            ByRef LOAD As Single,
                            ByRef BACKFILL As Short,
                            ByRef IVAL As Short,
                            ByRef CLASS_LOC As Short,
                            ByRef LG As Single,
                            ByRef S_EFF As Single,
                            ByRef S_HOOP As Single,
                            ByRef F_G As Single,
                            ByRef F_LOAD As Single,
                            ByRef CALC_VAR As String,
                            ByRef BORED As Short,
                            ByRef CALC_METHOD As Short)
        Dim I_DUMMY As Integer
        ' These receive the factor and stress-change outputs of the most recent
        ' Calc_API_1102_S_EFF call; NL_DUMMY and NH_DUMMY are written there only when CALC_METHOD
        ' is 1.
        Dim NL_DUMMY As Single = 1
        Dim NH_DUMMY As Single = 1
        Dim DELTA_SH_DUMMY As Single
        Dim DELTA_SL_DUMMY As Single
        Dim DUMMY_WL As Single
        Dim DUMMY_S_EFF As Single
        Dim RF As Single
        Dim TEST_ENH As Short
        Dim DUMMY_L1 As Integer
        Dim DUMMY_SP As Integer
        Dim POISSON As Single = 0.275
        Dim EE As Single = 0.5
        Dim TL As Single = 0.069
        ' Each search stops at the first trial whose stress is at most 0.5 above the limit, so a
        ' result may exceed S_EFF by up to 0.5. If no trial qualifies, S_EFF keeps the caller's
        ' limit and the searched input holds the range's final value.
        Select Case CALC_VAR
            Case "D"
                ' Steps 42, 40, …, 2. Even values of 14 and up are used directly as D, and 12 down
                ' to 2 map to the listed diameters (8 gives 8.625), so the first hit is the
                ' largest candidate that meets the limit.
                For I_DUMMY = 42 To 1 Step -2
                    Select Case I_DUMMY
                        Case 2
                            D = 2.375
                        Case 4
                            D = 4.5
                        Case 6
                            D = 6.625
                        Case 8
                            D = 8.625
                        Case 10
                            D = 10.75
                        Case 12
                            D = 12.75
                        Case Is >= 14
                            D = I_DUMMY
                    End Select
                    ' The same call appears in every case. It reads the current trial value
                    ' through ByRef and writes its outputs into the dummies, so after the loop
                    ' they describe the last trial evaluated.
                    DUMMY_S_EFF = Calc_API_1102_S_EFF _
                                (D, T, P, BD, H, LOAD, BACKFILL, IVAL, CLASS_LOC,
                                 LG, BORED, CALC_METHOD,
                                 NL_DUMMY, NH_DUMMY, DELTA_SH_DUMMY, DELTA_SL_DUMMY)
                    If DUMMY_S_EFF <= (S_EFF + 0.5) Then
                        TEST_ENH = -1
                        ' On a hit, the limit is replaced by the stress actually reached, which
                        ' the caller reads back with the chosen input.
                        S_EFF = DUMMY_S_EFF
                        Exit For
                    End If
                Next
            Case "T"
                ' Assigning to Integer rounds, so D=12.75 gives 204. T then runs from
                ' 4*0.03125=0.125 up to 204*0.03125=6.375 (half of D) in steps of 0.03125, and the
                ' first hit is the thinnest qualifying wall.
                DUMMY_L1 = D * 0.5 * 32
                For I_DUMMY = 4 To DUMMY_L1
                    T = I_DUMMY * 0.03125
                    DUMMY_S_EFF = Calc_API_1102_S_EFF _
                                (D, T, P, BD, H, LOAD, BACKFILL, IVAL, CLASS_LOC,
                                 LG, BORED, CALC_METHOD,
                                 NL_DUMMY, NH_DUMMY, DELTA_SH_DUMMY, DELTA_SL_DUMMY)
                    If DUMMY_S_EFF <= (S_EFF + 0.5) Then
                        TEST_ENH = -1
                        S_EFF = DUMMY_S_EFF
                        Exit For
                    End If
                Next
            Case "P"
                ' P runs 3000, 2995, … down to -15 in steps of 5, so the first hit is the highest
                ' qualifying pressure.
                For I_DUMMY = 3000 To -15 Step -5
                    P = I_DUMMY
                    DUMMY_S_EFF = Calc_API_1102_S_EFF _
                                (D, T, P, BD, H, LOAD, BACKFILL, IVAL, CLASS_LOC,
                                 LG, BORED, CALC_METHOD,
                                 NL_DUMMY, NH_DUMMY, DELTA_SH_DUMMY, DELTA_SL_DUMMY)
                    If DUMMY_S_EFF <= (S_EFF + 0.5) Then
                        TEST_ENH = -1
                        S_EFF = DUMMY_S_EFF
                        Exit For
                    End If
                Next
            Case "W"
                ' DUMMY_WL runs from D to 20*D in steps of 0.1, and BD is stored as DUMMY_WL/12.
                ' Calc_API_EE multiplies BD back by 12 and divides by D, so its ratio sweeps 1 to
                ' 20, and the first hit is the narrowest qualifying width.
                For DUMMY_WL = D To (D * 20) Step 0.1
                    BD = (DUMMY_WL / 12)
                    DUMMY_S_EFF = Calc_API_1102_S_EFF _
                                (D, T, P, BD, H, LOAD, BACKFILL, IVAL, CLASS_LOC,
                                 LG, BORED, CALC_METHOD,
                                 NL_DUMMY, NH_DUMMY, DELTA_SH_DUMMY, DELTA_SL_DUMMY)
                    If DUMMY_S_EFF <= (S_EFF + 0.5) Then
                        TEST_ENH = -1
                        S_EFF = DUMMY_S_EFF
                        Exit For
                    End If
                Next
            Case "H"
                ' Method 5 starts the counter at 3*4=12, so H runs 3 to 30; other methods start at
                ' 24, so H runs 6 to 30. Both step by 0.25 and return the shallowest qualifying
                ' depth.
                If CALC_METHOD = 5 Then
                    DUMMY_L1 = 3
                Else
                    DUMMY_L1 = 6
                End If
                For I_DUMMY = (DUMMY_L1 * 4) To 120
                    H = (I_DUMMY * 0.25)
                    DUMMY_S_EFF = Calc_API_1102_S_EFF _
                                (D, T, P, BD, H, LOAD, BACKFILL, IVAL, CLASS_LOC,
                                 LG, BORED, CALC_METHOD,
                                 NL_DUMMY, NH_DUMMY, DELTA_SH_DUMMY, DELTA_SL_DUMMY)
                    If DUMMY_S_EFF <= (S_EFF + 0.5) Then
                        TEST_ENH = -1
                        S_EFF = DUMMY_S_EFF
                        Exit For
                    End If
                Next
            Case "L"
                ' Method 5 sweeps LOAD from 40000 down to 0 (41 trials) and other methods from
                ' 10,000,000 down to 0 (10,001 trials), both in steps of 1000, returning the
                ' largest qualifying load.
                If CALC_METHOD = 5 Then
                    DUMMY_L1 = 40000
                    DUMMY_SP = 1000
                Else
                    DUMMY_L1 = 10000000
                    DUMMY_SP = 1000
                End If
                For I_DUMMY = DUMMY_L1 To 0 Step -DUMMY_SP
                    LOAD = I_DUMMY
                    DUMMY_S_EFF = Calc_API_1102_S_EFF _
                                (D, T, P, BD, H, LOAD, BACKFILL, IVAL, CLASS_LOC,
                                 LG, BORED, CALC_METHOD,
                                 NL_DUMMY, NH_DUMMY, DELTA_SH_DUMMY, DELTA_SL_DUMMY)
                    If DUMMY_S_EFF <= (S_EFF + 0.5) Then
                        TEST_ENH = -1
                        S_EFF = DUMMY_S_EFF
                        Exit For
                    End If
                Next
            Case "ST"
                ' No limit applies here: S_EFF is simply overwritten with the computed stress.
                S_EFF = Calc_API_1102_S_EFF _
                                (D, T, P, BD, H, LOAD, BACKFILL, IVAL, CLASS_LOC,
                                 LG, BORED, CALC_METHOD,
                                 NL_DUMMY, NH_DUMMY, DELTA_SH_DUMMY, DELTA_SL_DUMMY)
        End Select
        ' Uses the final D, T and P, which after a search are the last trial values. It is
        ' P*D/(2T), not the P*(D-T)/(2T) used inside Calc_API_1102_S_EFF, so P=1000, D=12.75,
        ' T=0.25 gives 25500 here against 25000 there.
        S_HOOP = (P * D) / (2 * T)
        ' DELTA_SL_DUMMY and DELTA_SH_DUMMY come from the last evaluation, and method 5 reports
        ' them unchanged.
        If CALC_METHOD = 5 Then
            F_G = DELTA_SL_DUMMY
        Else
            ' For other methods, the longitudinal change is scaled by Calc_API_RF and divided by
            ' the NL factor, and the circumferential change below is divided by the NH factor.
            RF = Calc_API_RF(LG, H, D)
            F_G = (DELTA_SL_DUMMY * RF) / NL_DUMMY
        End If
        If CALC_METHOD = 5 Then
            F_LOAD = DELTA_SH_DUMMY
        Else
            F_LOAD = (DELTA_SH_DUMMY / NH_DUMMY)
        End If
    End Sub
    ''' <summary>
    ''' Result depends on T/D and is evaluated for E = 0.5 only. It is flat at 7800 below 0.0075, a
    ''' fifth-degree fit up to 0.04, and a straight line up to 0.08 (T/D 0.05 gives 1238.43-714.29,
    ''' about 524.1).
    ''' </summary>
    Public Function Calc_API_KHE(ByRef T As Single, ByRef D As Single, ByRef E As Single) As Single
        Dim KHE_T_D As Single
        KHE_T_D = T / D
        Select Case E
            Case 0.5
                Select Case KHE_T_D
                    Case Is < 0.0075
                        Calc_API_KHE = 7800
                    Case Is < 0.04
                        Calc_API_KHE = 10508.8 - 321785 * KHE_T_D - 20442700 * KHE_T_D ^ 2 + 1229600000 * KHE_T_D ^ 3 - 21869000000 * KHE_T_D ^ 4 + 127260000000 * KHE_T_D ^ 5
                    Case Is < 0.08
                        Calc_API_KHE = 1238.43 - 14285.7 * KHE_T_D
                    ' From T/D 0.08 up the factor is 0, which removes the earth-load term THETAE
                    ' from the effective stress.
                    Case Else
                        Calc_API_KHE = 0
                End Select
            ' For any other E the function keeps its default value of 0.
            Case Else
                'NOT CALCULATED
        End Select
    End Function
    ''' <summary>
    ''' Result depends only on the ratio H/BD and on whether BACKFILL is 0: a fifth-degree fit for 0
    ''' and a fourth-degree fit otherwise. Each is replaced by a constant (1.175 or 1.35) once the
    ''' ratio reaches 12. H=6 and BD=3 give ratio 2 and about 0.649 for BACKFILL 0, or 0.652
    ''' otherwise.
    ''' </summary>
    Public Function Calc_API_BE(ByRef H As Single, ByRef BD As Single, ByRef BACKFILL As Short) As Single
        Dim TEST_H As Short
        Select Case BACKFILL
            Case 0, 3, 5, 6
                TEST_H = 0
            Case Else
                TEST_H = 1
        End Select
        Dim H_BD As Single
        ' A BD of zero gives an infinite or NaN ratio; both fail the < 12 tests, so a constant is
        ' returned.
        H_BD = H / BD
        If BACKFILL <> 0 Then
            If H_BD < 12 Then
                Calc_API_BE = -0.000292179 + 0.429849 * H_BD - 0.0596638 * H_BD ^ 2 + 0.00406092 * H_BD ^ 3 - 0.000107718 * H_BD ^ 4
            Else
                Calc_API_BE = 1.35
            End If
        Else
            If H_BD < 12 Then
                Calc_API_BE = 2.43556 * 10 ^ -4 + 0.495559 * H_BD - 0.110054 * H_BD ^ 2 + 0.0138743 * H_BD ^ 3 - 0.000895479 * H_BD ^ 4 + 0.0000227865 * H_BD ^ 5
            Else
                Calc_API_BE = 1.175
            End If
        End If
    End Function
    ''' <summary>
    ''' BD*12/D puts the width in D's units. When BORED is nonzero the factor is 0.825711 times that
    ''' ratio raised to 2.002451 (ratio 1.5 gives about 1.86); otherwise it is 1.
    ''' </summary>
    Public Function Calc_API_EE(ByRef D As Single, ByRef BD As Single, ByRef BORED As Short) As Single
        Dim DUMMY_BE As Single
        DUMMY_BE = BD * 12 / D
        If BORED Then Calc_API_EE = 0.825711 * DUMMY_BE ^ 2.002451 Else Calc_API_EE = 1
    End Function
    ''' <summary>
    ''' Gives 1.5 for method 5 (1.75 otherwise) when H is below 5, then falls by 0.03 per unit of H
    ''' until it reaches about 1 at H=21.7 (or H=30). H=10 gives 1.35 or 1.6.
    ''' </summary>
    Public Function Calc_API_FI(ByRef H As Single, ByRef CALC_METHOD As Short) As Single
        If CALC_METHOD = 5 Then
            Select Case H
                Case Is < 5
                    Calc_API_FI = 1.5
                Case Is < 21.7
                    Calc_API_FI = 1.5 - 0.03 * (H - 5)
                Case Else
                    Calc_API_FI = 1
            End Select
        Else
            Select Case H
                Case Is < 5
                    Calc_API_FI = 1.75
                Case Is < 30
                    Calc_API_FI = 1.75 - 0.03 * (H - 5)
                Case Else
                    Calc_API_FI = 1
            End Select
        End If
    End Function
    ''' <summary>
    ''' Uses three bands of ER, which the caller passes as PHI (5, 10 or 20, or 0 for an unlisted
    ''' BACKFILL). Each band is split by T/D into a constant below 0.01, a polynomial fit up to and
    ''' including 0.08, and a constant above.
    ''' </summary>
    Public Function Calc_API_KHH(ByRef T As Single, ByRef D As Single, ByRef ER As Single) As Single
        Dim KHH_T_D As Single
        KHH_T_D = T / D
        Select Case ER
            Case Is < 10
                Select Case KHH_T_D
                    Case Is < 0.01
                        Calc_API_KHH = 19.7
                    Case Is <= 0.08
                        Calc_API_KHH = -0.614156 + 3832.5 * KHH_T_D - 243557 * KHH_T_D ^ 2 + 6375280 * KHH_T_D ^ 3 - 84552500 * KHH_T_D ^ 4 + 557703000 * KHH_T_D ^ 5 - 1447110000 * KHH_T_D ^ 6
                    Case Else
                        Calc_API_KHH = 1.85
                End Select
            Case Is < 20
                Select Case KHH_T_D
                    Case Is < 0.01
                        Calc_API_KHH = 12.7
                    Case Is <= 0.08
                        Calc_API_KHH = -16.6539 + 6011.99 * KHH_T_D - 436710 * KHH_T_D ^ 2 + 15793200 * KHH_T_D ^ 3 - 327853000 * KHH_T_D ^ 4 + 3960940000 * KHH_T_D ^ 5 - 25936700000 * KHH_T_D ^ 6 + 71281100000 * KHH_T_D ^ 7
                    Case Else
                        Calc_API_KHH = 1.6
                End Select
            Case Else
                Select Case KHH_T_D
                    Case Is < 0.01
                        Calc_API_KHH = 6.7
                    Case Is <= 0.08
                        Calc_API_KHH = -7.56873 + 2409.7 * KHH_T_D - 124870 * KHH_T_D ^ 2 + 3050790 * KHH_T_D ^ 3 - 40300000 * KHH_T_D ^ 4 + 277072000 * KHH_T_D ^ 5 - 778449000 * KHH_T_D ^ 6
                    Case Else
                        Calc_API_KHH = 1.2
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Bands H into below 6, 6 to 8, 8 to 10 and 10 up, then fits D within each band, with
    ''' constants for D below 2 and above 42. H=5, D=24 uses the exponential:
    ''' 1.352133*exp(-0.216264), about 1.089.
    ''' </summary>
    Public Function Calc_API_GHH(ByRef H As Single, ByRef D As Single) As Single
        Select Case H
            Case Is < 6
                Select Case D
                    Case Is < 2
                        Calc_API_GHH = 1.42
                    Case Is <= 16
                        Calc_API_GHH = 1.28666 + 9.24557 * 10 ^ -2 * D - 1.37178 * 10 ^ -2 * D ^ 2 + 4.62076 * 10 ^ -4 * D ^ 3 + 6.72497 * 10 ^ -6 * D ^ 4 - 4.00385 * 10 ^ -7 * D ^ 5
                    Case Is <= 42
                        Calc_API_GHH = 1.352133 * EXP(-0.009011 * D)
                    Case Else
                        Calc_API_GHH = 0.925
                End Select
            Case Is < 8
                Select Case D
                    Case Is < 2
                        Calc_API_GHH = 1.08
                    Case Is <= 42
                        Calc_API_GHH = 0.8732 + 0.153955 * D - 0.0297371 * D ^ 2 + 0.0025293 * D ^ 3 - 0.000118711 * D ^ 4 + 0.00000315828 * D ^ 5 - 0.0000000446244 * D ^ 6 + 0.000000000260071 * D ^ 7
                    Case Else
                        Calc_API_GHH = 0.69
                End Select
            Case Is < 10
                Select Case D
                    Case Is < 2
                        Calc_API_GHH = 0.83
                    Case Is <= 42
                        Calc_API_GHH = 0.755144 + 0.0505057 * D - 0.00621587 * D ^ 2 + 0.000173804 * D ^ 3 + 0.0000104477 * D ^ 4 - 9.22811 * 10 ^ -7 * D ^ 5 + 2.80676 * 10 ^ -8 * D ^ 6 - 3.93921 * 10 ^ -10 * D ^ 7 + 2.12991 * 10 ^ -12 * D ^ 8
                    Case Else
                        Calc_API_GHH = 0.56
                End Select
            Case Else
                Select Case D
                    Case Is < 2
                        Calc_API_GHH = 0.66
                    Case Is <= 16
                        Calc_API_GHH = 0.530829 + 0.0936804 * D - 0.016821 * D ^ 2 + 0.00130056 * D ^ 3 - 0.0000483565 * D ^ 4 + 0.000000701248 * D ^ 5
                    Case Is <= 42
                        Calc_API_GHH = 0.749848 * EXP(-0.012153 * D)
                    Case Else
                        Calc_API_GHH = 0.45
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Uses the same H bands as Calc_API_GHH, but splits D into below 2, below 16, up to and
    ''' including 42, and above; D below 2 gives 2.98 at every depth.
    ''' </summary>
    Public Function Calc_API_GLH(ByRef H As Single, ByRef D As Single) As Single
        Select Case H
            Case Is < 6
                Select Case D
                    Case Is < 2
                        Calc_API_GLH = 2.98
                    Case Is < 16
                        Calc_API_GLH = 4.82357 - 1.37455 * D + 0.290345 * D ^ 2 - 0.0370679 * D ^ 3 + 0.00271093 * D ^ 4 - 0.000103284 * D ^ 5 + 0.00000158285 * D ^ 6
                    Case Is <= 42
                        Calc_API_GLH = 1.37564 - 0.00535785 * D - 0.000153329 * D ^ 2
                    Case Else
                        Calc_API_GLH = 0.88
                End Select
            Case Is < 8
                Select Case D
                    Case Is < 2
                        Calc_API_GLH = 2.98
                    Case Is < 16
                        Calc_API_GLH = 4.84508 - 1.29349 * D + 0.215579 * D ^ 2 - 0.0194093 * D ^ 3 + 0.000875474 * D ^ 4 - 0.0000153544 * D ^ 5
                    Case Is <= 42
                        Calc_API_GLH = -4.0718 + 0.990621 * D - 0.0721396 * D ^ 2 + 0.00251783 * D ^ 3 - 0.0000428163 * D ^ 4 + 0.000000284156 * D ^ 5
                    Case Else
                        Calc_API_GLH = 0.72
                End Select
            Case Is < 10
                Select Case D
                    Case Is < 2
                        Calc_API_GLH = 2.98
                    Case Is < 16
                        Calc_API_GLH = 4.99266 - 1.39422 * D + 0.230848 * D ^ 2 - 0.0205082 * D ^ 3 + 0.000911779 * D ^ 4 - 0.0000158052 * D ^ 5
                    Case Is <= 42
                        Calc_API_GLH = -1.07194 + 0.38962 * D - 0.0280622 * D ^ 2 + 0.000952331 * D ^ 3 - 0.0000157808 * D ^ 4 + 0.000000102419 * D ^ 5
                    Case Else
                        Calc_API_GLH = 0.63
                End Select
            Case Else
                Select Case D
                    Case Is < 2
                        Calc_API_GLH = 2.98
                    Case Is < 16
                        Calc_API_GLH = 6.03135 - 2.37726 * D + 0.547358 * D ^ 2 - 0.0699665 * D ^ 3 + 0.00492539 * D ^ 4 - 0.000178301 * D ^ 5 + 0.00000259125 * D ^ 6
                    Case Is <= 42
                        Calc_API_GLH = 1.17994 - 0.0285318 * D + 0.000549167 * D ^ 2 - 0.00000587698 * D ^ 3
                    Case Else
                        Calc_API_GLH = 0.515
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Follows the Calc_API_KHH structure: ER band first, then T/D below 0.01, up to and including
    ''' 0.08, and above. The last piece of each band is a constant (6.8, 4.5 or 2.98).
    ''' </summary>
    Public Function Calc_API_KLH(ByRef T As Single, ByRef D As Single, ByRef E As Single) As Single
        Dim KLH_T_D As Single
        KLH_T_D = T / D
        Select Case E
            Case Is < 10
                Select Case KLH_T_D
                    Case Is < 0.01
                        Calc_API_KLH = 14.43
                    Case Is <= 0.08
                        Calc_API_KLH = 4.33895 + 1960.29 * KLH_T_D - 125690 * KLH_T_D ^ 2 + 3502760 * KLH_T_D ^ 3 - 50925800 * KLH_T_D ^ 4 + 379027000 * KLH_T_D ^ 5 - 1142260000 * KLH_T_D ^ 6
                    Case Else
                        Calc_API_KLH = 6.8
                End Select
            Case Is < 20
                Select Case KLH_T_D
                    Case Is < 0.01
                        Calc_API_KLH = 9.65
                    Case Is <= 0.08
                        Calc_API_KLH = 5.52332 + 739.831 * KLH_T_D - 40586.5 * KLH_T_D ^ 2 + 847625 * KLH_T_D ^ 3 - 8073170 * KLH_T_D ^ 4 + 29372100 * KLH_T_D ^ 5
                    Case Else
                        Calc_API_KLH = 4.5
                End Select
            Case Else
                Select Case KLH_T_D
                    Case Is < 0.01
                        Calc_API_KLH = 5.88
                    Case Is <= 0.08
                        Calc_API_KLH = 1.40355 + 756.201 * KLH_T_D - 38302.4 * KLH_T_D ^ 2 + 810455 * KLH_T_D ^ 3 - 8120680 * KLH_T_D ^ 4 + 31692800 * KLH_T_D ^ 5
                    Case Else
                        Calc_API_KLH = 2.98
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Uses H bands below 10, 10 to 14 and 14 up, with D fits that differ per band. H=12, D=30
    ''' gives 1/(1.187048+0.70629), about 0.528.
    ''' </summary>
    Public Function Calc_API_GHR(ByRef H As Single, ByRef D As Single) As Single
        Select Case H
            Case Is < 10
                Select Case D
                    Case Is < 2
                        Calc_API_GHR = 1.007
                    Case Is <= 42
                        Calc_API_GHR = 0.873923 + 0.085581 * D - 0.0113201 * D ^ 2 + 0.000581913 * D ^ 3 - 0.0000152229 * D ^ 4 + 1.96733 * 10 ^ -7 * D ^ 5 - 9.79133 * 10 ^ -10 * D ^ 6
                    Case Else
                        Calc_API_GHR = 0.58
                End Select
            Case Is < 14
                Select Case D
                    Case Is < 2
                        Calc_API_GHR = 0.68
                    Case Is < 24
                        Calc_API_GHR = 0.610059 + 0.0463232 * D - 0.00585982 * D ^ 2 + 0.000273526 * D ^ 3 - 0.00000580615 * D ^ 4 + 4.62409 * 10 ^ -8 * D ^ 5
                    Case Is <= 42
                        Calc_API_GHR = 1 / (1.187048 + 0.023543 * D)
                    Case Else
                        Calc_API_GHR = 0.46
                End Select
            Case Else
                Select Case D
                    Case Is < 2
                        Calc_API_GHR = 0.49
                    Case Is < 24
                        Calc_API_GHR = 0.429971 + 0.0449442 * D - 0.00892102 * D ^ 2 + 0.000819722 * D ^ 3 - 4.22066 * 10 ^ -5 * D ^ 4 + 1.22745 * 10 ^ -6 * D ^ 5 - 1.88031 * 10 ^ -8 * D ^ 6 + 1.17791 * 10 ^ -10 * D ^ 7
                    Case Is <= 42
                        Calc_API_GHR = 0.881479 - 0.145025 * LOG(D)
                    Case Else
                        Calc_API_GHR = 0.34
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Tests depth from the top down, so H above 10 is checked before H above 6. H=8, D=20 gives
    ''' 0.01840398875*20, about 0.368. Called only for CALC_METHOD 1 with a nonzero IVAL.
    ''' </summary>
    Public Function Calc_API_NH(ByRef H As Single, ByRef D As Single) As Single
        Select Case H
            Case Is > 10
                Select Case D
                    Case Is < 2
                        Calc_API_NH = 1.36
                    Case Is <= 42
                        Calc_API_NH = 0.134975 + 0.005125 * D
                    Case Else
                        Calc_API_NH = 0.565
                End Select
            Case Is > 6
                Select Case D
                    Case Is < 2
                        Calc_API_NH = 1.16
                    Case Is <= 42
                        Calc_API_NH = 0.01840398875 * D
                    Case Else
                        Calc_API_NH = 1.813
                End Select
            Case Else
                Select Case D
                    Case Is < 2
                        Calc_API_NH = 1.056
                    Case Is <= 42
                        Calc_API_NH = 1.0462 + 0.0049 * D
                    Case Else
                        Calc_API_NH = 1.252
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Uses an exponential fit in the lowest ER band and logarithmic fits in the others, between
    ''' T/D 0.01 and 0.08. ER=10 and T/D=0.02 give -86.95829+102.0378*3.912, about 312.2.
    ''' </summary>
    Public Function Calc_API_KLR(ByRef T As Single, ByRef D As Single, ByRef E As Single) As Single
        Dim KLR_T_D As Single
        KLR_T_D = T / D
        Select Case E
            Case Is < 10
                Select Case KLR_T_D
                    Case Is < 0.01
                        Calc_API_KLR = 550
                    Case Is <= 0.08
                        Calc_API_KLR = 596.3181 * EXP(-11.97838 * KLR_T_D)
                    Case Else
                        Calc_API_KLR = 227
                End Select
            Case Is < 20
                Select Case KLR_T_D
                    Case Is < 0.01
                        Calc_API_KLR = 383
                    Case Is <= 0.08
                        Calc_API_KLR = -86.95829 - 102.0378 * LOG(KLR_T_D)
                    Case Else
                        Calc_API_KLR = 167
                End Select
            Case Else
                Select Case KLR_T_D
                    Case Is < 0.01
                        Calc_API_KLR = 258
                    Case Is <= 0.08
                        Calc_API_KLR = -33.54325 - 63.44169 * LOG(KLR_T_D)
                    Case Else
                        Calc_API_KLR = 125
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Depth banding matches Calc_API_NH, and for H of 6 or less every D up to 24 gives 1. The
    ''' result reaches Calc_API_1102_S_EFF through NH_FACT and is returned through NL.
    ''' </summary>
    Public Function Calc_API_NL(ByRef H As Single, ByRef D As Single) As Single
        Select Case H
            Case Is > 10
                Select Case D
                    Case Is < 2
                        Calc_API_NL = 1.12
                    Case Is <= 14
                        Calc_API_NL = 1.21 + 0.00642858 * D
                    Case Is <= 24
                        Calc_API_NL = 1.3
                    Case Is <= 42
                        Calc_API_NL = 1.09 + 0.015 * D
                    Case Else
                        Calc_API_NL = 1.48
                End Select
            Case Is > 6
                Select Case D
                    Case Is < 2
                        Calc_API_NL = 1.02
                    Case Is <= 24
                        Calc_API_NL = 1.21 + 0.00642858 * D
                    Case Is <= 42
                        Calc_API_NL = 1.01455 + 0.00272728 * D
                    Case Else
                        Calc_API_NL = 1.43
                End Select
            Case Else
                Select Case D
                    Case Is <= 24
                        Calc_API_NL = 1
                    Case Is <= 42
                        Calc_API_NL = 0.686667 + 0.0138889 * D
                    Case Else
                        Calc_API_NL = 1.27
                End Select
        End Select
    End Function
    ''' <summary>
    ''' In the lowest ER band, T/D has four pieces: 451 below 0.01, a polynomial up to 0.06, a
    ''' hyperbola up to 0.08, and 47 above. The hyperbola at 0.07 gives -115.4594+13.01304/0.07,
    ''' about 70.4.
    ''' </summary>
    Public Function Calc_API_KHR(ByRef T As Single, ByRef D As Single, ByRef ER As Single) As Single
        Dim KHR_T_D As Single
        KHR_T_D = T / D
        Select Case ER
            Case Is < 10
                Select Case KHR_T_D
                    Case Is < 0.01
                        Calc_API_KHR = 451
                    Case Is <= 0.06
                        Calc_API_KHR = 160.937 + 52780.2 * KHR_T_D - 2915000 * KHR_T_D ^ 2 + 53782300 * KHR_T_D ^ 3 - 275460000 * KHR_T_D ^ 4 - 2225490000 * KHR_T_D ^ 5 + 20446600000 * KHR_T_D ^ 6
                    Case Is <= 0.08
                        Calc_API_KHR = -115.4594 + 13.01304 / KHR_T_D
                    Case Else
                        Calc_API_KHR = 47
                End Select
            Case Is < 20
                Select Case KHR_T_D
                    Case Is < 0.01
                        Calc_API_KHR = 312
                    Case Is <= 0.08
                        Calc_API_KHR = 41.1508 + 48516 * KHR_T_D - 2687830 * KHR_T_D ^ 2 + 60497600 * KHR_T_D ^ 3 - 655300000 * KHR_T_D ^ 4 + 3125940000 * KHR_T_D ^ 5 - 4027440000 * KHR_T_D ^ 6
                    Case Else
                        Calc_API_KHR = 41
                End Select
            Case Else
                Select Case KHR_T_D
                    Case Is < 0.01
                        Calc_API_KHR = 192
                    Case Is <= 0.08
                        Calc_API_KHR = -110.659 + 52537.4 * KHR_T_D - 2857500 * KHR_T_D ^ 2 + 71885200 * KHR_T_D ^ 3 - 962919000 * KHR_T_D ^ 4 + 6592790000 * KHR_T_D ^ 5 - 18071500000 * KHR_T_D ^ 6
                    Case Else
                        Calc_API_KHR = 34
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Uses H bands below 10, 10 to 14 and 14 up. H=15, D=20 gives 0.619429-0.18476, about 0.435.
    ''' </summary>
    Public Function Calc_API_GLR(ByRef H As Single, ByRef D As Single) As Single
        Select Case H
            Case Is < 10
                Select Case D
                    Case Is < 2
                        Calc_API_GLR = 2.26
                    Case Is <= 12
                        Calc_API_GLR = 3.57477 - 0.858176 * D + 0.112562 * D ^ 2 - 0.00661425 * D ^ 3 + 0.000141241 * D ^ 4
                    Case Is <= 42
                        Calc_API_GLR = 1.28136 - 0.0258423 * D + 0.000116567 * D ^ 2
                    Case Else
                        Calc_API_GLR = 0.4
                End Select
            Case Is < 14
                Select Case D
                    Case Is < 2
                        Calc_API_GLR = 1.7
                    Case Is <= 12
                        Calc_API_GLR = 3.04853 - 0.967562 * D + 0.177141 * D ^ 2 - 0.0167561 * D ^ 3 + 0.000790115 * D ^ 4 - 0.0000146104 * D ^ 5
                    Case Is <= 42
                        Calc_API_GLR = 0.98 - 0.0235516 * D + 0.000337302 * D ^ 2 - 0.00000385803 * D ^ 3
                    Case Else
                        Calc_API_GLR = 0.3
                End Select
            Case Else
                Select Case D
                    Case Is < 2
                        Calc_API_GLR = 1.229
                    Case Is <= 12
                        Calc_API_GLR = 1.9166 - 0.455029 * D + 0.0646721 * D ^ 2 - 0.00495621 * D ^ 3 + 0.000198716 * D ^ 4 - 0.00000327358 * D ^ 5
                    Case Is <= 42
                        Calc_API_GLR = 0.619429 - 0.009238 * D
                    Case Else
                        Calc_API_GLR = 0.23
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Gives 1 for LG below 5. LG from 5 to 10 inclusive and LG above 10 each use their own table
    ''' by H and then D. LG=8, H=12, D=30 gives 0.77+0.0857, about 0.856.
    ''' </summary>
    Public Function Calc_API_RF(ByRef LG As Single, ByRef H As Single, ByRef D As Single) As Single
        Select Case LG
            Case Is < 5
                Calc_API_RF = 1
            ' The range includes both ends, so LG of exactly 10 uses this table rather than the
            ' one after it.
            Case 5 To 10
                Select Case H
                    Case Is > 10
                        Select Case D
                            Case Is <= 14
                                Calc_API_RF = 0.81
                            Case Is <= 42
                                Calc_API_RF = 0.77 + 0.00285714 * D
                            Case Else
                                Calc_API_RF = 0.89
                        End Select
                    Case Is > 6
                        Select Case D
                            Case Is <= 12
                                Calc_API_RF = 0.67
                            Case Is <= 42
                                Calc_API_RF = 0.594 + 0.00633333 * D
                            Case Else
                                Calc_API_RF = 0.86
                        End Select
                    Case Else
                        Select Case D
                            Case Is <= 12
                                Calc_API_RF = 0.48
                            Case Is <= 42
                                Calc_API_RF = 0.328 + 0.0126667 * D
                            Case Else
                                Calc_API_RF = 0.86
                        End Select
                End Select
            Case Else
                Select Case H
                    Case Is > 10
                        Select Case D
                            Case Is <= 30
                                Calc_API_RF = 0.5
                            Case Is <= 42
                                Calc_API_RF = 0.3 + 0.00666667 * D
                            Case Else
                                Calc_API_RF = 0.58
                        End Select
                    Case Is > 6
                        Select Case D
                            Case Is < 12
                                Calc_API_RF = 0.4
                            Case Is <= 42
                                Calc_API_RF = 0.1025 + 0.00875 * D
                            Case Else
                                Calc_API_RF = 0.47
                        End Select
                    Case Else
                        Select Case D
                            Case Is < 12
                                Calc_API_RF = 0.3
                            Case Is <= 42
                                Calc_API_RF = -0.15 + 0.0128571 * D
                            Case Else
                                Calc_API_RF = 0.39
                        End Select
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Reads D, T, P, BD, H, LOAD and the codes but writes only NL, NH, DELTA_SH and DELTA_SL, and
    ''' writes NL and NH only when CALC_METHOD is 1. That is why Calc_API_1102 can call it
    ''' repeatedly with changing trial values.
    ''' </summary>
    Public Function Calc_API_1102_S_EFF(ByRef D As Single,
                                        ByRef T As Single,
                                        ByRef P As Single,
                                        ByRef BD As Single,
                                        ByRef H As Single,
                                        ByRef LOAD As Single,
                                        ByRef BACKFILL As Short,
                                        ByRef IVAL As Short,
                                        ByRef CLASS_LOC As Short,
                                        ByRef LG As Single,
                                        ByRef BORED As Short,
                                        ByRef CALC_METHOD As Short,
                                        ByRef NL As Single,
                                        ByRef NH As Single,
                                        ByRef DELTA_SH As Single,
                                        ByRef DELTA_SL As Single) As Single
        Dim PHI As Single
        Calc_API_1102_S_EFF = 0
        Dim EE As Single = 0.5
        Dim TL As Single = 0.069
        Dim POISSON As Single = 0.275
        Dim NH_FACT As Single
        Dim NL_FACT As Single
        ' IVAL picks the pair of factors that multiply both load-stress changes, and for IVAL 0
        ' and 2 the pair also depends on whether H is below 4 and D is at most 12. An IVAL outside
        ' 0 to 5 leaves both factors at 0, which zeroes DELTA_SH and DELTA_SL unless CALC_METHOD
        ' is 1.
        Select Case IVAL
            Case 0
                NH_FACT = 1
                If H < 4 And D <= 12 Then
                    NL_FACT = 0.75
                Else
                    NL_FACT = 0.65
                End If
            Case 1
                NH_FACT = 1
                NL_FACT = 1
            Case 2
                If H < 4 And D <= 12 Then
                    NH_FACT = 1.2
                    NL_FACT = 0.8
                Else
                    NH_FACT = 1.1
                    NL_FACT = 0.65
                End If
            Case 3
                NH_FACT = 1.1
                NL_FACT = 1
            Case 4
                NH_FACT = 0.9
                NL_FACT = 0.65
            Case 5
                NH_FACT = 0.9
                NL_FACT = 1
        End Select
        ' PHI is the band selector for the KH and KL lookups. BACKFILL values outside 0 to 7 leave
        ' it at 0, which falls in the lowest band.
        Select Case BACKFILL
            Case 0, 6
                PHI = 5
            Case 1, 3, 5, 7
                PHI = 10
            Case 2, 4
                PHI = 20
        End Select
        Dim KHE As Single
        Dim BE As Single
        Dim EE_VAR As Single
        Dim THETAE As Single
        ' EE is fixed at 0.5, the only value Calc_API_KHE evaluates, so KHE always comes from its
        ' fitted curves.
        KHE = Calc_API_KHE(T, D, EE)
        BE = Calc_API_BE(H, BD, BACKFILL)
        EE_VAR = Calc_API_EE(D, BD, BORED)
        ' With KHE 524.1, BE 0.649, EE_VAR 1 and D 12.75, the term is 524.1*0.649*0.069*12.75,
        ' about 299.
        THETAE = KHE * BE * EE_VAR * TL * D
        Dim FI As Single
        Dim LOADR As Single
        Dim KH As Single
        Dim GH As Single
        ' Method 5 divides the surface load by 144 before the factors apply; other methods use it
        ' as given.
        If CALC_METHOD = 5 Then LOADR = (LOAD / 144) Else LOADR = LOAD
        FI = Calc_API_FI(H, CALC_METHOD)
        If CALC_METHOD = 5 Then KH = Calc_API_KHH(T, D, PHI) Else KH = Calc_API_KHR(T, D, PHI)
        If CALC_METHOD = 5 Then GH = Calc_API_GHH(H, D) Else GH = Calc_API_GHR(H, D)
        ' Method 1 replaces the IVAL factors: NH_FACT becomes Calc_API_NH when IVAL is nonzero
        ' (else 1), NL_FACT becomes 1, and the factor is handed back through NH.
        If CALC_METHOD = 1 Then
            If IVAL Then NH_FACT = Calc_API_NH(H, D) Else NH_FACT = 1
            NH = NH_FACT
            NL_FACT = 1
        End If
        ' Must be computed before the next method-1 block, which reuses NH_FACT for the
        ' longitudinal factor.
        DELTA_SH = KH * GH * NH_FACT * NL_FACT * FI * LOADR
        Dim KL As Single
        Dim GL As Single
        If CALC_METHOD = 5 Then KL = Calc_API_KLH(T, D, PHI) Else KL = Calc_API_KLR(T, D, PHI)
        If CALC_METHOD = 5 Then GL = Calc_API_GLH(H, D) Else GL = Calc_API_GLR(H, D)
        ' For method 1, NH_FACT now carries Calc_API_NL's value and is returned through NL. For
        ' other methods, DELTA_SL uses the same IVAL pair as DELTA_SH.
        If CALC_METHOD = 1 Then
            If IVAL Then NH_FACT = Calc_API_NL(H, D) Else NH_FACT = 1
            NL = NH_FACT
            NL_FACT = 1
        End If
        DELTA_SL = KL * GL * NH_FACT * NL_FACT * FI * LOADR
        Dim SH As Single
        Dim SL As Single
        Dim PRESS As Single
        Dim S_PRESS As Single
        ' Uses D-T rather than D: P=1000, D=12.75, T=0.25 gives 1000*12.5/0.5 = 25000.
        S_PRESS = (P * (D - T)) / (2 * T)
        SH = THETAE + DELTA_SH + S_PRESS
        ' Adds Poisson's share (0.275) of the earth-load and pressure hoop terms to the
        ' surface-load change.
        SL = DELTA_SL + POISSON * (THETAE + S_PRESS)
        PRESS = -P
        ' Von Mises combination of SH, SL and -P: SH=30000, SL=10000 and P=1000 give
        ' sqrt(0.5*(4e8+1.21e8+9.61e8)), about 27221.
        Calc_API_1102_S_EFF = (0.5 * ((SH - SL) ^ 2 + (SL - PRESS) ^ 2 + (PRESS - SH) ^ 2)) ^ 0.5
    End Function
End Module
