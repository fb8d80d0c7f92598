Module FNCT_AGA8_92G
    ''' <summary>
    ''' Module-level mole fractions shared by Calc_AGA8_Gross_B and Calc_AGA8_Gross_C. They are set
    ''' from the composition in Calc_AGA_8_92_Gross and, for method 1, rewritten by
    ''' Calc_AGA8_92_Gross_1, so they must be set before either coefficient function runs.
    ''' </summary>
    Dim X_N As Single
    Dim X_CO2 As Single
    Dim X_HC As Single
    ''' <summary>
    ''' Returns the compressibility factor at PF and TF (psia and Rankine, per the conversions
    ''' below) and writes the density to ROE. It returns −1 on a read error, a declined warning or a
    ''' failed characterization, with ROE left at 0. METHOD 1 characterizes the gas from HV and GR;
    ''' METHOD 2 from GR and the X_N and X_CO2 fractions. verbose is set to −1 once a message has
    ''' been shown, and IGNORED to 1 when the user continues past the warning.
    ''' </summary>
    Public Function Calc_AGA_8_92_Gross(ByRef PF As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef PRP As String, ByRef METHOD As Short, ByRef ROE As Single, ByRef IGNORED As Short, ByRef CK_OK As Short, ByRef verbose As Short) As Single
        Dim SG As Double
        Dim HV As Double
        Dim HCH As Double
        Dim MR As Double
        Dim dummy_tc As Double
        Dim dummy_mol As Double
        Dim real_sg As Short
        Dim B As Double                                                                         'AGA8 GROSS 'B'
        Dim C As Double                                                                         'AGA8 GROSS 'C'
        Dim D As Double                                                                         'AGA8 GROSS 'D'
        Dim GR As Double
        Dim i As Short
        Dim PD As Double
        Dim PF_MPA As Double
        Dim PR As Double
        Dim ROE_AIR As Double
        Dim TD As Double
        Dim TH As Double
        Dim TF_K As Double
        Dim TR As Double
        Dim FPV As Double
        Dim SG_AIR As Double
        Dim Z_AIR As Double
        Dim trash_1 As String = ""
        Dim trash_2 As String = ""
        Dim trash_3 As String = ""
        Dim PRP_COMP(0 To 23) As Single
        ' ROE starts at 0, so every early return leaves a zero density.
        ROE = 0
        FPV = 1
        ' Get_GP fills PRP_COMP with percentages in indexes 1 to 23 and returns HV, SG and the
        ' real_sg flag; a return value of 0 means the properties could not be read.
        Dim ret_val As Short = Get_GP(1, PRP, PRP_COMP, HV, trash_1, dummy_tc, trash_2, SG, real_sg, dummy_mol, 1)
        If ret_val = 0 Then 'error opening comp file
            If verbose Then
                verbose = -1
                MsgBox("Error Reading The Gas Properties File.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            FPV = -1
        Else
            ' When SG is not flagged as a real-gas value, it is converted using the
            ' compressibility of air at base conditions, GR = SG × Z_air. The warning appears only
            ' when CK_OK and verbose are both nonzero.
            If real_sg Then
                GR = SG
            Else
                If CK_OK Then
                    If verbose Then
                        verbose = -1
                        If MsgBox("The Specific Gravity Is Not Indicated To Be A Real Gas Value. The Selected Compressibility Factor Method Requires That The Specific Gravity Represent The Real Gas Value - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                            FPV = -1
                            Call Set_App_Wait(0)
                            Return FPV
                        End If
                        IGNORED = 1
                    End If
                End If
                SG_AIR = 1
                Z_AIR = Calc_AGA8_92_Z_Air(PB, TB, 1)
                GR = SG * Z_AIR / SG_AIR
            End If
            ' Set_App_Wait(−1) here is matched by Set_App_Wait(0) on every later exit path.
            Call Set_App_Wait(-1)
            For i = 1 To 23
                PRP_COMP(i) = PRP_COMP(i) / 100     'SCALE THE PERCENT COMPOSITIONS TO DECIMALS
            Next i
            'SET THE MODULE LEVEL X_N, X_CO2, & X_HC USED BY CALC_AGA8_GROSS_B & CALC_AGA8_GROSS_C
            X_N = PRP_COMP(12)
            X_CO2 = PRP_COMP(4)
            X_HC = 1 - X_N - X_CO2                          'ASSUMED THAT REST/ALL COMPOSITION IS HC, CALCULATE X_HC AS SUCH
            ' The reference state is 14.73 psia and 519.67 R. HV is converted from BTU per cubic
            ' foot to MJ per cubic metre and rescaled by PD/PB × TB/TD from base conditions to
            ' that reference.
            PD = 14.73
            TD = 519.6700000000001
            HV = HV * 1.055056 / 28.316846592 * PD / PB * TB / TD
            ' PF and TF are converted to MPa and K. PR is 14.73 psia in MPa and TR is 519.67 R in
            ' K, so the characterization runs at the reference state.
            TF_K = TF / 1.8
            PF_MPA = PF * 0.006894757
            PR = 0.10155977061
            PD = PD * 0.006894757
            TH = TB / 1.8
            TR = 288.7055555555556
            TD = TD / 1.8
            ' Air density at the reference state: molar mass divided by molar volume RT/P plus the
            ' air second virial coefficient, the same expression used in Calc_AGA8_92_Z_Air. Here
            ' 0.00831451 is the gas constant in MPa·m³/(kmol·K).
            ROE_AIR = 28.96256 / (0.00831451 * TR / PR + (-0.12527 + 0.000591 * TR - 0.000000662 * TR * TR))
            ' Each method returns HCH and sets MR by reference; a result that is not positive (0
            ' for no convergence, −1 for a rejected B) aborts. A METHOD other than 1 or 2 leaves
            ' HCH and MR at zero, and the calculation continues with those values.
            Select Case METHOD
                Case 1
                    HCH = Calc_AGA8_92_Gross_1(HV, TD, PD, TH, GR, TR, PR, ROE_AIR, MR)
                    If Not (HCH > 0) Then
                        If verbose Then
                            verbose = -1
                            MsgBox("Error Calculating Compressibility - Check Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        FPV = -1
                        Call Set_App_Wait(0)
                        Return FPV
                    End If
                Case 2
                    HCH = Calc_AGA8_92_Gross_2(GR, TR, PR, ROE_AIR, MR)
                    If Not (HCH > 0) Then
                        If verbose Then
                            verbose = -1
                            MsgBox("Error Calculating Compressibility - Check Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        FPV = -1
                        Call Set_App_Wait(0)
                        Return FPV
                    End If
            End Select
            ' The virial coefficients are evaluated at flowing temperature. D is the molar density
            ' solving P = DRT(1 + BD + CD²), and Z = 1 + BD + CD².
            B = Calc_AGA8_Gross_B(TF_K, HCH)
            C = Calc_AGA8_Gross_C(TF_K, HCH)
            D = Calc_AGA8_Gross_D(PF_MPA, TF_K, B, C)
            FPV = 1 + B * D + C * D * D
            ' Density from the real-gas law with R = 10.73164 psia·ft³/(lbmol·R), giving lb/ft³
            ' for MR in lb/lbmol.
            ROE = MR * PF / (FPV * 10.73164 * TF)
        End If
        Call Set_App_Wait(0)
        Erase PRP_COMP
        Return FPV
    End Function
    ''' <summary>
    ''' Mixture second virial coefficient, built as a quadratic sum over the three fractions; the
    ''' hydrocarbon self term DIV depends on HCH. Returns 0 when C1 × DIV is negative, because C121
    ''' needs its square root, and callers treat 0 as failure.
    ''' </summary>
    Public Function Calc_AGA8_Gross_B(ByRef T As Single, ByRef HCH As Single) As Single
        'ENSURE COMPOSITIONS ARE PASSED AS DECIMALS
        Dim A1, C1, C11, C111, C1111, C12, C121, C122, DIV, FPV As Single
        Dim TK_T As Single
        TK_T = T ^ 2
        C11 = -0.1446 + 0.00074091 * T - 0.00000091195 * TK_T
        C1 = -0.86834 + 0.0040376 * T - 0.0000051657 * TK_T
        C12 = -0.339693 + 0.00161176 * T - 0.00000204429 * TK_T
        C111 = -0.425468 + 0.002865 * T - 0.00000462073 * TK_T
        C1111 = 0.000877118 - 0.00000556281 * T + 0.0000000088151 * TK_T
        C122 = -0.000000824747 + 0.00000000431436 * T - 0.00000000000608319 * TK_T
        DIV = C111 + C1111 * HCH + C122 * HCH * HCH
        If C1 * DIV < 0 Then
            Return 0
        Else
            ' The X_N–X_HC cross term applies a temperature-dependent factor to the mean of the
            ' two self terms; for example, at 320 K the factor is 0.72.
            A1 = (0.72 + 0.00001875 * (320 - T) ^ 2) * (C11 + DIV) * 0.5
            C121 = -0.865 * (C1 * DIV) ^ 0.5
            FPV = C1 * X_CO2 * X_CO2
            FPV += C11 * X_N * X_N
            FPV += DIV * X_HC * X_HC
            FPV += 2 * C12 * X_N * X_CO2
            FPV += 2 * C121 * X_CO2 * X_HC
            FPV += 2 * A1 * X_N * X_HC
            Return FPV
        End If
    End Function
    ''' <summary>
    ''' Mixture third virial coefficient, built as a cubic sum. Unlike terms come from cube roots of
    ''' products of the self terms, and the hydrocarbon self term C122 is quadratic in HCH.
    ''' </summary>
    Public Function Calc_AGA8_Gross_C(ByRef T As Single, ByRef HCH As Single) As Single
        'ENSURE COMPOSITIONS ARE PASSED AS DECIMALS
        'ENSURE TEMPERATURES ARE PASSED IN UNITS OF KELVIN
        Dim C1, C11, C111, C2, C122, THIRD, A1, A11, A111, A12, A121, FPV As Single
        Dim TK_T As Single
        TK_T = T ^ 2
        THIRD = 1 / 3
        C11 = 0.0078498 - 0.000039895 * T + 0.000000061187 * TK_T
        C1 = 0.0020513 + 0.000034888 * T - 0.000000083703 * TK_T
        C111 = 0.00358783 + 0.00000806674 * T - 0.0000000325798 * TK_T
        C2 = 0.00552066 - 0.0000168609 * T + 0.0000000157169 * TK_T
        C122 = -0.302488 + 0.00195861 * T - 0.00000316302 * TK_T
        C122 = C122 + (0.000646422 - 0.00000422876 * T + 0.00000000688157 * TK_T) * HCH
        C122 = C122 + (-0.000000332805 + 0.0000000022316 * T - 0.00000000000367713 * TK_T) * HCH * HCH
        A11 = (0.92 + 0.0013 * (T - 270)) * (C122 * C122 * C11) ^ THIRD
        A1 = (0.92 + 0.0013 * (T - 270)) * (C11 * C11 * C122) ^ THIRD
        A111 = 0.92 * (C122 * C122 * C1) ^ THIRD
        A12 = 0.92 * (C1 * C1 * C122) ^ THIRD
        A121 = 1.1 * (C1 * C11 * C122) ^ THIRD
        FPV = C1 * X_CO2 * X_CO2 * X_CO2
        FPV += C11 * X_N * X_N * X_N
        FPV += C122 * X_HC * X_HC * X_HC
        FPV += 3 * C111 * X_CO2 * X_CO2 * X_N
        FPV += 3 * A12 * X_CO2 * X_CO2 * X_HC
        FPV += 3 * C2 * X_N * X_N * X_CO2
        FPV += 3 * A111 * X_HC * X_HC * X_CO2
        FPV += 3 * A1 * X_N * X_N * X_HC
        FPV += 3 * A11 * X_HC * X_HC * X_N
        FPV += 6 * A121 * X_CO2 * X_N * X_HC
        Return FPV
    End Function
    ''' <summary>
    ''' Solves P = GRT(1 + BG + CG²) for the molar density G, starting from the ideal-gas value and
    ''' scaling G by 1 − error/P on each pass. It stops within 1e-6 MPa, after 100 passes, or at 0
    ''' if G turns non-positive. Example: 5 MPa at 300 K starts G at 5/2.49435 ≈ 2.0045 kmol/m³.
    ''' </summary>
    Public Function Calc_AGA8_Gross_D(ByRef PMPA As Double, ByRef TK As Single, ByRef B As Single, ByRef C As Single) As Single
        'PMPA IN MPA, TK IN K
        Dim G As Double
        Dim VHJ As Single
        Dim OLDD As Single
        Dim I As Short
        G = PMPA / (0.00831451 * TK)                                        'INITIAL GUESS OF THE MOLAR DENSITY [KMOL/M^3]: N/V = P/RT
        For I = 0 To 99
            VHJ = G * 0.00831451 * TK * (1 + B * G + C * G * G)
            OLDD = VHJ - PMPA
            If Math.Abs(OLDD) <= 0.000001 Then Exit For
            G = G * (1 - OLDD / PMPA)
            If G <= 0 Then G = 0 : Exit For
        Next I
        Calc_AGA8_Gross_D = G
    End Function
    ''' <summary>
    ''' Z of air from its second virial coefficient, Z = 1 + PB/(RT). With CONVERT nonzero, P is
    ''' converted to MPa and T to K, so PKPA holds MPa. Example: 14.73 psia and 519.67 R give
    ''' 0.10156 MPa and 288.71 K.
    ''' </summary>
    Public Function Calc_AGA8_92_Z_Air(ByRef P As Single, ByRef T As Single, ByRef CONVERT As Short) As Single
        'IF THE INPUTS ARE IN ENGLISH UNITS [PSIA, R] SET CONVERT = TRUE, OTHERWISE UNITS ARE ASSUMED TO BE [MPA, K]
        Dim B, TF As Single
        Dim PKPA As Single
        If CONVERT Then
            PKPA = P * 0.006894757F                                             'CONVERT INPUT TO METRIC
            TF = T * 5 / 9                                                      'CONVERT INPUT TO METRIC
        Else
            PKPA = P
            TF = T
        End If
        B = -0.12527 + 0.000591 * TF - 0.000000662 * TF ^ 2
        Calc_AGA8_92_Z_Air = 1 + PKPA * B / (0.00831451 * TF)
    End Function
    ''' <summary>
    ''' Finds HCH from HV and GR by fixed-point iteration on the reference-state Z, starting at Z =
    ''' 1. Each pass gets MR from GR and the air density, solves for X_HC, derives X_N by difference
    ''' and recomputes Z from B. Returns HCHG when Z changes by less than 5e-7 relative, −1 when B
    ''' is 0, or 0 after 100 passes; X_HC and X_N keep the last pass's values.
    ''' </summary>
    Public Function Calc_AGA8_92_Gross_1(ByRef HV As Single, ByRef TD As Single, ByRef PD As Single, ByRef TH As Single, ByRef GR As Single, ByRef TR As Single, ByRef PR As Single, ByRef ROE_AIR As Single, ByRef MR As Single) As Single
        Dim GUESS As Single
        Dim HC_CO2_MR As Single
        Dim FPV_TEMP, HCHG, B As Single
        Dim i As Short
        Calc_AGA8_92_Gross_1 = 0
        GUESS = 1
        For i = 1 To 100
            'X_CO2 MUST ALREADY HAVE BEEN ASSIGNED BEFORE ENTERING THIS FUNCTION
            HC_CO2_MR = HV * GUESS * 0.00831451 * TD / PD * (1 + 0.0001027 * (TH - 298.15))
            MR = GR * GUESS * 0.00831451 * TR / PR * ROE_AIR
            X_HC = (MR - 0.021062199 * HC_CO2_MR - 28.0135 - X_CO2 * 15.996499999999997) / -30.722828
            HCHG = HC_CO2_MR / X_HC
            X_N = 1 - X_CO2 - X_HC
            B = Calc_AGA8_Gross_B(TR, HCHG)
            If B = 0 Then Calc_AGA8_92_Gross_1 = -1 : Exit For
            FPV_TEMP = 1 + B * PR / (0.00831451 * TR)
            If Math.Abs(FPV_TEMP / GUESS - 1) < 0.0000005 Then Calc_AGA8_92_Gross_1 = HCHG : Exit For
            GUESS = FPV_TEMP
        Next i
    End Function
    ''' <summary>
    ''' Same iteration as Calc_AGA8_92_Gross_1, but X_N, X_CO2 and X_HC stay fixed from the
    ''' composition. The hydrocarbon molar mass is what remains of MR after the X_N and X_CO2
    ''' contributions, and HCHG follows from it linearly. Returns HCHG on convergence, −1 when B is
    ''' 0, or 0 after 100 passes.
    ''' </summary>
    Public Function Calc_AGA8_92_Gross_2(ByRef GR As Single, ByRef TR As Single, ByRef PR As Single, ByRef ROE_AIR As Single, ByRef MR As Single) As Single
        Dim GUESS As Single
        Dim HCO2_MR As Single
        Dim FPV_TEMP, B As Single
        Dim HCHG As Single
        Dim i As Short
        Calc_AGA8_92_Gross_2 = 0
        GUESS = 1
        For i = 1 To 100
            MR = GR * GUESS * 0.00831451 * TR / PR * ROE_AIR
            HCO2_MR = (MR - X_N * 28.0135 - X_CO2 * 44.01) / X_HC
            HCHG = (HCO2_MR + 2.709328) / 0.021062199
            B = Calc_AGA8_Gross_B(TR, HCHG)
            If B = 0 Then Calc_AGA8_92_Gross_2 = -1 : Exit For
            FPV_TEMP = 1 + B * PR / (0.00831451 * TR)
            If Math.Abs(FPV_TEMP / GUESS - 1) < 0.0000005 Then Calc_AGA8_92_Gross_2 = HCHG : Exit For
            GUESS = FPV_TEMP
        Next i
    End Function
End Module
