Imports System.Math

Module FNCT_ISO_6976_2016
#Region "Module Level Variables"
    ''' <summary>
    ''' Summation factors, one row per component in X_17 order (1 to 21) and one column per TREF20
    ''' temperature (1 to 4). Index 0 of both dimensions is never read. Set_Sum_Factors fills it.
    ''' </summary>
    Private S_IT(21, 4) As Decimal
    ''' <summary>
    ''' Molar gross calorific values in kJ, one row per component in X_17 order and one column per
    ''' TREF25 temperature (1 to 5). Rows holding 0.0 add nothing to the heating-value sum whatever
    ''' the fraction.
    ''' </summary>
    Private HC_IT(21, 5) As Decimal
    ''' <summary>
    ''' The first four entries of TREF25, copied by Set_Ref_Temps_ISO_6976. They bracket the
    ''' summation factor and air compressibility lookups and set the Z temperature limits of 273.15
    ''' K to 293.15 K.
    ''' </summary>
    Private TREF20(4) As Decimal
    ''' <summary>
    ''' Five reference temperatures in kelvin that bracket the calorific value lookup, giving limits
    ''' of 273.15 K to 298.15 K.
    ''' </summary>
    Private TREF25(5) As Decimal
    ''' <summary>
    ''' Molar masses in X_17 order. Only Calc_ISO_6976_16_Z loads them, so they stay zero for a
    ''' caller that only uses Calc_ISO_6976_16_HV.
    ''' </summary>
    Dim BIGM(21) As Decimal
    ''' <summary>
    ''' Reference pressure in kPa. Both the Z formula and the air correction scale by PK / P_0.
    ''' </summary>
    Private Const P_0 As Decimal = 101.325D
    ''' <summary>
    ''' Air compressibility at P_0, one value per TREF20 temperature.
    ''' </summary>
    Private Z_AIR(4) As Decimal
    ''' <summary>
    ''' With P in kPa and T in K, R * T / P gives molar volume in m³/kmol. For example, 8.3144621 *
    ''' 288.15 / 101.325 ≈ 23.645.
    ''' </summary>
    Private Const R_UNIV_ISO_6976_2016 As Decimal = 8.3144621D
    Private Const MW_AIR_ISO_6976_2016 As Decimal = 28.96546D

#End Region

    ''' <summary>
    ''' Loads S_IT. Column k belongs to TREF20(k), so the table must stay aligned with
    ''' Set_Ref_Temps_ISO_6976 for the bracket search in Calc_ISO_6976_16_Z to pick matching
    ''' factors.
    ''' </summary>
    Private Sub Set_Sum_Factors()

        S_IT(1, 1) = 0.04886D
        S_IT(1, 2) = 0.04452D
        S_IT(1, 3) = 0.04437D
        S_IT(1, 4) = 0.04317D
        S_IT(2, 1) = 0.0214D
        S_IT(2, 2) = 0.017D
        S_IT(2, 3) = 0.0169D
        S_IT(2, 4) = 0.0156D
        S_IT(3, 1) = 0.0821D
        S_IT(3, 2) = 0.0752D
        S_IT(3, 3) = 0.0749D
        S_IT(3, 4) = 0.073D
        S_IT(4, 1) = 0.0997D
        S_IT(4, 2) = 0.0919D
        S_IT(4, 3) = 0.0916D
        S_IT(4, 4) = 0.0895D
        S_IT(5, 1) = 0.1465D
        S_IT(5, 2) = 0.1344D
        S_IT(5, 3) = 0.134D
        S_IT(5, 4) = 0.1308D
        S_IT(6, 1) = 0.2022D
        S_IT(6, 2) = 0.184D
        S_IT(6, 3) = 0.1834D
        S_IT(6, 4) = 0.1785D
        S_IT(7, 1) = 0.2022D
        S_IT(7, 2) = 0.184D
        S_IT(7, 3) = 0.1834D
        S_IT(7, 4) = 0.1785D
        S_IT(8, 1) = 0.2586D
        S_IT(8, 2) = 0.2361D
        S_IT(8, 3) = 0.2354D
        S_IT(8, 4) = 0.2295D
        S_IT(9, 1) = 0.2586D
        S_IT(9, 2) = 0.2361D
        S_IT(9, 3) = 0.2354D
        S_IT(9, 4) = 0.2295D
        S_IT(10, 1) = 0.3319D
        S_IT(10, 2) = 0.3001D
        S_IT(10, 3) = 0.299D
        S_IT(10, 4) = 0.2907D
        S_IT(11, 1) = 0.4076D
        S_IT(11, 2) = 0.3668D
        S_IT(11, 3) = 0.3654D
        S_IT(11, 4) = 0.3547D
        S_IT(12, 1) = 0.4845D
        S_IT(12, 2) = 0.4346D
        S_IT(12, 3) = 0.4329D
        S_IT(12, 4) = 0.4198D
        S_IT(13, 1) = 0.5617D
        S_IT(13, 2) = 0.503D
        S_IT(13, 3) = 0.501D
        S_IT(13, 4) = 0.4856D
        S_IT(14, 1) = 0.6713D
        S_IT(14, 2) = 0.5991D
        S_IT(14, 3) = 0.5967D
        S_IT(14, 4) = 0.5778D
        ' Rows 15 and 20 carry the same negative factor in every column, so their term does not
        ' change with temperature and lowers the sum.
        S_IT(15, 1) = -0.01D
        S_IT(15, 2) = -0.01D
        S_IT(15, 3) = -0.01D
        S_IT(15, 4) = -0.01D
        S_IT(16, 1) = 0.0311D
        S_IT(16, 2) = 0.0276D
        S_IT(16, 3) = 0.0275D
        S_IT(16, 4) = 0.0265D
        S_IT(17, 1) = 0.0258D
        S_IT(17, 2) = 0.0217D
        S_IT(17, 3) = 0.0215D
        S_IT(17, 4) = 0.0203D
        S_IT(18, 1) = 0.3093D
        S_IT(18, 2) = 0.2562D
        S_IT(18, 3) = 0.2546D
        S_IT(18, 4) = 0.2419D
        S_IT(19, 1) = 0.1006D
        S_IT(19, 2) = 0.0923D
        S_IT(19, 3) = 0.092D
        S_IT(19, 4) = 0.0898D
        S_IT(20, 1) = -0.01D
        S_IT(20, 2) = -0.01D
        S_IT(20, 3) = -0.01D
        S_IT(20, 4) = -0.01D
        S_IT(21, 1) = 0.0307D
        S_IT(21, 2) = 0.0273D
        S_IT(21, 3) = 0.0272D
        S_IT(21, 4) = 0.0262D

    End Sub
    ''' <summary>
    ''' Fills TREF25 first, then copies its first four values into TREF20. TREF20 stays zero unless
    ''' TREF25 is set before the loop.
    ''' </summary>
    Public Sub Set_Ref_Temps_ISO_6976()
        TREF25(1) = 273.15D
        TREF25(2) = 288.15D
        TREF25(3) = 288.706D
        TREF25(4) = 293.15D
        TREF25(5) = 298.15D
        For N As Short = 1 To 4
            TREF20(N) = TREF25(N)
        Next N

    End Sub
    ''' <summary>
    ''' Air compressibility values are indexed like TREF20, so Z_AIR(k) is used when TK equals
    ''' TREF20(k) or as a bracket end.
    ''' </summary>
    Private Sub Set_Z_Air_At_Ref_Cond()

        Z_AIR(1) = 0.999419D
        Z_AIR(2) = 0.999595D
        Z_AIR(3) = 0.999601D
        Z_AIR(4) = 0.999645D

    End Sub
    ''' <summary>
    ''' Loads HC_IT. Column k belongs to TREF25(k), and rows follow the X_17 component order.
    ''' </summary>
    Public Sub Set_Gross_Calorific_Vals()
        HC_IT(1, 1) = 892.92D
        HC_IT(1, 2) = 891.51D
        HC_IT(1, 3) = 891.46D
        HC_IT(1, 4) = 891.05D
        HC_IT(1, 5) = 890.58D
        HC_IT(2, 1) = 0.0D
        HC_IT(2, 2) = 0.0D
        HC_IT(2, 3) = 0.0D
        HC_IT(2, 4) = 0.0D
        HC_IT(2, 5) = 0.0D
        HC_IT(3, 1) = 0.0D
        HC_IT(3, 2) = 0.0D
        HC_IT(3, 3) = 0.0D
        HC_IT(3, 4) = 0.0D
        HC_IT(3, 5) = 0.0D
        HC_IT(4, 1) = 1564.35D
        HC_IT(4, 2) = 1562.14D
        HC_IT(4, 3) = 1562.06D
        HC_IT(4, 4) = 1561.42D
        HC_IT(4, 5) = 1560.69D
        HC_IT(5, 1) = 2224.03D
        HC_IT(5, 2) = 2221.1D
        HC_IT(5, 3) = 2220.99D
        HC_IT(5, 4) = 2220.13D
        HC_IT(5, 5) = 2219.17D
        HC_IT(6, 1) = 2883.35D
        HC_IT(6, 2) = 2879.76D
        HC_IT(6, 3) = 2879.63D
        HC_IT(6, 4) = 2878.58D
        HC_IT(6, 5) = 2877.4D
        HC_IT(7, 1) = 2883.35D
        HC_IT(7, 2) = 2879.76D
        HC_IT(7, 3) = 2879.63D
        HC_IT(7, 4) = 2878.58D
        HC_IT(7, 5) = 2877.4D
        HC_IT(8, 1) = 3542.91D
        HC_IT(8, 2) = 3538.6D
        HC_IT(8, 3) = 3538.45D
        HC_IT(8, 4) = 3537.19D
        HC_IT(8, 5) = 3535.77D
        HC_IT(9, 1) = 3542.91D
        HC_IT(9, 2) = 3538.6D
        HC_IT(9, 3) = 3538.45D
        HC_IT(9, 4) = 3537.19D
        HC_IT(9, 5) = 3535.77D
        HC_IT(10, 1) = 4203.24D
        HC_IT(10, 2) = 4198.24D
        HC_IT(10, 3) = 4198.06D
        HC_IT(10, 4) = 4196.6D
        HC_IT(10, 5) = 4194.95D
        HC_IT(11, 1) = 4862.88D
        HC_IT(11, 2) = 4857.18D
        HC_IT(11, 3) = 4856.98D
        HC_IT(11, 4) = 4855.31D
        HC_IT(11, 5) = 4853.43D
        HC_IT(12, 1) = 5522.41D
        HC_IT(12, 2) = 5516.01D
        HC_IT(12, 3) = 5515.78D
        HC_IT(12, 4) = 5513.9D
        HC_IT(12, 5) = 5511.8D
        HC_IT(13, 1) = 6182.92D
        HC_IT(13, 2) = 6175.82D
        HC_IT(13, 3) = 6175.56D
        HC_IT(13, 4) = 6173.48D
        HC_IT(13, 5) = 6171.15D
        HC_IT(14, 1) = 6842.69D
        HC_IT(14, 2) = 6834.9D
        HC_IT(14, 3) = 6834.62D
        HC_IT(14, 4) = 6832.33D
        HC_IT(14, 5) = 6829.77D
        HC_IT(15, 1) = 286.64D
        HC_IT(15, 2) = 286.15D
        HC_IT(15, 3) = 286.13D
        HC_IT(15, 4) = 285.99D
        HC_IT(15, 5) = 285.83D
        HC_IT(16, 1) = 0.0D
        HC_IT(16, 2) = 0.0D
        HC_IT(16, 3) = 0.0D
        HC_IT(16, 4) = 0.0D
        HC_IT(16, 5) = 0.0D
        HC_IT(17, 1) = 282.8D
        HC_IT(17, 2) = 282.91D
        HC_IT(17, 3) = 282.91D
        HC_IT(17, 4) = 282.95D
        HC_IT(17, 5) = 282.98D
        HC_IT(18, 1) = 45.064D
        HC_IT(18, 2) = 44.431D
        HC_IT(18, 3) = 44.408D
        HC_IT(18, 4) = 44.222D
        HC_IT(18, 5) = 44.013D
        HC_IT(19, 1) = 562.93D
        HC_IT(19, 2) = 562.38D
        HC_IT(19, 3) = 562.36D
        HC_IT(19, 4) = 562.19D
        HC_IT(19, 5) = 562.01D
        HC_IT(20, 1) = 0.0D
        HC_IT(20, 2) = 0.0D
        HC_IT(20, 3) = 0.0D
        HC_IT(20, 4) = 0.0D
        HC_IT(20, 5) = 0.0D
        HC_IT(21, 1) = 0.0D
        HC_IT(21, 2) = 0.0D
        HC_IT(21, 3) = 0.0D
        HC_IT(21, 4) = 0.0D
        HC_IT(21, 5) = 0.0D

    End Sub
    ''' <summary>
    ''' Returns the compressibility factor Z at PF (psia) and TF (Rankine) for the composition read
    ''' from PRP. It returns -1 when the properties cannot be read and -99 when PK or TK fail the
    ''' limit check. RHO receives the real density scaled by Calc_Fact. When verbose is nonzero,
    ''' errors are shown in message boxes and verbose is set to -1. CK_OK nonzero also computes the
    ''' real volumetric calorific value.
    ''' </summary>
    Public Function Calc_ISO_6976_16_Z(ByRef PF As Single, ByRef TF As Single, ByRef PRP As String, ByRef RHO As Single, ByRef CK_OK As Short, ByRef verbose As Short) As Double

        Dim KOUNT As Short
        Dim GO As Double                    'Relative Density At Reference Base Temperature
        Dim HC_GO As Double                 'Gross Calorific Value Per Mole At Reference Temperature & Base Combustion Temperature (kJ)
        Dim HV_GO As Double                 'Gross Specific Volumetric Calorific Value At Reference Temperature & Base Combustion Temperature
        Dim HV_REAL As Double               'Real Gross Specific Volumetric Calorific Value
        Dim M As Double                     'Relative Molar Mass
        Dim X_17(21) As Decimal
        Dim GP(23) As Single
        Dim GRAV As Single
        Dim BTU_GP As Single
        Dim D_GP As Single
        Dim PC_GP As Short
        Dim TC_GP As Single
        Dim TEMP As Double
        Dim SumFact As Double
        Dim PK As Decimal
        Dim TK As Decimal
        Dim LOOP2 As Short
        Dim LOOP1 As Short
        Dim ZERO As Short
        Dim ZAV_BT As Double                'Compressibility Factor
        Dim HM_GA As Double                 'Gross Specific Mass Calorific Value At The Actual Cclculation Temperatures
        Dim REL_DENS_GA As Double           'Actual Relative Density
        Dim RHOSID As Double                'Ideal Density At Temperature & Pressure
        Dim RHOSRE As Double                'Real Density At Temperature & Pressure
        Dim COMM_STR As String              'Text String For Not MATCHing Calculations
        Dim COMM_STR1 As String              'Text String For Not MATCHing Calculations
        Dim COMM_STR2 As String              'Text String For Not MATCHing Calculations

        COMM_STR = ""
        COMM_STR1 = ""
        COMM_STR2 = ""

        ' RHO is reset so the failure paths leave 0 in the caller's variable.
        RHO = 0
        SumFact = 0

        KOUNT = 0
        ZERO = 1
        ' Get_GP fills GP and the other outputs from the file named by PRP. A return of 0 is
        ' treated as a read failure.
        If FNCT_GP.Get_GP(KOUNT, PRP, GP, GRAV, COMM_STR, BTU_GP, COMM_STR1, D_GP, PC_GP, TC_GP, ZERO) = 0 Then                                        'Get Gas Properties For The First Composition
            If (verbose <> 0) Then
                MsgBox("Error Reading Gas Properties File " & PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...")
                ' Setting -1 lets the caller see that a message was already shown.
                verbose = -1
            End If

            ZAV_BT = -1
        Else
            ' ZERO is reused as the flag passed to Set_App_Wait: -1 here, 0 at the end.
            ZERO = -1
            Call FNCT_APP.Set_App_Wait(ZERO)

            ' Each of the 24 GP entries is divided by 100 before mapping, so the sums below work
            ' on fractions.
            For LOOP2 = 0 To 23
                GP(LOOP2) = GP(LOOP2) / 100.0
            Next

            ' X_17 puts the fractions in the row order shared by S_IT, HC_IT and BIGM, indices 1
            ' to 21.
            Call FNCT_AGA8_17D.Set_AGA8_17_PP_To_X_17(GP, X_17)
            ' All tables are reloaded on every call, so a ClearGlobalArrays_ISO_6976_2016 between
            ' calls does no harm. TREF20 must be set before the limit check, which reads it.
            Call Set_Sum_Factors()
            Call Set_Ref_Temps_ISO_6976()
            Call Set_Gross_Calorific_Vals()
            Call Set_Z_Air_At_Ref_Cond()
            Call Set_M_Values_ISO_6976_16(BIGM)
            ' Dividing by 1.8 turns Rankine into kelvin. For example, 518.67 °R gives about 288.15
            ' K. TF is Single, so the result can differ slightly from the exact table temperature.
            TK = CType((TF / 1.8), Decimal)                                                                                                                 'Convert To Kelvin
            ' For example, 14.696 psia / 0.1450377 ≈ 101.325 kPa.
            PK = CType((PF / 0.14503774389728313), Decimal)                                                                                                 'Convert PSIA To KPA (ABS)

            KOUNT = Ck_Values_ISO_6976_16_Z(PK, TK, verbose)                                                                                                  'Check Inputs To ISO 6976-2016

            ' -99 keeps an input-limit failure distinct from the -1 returned for a file read
            ' failure.
            If KOUNT < 0 Then                                                                                                                               'We Cannot Use The Model
                ZAV_BT = -99
            Else

                HC_GO = Calc_Gross_Calorific_Value_Mol(TK, X_17)

                ' Exactly one branch fires for an in-range TK. A TK strictly inside a bracket
                ' interpolates between two columns, and a TK equal to a table point takes that
                ' column. For example, TK 280 lies between 273.15 and 288.15, so columns 1 and 2
                ' are passed to Calc_Interpolate. TREF20(4) has no bracket above it, so the check
                ' after the loop handles it.
                For LOOP1 = 1 To 3                                                                                                                              'Set The Reference Temperatures And Summation Factors For The Meter Measurement Temperatures       
                    If TK > TREF20(LOOP1) And TK < TREF20(LOOP1 + 1) Then                                                                  'The Meter Temperature Is Between Reference Temperature Points

                        For LOOP2 = 1 To 21

                            TEMP = Calc_Interpolate(TK, TREF20(LOOP1), TREF20(LOOP1 + 1), S_IT(LOOP2, LOOP1), S_IT(LOOP2, LOOP1 + 1))
                            SumFact = SumFact + X_17(LOOP2) * TEMP

                        Next LOOP2

                    ElseIf TK = TREF20(LOOP1) Then                                                                                           'So If TA = TREF(N) We Want S_IT 

                        For LOOP2 = 1 To 21

                            TEMP = S_IT(LOOP2, LOOP1)
                            SumFact = SumFact + X_17(LOOP2) * TEMP

                        Next LOOP2

                    End If

                Next LOOP1

                If TK = TREF20(4) Then                                                                                                                          'If The Value Of Temperature = The Last Table Temp. Point

                    For LOOP2 = 1 To 21

                        TEMP = S_IT(LOOP2, 4)
                        SumFact = SumFact + X_17(LOOP2) * TEMP

                    Next LOOP2

                End If

                ' The sum is squared, and Z = 1 - (P / P_0) * sum². For pure X_17(1) = 1 at 288.15
                ' K and 101.325 kPa: 0.04452² = 0.0019820, so Z ≈ 0.998018.
                SumFact = (SumFact) ^ 2
                ZAV_BT = 1 - PK / P_0 * SumFact

                ' M starts at the Double default of 0 and becomes the mole-weighted molar mass in
                ' g/mol. For X_17(1) = 1 it is 16.04246.
                For LOOP2 = 1 To 21
                    M = M + X_17(LOOP2) * BIGM(LOOP2)
                Next LOOP2

                ' This is in MJ/m³. For example, 891.51 / 23.645 ≈ 37.70 at 288.15 K and 101.325
                ' kPa.
                HV_GO = Calc_Gross_Calorific_Value_Vol_Ideal(PK, TK, HC_GO)                                                                                       'Calculate Volumetric Heating Value
                ' Computed only when CK_OK is nonzero. It becomes -1, after a message, when Z ≤
                ' 0.9.
                If CK_OK <> 0 Then HV_REAL = Calc_Gross_Calorific_Value_Vol_Real(ZAV_BT, PK, TK, PRP, RHO, X_17)

                ' kJ/mol divided by g/mol gives MJ/kg. For example, 891.51 / 16.04246 ≈ 55.57.
                HM_GA = Calc_Gross_Calorific_Value_Mass(HC_GO, M)                                                                                                   'Calculate Specific Mass Calorific Value
                REL_DENS_GA = Calc_Rel_Density_Ideal(M)                                                                                                                 'Calculate Relative Density
                ' The ideal relative density is corrected by air and gas compressibility. For
                ' example, 0.55384 * 0.999595 / 0.998018 ≈ 0.55472.
                GO = Calc_Rel_Density_Real(PK, TK, ZAV_BT, REL_DENS_GA)

                ' For example, 16.04246 * 101.325 / (8.3144621 * 288.15) ≈ 0.6785 kg/m³ ideal.
                ' Dividing by Z 0.998018 gives about 0.6798 kg/m³ real.
                RHOSID = Calc_Density_Ideal(TK, PK, M)
                RHOSRE = RHOSID / ZAV_BT
                RHO = CSng(RHOSRE)
                ' The kg/m³ value is multiplied by the factor Calc_Fact returns for "DENSITY" and
                ' "KGM/M3".
                RHO = CSng(RHO * Calc_Fact("DENSITY", "KGM/M3", 0.0))

            End If
        End If

        ' Reached on every path, so the wait state is always cleared before returning.
        ZERO = 0
        Call FNCT_APP.Set_App_Wait(ZERO)

        Return ZAV_BT

    End Function
    ''' <summary>
    ''' Returns the mole-weighted gross calorific value in kJ/mol at TK, using the same bracket
    ''' search as the summation factors but over the five TREF25 points. If TK matches no bracket,
    ''' it returns 0. For X(1) = 1 at TK equal to TREF25(2), the result is 891.51.
    ''' </summary>
    Private Function Calc_Gross_Calorific_Value_Mol(ByRef TK As Decimal, ByRef X As Decimal()) As Double

        Dim HC_TEMP As Double
        Dim HC_GO As Double
        Dim N As Short
        Dim D As Short

        HC_GO = 0

        For N = 1 To 4                                                                                                                                  'Set The Reference Temperatures And Summation Factors For The Meter Measurement Temperatures       
            If TK > TREF25(N) And TK < TREF25(N + 1) Then                                                                                          'The Meter Temperature Is Between Reference Temperature Points

                For D = 1 To 21

                    HC_TEMP = Calc_Interpolate(TK, TREF25(N), TREF25(N + 1), HC_IT(D, N), HC_IT(D, N + 1))
                    HC_GO = HC_GO + X(D) * HC_TEMP

                Next D

            ElseIf TK = TREF25(N) Then                                                                                                                  'So If TA = TREF(N) We Want S_IT 

                For D = 1 To 21

                    HC_TEMP = HC_IT(D, N)
                    HC_GO = HC_GO + X(D) * HC_TEMP

                Next D

            End If

        Next N

        ' The top point 298.15 K has no bracket above it, so it is checked on its own.
        If TK = TREF25(5) Then                                                                                                                          'If The Value Of Temperature = The Last Table Temp. Point

            For D = 1 To 21

                HC_TEMP = HC_IT(D, 5)
                HC_GO = HC_GO + X(D) * HC_TEMP

            Next D

        End If

        Return HC_GO

    End Function
    ''' <summary>
    ''' Divides the molar value by the ideal molar volume R * T / P, which turns kJ/mol into MJ/m³.
    ''' </summary>
    Private Function Calc_Gross_Calorific_Value_Vol_Ideal(ByRef PKPA As Decimal, ByRef TK As Decimal, ByRef HC_GO As Double) As Double

        Dim RHO_IDEAL As Double 'Density

        ' Despite the name, this holds molar volume in m³/kmol, not density.
        RHO_IDEAL = R_UNIV_ISO_6976_2016 * TK / PKPA
        Calc_Gross_Calorific_Value_Vol_Ideal = HC_GO / RHO_IDEAL


    End Function
    ''' <summary>
    ''' Real volumetric value: the molar value is recomputed at TK and divided by Z * R * T / P,
    ''' which equals the ideal value divided by Z.
    ''' </summary>
    Private Function Calc_Gross_Calorific_Value_Vol_Real(ByRef Z As Double, ByRef PKPA As Decimal, ByRef TK As Decimal, ByRef PRP As String, ByRef ROE As Single, ByRef X As Decimal()) As Double

        Dim RHOS_R As Double 'Desnity Real

        ' The message appears whatever the caller's verbose setting, and -1 is returned instead of
        ' a value.
        If Z <= 0.9 Then

            MsgBox("Z = " & Str(Z) & ". This Calculation (Formulas 10 & 11) Is Only Valid For Z > 0.9.", MsgBoxStyle.Critical, "LantaNia Error...")
            Return -1

        End If

        Dim HC_GO As Double = Calc_Gross_Calorific_Value_Mol(TK, X)
        RHOS_R = Z * R_UNIV_ISO_6976_2016 * TK / PKPA

        Calc_Gross_Calorific_Value_Vol_Real = HC_GO / RHOS_R

    End Function
    ''' <summary>
    ''' MJ/kg from kJ/mol and g/mol. If every fraction is zero, both are 0, and the Double division
    ''' gives NaN rather than raising an error.
    ''' </summary>
    Private Function Calc_Gross_Calorific_Value_Mass(ByRef HC_GO As Double, ByRef M As Double) As Double

        Calc_Gross_Calorific_Value_Mass = HC_GO / M

    End Function
    ''' <summary>
    ''' For example, 16.04246 / 28.96546 ≈ 0.55384.
    ''' </summary>
    Private Function Calc_Rel_Density_Ideal(ByRef M As Double) As Double

        Calc_Rel_Density_Ideal = M / MW_AIR_ISO_6976_2016

    End Function
    ''' <summary>
    ''' Returns M * P / (R * T) in kg/m³. No return type is declared, so the value comes back as
    ''' Object, and the caller converts it when dividing by Z.
    ''' </summary>
    Private Function Calc_Density_Ideal(ByRef TK As Double, ByRef PKPA As Double, ByRef M As Double)

        Dim RHOS As Double
        RHOS = R_UNIV_ISO_6976_2016 * TK / PKPA
        Calc_Density_Ideal = CType(M / RHOS, Double)

    End Function
    ''' <summary>
    ''' Ideal Wobbe index: volumetric value over the square root of relative density. A G of 0 gives
    ''' infinity, and a negative G gives NaN. For example, 37.70 / √0.55384 ≈ 50.66.
    ''' </summary>
    Private Function Calc_Wobbe_Ideal(ByRef HV_GO As Double, ByRef GO As Double)

        Calc_Wobbe_Ideal = CType((HV_GO / Math.Sqrt(CDbl(GO))), Double)

    End Function
    ''' <summary>
    ''' The GO parameter receives the ideal relative density. Z_air is looked up at TK over TREF20
    ''' and corrected to PKPA. The result is multiplied in and divided by the gas Z. Z_AIR_CALC
    ''' stays 0 if TK matches no bracket, a case the limit check in Calc_ISO_6976_16_Z excludes
    ''' first.
    ''' </summary>
    Private Function Calc_Rel_Density_Real(ByRef PKPA As Decimal, ByRef TK As Decimal, ByRef Z As Double, ByRef GO As Double) As Double

        Dim NI As Short
        Dim Z_AIR_CALC As Double
        For NI = 1 To 3                                                                                                                                 'Set The Reference Temperatures And Summation Factors For The Meter Measurement Temperatures       
            If TK > TREF20(NI) And TK < TREF20(NI + 1) Then                                                                        'The Meter Temperature Is Between Reference Temperature Points

                Z_AIR_CALC = Calc_Interpolate(TK, TREF20(NI), TREF20(NI + 1), Z_AIR(NI), Z_AIR(NI + 1))

            ElseIf TK = TREF20(NI) Then

                Z_AIR_CALC = CDec(Z_AIR(NI))

            End If

        Next NI

        If (TK = TREF20(4)) Then Z_AIR_CALC = CDec(Z_AIR(4))

        ' Scales the air deviation (1 - Z_air) by P / P_0. At PKPA = 101.325 the factor equals
        ' Z_AIR itself, for example 0.999595 at 288.15 K.
        Dim DBLPKPA As Double = (1.0D - CDbl(PKPA / P_0) * (1.0D - Z_AIR_CALC))
        Calc_Rel_Density_Real = (GO * DBLPKPA / Z)

    End Function
    ''' <summary>
    ''' Same formula as Calc_Wobbe_Ideal, applied to the real volumetric value and the real relative
    ''' density.
    ''' </summary>
    Public Function Calc_Wobbe_Real(ByRef HV_G As Double, ByRef G As Double) As Double

        Calc_Wobbe_Real = CType((HV_G / Math.Sqrt(CDbl(G))), Double)

    End Function
    ''' <summary>
    ''' Writes molar masses in g/mol into the caller's array, in X_17 order. The array must allow
    ''' index 21.
    ''' </summary>
    Private Sub Set_M_Values_ISO_6976_16(ByRef BIGM_ISO As Decimal())

        BIGM_ISO(1) = 16.04246D
        BIGM_ISO(2) = 28.0134D
        BIGM_ISO(3) = 44.0095D
        BIGM_ISO(4) = 30.06904D
        BIGM_ISO(5) = 44.09562D
        BIGM_ISO(6) = 58.1222D
        BIGM_ISO(7) = 58.1222D
        BIGM_ISO(8) = 72.14878D
        BIGM_ISO(9) = 72.14878D
        BIGM_ISO(10) = 86.17536D
        BIGM_ISO(11) = 100.20194D
        BIGM_ISO(12) = 114.22852D
        BIGM_ISO(13) = 128.2551D
        BIGM_ISO(14) = 142.28168D
        BIGM_ISO(15) = 2.01588D
        BIGM_ISO(16) = 31.9988D
        BIGM_ISO(17) = 28.0101D
        BIGM_ISO(18) = 18.01528D
        BIGM_ISO(19) = 34.08088D
        BIGM_ISO(20) = 4.002602D
        BIGM_ISO(21) = 39.948D

    End Sub
    ''' <summary>
    ''' Zeroes every table. Afterward, lookups match no temperature and return 0 until the Set
    ''' routines run again, which both public calculations do at their start.
    ''' </summary>
    Public Sub ClearGlobalArrays_ISO_6976_2016()
        Array.Clear(S_IT, 0, S_IT.Length)
        Array.Clear(TREF20, 0, TREF20.Length)
        Array.Clear(TREF25, 0, TREF25.Length)
        Array.Clear(HC_IT, 0, HC_IT.Length)
        Array.Clear(BIGM, 0, BIGM.Length)
        Array.Clear(Z_AIR, 0, Z_AIR.Length)
    End Sub
    ''' <summary>
    ''' Returns 0 when the inputs are usable, -1 for pressure and -2 for temperature. Pressure is
    ''' tested first, so a case where both fail reports -1. TREF20 must already be loaded, or every
    ''' positive TK fails.
    ''' </summary>
    Public Function Ck_Values_ISO_6976_16_Z(ByRef PKPA As Decimal, ByRef TK As Decimal, ByRef verbose As Short) As Short

        Ck_Values_ISO_6976_16_Z = 0

        ' Pressure must be strictly between 90 kPa and 110 kPa. For example, 13.0 psia ≈ 89.63 kPa
        ' is rejected.
        If CDbl(PKPA) <= 90 Or CDbl(PKPA) >= 110 Then

            If (verbose <> 0) Then
                MsgBox("A Pressure Value Is Outside The Limits Of The Calculation Method." & _
                                    LINEFEED & LINEFEED & "Valid Values Are Between" & _
                                " 13.054 Psi (Abs) (>90 kPa (Abs)) & 15.954 Psi (Abs) (<110 kPa (Abs))." _
                , MsgBoxStyle.Critical, "LantaNia Error...")
                verbose = -1
            End If

            Return -1
        ElseIf TK < TREF20(1) Or TK > TREF20(4) Then

            If (verbose <> 0) Then
                MsgBox("A Temperature Value Is Outside The Limits Of The Calculation Method." & _
                       LINEFEED & LINEFEED & "Valid Values Are Between 32 Fahrenheit (0 Celsius) & 68 Fahrenheit (20 Celsius).", MsgBoxStyle.Critical, "LantaNia Error...")
                verbose = -1
            End If

            ' This is reached for TK below TREF20(1) or above TREF20(4). The end points themselves
            ' are accepted.
            Return -2

        End If

    End Function
    ''' <summary>
    ''' Same pressure limit as Ck_Values_ISO_6976_16_Z, but the temperature range runs from
    ''' TREF25(1) to TREF25(5), 273.15 K to 298.15 K. Messages are shown unconditionally.
    ''' </summary>
    Private Function Ck_Values_ISO_6976_16_HV(ByRef PKPA As Decimal, ByRef TK As Decimal) As Short

        Ck_Values_ISO_6976_16_HV = 0

        If CDbl(PKPA) <= 90 Or CDbl(PKPA) >= 110 Then

            MsgBox("The Pressure Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
            Return -1
        ElseIf TK < TREF25(1) Or TK > TREF25(5) Then

            MsgBox("The Temperature Value Is Outside The Limits Of The Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
            Return -2

        End If

    End Function
    ''' <summary>
    ''' Returns the ideal gross volumetric calorific value at PB (psia) and TB (Rankine), scaled by
    ''' the factor Calc_Fact returns for "HVUS" and "MJ/M^3". It returns -1 when the limits fail.
    ''' The same temperature serves for combustion and metering.
    ''' </summary>
    Public Function Calc_ISO_6976_16_HV(ByRef PB As Single, ByRef TB As Single, ByRef PP() As Single) As Double
        Dim HC_GO As Double = 0
        Dim HV_GB As Double
        Dim PKPA As Decimal
        Dim TK As Decimal
        Dim X_17(21) As Decimal

        Call FNCT_APP.Set_App_Wait(-1)

        ' The zero-based PP is reordered into the 1-based X_17 row order. Values are copied
        ' without the division by 100 that Calc_ISO_6976_16_Z applies to GP.
        X_17(1) = CDec(PP(0))
        X_17(2) = CDec(PP(21))
        X_17(3) = CDec(PP(17))
        X_17(4) = CDec(PP(2))
        X_17(5) = CDec(PP(3))
        X_17(6) = CDec(PP(4))
        X_17(7) = CDec(PP(5))
        X_17(8) = CDec(PP(6))
        X_17(9) = CDec(PP(7))
        X_17(10) = CDec(PP(8))
        X_17(11) = CDec(PP(9))
        X_17(12) = CDec(PP(10))
        X_17(13) = CDec(PP(11))
        X_17(14) = CDec(PP(12))
        X_17(15) = CDec(PP(20))
        X_17(16) = CDec(PP(22))
        X_17(17) = CDec(PP(16))
        X_17(18) = CDec(PP(14))
        X_17(19) = CDec(PP(18))
        X_17(20) = CDec(PP(19))
        X_17(21) = CDec(PP(15))

        ' BIGM is not loaded here, since neither molar mass nor density is computed on this path.
        Call Set_Sum_Factors()
        Call Set_Ref_Temps_ISO_6976()
        Call Set_Gross_Calorific_Vals()
        Call Set_Z_Air_At_Ref_Cond()

        TK = CType((TB / 1.8), Decimal)                                                          'Convert To Kelvin
        PKPA = CType((PB / 0.14503774389728313), Decimal)                               'Convert PSIA To KPA (ABS)

        ' A failed check leaves -1 as the result, but the wait state is still cleared below.
        If Ck_Values_ISO_6976_16_HV(PKPA, TK) < 0 Then

            Calc_ISO_6976_16_HV = -1

        Else

            HC_GO = Calc_Gross_Calorific_Value_Mol(TK, X_17)
            ' For example, 891.51 kJ/mol at 288.15 K and 101.325 kPa gives about 37.70 MJ/m³
            ' before conversion.
            HV_GB = Calc_Gross_Calorific_Value_Vol_Ideal(PKPA, TK, HC_GO)                                        'Caclulate Gross Specific Volumetric Calorific Value
            Calc_ISO_6976_16_HV = HV_GB * (Calc_Fact("HVUS", "MJ/M^3", 0.0))

        End If

        Call FNCT_APP.Set_App_Wait(0)

    End Function
End Module
