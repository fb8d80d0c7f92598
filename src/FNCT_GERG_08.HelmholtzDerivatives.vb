Partial Module FNCT_GERG_08

#Region "Terms Variables"

#Region "Non Associating Parameters"

#End Region

#Region "Polynomial Coefficients"

#End Region


#Region "Departure Functions"

#End Region

#Region "Reducing Parameters"

#End Region

#End Region


#Region "Residual Part"

#Region "Values"

    ''' <summary>
    ''' Sums X(I) times each component's residual Helmholtz value, over all 21 components. Each
    ''' component gets its own split between polynomial and exponential terms.
    ''' </summary>
    Private Function Calc_AlphaR0(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        Dim I As Short
        Dim K_P As Short
        Dim K_E As Short

        Dim Partial_Alpha As Double = 0

        For I = 1 To 21

            ' K_P is the number of polynomial terms and K_E the number of exponential terms for
            ' component I. For example, I=15 uses terms 1 to 5 as polynomial and 6 to 14 as
            ' exponential. This table is repeated in every residual sum here and must be kept
            ' identical in all of them.
            Select Case I

                Case 1 To 2, 4
                    K_P = 6 : K_E = 18
                Case 5 To 14, 16, 17, 19, 21
                    K_P = 6 : K_E = 6
                Case 3
                    K_P = 4 : K_E = 18
                Case 15
                    K_P = 5 : K_E = 9
                Case 18
                    K_P = 7 : K_E = 9
                Case 20
                    K_P = 4 : K_E = 8

            End Select
            Partial_Alpha = Partial_Alpha + Convert.ToDouble(X(I)) * Calc_AlphaRI(DELTA, TAU, I, K_P, K_E)
        Next I

        Return Partial_Alpha

    End Function

#End Region

#Region "Derivates Delta"

    Private Function Calc_Delta_AlphaR(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        Dim I As Short
        Dim J As Short
        Dim K_P As Short
        Dim K_E As Short
        Dim Partial_Alpha As Double = 0

        For I = 1 To 6
            For J = I + 1 To 15

                ' Resetting on every pass is needed because the inner Select sets values only for
                ' listed pairs. Without the reset, an unlisted pair would inherit the previous
                ' pair's counts.
                K_P = 10 : K_E = 0

                Select Case I

                    Case 1

                        Select Case J
                            Case 2 : K_P = 2 : K_E = 7
                            Case 3 : K_P = 3 : K_E = 3
                            Case 4 : K_P = 2 : K_E = 10
                            Case 5 : K_P = 5 : K_E = 4
                            Case 6 To 7 : K_P = 10 : K_E = 0
                            Case 15 : K_P = 4 : K_E = 0
                        End Select

                    Case 2

                        Select Case J
                            Case 3 : K_P = 2 : K_E = 4
                            Case 4 : K_P = 3 : K_E = 3
                        End Select

                End Select

                ' A pair with either mole fraction zero, or with F_IJ zero, adds nothing whatever
                ' the helper returns.
                Partial_Alpha = Partial_Alpha + Convert.ToDouble(X(I) * X(J) * F_IJ(I, J)) * Calc_AlphaRIJ(DELTA, TAU, I, J, K_P, K_E)

            Next

        Next

        Return Partial_Alpha

    End Function

#End Region

#Region "Reducing Parameters"

    ''' <summary>
    ''' Returns the sum of X(I)^2/D_C(I) plus pair terms. For a pure component i (X(i)=1, all others
    ''' 0), every pair term has X(I)*X(J)=0, so the result is exactly 1/D_C(i).
    ''' </summary>
    Private Function Calc_Reducing_D(ByRef X() As Decimal) As Double

        Dim I, J As Short

        Dim T1 As Double
        Dim T2 As Double

        T1 = 0 : T2 = 0

        For I = 1 To 21
            T1 = T1 + (Convert.ToDouble(X(I)) ^ 2) / Convert.ToDouble(D_C(I))
        Next

        For I = 1 To 21 - 1
            For J = I + 1 To 21
                ' Pairs with both fractions zero are skipped. Otherwise the denominator
                ' B_V^2*X(I)+X(J) would be 0, and 0/0 would turn the whole sum into NaN.
                If X(I) <> 0 Or X(J) <> 0 Then
                    ' The last factor combines the inverse cube roots of the two D_C values and
                    ' cubes them over 8. When both D_C values are equal, it reduces to 1/D_C.
                    T2 = T2 + 2 * Convert.ToDouble(X(I)) * Convert.ToDouble(X(J)) * Convert.ToDouble(B_V(I, J)) * Convert.ToDouble(G_V(I, J)) * Convert.ToDouble(X(I) + X(J)) / (Convert.ToDouble(B_V(I, J)) ^ 2 * Convert.ToDouble(X(I)) + Convert.ToDouble(X(J))) * (1 / Convert.ToDouble(D_C(I)) ^ (1 / 3) + 1 / Convert.ToDouble(D_C(J)) ^ (1 / 3)) ^ 3 / 8
                End If
            Next
        Next

        Return T1 + T2

    End Function

    ''' <summary>
    ''' Same pattern as Calc_Reducing_D but without the reciprocals. For a pure component i the
    ''' result is T_C(i), since every cross term carries X(I)*X(J)=0.
    ''' </summary>
    Private Function Calc_Reducing_T(ByRef X() As Decimal) As Double

        Dim I, J As Short

        Dim T1 As Double
        Dim T2 As Double

        T1 = 0 : T2 = 0

        For I = 1 To 21
            T1 = T1 + (Convert.ToDouble(X(I)) ^ 2) * (Convert.ToDouble(T_C(I)))
        Next

        For I = 1 To 21 - 1
            For J = I + 1 To 21
                ' Skipping pairs where both fractions are zero avoids the 0/0 that the denominator
                ' would otherwise produce.
                If X(I) <> 0 Or X(J) <> 0 Then
                    ' Uses the geometric mean of the two T_C values. With equal T_C values it
                    ' contributes T_C times the blended B_T/G_T factor.
                    T2 = T2 + 2 * Convert.ToDouble(X(I)) * Convert.ToDouble(X(J)) * Convert.ToDouble(B_T(I, J)) * Convert.ToDouble(G_T(I, J)) * Convert.ToDouble(X(I) + X(J)) / (Convert.ToDouble(B_T(I, J)) ^ 2 * Convert.ToDouble(X(I)) + Convert.ToDouble(X(J))) * Convert.ToDouble(T_C(I) * T_C(J)) ^ 0.5
                End If
            Next
        Next

        Return T1 + T2

    End Function

#End Region

#End Region

#Region "INTERFACE"

    ''' <summary>
    ''' Multiplies R*T by the combined ideal-plus-residual tau derivative. 8.314472 is the molar gas
    ''' constant in J/(mol·K).
    ''' </summary>
    Private Function Calc_GERG_08_Energy(ByRef T As Double, ByRef X() As Decimal, ByRef DELTA As Double, ByRef TAU As Double) As Double

        'Espressione OK 20081215 @@
        Dim Partial_Alpha_T As Double
        Dim FRTOTAL As Double

        Partial_Alpha_T = Calc_Alpha_Tau_1st(T, X, DELTA, TAU)

        FRTOTAL = 8.314472 * T * Partial_Alpha_T

        Return FRTOTAL

    End Function

    ''' <summary>
    ''' Result is R*T*(1 + residual delta derivative + combined tau derivative). With all residual
    ''' terms zero it becomes R*T*(1 + ideal tau derivative).
    ''' </summary>
    Private Function Calc_GERG_08_Enthalpy(ByRef T As Double, ByRef X() As Decimal, ByRef DELTA As Double, ByRef TAU As Double, ByRef LITTLED As Double) As Double

        'Espressione OK 20081215 @@
        Dim Partial_Alpha_Delta As Double
        Dim Partial_Alpha_T As Double
        Dim HRTOTAL As Double

        Partial_Alpha_Delta = Calc_AlphaR_Delta_1st(DELTA, TAU, X)
        Partial_Alpha_T = Calc_Alpha_Tau_1st(T, X, DELTA, TAU)

        HRTOTAL = 8.314472 * T * (1 + Partial_Alpha_Delta + Partial_Alpha_T)

        Return HRTOTAL

    End Function

    ''' <summary>
    ''' Subtracts the value returned by Calc_GERG_08_Helmholtz from the combined tau derivative and
    ''' scales the difference by R. No T factor is applied here, unlike the energy and enthalpy
    ''' results.
    ''' </summary>
    Private Function Calc_GERG_08_Entropy(ByRef T As Double, ByRef X() As Decimal, ByRef DELTA As Double, ByRef TAU As Double, ByRef LITTLED As Double) As Double

        'Espressione OK 20081215 @@
        Dim PARTIAL_ALPHA_T As Double
        Dim PARTIAL_ALPHA_R As Double
        Dim SRTOTAL As Double

        PARTIAL_ALPHA_T = Calc_Alpha_Tau_1st(T, X, DELTA, TAU)
        PARTIAL_ALPHA_R = Calc_GERG_08_Helmholtz(DELTA, TAU, T, LITTLED, X)

        SRTOTAL = 8.314472 * (PARTIAL_ALPHA_T - PARTIAL_ALPHA_R)

        Return SRTOTAL

    End Function

    ''' <summary>
    ''' Result is R*T*(1 + residual delta derivative + the Helmholtz value), reusing the same two
    ''' helpers as Calc_GERG_08_Entropy and Calc_GERG_08_Enthalpy.
    ''' </summary>
    Private Function Calc_GERG_08_Gibbs(ByRef T As Double, ByRef X() As Decimal, ByRef DELTA As Double, ByRef TAU As Double, ByRef LITTLED As Double) As Double

        'Espressione OK 20081215 @@
        Dim PARTIAL_ALPHA_R As Double
        Dim PARTIAL_ALPHA_DELTA As Double
        Dim GRTOTAL As Double

        PARTIAL_ALPHA_R = Calc_GERG_08_Helmholtz(DELTA, TAU, T, LITTLED, X)
        PARTIAL_ALPHA_DELTA = Calc_AlphaR_Delta_1st(DELTA, TAU, X)

        GRTOTAL = 8.314472 * T * (1 + PARTIAL_ALPHA_DELTA + PARTIAL_ALPHA_R)

        Return GRTOTAL

    End Function

    ''' <summary>
    ''' Result is -R times the combined second tau derivative. That derivative reads the module
    ''' fields DELTA and TAU, not arguments.
    ''' </summary>
    Private Function Calc_GERG_08_Cv(ByRef T As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim PARTIAL_ALPHA_2nd As Double
        Dim Cv As Double

        PARTIAL_ALPHA_2nd = Calc_Alpha_Tau_2nd(T, X)

        Cv = 8.314472 * (-1 * PARTIAL_ALPHA_2nd)

        Return Cv

    End Function

    ''' <summary>
    ''' Has no DELTA or TAU parameters, so Calc_Alpha1 and Calc_Alpha2 here receive the module
    ''' fields. Those fields must match the state being evaluated.
    ''' </summary>
    Private Function Calc_GERG_08_Cp(ByRef T As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim PARTIAL_ALPHA_2nd As Double
        Dim PARTIAL_ALPHA_1 As Double
        Dim PARTIAL_ALPHA_2 As Double

        PARTIAL_ALPHA_2nd = Calc_Alpha_Tau_2nd(T, X)
        PARTIAL_ALPHA_1 = Calc_Alpha1(DELTA, TAU, X)
        PARTIAL_ALPHA_2 = Calc_Alpha2(DELTA, TAU, X)

        ' With all residual terms zero, Alpha1 and Alpha2 are both 1. The extra term is then
        ' exactly 1, and Cp equals Cv plus R.
        Calc_GERG_08_Cp = 8.314472 * (-1 * PARTIAL_ALPHA_2nd + PARTIAL_ALPHA_2 ^ 2 / PARTIAL_ALPHA_1)

    End Function

    ''' <summary>
    ''' The Cp call inside uses the module DELTA and TAU, while Alpha1 and Alpha2 use this
    ''' function's arguments. Callers must keep the two equal for the parts to describe the same
    ''' state.
    ''' </summary>
    Private Function Calc_GERG_08_Joule_Thomson(ByRef T As Double, ByRef X() As Decimal, ByRef DELTA As Double, ByRef TAU As Double, ByRef LITTLED As Double) As Double

        'Espressione OK 20081215 @@
        Dim Joule_Thomson As Double
        Dim Cp As Double
        Dim Alpha_1 As Double
        Dim Alpha_2 As Double

        Cp = Calc_GERG_08_Cp(T, X)
        Alpha_1 = Calc_Alpha1(DELTA, TAU, X)
        Alpha_2 = Calc_Alpha2(DELTA, TAU, X)

        ' When Alpha2 equals Alpha1 the coefficient is zero. This is always the case with zero
        ' residual terms, where both values are 1.
        Joule_Thomson = (Alpha_2 / Alpha_1 - 1) / Cp

        ' Scales by 1000 and divides by LITTLED, so LITTLED must be nonzero.
        Joule_Thomson = 1000 * Joule_Thomson / LITTLED

        Return Joule_Thomson

    End Function

#End Region

#Region "Sub Functions"

    ''' <summary>
    ''' Adds the ideal-gas and residual first tau derivatives. The ideal part depends on T, the
    ''' residual part on DELTA and TAU.
    ''' </summary>
    Private Function Calc_Alpha_Tau_1st(ByRef T As Double, ByRef X() As Decimal, ByRef DELTA As Double, ByRef TAU As Double) As Double

        'Espressione OK 20081215 @@
        Dim PARTIAL_ALPHA_0_T As Double
        Dim PARTIAL_ALPHA_R_T As Double

        PARTIAL_ALPHA_0_T = Calc_Alpha0_Tau_1st(T, X)
        PARTIAL_ALPHA_R_T = Calc_AlphaR_Tau_1st(DELTA, TAU, X)

        Calc_Alpha_Tau_1st = PARTIAL_ALPHA_0_T + PARTIAL_ALPHA_R_T

    End Function

    ''' <summary>
    ''' The residual part is evaluated at the module fields DELTA and TAU, since this function takes
    ''' only T and X.
    ''' </summary>
    Private Function Calc_Alpha_Tau_2nd(ByRef T As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim PARTIAL_ALPHA_0_T As Double
        Dim PARTIAL_ALPHA_R_T As Double

        PARTIAL_ALPHA_0_T = Calc_Alpha0_Tau_2nd(T, X)
        PARTIAL_ALPHA_R_T = Calc_AlphaR_Tau_2nd(DELTA, TAU, X)

        Calc_Alpha_Tau_2nd = PARTIAL_ALPHA_0_T + PARTIAL_ALPHA_R_T

    End Function

    ''' <summary>
    ''' Combines the first and second residual delta derivatives as 1 + 2*first + second. It is used
    ''' as the divisor in both Cp and the Joule-Thomson coefficient.
    ''' </summary>
    Private Function Calc_Alpha1(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim PARTIAL_ALPHA_R As Double
        Dim PARTIAL_ALPHA_R_2 As Double

        PARTIAL_ALPHA_R = Calc_AlphaR_Delta_1st(DELTA, TAU, X)
        PARTIAL_ALPHA_R_2 = Calc_AlphaR_Delta_2nd(DELTA, TAU, X)

        Calc_Alpha1 = 1 + 2 * PARTIAL_ALPHA_R + PARTIAL_ALPHA_R_2

    End Function

    ''' <summary>
    ''' Combines the first residual delta derivative and the mixed delta-tau derivative as 1 + first
    ''' - mixed.
    ''' </summary>
    Private Function Calc_Alpha2(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim PARTIAL_ALPHA_R As Double
        Dim PARTIAL_ALPHA_R_T_DELTA As Double

        PARTIAL_ALPHA_R = Calc_AlphaR_Delta_1st(DELTA, TAU, X)
        PARTIAL_ALPHA_R_T_DELTA = Calc_Mixed_AlphaR_Delta_Tau(DELTA, TAU, X)

        Calc_Alpha2 = 1 + PARTIAL_ALPHA_R - PARTIAL_ALPHA_R_T_DELTA

    End Function

#End Region

#Region "IDEAL GAS PART"

    ''' <summary>
    ''' For each present component, builds two accumulators from the hyperbolic terms. T1 holds the
    ''' Arg/TanH(Arg) terms from THETA_4 and THETA_6, and T2 holds the Arg*TanH(Arg) terms from
    ''' THETA_5 and THETA_7.
    ''' </summary>
    Friend Function Calc_Alpha0_Tau_1st(ByRef T As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim Arg1, Arg2 As Double
        Dim I As Short
        Dim Sommatoria As Double = 0
        Dim T1, T2 As Double

        For I = 1 To 21

            T1 = 0 : T2 = 0

            ' Absent components are skipped, so their THETA and N_IK0 entries are never read.
            If X(I) <> 0 Then

                ' Skipping a zero THETA keeps Arg1 from being zero, where Arg1/TanH(Arg1) would be
                ' undefined.
                If THETA_4(I) <> 0 Then
                    Arg1 = Convert.ToDouble(THETA_4(I)) / T
                    Arg2 = FNCT_CALC.TanH(Arg1)
                    T1 = Convert.ToDouble(N_IK0(I, 4)) * (Arg1 / Arg2)
                End If

                If THETA_5(I) <> 0 Then
                    Arg1 = Convert.ToDouble(THETA_5(I)) / T
                    Arg2 = FNCT_CALC.TanH(Arg1)
                    T2 = Convert.ToDouble(N_IK0(I, 5)) * Arg1 * Arg2
                End If

                If THETA_6(I) <> 0 Then
                    Arg1 = Convert.ToDouble(THETA_6(I)) / T
                    Arg2 = FNCT_CALC.TanH(Arg1)
                    T1 = T1 + Convert.ToDouble(N_IK0(I, 6)) * (Arg1 / Arg2)
                End If

                If THETA_7(I) <> 0 Then
                    Arg1 = Convert.ToDouble(THETA_7(I)) / T
                    Arg2 = FNCT_CALC.TanH(Arg1)
                    T2 = T2 + Convert.ToDouble(N_IK0(I, 7)) * Arg1 * Arg2
                End If

                ' The fixed Decimal factor multiplies each mole fraction here and in
                ' Calc_Alpha0_Tau_2nd, so the two must stay in step. The N_IK0(I,2)/T term is
                ' added unscaled by that factor.
                Sommatoria = Sommatoria + Convert.ToDouble(X(I) * 1.0000045703443345530540003021D) * (Convert.ToDouble(N_IK0(I, 3)) - 1 + T1 - T2) + Convert.ToDouble(X(I) * N_IK0(I, 2)) / T

            End If

        Next

        Calc_Alpha0_Tau_1st = Sommatoria

    End Function

    ''' <summary>
    ''' Negative sum over present components of the scaled mole fraction times (N_IK0(I,3) - 1 + T1
    ''' + T2). Here both hyperbolic groups are added, unlike the first derivative where T2 is
    ''' subtracted.
    ''' </summary>
    Friend Function Calc_Alpha0_Tau_2nd(ByRef T As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim I As Short

        Dim Sommatoria As Double = 0
        Dim Arg As Double
        Dim T1, T2 As Double

        For I = 1 To 21

            T1 = 0 : T2 = 0

            If X(I) <> 0 Then

                If THETA_4(I) <> 0 Then
                    Arg = Convert.ToDouble(THETA_4(I)) / T
                    ' The THETA_4 and THETA_6 terms use (Arg/SinH)^2. A zero THETA is skipped,
                    ' which also avoids a zero SinH divisor.
                    T1 = Convert.ToDouble(N_IK0(I, 4)) * (Arg / FNCT_CALC.SinH(Arg)) ^ 2
                End If

                If THETA_5(I) <> 0 Then
                    Arg = Convert.ToDouble(THETA_5(I)) / T
                    ' The THETA_5 and THETA_7 terms use (Arg/CosH)^2.
                    T2 = Convert.ToDouble(N_IK0(I, 5)) * (Arg / FNCT_CALC.CosH(Arg)) ^ 2
                End If

                If THETA_6(I) <> 0 Then
                    Arg = Convert.ToDouble(THETA_6(I)) / T
                    T1 = T1 + Convert.ToDouble(N_IK0(I, 6)) * (Arg / FNCT_CALC.SinH(Arg)) ^ 2
                End If

                If THETA_7(I) <> 0 Then
                    Arg = Convert.ToDouble(THETA_7(I)) / T
                    T2 = T2 + Convert.ToDouble(N_IK0(I, 7)) * (Arg / FNCT_CALC.CosH(Arg)) ^ 2
                End If

                Sommatoria = Sommatoria - Convert.ToDouble(X(I) * 1.0000045703443345530540003021D) * (Convert.ToDouble(N_IK0(I, 3)) - 1 + T1 + T2)

            End If

        Next

        Calc_Alpha0_Tau_2nd = Sommatoria

    End Function

#End Region

#Region "Derivates Delta"

    ''' <summary>
    ''' Same component and pair structure as Calc_AlphaR0, but it calls the first delta-derivative
    ''' helpers. The result is the per-component sum plus the pair departure sum.
    ''' </summary>
    Private Function Calc_AlphaR_Delta_1st(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim I As Short
        Dim J As Short

        Dim K_P As Short
        Dim K_E As Short

        Dim PARTIAL_ALPHA_R As Double = 0
        Dim PARTIAL_ALPHA_R_RESIDUAL As Double = 0

        For I = 1 To 21

            Select Case I

                Case 1 To 2, 4
                    K_P = 6 : K_E = 18
                Case 5 To 14, 16, 17, 19, 21
                    K_P = 6 : K_E = 6
                Case 3
                    K_P = 4 : K_E = 18
                Case 15
                    K_P = 5 : K_E = 9
                Case 18
                    K_P = 7 : K_E = 9
                Case 20
                    K_P = 4 : K_E = 8

            End Select
            PARTIAL_ALPHA_R = PARTIAL_ALPHA_R + Convert.ToDouble(X(I)) * Calc_Partial_AlphaRI_Delta_1st(DELTA, TAU, I, K_P, K_E)
        Next I

        For I = 1 To 6
            For J = I + 1 To 15

                ' Reset per pair so that unlisted pairs fall back to 10 and 0 rather than the
                ' previous pair's counts. The pair table must match the other residual sums.
                K_P = 10 : K_E = 0

                Select Case I

                    Case 1

                        Select Case J

                            Case 2 : K_P = 2 : K_E = 7
                            Case 3 : K_P = 3 : K_E = 3
                            Case 4 : K_P = 2 : K_E = 10
                            Case 5 : K_P = 5 : K_E = 4
                            Case 15 : K_P = 4 : K_E = 0

                        End Select

                    Case 2

                        Select Case J

                            Case 3 : K_P = 2 : K_E = 4
                            Case 4 : K_P = 3 : K_E = 3

                        End Select

                End Select

                PARTIAL_ALPHA_R_RESIDUAL = PARTIAL_ALPHA_R_RESIDUAL + Convert.ToDouble(X(I) * X(J) * F_IJ(I, J)) * Calc_Partial_AlphaRIJ_Delta_1st(DELTA, TAU, I, J, K_P, K_E)

            Next

        Next

        Calc_AlphaR_Delta_1st = PARTIAL_ALPHA_R + PARTIAL_ALPHA_R_RESIDUAL

    End Function

    ''' <summary>
    ''' Same structure as Calc_AlphaR_Delta_1st, using the second delta-derivative helpers.
    ''' Calc_Alpha1 combines the two.
    ''' </summary>
    Private Function Calc_AlphaR_Delta_2nd(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim I As Short
        Dim J As Short

        Dim K_P As Short
        Dim K_E As Short

        Dim PARTIAL_ALPHA_R As Double = 0
        Dim PARTIAL_ALPHA_R_RESIDUAL As Double = 0

        For I = 1 To 21

            Select Case I

                Case 1 To 2, 4
                    K_P = 6 : K_E = 18
                Case 5 To 14, 16, 17, 19, 21
                    K_P = 6 : K_E = 6
                Case 3
                    K_P = 4 : K_E = 18
                Case 15
                    K_P = 5 : K_E = 9
                Case 18
                    K_P = 7 : K_E = 9
                Case 20
                    K_P = 4 : K_E = 8

            End Select

            PARTIAL_ALPHA_R = PARTIAL_ALPHA_R + Convert.ToDouble(X(I)) * Calc_Partial_AlphaRI_Delta_2nd(DELTA, TAU, I, K_P, K_E)

        Next I

        For I = 1 To 6
            For J = I + 1 To 15

                K_P = 10 : K_E = 0

                Select Case I

                    Case 1

                        Select Case J

                            Case 2 : K_P = 2 : K_E = 7
                            Case 3 : K_P = 3 : K_E = 3
                            Case 4 : K_P = 2 : K_E = 10
                            Case 5 : K_P = 5 : K_E = 4
                            Case 15 : K_P = 4 : K_E = 0

                        End Select

                    Case 2

                        Select Case J

                            Case 3 : K_P = 2 : K_E = 4
                            Case 4 : K_P = 3 : K_E = 3

                        End Select

                End Select

                PARTIAL_ALPHA_R_RESIDUAL = PARTIAL_ALPHA_R_RESIDUAL + Convert.ToDouble(X(I) * X(J) * F_IJ(I, J)) * Calc_Partial_AlphaRIJ_Delta_2nd(DELTA, TAU, I, J, K_P, K_E)

            Next

        Next

        Calc_AlphaR_Delta_2nd = PARTIAL_ALPHA_R + PARTIAL_ALPHA_R_RESIDUAL

    End Function

    ''' <summary>
    ''' Same structure again, using the mixed delta-tau helpers. Its result enters only Calc_Alpha2,
    ''' where it is subtracted.
    ''' </summary>
    Private Function Calc_Mixed_AlphaR_Delta_Tau(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim I As Short
        Dim J As Short

        Dim K_P As Short
        Dim K_E As Short

        Dim PARTIAL_ALPHA_R As Double = 0
        Dim PARTIAL_ALPHA_R_RESIDUAL As Double = 0

        For I = 1 To 21

            Select Case I

                Case 1 To 2, 4
                    K_P = 6 : K_E = 18
                Case 5 To 14, 16, 17, 19, 21
                    K_P = 6 : K_E = 6
                Case 3
                    K_P = 4 : K_E = 18
                Case 15
                    K_P = 5 : K_E = 9
                Case 18
                    K_P = 7 : K_E = 9
                Case 20
                    K_P = 4 : K_E = 8

            End Select

            PARTIAL_ALPHA_R = PARTIAL_ALPHA_R + Convert.ToDouble(X(I)) * Calc_Mixed_AlphaRI_Delta_Tau(DELTA, TAU, I, K_P, K_E)

        Next I

        For I = 1 To 6
            For J = I + 1 To 15

                K_P = 10 : K_E = 0

                Select Case I

                    Case 1

                        Select Case J

                            Case 2 : K_P = 2 : K_E = 7
                            Case 3 : K_P = 3 : K_E = 3
                            Case 4 : K_P = 2 : K_E = 10
                            Case 5 : K_P = 5 : K_E = 4
                            Case 15 : K_P = 4 : K_E = 0

                        End Select

                    Case 2

                        Select Case J

                            Case 3 : K_P = 2 : K_E = 4
                            Case 4 : K_P = 3 : K_E = 3

                        End Select

                End Select

                PARTIAL_ALPHA_R_RESIDUAL = PARTIAL_ALPHA_R_RESIDUAL + Convert.ToDouble(X(I) * X(J) * F_IJ(I, J)) * Calc_Mixed_AlphaRIJ_Delta_Tau(DELTA, TAU, I, J, K_P, K_E)

            Next

        Next

        Calc_Mixed_AlphaR_Delta_Tau = PARTIAL_ALPHA_R + PARTIAL_ALPHA_R_RESIDUAL

    End Function

#End Region

#Region "Derivates Tau"

    ''' <summary>
    ''' Residual first tau derivative, summed component by component and then over weighted pairs.
    ''' Calc_Alpha_Tau_1st adds the ideal part to it.
    ''' </summary>
    Private Function Calc_AlphaR_Tau_1st(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim I As Short
        Dim J As Short

        Dim PARTIAL_ALPHA_R As Double = 0
        Dim PARTIAL_ALPHA_R_RESIDUAL As Double = 0

        Dim K_P As Short
        Dim K_E As Short

        For I = 1 To 21

            Select Case I

                Case 1 To 2, 4
                    K_P = 6 : K_E = 18
                Case 5 To 14, 16, 17, 19, 21
                    K_P = 6 : K_E = 6
                Case 3
                    K_P = 4 : K_E = 18
                Case 15
                    K_P = 5 : K_E = 9
                Case 18
                    K_P = 7 : K_E = 9
                Case 20
                    K_P = 4 : K_E = 8

            End Select

            PARTIAL_ALPHA_R = PARTIAL_ALPHA_R + Convert.ToDouble(X(I)) * Calc_Partial_AlphaRI_Tau_1st(DELTA, TAU, I, K_P, K_E)

        Next I

        For I = 1 To 6
            For J = I + 1 To 15

                K_P = 10 : K_E = 0

                Select Case I

                    Case 1

                        Select Case J

                            Case 2 : K_P = 2 : K_E = 7
                            Case 3 : K_P = 3 : K_E = 3
                            Case 4 : K_P = 2 : K_E = 10
                            Case 5 : K_P = 5 : K_E = 4
                            Case 15 : K_P = 4 : K_E = 0

                        End Select

                    Case 2

                        Select Case J

                            Case 3 : K_P = 2 : K_E = 4
                            Case 4 : K_P = 3 : K_E = 3

                        End Select

                End Select

                PARTIAL_ALPHA_R_RESIDUAL = PARTIAL_ALPHA_R_RESIDUAL + Convert.ToDouble(X(I) * X(J) * F_IJ(I, J)) * Calc_Partial_AlphaRIJ_Tau_1st(DELTA, TAU, I, J, K_P, K_E)

            Next

        Next

        Return PARTIAL_ALPHA_R + PARTIAL_ALPHA_R_RESIDUAL

    End Function

    ''' <summary>
    ''' Residual second tau derivative with the same two sums. Callers pass the module fields DELTA
    ''' and TAU to it through Calc_Alpha_Tau_2nd.
    ''' </summary>
    Private Function Calc_AlphaR_Tau_2nd(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        'Espressione OK 20081215 @@
        Dim I As Short
        Dim J As Short

        Dim PARTIAL_ALPHA_R As Double = 0
        Dim PARTIAL_ALPHA_R_RESIDUAL As Double = 0

        Dim K_P As Short
        Dim K_E As Short

        For I = 1 To 21

            Select Case I

                Case 1 To 2, 4
                    K_P = 6 : K_E = 18
                Case 5 To 14, 16, 17, 19, 21
                    K_P = 6 : K_E = 6
                Case 3
                    K_P = 4 : K_E = 18
                Case 15
                    K_P = 5 : K_E = 9
                Case 18
                    K_P = 7 : K_E = 9
                Case 20
                    K_P = 4 : K_E = 8

            End Select

            PARTIAL_ALPHA_R = PARTIAL_ALPHA_R + Convert.ToDouble(X(I)) * Calc_Partial_AlphaRI_Tau_2nd(DELTA, TAU, I, K_P, K_E)

        Next I

        For I = 1 To 6
            For J = I + 1 To 15

                K_P = 10 : K_E = 0

                Select Case I

                    Case 1

                        Select Case J

                            Case 2 : K_P = 2 : K_E = 7
                            Case 3 : K_P = 3 : K_E = 3
                            Case 4 : K_P = 2 : K_E = 10
                            Case 5 : K_P = 5 : K_E = 4
                            Case 15 : K_P = 4 : K_E = 0

                        End Select

                    Case 2

                        Select Case J

                            Case 3 : K_P = 2 : K_E = 4
                            Case 4 : K_P = 3 : K_E = 3

                        End Select

                End Select

                PARTIAL_ALPHA_R_RESIDUAL = PARTIAL_ALPHA_R_RESIDUAL + Convert.ToDouble(X(I) * X(J) * F_IJ(I, J)) * Calc_Partial_AlphaRIJ_Tau_2nd(DELTA, TAU, I, J, K_P, K_E)

            Next

        Next

        Return PARTIAL_ALPHA_R + PARTIAL_ALPHA_R_RESIDUAL

    End Function

#End Region

#Region "Partial Functions"

    ''' <summary>
    ''' Polynomial term N*DELTA^D*TAU^T.
    ''' </summary>
    Private Function Calc_ZetaIK(ByRef DELTA As Double, ByRef TAU As Double, ByRef N_IK As Double, ByRef T_IK As Double, ByRef D_IK As Double) As Double

        'Espressione OK 20081215 @@
        Calc_ZetaIK = N_IK * DELTA ^ D_IK * TAU ^ T_IK

    End Function

    ''' <summary>
    ''' Exponential term, the polynomial form multiplied by exp(-DELTA^C). It decays toward zero as
    ''' DELTA grows when C is positive.
    ''' </summary>
    Private Function Calc_PsiIK(ByRef DELTA As Double, ByRef TAU As Double, ByRef N_IK As Double, ByRef T_IK As Double, ByRef D_IK As Double, ByRef C_IK As Double) As Double

        'Espressione OK 20081215 @@
        Calc_PsiIK = N_IK * DELTA ^ D_IK * TAU ^ T_IK * Math.Exp(-1 * DELTA ^ C_IK)

    End Function

    ''' <summary>
    ''' Sums the polynomial terms 1 to K_P and the exponential terms K_P+1 to K_P+K_E for component
    ''' I. For I=3 (K_P=4, K_E=18), terms 1 to 4 are polynomial and terms 5 to 22 are exponential.
    ''' </summary>
    Private Function Calc_AlphaRI(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        'Espressione OK 20081215 @@
        Dim PsiIK As Double
        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        ' Despite its name, this is the index of the last exponential term, not a count.
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0
        Dim ZetaTUI As Double

        For K = 1 To K_P
            ZetaTUI = Calc_ZetaIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K))
            SOMMATORIA_1 = SOMMATORIA_1 + ZetaTUI
        Next

        For K = K_P_1 To K_E_1
            PsiIK = Calc_PsiIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K), C_IK(I, K))
            SOMMATORIA_0 = SOMMATORIA_0 + PsiIK
        Next

        Dim Alpha_T As Double = SOMMATORIA_1 + SOMMATORIA_0
        Calc_AlphaRI = Alpha_T

    End Function

    ''' <summary>
    ''' Sums the binary departure function of pair I, J: the polynomial terms 1 to K_P and the
    ''' exponential terms K_P+1 to K_P+K_E. Each exponential term is the polynomial form multiplied
    ''' by exp(-ETA*(DELTA-EPS)^2 - BTA*(DELTA-GMA)). Pair (1, 15) has K_E=0, so only its four
    ''' polynomial terms count.
    ''' </summary>
    Private Function Calc_AlphaRIJ(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef J As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K)) * Math.Exp(-ETA(I, J, K) * (DELTA - EPS(I, J, K)) ^ 2 - BTA(I, J, K) * (DELTA - GMA(I, J, K)))
        Next

        Calc_AlphaRIJ = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' DELTA times the first delta derivative of Calc_AlphaRI. A polynomial term is multiplied by
    ''' D, an exponential term by (D - C*DELTA^C).
    ''' </summary>
    Private Function Calc_Partial_AlphaRI_Delta_1st(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + D_IK(I, K) * Calc_ZetaIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + (D_IK(I, K) - C_IK(I, K) * DELTA ^ C_IK(I, K)) * Calc_PsiIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K), C_IK(I, K))
        Next

        Calc_Partial_AlphaRI_Delta_1st = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' DELTA^2 times the second delta derivative of Calc_AlphaRI. A polynomial term is multiplied
    ''' by D*(D-1), an exponential term by (D - C*DELTA^C)*(D - 1 - C*DELTA^C) - C^2*DELTA^C.
    ''' </summary>
    Private Function Calc_Partial_AlphaRI_Delta_2nd(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short
        Dim DELTA_C As Double

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + D_IK(I, K) * (D_IK(I, K) - 1) * Calc_ZetaIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K))
        Next

        For K = K_P_1 To K_E_1
            DELTA_C = C_IK(I, K) * DELTA ^ C_IK(I, K)
            SOMMATORIA_0 = SOMMATORIA_0 + ((D_IK(I, K) - DELTA_C) * (D_IK(I, K) - 1 - DELTA_C) - C_IK(I, K) * DELTA_C) * Calc_PsiIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K), C_IK(I, K))
        Next

        Calc_Partial_AlphaRI_Delta_2nd = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' TAU times the first tau derivative of Calc_AlphaRI. Every term, polynomial or exponential,
    ''' is multiplied by its T exponent.
    ''' </summary>
    Private Function Calc_Partial_AlphaRI_Tau_1st(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + T_IK(I, K) * Calc_ZetaIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + T_IK(I, K) * Calc_PsiIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K), C_IK(I, K))
        Next

        Calc_Partial_AlphaRI_Tau_1st = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' TAU^2 times the second tau derivative of Calc_AlphaRI. Every term is multiplied by T*(T-1).
    ''' </summary>
    Private Function Calc_Partial_AlphaRI_Tau_2nd(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + T_IK(I, K) * (T_IK(I, K) - 1) * Calc_ZetaIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + T_IK(I, K) * (T_IK(I, K) - 1) * Calc_PsiIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K), C_IK(I, K))
        Next

        Calc_Partial_AlphaRI_Tau_2nd = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' DELTA*TAU times the mixed derivative of Calc_AlphaRI: the delta factor of
    ''' Calc_Partial_AlphaRI_Delta_1st times the T exponent.
    ''' </summary>
    Private Function Calc_Mixed_AlphaRI_Delta_Tau(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + D_IK(I, K) * T_IK(I, K) * Calc_ZetaIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + (D_IK(I, K) - C_IK(I, K) * DELTA ^ C_IK(I, K)) * T_IK(I, K) * Calc_PsiIK(DELTA, TAU, N_IK(I, K), T_IK(I, K), D_IK(I, K), C_IK(I, K))
        Next

        Calc_Mixed_AlphaRI_Delta_Tau = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' DELTA times the first delta derivative of Calc_AlphaRIJ. A polynomial term is multiplied by
    ''' D, an exponential term by D - 2*ETA*DELTA*(DELTA-EPS) - BTA*DELTA.
    ''' </summary>
    Private Function Calc_Partial_AlphaRIJ_Delta_1st(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef J As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + D_IJK(I, J, K) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + (D_IJK(I, J, K) - 2 * ETA(I, J, K) * DELTA * (DELTA - EPS(I, J, K)) - BTA(I, J, K) * DELTA) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K)) * Math.Exp(-ETA(I, J, K) * (DELTA - EPS(I, J, K)) ^ 2 - BTA(I, J, K) * (DELTA - GMA(I, J, K)))
        Next

        Calc_Partial_AlphaRIJ_Delta_1st = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' DELTA^2 times the second delta derivative of Calc_AlphaRIJ. A polynomial term is multiplied
    ''' by D*(D-1), an exponential term by the square of its Delta_1st factor less D and
    ''' 2*ETA*DELTA^2.
    ''' </summary>
    Private Function Calc_Partial_AlphaRIJ_Delta_2nd(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef J As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short
        Dim DELTA_F As Double

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + D_IJK(I, J, K) * (D_IJK(I, J, K) - 1) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K))
        Next

        For K = K_P_1 To K_E_1
            DELTA_F = D_IJK(I, J, K) - 2 * ETA(I, J, K) * DELTA * (DELTA - EPS(I, J, K)) - BTA(I, J, K) * DELTA
            SOMMATORIA_0 = SOMMATORIA_0 + (DELTA_F ^ 2 - D_IJK(I, J, K) - 2 * ETA(I, J, K) * DELTA ^ 2) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K)) * Math.Exp(-ETA(I, J, K) * (DELTA - EPS(I, J, K)) ^ 2 - BTA(I, J, K) * (DELTA - GMA(I, J, K)))
        Next

        Calc_Partial_AlphaRIJ_Delta_2nd = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' TAU times the first tau derivative of Calc_AlphaRIJ. Every term is multiplied by its T
    ''' exponent.
    ''' </summary>
    Private Function Calc_Partial_AlphaRIJ_Tau_1st(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef J As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + T_IJK(I, J, K) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + T_IJK(I, J, K) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K)) * Math.Exp(-ETA(I, J, K) * (DELTA - EPS(I, J, K)) ^ 2 - BTA(I, J, K) * (DELTA - GMA(I, J, K)))
        Next

        Calc_Partial_AlphaRIJ_Tau_1st = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' TAU^2 times the second tau derivative of Calc_AlphaRIJ. Every term is multiplied by
    ''' T*(T-1).
    ''' </summary>
    Private Function Calc_Partial_AlphaRIJ_Tau_2nd(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef J As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + T_IJK(I, J, K) * (T_IJK(I, J, K) - 1) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + T_IJK(I, J, K) * (T_IJK(I, J, K) - 1) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K)) * Math.Exp(-ETA(I, J, K) * (DELTA - EPS(I, J, K)) ^ 2 - BTA(I, J, K) * (DELTA - GMA(I, J, K)))
        Next

        Calc_Partial_AlphaRIJ_Tau_2nd = SOMMATORIA_1 + SOMMATORIA_0

    End Function

    ''' <summary>
    ''' DELTA*TAU times the mixed derivative of Calc_AlphaRIJ: the delta factor of
    ''' Calc_Partial_AlphaRIJ_Delta_1st times the T exponent.
    ''' </summary>
    Private Function Calc_Mixed_AlphaRIJ_Delta_Tau(ByRef DELTA As Double, ByRef TAU As Double, ByRef I As Short, ByRef J As Short, ByRef K_P As Short, ByRef K_E As Short) As Double

        Dim K As Short

        Dim K_P_1 As Short = K_P + 1
        Dim K_E_1 As Short = K_P + K_E

        Dim SOMMATORIA_0 As Double = 0
        Dim SOMMATORIA_1 As Double = 0

        For K = 1 To K_P
            SOMMATORIA_1 = SOMMATORIA_1 + D_IJK(I, J, K) * T_IJK(I, J, K) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K))
        Next

        For K = K_P_1 To K_E_1
            SOMMATORIA_0 = SOMMATORIA_0 + (D_IJK(I, J, K) - 2 * ETA(I, J, K) * DELTA * (DELTA - EPS(I, J, K)) - BTA(I, J, K) * DELTA) * T_IJK(I, J, K) * Calc_ZetaIK(DELTA, TAU, N_IJK(I, J, K), T_IJK(I, J, K), D_IJK(I, J, K)) * Math.Exp(-ETA(I, J, K) * (DELTA - EPS(I, J, K)) ^ 2 - BTA(I, J, K) * (DELTA - GMA(I, J, K)))
        Next

        Calc_Mixed_AlphaRIJ_Delta_Tau = SOMMATORIA_1 + SOMMATORIA_0

    End Function

#End Region

End Module
