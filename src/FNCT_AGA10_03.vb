Option Strict Off
Option Explicit On
Imports System.Math
Module FNCT_AGA10_03
    ' AGA 10 ( 2003 ):  Speed Of Sound In Natural Gas and Other Related Hydrocarbon Gases
    '===================================================================================

    ' Calculate The First Partial Derivative Of Bm By Temperature At Constant Density And Composition

    Function Calc_AGA10_B_Partial_T_1(ByRef TK As Single, ByRef X() As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef AN() As Double, ByRef FN() As Short, ByRef GN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef WN() As Short, ByRef UN() As Single) As Double

        ' The Real Gas Second Virial Coefficients ( Bm )
        ' ==========================================

        Dim BM_SUM_0, BM_SUM_1, BM_SUM_2 As Double
        ' Returns dBm/dT, the first temperature derivative of the mixture second virial
        ' coefficient at fixed composition. For each of the 18 terms N, the loops build a
        ' composition sum over component pairs with I ≤ J. That sum is weighted by UN(N) * AN(N) *
        ' TK^-(UN(N)+1) and the total is negated, since that is the derivative of AN(N) *
        ' TK^-UN(N). Only slots 1 to 21 are read, so X, E, F, G, K, Q, S and W must already be in
        ' the 21-slot order that the callers build.
        Dim F1 As Double
        Dim E_STAR_IJ, G_STAR_IJ As Double
        Dim X_IJ As Double

        Dim I As Short
        Dim J As Short
        Dim N As Short
        ' Only BM_SUM_0 carries across terms. BM_SUM_1 is reset for every N and BM_SUM_2 for every
        ' I, so each term's pair sum starts from zero.
        BM_SUM_0 = 0

        ' Loop Over N = 1 To 18

        For N = 1 To 18

            ' Loop Over I = 1 To 21

            BM_SUM_1 = 0

            ' J starts at I, so each unordered pair is visited once and only the upper triangle of
            ' E_STAR and G_STAR is read. With 21 components that is 231 pairs per term, or 4158
            ' inner evaluations over all 18 terms.
            For I = 1 To 21

                ' Loop Over J = I To 21

                BM_SUM_2 = 0

                For J = I To 21

                    ' The pair energy is E_STAR(I, J) times the geometric mean of the two
                    ' component energies. For example, E(I) = 150 and E(J) = 200 with E_STAR = 1
                    ' give sqrt(30000) = 173.2.
                    E_STAR_IJ = (E_STAR(I, J)) * (E(I) * E(J)) ^ 0.5
                    ' The pair G value is G_STAR(I, J) times the arithmetic mean of G(I) and G(J);
                    ' G(I) = 0.02 and G(J) = 0.08 with G_STAR = 1 give 0.05.
                    G_STAR_IJ = (G_STAR(I, J)) * (G(I) + G(J)) / 2

                    'NOTE:  AGA 10 (2003) Pg. 24 Indicates That For J = I Then X_IJ = 2 * X(I) * X (J) ! AGA 10 (2003) Pg.28 Indicates To Include X_IJ In All Calulations ! ??

                    If (I <> J) Then X_IJ = 2 * X(I) * X(J) Else X_IJ = X(I) * X(J)

                    ' Each bracket of the form (value + 1 - exponent) ^ exponent acts as a switch
                    ' when the exponent is 0 or 1. An exponent of 0 yields 1 whatever the value,
                    ' and an exponent of 1 yields the value itself. So with GN(N) = 1 and
                    ' G_STAR_IJ = 0.05 the first factor is 0.05, and with GN(N) = 0 it is 1.
                    ' F(I)^0.5 * F(J)^0.5 is the geometric mean of the two F values.
                    F1 = (G_STAR_IJ + 1 - GN(N)) ^ GN(N) * (Q(I) * Q(J) + 1 - QN(N)) ^ QN(N) * ((F(I) ^ 0.5 * F(J) ^ 0.5) + 1 - FN(N)) ^ FN(N) * (S(I) * S(J) + 1 - SN(N)) ^ SN(N) * (W(I) * W(J) + 1 - WN(N)) ^ WN(N)

                    ' A pair contributes its mole-fraction product (doubled off the diagonal)
                    ' times the pair energy to the power UN(N), times (K(I)K(J))^1.5, times the
                    ' switch product F1. A component whose mole fraction is 0 makes X_IJ zero, so
                    ' it drops out of every pair it belongs to.
                    BM_SUM_2 = BM_SUM_2 + (X_IJ * (E_STAR_IJ ^ UN(N)) * (K(I) * K(J)) ^ 1.5 * F1)

                Next J

                ' BM_SUM_1 gathers the pair sums for the current term N over all I. It is this
                ' total that the temperature weight multiplies.
                BM_SUM_1 = BM_SUM_1 + BM_SUM_2

            Next I

            ' Here is the temperature weight for one term. For example, UN(N) = 0.5 and TK = 300
            ' give 0.5 * 300^-1.5 = 0.5 * 1.9245E-4 = 9.62E-5, which then multiplies AN(N) and the
            ' pair sum.
            BM_SUM_0 = BM_SUM_0 + (UN(N) * AN(N) * TK ^ (-(UN(N) + 1)) * BM_SUM_1)

        Next N

        ' The sign flip follows from d/dT of TK^-u being -u * TK^-(u+1). Without it the result
        ' would be the negative of dBm/dT, and every Z-derivative that takes B1 would inherit the
        ' wrong sign.
        Calc_AGA10_B_Partial_T_1 = -BM_SUM_0

    End Function

    ' Calculate z Partial With Respect To Molar Density ( Roe )

    Function Calc_AGA10_Z_Partial_ROE_1(ByRef PMPA As Single, ByRef TK As Single, ByRef D As Double, ByRef B As Double, ByRef KM3 As Double, ByRef X() As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef C_STAR() As Double, ByRef K_IJ(,) As Single, ByRef U_IJ(,) As Single, ByRef AN() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef FN() As Short, ByRef GN() As Short, ByRef KN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef WN() As Short, ByRef UN() As Single) As Double

        ' Calculate The Reduced Density ( d )
        ' ===================================

        Dim DD As Double
        ' Returns dZ/dρ at constant temperature for molar density D. SUM_0 holds the C_STAR(N) *
        ' TK^-UN(N) terms 13 to 18, which are subtracted from B/KM3. SUM_1, SUM_2 and SUM_3 are
        ' the three pieces of the density derivative of the exponential terms 13 to 58. B, KM3 and
        ' C_STAR must already describe the mixture, as left by a call to Calc_AGA10_Z_Partial_T_1
        ' with a negative density. PMPA and the component arrays are accepted but not read.
        Dim SUM_0, SUM_1, SUM_2, SUM_3 As Double

        ' KM3 turns molar density into the reduced density that every power and exponential below
        ' uses. For example, KM3 = 0.1 and D = 5 give DD = 0.5.
        DD = KM3 * D

        Dim N As Short
        SUM_0 = 0

        For N = 13 To 18

            ' These are the same six terms that Calc_AGA10_Z_Partial_T_1 sums for its SUM_0, here
            ' without the UN(N) factor, because this derivative is taken at constant temperature.
            SUM_0 = SUM_0 + (C_STAR(N) * TK ^ -(UN(N)))

        Next N

        SUM_1 = 0

        For N = 13 To 58

            ' Any term with CN(N) = 0 contributes nothing to this sum, because CN(N) multiplies
            ' the whole expression.
            SUM_1 = SUM_1 + (C_STAR(N) * TK ^ -(UN(N)) * (-(CN(N)) * (KN(N)) ^ 2 * (DD ^ (KN(N) - 1))) * (DD ^ (BN(N))) * Exp(-(CN(N)) * DD ^ KN(N)))

        Next N

        SUM_2 = 0

        For N = 13 To 58

            ' The trailing BN(N) * DD^(BN(N)-1) is the derivative of DD^BN(N). Terms with BN(N) =
            ' 0 therefore add zero here for any positive DD.
            SUM_2 = SUM_2 + (C_STAR(N) * TK ^ -(UN(N)) * (BN(N) - ((CN(N)) * (KN(N)) * DD ^ KN(N))) * (BN(N)) * DD ^ (BN(N) - 1) * Exp(-(CN(N)) * DD ^ KN(N)))

        Next N

        SUM_3 = 0

        For N = 13 To 58

            ' After this loop the result is KM3 * (B/KM3 - SUM_0 + SUM_1 + SUM_2 - SUM_3). With B
            ' and every C_STAR at zero, all pieces vanish and dZ/dρ is 0.
            SUM_3 = SUM_3 + (C_STAR(N) * TK ^ -(UN(N)) * (BN(N) - ((CN(N)) * (KN(N)) * (DD ^ KN(N)))) * (DD ^ BN(N)) * ((CN(N)) * (KN(N)) * DD ^ (KN(N) - 1)) * Exp(-(CN(N)) * DD ^ KN(N)))

        Next N

        ' Calculate The Partial z / Partial Roe ( Molar Density ) At Constant Temperature

        Calc_AGA10_Z_Partial_ROE_1 = KM3 * (((B / KM3) - SUM_0 + SUM_1 + SUM_2 - SUM_3))

    End Function

    ' Calculate The Second Partial Derivative Of Bm By Temperature At Constant Density And Composition ( e.g. @2B / T2 ) Equation A4, GPA C 1985, Equation 3.28, GPA 2172 (96)

    Function Calc_AGA10_B_Partial_T_2(ByRef TK As Single, ByRef X() As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef AN() As Double, ByRef FN() As Short, ByRef GN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef WN() As Short, ByRef UN() As Single) As Double

        ' The Real Gas Second Virial Coefficients ( B )
        ' ==============================================

        Dim BM_SUM_0, BM_SUM_1, BM_SUM_2 As Double
        ' Returns d²Bm/dT². The pair sums are built exactly as in Calc_AGA10_B_Partial_T_1, so any
        ' change to the pair terms there must be mirrored here; only the temperature weight and
        ' the sign differ. The result is passed as B2 to Calc_AGA10_Z_Partial_T_2.
        Dim F1 As Double
        Dim E_STAR_IJ, G_STAR_IJ As Double
        Dim X_IJ As Double

        Dim I As Short
        Dim J As Short
        Dim N As Short
        ' BM_SUM_0 is the only accumulator that spans all 18 terms. The two inner sums restart for
        ' each N and each I.
        BM_SUM_0 = 0

        ' Loop Over N = 1 To 18

        For N = 1 To 18

            ' Loop Over I = 1 To 21

            BM_SUM_1 = 0

            For I = 1 To 21

                ' Loop Over J = I To 21

                BM_SUM_2 = 0

                For J = I To 21

                    E_STAR_IJ = (E_STAR(I, J)) * (E(I) * E(J)) ^ 0.5
                    G_STAR_IJ = (G_STAR(I, J)) * (G(I) + G(J)) / 2

                    'NOTE:  AGA 10 (2003) Pg. 24 Indicates That For J = I Then X_IJ = 2 * X(I) * X (J) ! AGA 10 (2003) Pg.28 Indicates To Include X_IJ In All Calulations ! ??

                    If (I <> J) Then X_IJ = 2 * X(I) * X(J) Else X_IJ = X(I) * X(J)

                    ' The switch product is identical to the one in the first-derivative routine.
                    ' The GN, QN, FN, SN and WN exponents choose which pair properties enter term
                    ' N.
                    F1 = (G_STAR_IJ + 1 - GN(N)) ^ GN(N) * (Q(I) * Q(J) + 1 - QN(N)) ^ QN(N) * ((F(I) ^ 0.5 * F(J) ^ 0.5) + 1 - FN(N)) ^ FN(N) * (S(I) * S(J) + 1 - SN(N)) ^ SN(N) * (W(I) * W(J) + 1 - WN(N)) ^ WN(N)

                    ' The pair contribution is independent of temperature. All temperature
                    ' dependence sits in the weight applied once per term after the pair loops.
                    BM_SUM_2 = BM_SUM_2 + (X_IJ * (E_STAR_IJ ^ UN(N)) * (K(I) * K(J)) ^ 1.5 * F1)

                Next J

                BM_SUM_1 = BM_SUM_1 + BM_SUM_2

            Next I

            ' Second derivative of AN(N) * TK^-UN(N). For example, UN(N) = 0.5 and TK = 300 give
            ' 0.5 * 1.5 * 300^-2.5 = 0.75 * 6.415E-7 = 4.81E-7 times AN(N) and the pair sum.
            BM_SUM_0 = BM_SUM_0 + (UN(N) * (UN(N) + 1) * AN(N) * TK ^ -(UN(N) + 2) * BM_SUM_1)

        Next N

        ' No negation is applied here, because the second derivative of TK^-u, u(u+1) * TK^-(u+2),
        ' is already positive for positive u.
        Calc_AGA10_B_Partial_T_2 = BM_SUM_0

    End Function

    ' Calculate The First Partial Derivative Of Zm By Temperature At Constant Density And Composition ( e.g. @Z / @T ), Equation (12):   GPA C 1985, Equation 3.26, GPA 2172 (96)

    Function Calc_AGA10_Z_Partial_T_1(ByRef PMPA As Single, ByRef TK As Single, ByRef B1 As Double, ByRef D As Double, ByRef B As Double, ByRef KM3 As Double, ByRef X() As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef C_STAR() As Double, ByRef K_IJ(,) As Single, ByRef U_IJ(,) As Single, ByRef AN() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef FN() As Short, ByRef GN() As Short, ByRef KN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef WN() As Short, ByRef UN() As Single) As Double

        '*************************************************************************************************************************
        ' THIS ROUTINE ASSUMES SUBROUTINE SET_AGA8_STATE_PARM HAS BEEN ACCESSED                                                   '*
        '*************************************************************************************************************************

        ' A Negative Molar Density ( D ) Flags The Calculation Of B, KM3 And D At The Specified Pressure

        Dim SUM_0, SUM_1 As Double
        ' Returns dZ/dT at constant density and composition as DD * B1 / KM3 + DD * SUM_0 - SUM_1.
        ' B1 must therefore be the dBm/dT that Calc_AGA10_B_Partial_T_1 gives for the same TK and
        ' composition. Every other routine here that needs a density state relies on the
        ' negative-density branch below to create it.
        Dim DD As Double
        Dim N As Short

        ' A negative D is a request, not a density. In that case the routine computes B, fills
        ' C_STAR, computes KM3 and solves for the molar density at PMPA and TK, all written back
        ' through ByRef. B and KM3 must exist before the density solve, which takes both.
        ' Calc_AGA_10_03, Calc_AGA10_Therm and Calc_AGA10_03_Cp pass -1 for this reason, and later
        ' calls with a positive density reuse the stored B, KM3 and C_STAR. PMPA and X are read
        ' only in this branch.
        If (D < 0) Then
            B = Calc_AGA8_Detail_B(TK, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)
            Calc_AGA8_C_Star(X, E, Q, G, G_STAR, C_STAR, U_IJ, AN, FN, GN, QN, UN, 0)
            KM3 = Calc_AGA8_KM(X, K, K_IJ)
            D = Calc_AGA8_MOLAR_D(PMPA, TK, KM3, B, C_STAR, BN, CN, KN, UN)
        End If

        ' Calculate The Reduced Density ( D )
        ' ===================================
        DD = KM3 * D

        ' DD is taken after the branch above, so on a flagged call it uses the freshly solved
        ' density rather than the -1 that was passed in.
        SUM_0 = 0

        For N = 13 To 18

            ' UN(N) * TK^-(UN(N)+1) is the magnitude of the temperature derivative of TK^-UN(N).
            ' It is applied to terms 13 to 18, which also appear in the virial part of the
            ' equation.
            SUM_0 = SUM_0 + (UN(N) * C_STAR(N) * (TK ^ -(UN(N) + 1)))

        Next N

        SUM_1 = 0

        For N = 13 To 58

            ' This is the temperature derivative of the exponential terms 13 to 58; its density
            ' factors match those in Calc_AGA10_Z_Partial_ROE_1. The factor (BN - CN * KN * DD^KN)
            ' * DD^BN * Exp(-CN * DD^KN) is the same expression that Calc_MI_DZDT uses as TERM.
            SUM_1 = SUM_1 + (UN(N) * C_STAR(N) * TK ^ -(UN(N) + 1) * (BN(N) - ((CN(N)) * (KN(N)) * DD ^ KN(N))) * DD ^ BN(N) * Exp(-(CN(N)) * DD ^ KN(N)))

        Next N

        ' Calculate The Partial z_dt / Partial Temperature At Constant Density And Composition

        Calc_AGA10_Z_Partial_T_1 = DD * B1 / KM3 + DD * SUM_0 - SUM_1

    End Function

    ' Calculate The Second Partial Derivative Of Z Partial With Respect To Temperature Constant Density And Composition ( e.g. @2Z / @T2 ), Equation (14)

    Function Calc_AGA10_Z_Partial_T_2(ByRef PMPA As Single, ByRef TK As Single, ByRef B2 As Double, ByRef D As Double, ByRef B As Double, ByRef KM3 As Double, ByRef X() As Single, ByRef C_STAR() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef KN() As Short, ByRef UN() As Single) As Double

        '*************************************************************************************************************************
        ' THIS ROUTINE ASSUMES SUBROUTINE SET_AGA8_STATE_PARM HAS BEEN ACCESSED                                                    '
        '*************************************************************************************************************************

        ' The Reduced Density ( d )
        ' =========================
        Dim DD As Double
        ' Unlike Calc_AGA10_Z_Partial_T_1, this routine has no negative-density branch. D, KM3 and
        ' C_STAR must already hold the solved state, and a D of -1 would simply give a negative
        ' reduced density. PMPA, B and X are not read.
        DD = KM3 * D

        ' GERG Equation Of State Coefficients ( C_STAR(N) )
        ' =================================================

        Dim SUM_0, SUM_1 As Double

        ' The result assembled after the loops is DD * B2 / KM3 - DD * SUM_0 + SUM_1. The signs
        ' are the reverse of the first-derivative routine, because differentiating -u * TK^-(u+1)
        ' again flips the sign.
        Dim N As Short
        SUM_0 = 0

        For N = 13 To 18

            ' u(u+1) * TK^-(u+2) is the second temperature derivative of TK^-u. For example, u = 1
            ' and TK = 300 give 2 / 27,000,000 = 7.4E-8.
            SUM_0 = SUM_0 + (UN(N) * (UN(N) + 1) * C_STAR(N) * (TK ^ -(UN(N) + 2)))

        Next N

        SUM_1 = 0

        For N = 13 To 58

            ' This has the same density factor as the SUM_1 loop of Calc_AGA10_Z_Partial_T_1, now
            ' carrying the second-derivative temperature weight.
            SUM_1 = SUM_1 + (UN(N) * (UN(N) + 1) * C_STAR(N) * (TK ^ -(UN(N) + 2)) * (BN(N) - (CN(N) * KN(N) * (DD ^ KN(N)))) * DD ^ BN(N) * Exp(-(CN(N)) * (DD ^ KN(N))))

        Next N

        ' Calculate The Partial @2Z / @T2 At Constant Density And Composition

        Calc_AGA10_Z_Partial_T_2 = (DD * B2 / KM3) - (DD * SUM_0) + SUM_1

    End Function

    ' AGA 10 SOS Enthalpy Calculation Routine
    ' =======================================

    ' Calculate The Ideal Gas Enthalpy Equation
    ' =============================================


    Function Calc_AGA_10_03_H0(ByRef X() As Single, ByRef TK As Single) As Double

        '  X() : MOLE FRACTION OF COMPONENT I
        ' AI_0() : Coefficient Equation In AGA 10 (2003) Table 4
        ' BI_0(); CI_0(); DI_0(); EI_0(); FI_0(); ;GI_0(); HI_0(); II_0(); JI_0(); KI_0():
        '        : Coefficients Equation In AGA 10 (2003) Table 4

        ' Set GERG Table 4 Constants

        Dim AI_0(23), BI_0(23), CI_0(23), DI_0(23), EI_0(23), FI_0(23), GI_0(23), HI_0(23), II_0(23), JI_0(23), KI_0(23) As Single

        ' The eleven coefficient arrays are local and refilled on every call. Set_AGA10_03_Table4
        ' sets only slots 1 to 21, so slots 0, 22 and 23 stay zero.
        Set_AGA10_03_Table4(AI_0, BI_0, CI_0, DI_0, EI_0, FI_0, GI_0, HI_0, II_0, JI_0, KI_0)

        ' Calculate GERG Heat Capacity Equations

        Dim H0Temp As Double = 0
        ' H0Temp carries the mole-fraction-weighted sum in the table's energy units.
        ' Calc_AGA10_03_Enthalpy multiplies the result by 4.184 afterwards.
        Dim H0_Sum As Double
        Dim I As Short

        ' The loop runs to 23 while the table stops at 21. In the callers in this module, X(22)
        ' and X(23) of the reordered composition are never filled, so those slots are skipped by
        ' the zero test.
        For I = 1 To 23

            H0_Sum = 0

            ' Calculate Only For Mole Fractions Not Equal To 0

            If (X(I) <> 0) Then

                ' Each component's ideal enthalpy is A + B*T + C*D*coth(D/T) - E*F*tanh(F/T) +
                ' G*H*coth(H/T) - I*J*tanh(J/T). For slot 20, where only B = 4.968 is nonzero,
                ' this gives 4.968 * 300 = 1490.4 at TK = 300.
                H0_Sum = AI_0(I) + (BI_0(I) * TK)
                ' Where a coefficient is 0, its partner is set to 100 in the table. The product is
                ' then zero and the hyperbolic function only ever sees a nonzero argument.
                H0_Sum = H0_Sum + (CI_0(I) * DI_0(I) * CotH(DI_0(I) / TK))
                ' This term is subtracted. Negative F entries (slots 2 and 3) make TanH(F/TK)
                ' negative, and E*F is positive there only when E is also negative, as it is in
                ' those slots.
                H0_Sum = H0_Sum - (EI_0(I) * FI_0(I) * TanH(FI_0(I) / TK))
                H0_Sum = H0_Sum + (GI_0(I) * HI_0(I) * CotH(HI_0(I) / TK))
                H0_Sum = H0_Sum - (II_0(I) * JI_0(I) * TanH(JI_0(I) / TK))
                ' Weighting by the mole fraction happens once, after all six pieces, so a
                ' component's whole ideal enthalpy scales with its fraction.
                H0_Sum = H0_Sum * X(I)

            End If

            ' H0_Sum is reset at the top of each pass. Components skipped by the zero test
            ' therefore add exactly 0 rather than a leftover value.
            H0Temp = H0Temp + H0_Sum

        Next I

        ' The value returned is molar and in calorie-based units. It becomes J/mol only after the
        ' caller's factor of 4.184.
        Return (H0Temp)

    End Function


    ' Calculate Specific Enthalpy In (J/Kg)
    ' =====================================================

    '   H = (Ho + (Molar Gas Constant * T * (Z - 1 - T * F ))) / MW

    '   Where:
    '       F = Integral(0 to D, (Dz/Dt) / D) dD, Integrated By The Trapezoidal Rule With 10000 Intervals,
    '           The Lower Limit Taken At 1E-7 To Avoid The Singularity At Zero

    '       Ho = Ideal Gas Enthalpy Of The Mixture From The Coefficients Of Table 4 Of AGA-10

    Function Calc_AGA10_03_Enthalpy(ByRef PMPA As Single, ByRef TK As Single, ByRef ZF As Single, ByRef X() As Single, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef K_IJ(,) As Single, ByRef U_IJ(,) As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef M() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef AN() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef FN() As Short, ByRef GN() As Short, ByRef KN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef UN() As Single, ByRef WN() As Short, ByRef B1 As Double, ByRef D As Double, ByRef MR As Single, ByRef B As Double, ByRef KM3 As Double, ByRef C_STAR() As Double, ByRef DETAIL1 As String, ByRef DETAIL2 As String) As Double

        ' PMPA : Pressure In MPa
        '  TK  : Temperature In Degrees Kelvin
        '  ZF  : Compressibility Factor
        ' KM3  : Bstar
        '  X() : MOLE FRACTION OF COMPONENT I
        '   D  : Molar Density

        Dim IT1, ID As Double
        ' Returns real-gas specific enthalpy in J/kg and writes the ideal and real values into
        ' DETAIL1. D, B, KM3 and C_STAR must already describe the state at PMPA and TK, and B1
        ' must be dBm/dT. D must be positive, because the step is D/10000 and every integrand
        ' divides by its own density. M and DETAIL2 are not read.
        Dim I, IT0 As Short
        Dim H0, HR, H_RES_0, H_RES_1 As Double

        HR = 0

        ' Calculate The Ideal Gas Specific Enthalpy

        H0 = Calc_AGA_10_03_H0(X, TK)

        ' Convert H0 (cal)  J

        H0 = H0 * 4.184 '--> AGA 10 (2002) Pg. 25

        ' Integrate Z Partial T

        HR = 0

        ' Numerical Integration Z Partial T
        ' =========================================================

        IT0 = 10000
        ' The step is the density divided by 10000. For example, D = 5 gives ID = 0.0005, and the
        ' interior nodes are 0.0005, 0.001 and so on up to 4.9995.
        ID = D / IT0

        IT1 = 0

        ' The node density IT1 is passed ByRef to Calc_AGA10_Z_Partial_T_1. That routine only
        ' rewrites its density when it is negative, so IT1 stays as set here.
        Dim Z_DZDT As Double

        For I = 1 To IT0 - 1

            ' IT1 is accumulated by repeated addition, so the last interior node lands one step
            ' below D up to floating-point rounding.
            IT1 = IT1 + ID

            Z_DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, IT1, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

            ' HR temporarily holds the sum of the integrand (dZ/dT)/ρ over the 9999 interior
            ' nodes; D itself is taken as an endpoint below.
            HR = HR + (Z_DZDT / IT1)

        Next I

        ' 1E-7 stands in for zero density, where the integrand would be 0/0. The value there
        ' approximates the low-density limit.
        IT1 = 0.0000001
        Z_DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, IT1, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
        H_RES_0 = Z_DZDT / IT1

        IT1 = D
        ' The upper endpoint is evaluated separately. Together with H_RES_0 it enters the endpoint
        ' part of the trapezoid formula.
        Z_DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, IT1, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
        ' The next step forms (H_RES_0 + H_RES_1 + 2 * node sum) * ID / 2. After that, HR holds
        ' the density integral F that the header formula multiplies by T.
        H_RES_1 = Z_DZDT / IT1

        ' Perform Numerical Integration

        HR = (H_RES_0 + H_RES_1 + (2 * HR)) * ID / 2

        ' Calculate Real Gas State Specific Enthalpy (H)

        HR = 8.31451 * TK * (ZF - 1 - (TK * HR))

        ' HR has just become the molar residual R * T * (Z - 1 - T * F). For example, TK = 288.7,
        ' ZF = 0.9 and T * F = 0.05 give 2400.40 * (-0.15) = -360.06 J/mol, which is then added to
        ' the ideal molar enthalpy.
        HR = H0 + HR
        H0 = H0 / MR * 1000
        ' Dividing the molar value by MR (g/mol) and multiplying by 1000 gives J/kg. For example,
        ' -360.06 J/mol with MR = 16.04 becomes about -22448 J/kg.
        HR = HR / MR * 1000

        DETAIL1 = ""
        ' DETAIL1 is rebuilt from empty on each call, and Calc_AGA10_Therm appends it to its own
        ' text. Format with an empty pattern gives the general numeric form.
        DETAIL1 = DETAIL1 & "Ideal Specific Enthalpy (Ho) = " & Format(H0, "") & " J/kg" & LINEFEED
        DETAIL1 = DETAIL1 & "Real Gas Specific Enthalpy (H) = " & Format(HR, "") & " J/kg" & LINEFEED & LINEFEED

        ' Calc_AGA10_Therm treats any negative return as a failure and reports -2. A real-gas
        ' enthalpy below zero therefore surfaces there as an error, not as a value.
        Return HR

    End Function

    ' Set GERG Heat Capacity Coefficients From Table 4 Of AGA 10 (2003) 
    ' =========================================
    '
    '   Where:
    '        ** Calculate Ideal Gas Heat Capacity Equations In Units Of Kcal/kg-K **

    Sub Set_AGA10_03_Table4(ByRef A() As Single, ByRef B() As Single, ByRef C() As Single, ByRef D() As Single, ByRef E() As Single, ByRef F() As Single, ByRef G() As Single, ByRef H() As Single, ByRef I() As Single, ByRef J() As Single, ByRef K() As Single)

        ' Retrieve Coefficients From AGA 8 Ideal Gas Heat Capcity Equation

        Dim N As Short

        ' Each block fills slot N of the eleven parallel arrays, so every array must be
        ' dimensioned to at least 21. The slot order matches the 21-slot composition order built
        ' in Calc_AGA_10_03 and Calc_AGA10_Therm; reordering either side misassigns coefficients.
        ' A is read only by the enthalpy sum and K only by the entropy sum.
        N = 1
        A(N) = -29776.4
        B(N) = 7.95454
        C(N) = 43.9417
        D(N) = 1037.09
        E(N) = 1.56373
        F(N) = 813.205
        G(N) = -24.9027
        H(N) = 1019.98
        I(N) = -10.1601
        J(N) = 1070.14
        ' K is the additive entropy constant. Calc_AGA_10_03_H0 never reads it, while
        ' Calc_AGA_10_03_S0 starts each component's entropy with it.
        K(N) = -20.0615

        N = 2
        A(N) = -3495.34
        B(N) = 6.95587
        C(N) = 0.272892
        D(N) = 662.738
        E(N) = -0.291318
        F(N) = -680.562
        G(N) = 1.7898
        H(N) = 1740.06
        I(N) = 0
        ' With I(N) = 0 the whole J term is multiplied by zero in both sums, so 100 only supplies
        ' a harmless nonzero argument to TanH, CosH or CotH.
        J(N) = 100 '--> Not Used
        K(N) = 4.49823

        N = 3
        A(N) = 20.7307
        B(N) = 6.96237
        C(N) = 2.68645
        D(N) = 500.371
        E(N) = -2.56429
        F(N) = -530.443
        G(N) = 3.91921
        H(N) = 500.198
        I(N) = 2.1329
        J(N) = 2197.22
        K(N) = 5.81381

        N = 4
        A(N) = -37524.4
        B(N) = 7.98139
        C(N) = 24.3668
        D(N) = 752.32
        E(N) = 3.5399
        F(N) = 272.846
        G(N) = 8.44724
        H(N) = 1020.13
        I(N) = -13.2732
        J(N) = 869.51
        K(N) = -22.401

        N = 5
        A(N) = -56072.1
        B(N) = 8.14319
        C(N) = 37.0629
        D(N) = 735.402
        E(N) = 9.38159
        F(N) = 247.19
        G(N) = 13.4556
        H(N) = 1454.78
        I(N) = -11.7342
        J(N) = 984.518
        K(N) = -24.0426

        N = 6
        A(N) = -13773.1
        B(N) = 7.97183
        C(N) = 6.27078
        D(N) = 2572.63
        E(N) = 2.0501
        F(N) = 1156.72
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -3.24989

        N = 7
        A(N) = -10085.4
        B(N) = 7.9468
        C(N) = -0.0838
        D(N) = 433.801
        E(N) = 2.85539
        F(N) = 843.792
        G(N) = 6.31595
        H(N) = 1481.43
        I(N) = -2.88457
        J(N) = 1102.23
        K(N) = -0.51551

        N = 8
        A(N) = -5565.6
        B(N) = 6.66789
        C(N) = 2.33458
        D(N) = 2584.98
        E(N) = 0.749019
        F(N) = 559.656
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -7.94821

        N = 9
        A(N) = -2753.49
        B(N) = 6.95854
        C(N) = 2.02441
        D(N) = 1541.22
        E(N) = 0.096774
        F(N) = 3674.81
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = 6.23387

        N = 10
        A(N) = -3497.45
        B(N) = 6.96302
        C(N) = 2.40013
        D(N) = 2522.05
        E(N) = 2.21752
        F(N) = 1154.15
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = 9.19749

        N = 11
        A(N) = -72387
        B(N) = 17.8143
        C(N) = 58.2062
        D(N) = 1787.39
        E(N) = 40.7621
        F(N) = 808.645
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -44.1341

        N = 12
        A(N) = -72674.8
        B(N) = 18.6383
        C(N) = 57.4178
        D(N) = 1792.73
        E(N) = 38.6599
        F(N) = 814.151
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -46.1938

        N = 13
        A(N) = -91505.5
        B(N) = 21.3861
        C(N) = 74.341
        D(N) = 1701.58
        E(N) = 47.0587
        F(N) = 775.899
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -60.2474

        N = 14
        A(N) = -83845.2
        B(N) = 22.5012
        C(N) = 69.5789
        D(N) = 1719.58
        E(N) = 46.2164
        F(N) = 802.174 '< from AGA-10 (1996)
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -62.2197

        N = 15
        A(N) = -94982.5
        B(N) = 26.6225
        C(N) = 80.3819
        D(N) = 1718.49
        E(N) = 55.6598
        F(N) = 802.069
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -77.5366

        N = 16
        A(N) = -103353
        B(N) = 30.4029
        C(N) = 90.6941
        D(N) = 1669.32
        E(N) = 63.2028
        F(N) = 786.001
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -92.0164

        N = 17
        A(N) = -109674
        B(N) = 34.0847
        C(N) = 100.253
        D(N) = 1611.55
        E(N) = 69.7675
        F(N) = 768.847
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -106.149

        N = 18
        A(N) = -122599
        B(N) = 38.5014
        C(N) = 111.446
        D(N) = 1646.48
        E(N) = 80.5015
        F(N) = 781.588
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -122.444

        N = 19
        A(N) = -133584
        B(N) = 42.7143
        C(N) = 122.173
        D(N) = 1654.85
        E(N) = 90.2255
        F(N) = 785.564
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = -138.006

        ' Table 7 Not In AGA 10 - Add From Original NASA Form

        N = 20
        ' Slots 20 and 21 have only B = 4.968 and an entropy constant K. Their enthalpy is 4.968 *
        ' TK, and their entropy is 4.968 * ln(TK) + K.
        A(N) = 0
        B(N) = 4.968
        C(N) = 0
        D(N) = 100 '--> Not Used
        E(N) = 0
        F(N) = 100 '--> Not Used
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        ' For example, at TK = 300 slot 20's entropy is 4.968 * 5.7038 + 1.8198 = 30.156 before
        ' the 4.184 conversion.
        K(N) = 1.8198

        N = 21
        A(N) = 0
        B(N) = 4.968
        C(N) = 0
        D(N) = 100 '--> Not Used
        E(N) = 0
        F(N) = 100 '--> Not Used
        G(N) = 0
        H(N) = 100 '--> Not Used
        I(N) = 0
        J(N) = 100 '--> Not Used
        K(N) = 8.6776

    End Sub

    ' Calculate The Ideal Gas Entropy In (Kcal/kg-K) Equation
    ' =================================================================

    Function Calc_AGA_10_03_S0(ByRef X() As Single, ByRef TK As Single) As Double

        '  X() : MOLE FRACTION OF COMPONENT I
        ' AI_0() : Coefficient Equation In AGA 10 (2003) Table 4
        ' BI_0(); CI_0(); DI_0(); EI_0(); FI_0(); GI_0(); HI_0(); II_0(); JI_0(); KI_0():
        '        : Coefficients Equation In AGA 10 (2003) Table 4

        ' Set GERG Table 4 Constants

        Dim AI_0(23), BI_0(23), CI_0(23), DI_0(23), EI_0(23), FI_0(23), GI_0(23), HI_0(23), II_0(23), JI_0(23), KI_0(23) As Single

        ' The table is refilled locally on every call, just as in Calc_AGA_10_03_H0, so the two
        ' routines always read the same coefficients.
        Set_AGA10_03_Table4(AI_0, BI_0, CI_0, DI_0, EI_0, FI_0, GI_0, HI_0, II_0, JI_0, KI_0)

        ' Calculate GERG Entropy Equations

        Dim S0Temp As Double = 0
        ' The entropy sum starts at zero and runs over the same 23 slots as the enthalpy sum.
        ' Zero-fraction slots contribute nothing.
        Dim S0_Sum As Double
        Dim I As Short

        For I = 1 To 23

            S0_Sum = 0
            If (X(I) <> 0) Then
                ' The constant K replaces the enthalpy routine's A, and B multiplies ln(T) instead
                ' of T. These are the integrated forms of the same heat-capacity terms.
                S0_Sum = KI_0(I) + (BI_0(I) * Log(TK))
                ' Every D and H in the table is positive, so SinH(D/TK) is positive for positive
                ' TK and Log is defined. Placeholder D = 100 entries sit next to C = 0 and add
                ' nothing.
                S0_Sum = S0_Sum + (CI_0(I) * ((DI_0(I) / TK * CotH(DI_0(I) / TK)) - Log(SinH(DI_0(I) / TK))))
                ' CosH is positive for any argument, so the negative F entries in slots 2 and 3
                ' still give a defined logarithm here.
                S0_Sum = S0_Sum - (EI_0(I) * ((FI_0(I) / TK * TanH(FI_0(I) / TK)) - Log(CosH(FI_0(I) / TK))))
                S0_Sum = S0_Sum + (GI_0(I) * ((HI_0(I) / TK * CotH(HI_0(I) / TK)) - Log(SinH(HI_0(I) / TK))))
                S0_Sum = S0_Sum - (II_0(I) * ((JI_0(I) / TK * TanH(JI_0(I) / TK)) - Log(CosH(JI_0(I) / TK))))
                ' Each component's entropy is weighted by its mole fraction only after all
                ' hyperbolic pieces are added.
                S0_Sum = S0_Sum * X(I)
            End If
            ' S0_Sum is reset every pass, so a skipped component adds exactly 0.
            S0Temp = S0Temp + S0_Sum

        Next I

        Return (S0Temp)

    End Function

    ' Calculate The Specific Entropy Of Mixing
    ' =========================================================

    Function Calc_AGA_10_03_SMIX(ByRef X() As Single) As Double

        ' Returns -0.00831451 * Σ x ln x, the ideal entropy of mixing. Calc_AGA10_03_Entropy
        ' multiplies it by 1000, making the constant act as 8.31451 J/mol-K.
        Dim SMIX_TMP As Double
        Dim SMIX_SUM As Double
        Dim I As Short

        SMIX_TMP = 0
        For I = 1 To 23

            SMIX_SUM = 0
            ' Zero fractions are skipped because Log(0) is negative infinity and 0 * -∞ would make
            ' the sum NaN.
            If (X(I) <> 0) Then
                SMIX_SUM = X(I) * Log(X(I))
            End If
            SMIX_TMP = SMIX_TMP + SMIX_SUM

        Next I

        ' For example, fractions 0.9 and 0.1 give Σ x ln x = -0.09482 - 0.23026 = -0.32508, so the
        ' result is 0.0027029, or 2.703 J/mol-K after the caller's factor of 1000.
        SMIX_TMP = -0.00831451 * SMIX_TMP

        Return (SMIX_TMP)

    End Function


    ' Calculate The Specific Entropy In (J/Kg-K)
    ' ===========================================================

    Function Calc_AGA10_03_Entropy(ByRef PMPA As Single, ByRef TK As Single, ByRef ZF As Single, ByRef X() As Single, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef K_IJ(,) As Single, ByRef U_IJ(,) As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef M() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef AN() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef FN() As Short, ByRef GN() As Short, ByRef KN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef UN() As Single, ByRef WN() As Short, ByRef B1 As Double, ByRef D As Double, ByRef MR As Single, ByRef B As Double, ByRef KM3 As Double, ByRef C_STAR() As Double, ByRef DETAIL1 As String, ByRef DETAIL2 As String) As Double

        ' PMPA  : Pressure In MPa
        '  TK   : Temperature In Degrees Kelvin
        '  ZF   : Compressibility Factor
        ' KM3   : Bstar
        ' X()   : MOLE FRACTION OF COMPONENT I
        ' D     : Molar Density
        ' MR    : Molar Mass (Molecular Wt.)
        ' B     : B Coeficient
        ' C_STAR : C Star Equation Coef.
        ' DETAIL1 : Output Accumulator String

        Dim S0, SR, S_MIX As Double
        ' Returns real-gas specific entropy in J/kg-K as S0 + Smix - R * (ln(P / (Z * 0.101325)) +
        ' integral), then divides by MR. The integrand (Z + T * dZ/dT - 1)/ρ needs Z itself, which
        ' comes from Calc_AGA8_Zd with the XFN coefficients, so the mixture parameters are
        ' computed before integrating. B1, D, B, KM3 and C_STAR must already hold the solved
        ' state.
        Dim SR_RES_1, SR_RES_2 As Double
        Dim DZDT, ZRR As Double
        Dim D_RES, D_RESS As Double
        ' IT0 is a Short, which holds step counts only up to 32767.
        Dim KK, IT0 As Short

        SR = 0

        ' Calculate The Ideal Gas Entropy

        S0 = Calc_AGA_10_03_S0(X, TK)
        ' Converts the calorie-based ideal molar entropy to J/mol-K by the factor 4.184.
        S0 = S0 * 4.184 '--> Conv. In AGA 10 (2002) Pg. 25
        ' Mixing entropy depends only on composition, not on pressure or temperature.
        S_MIX = Calc_AGA_10_03_SMIX(X)
        ' After this factor S_MIX is in J/mol-K. It is added to S0 on the same molar basis before
        ' the division by MR.
        S_MIX = S_MIX * 1000 '--> J/kg-K

        ' UM, GM, FM and QM feed Set_AGA8_FMN, which builds the coefficients Calc_AGA8_Zd uses for
        ' Z at each node. Their sign checks return small negative codes instead of an entropy.
        Dim UM_TMP As Single = Calc_AGA8_UM(X, E, U_IJ)

        ' The codes -2, -3 and -4 share the Double return with real entropy values.
        ' Calc_AGA10_Therm only tests for a negative result and reports -3 for any of them.
        If (UM_TMP <= 0) Then
            Return (-2)
        End If

        ' Calculate GM
        Dim GM_TMP As Double = Calc_AGA8_GM(X, G, G_STAR)

        If (GM_TMP < 0) Then
            Return (-3)
        End If

        ' Calculate FM
        Dim FM_TMP As Double = Calc_AGA8_FM(X)

        If (FM_TMP < 0) Then
            Return (-3)
        End If

        ' Calculate QM
        Dim QM_TMP As Double = Calc_AGA8_QM(X, Q)
        ' QM is squared before being handed to Set_AGA8_FMN, which therefore receives the square,
        ' not QM itself.
        QM_TMP = QM_TMP ^ 2

        If (QM_TMP < 0) Then
            Return (-4)
        End If

        ' Calculate AGA8 FMN Values

        Dim XFN(58) As Double
        ' XFN, with slots 0 to 58, is filled once from TK and the mixture parameters. It is then
        ' passed unchanged to every Calc_AGA8_Zd call, so all nodes share one temperature.
        Set_AGA8_FMN(TK, UM_TMP, AN, FM_TMP, QM_TMP, GM_TMP, XFN)

        ' Numerical Integration Of The Entropy Residual
        ' =========================================================

        SR = 0

        IT0 = 10000
        ' The step is D/10000, so D must be positive. Every node divides by its own density.
        D_RES = D / IT0

        D_RESS = 0

        For KK = 1 To IT0 - 1

            ' D_RESS runs 0.0005, 0.001 and so on up to 4.9995 for D = 5; D itself is taken as an
            ' endpoint below.
            D_RESS = D_RESS + D_RES

            ' Calculate Z Partial T

            DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, D_RESS, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

            ' Z at each node comes from Calc_AGA8_Zd with the fixed B, KM3 and XFN. Only the
            ' density changes between nodes.
            ZRR = Calc_AGA8_Zd(D_RESS, KM3, B, XFN)

            ' The integrand (Z + T * dZ/dT - 1)/ρ is summed. For an ideal-gas state, Z = 1 and
            ' dZ/dT = 0, so it adds 0.
            SR = SR + ((ZRR + TK * DZDT - 1) / D_RESS)

        Next

        ' Calulate Residual ( S ) = SR_RES_1 At Low Pressure

        D_RESS = 0.0000001

        DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, D_RESS, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

        ZRR = Calc_AGA8_Zd(D_RESS, KM3, B, XFN)

        ' The 1E-7 density again stands in for zero density, where the integrand would be 0/0.
        SR_RES_1 = (((ZRR + TK * DZDT - 1) / D_RESS))

        ' Calulate Residual ( S ) = SR_RES_2 At Pressure

        D_RESS = D

        DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, D_RESS, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

        ZRR = Calc_AGA8_Zd(D_RESS, KM3, B, XFN)

        ' This is the integrand at the solved density D. With SR_RES_1 it forms the endpoint part
        ' of the trapezoid formula.
        SR_RES_2 = (((ZRR + TK * DZDT - 1) / D_RESS))

        ' SR now holds the density integral: (endpoint values + 2 * node sum) * step / 2.
        SR = (SR_RES_1 + SR_RES_2 + (2 * SR)) * D_RES / 2

        ' Calculate Real Gas Entropy Residual ( SR )

        SR = 8.31451 * ((Log(PMPA / (ZF * 0.101325))) + SR)

        ' Calculate Real Gas State Specific Entropy ( S )
        ' ===============================================

        SR = S0 + S_MIX - SR

        ' Adjust MolarMass ( MR ) By Mixture Molecular Weight To Put The Units On A Per kg Basis
        ' =======================================================================================

        S0 = S0 / MR * 1000
        ' S0 and S_MIX are converted here only for the DETAIL1 text. SR was combined from them in
        ' molar units beforehand.
        S_MIX = S_MIX / MR * 1000

        ' SR Is In J/Kg-K

        SR = SR / MR * 1000

        ' Set DETAIL To Include Calculation Details

        DETAIL1 = ""
        ' DETAIL1 is rebuilt from empty on each call, and Calc_AGA10_Therm appends it to its own
        ' detail text.
        DETAIL1 = DETAIL1 & "Ideal Specific Entropy (So) = " & Format(S0, "") & " J/kg-K" & LINEFEED
        DETAIL1 = DETAIL1 & "Specific Entropy Of Mixing (Smix) = " & Format(S_MIX, "") & " J/kg-K" & LINEFEED
        DETAIL1 = DETAIL1 & "Real Gas Specific Entropy (S) = " & Format(SR, "") & " J/kg-K" & LINEFEED & LINEFEED

        ' SR is per kg. For example, 180 J/mol-K with MR = 16.04 gives 11222 J/kg-K.
        Return SR

    End Function

    ' Calculate SOS -- Where: All Data Are Passed Through GP.
    ' ========================================================

    '   ZF - Flowing gas compressibility.
    '   PF - Flowing pressure in psia.
    '   TF - Flowing temperature in °R.
    '  PATM - System Atmospheric Pressure

    Function Calc_AGA_10_03(ByRef PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef PATM As Single, ByRef GP As BASE_PROP, ByRef DETAIL As String, ByRef CK_OK As Short, ByRef verbose As Short) As Double

        ' ZF         = Compressibility Factor
        ' DETAIL     = String Containing Calculation Details
        ' CK_OK      = Non Zero To Check The Calculation Limits

        Dim RES_DEN As Single
        ' Returns the speed of sound for the gas named by GP.PRP at PF and TF, scaled by the VELUS
        ' factor. It reads the composition and reorders it into 21 slots, optionally runs the
        ' range checks, and sets up the parameter arrays. It then solves the density state, builds
        ' Cv and Cp from the Z derivatives, and forms the speed of sound. ZF is ByRef, and for Z
        ' methods other than 11 the caller gets back the recomputed value.
        Dim B, KM3 As Double
        Dim MR_TMP, R, CPHI, RES_DEN_TMP As Single
        Dim IERR As Short
        Dim X1 As String = CStr(True)
        Dim X_NAME1 As String = CStr(True)
        Dim GEN_STR As String = ""

        Dim TK, PMPA As Single
        Dim B1, B2 As Double
        Dim DZDT, D2Z_PDT_CD, DZP_DROE_CD As Double
        Dim MR, CP, CV, CP_0, DMOLARINT, SOS_MS, ISEN_K As Double
        Dim D_RES, DELD, IT1, DZDT_CD, D2ZP_DT2_CD, PB_SO, PF_SO As Double

        ' Declare Point SOS For AGA 10 (2003) Calculations
        ' ================================================

        Dim X(23) As Single
        Dim E(23) As Double, F(23) As Double, G(23) As Double, K(23) As Double, M(23) As Double, Q(23) As Double, S(23) As Double, W(23) As Double
        Dim X_NAME(23) As Single
        Dim E_STAR(23, 23) As Single, G_STAR(23, 23) As Single, K_IJ(23, 23) As Single, U_IJ(23, 23) As Single

        '  Declare Terms Of The 18 Term Function Variables

        Dim AN(58) As Double
        Dim BN(58), CN(58), FN(58), GN(58), KN(58), QN(58), SN(58) As Short
        Dim UN(58) As Single
        Dim WN(58) As Short
        Dim C_STAR(58) As Double

        ' I_0 is the interval count of the Cv density integral used below.
        Dim I, I_0 As Short
        Dim XCOMP As Single

        ' Read Gas Property File

        If (Get_GP(0, GP.PRP, X, MR_TMP, X1, R, X_NAME1, CPHI, IERR, RES_DEN_TMP, 1) = 0) Then
            ' Setting verbose to -1 tells the caller a message was shown. It stays nonzero, so any
            ' later message in the same call still appears.
            If (verbose <> 0) Then
                verbose = -1
                MsgBox("Error Reading Gas Properties File " & GP.PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            ' -1 marks failure. It still passes through the unit factor at END_SUB, so the caller
            ' receives -1 times that factor.
            SOS_MS = -1
        Else
            SOS_MS = 0

            ' Paired with Set_App_Wait(0) at END_SUB. Every exit, including each GoTo, reaches
            ' that reset.
            Set_App_Wait(-1)

            For I = 0 To 23
                ' The limit checks below are written for fractions such as 0.45, so each entry is
                ' divided by 100; a stored 95 becomes 0.95.
                X(I) = X(I) / 100
            Next I

            ' Set X_NAME() For The AGA 8 Component Order

            X_NAME(1) = X(11)
            X_NAME(2) = X(12)
            X_NAME(3) = X(4)
            X_NAME(4) = X(5)
            X_NAME(5) = X(16)
            X_NAME(6) = X(23)
            X_NAME(7) = X(22)
            X_NAME(8) = X(10)
            X_NAME(9) = X(3)
            X_NAME(10) = X(13)
            X_NAME(11) = X(1)
            X_NAME(12) = X(2)
            X_NAME(13) = X(14)
            X_NAME(14) = X(15)
            X_NAME(15) = X(9)
            X_NAME(16) = X(8)
            X_NAME(17) = X(18)
            X_NAME(18) = X(19)
            X_NAME(19) = X(20)
            X_NAME(20) = X(7)
            X_NAME(21) = X(21)

            ' X(6) is folded into slot 4 and X(0) into slot 2, so those inputs are checked and
            ' computed as part of the slot they are added to.
            X_NAME(4) = X_NAME(4) + X(6)
            X_NAME(2) = X_NAME(2) + X(0)

            ' With CK_OK zero, none of the checks run and the calculation continues for any input.
            ' TF - 460 gives degrees F to the nearest degree, so the accepted range -200 to 400
            ' means TF from 260 to 860. The pressure limit of 20000 psia corresponds to 137.9 MPa.
            If (CK_OK <> 0) Then

                '--------------------------------------------------------------------------------
                'PAGE 41 COMPOSITION LIMITS -- WARNS IF COMPOSITION IS OUTSIDE OF THE NORMAL RANGE
                '--------------------------------------------------------------------------------
                ' TEMPERATURE
                '--------------------------------------------------------------------------------

                If ((TF - 460) < -200) Then
                    If (verbose <> 0) Then
                        verbose = -1
                        MsgBox("The Temperature Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    SOS_MS = -1
                    GoTo END_SUB
                ElseIf ((TF - 460) > 400) Then
                    If (verbose <> 0) Then
                        verbose = -1
                        MsgBox("The Temperature Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    SOS_MS = -1
                    GoTo END_SUB
                End If

                '--------------------------------------------------------------------------------
                ' PRESSURE
                '--------------------------------------------------------------------------------

                If (PF > 20000) Then
                    If (verbose <> 0) Then
                        verbose = -1
                        MsgBox("The Pressure Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    SOS_MS = -1
                    GoTo END_SUB
                End If

                '--------------------------------------------------------------------------------
                ' METHANE
                '--------------------------------------------------------------------------------
                GEN_STR = "Methane"
                ' Select Case takes the first matching branch, so 0.45 itself passes. For example,
                ' 0.30 asks whether to continue, and 1.2 stops with an error. With verbose zero,
                ' the warning branches neither ask nor stop; only the error branches end the run.
                Select Case X_NAME(1)
                    Case 0.45F To 1
                    Case Is < 0.45F
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' NITROGEN
                '--------------------------------------------------------------------------------
                GEN_STR = "Nitrogen"
                ' 0.5 exactly matches the first case and passes. 0.6 asks whether to continue,
                ' while a negative value or one above 1 stops.
                Select Case X_NAME(2)
                    Case 0 To 0.5F
                    Case 0.5F To 1
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' CARBON DIOXIDE
                '--------------------------------------------------------------------------------
                GEN_STR = "Carbon Dioxide"
                ' Slot 3 is checked against 0.3 for a silent pass and against 1 as the upper end
                ' of the warning range.
                Select Case X_NAME(3)
                    Case 0 To 0.3F
                    Case 0.3F To 1
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' ETHANE
                '--------------------------------------------------------------------------------

                GEN_STR = "Ethane"
                ' Slot 4 includes the X(6) amount added above, so the 0.1 limit applies to that
                ' sum.
                Select Case X_NAME(4)
                    Case 0 To 0.1F
                    Case 0.1F To 1
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' PROPANE --> AGA 10 (2003) Pg. 41 GPA 2145 (92) Pg. 3 Comp. Ranges For Prop(0.04) Are The Same
                '--------------------------------------------------------------------------------
                GEN_STR = "Propane"
                ' Propane is one of the few checks whose warning range ends below 1. Values above
                ' 0.12 are a hard stop, not a question.
                Select Case X_NAME(5)
                    Case 0 To 0.04F
                    Case 0.04F To 0.12F
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' BUTANE
                '--------------------------------------------------------------------------------

                GEN_STR = "Butane"
                ' Slots 11 and 12 are checked together. For example, 0.004 + 0.008 = 0.012 falls
                ' in the warning range of 0.01 to 0.06.
                Select Case X_NAME(11) + X_NAME(12)
                    Case 0 To 0.01F
                    Case 0.01F To 0.06F
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Values Are Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Values Are Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' PENTANE
                '--------------------------------------------------------------------------------

                GEN_STR = "Pentane"
                ' Slots 13 and 14 are checked as one total, with a silent limit of 0.003 and a
                ' hard limit of 0.04.
                Select Case X_NAME(13) + X_NAME(14)
                    Case 0 To 0.003F
                    Case 0.003F To 0.04F
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Values Are Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Values Are Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' HEXANE+
                '--------------------------------------------------------------------------------
                GEN_STR = "Hexane + "

                ' The Hexane+ total sums slots 15 to 19 and has no hard upper limit.
                ' Anything above 0.002 only asks whether to continue.
                XCOMP = X_NAME(15) + X_NAME(16) + X_NAME(17) + X_NAME(18) + X_NAME(19)
                Select Case (XCOMP)
                    Case 0 To 0.002F
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Values Are Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                End Select

                '--------------------------------------------------------------------------------
                ' HELIUM
                '--------------------------------------------------------------------------------

                GEN_STR = "Helium"
                ' Helium in slot 20 passes silently up to 0.002, asks up to 0.03, and stops above
                ' that.
                Select Case X_NAME(20)
                    Case 0 To 0.002F
                    Case 0.002F To 0.03F
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' HYDROGEN -- AGA 10 (2003) Pg. 41 GPA 2145 (92) Pg. 3 Comp. Ranges For Hydrogen(0.1) Are The Same
                '--------------------------------------------------------------------------------
                GEN_STR = "Hydrogen"
                ' Slot 8 is checked on its own here.
                Select Case X_NAME(8)
                    Case 0 To 0.1F
                    Case 0.1F To 1
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' CARBON MONOXIDE
                '--------------------------------------------------------------------------------
                GEN_STR = "Carbon Monoxide"
                ' Slot 9 has only a pass range, 0 to 0.03, and an error branch; there is no
                ' warning case.
                Select Case X_NAME(9)
                    Case 0 To 0.03F
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' ARGON
                '--------------------------------------------------------------------------------
                GEN_STR = "Argon"
                ' Case 0 passes only an exact zero. Any positive amount up to 0.01 reaches the
                ' second case and asks, so 0.0001 already prompts, and values above 0.01 stop.
                Select Case X_NAME(21)
                    Case 0
                    Case 0 To 0.01F
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' OXYGEN
                '--------------------------------------------------------------------------------
                GEN_STR = "Oxygen"
                ' Like the argon check, only an exact 0 passes silently. Any oxygen up to 0.21
                ' prompts, and more stops.
                Select Case X_NAME(10)
                    Case 0
                    Case 0 To 0.21F
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------
                ' WATER
                '--------------------------------------------------------------------------------

                GEN_STR = "Water"
                ' Slot 6 has no hard limit. Any amount over 0.005 only asks whether to continue.
                Select Case X_NAME(6)
                    Case 0 To 0.005F
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                End Select

                '--------------------------------------------------------------------------------
                ' HYDROGEN SULFIDE
                '--------------------------------------------------------------------------------

                GEN_STR = "Hydrogen Sulfide"
                ' Slot 7 passes silently only up to 0.0002; anything from there to 1 asks.
                Select Case X_NAME(7)
                    Case 0 To 0.0002F
                    Case 0.0002F To 1
                        If (verbose <> 0) Then
                            verbose = -1
                            If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                                SOS_MS = -1
                                GoTo END_SUB
                            End If
                        End If
                    Case Else
                        If (verbose <> 0) Then
                            verbose = -1
                            MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        SOS_MS = -1
                        GoTo END_SUB
                End Select

                '--------------------------------------------------------------------------------

            End If

            ' These three routines fill the local binary, component and state coefficient arrays.
            ' They must run before any derivative call below, because every one of those reads
            ' them.
            Call Set_AGA8_Bin_Parm(E_STAR, G_STAR, K_IJ, U_IJ)
            Call Set_AGA8_Char_Parm(E, F, G, K, M, Q, S, W)
            Call Set_AGA8_State_Parm(AN, BN, CN, FN, GN, KN, QN, SN, UN, WN)

            ' Calculate The Flowing Gas Density

            Select Case GP.Z_METHOD
                ' Z method 11 takes its density from Calc_Density_AGA8. Every other method goes
                ' through Calc_ZF, which also returns ZF.
                Case 11
                    RES_DEN = Calc_Density_AGA8(ZF, PF, TF, GP.PRP)
                Case Else
                    ' The value Calc_ZF returns replaces ZF, and because ZF is ByRef the caller
                    ' sees the new compressibility.
                    ZF = Calc_ZF(GP.Z_METHOD, PF, PATM, GP.PB, GP.TB, _
                    GP.SG, TF, GP.PRP, RES_DEN, 0, 0, 1)
                    ' This exit leaves SOS_MS at 0, not -1, so the function returns 0 for an
                    ' unsupported Z method.
                    If ZF = 0 Then
                        If verbose <> 0 Then
                            verbose = -1
                            MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", _
                                MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        GoTo END_SUB
                    ElseIf ZF < 0 Then
                        If verbose <> 0 Then
                            verbose = -1
                            MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", _
                                MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        ' The run continues with ZF = 1 after an error from Calc_ZF. The density
                        ' is still checked next.
                        ZF = 1
                    End If
            End Select

            ' RES_DEN only gates the calculation here. The density used below is the molar density
            ' solved by Calc_AGA10_Z_Partial_T_1.
            If (RES_DEN <= 0) Then
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("Error Calculating Gas Density.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                SOS_MS = -1
            Else

                ' Calculate AGA 10 (2003)

                TK = (TF / 1.8)
                ' Rankine to Kelvin and psia to MPa. For example, TF = 519.67 gives TK = 288.706,
                ' and PF = 1000 gives PMPA = 6.894757.
                PMPA = (PF * 0.006894757)     '-->< < < To Set PMPA for Total Pressure

                ' Calculate The Partial Bm / Partial T

                B1 = Calc_AGA10_B_Partial_T_1(TK, X_NAME, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)
                ' B1 is computed first because the flagged call below uses it. The -1 makes that
                ' call solve D_RES, B, KM3 and C_STAR, which the B2, second-derivative and dZ/dρ
                ' calls then read, so this order must hold.
                D_RES = -1

                ' Calculate The Partial z / Partial T At Constant Density And Composition ( Sets D_RES, B & KM3 )

                DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, D_RES, B, KM3, X_NAME, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
                ' B2 depends only on TK and composition. It is computed once and passed to every
                ' second-derivative call in the integration.
                B2 = Calc_AGA10_B_Partial_T_2(TK, X_NAME, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)

                ' Calculate The Second Partial Derivative Of Z @ Temperature And Constant Density

                D2Z_PDT_CD = Calc_AGA10_Z_Partial_T_2(PMPA, TK, B2, D_RES, B, KM3, X_NAME, C_STAR, BN, CN, KN, UN)

                ' Calculate The Partial z / Partial Molar Density

                DZP_DROE_CD = Calc_AGA10_Z_Partial_ROE_1(PMPA, TK, D_RES, B, KM3, X_NAME, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

                ' Calculate Molar Mass

                MR = 0
                ' MR is the mole-fraction-weighted molar mass. For example, fractions 0.9 and 0.1
                ' with M values 16.043 and 30.07 give 14.4387 + 3.007 = 17.446.
                For I = 1 To 21
                    MR = MR + (X_NAME(I) * M(I))
                Next I

                ' Calculate The Zero Pressure ( Ideal Gas ) Heat Capacity Cp

                CP_0 = Calc_AGA8_CP_0(TK, X_NAME)

                ' Numerical Integration Of ( T * @2Z / @T2 + 2 * @Z / @T ) / D
                ' =========================================================

                DMOLARINT = 0
                ' This integral uses 100 intervals, while Calc_AGA10_03_Cv uses 10000. The two Cv
                ' values for the same state may therefore differ slightly.
                I_0 = 100
                DELD = D_RES / I_0
                IT1 = 0

                Set_App_Wait(-1)

                ' The loop stops at I_0 - 1, so only the 99 interior nodes are summed. For
                ' example, D_RES = 3 gives a step of 0.03 and nodes 0.03 through 2.97, with both
                ' endpoints evaluated separately below.
                For I = 1 To I_0 - 1
                    IT1 = IT1 + DELD
                    ' Re-Calc DZDT & D2ZP_DT2 At Each Density Section
                    DZDT_CD = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, IT1, B, KM3, X_NAME, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
                    D2ZP_DT2_CD = Calc_AGA10_Z_Partial_T_2(PMPA, TK, B2, IT1, B, KM3, X_NAME, C_STAR, BN, CN, KN, UN)

                    DMOLARINT = DMOLARINT + (((TK * D2ZP_DT2_CD) + (2 * DZDT_CD)) / IT1)
                Next I

                ' CALCULATE FOR PB / S_0

                IT1 = 0.0000001
                ' 1E-7 stands in for zero density, where the integrand (T * d²Z/dT² + 2 * dZ/dT)/ρ
                ' would be 0/0.
                DZDT_CD = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, IT1, B, KM3, X_NAME, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
                D2ZP_DT2_CD = Calc_AGA10_Z_Partial_T_2(PMPA, TK, B2, IT1, B, KM3, X_NAME, C_STAR, BN, CN, KN, UN)

                PB_SO = (((TK * D2ZP_DT2_CD) + (2 * DZDT_CD)) / IT1)

                ' CALCULATE FOR PF / S_F

                DZDT_CD = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, D_RES, B, KM3, X_NAME, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
                D2ZP_DT2_CD = Calc_AGA10_Z_Partial_T_2(PMPA, TK, B2, D_RES, B, KM3, X_NAME, C_STAR, BN, CN, KN, UN)

                ' This is the integrand at the solved density, the upper endpoint of the
                ' trapezoid.
                PF_SO = (((TK * D2ZP_DT2_CD) + (2 * DZDT_CD)) / D_RES)

                ' This is the trapezoid rule: (f(low) + f(high) + 2 * interior sum) * step / 2.
                DMOLARINT = (PB_SO + PF_SO + (2 * DMOLARINT)) * DELD / 2
                ' The next three steps use this value. Cv = Cp0 - R * (1 + T * integral), Cp = Cv
                ' + R * (Z + T * dZ/dT)² / (Z + ρ * dZ/dρ), and the speed is sqrt((Cp/Cv) *
                ' 0.00831451 * TK / MR * (Z + ρ * dZ/dρ)) * 1000 in m/s. For an ideal-gas state
                ' the integral and both derivatives are 0, so Cv = Cp0 - R and Cp = Cp0.
                DMOLARINT = 8.31451 * (1 + (TK * DMOLARINT))

                ' Calculate Real Gas Heat Capacity At Constant Volume Cv ( NASA 8.92 )

                CV = CP_0 - DMOLARINT

                ' Calculate Real Gas Heat Capacity At Constant Pressure Cp ( NASA 8.93 )

                CP = CV + 8.31451 * (ZF + TK * DZDT) ^ 2 / (ZF + D_RES * DZP_DROE_CD)

                ' Calculate The Speed Of Sound

                SOS_MS = ((CP / CV) * 0.00831451 * TK / MR * (ZF + D_RES * DZP_DROE_CD)) ^ 0.5 * 1000

                ' Calculate The Isentropic Exponent

                ISEN_K = SOS_MS ^ 2 * MR / (ZF * 0.00831451 * TK * 1000000.0)

                ' The speed and isentropic exponent are computed just above. For example, Cp/Cv =
                ' 1.3, TK = 288.7, MR = 16.04 and a density term of 1 give sqrt(1.3 * 0.14966) *
                ' 1000 = 441 m/s. Then k = 441² * 16.04 / (1 * 0.00831451 * 288.7 * 1E6) ≈ 1.30.
                DETAIL = "  Molar Density = " & Format(D_RES, "") & " moles/dm^3" & LINEFEED
                DETAIL = DETAIL & "  Molar Mass = " & Format(MR, "") & " kg/kg-mol" & LINEFEED
                DETAIL = DETAIL & "  Compressibility Factor = " & Format(ZF, "") & LINEFEED & LINEFEED
                DETAIL = DETAIL & "  dZ/dT = " & Format(DZDT, "") & LINEFEED
                DETAIL = DETAIL & "  d2Z/dT2 = " & Format(D2Z_PDT_CD, "") & LINEFEED
                DETAIL = DETAIL & "  dZ/dRoe = " & Format(DZP_DROE_CD, "") & LINEFEED
                DETAIL = DETAIL & "  dB/dT = " & Format(B1, "") & LINEFEED
                DETAIL = DETAIL & "  d2B/dT2 = " & Format(B2, "") & LINEFEED & LINEFEED
                ' The heat capacities are divided by MR only for display. The speed-of-sound
                ' formula used the molar values.
                DETAIL = DETAIL & "  Cp0 (Ideal Gas) = " & Format(CP_0 / MR, "") & " kJ/kg-K" & LINEFEED
                DETAIL = DETAIL & "  Cp (Real Gas) = " & Format(CP / MR, "") & " kJ/kg-K" & LINEFEED
                DETAIL = DETAIL & "  Cv (Real Gas) = " & Format(CV / MR, "") & " kJ/kg-K" & LINEFEED & LINEFEED
                DETAIL = DETAIL & "  Specific Heat Ratio (Cp/Cv) = " & Format(CP / CV, "") & LINEFEED
                DETAIL = DETAIL & "  Isentropic Exponent (k) = " & Format(ISEN_K, "") & LINEFEED

            End If
        End If

END_SUB:

        ' Every path, successful or not, ends here. The result in m/s, or -1 or 0 on failure, is
        ' multiplied by the Calc_Fact factor for VELUS.
        Set_App_Wait(0)

        ' Save The Result

        Calc_AGA_10_03 = SOS_MS * Calc_Fact("VELUS", "METRES/SEC", 0)

    End Function

    ' AGA 10 (2003) Heat Capacity Calculation Routine
    ' ===============================================

    ' Calculate AGA 10 (2003) Cv

    Function Calc_AGA10_03_Cv(ByRef PMPA As Single, ByRef TK As Single, ByRef ZF As Single, ByRef X() As Single, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef K_IJ(,) As Single, ByRef U_IJ(,) As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef M() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef AN() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef FN() As Short, ByRef GN() As Short, ByRef KN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef UN() As Single, ByRef WN() As Short, ByRef B1 As Double, ByRef D As Double, ByRef MR As Single, ByRef B As Double, ByRef KM3 As Double, ByRef C_STAR() As Double, ByRef DETAIL1 As String, ByRef DETAIL2 As String) As Double

        ' Returns the real-gas Cv per unit mass as Cp0 - R * (1 + T * integral of (T * d²Z/dT² + 2
        ' * dZ/dT)/ρ), divided by MR. Subtracting R once turns the ideal Cp0 into Cv0. D, B, KM3,
        ' C_STAR and B1 must already hold the solved state from a flagged Calc_AGA10_Z_Partial_T_1
        ' call. ZF, M and DETAIL2 are not read.
        Dim B2 As Double

        ' PMPA  : Pressure In MPa
        '  TK  : Temperature In Degrees Kelvin
        '  ZF  : Compressibility Factor
        ' KM3  : Bstar
        ' X()   : MOLE FRACTION OF COMPONENT I
        '   D   : Molar Density

        ' Calculate The Second Partial Derivative Of B Partial With Respect To Temperature At Constant Density And Composition

        B2 = Calc_AGA10_B_Partial_T_2(TK, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)

        ' CV0 holds Calc_AGA8_CP_0, the ideal-gas Cp. The leading 1 in the R * (1 + ...) term
        ' below is what turns it into an ideal Cv.
        Dim CV0 As Double

        ' Calculate The Zero Pressure ( Ideal Gas ) Heat Capacity Cp

        CV0 = Calc_AGA8_CP_0(TK, X)

        Dim DZDT, DMOLARINT, D2Z_PDT_CD As Double
        Dim I As Short, IT0 As Short, IT1 As Double, ID As Double

        Dim DZDT_0 As Double

        ' Calculate The Molar Density Integral

        ' Numerical Integration
        ' =========================================================

        DMOLARINT = 0

        ' D/10000 is the step, so D must be positive for the node densities and divisions below to
        ' be defined.
        IT0 = 10000
        ID = D / IT0

        IT1 = 0

        ' The matching Set_App_Wait(0) is not in this routine. Calc_AGA10_Therm resets it at its
        ' END_SUB.
        Set_App_Wait(-1)

        ' The interior nodes run from ID up to one step below D, and each is passed to both
        ' Z-derivative routines with the stored B, KM3 and C_STAR.
        For I = 1 To IT0 - 1

            IT1 = IT1 + ID

            DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, IT1, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
            D2Z_PDT_CD = Calc_AGA10_Z_Partial_T_2(PMPA, TK, B2, IT1, B, KM3, X, C_STAR, BN, CN, KN, UN)

            ' The integrand needs dZ/dT and d²Z/dT² at the same node density, so both routines are
            ' called with the same IT1.
            DMOLARINT = DMOLARINT + (((TK * D2Z_PDT_CD) + (2 * DZDT)) / IT1)

        Next I

        ' 1E-7 replaces zero density for the lower endpoint, where the integrand would be 0/0.
        IT1 = 0.0000001

        DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, IT1, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
        D2Z_PDT_CD = Calc_AGA10_Z_Partial_T_2(PMPA, TK, B2, IT1, B, KM3, X, C_STAR, BN, CN, KN, UN)
        DZDT_0 = (((TK * D2Z_PDT_CD) + (2 * DZDT)) / IT1)

        DZDT = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, D, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)
        D2Z_PDT_CD = Calc_AGA10_Z_Partial_T_2(PMPA, TK, B2, D, B, KM3, X, C_STAR, BN, CN, KN, UN)
        Dim DZDT_2D As Double
        DZDT_2D = (((TK * D2Z_PDT_CD) + (2 * DZDT)) / D)

        ' The trapezoid combines the low and high endpoint values with twice the node sum. Here
        ' the node sum holds only the interior nodes.
        DMOLARINT = (DZDT_0 + DZDT_2D + (2 * DMOLARINT)) * ID / 2
        ' For example, TK = 288.7 and an integral of 0.0004 give 8.31451 * (1 + 0.11548) = 9.2747
        ' J/mol-K to subtract from Cp0.
        DMOLARINT = 8.31451 * (1 + TK * DMOLARINT)

        ' Calculate Real Gas Heat Capacity At Constant Volume Cv ( NASA 8.92 )

        Calc_AGA10_03_Cv = CV0 - DMOLARINT
        ' The result is per unit mass. For example, 27.5 / 16.04 = 1.714, which Calc_AGA10_03_Cp
        ' multiplies back by MR.
        Calc_AGA10_03_Cv = Calc_AGA10_03_Cv / MR

        ' DETAIL1 is rebuilt each call, and Calc_AGA10_Therm appends it to its own text.
        DETAIL1 = ""
        DETAIL1 = DETAIL1 & "Cp0 (Ideal Gas) = " & Format(CV0 / MR, "") & " kJ/kg-K" & LINEFEED
        DETAIL1 = DETAIL1 & "Cv (Real Gas) = " & Format(Calc_AGA10_03_Cv, "") & " kJ/kg-K" & LINEFEED

    End Function

    ' Calculate The Specific Heat Capacity At Constant Pressure ( Cp ) In ( kJ/kg-K )
    ' ========================================================

    ' Calculate The Real Gas Heat Capacity At Constant Pressure Cp ( NASA 8.93 )

    Function Calc_AGA10_03_Cp(ByRef PMPA As Single, ByRef TK As Single, ByRef ZF As Single, ByRef CV As Single, ByRef X() As Single, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef K_IJ(,) As Single, ByRef U_IJ(,) As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef M() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef AN() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef FN() As Short, ByRef GN() As Short, ByRef KN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef UN() As Single, ByRef WN() As Short, ByRef B1 As Double, ByRef D As Double, ByRef MR As Single, ByRef B As Double, ByRef KM3 As Double, ByRef C_STAR() As Double, ByRef DETAIL1 As String, ByRef DETAIL2 As String) As Double

        ' PMPA  : Pressure In MPa
        '  TK  : Temperature In Degrees Kelvin
        '  ZF  : Compressibility Factor
        ' KM3  : Bstar
        ' X()   : MOLE FRACTION OF COMPONENT I
        '   D   : Molar Density

        ' Calculate DZDT Partial @ Pressure Constant Density

        D = -1 ' Flag Calculation To Set D(RES) at Initial-Specified Pressure
        ' Setting D to -1 makes the call re-solve D, B, KM3 and C_STAR from PMPA and TK. Because D
        ' is ByRef, the caller's density variable (D_RES in Calc_AGA10_Therm) is overwritten with
        ' the re-solved value. The dZ/dρ call that follows then uses that density.
        Dim DZDT_PB_CD As Double = Calc_AGA10_Z_Partial_T_1(PMPA, TK, B1, D, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

        ' Calculate DZP_DROE_CD (Del Z/Del Roe(Res))
        Dim DZP_DROE_CD As Double = Calc_AGA10_Z_Partial_ROE_1(PMPA, TK, D, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

        ' Calculate The Real Gas Heat Capacity At Constant Pressure Cp ( NASA 8.93 )

        Calc_AGA10_03_Cp = (CV * MR) + (8.31451 * ((ZF + (TK * DZDT_PB_CD)) ^ 2) / (ZF + (D * DZP_DROE_CD)))
        ' CV arrives per kg, so it is multiplied by MR to get back to molar units, the correction
        ' is added, and the sum is divided by MR again. For example, 1.714 * 16.04 = 27.49, and
        ' 8.31451 * 1.0² / 0.85 = 9.78, giving 37.27 / 16.04 = 2.324.
        Calc_AGA10_03_Cp = Calc_AGA10_03_Cp / MR

        DETAIL1 = ""
        ' Both Cp and CV are per kg at this point, so their ratio is the same as the molar ratio.
        DETAIL1 = DETAIL1 & "Cp (Real Gas) = " & Format(Calc_AGA10_03_Cp, "") & " kJ/kg-K" & LINEFEED
        DETAIL1 = DETAIL1 & "Specific Heat Ratio (Cp/Cv) = " & Format(Calc_AGA10_03_Cp / CV, "") & LINEFEED

    End Function

    ' Gas Therm Routine
    ' =================

    Function Calc_AGA10_Therm(ByRef ITEM As Short, ByRef PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef ROE As Single, ByRef PATM As Single, ByRef pp() As Single, ByRef HR As Single, ByRef SR As Single, ByRef CV As Single, ByRef CP As Single, ByRef JT As Single, ByRef DETAIL1 As String, ByRef DETAIL2 As String, ByRef verbose As Short) As Short

        ' ITEM : 1 = Enthalpy, 2 = Entropy, 3 = Cv, 4 = Cp & Cv, 5 = Cp, Cv & Joule-Thomson, 99 = All
        ' --- Returns ITEM If OK, Otherwise A Negative Error Value

        Dim B, KM3 As Double
        ' Computes the properties selected by ITEM and returns them through HR, SR, CV, CP and JT
        ' with their detail text. On success it returns ITEM. It returns -1 when a range check
        ' refuses, and -2 to -5 when enthalpy, entropy, Cv or Cp comes back negative. pp must
        ' already be mole fractions, since the checks compare it directly with limits such as
        ' 0.45. ROE is only displayed, and ZB and PATM are not read.
        Dim BM_1 As Double
        Dim DZDT_CD, MW, TK, PMPA As Single
        Dim D_RES As Double
        Dim CI As Short
        Dim DZDT_CP As Single

        ' Declare Point SOS For AGA 10 (2003) Calculations
        ' ================================================

        Dim E(23) As Double, F(23) As Double, G(23) As Double, K(23) As Double, M(23) As Double, Q(23) As Double, S(23) As Double, W(23) As Double
        Dim X(23) As Single
        Dim E_STAR(23, 23) As Single, G_STAR(23, 23) As Single, K_IJ(23, 23) As Single, U_IJ(23, 23) As Single
        Dim AN(58) As Double
        Dim BN(58), CN(58), FN(58), GN(58), KN(58), QN(58), SN(58) As Short
        Dim UN(58) As Single
        Dim WN(58) As Short
        Dim C_STAR(58) As Double
        Dim DTL_1 As String = ""
        Dim DTL_2 As String = ""
        Dim GEN_STR As String = ""
        Dim RESULT As Single = 0
        Dim CALC_H As Short = 0
        Dim CALC_S As Short = 0
        Dim CALC_CP As Short = 0
        Dim CALC_CV As Short = 0
        Dim CALC_JT As Short = 0
        Dim XCOMP As Single

        ' The return value starts at 0 and is set to ITEM only after every requested property
        ' succeeds.
        Calc_AGA10_Therm = 0
        SR = 0

        ' Paired with Set_App_Wait(0) at END_SUB, which every exit path reaches.
        Set_App_Wait(-1)

        '  Set The Component Order From The Passed Composition

        X(1) = pp(11)
        X(2) = pp(12)
        X(3) = pp(4)
        X(4) = pp(5)
        X(5) = pp(16)
        X(6) = pp(23)
        X(7) = pp(22)
        X(8) = pp(10)
        X(9) = pp(3)
        X(10) = pp(13)
        X(11) = pp(1)
        X(12) = pp(2)
        X(13) = pp(14)
        X(14) = pp(15)
        X(15) = pp(9)
        X(16) = pp(8)
        X(17) = pp(18)
        X(18) = pp(19)
        X(19) = pp(20)
        X(20) = pp(7)
        X(21) = pp(21)
        ' pp(6) is folded into slot 4 and pp(0) into slot 2 before the checks, so their limits
        ' apply to the sums.
        X(4) = X(4) + pp(6)
        X(2) = X(2) + pp(0)

        '--------------------------------------------------------------------------------
        ' TEMPERATURE
        '--------------------------------------------------------------------------------

        If ((TF - 460) < -200) Then
            If (verbose <> 0) Then
                verbose = -1
                MsgBox("The Temperature Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            Calc_AGA10_Therm = -1
            GoTo END_SUB
        ElseIf ((TF - 460) > 400) Then
            If (verbose <> 0) Then
                verbose = -1
                MsgBox("The Temperature Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            Calc_AGA10_Therm = -1
            GoTo END_SUB
        End If

        '--------------------------------------------------------------------------------
        ' PRESSURE
        '--------------------------------------------------------------------------------
        If (PF > 20000) Then
            If (verbose <> 0) Then
                verbose = -1
                MsgBox("The Pressure Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            Calc_AGA10_Therm = -1
            GoTo END_SUB
        End If

        '--------------------------------------------------------------------------------
        ' METHANE
        '--------------------------------------------------------------------------------
        GEN_STR = "Methane"
        ' The ranges and branch behaviour match the checks in Calc_AGA_10_03. Warnings only stop
        ' the run when verbose is nonzero and the answer is not Yes.
        Select Case X(1)
            Case 0.45F To 1
            Case Is < 0.45F
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' NITROGEN
        '--------------------------------------------------------------------------------
        GEN_STR = "Nitrogen"
        Select Case X(2)
            Case 0 To 0.5F
            Case 0.5F To 1
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' CARBON DIOXIDE
        '--------------------------------------------------------------------------------
        GEN_STR = "Carbon Dioxide"
        Select Case X(3)
            Case 0 To 0.3F
            Case 0.3F To 1
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' ETHANE
        '--------------------------------------------------------------------------------

        GEN_STR = "Ethane"
        Select Case X(4)
            Case 0 To 0.1F
            Case 0.1F To 1
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' PROPANE --> AGA 10 (2003) Pg. 41 GPA 2145 (92) Pg. 3 Comp. Ranges For Prop(0.04) Are The Same
        '--------------------------------------------------------------------------------
        GEN_STR = "Propane"
        Select Case X(5)
            Case 0 To 0.04F
            Case 0.04F To 0.12F
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' BUTANE
        '--------------------------------------------------------------------------------

        GEN_STR = "Butane"
        Select Case X(11) + X(12)
            Case 0 To 0.01F
            Case 0.01F To 0.06F
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Values Are Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Values Are Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' PENTANE
        '--------------------------------------------------------------------------------

        GEN_STR = "Pentane"
        Select Case X(13) + X(14)
            Case 0 To 0.003F
            Case 0.003F To 0.04F
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Values Are Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Values Are Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' HEXANE+
        '--------------------------------------------------------------------------------
        GEN_STR = "Hexane + "

        ' The Hexane+ total covers slots 15 to 19 and never causes a hard stop.
        XCOMP = X(15) + X(16) + X(17) + X(18) + X(19)
        Select Case (XCOMP)
            Case 0 To 0.002F
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Values Are Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
        End Select

        '--------------------------------------------------------------------------------
        ' HELIUM
        '--------------------------------------------------------------------------------

        GEN_STR = "Helium"
        Select Case X(20)
            Case 0 To 0.002F
            Case 0.002F To 0.03F
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' HYDROGEN -- AGA 10 (2003) Pg. 41 GPA 2145 (92) Pg. 3 Comp. Ranges For Hydrogen(0.1) Are The Same
        '--------------------------------------------------------------------------------
        GEN_STR = "Hydrogen"
        Select Case X(8)
            Case 0 To 0.1F
            Case 0.1F To 1
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' CARBON MONOXIDE
        '--------------------------------------------------------------------------------
        GEN_STR = "Carbon Monoxide"
        Select Case X(9)
            Case 0 To 0.03F
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' ARGON
        '--------------------------------------------------------------------------------
        GEN_STR = "Argon"
        ' Only an exact 0 passes silently. Any positive argon up to 0.01 prompts, and more stops.
        Select Case X(21)
            Case 0
            Case 0 To 0.01F
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' OXYGEN
        '--------------------------------------------------------------------------------
        GEN_STR = "Oxygen"
        ' As with argon, any nonzero oxygen up to 0.21 prompts and anything above stops.
        Select Case X(10)
            Case 0
            Case 0 To 0.21F
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------
        ' WATER
        '--------------------------------------------------------------------------------

        GEN_STR = "Water"
        Select Case X(6)
            Case 0 To 0.005F
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
        End Select

        '--------------------------------------------------------------------------------
        ' HYDROGEN SULFIDE
        '--------------------------------------------------------------------------------

        GEN_STR = "Hydrogen Sulfide"
        Select Case X(7)
            Case 0 To 0.0002F
            Case 0.0002F To 1
                If (verbose <> 0) Then
                    verbose = -1
                    If (MsgBox("The " & GEN_STR & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                        Calc_AGA10_Therm = -1
                        GoTo END_SUB
                    End If
                End If
            Case Else
                If (verbose <> 0) Then
                    verbose = -1
                    MsgBox("The " & GEN_STR & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_AGA10_Therm = -1
                GoTo END_SUB
        End Select

        '--------------------------------------------------------------------------------

        Call Set_AGA8_Bin_Parm(E_STAR, G_STAR, K_IJ, U_IJ)
        Call Set_AGA8_Char_Parm(E, F, G, K, M, Q, S, W)
        Call Set_AGA8_State_Parm(AN, BN, CN, FN, GN, KN, QN, SN, UN, WN)

        Set_App_Wait(-1)

        ' For example, TF = 519.67 °R gives 288.706 K, and PF = 1000 psia gives 6.894757 MPa.
        TK = TF / 1.8
        PMPA = (PF * 0.006894757)     '-->< < < To Set PMPA for Total Pressure

        ' Calculate The Partial Bm / Partial T

        BM_1 = Calc_AGA10_B_Partial_T_1(TK, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)
        ' -1 makes the next call solve D_RES, B, KM3 and C_STAR at PMPA and TK. The property
        ' routines called later all take these as their state.
        D_RES = -1

        ' Calculate The Partial z / Partial T At Constant Density And Composition ( Sets D_RES, B & KM3 )

        DZDT_CD = Calc_AGA10_Z_Partial_T_1(PMPA, TK, BM_1, D_RES, B, KM3, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, C_STAR, K_IJ, U_IJ, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

        ' Calculate Molar Mass

        MW = 0
        ' MW is passed as MR to every property routine, each of which divides its molar result by
        ' it.
        For CI = 1 To 21
            MW = MW + (X(CI) * M(CI))
        Next CI

        DETAIL1 = ""
        DETAIL2 = ""

        ' An ITEM outside these cases sets no flags. All four property routines are then skipped,
        ' but dZ/dT at constant pressure is still computed and the function still returns ITEM.
        Select Case ITEM
            Case 1
                CALC_H = 1
            Case 2
                CALC_S = 1
            Case 3
                CALC_CV = 1
            Case 4
                CALC_CP = 1
                CALC_CV = 1
            Case 5
                CALC_CP = 1
                CALC_CV = 1
                CALC_JT = 1
            Case 99
                CALC_H = 1
                CALC_S = 1
                CALC_CP = 1
                CALC_CV = 1
                CALC_JT = 1
        End Select

        ' Calculate Specific Enthalpy

        If (CALC_H <> 0) Then
            ' A negative enthalpy returns -2 and skips the remaining properties. Outputs already
            ' written through ByRef are kept.
            RESULT = Calc_AGA10_03_Enthalpy(PMPA, TK, ZF, X, E_STAR, G_STAR, K_IJ, U_IJ, E, F, G, K, M, Q, S, W, AN, BN, CN, FN, GN, KN, QN, SN, UN, WN, BM_1, D_RES, MW, B, KM3, C_STAR, DTL_1, DTL_2)
            If (RESULT < 0) Then
                Calc_AGA10_Therm = -2
                GoTo END_SUB
            End If
            HR = RESULT
            DETAIL1 = DETAIL1 & DTL_1
            DETAIL2 = DETAIL2 & DTL_2
        End If

        ' Calculate Specific Entropy

        If (CALC_S <> 0) Then
            ' The entropy routine's own error codes are negative too, so they also end up as -3
            ' here.
            RESULT = Calc_AGA10_03_Entropy(PMPA, TK, ZF, X, E_STAR, G_STAR, K_IJ, U_IJ, E, F, G, K, M, Q, S, W, AN, BN, CN, FN, GN, KN, QN, SN, UN, WN, BM_1, D_RES, MW, B, KM3, C_STAR, DTL_1, DTL_2)
            If (RESULT < 0) Then
                Calc_AGA10_Therm = -3
                GoTo END_SUB
            End If
            SR = RESULT
            DETAIL1 = DETAIL1 & DTL_1
            DETAIL2 = DETAIL2 & DTL_2
        End If

        ' Calculate Cv

        If (CALC_CV <> 0) Then
            ' Cv must run before Cp, because the CV it writes through ByRef is an input to
            ' Calc_AGA10_03_Cp. ITEM values 4, 5 and 99 always set both flags, so the order holds.
            RESULT = Calc_AGA10_03_Cv(PMPA, TK, ZF, X, E_STAR, G_STAR, K_IJ, U_IJ, E, F, G, K, M, Q, S, W, AN, BN, CN, FN, GN, KN, QN, SN, UN, WN, BM_1, D_RES, MW, B, KM3, C_STAR, DTL_1, DTL_2)
            If (RESULT < 0) Then
                Calc_AGA10_Therm = -4
                GoTo END_SUB
            End If
            CV = RESULT
            DETAIL1 = DETAIL1 & DTL_1
            DETAIL2 = DETAIL2 & DTL_2
        End If

        ' Calculate Cp

        If (CALC_CP <> 0) Then
            ' This call re-solves D_RES, B, KM3 and C_STAR through its -1 density flag before
            ' Calc_MI_DZDT reads them.
            RESULT = Calc_AGA10_03_Cp(PMPA, TK, ZF, CV, X, E_STAR, G_STAR, K_IJ, U_IJ, E, F, G, K, M, Q, S, W, AN, BN, CN, FN, GN, KN, QN, SN, UN, WN, BM_1, D_RES, MW, B, KM3, C_STAR, DTL_1, DTL_2)
            If (RESULT < 0) Then
                Calc_AGA10_Therm = -5
                GoTo END_SUB
            End If
            CP = RESULT
            DETAIL1 = DETAIL1 & DTL_1
            DETAIL2 = DETAIL2 & DTL_2
        End If

        ' Calculate dZ/dT At Constant Pressure

        DZDT_CP = Calc_MI_DZDT(PMPA, TK, D_RES, B, KM3, ZF, X, E, F, G, K, Q, S, W, C_STAR, E_STAR, G_STAR, AN, BN, CN, FN, GN, KN, QN, SN, WN, UN)

        ' Calculate The Joule-Thomson Coefficient

        If (CALC_JT <> 0) Then JT = 0.00831451 * TK ^ 2 / PMPA * DZDT_CP / (CP * MW) * 1000

        ' JT, computed just above when CALC_JT is set, is 0.00831451 * TK² / PMPA * (dZ/dT at
        ' constant P) / (CP * MW) * 1000. For example, TK = 288.7, PMPA = 6.894757, a derivative
        ' of 0.0015, CP = 2.3 and MW = 16.04 give 100.51 * 0.0015 / 36.892 * 1000 = 4.087 K/MPa.
        DETAIL2 = DETAIL2 & "Molar Density = " & Format(D_RES, "") & " moles/dm^3" & LINEFEED
        DETAIL2 = DETAIL2 & "Molecular Weight = " & Format(MW, "") & " g/mol" & LINEFEED
        DETAIL2 = DETAIL2 & "Density At Conditions = " & Format(ROE, "") & " Lbm/cf" & LINEFEED
        DETAIL2 = DETAIL2 & "Compressibility Factor = " & Format(ZF, "") & LINEFEED
        DETAIL2 = DETAIL2 & "dZ/dT Constant Density = " & Format(DZDT_CD, "") & LINEFEED
        DETAIL2 = DETAIL2 & "dZ/dT Constant Pressure = " & Format(DZDT_CP, "") & LINEFEED

        ' JT is computed for ITEM 5 as well, but it is added to the text only for 99.
        If (ITEM = 99) Then
            DETAIL2 = DETAIL2 & "Joule-Thomson Coefficient = " & Format(JT, "0.000") & " K/MPa" & LINEFEED
            ' Multiplying by 1.8 converts K to °F and by 0.006894757 converts per MPa to per psi,
            ' so 4.087 K/MPa becomes 0.0507 °F/psi.
            DETAIL2 = DETAIL2 & "Joule-Thomson Coefficient = " & Format(JT * 1.8 * 0.006894757, "0.000") & " F/Psi" & LINEFEED
        End If

        ' ITEM is returned only when every requested property finished without a negative result.
        Calc_AGA10_Therm = ITEM

END_SUB:

        ' Resets the wait state set at entry, on success and on every GoTo exit.
        Set_App_Wait(0)

    End Function

    ' Calculate dZ/dT At Constant Pressure
    Function Calc_MI_DZDT(ByRef PMPA As Single, ByRef TK As Single, ByRef D As Double, ByRef B As Double, ByRef KM3 As Double, ByRef ZF As Single, ByRef X() As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef C_STAR() As Double, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef AN() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef FN() As Short, ByRef GN() As Short, ByRef KN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef WN() As Short, ByRef UN() As Single) As Double

        ' Calculate The Reduced Density ( DD = KM3 * D )
        ' =============================================================================
        Dim KM As Double = KM3
        ' Returns dZ/dT at constant pressure as a quotient of density and temperature derivatives
        ' of the equation of state, with Z2DZDT = R * (T * Z)². C_STAR is ByRef and is scaled in
        ' place by TK^-UN, so after this call it no longer holds plain coefficients and a second
        ' call would scale it again. Calc_AGA10_Therm calls it last for that reason. KM is only a
        ' copy of KM3.
        Dim DD As Double
        ' The reduced density is the same as in the other routines. D must be the solved molar
        ' density.
        DD = D * KM3
        Dim N As Short
        Dim SUM_0, SUM_1, SUM_2, SUM_3, TERM As Double

        ' Z2DZDT = R * ( T * Z ) ^ 2 With R = 0.00831451 MPa (dm3 / mol-K)

        Dim Z2DZDT As Double = 0.00831451 * (TK * ZF) ^ 2

        ' Apply The Temperature Dependence To The C_STAR Coefficients

        For N = 13 To 58

            ' Every later sum here reads C_STAR with the temperature factor already applied,
            ' unlike the other routines, which apply TK^-UN themselves.
            C_STAR(N) = C_STAR(N) * TK ^ -(UN(N))

        Next N

        SUM_0 = 0

        For N = 13 To 18

            SUM_0 = SUM_0 + C_STAR(N)

        Next N

        ' SUM_0 is B minus KM times the temperature-scaled terms 13 to 18, the same combination
        ' Calc_AGA10_Z_Partial_ROE_1 forms as B/KM3 - SUM_0 there.
        SUM_0 = B - KM * SUM_0

        ' Calculate The Partial ( D * Z ) / Partial D

        SUM_2 = 0

        For N = 13 To 58

            ' TERM * Exp(-CN * DD^KN) is the exact density derivative of (BN - CN * KN * DD^KN) *
            ' DD^BN * Exp(-CN * DD^KN). Expanding the product rule gives DD^(BN-1) * (BN² - CN *
            ' KN * (2 * BN + KN - CN * KN * DD^KN) * DD^KN).
            TERM = ((BN(N) ^ 2) - ((CN(N)) * (KN(N)) * (2 * BN(N) + KN(N) - ((CN(N)) * (KN(N)) * (DD ^ KN(N)))) * (DD ^ KN(N)))) * (DD ^ (BN(N) - 1))
            SUM_2 = SUM_2 + (C_STAR(N) * TERM * Exp(-(CN(N)) * (DD ^ KN(N))))

        Next N

        ' SUM_2 is KM times the derivative sum plus the virial part SUM_0. It enters both the
        ' numerator and the denominator of the final quotient.
        SUM_2 = KM * SUM_2 + SUM_0

        ' Calculate The Density Dependent Temperature Term

        SUM_1 = 0

        For N = 13 To 58

            ' TERM here is the undifferentiated expression, the same one Calc_AGA10_Z_Partial_T_1
            ' uses for its SUM_1.
            TERM = (BN(N) - ((CN(N)) * (KN(N)) * (DD ^ KN(N)))) * (DD ^ BN(N)) * Exp(-(CN(N)) * (DD ^ KN(N)))
            SUM_1 = SUM_1 - (UN(N) * C_STAR(N) * TERM)

        Next N

        ' Dividing by TK completes the temperature derivative: d/dT of c * TK^-u is -u/TK times
        ' the already scaled c * TK^-u.
        SUM_1 = SUM_1 / TK

        ' Calculate The Partial B / Partial T

        Dim I As Short, J As Short
        Dim PIPB, QIQB, E_STAR_IJ, G_STAR_IJ, F1 As Double
        Dim XIXJ As Single
        Dim DZP_DT_CD As Double

        DZP_DT_CD = 0

        ' This loop reproduces the pair sums of Calc_AGA10_B_Partial_T_1. DZP_DT_CD ends equal to
        ' that function's dBm/dT for the same inputs, so the two must be kept in step.
        For N = 1 To 18

            PIPB = 0

            For I = 1 To 21

                QIQB = 0

                For J = I To 21

                    E_STAR_IJ = (E_STAR(I, J)) * (E(I) * E(J)) ^ 0.5
                    G_STAR_IJ = (G_STAR(I, J)) * (G(I) + G(J)) / 2
                    XIXJ = X(I) * X(J)
                    If (I <> J) Then XIXJ = 2 * XIXJ

                    F1 = (G_STAR_IJ + 1 - GN(N)) ^ GN(N) * (Q(I) * Q(J) + 1 - QN(N)) ^ QN(N) * ((F(I) ^ 0.5 * F(J) ^ 0.5) + 1 - FN(N)) ^ FN(N) * (S(I) * S(J) + 1 - SN(N)) ^ SN(N) * (W(I) * W(J) + 1 - WN(N)) ^ WN(N)

                    QIQB = QIQB + (XIXJ * (E_STAR_IJ ^ UN(N)) * (K(I) * K(J)) ^ 1.5 * F1)

                Next J

                PIPB = PIPB + QIQB

            Next I

            ' Subtracting gives the negative sign of d/dT of TK^-u, just as the negation at the
            ' end of Calc_AGA10_B_Partial_T_1 does.
            DZP_DT_CD = DZP_DT_CD - (AN(N) * UN(N) * TK ^ (-UN(N) - 1) * PIPB)

        Next N

        SUM_3 = 0

        For N = 13 To 18

            SUM_3 = SUM_3 - (UN(N) * C_STAR(N))

        Next N

        SUM_3 = SUM_3 / TK
        ' SUM_3 combines the temperature derivative of terms 13 to 18 with dBm/dT divided by KM,
        ' matching how SUM_0 combines B with those terms.
        SUM_3 = SUM_3 - (DZP_DT_CD / KM)

        ' For a state where B, dBm/dT and every C_STAR are zero, all four sums are 0 and the
        ' result is 0 / Z2DZDT = 0. So only the non-ideal terms make dZ/dT at constant pressure
        ' nonzero.
        Calc_MI_DZDT = ((Z2DZDT * SUM_1) - (PMPA * ZF * ((TK * KM * SUM_3) + SUM_2))) / ((Z2DZDT + (PMPA * TK * SUM_2)))

    End Function

End Module
