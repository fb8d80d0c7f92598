''' <summary>
''' AGA8 2017, detail characterization. Every X_17 array here is indexed 1 to 21 in the AGA8 2017
''' order, which is also the order of FNCT_GERG_08: 1 methane, 2 nitrogen, 3 carbon dioxide, 4
''' ethane, 5 propane, 6 isobutane, 7 n-butane, 8 isopentane, 9 n-pentane, 10 n-hexane to 14
''' n-decane, 15 hydrogen, 16 oxygen, 17 carbon monoxide, 18 water, 19 hydrogen sulfide, 20 helium
''' and 21 argon. The detail equation of state itself is the one of FNCT_AGA8_92D (1992 component
''' order), with the temperature derivatives of FNCT_AGA10_03; the ideal-gas part is the GERG-2008
''' one of FNCT_GERG_08, which AGA8 2017 adopted.
''' </summary>
Module FNCT_AGA8_17D

    ''' <summary>
    ''' Position in the FNCT_AGA8_92D component order of each X_17 index, element 0 unused. For
    ''' example X_17(6), isobutane, is slot 11 there, and X_17(18), water, is slot 6.
    ''' </summary>
    Private ReadOnly IDX_92() As Short = {0, 1, 2, 3, 4, 5, 11, 12, 13, 14, 15, 16, 17, 18, 19, 8, 10, 9, 6, 7, 20, 21}

    ' Gas constant of the detail equation, J/(mol K).
    Private Const R_DETAIL As Double = R_UNIV_AGA * 1000.0#

    '******************************************************************************************************************************************
    '*  SUB Name:  Set_M_Values_08_94
    '*   PURPOSE :  Set The AGA8 (1994) Molar Masses Of The Components In The X_17 Order.
    '******************************************************************************************************************************************
    Public Sub Set_M_Values_08_94(ByRef MW() As Decimal)
        ' The masses are those of FNCT_AGA8_92D's Set_AGA8_MW, moved to the X_17 order; MW must
        ' have an upper bound of at least 21.
        Dim M(23) As Double
        Dim I As Short
        Set_AGA8_MW(M)
        For I = 1 To 21
            MW(I) = CDec(M(IDX_92(I)))
        Next I
    End Sub

    '******************************************************************************************************************************************
    '*  SUB Name:  Set_AGA8_17_PP_To_X_17
    '*   PURPOSE :  Convert A 24 Component Stream (The Program's Component Slots 0 To 23) To X(17).
    '******************************************************************************************************************************************
    Public Sub Set_AGA8_17_PP_To_X_17(ByRef PP() As Single, ByRef X() As Decimal)
        ' PP holds the fractions in the slot order of a remapped gas properties file (11 methane,
        ' 12 nitrogen, 4 carbon dioxide ...). As in FNCT_AGA10_03, air (slot 0) is counted as
        ' nitrogen and ethylene (slot 6) as ethane; slot 17, other, has no place and is left out.
        X(1) = CDec(PP(11))                 'Methane
        X(2) = CDec(PP(12) + PP(0))         'Nitrogen + Air
        X(3) = CDec(PP(4))                  'Carbon Dioxide
        X(4) = CDec(PP(5) + PP(6))          'Ethane + Ethylene
        X(5) = CDec(PP(16))                 'Propane
        X(6) = CDec(PP(1))                  'i-Butane
        X(7) = CDec(PP(2))                  'n-Butane
        X(8) = CDec(PP(14))                 'i-Pentane
        X(9) = CDec(PP(15))                 'n-Pentane
        X(10) = CDec(PP(9))                 'n-Hexane
        X(11) = CDec(PP(8))                 'n-Heptane
        X(12) = CDec(PP(18))                'n-Octane
        X(13) = CDec(PP(19))                'n-Nonane
        X(14) = CDec(PP(20))                'n-Decane
        X(15) = CDec(PP(10))                'Hydrogen
        X(16) = CDec(PP(13))                'Oxygen
        X(17) = CDec(PP(3))                 'Carbon Monoxide
        X(18) = CDec(PP(23))                'Water
        X(19) = CDec(PP(22))                'Hydrogen Sulfide
        X(20) = CDec(PP(7))                 'Helium
        X(21) = CDec(PP(21))                'Argon
    End Sub

    '******************************************************************************************************************************************
    '*  SUB Name:  Map_PP_To_X_AGA8_17
    '*   PURPOSE :  Convert A 24 Component Stream In The Gas Properties Grid Order To X(17).
    '******************************************************************************************************************************************
    Public Sub Map_PP_To_X_AGA8_17(ByRef PP() As Single, ByRef X() As Decimal)
        ' PP holds the fractions in the grid (file) order: 0 methane, 1 ethylene, 2 ethane ... 13
        ' air ... 21 nitrogen, 22 oxygen, 23 other. Air and ethylene are counted as in
        ' Set_AGA8_17_PP_To_X_17, and other is left out.
        X(1) = CDec(PP(0))                  'Methane
        X(2) = CDec(PP(21) + PP(13))        'Nitrogen + Air
        X(3) = CDec(PP(17))                 'Carbon Dioxide
        X(4) = CDec(PP(2) + PP(1))          'Ethane + Ethylene
        X(5) = CDec(PP(3))                  'Propane
        X(6) = CDec(PP(4))                  'i-Butane
        X(7) = CDec(PP(5))                  'n-Butane
        X(8) = CDec(PP(6))                  'i-Pentane
        X(9) = CDec(PP(7))                  'n-Pentane
        X(10) = CDec(PP(8))                 'n-Hexane
        X(11) = CDec(PP(9))                 'n-Heptane
        X(12) = CDec(PP(10))                'n-Octane
        X(13) = CDec(PP(11))                'n-Nonane
        X(14) = CDec(PP(12))                'n-Decane
        X(15) = CDec(PP(20))                'Hydrogen
        X(16) = CDec(PP(22))                'Oxygen
        X(17) = CDec(PP(16))                'Carbon Monoxide
        X(18) = CDec(PP(14))                'Water
        X(19) = CDec(PP(18))                'Hydrogen Sulfide
        X(20) = CDec(PP(19))                'Helium
        X(21) = CDec(PP(15))                'Argon
    End Sub

    '******************************************************************************************************************************************
    '*  FUNCTION Name:  Ck_Values_AGA8_17_Detail
    '*     PURPOSE     :  Check To Be Sure That The Input Values Are Within The Limits Of The AGA8 Detail Calculation Method.
    '*                    Returns -1 When The Calculation Should Not Continue, Otherwise 0.
    '******************************************************************************************************************************************
    Public Function Ck_Values_AGA8_17_Detail(ByRef TF As Double, ByRef PF As Double, ByRef X_17() As Decimal, ByRef HV As Double, ByRef SG As Double, ByRef verbose As Short) As Double
        ' The normal range of AGA8 (its Table 1 and the 17 to 143 F, 1750 psia region) passes
        ' silently; the expanded range asks whether to continue; anything else fails. The checks
        ' run in this order and the first refusal or failure returns -1. TF is in degrees Rankine,
        ' PF in psia, HV in Btu/scf and X_17 in mole fractions.
        Ck_Values_AGA8_17_Detail = -1
        If Ck_Range_AGA8_17_Detail(TF, 476.67, 602.67, 259.67, 1219.67, "Temperature Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(PF, 0, 1750, 0, 40000, "Pressure Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(SG, 0.554, 0.87, 0.07, 1.52, "Relative Density (Specific Gravity) Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(HV, 477, 1150, 0, 1800, "Gross Heating Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(1), 0.45, 1, 0, 1, "Methane Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(2), 0, 0.5, 0, 1, "Nitrogen Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(3), 0, 0.3, 0, 1, "Carbon Dioxide Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(4), 0, 0.1, 0, 1, "Ethane Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(5), 0, 0.035, 0, 0.12, "Propane Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(6) + X_17(7), 0, 0.015, 0, 0.06, "Total Butanes Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(8) + X_17(9), 0, 0.005, 0, 0.04, "Total Pentanes Component Value", verbose) Then Exit Function
        ' Hexanes plus and water are limited only by the dew point in the expanded range.
        If Ck_Range_AGA8_17_Detail(X_17(10) + X_17(11) + X_17(12) + X_17(13) + X_17(14), 0, 0.001, 0, 1, "Hexanes Plus Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(15), 0, 0.1, 0, 1, "Hydrogen Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(16), 0, 0, 0, 0.21, "Oxygen Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(17), 0, 0.03, 0, 0.03, "Carbon Monoxide Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(18), 0, 0.0005, 0, 1, "Water Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(19), 0, 0.0002, 0, 1, "Hydrogen Sulfide Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(20), 0, 0.002, 0, 0.03, "Helium Component Value", verbose) Then Exit Function
        If Ck_Range_AGA8_17_Detail(X_17(21), 0, 0, 0, 0.01, "Argon Component Value", verbose) Then Exit Function
        Ck_Values_AGA8_17_Detail = 0
    End Function

    ''' <summary>
    ''' One limit check of Ck_Values_AGA8_17_Detail. Returns False when VALUE lies in the normal
    ''' range, or in the expanded range and the user answers Yes (or verbose is 0); True when the
    ''' user refuses or VALUE lies outside the expanded range. verbose becomes -1 once a message
    ''' has been shown.
    ''' </summary>
    Private Function Ck_Range_AGA8_17_Detail(ByVal VALUE As Double, ByVal NORMAL_LOW As Double, ByVal NORMAL_HIGH As Double, ByVal EXPANDED_LOW As Double, ByVal EXPANDED_HIGH As Double, ByVal C_TEXT As String, ByRef verbose As Short) As Boolean
        Ck_Range_AGA8_17_Detail = False
        If VALUE >= NORMAL_LOW And VALUE <= NORMAL_HIGH Then
            ' DO NOTHING, THE VALUE IS GOOD!
        ElseIf VALUE >= EXPANDED_LOW And VALUE <= EXPANDED_HIGH Then
            If verbose <> 0 Then
                '   THE VALUE IS OUTSIDE THE NORMAL LIMITS!
                verbose = -1
                If MsgBox("The " & C_TEXT & " Is Outside The Normal Limits Of The Calculation Method - Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    '   USER DOES NOT WANT TO CONTINUE!
                    Ck_Range_AGA8_17_Detail = True
                End If
            End If
        Else
            If verbose <> 0 Then
                '   THE VALUE IS OUTSIDE THE LIMITS!
                MsgBox("The " & C_TEXT & " Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                verbose = -1
            End If
            Ck_Range_AGA8_17_Detail = True
        End If
    End Function

    ''' <summary>
    ''' Solves the detail equation of state for the molar density at P (kPa) and T (K) and returns
    ''' the properties in molar units: D mol/dm3, M g/mol, CV and CP J/(mol K), W m/s, H J/mol, S
    ''' J/(mol K), JT K/kPa, KAPPA the isentropic exponent. The residual part is the reduced
    ''' Helmholtz energy of the detail equation, B*D - K3*D*sum(13 to 18) + sum(13 to 58) of
    ''' C*(n)*T^-u(n)*(K3*D)^b(n)*exp(-c(n)*(K3*D)^k(n)), whose density derivative is the Z of
    ''' FNCT_AGA8_92D.
    ''' </summary>
    Private Sub Calc_AGA8_17_Detail_Props(ByVal P As Double, ByVal T As Double, ByRef X_17() As Decimal, ByRef D As Double, ByRef Z As Double, ByRef M_MOL As Double, ByRef CV As Double, ByRef CP As Double, ByRef W_SOS As Double, ByRef H As Double, ByRef S_MOL As Double, ByRef JT As Double, ByRef KAPPA As Double)

        Dim I, ITER As Short
        Dim TK, P_MPA As Single
        Dim E(23), F(23), G(23), K(23), M(23), Q(23), S(23), W(23) As Double
        Dim X(23), E_STAR(23, 23), G_STAR(23, 23), K_IJ(23, 23), U_IJ(23, 23) As Single
        Dim AN(58) As Double
        Dim BN(58), CN(58), FN(58), GN(58), KN(58), QN(58), SN(58), WN(58) As Short
        Dim UN(58) As Single
        Dim C_STAR(58) As Double
        Dim NO_MSG As Short = 0
        Dim B, B1, B2, KM3, DR, TN, GX, FX As Double
        Dim SUM_1, SUM_1T, SUM_1TT As Double
        Dim AR, AR_D, AR_DD, AR_T, AR_TT, AR_DT As Double
        Dim DPDD, DPDT, P_CALC As Double
        Dim A0, A0_T, A0_TT As Double

        ' Single values for the 1992 routines; T and P in this precision are used throughout so
        ' that every term belongs to the same state.
        TK = CSng(T)
        P_MPA = CSng(P / 1000.0#)
        T = TK

        M_MOL = 0
        For I = 1 To 21
            X(IDX_92(I)) = CSng(X_17(I))
        Next I

        Set_AGA8_Bin_Parm(E_STAR, G_STAR, K_IJ, U_IJ)
        Set_AGA8_Char_Parm(E, F, G, K, M, Q, S, W)
        Set_AGA8_State_Parm(AN, BN, CN, FN, GN, KN, QN, SN, UN, WN)

        For I = 1 To 21
            M_MOL = M_MOL + X_17(I) * M(IDX_92(I))
        Next I

        ' Second virial coefficient and its first two temperature derivatives.
        B = Calc_AGA8_Detail_B(TK, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)
        B1 = Calc_AGA10_B_Partial_T_1(TK, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)
        B2 = Calc_AGA10_B_Partial_T_2(TK, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)
        Call Calc_AGA8_C_Star(X, E, Q, G, G_STAR, C_STAR, U_IJ, AN, FN, GN, QN, UN, NO_MSG)
        KM3 = Calc_AGA8_KM(X, K, K_IJ)

        ' The density sums of terms 13 to 18 do not depend on density.
        SUM_1 = 0 : SUM_1T = 0 : SUM_1TT = 0
        For I = 13 To 18
            TN = C_STAR(I) * T ^ -UN(I)
            SUM_1 = SUM_1 + TN
            SUM_1T = SUM_1T + UN(I) * TN
            SUM_1TT = SUM_1TT + UN(I) * (UN(I) + 1) * TN
        Next I

        ' Calc_AGA8_MOLAR_D stops at a relative change of 1E-6; Newton steps on the same equation
        ' then take the density to the precision of the equation itself.
        D = Calc_AGA8_MOLAR_D(P_MPA, TK, KM3, B, C_STAR, BN, CN, KN, UN)
        ITER = 0
        Do
            DR = KM3 * D
            AR = 0 : AR_D = 0 : AR_DD = 0 : AR_T = 0 : AR_TT = 0 : AR_DT = 0
            For I = 13 To 58
                TN = C_STAR(I) * T ^ -UN(I)
                GX = TN * DR ^ BN(I) * Math.Exp(-CN(I) * DR ^ KN(I))
                ' DR times the density derivative of DR^b*exp(-c*DR^k), divided by that term.
                FX = BN(I) - CN(I) * KN(I) * DR ^ KN(I)
                AR = AR + GX
                AR_D = AR_D + FX * GX
                AR_DD = AR_DD + (FX * FX - FX - CN(I) * KN(I) * KN(I) * DR ^ KN(I)) * GX
                AR_T = AR_T - UN(I) * GX
                AR_TT = AR_TT + UN(I) * (UN(I) + 1) * GX
                AR_DT = AR_DT - UN(I) * FX * GX
            Next I
            ' Reduced residual Helmholtz energy and its derivatives, each multiplied by the matching
            ' powers of D and T: AR_D is D*dA/dD, AR_DD D^2*d2A/dD2, AR_T T*dA/dT, AR_TT
            ' T^2*d2A/dT2 and AR_DT D*T*d2A/dDdT.
            AR = B * D - DR * SUM_1 + AR
            AR_D = B * D - DR * SUM_1 + AR_D
            AR_T = T * B1 * D + DR * SUM_1T + AR_T
            AR_TT = T * T * B2 * D - DR * SUM_1TT + AR_TT
            AR_DT = T * B1 * D + DR * SUM_1T + AR_DT

            P_CALC = D * R_DETAIL * T * (1 + AR_D)
            DPDD = R_DETAIL * T * (1 + 2 * AR_D + AR_DD)
            If ITER >= 20 Or D <= 0 Or DPDD <= 0 Or Math.Abs(P_CALC - P) <= 0.0000000001 * P Then Exit Do
            D = D + (P - P_CALC) / DPDD
            ITER = ITER + 1
        Loop

        Z = 1 + AR_D
        DPDT = D * R_DETAIL * (1 + AR_D + AR_DT)

        ' Ideal-gas part: the GERG-2008 functions, which AGA8 2017 uses with the same component
        ' order. They return T-weighted derivatives of the reduced ideal Helmholtz energy in the
        ' GERG scaling, so they are multiplied by the GERG gas constant.
        Call FNCT_GERG_08.Set_GERG_08_Ideal_Parm()
        FNCT_GERG_08.D_0 = 0.04087399840230441
        A0 = FNCT_GERG_08.Calc_Alpha0(T, D, X_17)
        A0_T = FNCT_GERG_08.Calc_Alpha0_Tau_1st(T, X_17)
        A0_TT = FNCT_GERG_08.Calc_Alpha0_Tau_2nd(T, X_17)

        CV = -R_UNIV_GERG_08 * A0_TT - R_DETAIL * (2 * AR_T + AR_TT)
        CP = CV + T * DPDT * DPDT / (D * D * DPDD)
        ' DPDD is in J/mol, so divided by g/mol it gives J/g, 1000 m2/s2.
        W_SOS = (1000.0# * CP / CV * DPDD / M_MOL) ^ 0.5
        H = R_UNIV_GERG_08 * T * (1 + A0_T) + R_DETAIL * T * (AR_D - AR_T)
        S_MOL = R_UNIV_GERG_08 * (A0_T - A0) - R_DETAIL * (AR + AR_T)
        JT = (T * DPDT / DPDD - D) / (D * D * CP)
        KAPPA = W_SOS * W_SOS * M_MOL / (1000.0# * R_DETAIL * T * Z)

    End Sub

    'THIS FUNCTION WILL CALCULATE THE SPEED OF SOUND WITH THE AGA8 2017 DETAIL EQUATION OF STATE
    Public Function Calc_AGA8_17_Speed_Of_Sound(ByRef PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef PATM As Single, ByRef GP As FNCT_PROP.BASE_PROP, ByRef DETAIL As String, ByRef CK_OK As Short, ByRef verbose As Short) As Double
        ' Returns the speed of sound in the user's velocity unit, or -1 when the gas property file
        ' cannot be read or a limit check refuses. DETAIL is replaced with the intermediate
        ' results. ZF and PATM are not read: PF must be absolute and the compressibility comes
        ' from the equation itself.
        Dim i As Short
        Dim HV, V, SG, CPCV As Single
        Dim HVUS As String = ""
        Dim VUS As String = ""
        Dim SG_REAL As Short
        Dim GC(23) As Single 'Mol Percent Gas Composition As Entered
        Dim XG_17(21) As Decimal 'Mol Fraction Values
        Dim T, P, DM, Z, MW_G, CV, CP, VS, H, S, JT, KAPPA As Double
        Dim CTMP2 As String = "0.00000000"

        If FNCT_GP.Get_GP(1, GP.PRP, GC, HV, HVUS, V, VUS, SG, SG_REAL, CPCV, 1) = 0 Then
            If verbose <> 0 Then
                MsgBox("Error Reading Gas Properties File " & GP.PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...")
                verbose = -1
            End If
            Calc_AGA8_17_Speed_Of_Sound = -1.0#
        Else
            Calc_AGA8_17_Speed_Of_Sound = 0.0#
            Call Set_App_Wait(-1)

            For i = 0 To 23
                GC(i) = GC(i) / 100.0#
            Next i

            Call Set_AGA8_17_PP_To_X_17(GC, XG_17)

            If CK_OK <> 0 Then
                If Ck_Values_AGA8_17_Detail(TF, PF, XG_17, HV, SG, verbose) <> 0 Then
                    Calc_AGA8_17_Speed_Of_Sound = -1.0#
                End If
            End If

            If Calc_AGA8_17_Speed_Of_Sound >= 0.0# Then
                ' Rankine to kelvin and psia to kPa, as in the GERG-2008 routine.
                T = TF / 1.8
                P = PF / 0.14503774389728313

                Call Calc_AGA8_17_Detail_Props(P, T, XG_17, DM, Z, MW_G, CV, CP, VS, H, S, JT, KAPPA)

                'BUILD RESULT DETAIL
                DETAIL = "  Molar Density = " & Format(DM, CTMP2) & " moles/dm^3" & LINEFEED
                DETAIL = DETAIL & "  Molar Mass = " & Format(MW_G, CTMP2) & " kg/kg-mol" & LINEFEED
                DETAIL = DETAIL & "  Compressibility Factor = " & Format(Z, CTMP2) & LINEFEED
                DETAIL = DETAIL & LINEFEED
                DETAIL = DETAIL & "  Cp (Real Gas) = " & Format(CP / MW_G, CTMP2) & " kJ/kg-K" & LINEFEED
                DETAIL = DETAIL & "  Cv (Real Gas) = " & Format(CV / MW_G, CTMP2) & " kJ/kg-K" & LINEFEED
                DETAIL = DETAIL & LINEFEED
                DETAIL = DETAIL & "  Specific Heat Ratio (Cp/Cv) = " & Format(CP / CV, "0.000000") & LINEFEED
                DETAIL = DETAIL & "  Isentropic Exponent (Kappa) = " & Format(KAPPA, CTMP2) & LINEFEED
            End If
        End If

        Call Set_App_Wait(0)

        ' The -1 marker is kept; a result is converted from metres per second to the VELUS unit.
        If Calc_AGA8_17_Speed_Of_Sound >= 0.0# Then
            Calc_AGA8_17_Speed_Of_Sound = VS * Calc_Fact("VELUS", "METRES/SEC", 0.0!)
        End If

    End Function

    'THIS FUNCTION DOES THE THERMODYNAMIC PROPERTIES EXCEPT SPEED OF SOUND WITH THE AGA8 2017 DETAIL EQUATION OF STATE
    Public Function Calc_AGA8_17_Therm(ByRef ITEM As Short, ByRef PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef ROE As Single, ByRef PATM As Single, ByRef pp() As Single, ByRef pb As Single, ByRef tb As Single, ByRef HR As Single, ByRef SR As Single, ByRef CV As Single, ByRef CP As Single, ByRef JT As Single, ByRef DETAIL1 As String, ByRef DETAIL2 As String, ByRef prp_file As String) As Short
        ' ITEM : 1 = Enthalpy, 2 = Entropy, 3 = Cv, 4 = Cp, 5 = Joule-Thomson, 99 = All. Returns
        ' ITEM when done, -1 when the gas properties file cannot be read or a limit check refuses,
        ' -4 or -5 when Cv or Cp comes out negative. pp holds mole fractions in the program's
        ' component slots, as for Calc_AGA10_Therm; prp_file supplies the heating value and
        ' relative density the limit check needs. Results are per unit mass: HR J/kg, SR J/(kg K),
        ' CV and CP kJ/(kg K), JT K/MPa and ROE kg/m3. ZF, ZB, PATM, pb and tb are not read.
        Dim XG_17(21) As Decimal
        Dim GC(23) As Single
        Dim HV, V, SG, CPCV As Single
        Dim HVUS As String = ""
        Dim VUS As String = ""
        Dim SG_REAL As Short
        Dim verbose As Short = 1
        Dim TTMP, P, MOL_DEN, ZA, M, CV_M, CP_M, VS, H_M, S_M, JT_M, KAPPA As Double

        Calc_AGA8_17_Therm = 0

        If FNCT_GP.Get_GP(1, prp_file, GC, HV, HVUS, V, VUS, SG, SG_REAL, CPCV, 1) = 0 Then
            MsgBox("Error Reading Gas Properties File " & prp_file & ".", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_AGA8_17_Therm = -1
            Exit Function
        End If

        Call Set_App_Wait(-1)

        Call Set_AGA8_17_PP_To_X_17(pp, XG_17)

        If Ck_Values_AGA8_17_Detail(TF, PF, XG_17, HV, SG, verbose) <> 0 Then
            Calc_AGA8_17_Therm = -1
            GoTo CONTINUE_OUT
        End If

        TTMP = TF / 1.8
        P = PF / 0.14503774389728313

        Call Calc_AGA8_17_Detail_Props(P, TTMP, XG_17, MOL_DEN, ZA, M, CV_M, CP_M, VS, H_M, S_M, JT_M, KAPPA)

        ' g/mol times mol/dm^3 gives kg/m^3.
        ROE = CSng(M * MOL_DEN)

        If ITEM = 1 Or ITEM = 99 Then
            HR = CSng(H_M / M * 1000.0#)
        End If

        If ITEM = 2 Or ITEM = 99 Then
            SR = CSng(S_M / M * 1000.0#)
        End If

        If ITEM = 3 Or ITEM = 99 Then
            If CV_M < 0.0# Then
                Calc_AGA8_17_Therm = -4
                GoTo CONTINUE_OUT
            End If
            CV = CSng(CV_M / M)
        End If

        If ITEM = 4 Or ITEM = 99 Then
            If CP_M < 0.0# Then
                Calc_AGA8_17_Therm = -5
                GoTo CONTINUE_OUT
            End If
            CP = CSng(CP_M / M)
        End If

        If ITEM = 5 Or ITEM = 99 Then
            ' K/kPa to K/MPa.
            JT = CSng(JT_M * 1000.0#)
        End If

        'Output Functions
        DETAIL1 = DETAIL1 & "Molar Density = " & Format(MOL_DEN, "") & " moles/dm^3" & LINEFEED
        DETAIL1 = DETAIL1 & "Molecular Weight = " & Format(M, "") & " g/mol" & LINEFEED
        DETAIL1 = DETAIL1 & "Density At Conditions = " & Format(ROE, "") & " kgm/m3" & LINEFEED
        DETAIL1 = DETAIL1 & "Compressibility Factor = " & Format(ZA, "")

        If ITEM = 99 Then
            DETAIL2 = DETAIL2 & "Joule-Thomson Coefficient = " & Format(JT, "0.000") & " K/MPa" & LINEFEED
            DETAIL2 = DETAIL2 & "Joule-Thomson Coefficient = " & Format(JT * 1.8 * 0.006894757, "0.000") & " F/Psi" & LINEFEED
            DETAIL2 = DETAIL2 & LINEFEED
        End If

        Calc_AGA8_17_Therm = ITEM

CONTINUE_OUT:
        Call Set_App_Wait(0)

    End Function

End Module
