Module FNCT_AGA8_17G
    ' Working Mole Fractions Of The Equivalent Hydrocarbon, Nitrogen And Carbon Dioxide
    Private X_N2 As Decimal
    ''' <summary>
    ''' X_N2, X_CO2 and X_CH are working mole fractions shared by every routine in the module.
    ''' Calc_AGA_8_17_Gross loads them from the analysis, and methods 1 and 2 read them. Method 1
    ''' also rewrites them, because they are passed to it by reference. Calc_AGA8_17_Gross_Bmix and
    ''' Calc_AGA8_17_Gross_Cmix read them directly, so they must hold the intended fractions before
    ''' either mixture routine runs, and they keep their values between calls.
    ''' </summary>
    Private X_CO2 As Decimal
    Private X_CH As Decimal
    ' Molar Masses And Equivalent Hydrocarbon Constants
    Private Const M_N2 As Decimal = 28.0135D
    Private Const M_CO2 As Decimal = 44.01D
    ''' <summary>
    ''' G1 and G2 define a straight line linking the equivalent hydrocarbon's molar mass to its
    ''' molar heating value: M_CH = G1 + G2 * H_CH. Method 1 substitutes it into the mass balance to
    ''' solve for the hydrocarbon fraction. Methods 2 and 3 invert it as H_CH = (M_CH - G1) / G2.
    ''' </summary>
    Private Const G1 As Decimal = -2.709328D
    Private Const G2 As Decimal = 0.021062199D
    Private Const M_REF As Decimal = 28.9625D
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA8_17_Gross_0
    '*   PURPOSE     :  Calculate The Equivalent Hydrocarbon Heating Value And The Molar Mass From The Gas Composition.
    '******************************************************************************************************************************************
    Public Function Calc_AGA8_17_Gross_0(ByRef X() As Decimal, ByRef M As Double, ByRef X_CH As Decimal) As Double
        ' Builds two weighted sums over components 1 to 21. Component heating values divided by
        ' the hydrocarbon fraction give the molar heating value of one mole of equivalent
        ' hydrocarbon, which is returned as F. Component molar masses give the mixture molar mass,
        ' returned through M. X must hold fractions at indexes 1 to 21 in the same order as the
        ' two tables, and X_CH must be nonzero.
        Dim I As Short
        Dim HN_SUM As Double = 0
        ' Arrays declared with 21 as the upper bound run from index 0 to 21. Index 0 is never
        ' filled or read, so both tables line up with the 1-based component order of X.
        Dim HN(21) As Decimal
        Dim MW(21) As Decimal
        '   GET THE COMPONENT HEATING VALUES AND MOLAR MASSES
        Set_HN_Values(HN)
        ' Fills MW with molar masses in the same component order as HN and X. The lookup for these
        ' masses lives in FNCT_AGA8_17D.
        FNCT_AGA8_17D.Set_M_Values_08_94(MW)
        ' M is passed by reference and accumulates in the loop, so it is cleared first; otherwise
        ' a molar mass left over from the caller would be added to.
        M = 0
        For I = 1 To 21
            ' Each term is divided by X_CH, the hydrocarbon share passed in by the caller, which
            ' rescales the total to one mole of equivalent hydrocarbon. Example: a gas of 0.98
            ' methane and 0.02 nitrogen with X_CH = 0.98 gives 0.98 * 890.63 / 0.98 = 890.63.
            ' Nitrogen adds nothing because its heating value entry is 0.
            HN_SUM += X(I) * HN(I) / X_CH
            M = M + X(I) * MW(I)
        Next I
        Calc_AGA8_17_Gross_0 = HN_SUM
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA8_17_Gross_1
    '*   PURPOSE     :  Calculate The Equivalent Hydrocarbon Heating Value Using The Gross Heating Value And Relative Density.
    '******************************************************************************************************************************************
    Public Function Calc_AGA8_17_Gross_1(ByRef HV As Double, ByRef TD As Double, ByRef PD As Double, ByRef TH As Double, ByRef GR As Double, ByRef TR As Double, ByRef PR As Double, ByRef M As Double, ByRef X_CO2 As Decimal, ByRef X_N2 As Decimal, ByRef X_CH As Decimal) As Double
        ' Finds the equivalent hydrocarbon heating value from a heating value already in reference
        ' units plus a real-gas relative density. Each pass does four things: it uses the current
        ' compressibility guess to turn HV into a per-mole value, derives the molar mass and the
        ' hydrocarbon and nitrogen fractions, evaluates the second virial coefficient at the
        ' reference state, and updates Z. The X_CO2, X_N2 and X_CH arguments receive the module
        ' fields by reference, so the fractions found here are the ones the caller's later Bmix
        ' and Cmix calls use.
        Dim BMIX, Z_NEW, H_EQ, H_CH As Double
        Dim I As Short
        Dim Z As Double
        ' The return stays 0 when all 100 passes finish without converging. The caller treats any
        ' result at or below zero as a failure.
        Calc_AGA8_17_Gross_1 = 0
        ' The loop starts from the ideal-gas value. Each pass replaces Z with the truncated virial
        ' estimate 1 + B * P / (R * T).
        Z = 1
        For I = 1 To 100
            '   MOLAR HEATING VALUE AT THE REFERENCE CONDITIONS
            H_EQ = HV * Z * 8.31451 * TD / PD * (1 + 0.0001027 * (TH - 298.15))
            ' The molar mass depends on Z, so it is recomputed on every pass rather than once
            ' before the loop.
            M = Calc_AGA8_17_Gross_Molar_Mass(PR, TR, GR, Z)
            ' This expression comes from the mass balance M = X_CH * (G1 + G2 * H_CH) + X_N2 *
            ' M_N2 + X_CO2 * M_CO2. Substituting X_N2 = 1 - X_CH - X_CO2 and H_EQ = X_CH * H_CH
            ' and collecting the X_CH terms gives it. Only CO2 is taken from the analysis; every
            ' non-hydrocarbon part other than CO2 is carried as nitrogen.
            X_CH = CDec((M - G2 * H_EQ - M_N2 + X_CO2 * (M_N2 - M_CO2)) / (G1 - M_N2))
            ' Nitrogen is set to the remainder, so the three working fractions always total
            ' exactly 1 after this step.
            X_N2 = 1 - X_CH - X_CO2
            ' Turns the heating value of one mole of the whole gas into that of one mole of
            ' equivalent hydrocarbon, which is what the Bmix correlation expects.
            H_CH = H_EQ / X_CH
            BMIX = Calc_AGA8_17_Gross_Bmix(TR, H_CH)
            ' Bmix returns exactly 0 when its coefficients cannot be combined. The loop then stops
            ' with -1 as the failure result.
            If BMIX = 0 Then
                Calc_AGA8_17_Gross_1 = -1
                Exit For
            End If
            ' This is the virial equation cut after the second coefficient, evaluated at the
            ' reference pressure and temperature where the relative density applies. R is 8.31451
            ' throughout the module.
            Z_NEW = 1 + BMIX * PR / (8.31451 * TR)
            ' The loop ends when the old and new Z agree to a relative 5e-11. Example: Z = 0.9978
            ' and Z_NEW = 0.99780000004 give |Z / Z_NEW - 1| of about 4e-11, so H_CH is returned.
            If Math.Abs(Z / Z_NEW - 1) < 0.00000000005 Then
                Calc_AGA8_17_Gross_1 = H_CH
                Exit For
            End If
            ' The new estimate feeds the next pass's heating value conversion and molar mass.
            Z = Z_NEW
        Next I
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA8_17_Gross_2
    '*   PURPOSE     :  Calculate The Equivalent Hydrocarbon Heating Value Using The Relative Density.
    '******************************************************************************************************************************************
    Public Function Calc_AGA8_17_Gross_2(ByRef GR As Double, ByRef TR As Double, ByRef PR As Double, ByRef M As Double, ByRef X_CH As Decimal) As Double
        ' Runs the same fixed-point loop as method 1, but takes the hydrocarbon's heating value
        ' from its molar mass instead of from a measured heating value. The nitrogen, CO2 and
        ' hydrocarbon fractions are read from the module fields as loaded from the analysis and
        ' are never changed here. Only M is written back through the argument, and X_CH, although
        ' passed by reference, is not assigned.
        Dim BMIX, Z_NEW, H_CH As Double
        Dim I As Short
        Dim M_CH, Z As Double
        ' 0 is returned if there is no convergence in 100 passes, and -1 if Bmix fails; the caller
        ' rejects both.
        Calc_AGA8_17_Gross_2 = 0
        Z = 1
        For I = 1 To 100
            ' The real-gas relative density becomes a molar mass using the current Z, so M moves
            ' as Z converges.
            M = Calc_AGA8_17_Gross_Molar_Mass(PR, TR, GR, Z)
            '   MOLAR MASS OF THE EQUIVALENT HYDROCARBON
            M_CH = (M - X_N2 * M_N2 - X_CO2 * M_CO2) / X_CH
            ' Inverts the linear mass-to-heating-value relation. Continuing the example, (17.005 +
            ' 2.709328) / 0.021062199 is about 936.
            H_CH = (M_CH - G1) / G2
            BMIX = Calc_AGA8_17_Gross_Bmix(TR, H_CH)
            If BMIX = 0 Then
                Calc_AGA8_17_Gross_2 = -1
                Exit For
            End If
            ' Uses the same virial update and convergence test as method 1, so the two methods
            ' stop under the same conditions.
            Z_NEW = 1 + BMIX * PR / (8.31451 * TR)
            If Math.Abs(Z / Z_NEW - 1) < 0.00000000005 Then
                Calc_AGA8_17_Gross_2 = H_CH
                Exit For
            End If
            Z = Z_NEW
        Next I
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA8_17_Gross_3
    '*   PURPOSE     :  Calculate The Equivalent Hydrocarbon Heating Value Using The Molar Mass.
    '******************************************************************************************************************************************
    Public Function Calc_AGA8_17_Gross_3(ByRef M As Double, ByRef X_CO2 As Double, ByRef X_N2 As Double) As Double
        ' Computes the result in a single pass with no iteration, because the molar mass is
        ' supplied directly. The hydrocarbon share here is 1 - X_N2 - X_CO2 rather than the
        ' module's X_CH, so trace components are counted as hydrocarbon in this method.
        Dim M_CH As Double
        '   MOLAR MASS OF THE EQUIVALENT HYDROCARBON
        M_CH = (M - X_N2 * M_N2 - X_CO2 * M_CO2) / (1 - X_N2 - X_CO2)
        ' Continuing the example, (16.997 + 2.709328) / 0.021062199 is about 935.6. A molar mass
        ' low enough to make M_CH fall below G1 returns a negative value, which the caller
        ' rejects.
        Calc_AGA8_17_Gross_3 = (M_CH - G1) / G2
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA_8_17_Gross
    '*   PURPOSE     :  To Perform AGA-8 Gross Method Supercompressibility Value Calculations.
    '*                  (Uses The Given Temperature And Pressure Values)
    '******************************************************************************************************************************************
    Public Function Calc_AGA_8_17_Gross(ByRef PF As Double, ByRef TF As Double, ByRef PB As Double, ByRef TB As Double, ByRef PRP As String, ByRef METHOD As Short, ByRef ROE As Double, ByRef IGNORED As Short, ByRef CK_OK As Short, ByRef verbose As Short) As Double
        '************************************************************************************************************************************
        ' PF       = Flowing Pressure (psi)
        ' TF       = Flowing Temperature (Deg R)
        ' PB       = Base Pressure
        ' TB       = Base Temperature (Deg R)
        ' PRP      = The Current GAS Properties File Path\Name
        ' METHOD   = Which Of The Calculation Methods To Use:
        '            0 = Using The Gas Composition
        '            1 = Using Gross Heating Value & Relative Density
        '            2 = Using Relative Density
        '            3 = Using Molar Mass
        ' ROE      = Density At Flowing Conditions (Kg/m3)
        ' IGNORED  = Set To 1 When A Limit Warning Was Ignored
        ' CK_OK    = Check The Input Value Limits?
        ' verbose  = Show Any Warning Msgs?
        Dim T_NOTES As String = ""                              ' Set The String Variable.
        ' Reads the stored analysis and properties, turns the percent analysis into mole fractions
        ' and optionally checks method limits. It then converts units and runs the selected
        ' characterization method to get the equivalent hydrocarbon heating value F. From F it
        ' builds Bmix and Cmix at the flowing temperature, solves for molar density, and returns
        ' the compressibility factor with ROE set to the flowing density. The return is -1 on any
        ' failure or user refusal. Every path passes through the label at the end, where the
        ' application wait state is reset.
        Dim CALC_TXT As String = ""                             ' Set The String Variable.
        Dim CALC_TXT2 As String = ""                            ' Set The String Variable.
        ' Get_GP fills these values. Only G and HV are used below; VOS and M1 are read but not
        ' used in this function.
        Dim G, HV, VOS, M1 As Double                            ' Values Read From The Gas Properties File.
        ' A nonzero REAL_GAS flag means G is already a real-gas relative density and can be used
        ' as is.
        Dim REAL_GAS As Short                                   ' Real Gas Specific Gravity Flag.
        Dim GR As Double                                        ' Will Hold The Real Gas Specific Gravity.
        Dim F, M As Double                                      ' Set Double Variable.
        Dim BMIX, CMIX, LITTLE_D As Double                      ' Set Double Variable.
        Dim I As Short                                          ' Set Integer Variable.
        ' P_BASE and T_BASE start out in psia and degrees Rankine. They are converted in place to
        ' kPa and kelvin only after the heating value conversion has used them.
        Dim P_BASE, P_KPA, P_REF, T_BASE, TB_K, T_K, T_REF As Double ' Set Double Variable.
        Dim Z_GAS, Z_AIR As Double                              ' Set Double Variable.
        Dim CalcGood As Short                                   ' Set Integer Variable.
        Dim TOT_TRACE As Decimal                                ' Set Decimal Variable.
        ' PRES holds the analysis in percent at indexes 0 to 23 until it is scaled to fractions
        ' below.
        Dim PRES(23) As Single                                  ' Set An Array. Stores Original Percent Volume Values.
        Dim X_17(21) As Decimal                                 ' Set An Array. Stores X 17 Components.
        '
        '   SET DEFAULT OUTPUT VALUES AT START OF FUNCTION
        ROE = 0
        ' The outputs are set before anything can fail, so an early exit leaves ROE at 0. The
        ' default return of 1 is replaced on every path that gets as far as the limit check or the
        ' calculation.
        Calc_AGA_8_17_Gross = 1
        '   GET THE CURRENT GAS PROPERTIES FOR THE WORKING GAS NAME
        CalcGood = FNCT_GP.Get_GP(1, PRP, PRES, HV, T_NOTES, VOS, CALC_TXT, G, REAL_GAS, M1, 1)
        '   CHECK TO SEE IF AN ERROR OCCURED
        If CalcGood = 0 Then
            ' ERROR...
            If verbose <> 0 Then
                MsgBox("Error Reading The Gas Properties File.", MsgBoxStyle.Critical, "LantaNia Error...")
                ' verbose becomes -1 once a message has been shown. Because -1 is still nonzero,
                ' later prompts in this call are still displayed.
                verbose = -1
            End If
            Calc_AGA_8_17_Gross = -1
        Else
            '   CHECK IF THE SPECIFIC GRAVITY VALUE IS A "REAL GAS" VALUE OR NOT
            If REAL_GAS <> 0 Then
                ' The stored gravity is used directly as the real-gas relative density that
                ' methods 1 to 3 need.
                GR = G
            Else
                '   NOT A "REAL GAS SPECIFIC GRAVITY" SET IN THE GAS PROPERTIES FILE!!!!
                If CK_OK <> 0 Then
                    If verbose <> 0 Then
                        ' The default button is No. Anything other than Yes cancels the
                        ' calculation; Yes records in IGNORED that the warning was overridden.
                        If MsgBox("The Specific Gravity Is Not Indicated To Be A Real Gas Value. " + "The Selected Compressibility Factor Method Requires That The Specific Gravity Represent The Real Gas Value - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                            Calc_AGA_8_17_Gross = -1
                            verbose = -1
                            ' Jumps straight to cleanup with -1 returned. This skips the
                            ' wait-state set, but the reset at the label still runs.
                            GoTo AGA8_17_GROSS_ERROR
                        Else
                            IGNORED = 1
                            verbose = -1
                        End If
                    End If
                End If
                '   CONVERT THE IDEAL SPECIFIC GRAVITY TO A "REAL GAS" VALUE
                Z_GAS = 1
                ' CalcGood is reset before being passed by reference to the air calculation. Its
                ' value after that call is not checked.
                CalcGood = 1
                Z_AIR = FNCT_AGA8_92G.Calc_AGA8_92_Z_Air(PB, TB, CalcGood)
                ' Scales the ideal gravity by the air compressibility at base conditions. For
                ' example, G = 0.6 with a returned Z_AIR of 0.9996 gives GR = 0.59976.
                GR = G * Z_AIR / Z_GAS
            End If
            '
            '   SET THE DEFAULT APPLICATION WAITING MODE
            CalcGood = -1
            ' A value of -1 puts the application into its waiting mode for the length of the
            ' calculation; the cleanup block passes 0 to leave it.
            FNCT_APP.Set_App_Wait(CalcGood)
            '   CONVERT % VALUES TO DECIMAL VALUES
            For I = 0 To 23
                ' Turns percent into a fraction: 85.5 becomes 0.855.
                PRES(I) = PRES(I) / 100#
            Next I
            ' Convert a 24 Component Stream To X(17)
            FNCT_AGA8_17D.Set_AGA8_17_PP_To_X_17(PRES, X_17)
            '   GET EACH OF THE MOLE VALUES
            X_N2 = X_17(2)
            X_CO2 = X_17(3)
            ' Components 15 to 21 are the non-hydrocarbon traces other than nitrogen and CO2.
            TOT_TRACE = X_17(15) + X_17(16) + X_17(17) + X_17(18) + X_17(19) + X_17(20) + X_17(21)
            ' The hydrocarbon share is whatever is left after nitrogen, CO2 and the traces.
            ' Example: N2 0.01, CO2 0.015 and traces 0.002 give X_CH = 0.973.
            X_CH = 1 - X_N2 - X_CO2 - TOT_TRACE
            '
            '   REFERENCE BASE PRESSURE (PSIA) AND TEMPERATURE (DEG R)
            P_BASE = 14.73
            ' The reference base is 14.73 psia and 519.67 degrees Rankine. The trailing digits
            ' come from how the literal is stored as a Double.
            T_BASE = 519.6700000000001
            If CK_OK <> 0 Then
                '   CHECK THE LIMITS OF THE INPUT VALUES
                Calc_AGA_8_17_Gross = Ck_Values_AGA8_17_Gross(TF, PF, X_17, HV, G, verbose, IGNORED, METHOD + FNCT_ZF.IDX_ZF_AGA8_17_G_0)
                If Calc_AGA_8_17_Gross = -1 Then GoTo AGA8_17_GROSS_ERROR
            End If
            '   CONVERT THE HEATING VALUE TO THE REFERENCE CONDITIONS
            HV = HV * 1.055056 / 28.316846592 * P_BASE / PB * TB / T_BASE
            '   CONVERT THE FLOWING TEMPERATURE TO KELVIN
            T_K = TF / 1.8
            '   CONVERT THE FLOWING PRESSURE TO KPA
            P_KPA = PF * 6.894757
            ' This equals 14.73 * 6.894757, the reference pressure in kPa. Methods 1 and 2
            ' evaluate the molar mass and Z at this point.
            P_REF = 101.55977061
            ' Rewritten in place only now, because the HV conversion above needs the values in
            ' psia and degrees Rankine.
            P_BASE *= 6.894757
            TB_K = TB / 1.8
            ' This equals 519.67 / 1.8, the reference temperature in kelvin.
            T_REF = 288.7055555555556
            T_BASE /= 1.8
            '   PROCESS THE SELECTED CALCULATION METHOD
            Select Case METHOD
                Case 0
                    '        USING THE GAS COMPOSITION
                    F = Calc_AGA8_17_Gross_0(X_17, M, X_CH)
                Case 1
                    '        USING GROSS HEATING VALUE AND RELATIVE DENSITY
                    F = Calc_AGA8_17_Gross_1(HV, T_BASE, P_BASE, TB_K, GR, T_REF, P_REF, M, X_CO2, X_N2, X_CH)
                Case 2
                    '        USING RELATIVE DENSITY
                    F = Calc_AGA8_17_Gross_2(GR, T_REF, P_REF, M, X_CH)
                Case 3
                    '        USING MOLAR MASS
                    M = GR * 28.96256
                    F = Calc_AGA8_17_Gross_3(M, X_CO2, X_N2)
            End Select
            '
            '   CHECK FOR AN ERROR CONDITION
            If F <= 0 Then
                Calc_AGA_8_17_Gross = -1
            Else
                ' Calculate The B MIX
                BMIX = Calc_AGA8_17_Gross_Bmix(T_K, F)
                If BMIX = 0 Then
                    Calc_AGA_8_17_Gross = -1
                Else
                    ' Calculate The C MIX
                    CMIX = Calc_AGA8_17_Gross_Cmix(T_K, F)
                    ' Molar density at flowing conditions, solved from the virial equation using
                    ' Bmix and Cmix.
                    LITTLE_D = Calc_AGA8_17_Gross_LittleD(P_KPA, T_K, BMIX, CMIX)
                    ' Z = 1 + B * d + C * d^2 at the flowing state; this becomes the function's
                    ' return value.
                    Calc_AGA_8_17_Gross = 1 + BMIX * LITTLE_D + CMIX * LITTLE_D * LITTLE_D
                    ' Calculate The Density At Flowing Conditions
                    ROE = M * P_KPA / (Calc_AGA_8_17_Gross * 8.31451 * T_K)
                    ' RETURN THE ROE VALUE IN kg/m3
                    ROE *= FNCT_CALCFACT.Calc_Fact("DENSITY", "KGM/M3", 0)
                End If
            End If
        End If
        '
AGA8_17_GROSS_ERROR:
        '
        '   CLEAR MEMORY USED BY THE PRES & X_17 ARRAYS
        Try
            ' The Erase calls sit in a Try so that any exception during cleanup cannot stop the
            ' wait-state reset below.
            Erase PRES
            Erase X_17
        Catch
            ' DO NOTHING
        End Try
        ' SET THE DEFAULT APPLICATION MODE
        CalcGood = 0
        ' Runs on every exit path, including the read failure and the refusal jumps, so the
        ' application always leaves the wait mode this function set.
        FNCT_APP.Set_App_Wait(CalcGood)
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA8_17_Gross_Bmix
    '*   PURPOSE     :  Calculate "Bmix" For Use With AGA-8 Gross Method Calculations
    '******************************************************************************************************************************************
    Public Function Calc_AGA8_17_Gross_Bmix(ByRef T As Double, ByRef H_CH As Double) As Double
        ' Gives the second virial coefficient of a three-part mixture of nitrogen, CO2 and the
        ' equivalent hydrocarbon at temperature T. Each pure and cross coefficient is a quadratic
        ' in T, and the hydrocarbon's own coefficient is also a quadratic in H_CH. Mole fractions
        ' come from the module fields, not from arguments. The result is 0 when the
        ' CO2-hydrocarbon cross term would need the square root of a negative product.
        Dim B11, B12, B13, B22, B23, B33 As Double
        Dim C1, Q12, Q23 As Double
        Dim TT As Double
        '
        TT = T ^ 2
        B11 = -0.1446 + 0.00074091 * T - 0.00000091195 * TT
        B12 = -0.339693 + 0.00161176 * T - 0.00000204429 * TT
        B13 = -0.86834 + 0.0040376 * T - 0.0000051657 * TT
        B22 = -0.425468 + 0.002865 * T - 0.00000462073 * TT
        B23 = 0.000877118 - 0.00000556281 * T + 0.0000000088151 * TT
        B33 = -0.000000824747 + 0.00000000431436 * T - 0.00000000000608319 * TT
        '
        '   EQUIVALENT HYDROCARBON COEFFICIENT
        B33 = B22 + B23 * H_CH + B33 * H_CH * H_CH
        '
        If B13 * B33 < 0 Then
            Calc_AGA8_17_Gross_Bmix = 0
        Else
            '
            '   INTERACTION COEFFICIENTS
            '
            Q23 = (0.72 + 0.00001875 * (320 - T) ^ 2) * (B33 + B11) * 0.5
            Q12 = -0.865 * (B33 * B13) ^ 0.5
            ' Sums the quadratic mixing rule: each pure term is weighted by its fraction squared
            ' and each cross term by twice the product of its two fractions.
            C1 = B13 * X_CO2 * X_CO2
            C1 += B11 * X_N2 * X_N2
            C1 += B33 * X_CH * X_CH
            C1 += 2 * B12 * X_N2 * X_CO2
            C1 += 2 * Q12 * X_CO2 * X_CH
            C1 += 2 * Q23 * X_N2 * X_CH
            Calc_AGA8_17_Gross_Bmix = C1
        End If
        '
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA8_17_Gross_Cmix
    '*   PURPOSE     :  Calculate "Cmix" For Use With AGA-8 Gross Method Calculations
    '******************************************************************************************************************************************
    Public Function Calc_AGA8_17_Gross_Cmix(ByRef T As Double, ByRef H_CH As Double) As Double
        ' Builds the third virial coefficient of the same three-part mixture. The hydrocarbon
        ' coefficient C123 is quadratic in both T and H_CH, and the cross terms are cube roots of
        ' products of pure coefficients. Like Bmix it reads the module mole fractions, but it has
        ' no failure return.
        Dim TT As Double
        Dim ONE_THIRD As Decimal
        Dim C111, C112, C113, C122, C123, S133 As Double
        Dim C1, Q112, Q113, Q122, Q133 As Double
        '
        TT = T ^ 2
        ' One third is held as a Decimal and is widened to Double when used as an exponent below.
        ONE_THIRD = 1D / 3D
        C111 = 0.0078498 - 0.000039895 * T + 0.000000061187 * TT
        C112 = 0.00552066 - 0.0000168609 * T + 0.0000000157169 * TT
        C113 = 0.00358783 + 0.00000806674 * T - 0.0000000325798 * TT
        C122 = 0.0020513 + 0.000034888 * T - 0.000000083703 * TT
        C123 = -0.302488 + 0.00195861 * T - 0.00000316302 * TT
        ' The hydrocarbon coefficient is built up in three steps, as a constant, a linear and a
        ' quadratic term in H_CH, each with its own temperature quadratic.
        C123 = C123 + (0.000646422 - 0.00000422876 * T + 0.00000000688157 * TT) * H_CH
        C123 = C123 + (-0.000000332805 + 0.0000000022316 * T - 0.00000000000367713 * TT) * H_CH * H_CH
        '
        '   INTERACTION COEFFICIENTS
        '
        S133 = (0.92 + 0.0013 * (T - 270)) * (C123 * C123 * C111) ^ ONE_THIRD
        Q133 = (0.92 + 0.0013 * (T - 270)) * (C123 * C111 * C111) ^ ONE_THIRD
        Q113 = 0.92 * (C123 * C123 * C122) ^ ONE_THIRD
        Q112 = 0.92 * (C123 * C122 * C122) ^ ONE_THIRD
        Q122 = 1.1 * (C123 * C111 * C122) ^ ONE_THIRD
        ' Sums the cubic mixing rule: pure terms by each fraction cubed, two-component terms with
        ' a weight of 3, and the single all-three term with a weight of 6.
        C1 = C122 * X_CO2 ^ 3
        C1 += C111 * X_N2 ^ 3
        C1 += C123 * X_CH ^ 3
        C1 += 3 * C113 * X_CO2 * X_CO2 * X_N2
        C1 += 3 * Q112 * X_CO2 * X_CO2 * X_CH
        C1 += 3 * C112 * X_N2 * X_N2 * X_CO2
        C1 += 3 * Q113 * X_CH * X_CH * X_CO2
        C1 += 3 * Q133 * X_N2 * X_N2 * X_CH
        C1 += 3 * S133 * X_CH * X_CH * X_N2
        C1 += 6 * Q122 * X_CO2 * X_N2 * X_CH
        Calc_AGA8_17_Gross_Cmix = C1
        '
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA8_17_Gross_LittleD
    '*   PURPOSE     :  To Calculate The Molar Density Given "P", "T" And The "B" And "C" Mixture Values.
    '******************************************************************************************************************************************
    Public Function Calc_AGA8_17_Gross_LittleD(ByRef PKPA As Double, ByRef TK As Double, ByRef B_MIX As Double, ByRef C_MIX As Double) As Double
        '
        Dim FXL, DFXL, PDIFF, RKOR As Double
        Dim I As Short
        '
        ' PKPA     = Working Pressure In Kilopascals
        ' TK       = Working Temperature In Kelvin
        FXL = PKPA / (8.31451 * TK) '  First Approximation
        ' At most 100 corrections are tried. If the tolerance is never met, the last estimate is
        ' returned anyway.
        For I = 0 To 100 - 1 '  Iterate For Less Than 100 Times
            ' This is the pressure the current density estimate would produce, in kPa.
            DFXL = FXL * 8.31451 * TK * (1 + B_MIX * FXL + C_MIX * FXL * FXL)
            PDIFF = DFXL - PKPA '  Difference Between This Guess And Actual
            ' The tolerance is an absolute 0.000001 kPa, so it does not scale with the working
            ' pressure.
            If Math.Abs(PDIFF) <= 0.000001 Then
                Exit For
            Else
                ' The guess is scaled by the relative pressure error: if the computed pressure is
                ' 2 percent too high, d is multiplied by 0.98.
                RKOR = 1 - PDIFF / PKPA
                FXL = FXL * RKOR '  Guess Again
                ' A correction that drives the density to zero or below ends the search with 0.
                ' Fed into Z = 1 + B * d + C * d^2, that gives Z = 1.
                If FXL <= 0.0 Then
                    FXL = 0
                    Exit For
                End If
            End If
        Next I
        ' Return A Value
        Calc_AGA8_17_Gross_LittleD = FXL
        '
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Set_HN_Values
    '*    PURPOSE     :  Set The Molar Gross Heating Values Of The Components.
    '******************************************************************************************************************************************
    Public Sub Set_HN_Values(ByRef HN() As Decimal)
        ' Fills indexes 1 to 21 in the same component order as X_17, so HN must have an upper
        ' bound of at least 21. Nitrogen, CO2, oxygen, helium and argon are 0, so they add no
        ' heating value in the method 0 sum.
        HN(1) = 890.63D
        HN(2) = 0.0D
        HN(3) = 0.0D
        HN(4) = 1560.69D
        HN(5) = 2219.17D
        HN(6) = 2868.2D
        HN(7) = 2877.4D
        HN(8) = 3528.83D
        HN(9) = 3535.77D
        HN(10) = 4194.95D
        HN(11) = 4853.43D
        HN(12) = 5511.8D
        HN(13) = 6171.15D
        HN(14) = 6829.77D
        HN(15) = 285.83D
        HN(16) = 0.0D
        HN(17) = 282.98D
        HN(18) = 44.016D
        HN(19) = 562.01D
        HN(20) = 0.0D
        HN(21) = 0.0D
    End Sub
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Calc_AGA8_17_Gross_Molar_Mass
    '*    PURPOSE     :  Calculate The Molar Mass From The Relative Density.
    '******************************************************************************************************************************************
    Public Function Calc_AGA8_17_Gross_Molar_Mass(ByRef PR As Double, ByRef TR As Double, ByRef GR As Double, ByRef Z As Double) As Double
        ' Converts relative density to molar mass: real-gas gravity times Z times the fixed value
        ' 28.9625, divided by BRR, a pressure-and-temperature correction built from a quadratic in
        ' TR.
        Dim BRR, MR As Double

        '   CALCULATE SOME VALUES
        BRR = 1 + PR / (8.31451 * TR) * (-0.12527 + 0.000591 * TR - 0.000000662 * (TR ^ 2))
        ' Example: GR = 0.6 and Z = 1 with that BRR give 0.6 * 28.9625 / 0.999584, about 17.385
        ' grams per mole.
        MR = GR * Z * 28.9625 / BRR  ' g/mol
        ' RETURN MR
        Calc_AGA8_17_Gross_Molar_Mass = MR
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Ck_Values_AGA8_17_Gross_rev1
    '*    PURPOSE     :  Check The Limits Of The AGA8-17-Gross Calculation Method.
    '******************************************************************************************************************************************
    Private Function Ck_Values_AGA8_17_Gross_rev1(ByRef TF As Double, ByRef PF As Double, ByRef X_17() As Decimal, ByRef HV As Double, ByRef SG As Double, ByRef verbose As Short) As Double
        '
        Dim C_TEXT As String
        '
        ' TEMPERATURE (DEG R)
        Select Case TF
            ' This private routine runs the same ordered limit checks as Ck_Values_AGA8_17_Gross,
            ' but without the IGNORED flag or any method-dependent skipping. It tests methane and
            ' heating value for every input and sums components 10 to 14 for hexanes plus. It
            ' stops at the first check that fails or that the user refuses, and returns -1. When
            ' all pass it returns the default 0.
            Case 476.67 To 484.669999
                If verbose <> 0 Then
                    '   THE TEMPERATURE VALUE IS LOWER THAN A NORMAL LIMIT!
                    verbose = -1
                    If MsgBox("The Temperature Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            ' The pass band for temperature is 484.67 to 602.67 degrees Rankine. The band just
            ' below it only prompts; anything else fails outright.
            Case 484.67 To 602.67
                ' DO NOTHING, THE VALUE IS GOOD!
            Case Else
                If verbose <> 0 Then
                    '   THE VALUE IS OUTSIDE THE LIMITS!
                    MsgBox("The Temperature Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' PRESSURE
        Select Case PF
            ' Pressures from 0 to 1500 pass. Above 1500 the user is only prompted, and a negative
            ' pressure fails outright.
            Case 0 To 1500
                '  DO NOTHING, THE VALUE IS GOOD!
            Case Is > 1500
                If verbose <> 0 Then
                    '   THE PRESSURE VALUE IS HIGHER THAN A NORMAL LIMIT!
                    verbose = -1
                    If MsgBox("The Pressure Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '   THE VALUE IS OUTSIDE THE LIMITS!
                    MsgBox("The Pressure Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        '   RELATIVE DENSITY
        Select Case SG
            ' Gravity from 0.554 to 0.63 passes, up to 0.89 only prompts, and anything else fails.
            Case 0.554 To 0.63
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.630001 To 0.89
                If verbose <> 0 Then
                    '   THE SPECIFIC GRAVITY VALUE IS HIGHER THAN NORMAL LIMITS!
                    verbose = -1
                    If MsgBox("The Relative Density (Specific Gravity) Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '   THE VALUE IS OUTSIDE THE LIMITS!
                    MsgBox("The Relative Density (Specific Gravity) Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        '
        ' GROSS HEATING VALUE 665 TO 1100
        Select Case HV
            ' Heating value limits are tested in the units HV holds when this routine is called.
            Case 665 To 929.999999
                If verbose <> 0 Then
                    ' "THE VALUE IS LOWER THAN NORMAL OPERATING RANGES"
                    verbose = -1
                    If MsgBox("The Gross Heating Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '  USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case 930 To 1040
                ' DO NOTHING, THE VALUE IS GOOD!
            Case 1040.000001 To 1100
                If verbose <> 0 Then
                    ' "THE VALUE IS HIGHER THAN NORMAL OPERATING RANGES"
                    verbose = -1
                    If MsgBox("The Gross Heating Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '  USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  THE GROSS HEATING VALUE IS OUTSIDE OF THE RANGE!
                    MsgBox("The Gross Heating Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' METHANE
        C_TEXT = "Methane"
        Select Case X_17(1)
            ' Methane has no warning band: any fraction below 0.6 fails.
            Case 0.6D To 1D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' NITROGEN
        C_TEXT = "Nitrogen"
        Select Case X_17(2)
            Case 0.0D To 0.07D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.070001D To 0.2D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' CARBON DIOXIDE
        C_TEXT = "Carbon Dioxide"
        Select Case X_17(3)
            Case 0.0D To 0.03D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.030001D To 0.25D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' ETHANE
        C_TEXT = "Ethane"
        Select Case X_17(4)
            Case 0.0D To 0.02D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.020001D To 0.08D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' PROPANE
        C_TEXT = "Propane"
        Select Case X_17(5)
            Case 0.0D To 0.005D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.005001D To 0.04D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' TOTAL BUTANES
        C_TEXT = "Total Butanes"
        ' The two butane entries, indexes 6 and 7, are tested as one total.
        Select Case X_17(6) + X_17(7)
            Case 0.0D To 0.003D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.003001D To 0.005D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' TOTAL PENTANES
        C_TEXT = "Total Pentanes"
        Select Case X_17(8) + X_17(9)
            Case 0.0D To 0.002D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.002001D To 0.003D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' C6+
        C_TEXT = "Hexanes Plus"
        ' Hexanes plus is the total of indexes 10 to 14.
        Select Case X_17(10) + X_17(11) + X_17(12) + X_17(13) + X_17(14)
            Case 0.0D To 0.0004D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.000401D To 0.0008D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' HYDROGEN
        C_TEXT = "Hydrogen"
        Select Case X_17(15)
            Case 0.0D To 0.002D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.002001D To 0.02D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Values Are Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' OXYGEN
        C_TEXT = "Oxygen"
        Select Case X_17(16)
            Case 0.0D To 0.002D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.002001D To 0.005D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Values Are Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' CARBON MONOXIDE
        C_TEXT = "Carbon Monoxide"
        Select Case X_17(17)
            Case 0.0D To 0.004D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.004001D To 0.01D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' WATER
        C_TEXT = "Water"
        Select Case X_17(18)
            Case 0.0D To 0.0003D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.000301D To 0.002D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' HYDROGEN SULFIDE
        C_TEXT = "Hydrogen Sulfide"
        Select Case X_17(19)
            Case 0.0D To 0.0008D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.000801D To 0.002D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' HELIUM
        C_TEXT = "Helium"
        Select Case X_17(20)
            Case 0.0D To 0.0005D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.000501D To 0.003D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                        Exit Function
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
                Exit Function
        End Select
        ' ARGON
        C_TEXT = "Argon"
        Select Case X_17(21)
            ' Argon is the last check, so a refusal here sets -1 and falls through to the end
            ' without an Exit Function.
            Case 0.0D To 0.001D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.001001D To 0.002D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross_rev1 = -1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross_rev1 = -1
        End Select
        ' ALL DONE!!!!!
    End Function
    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Ck_Values_AGA8_17_Gross
    '*     PURPOSE     :  Check To Be Sure That The Input Values Are Within The Limits Of The AGA8 Gross Calculation Method.
    '*                    Returns -1 When The Calculation Should Not Continue.
    '******************************************************************************************************************************************
    Public Function Ck_Values_AGA8_17_Gross(ByRef TF As Double, ByRef PF As Double, ByRef X_17() As Decimal, ByRef HV As Double, ByRef SG As Double, ByRef verbose As Short, ByRef ignored As Short, ByVal calc_method As Short) As Double
        '
        Dim C_TEXT As String
        '
        ' TEMPERATURE (DEG R)
        Select Case TF
            ' Each quantity falls into one of three kinds of band. A normal band passes silently.
            ' A wider band prompts the user and sets ignored to 1 on Yes. Anything else is a hard
            ' failure. Example: a TF of 500 passes, 480 prompts and 610 fails. With verbose 0 no
            ' message appears: warning bands pass without setting ignored, and hard failures still
            ' return -1. The first refusal or failure ends the checks with -1; otherwise the
            ' default 0 is returned.
            Case 476.67 To 484.669999
                If verbose <> 0 Then
                    '   THE TEMPERATURE VALUE IS LOWER THAN A NORMAL LIMIT!
                    verbose = -1
                    ' Only a Yes answer continues. Closing the box or answering No counts as a
                    ' refusal.
                    If MsgBox("The Temperature Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case 484.67 To 602.67
                ' DO NOTHING, THE VALUE IS GOOD!
            Case Else
                If verbose <> 0 Then
                    '   THE VALUE IS OUTSIDE THE LIMITS!
                    MsgBox("The Temperature Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' PRESSURE
        Select Case PF
            ' Pressure has no hard upper limit. Above 1500 the user is only prompted, while a
            ' negative value fails.
            Case 0 To 1500
                '  DO NOTHING, THE VALUE IS GOOD!
            Case Is > 1500
                If verbose <> 0 Then
                    '   THE PRESSURE VALUE IS HIGHER THAN A NORMAL LIMIT!
                    verbose = -1
                    If MsgBox("The Pressure Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '   THE VALUE IS OUTSIDE THE LIMITS!
                    MsgBox("The Pressure Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        '   RELATIVE DENSITY
        If calc_method <> 25 Then
            Select Case SG
                Case 0.554 To 0.63
                    '  DO NOTHING, THE VALUE IS GOOD!
                Case 0.630001 To 0.89
                    If verbose <> 0 Then
                        '   THE SPECIFIC GRAVITY VALUE IS HIGHER THAN NORMAL LIMITS!
                        verbose = -1
                        If MsgBox("The Relative Density (Specific Gravity) Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                            '   USER DOES NOT WANT TO CONTINUE!
                            Ck_Values_AGA8_17_Gross = -1
                            Exit Function
                        Else
                            ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                            ignored = 1
                        End If
                    End If
                Case Else
                    If verbose <> 0 Then
                        '   THE VALUE IS OUTSIDE THE LIMITS!
                        MsgBox("The Relative Density (Specific Gravity) Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        verbose = -1
                    End If
                    Ck_Values_AGA8_17_Gross = -1
                    Exit Function
            End Select
        End If
        '
        ' GROSS HEATING VALUE 665 TO 1100
        If calc_method = 26 Then
            Select Case HV
                Case 665 To 929.999999
                    If verbose <> 0 Then
                        ' "THE VALUE IS LOWER THAN NORMAL OPERATING RANGES"
                        verbose = -1
                        If MsgBox("The Gross Heating Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                            '  USER DOES NOT WANT TO CONTINUE!
                            Ck_Values_AGA8_17_Gross = -1
                            Exit Function
                        Else
                            ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                            ignored = 1
                        End If
                    End If
                Case 930 To 1040
                    '  DO NOTHING, THE VALUE IS GOOD!
                Case 1040.000001 To 1100
                    If verbose <> 0 Then
                        ' "THE VALUE IS HIGHER THAN NORMAL OPERATING RANGES"
                        verbose = -1
                        If MsgBox("The Gross Heating Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                            '  USER DOES NOT WANT TO CONTINUE!
                            Ck_Values_AGA8_17_Gross = -1
                            Exit Function
                        Else
                            ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                            ignored = 1
                        End If
                    End If
                Case Else
                    If verbose <> 0 Then
                        '  THE GROSS HEATING VALUE IS OUTSIDE OF THE RANGE!
                        MsgBox("The Gross Heating Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        verbose = -1
                    End If
                    Ck_Values_AGA8_17_Gross = -1
                    Exit Function
            End Select
        End If
        ' METHANE
        If calc_method = 25 Then
            C_TEXT = "Methane"
            Select Case X_17(1)
                Case 0.6D To 1D
                    '  DO NOTHING, THE VALUE IS GOOD!
                Case Else
                    If verbose <> 0 Then
                        '  OUTSIDE THE LIMITS!
                        MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        verbose = -1
                    End If
                    Ck_Values_AGA8_17_Gross = -1
                    Exit Function
            End Select
        End If
        ' NITROGEN
        C_TEXT = "Nitrogen"
        ' Nitrogen from 0 to 0.07 passes and up to 0.2 prompts. CO2, ethane, propane and the
        ' traces below follow the same pattern with their own bounds.
        Select Case X_17(2)
            Case 0.0D To 0.07D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.070001D To 0.2D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' CARBON DIOXIDE
        C_TEXT = "Carbon Dioxide"
        Select Case X_17(3)
            Case 0.0D To 0.03D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.030001D To 0.25D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' ETHANE
        C_TEXT = "Ethane"
        Select Case X_17(4)
            Case 0.0D To 0.02D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.020001D To 0.08D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' PROPANE
        C_TEXT = "Propane"
        Select Case X_17(5)
            Case 0.0D To 0.005D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.005001D To 0.04D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' TOTAL BUTANES
        C_TEXT = "Total Butanes"
        ' The two butane entries, indexes 6 and 7, are tested as one total.
        Select Case X_17(6) + X_17(7)
            Case 0.0D To 0.003D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.003001D To 0.005D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' TOTAL PENTANES
        C_TEXT = "Total Pentanes"
        ' The two pentane entries, indexes 8 and 9, are tested as one total.
        Select Case X_17(8) + X_17(9)
            Case 0.0D To 0.002D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.002001D To 0.003D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' C6+
        C_TEXT = "Hexanes Plus"
        ' Only X_17(10) is tested under the Hexanes Plus label.
        Select Case X_17(10)
            Case 0.0D To 0.0004D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.000401D To 0.0008D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' HYDROGEN
        C_TEXT = "Hydrogen"
        ' The trace checks from hydrogen onward cover components 15 to 21, the same entries the
        ' caller subtracts as TOT_TRACE.
        Select Case X_17(15)
            Case 0.0D To 0.002D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.002001D To 0.02D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Values Are Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' OXYGEN
        C_TEXT = "Oxygen"
        Select Case X_17(16)
            Case 0.0D To 0.002D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.002001D To 0.005D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Values Are Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' CARBON MONOXIDE
        C_TEXT = "Carbon Monoxide"
        Select Case X_17(17)
            Case 0.0D To 0.004D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.004001D To 0.01D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' WATER
        C_TEXT = "Water"
        Select Case X_17(18)
            Case 0.0D To 0.0003D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.000301D To 0.002D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' HYDROGEN SULFIDE
        C_TEXT = "Hydrogen Sulfide"
        Select Case X_17(19)
            Case 0.0D To 0.0008D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.000801D To 0.002D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' HELIUM
        C_TEXT = "Helium"
        Select Case X_17(20)
            Case 0.0D To 0.0005D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.000501D To 0.003D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                        Exit Function
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
                Exit Function
        End Select
        ' ARGON
        C_TEXT = "Argon"
        ' Argon is the last check, so a refusal sets -1 and simply reaches the end of the
        ' function. A Yes sets ignored, and the return stays 0.
        Select Case X_17(21)
            Case 0.0D To 0.001D
                '  DO NOTHING, THE VALUE IS GOOD!
            Case 0.001001D To 0.002D
                If verbose <> 0 Then
                    '  CONTINUE?
                    verbose = -1
                    If MsgBox("The " & C_TEXT & " Component Value Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                        '   USER DOES NOT WANT TO CONTINUE!
                        Ck_Values_AGA8_17_Gross = -1
                    Else
                        ' SET THE IGNORED TO INDICATE THAT THE RANGE WAS IGNORED
                        ignored = 1
                    End If
                End If
            Case Else
                If verbose <> 0 Then
                    '  OUTSIDE THE LIMITS!
                    MsgBox("The " & C_TEXT & " Component Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Ck_Values_AGA8_17_Gross = -1
        End Select
        ' ALL DONE!!!!!
    End Function
End Module
