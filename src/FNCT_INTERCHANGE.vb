Module FNCT_INTERCHANGE
    'Various AGA 36 122020 worksheet calculations.  Some not necessary to calculate interchangeablity
    '   but needed in reports.
    'Note: 6.12.5 added C5H12
    Const num_gasses As Short = 14
    ''' <summary>
    ''' Component slots 1 through 14 index every per-gas table here and the G composition arrays.
    ''' Slot 0 is never written or read, so each array declared with bound num_gasses has 15
    ''' elements, and the loops run from IDX_H2 to idx_c5h12.
    ''' </summary>
    Const IDX_H2 As Short = 1
    Const IDX_CO As Short = 2
    Const IDX_CH4 As Short = 3
    Const IDX_C2H6 As Short = 4
    Const IDX_C3H8 As Short = 5
    Const IDX_C4H10 As Short = 6
    Const IDX_C2H4 As Short = 7
    Const IDX_C3H6 As Short = 8
    Const IDX_C6H6 As Short = 9
    ''' <summary>
    ''' Slot 10 has its own coefficients in BIGA, BIGF and BIGT, but Set_AGA36_02_PP_To_G never
    ''' fills it. In compositions built by Calc_AGA_36_02 it therefore stays 0 and adds nothing to
    ''' the sums.
    ''' </summary>
    Const IDX_3_C2H4_Plus_C6H6 As Short = 10
    Const IDX_O2 As Short = 11
    Const IDX_CO2 As Short = 12
    Const IDX_N2 As Short = 13
    Const idx_c5h12 As Short = 14


    ''' <summary>
    ''' These module-level coefficient tables are shared by every calculation below. They hold zeros
    ''' until Set_Constants_AGA_36_02 runs, so that call must come before any composition sum, and
    ''' Clear_Global_Arrays_AGA_36_02 sets them back to zero. ReadOnly fixes only the array
    ''' reference, so the elements can still be assigned.
    ''' </summary>
    ReadOnly BIGA(num_gasses) As Decimal
    Dim BIGF(num_gasses) As Decimal
    Dim BIGT(num_gasses) As Decimal
    ''' <summary>
    ''' Slot 10 is never given a flame speed, and BIGN, num_hydros and num_carbons leave slots 9 and
    ''' 10 unassigned. Those entries keep the default 0 and drop out of the flame speed, N and R
    ''' sums.
    ''' </summary>
    Dim FLAMESPEEDS(num_gasses) As Decimal
    Dim BIGN(num_gasses) As Decimal 'XH0202 N
    Dim num_carbons(num_gasses) As Short 'XH0202 R
    Dim num_hydros(num_gasses) As Short 'XH0202 R

    ''' <summary>
    ''' Fills every coefficient table by component slot. Running it again writes the same values, so
    ''' Calc_AGA_36_02 calls it on every run and an earlier Clear_Global_Arrays_AGA_36_02 has no
    ''' lasting effect on that path.
    ''' </summary>
    Public Sub Set_Constants_AGA_36_02()
        BIGA(IDX_H2) = 2.38
        BIGA(IDX_CO) = 2.38
        BIGA(IDX_CH4) = 9.53
        BIGA(IDX_C2H6) = 16.68
        BIGA(IDX_C3H8) = 23.82
        BIGA(IDX_C4H10) = 30.97
        BIGA(IDX_C2H4) = 14.29
        BIGA(IDX_C3H6) = 21.44
        BIGA(IDX_C6H6) = 35.73
        BIGA(IDX_3_C2H4_Plus_C6H6) = 19.65
        BIGA(IDX_O2) = -4.76
        BIGA(IDX_CO2) = 0.0
        BIGA(IDX_N2) = 0.0
        BIGA(idx_c5h12) = 39

        BIGF(IDX_H2) = 0.6
        BIGF(IDX_CO) = 1.407
        BIGF(IDX_CH4) = 0.67
        BIGF(IDX_C2H6) = 1.419
        BIGF(IDX_C3H8) = 1.931
        BIGF(IDX_C4H10) = 2.55
        BIGF(IDX_C2H4) = 1.768
        BIGF(IDX_C3H6) = 2.06
        BIGF(IDX_C6H6) = 2.71
        BIGF(IDX_3_C2H4_Plus_C6H6) = 2
        BIGF(IDX_O2) = 2.9
        BIGF(IDX_CO2) = 1.08
        BIGF(IDX_N2) = 0.688
        BIGF(idx_c5h12) = 3

        'For T and A results must be multipied by 100
        BIGT(IDX_H2) = 0.0
        BIGT(IDX_CO) = 0.0
        BIGT(IDX_CH4) = 2.18
        BIGT(IDX_C2H6) = 5.8
        BIGT(IDX_C3H8) = 9.8
        BIGT(IDX_C4H10) = 16.85
        BIGT(IDX_C2H4) = 8.7
        BIGT(IDX_C3H6) = 13
        BIGT(IDX_C6H6) = 52
        BIGT(IDX_3_C2H4_Plus_C6H6) = 19.53
        BIGT(IDX_O2) = -4.76
        BIGT(IDX_CO2) = 0.0
        BIGT(IDX_N2) = 0.0
        BIGT(idx_c5h12) = 27

        'Flame speeds in Appendix B
        'Coefficients taken from XH0202
        FLAMESPEEDS(IDX_H2) = 339
        FLAMESPEEDS(IDX_CO) = 61
        FLAMESPEEDS(IDX_CH4) = 148
        FLAMESPEEDS(IDX_C2H6) = 301
        FLAMESPEEDS(IDX_C3H8) = 398
        FLAMESPEEDS(IDX_C4H10) = 513
        FLAMESPEEDS(IDX_C2H4) = 454
        FLAMESPEEDS(IDX_C3H6) = 674
        FLAMESPEEDS(IDX_C6H6) = 920

        FLAMESPEEDS(IDX_O2) = 0.0
        FLAMESPEEDS(IDX_CO2) = 0.0
        FLAMESPEEDS(IDX_N2) = 0.0
        FLAMESPEEDS(idx_c5h12) = 620

        'N_Codes From XH0202
        BIGN(IDX_H2) = 0
        BIGN(IDX_CO) = 0
        BIGN(IDX_CH4) = 0
        BIGN(IDX_C2H6) = 100
        BIGN(IDX_C3H8) = 200
        BIGN(IDX_C4H10) = 300
        BIGN(IDX_C2H4) = 200
        BIGN(IDX_C3H6) = 300
        BIGN(IDX_O2) = 0
        BIGN(IDX_CO2) = 0
        BIGN(IDX_N2) = 0
        BIGN(idx_c5h12) = 400

        'RH Ratio
        num_hydros(IDX_H2) = 2
        num_hydros(IDX_CO) = 0
        num_hydros(IDX_CH4) = 4
        num_hydros(IDX_C2H6) = 6
        num_hydros(IDX_C3H8) = 8
        num_hydros(IDX_C4H10) = 10
        num_hydros(IDX_C2H4) = 4
        num_hydros(IDX_C3H6) = 6
        num_hydros(IDX_O2) = 0
        num_hydros(IDX_CO2) = 0
        num_hydros(IDX_N2) = 0
        num_hydros(idx_c5h12) = 12

        num_carbons(IDX_H2) = 0
        num_carbons(IDX_CO) = 0
        num_carbons(IDX_CH4) = 1
        num_carbons(IDX_C2H6) = 2
        num_carbons(IDX_C3H8) = 3
        num_carbons(IDX_C4H10) = 4
        num_carbons(IDX_C2H4) = 2
        num_carbons(IDX_C3H6) = 3
        num_carbons(IDX_O2) = 0
        num_carbons(IDX_CO2) = 0
        num_carbons(IDX_N2) = 0
        num_carbons(idx_c5h12) = 5

    End Sub

    ''' <summary>
    ''' Mole-fraction weighted sum of the BIGA coefficients over all 14 slots. G must hold
    ''' fractions, not percentages. For pure methane, G(3) = 1 and every other slot is 0, so A =
    ''' 9.53. The Decimal products are widened to Double as they are added.
    ''' </summary>
    Public Function Calc_A_AGA_36_02(ByRef G() As Decimal) As Double
        Dim A As Double = 0.0
        A += BIGA(IDX_H2) * G(IDX_H2)
        A += BIGA(IDX_CO) * G(IDX_CO)
        A += BIGA(IDX_CH4) * G(IDX_CH4)
        A += BIGA(IDX_C2H6) * G(IDX_C2H6)
        A += BIGA(IDX_C3H8) * G(IDX_C3H8)
        A += BIGA(IDX_C4H10) * G(IDX_C4H10)
        A += BIGA(IDX_C2H4) * G(IDX_C2H4)
        A += BIGA(IDX_C3H6) * G(IDX_C3H6)
        A += BIGA(IDX_C6H6) * G(IDX_C6H6)
        A += BIGA(IDX_3_C2H4_Plus_C6H6) * G(IDX_3_C2H4_Plus_C6H6)
        A += BIGA(IDX_O2) * G(IDX_O2)
        A += BIGA(IDX_CO2) * G(IDX_CO2)
        A += BIGA(IDX_N2) * G(IDX_N2)
        A += BIGA(idx_c5h12) * G(idx_c5h12)

        Calc_A_AGA_36_02 = A
    End Function

    ''' <summary>
    ''' The same weighted sum using BIGF; pure methane gives 0.67. The result becomes the numerator
    ''' in Calc_K_AGA_36_02.
    ''' </summary>
    Public Function Calc_F_AGA_36_02(ByRef G() As Decimal) As Double
        Dim F As Double = 0.0
        F += BIGF(IDX_H2) * G(IDX_H2)
        F += BIGF(IDX_CO) * G(IDX_CO)
        F += BIGF(IDX_CH4) * G(IDX_CH4)
        F += BIGF(IDX_C2H6) * G(IDX_C2H6)
        F += BIGF(IDX_C3H8) * G(IDX_C3H8)
        F += BIGF(IDX_C4H10) * G(IDX_C4H10)
        F += BIGF(IDX_C2H4) * G(IDX_C2H4)
        F += BIGF(IDX_C3H6) * G(IDX_C3H6)
        F += BIGF(IDX_C6H6) * G(IDX_C6H6)
        F += BIGF(IDX_3_C2H4_Plus_C6H6) * G(IDX_3_C2H4_Plus_C6H6)
        F += BIGF(IDX_O2) * G(IDX_O2)
        F += BIGF(IDX_CO2) * G(IDX_CO2)
        F += BIGF(IDX_N2) * G(IDX_N2)
        F += BIGF(idx_c5h12) * G(idx_c5h12)

        Calc_F_AGA_36_02 = F
    End Function

    ''' <summary>
    ''' The same weighted sum using BIGT; pure methane gives 2.18, which Calc_Y_AGA_36_02 later
    ''' multiplies by 100.
    ''' </summary>
    Public Function Calc_T_AGA_36_02(ByRef G() As Decimal) As Double

        Dim T As Double = 0.0
        T += BIGT(IDX_H2) * G(IDX_H2)
        T += BIGT(IDX_CO) * G(IDX_CO)
        T += BIGT(IDX_CH4) * G(IDX_CH4)
        T += BIGT(IDX_C2H6) * G(IDX_C2H6)
        T += BIGT(IDX_C3H8) * G(IDX_C3H8)
        T += BIGT(IDX_C4H10) * G(IDX_C4H10)
        T += BIGT(IDX_C2H4) * G(IDX_C2H4)
        T += BIGT(IDX_C3H6) * G(IDX_C3H6)
        T += BIGT(IDX_C6H6) * G(IDX_C6H6)
        T += BIGT(IDX_3_C2H4_Plus_C6H6) * G(IDX_3_C2H4_Plus_C6H6)
        T += BIGT(IDX_O2) * G(IDX_O2)
        T += BIGT(IDX_CO2) * G(IDX_CO2)
        T += BIGT(IDX_N2) * G(IDX_N2)
        T += BIGT(idx_c5h12) * G(idx_c5h12)

        Calc_T_AGA_36_02 = T
    End Function

    ''' <summary>
    ''' This overload is chosen by its two Double arguments, and inside it the BIGA parameter hides
    ''' the module array. A weighted sum of 9.53 with a heating value of 1000 gives 100*9.53/1000 =
    ''' 0.953. A zero heating value returns the -1 failure sentinel instead of dividing.
    ''' </summary>
    Public Function Calc_A_AGA_36_02(ByRef BIGA As Double, ByRef h As Double) As Double
        'A - express the ability to stabilize a flame.
        'h - Heating Value
        'h - Combustion energy released when combustion is completed in ideal equilibrium
        'AGA 36 5.dd
        If h = 0.0 Then
            Calc_A_AGA_36_02 = -1.0
        Else
            Calc_A_AGA_36_02 = 100 * BIGA / h
        End If
    End Function
    ''' <summary>
    ''' h must be nonzero and D non-negative so the square root is real; otherwise the result is -1.
    ''' With D = 0.6 and h = 1000, 1000*sqrt(0.6)/1000 is about 0.775. A D of exactly 0 passes the
    ''' check and gives 0.
    ''' </summary>
    Public Function Calc_F_AGA_36_02(ByRef D As Double, ByRef h As Double) As Double
        'F - flame speed based NIST Publication XH0202, Third Proof Copy, Dated 083002
        'F - the flame speed based on a 90 degree azimuth
        'h - combustion energy of the ideal mixture
        'D - vacuum specific gravity
        'AGA 36 5.dj.k
        'AGA 36 5.du
        'AGA 36 5.el
        'XH0202 sec 6.7.10
        If h = 0.0 Or D < 0.0 Then
            Calc_F_AGA_36_02 = -1.0
        Else
            Calc_F_AGA_36_02 = 1000 * System.Math.Sqrt(D) / h
        End If
    End Function
    ''' <summary>
    ''' The BIGF parameter hides the module array; callers pass the weighted BIGF sum. Pure methane
    ''' at D = 0.6 gives 0.67/0.6, about 1.117. D of 0 returns -1.
    ''' </summary>
    Public Function Calc_K_AGA_36_02(ByRef BIGF As Double, ByRef D As Double) As Double
        'K - transport factor
        'K - inversely proportional to the liquid phase transport parameters
        '    viscosity, conductivity, and mass
        'AGA 36 5.ee
        'AGA 36 5.ek
        If D = 0.0 Then
            Calc_K_AGA_36_02 = -1.0
        Else
            Calc_K_AGA_36_02 = BIGF / D
        End If
    End Function
    ''' <summary>
    ''' The result is the inert fraction as a Decimal. Pure methane gives 0, while 0.02 CO2 plus
    ''' 0.01 N2 gives 0.03.
    ''' </summary>
    Public Function Calc_E_AGA_36_02(ByRef G() As Decimal) As Decimal
        'E = CO2 + N2 from XH0202 section 6.6.7, pg 22
        'E - sum of the inert components of the mixture
        'AGA 36 5.ff
        'AGA 36 5.c
        Calc_E_AGA_36_02 = G(IDX_CO2) + G(IDX_N2)

    End Function

    ''' <summary>
    ''' BIGT and BIGA hide the module arrays, and callers pass the two weighted sums. Inerts enlarge
    ''' the denominator and oxygen shrinks it. Pure methane gives 100*2.18/(9.53 + 0 - 0), about
    ''' 22.88. A zero denominator returns -1.
    ''' </summary>
    Public Function Calc_Y_AGA_36_02(ByRef BIGT As Double, ByRef BIGA As Double, ByRef BIGE As Decimal, ByRef O2 As Decimal) As Double
        'Y - the psuedo-yield point (PY).
        'Y is a measure related to the yield point.
        'Y - ability of a flame to transfer energy
        'AGA 36 5.ff - 5.gb
        'AGA 36 5.ft - 5.fw
        'AGA 36 5.gq - 5.gu
        Dim denominator As Double
        denominator = BIGA + 7 * BIGE - 26.3D * O2
        If denominator = 0.0 Then
            Calc_Y_AGA_36_02 = -1.0
        Else
            Calc_Y_AGA_36_02 = 100 * BIGT / denominator
        End If
    End Function

    ''' <summary>
    ''' f_a and f_s must be positive because their ratio goes into Log10, and a_a must be nonzero
    ''' because it divides. When both gases are identical the log term is 0 and the denominator
    ''' reduces to K_S, so I_L = K_A/K_S = 1. A denominator that comes out to 0 also returns -1.
    ''' </summary>
    Public Function Calc_I_L_AGA_36_02(ByRef BIGK_A As Double, ByRef BIGK_S As Double, ByRef f_a As Double, ByRef f_s As Double, ByRef a_a As Double, ByRef a_s As Double) As Double
        'I_L Lifting pressure index
        'K_A Transport factor for hypothetical gas
        'K_S Transport factor for natural gas
        'f_a Combustion energy of the hypothetical ideal gas mixture
        'f_s Combustion energy of the natural gas
        'a_a Stability factor for hypothetical gas
        'a_s Stability factor for natural gas
        Dim denominator As Double
        If f_a <= 0.0 Or f_s <= 0.0 Or a_a = 0.0 Then
            Calc_I_L_AGA_36_02 = -1.0
        Else
            denominator = f_a * a_s * (BIGK_S - System.Math.Log10(f_a / f_s)) / (f_s * a_a)
            If denominator = 0.0 Then
                Calc_I_L_AGA_36_02 = -1.0
            Else
                Calc_I_L_AGA_36_02 = BIGK_A / denominator
            End If
        End If

    End Function

    ''' <summary>
    ''' The product check guards the division, and h_s must be non-negative for the square root. For
    ''' identical gases the K and f terms cancel, leaving sqrt(h_s/1000), which is exactly 1 at
    ''' 1000.
    ''' </summary>
    Public Function Calc_I_F_AGA_36_02(ByRef BIGK_A As Double, ByRef BIGK_S As Double, ByRef f_a As Double, ByRef f_s As Double, ByRef h_s As Double) As Double
        'I_F flasback index
        'K_A Transport factor for hypothetical gas
        'K_S Transport factor for natural gas
        'f_a Combustion energy of the hypothetical ideal gas mixture
        'f_s Combustion energy of the natural gas
        'h_s Heating Value of the natural gas (Btu/ft3)
        If BIGK_A * f_a = 0 Or h_s < 0 Then
            Calc_I_F_AGA_36_02 = -1.0
        Else
            Calc_I_F_AGA_36_02 = BIGK_S * f_s * System.Math.Sqrt(h_s / 1000.0) / (BIGK_A * f_a)
        End If
    End Function


    ''' <summary>
    ''' The product is computed once for the zero test; the division below repeats it. A zero in
    ''' f_a, a_s or BIGY_S returns -1, and identical gases give 1.
    ''' </summary>
    Public Function Calc_I_Y_AGA_36_02(ByRef f_s As Double, ByRef f_a As Double, ByRef a_a As Double, ByRef a_s As Double, ByRef BIGY_A As Double, ByRef BIGY_S As Double) As Double
        'I_Y yellow tipping index
        'f_s Combustion energy of the natural gas 
        'f_a Combustion energy of the hypothetical ideal gas mixture
        'a_a Stability factor for hypothetical gas
        'a_s Stability factor for natural gas
        'BIGY_A pseudo-yield point for the hypothetical gas
        'BIGY_S pseudo-yield point for the natural gas
        Dim denominator As Double

        denominator = f_a * a_s * BIGY_S
        If denominator = 0.0 Then
            Calc_I_Y_AGA_36_02 = -1.0
        Else
            Calc_I_Y_AGA_36_02 = f_s * a_a * BIGY_A / (f_a * a_s * BIGY_S)
        End If

    End Function

    'Source XH0202 with some update from WBN 10-001
    'Note: With 6.12.5 N-pentane added.  No longer J_Note 1 Applies
    'J_Note 1: With the addition of N-Pentane the Weaver index calcuations for hydrocarbon values other
    '   than CH4 no longer apply.  JGMA approved changes to enable calculation for cases where sg_a
    '   is less than 0.554.  Reference WBN 10-001 for the changes.
    'Takes into accounts No C3 + changes not included in XH0202 
    Public Function Calc_Weaver_Index_C_XH0202(ByRef HV_A As Double, ByRef HV_S As Double, ByRef SG_A As Double, ByRef SG_S As Double) As Double
        'C is the relative thermal efficiency index
        'C - Weaver index
        'h_a Heating value of the hypothetical gas mixture (Btu/ft3)
        'h_s Heating value of the natural gas (Btu/ft3)
        'SG_A  Specific gravity of the hypothetical gas mixture
        'SG_S Specific gravity of the natural gas
        If HV_A = 0 Or SG_A < 0 Or SG_S <= 0 Then
            ' Reached when HV_A is 0, when SG_A is negative and would make the square root NaN, or
            ' when SG_S is 0 or below. SG_S of 0 would also divide by zero, which is why its test
            ' is <= and not <.
            Calc_Weaver_Index_C_XH0202 = -1
        Else
            ' Identical inputs give 1. With HV_A = 1100, HV_S = 1000 and equal gravities, the
            ' result is 1000/1100, about 0.909.
            Calc_Weaver_Index_C_XH0202 = HV_S * System.Math.Sqrt(SG_A) / (HV_A * System.Math.Sqrt(SG_S))
        End If


    End Function

    ''' <summary>
    ''' Nothing guards this formula: under Double arithmetic, an SG of 0 yields infinity and a
    ''' negative SG yields NaN. With HV = 1000 and SG = 0.6, (1000 - 175)/0.7746 is about 1065.1.
    ''' </summary>
    Public Function Calc_Knoy_Factor_XH0202(ByRef HV As Double, ByRef SG As Double) As Double
        'Knoy factor
        '   Not used in any of the interchange calculations
        '   Factor to be used instead of vacumm specific gravity(D)

        Calc_Knoy_Factor_XH0202 = (HV - 175.0) / System.Math.Sqrt(SG)
    End Function
    'Weaver 1964
    'Ratio of the thermal efficiencies of an ideal gas mixture U_A and a natural gas U_S for a
    'standard domestic heating appliance can be expressed as J, the heat load index
    'AGA-36 5 (ds) - (dt)
    'XH0202 Sec 6.9
    Public Function Calc_J_A_XH0202(ByRef BIGA_A As Double, ByRef BIGA_S As Double, ByRef SG_A As Double, ByRef SG_S As Double) As Double
        'J_A - heat load index of the hypothetical gas mixture
        'BIGA_A - empirical combustion product volume-radiation factor characteristic of hte hypothetical gas
        'BIGA_S - empirical combuston product volume-radiation factor characteristic of hte natural gas
        'SG_A - specific gravity, vacuum, hypothetical gas
        'SG_A - specific gavity, vacuum, natural gas
        If BIGA_A = 0 Or SG_A < 0 Or SG_S <= 0 Then
            ' Same guards as the Weaver index; a zero BIGA_A would divide by zero.
            Calc_J_A_XH0202 = -1
        Else
            ' Same form as the Weaver index, but with weighted BIGA sums in place of heating
            ' values. Calc_AGA_36_02 passes J_A_P_A and J_A_P_S, the composition sums from
            ' Calc_A_AGA_36_02. Identical gases give 1.
            Calc_J_A_XH0202 = BIGA_S * System.Math.Sqrt(SG_A) / (BIGA_A * System.Math.Sqrt(SG_S))
        End If
    End Function


    'AGA-36 5 (du) - (eg)
    'XH0202 Sec 6.9
    Public Function Calc_J_L_XH0202(ByRef S_A As Double, ByRef S_S As Double, ByRef Q_A As Double, ByRef Q_S As Double, ByRef J_A As Double) As Double

        'J_L - lowering point of a hypothetical gas index
        '   Difference between the limit back pressure and the primary air pressure
        '   (AGA 36 5.du)
        'S_A - Pressure at the moment of lifting.  Hypothetical gas
        'S_S - Pressre at the moment of lifting.  Natural gas
        'Q_A - the percentage by volume of ??air?? in the hypothetical gas mixture at the point where lifting begins.  Hypothetical gas
        'Q_S - the percentage by volume of ??air?? in the natural gas at the point where lifting begins.  Natural gas
        'J_A - heat load index of the hypothetical gas mixture
        'AGA-36 5. (eu)
        '------------------------------------------------------------
        'J_L lowering point = (100*J_A*S_S*(1-Q_S))/(S_A*(1-Q_A))
        'S_S - stability parameter for the natural gas, inches Watewr
        'S_A - stability parameter for the hypothetical gas, inches Water
        'J_A - (dt) heat load index of the hypothetical gas mixture
        'Q_S - volume fraction of primary air in natural gas at lifting point
        'Q_A - volume fraction of primary air in the hypothetical gas mixture at lifting point

        'Use AGA-36 5.eu
        'J_L lowering point = (J_A*S_S*(100-100*Q_S))/(S_A*(100-100*Q_A)) 
        '     XH_0202 section 6.9.11
        'S_S - stability parameter for the natural gas
        'S_A - stability parameter for the hypothetical gas
        'J_A - (dt) heat load index of the hypothetical gas mixture
        'Q_S - percentage by volume of primary air in natural gas at lifting point
        'Q_A - percentage by volume of primary air in hypothetical gas mixture at liftin gpoint


        If (S_A = 0) Or (Q_A = 1) Then
            ' A Q_A of exactly 1 makes the factor (100 - 100*Q_A) zero, and an S_A of 0 zeroes the
            ' other factor, so both return -1 rather than divide.
            Calc_J_L_XH0202 = -1
        Else
            ' Q values arrive as fractions, so 100 - 100*Q is the remaining percentage.
            ' Calc_AGA_36_02 passes the two Calc_Max_Flame_Speed_S_XH0202 results as S_A and S_S
            ' and the two oxygen fractions as Q_A and Q_S. When both S and both Q values match,
            ' J_L equals J_A.
            Calc_J_L_XH0202 = (J_A * S_S * (100 - 100 * Q_S)) / (S_A * (100 - 100 * Q_A))
        End If

    End Function


    'AGA-36 5 (eg)
    'XH0202 Sec 6.9
    Public Function Calc_J_F_XH0202(ByRef S_A As Double, ByRef S_S As Double, ByRef J_A As Double) As Double

        'J_F - flashback tendency of a hypothetical gas index
        '   Difference between the limit back pressure and fan shut off pressure
        '   (AGA 36 5.du)
        'S_A - Pressure at the moment of lifting.  Hypothetical gas
        'S_S - Pressre at the moment of lifting.  Natural gas
        'J_A - heat load index of the hypothetical gas mixture
        '------------------------------------------------------------------------------------
        'J_F (flashback tendency of a hypothetical gas index = (S_A/S_B)-1.4J_A +.4
        'S_A => flashback parameter for hypothetical gas (dimensionless)
        'S_B => flashback parameter for natural gas (dimensionless)
        'J_A => heat load index of hypothetical gas
        '-------------------------------------------------------------------------------------
        'Use AGA-36 5.eg
        'J_F flashback = S_S/S_A - 1.4 J_A - .4
        'XH_0202 section 6.9.12
        'S_A - flashback parameter for the hypothetical gas C_PF_A (dimensionless)
        'S_S - flashback parameter for natural gas C_PF_B (dimensionless)
        'J_A - heat load index of the hypothetical gas (dt)
        '-----------------------------------------------------------------------------
        ' J_F does not match AGA-36 values but is correct for natural gas
        If S_A = 0 Then
            ' Only S_A divides, so it is the only input checked.
            Calc_J_F_XH0202 = -1
        Else
            ' Matching S values with J_A = 1 give 1 - 1.4 + 0.4 = 0.
            Calc_J_F_XH0202 = S_S / S_A - 1.4 * J_A + 0.4
        End If
    End Function

    'AGA-36 5 (ea) and (gp)
    'XH0202 Sec 6.9
    Public Function Calc_J_Y_XH0202(ByRef N_S As Double, ByRef N_A As Double, ByRef J_A As Double) As Double

        'J_Y - yellow tipping tendency index
        'J_Y = J_A + (BIGN_S - BIGN_A/110) - 1.0
        'N_S - total number of carbon and hydrogen atoms in a molecule of the idel gas mixture (dimensionless)
        'N_A - total number of carbon and hydrogen atoms in a molecule of natural gas (dimensionless)
        'J_A - heat load index of the hypothetical gas mixture (dt)
        'AGA-36 5 (ea) - (gp)
        Calc_J_Y_XH0202 = J_A + ((N_S - N_A) / 110) - 1.0
    End Function

    'AGA-36 5 (gw) - (ha)
    'XH0202 Sec 6.9
    Public Function Calc_J_I_XH0202(ByRef R_A As Double, ByRef R_S As Double, ByRef J_A As Double) As Double
        'J_R - a correction factor for the height of the flame detatchment above the burner surface
        'R_a - average molecular C to H ratio in the ideal gas mixture (dimensionless)
        'R_S - average molecular C to H ratio in the natural gas (dimensionless)
        'J_a - heat load index of the hypothetical gas mixture (dt)
        If R_A = 0 Then
            ' R_A divides below, so 0 returns -1.
            Calc_J_I_XH0202 = -1
        Else
            ' Identical gases with J_A = 1 give 1 - 0.366 - 0.634 = 0. Calc_AGA_36_02 supplies R
            ' from Calc_R_XH0202, which returns hydrogen atoms per carbon atom.
            Calc_J_I_XH0202 = J_A - 0.366 * (R_S / R_A) - 0.634
        End If

    End Function

    'Note 3 When wobbe number is outside of standard limits the quadratic equation solution
    '       to Maximum Burning velocity (XH0202 may result in multiple solutions.
    '       In practice operators of self lighting appliances operate using the local gas company gas
    '       (Natural Gas).  This mean the f(Max Burning Velocity of the hypotehtical gas) is only calculated
    '       in a small range around the Wobbe p[oint of the natural gas so the quadratic equation problem
    '       should not be a problem in practice.
    Public Function Calc_Max_Flame_Speed_S_XH0202(ByRef BIGA As Double, ByRef E As Decimal, ByRef O2 As Decimal, ByRef G() As Decimal) As Double
        ' Fraction-weighted flame speeds of the combustible slots only. O2, CO2, N2 and slot 10
        ' are left out of the sum.
        Dim Sigma_FiXi As Double
        Dim Sigma_5Xi_i As Double

        'H2,   CH4,    C2H6, C3H8
        Sigma_FiXi = G(IDX_H2) * FLAMESPEEDS(IDX_H2) + G(IDX_CH4) * FLAMESPEEDS(IDX_CH4) + G(IDX_C2H6) * FLAMESPEEDS(IDX_C2H6) + G(IDX_C3H8) * FLAMESPEEDS(IDX_C3H8)
        'C4H10, C2H4, C3H6, C6H6
        Sigma_FiXi = Sigma_FiXi + G(IDX_C4H10) * FLAMESPEEDS(IDX_C4H10) + G(IDX_C2H4) * FLAMESPEEDS(IDX_C2H4) + G(IDX_C3H6) * FLAMESPEEDS(IDX_C3H6) + G(IDX_C6H6) * FLAMESPEEDS(IDX_C6H6)
        'CO and C5H12
        Sigma_FiXi = Sigma_FiXi + G(IDX_CO) * FLAMESPEEDS(IDX_CO) + G(idx_c5h12) * FLAMESPEEDS(idx_c5h12)

        ' Here BIGA is the weighted BIGA sum, not the module array. Pure methane gives 9.53 + 0 -
        ' 0 + 1 = 10.53, so the flame speed is 148/10.53, about 14.06.
        Sigma_5Xi_i = BIGA + 5 * E - 18.8D * O2 + 1
        ' Oxygen can drive this sum to 0, which returns -1 instead of dividing.
        If Sigma_5Xi_i = 0 Then
            Calc_Max_Flame_Speed_S_XH0202 = -1.0
        Else
            Calc_Max_Flame_Speed_S_XH0202 = Sigma_FiXi / (Sigma_5Xi_i)
        End If
    End Function

    ''' <summary>
    ''' Weighted sum of BIGN over all 14 slots; pure methane gives 0 and pure ethane gives 100.
    ''' There is no failure case, and the unset slots 9 and 10 add 0.
    ''' </summary>
    Public Function Calc_N_XH0202(ByRef G() As Decimal) As Double
        Dim i As Short

        Calc_N_XH0202 = 0
        For i = IDX_H2 To idx_c5h12
            Calc_N_XH0202 += G(i) * BIGN(i)
        Next i
    End Function
    'Calculate the average molecular C to H ration in the natural gas
    'XH0202 Section 6.4.3 and 6.4.5 to 6.4.20
    'N_x, RH_x are defined in XH0202 Section 6.4.3 and 6.4.1
    Public Function Calc_R_XH0202(ByRef G() As Decimal) As Double
        Dim i As Short

        Calc_R_XH0202 = 0
        ' Carbon and hydrogen atom counts are weighted by fraction. The result is sumH/sumC, so
        ' pure methane gives 4 and pure ethane gives 3.
        Dim sumC As Double = 0
        Dim sumH As Double = 0
        For i = IDX_H2 To idx_c5h12
            sumC += G(i) * num_carbons(i)
            sumH += G(i) * num_hydros(i)
        Next i

        ' A mixture with no carbon-bearing slots, such as pure hydrogen, has sumC = 0 and returns
        ' -1.
        If sumC = 0 Then
            Calc_R_XH0202 = -1
        Else
            Calc_R_XH0202 = sumH / sumC
        End If

    End Function
    'Translate the gas properties into AGA 36 02 Gas indexes
    Public Sub Set_AGA36_02_PP_To_G(ByRef PP() As Single, ByRef G() As Decimal)
        'H2
        G(IDX_H2) = PP(10)
        'CO
        G(IDX_CO) = PP(3)
        'CH4
        G(IDX_CH4) = PP(11)
        'C2H6
        G(IDX_C2H6) = PP(5)
        'C3H8
        G(IDX_C3H8) = PP(16)
        'iC4H10
        'nC4H10
        G(IDX_C4H10) = PP(1) + PP(2)
        'C2H4
        G(IDX_C2H4) = PP(6)
        'C3H6
        'Asume zero for C3H6 not given
        'Asume zero for C6H6 not given
        'O2
        G(IDX_O2) = PP(13)
        'CO2
        G(IDX_CO2) = PP(4)
        'N2
        G(IDX_N2) = PP(12)
        'iC5H12 + nC5H12
        G(idx_c5h12) = PP(14) + PP(15)

    End Sub


    ''' <summary>
    ''' Zeroes every coefficient table, after which all composition sums return 0 until
    ''' Set_Constants_AGA_36_02 runs again. Calc_AGA_36_02 calls that setter itself, so it is not
    ''' affected.
    ''' </summary>
    Public Sub Clear_Global_Arrays_AGA_36_02()
        Array.Clear(BIGA, 0, BIGA.Length)
        Array.Clear(BIGF, 0, BIGF.Length)
        Array.Clear(BIGT, 0, BIGT.Length)
        Array.Clear(FLAMESPEEDS, 0, FLAMESPEEDS.Length)
        Array.Clear(BIGN, 0, BIGN.Length)
        Array.Clear(num_carbons, 0, num_carbons.Length)
        Array.Clear(num_hydros, 0, num_hydros.Length)
    End Sub

    'Calculate XH 0202
    Public Function Calc_AGA_36_02(ByRef PRP_A As String, ByRef PRP_S As String, ByRef SG_A As Double, ByRef SG_S As Double, ByRef HV_A As Double, ByRef HV_S As Double, ByRef I_L As Double, ByRef I_F As Double, ByRef I_Y As Double, ByRef C As Double, ByRef J_A As Double, ByRef J_L As Double, ByRef J_F As Double, ByRef J_Y As Double, ByRef J_I As Double) As Short
        Dim i As Short
        ' CP_ePtr, gp_cp_dPtr, strMsg, ErrLine and sngProgPerc exist only to fill Get_GP's
        ' argument list and are not read afterwards.
        Dim CP_ePtr As Single
        Dim gp_op_flag As Short
        Dim gp_cp_dPtr As Single

        Dim A_A As Double
        Dim A_S As Double

        Dim F_A As Double
        Dim F_S As Double

        Dim K_A As Double
        Dim K_S As Double

        Dim E_A As Double
        Dim E_S As Double

        Dim Y_A As Double
        Dim Y_S As Double

        Dim BIGT_A As Double
        Dim BIGT_S As Double

        Dim BIGF_A As Double
        Dim BIGF_S As Double

        Dim f_s_P_A As Double
        Dim F_S_P_S As Double

        Dim J_A_P_A As Double
        Dim J_A_P_S As Double

        Dim N_A As Double
        Dim N_S As Double
        Dim R_A As Double
        Dim R_S As Double

        Dim O2_A As Decimal
        Dim O2_S As Decimal

        ' Property arrays indexed 0 to 23; the conversion loop below divides only slots 1 to 23.
        Dim PP(23) As Single
        Dim PP_S(23) As Single

        ' The G arrays start zeroed, so components that Set_AGA36_02_PP_To_G does not map (C3H6,
        ' C6H6 and slot 10) stay 0.
        Dim G_A(num_gasses) As Decimal
        Dim G_S(num_gasses) As Decimal


        Dim sngProgPerc As Short
        Dim strMsg As String = ""

        Dim ErrLine As String = ""

        ' 1 means success. Each failure overwrites it with its own negative code and jumps to
        ' Calc_Exit. Outputs computed before the failure are already written; later ones keep
        ' whatever the caller passed in.
        Calc_AGA_36_02 = 1

        ' Get_GP returning 0 is treated as a read failure, giving -100 for the hypothetical gas
        ' file and -101 for the natural gas file. Both jumps happen before the wait call below,
        ' but Calc_Exit still calls Set_App_Wait with 0.
        If Get_GP(0, PRP_A, PP, 0, ErrLine, CP_ePtr, strMsg, 0, sngProgPerc, gp_cp_dPtr, 1) = 0 Then
            MsgBox("Error Reading Gas Properties File " & PRP_A & ".", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_AGA_36_02 = -100
            GoTo Calc_Exit
        End If

        If Get_GP(0, PRP_S, PP_S, 0, ErrLine, CP_ePtr, strMsg, 0, sngProgPerc, gp_cp_dPtr, 1) = 0 Then
            MsgBox("Error Reading Gas Properties File " & PRP_S & ".", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_AGA_36_02 = -101
            GoTo Calc_Exit
        End If

        ' Set_App_Wait is called with -1 here and with 0 at Calc_Exit, so every later path passes
        ' through the reset.
        gp_op_flag = -1
        Set_App_Wait(gp_op_flag)
        'Convert to AGA 36 Gasses
        For i = 1 To 23
            PP(i) = PP(i) / 100

            PP_S(i) = PP_S(i) / 100
        Next i
        ' Maps property slots to component slots. The two butane entries are added into one slot
        ' and the two pentane entries into another, following the mapping comments in
        ' Set_AGA36_02_PP_To_G.
        Set_AGA36_02_PP_To_G(PP, G_A)
        Set_AGA36_02_PP_To_G(PP_S, G_S)

        ' Must run before the sums below, or they would all multiply against zeros.
        Set_Constants_AGA_36_02()

        ' J_A_P_A holds the weighted BIGA sum. It is reused for the stability factor, Y, the
        ' maximum flame speed and J_A.
        J_A_P_A = Calc_A_AGA_36_02(G_A)
        BIGF_A = Calc_F_AGA_36_02(G_A)
        BIGT_A = Calc_T_AGA_36_02(G_A)

        J_A_P_S = Calc_A_AGA_36_02(G_S)
        BIGF_S = Calc_F_AGA_36_02(G_S)
        BIGT_S = Calc_T_AGA_36_02(G_S)

        ' Each helper returns -1 on failure. Each step maps that to its own code, running from -2
        ' to -21 in call order, so the return value tells which step stopped the run.
        A_A = Calc_A_AGA_36_02(J_A_P_A, HV_A)
        If A_A = -1 Then
            Calc_AGA_36_02 = -2
            GoTo Calc_Exit
        End If

        A_S = Calc_A_AGA_36_02(J_A_P_S, HV_S)
        If A_S = -1 Then
            Calc_AGA_36_02 = -3
            GoTo Calc_Exit
        End If

        ' The caller's specific gravity is passed as D.
        F_A = Calc_F_AGA_36_02(SG_A, HV_A)
        If F_A = -1 Then
            Calc_AGA_36_02 = -4
            GoTo Calc_Exit

        End If
        F_S = Calc_F_AGA_36_02(SG_S, HV_S)
        If F_S = -1 Then
            Calc_AGA_36_02 = -5
            GoTo Calc_Exit
        End If

        K_A = Calc_K_AGA_36_02(BIGF_A, SG_A)
        If K_A = -1 Then
            Calc_AGA_36_02 = -6
            GoTo Calc_Exit
        End If
        K_S = Calc_K_AGA_36_02(BIGF_S, SG_S)
        If K_S = -1 Then
            Calc_AGA_36_02 = -7
            GoTo Calc_Exit
        End If

        ' Calc_E_AGA_36_02 returns a Decimal, which is stored here as a Double.
        E_A = Calc_E_AGA_36_02(G_A)
        E_S = Calc_E_AGA_36_02(G_S)

        ' The oxygen fractions are reused in Y, in the maximum flame speed, and as the Q arguments
        ' of J_L.
        O2_A = G_A(IDX_O2)
        O2_S = G_S(IDX_O2)

        Y_A = Calc_Y_AGA_36_02(BIGT_A, J_A_P_A, E_A, O2_A)
        If Y_A = -1 Then
            Calc_AGA_36_02 = -8
            GoTo Calc_Exit
        End If
        Y_S = Calc_Y_AGA_36_02(BIGT_S, J_A_P_S, E_S, O2_S)
        If Y_S = -1 Then
            Calc_AGA_36_02 = -9
            GoTo Calc_Exit
        End If
        'Calculate the Interchangeability Indexes
        I_L = Calc_I_L_AGA_36_02(K_A, K_S, F_A, F_S, A_A, A_S)

        ' I_L, I_F and I_Y are written to the caller's variables before they are checked, so after
        ' one of these failures that variable holds -1.
        If I_L = -1 Then
            Calc_AGA_36_02 = -10
            GoTo Calc_Exit
        End If
        I_F = Calc_I_F_AGA_36_02(K_A, K_S, F_A, F_S, HV_S)
        If I_F = -1 Then
            Calc_AGA_36_02 = -11
            GoTo Calc_Exit
        End If
        I_Y = Calc_I_Y_AGA_36_02(F_S, F_A, A_A, A_S, Y_A, Y_S)
        If I_Y = -1 Then
            Calc_AGA_36_02 = -12
            GoTo Calc_Exit
        End If

        ' The two flame speeds become the S arguments of both J_L and J_F.
        f_s_P_A = Calc_Max_Flame_Speed_S_XH0202(J_A_P_A, E_A, O2_A, G_A)
        If f_s_P_A = -1 Then
            Calc_AGA_36_02 = -13
            GoTo Calc_Exit
        End If
        F_S_P_S = Calc_Max_Flame_Speed_S_XH0202(J_A_P_S, E_S, O2_S, G_S)
        If F_S_P_S = -1 Then
            Calc_AGA_36_02 = -14
            GoTo Calc_Exit
        End If

        'Calculate C

        R_A = Calc_R_XH0202(G_A)
        ' Pure hydrogen or an all-inert mixture has no carbon and ends the run with -15; the
        ' natural gas case below returns -16.
        If R_A = -1 Then
            Calc_AGA_36_02 = -15
            GoTo Calc_Exit
        End If
        R_S = Calc_R_XH0202(G_S)
        If R_S = -1 Then
            Calc_AGA_36_02 = -16
            GoTo Calc_Exit
        End If
        ' Calc_N_XH0202 has no failure value, so N is not checked.
        N_A = Calc_N_XH0202(G_A)
        N_S = Calc_N_XH0202(G_S)

        ' C uses only the caller's heating values and gravities, not the compositions read from
        ' the files.
        C = Calc_Weaver_Index_C_XH0202(HV_A, HV_S, SG_A, SG_S)
        If C = -1 Then
            Calc_AGA_36_02 = -17
            GoTo Calc_Exit
        End If
        ' Same BIGA sums as the stability factors, combined with the caller's gravities.
        J_A = Calc_J_A_XH0202(J_A_P_A, J_A_P_S, SG_A, SG_S)
        If J_A = -1 Then
            Calc_AGA_36_02 = -18
            GoTo Calc_Exit
        End If

        ' Passes the flame speeds as S_A and S_S and the oxygen fractions as Q_A and Q_S.
        J_L = Calc_J_L_XH0202(f_s_P_A, F_S_P_S, O2_A, O2_S, J_A)
        If J_L = -1 Then
            Calc_AGA_36_02 = -19
            GoTo Calc_Exit
        End If
        J_F = Calc_J_F_XH0202(f_s_P_A, F_S_P_S, J_A)
        If J_F = -1 Then
            Calc_AGA_36_02 = -20
            GoTo Calc_Exit
        End If

        ' J_Y is not checked because Calc_J_Y_XH0202 has no failure value. With J_A = 1, N_S = 0
        ' (methane) and N_A = 100 (ethane), J_Y = 1 - 100/110 - 1, about -0.909.
        J_Y = Calc_J_Y_XH0202(N_S, N_A, J_A)

        J_I = Calc_J_I_XH0202(R_A, R_S, J_A)
        If J_I = -1 Then
            Calc_AGA_36_02 = -21
            GoTo Calc_Exit
        End If

' Success and every failure after the file reads arrive here, and the return code keeps its last
' assignment.
Calc_Exit:
        gp_op_flag = 0
        Set_App_Wait(gp_op_flag)
    End Function

End Module
