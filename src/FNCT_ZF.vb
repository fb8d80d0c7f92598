Module FNCT_ZF
#Region "Compressibility Factor Constants"
    ''' <summary>
    ''' Selector values that callers pass to Calc_ZF as calc_method. 0 returns 1.0. Indices 4
    ''' through 11 are computed in this module. The AGA8-92, GPA and GERG-2008 indices (1 to 3 and
    ''' 12 to 14) go to the external library unchanged.
    ''' </summary>
    Public Const IDX_ZF_NONE As Short = 0
    Public Const IDX_ZF_AGA8_92_D As Short = 1
    Public Const IDX_ZF_AGA8_92_G_1 As Short = 2
    Public Const IDX_ZF_AGA8_92_G_2 As Short = 3
    Public Const IDX_ZF_AGA_NX19_STD As Short = 4
    Public Const IDX_ZF_AGA_NX19_ANALYSIS As Short = 5
    Public Const IDX_ZF_AGA_NX19_CH4_GRAV As Short = 6
    Public Const IDX_ZF_AGA_NX19_HV As Short = 7
    Public Const IDX_ZF_GPSA As Short = 8
    Public Const IDX_ZF_ROT As Short = 9
    Public Const IDX_ZF_GERG_88 As Short = 10
    Public Const IDX_ZF_ENTERED As Short = 11
    Public Const IDX_ZF_GPA_2172_09_SIMPLE As Short = 12
    Public Const IDX_ZF_GPA_2172_09_RIGOROUS As Short = 13
    Public Const IDX_ZF_GERG_2008 As Short = 14
#End Region 'Compressibility Factor Constants
#Region "AGA8-17 Compressibility Factor Constants"
    ''' <summary>
    ''' Calc_ZF never matches these indices directly. Callers pass 16 to 20, which fall into the
    ''' library branch, and Calc_ZF swaps in 24 to 28 just before the library call, so only the
    ''' library ever receives these values.
    ''' </summary>
    Public Const IDX_ZF_AGA8_17_D As Short = 24
    Public Const IDX_ZF_AGA8_17_G_0 As Short = 25
    Public Const IDX_ZF_AGA8_17_G_1 As Short = 26
    Public Const IDX_ZF_AGA8_17_G_2 As Short = 27
    Public Const IDX_ZF_AGA8_17_G_3 As Short = 28
#End Region 'AGA8-17 Compressibility Factor Constants
#Region "ISO 6976 Compressibility Factor Constants"
    ''' <summary>
    ''' Reached the same way: a caller passes 21, and Calc_ZF replaces it with this index before the
    ''' range check and the library call.
    ''' </summary>
    Public Const IDX_ZF_ISO_6976_2016 As Short = 29
#End Region 'ISO 6976 Compressibility Factor Constants
    Public Const MW_AIR As Decimal = 28.96256@
    ''' <summary>
    ''' Holds the last error or warning text, built by Calc_ZF, Ck_Sg_Type and Ck_ZF_Lic_API.
    ''' Calc_ZF clears it at the start of each call, so it reflects only the most recent
    ''' calculation.
    ''' </summary>
    Private calc_msg As String = ""
    ''' <summary>
    ''' Returns Z as 1/h, where h grows with pressure. Above 100, the pressure term is scaled by
    ''' 10^(1.785·SG) and divided by TF^3.825, so Z falls with pressure and gravity and rises with
    ''' temperature. Example: PAVE 500, SG 0.6, TF 520 gives 10^1.071 ≈ 11.78 and h ≈ 1 +
    ''' 500·344400·11.78/2.45e10 ≈ 1.083, so Z ≈ 0.924. At or below 100 the linear form applies:
    ''' PAVE 50 gives h 1.01 and Z ≈ 0.990. Calc_ZF passes pf here without subtracting patm.
    ''' </summary>
    Function Calc_GPSA_Z(ByRef PAVE As Single,
                         ByRef SG As Single,
                         ByRef TF As Single) As Single
        Dim h As Single
        ' A negative TF makes h equal -1, so the function returns -1, the same failure value the
        ' other Z routines in this module return.
        If TF < 0 Then ' Loop Exit Due To Invalid Temperature Value
            h = -1.0!
        Else
            ' A PAVE of exactly 100 takes the linear branch.
            If PAVE > 100.0 Then
                h = 1.0 + PAVE * 344400.0 * 10.0 ^ (1.785 * SG) / TF ^ 3.825
            Else
                h = 1.0 + 0.0002 * PAVE
            End If
        End If
        Calc_GPSA_Z = 1.0! / h
        Exit Function
    End Function
    ''' <summary>
    ''' Reads the composition itself from PRP, in percent, so it never sees the fractions that
    ''' Calc_ZF builds. It picks pressure and temperature adjustment factors by METHOD (1 standard,
    ''' 2 analysis, 3 heating value, 4 methane-gravity) and scales PG and TF into reduced values. It
    ''' then evaluates a piecewise zio expression on that grid, solves a cubic for f and returns
    ''' 1/f². It returns -1 on any failure. PADJ and TADJ start as the raw PG and TF and are
    ''' replaced by the adjusted values once the factors are known. IGNORED becomes 1 when the user
    ''' overrides a range warning.
    ''' </summary>
    Function CALC_NX19(ByRef PG As Single,
                       ByRef SG As Single,
                       ByRef TF As Single,
                       ByRef PRP As String,
                       ByRef METHOD As Short,
                       ByRef PADJ As Single,
                       ByRef TADJ As Single,
                       ByRef IGNORED As Short,
                       ByRef CK_OK As Short,
                       ByRef verbose As Short) As Single
        Dim ff As Single
        Dim f As Single
        Dim phi As Single
        Dim ff2 As Single
        Dim kpi As Single
        Dim zio As Single
        Dim tau As Single
        Dim pseudo_pressure_0_2 As Single
        Dim pseudo_temp_0_2 As Single
        Dim pseudo_pressure_0 As Single
        Dim pseudo_temp_0 As Single
        Dim pseudo_pressure0 As Single
        Dim p0 As Single
        Dim h As Single
        Dim j As Single
        Dim ch4 As Single
        Dim x0 As Single
        Dim pcx As Single
        Dim tcx As Single
        Dim GAS_COMPOSITION(23) As Single
        Dim gas_hv_ok As Single
        Dim gas_sg_type As Short
        Dim gas_mw_ok As Single
        Dim gas_val As Single
        Dim fname As String = ""
        Dim prp_name As String = ""
        'Set Adj Values To Gauge Values
        PADJ = PG : TADJ = TF
        'Read The Specified Gas Components
        If FNCT_GP.Get_GP(1, PRP, GAS_COMPOSITION,
                          gas_hv_ok, fname, gas_mw_ok, prp_name, SG, gas_sg_type, gas_val, 1) = 0 Then
            ' Get_GP returning 0 means the file could not be read. The message appears only when
            ' verbose is nonzero, but -1 is returned either way. Assigning True to the Short
            ' verbose stores -1, which still tests as nonzero.
            If verbose Then
                MsgBox("Error Reading Gas Properties File " & PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...")
                verbose = True
            End If
            CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Analysis File
        End If
        Select Case METHOD
            Case 1 'AGA NX19_Std
                'NX19_STD CORRELATION ***************************************************************************
                '*********************************************************************************
                ' CHECK THE VALIDITY OF THE ENTERED SPECIFIC GRAVITY AND PERCENT CO2 AND PERCENT N2
                '*   VALUES.  IF THEY ARE NOT IN THE CORRECT RANGES, THEN DO NOT PERFORM NX19 STD CALC ...
                '*********************************************************************************
                p0 = GAS_COMPOSITION(4)
                ' Slots 4 and 12 are read as the CO2 and N2 percentages that the messages below
                ' refer to. They stay in percent throughout method 1.
                x0 = GAS_COMPOSITION(12)
                ' Each of the three limits in method 1 is only a warning. When CK_OK and verbose
                ' are both nonzero, the user answers Yes to carry on, which sets IGNORED to 1, or
                ' No to return -1. If either flag is zero, an out-of-range value is accepted
                ' silently and the calculation continues.
                If SG > CDbl(0.75) Then ' Loop Exit Due To Invalid Specific Gravity Value
                    If CK_OK Then
                        If verbose Then
                            verbose = True
                            If MsgBox("Out-Of-Range Value. The Selected Method Requires The Specific Gravity To Be <= 0.75 - Ignore & Continue...",
                                      CType((MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2), MsgBoxStyle), "LantaNia Error...") <> MsgBoxResult.Yes Then
                                CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Specific Gravity Value
                            Else
                                IGNORED = 1
                            End If
                        End If
                    End If
                End If
                If p0 > CDbl(15.0) Then 'Loop Exit Due To Invalid Percent Carbon Dioxide Value
                    If CK_OK Then
                        If verbose Then
                            verbose = True
                            If MsgBox("Out-Of-Range Value. The Selected Method Requires The Percent CO2 To Be <= 15 - Ignore & Continue...",
                                      CType((MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2), MsgBoxStyle), "LantaNia Error...") <> MsgBoxResult.Yes Then
                                CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Carbon Dioxide Value
                            Else
                                IGNORED = 1
                            End If
                        End If
                    End If
                End If
                If x0 > CDbl(15.0) Then 'Loop Exit Due To Invalid Percent Nitrogen Value
                    If CK_OK Then
                        If verbose Then
                            verbose = True
                            If MsgBox("Out-Of-Range Value. The Selected Method Requires The Percent N2 To Be <= 15 - Ignore & Continue...",
                                      CType((MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2), MsgBoxStyle), "LantaNia Error...") <> MsgBoxResult.Yes Then
                                CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Percent Nitrogen Value
                            Else
                                IGNORED = 1
                            End If
                        End If
                    End If
                End If
                '*********************************************************************************
                '* CALCULATE THE PCX AND TCX VALUES ...
                '*********************************************************************************
                pcx = p0 - CDbl(0.392) * x0
                ' pcx and tcx combine the two percentages linearly. Example: CO2 2 and N2 1 give
                ' pcx = 2 − 0.392 = 1.608 and tcx = 2 + 1.681 = 3.681.
                tcx = p0 + CDbl(1.681) * x0
                '*********************************************************************************
                '*  CALCULATE THE ADJUSTED PRESSURE AND TEMPERATURE ...
                '*********************************************************************************
                pseudo_pressure_0 = 156.47 / (160.8 - 7.22 * SG + pcx)
                ' Together with the line above, these are the multipliers applied later to gauge
                ' pressure and temperature. Continuing the example with SG 0.6, the pressure
                ' factor is 156.47/(160.8 − 4.332 + 1.608) ≈ 0.9898 and the temperature factor is
                ' 226.29/(99.15 + 127.14 − 3.681) ≈ 1.0165.
                pseudo_temp_0 = 226.29 / (99.15 + 211.9 * SG - tcx)
            Case 2
                ' ANALYSIS CORRELATION ***********************************************************
                '
                ' CALCULATE THE TOTAL CONCENTRATION OF THE HIGH HEAT VALUE COMPONENTS ***************
                Dim ck_psd_ana_hv(17) As Single
                ' Method 2 ignores SG and builds both factors from the full analysis. Each of
                ' slots 0 to 17 is weighted by a per-slot coefficient, and the same array is
                ' refilled with a second coefficient set for the temperature pass. Slots 18 to 23
                ' never contribute.
                Dim sum_psd_ana_hv As Single
                Dim idx_psd_ana As Short
                ' Index 17 is 0 in both coefficient sets, so slot 17 is read in the loops but adds
                ' nothing to either sum.
                ck_psd_ana_hv(0) = 547
                ck_psd_ana_hv(1) = 529
                ck_psd_ana_hv(2) = 551
                ck_psd_ana_hv(3) = 507.5
                ck_psd_ana_hv(4) = 1072
                ck_psd_ana_hv(5) = 712
                ck_psd_ana_hv(6) = 731
                ck_psd_ana_hv(7) = 33
                ck_psd_ana_hv(8) = 400
                ck_psd_ana_hv(9) = 440
                ck_psd_ana_hv(10) = 188
                ck_psd_ana_hv(11) = 673
                ck_psd_ana_hv(12) = 492
                ck_psd_ana_hv(13) = 731
                ck_psd_ana_hv(14) = 483
                ck_psd_ana_hv(15) = 485
                ck_psd_ana_hv(16) = 617
                ck_psd_ana_hv(17) = 0
                sum_psd_ana_hv = CDbl(0.0!)
                ' Slot percentages are divided by 100, so the sum is a mole-fraction-weighted
                ' total. Example: a composition that is 100 in slot 0 and zero elsewhere sums to
                ' 547 in this pass and to 239 in the second.
                For idx_psd_ana = 0 To 17 Step 1%
                    sum_psd_ana_hv = GAS_COMPOSITION(idx_psd_ana) / 100.0! * ck_psd_ana_hv(idx_psd_ana) + sum_psd_ana_hv
                Next idx_psd_ana
                ' A zero or negative sum, such as an all-zero composition, would make the
                ' 671.4/sum division meaningless, so it returns -1 instead.
                If sum_psd_ana_hv <= CDbl(0.0) Then
                    If verbose Then
                        verbose = True
                        MsgBox("Error Calculating Adjusted Pressure - Invalid Composition Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Error Calculating Adjusted Pressure
                End If
                ' Single-slot example: 671.4/547 ≈ 1.227 becomes the pressure factor.
                pseudo_pressure_0 = 671.4 / sum_psd_ana_hv
                ' CALCULATE THE TOTAL CONCENTRATION OF THE HIGH PSUEDO TEMPERATURE COMPONENTS ***************
                ck_psd_ana_hv(0) = 239
                ' The second coefficient set overwrites the first in place. The pressure factor
                ' has already been stored, so reusing the array loses nothing.
                ck_psd_ana_hv(1) = 734
                ck_psd_ana_hv(2) = 766
                ck_psd_ana_hv(3) = 239.57
                ck_psd_ana_hv(4) = 510
                ck_psd_ana_hv(5) = 550
                ck_psd_ana_hv(6) = 508.54
                ck_psd_ana_hv(7) = 10
                ck_psd_ana_hv(8) = 972
                ck_psd_ana_hv(9) = 911
                ck_psd_ana_hv(10) = 60
                ck_psd_ana_hv(11) = 344
                ck_psd_ana_hv(12) = 216
                ck_psd_ana_hv(13) = 278
                ck_psd_ana_hv(14) = 830
                ck_psd_ana_hv(15) = 846
                ck_psd_ana_hv(16) = 666
                ck_psd_ana_hv(17) = 0
                sum_psd_ana_hv = CDbl(0.0!)
                For idx_psd_ana = 0 To 17 Step 1%
                    sum_psd_ana_hv = GAS_COMPOSITION(idx_psd_ana) / 100.0! * ck_psd_ana_hv(idx_psd_ana) + sum_psd_ana_hv
                Next idx_psd_ana
                If sum_psd_ana_hv <= CDbl(0.0) Then
                    If verbose Then
                        verbose = True
                        MsgBox("Error Calculating Adjusted Temperature - Invalid Composition Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Error Calculating Adjusted Temperature
                End If
                ' Single-slot example: 359.46/239 ≈ 1.504 becomes the temperature factor.
                pseudo_temp_0 = 359.46 / sum_psd_ana_hv
            Case 3
                'HV CORRELATION ***************************************************************************
                p0 = GAS_COMPOSITION(4)
                ' In methods 3 and 4 the limits are hard stops, unlike method 1. CK_OK is not
                ' consulted, the user cannot override, and -1 is returned whether or not a message
                ' is shown.
                x0 = GAS_COMPOSITION(12)
                If SG > CDbl(0.75) Then 'Loop Exit Due To Invalid Specific Gravity Value
                    If verbose Then
                        verbose = True
                        MsgBox("Specific Gravity Too Large (Must Be <= 0.75).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Specific Gravity Value
                End If
                If p0 > CDbl(15.0!) Then 'Loop Exit Due To Invalid Percent Carbon Dioxide Value
                    If verbose Then
                        verbose = True
                        MsgBox("Percent CO2 Too Large (Must Be <= 15).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Percent Carbon Dioxide Value
                End If
                If x0 > CDbl(15.0!) Then 'Loop Exit Due To Invalid Percent Nitrogen Value
                    If verbose Then
                        verbose = True
                        MsgBox("Percent N2 Too Large (Must Be <= 15).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Percent Nitrogen Value
                End If
                'Convert Percent To Fractional Mol Fraction
                p0 /= 100.0!
                ' The formulas below take mole fractions, so the percentages are scaled here,
                ' after the percent-based limit checks have run.
                x0 /= 100.0!
                ' h is linear in the heating value read from the file (gas_hv_ok) and in the CO2
                ' and N2 fractions; SG plays no part beyond its limit check. Example: heating
                ' value 1000, CO2 0.02 and N2 0.01 give h = 693 − 20.29 + 7.58 − 2.01 ≈ 678.28, so
                ' the pressure factor is 671.4/678.28 ≈ 0.9899.
                h = 693 - 0.02029 * gas_hv_ok + 379 * p0 - 201 * x0
                If h <= CDbl(0.0) Then
                    If verbose Then
                        verbose = True
                        MsgBox("Error Calculating Adjusted Pressure - Invalid Composition Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Calculated Value
                End If
                pseudo_pressure_0 = 671.4 / h
                ' Same example: j = 124.7 + 220.3 + 7.70 + 0.91 ≈ 353.61, so the temperature
                ' factor is 359.46/353.61 ≈ 1.0165. A j at or below zero is rejected because it
                ' would flip the sign of, or break, the division.
                j = 124.7 + 0.2203 * gas_hv_ok + 384.99 * p0 + 91.11 * x0
                If j <= CDbl(0.0) Then 'Loop Exit Due To Invalid Calculated Value
                    If verbose Then
                        verbose = True
                        MsgBox("Error Calculating Adjusted Temperature - Invalid Composition Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Calculated Value
                End If
                pseudo_temp_0 = 359.46 / j
            Case 4
                'CH4_GRAV CORRELATION ***************************************************************************************************************
                p0 = GAS_COMPOSITION(4)
                x0 = GAS_COMPOSITION(12)
                ch4 = GAS_COMPOSITION(11)
                ' Method 4 demands the opposite gravity range to methods 1 and 3. SG below 0.75 is
                ' a hard stop, and exactly 0.75 passes.
                If SG < CDbl(0.75) Then
                    If verbose Then 'Loop Exit Due To Invalid Sg Value
                        verbose = True
                        MsgBox("Specific Gravity Too Small (Must Be >= 0.75).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Sg Value
                End If
                If p0 > CDbl(15.0!) Then 'Loop Exit Due To Invalid Percent Carbon Dioxide Value
                    If verbose Then
                        verbose = True
                        MsgBox("Percent CO2 Too Large (Must Be <= 15).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Percent Carbon Dioxide Value
                End If
                If x0 > CDbl(15.0!) Then 'Loop Exit Due To Invalid Percent Nitrogen Value
                    If verbose Then
                        verbose = True
                        MsgBox("Percent N2 Too Large (Must Be <= 15).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Percent Nitrogen Value
                End If
                'Convert Percent To Fractional Mol Fraction
                p0 /= 100.0! : x0 /= 100.0! : ch4 /= 100.0!
                ' Both factors are linear in SG and the scaled fractions, and each must stay
                ' positive or -1 is returned. Example with SG 0.8, fractions 0.02 and 0.01, and
                ' the ch4 term at 0: h ≈ 891.11 − 138.05 + 8.86 − 2.32 = 759.60, so the pressure
                ' factor is ≈ 0.884.
                h = 891.11 - 172.56 * SG + 443.04 * p0 - 232.23 * x0 - 122.52 * ch4
                If h <= CDbl(0.0) Then 'Loop Exit Due To Invalid Composition Values
                    If verbose Then
                        verbose = True
                        MsgBox("Error Calculating Adjusted Pressure - Invalid Composition Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Composition Values
                End If
                pseudo_pressure_0 = 671.4 / h
                j = 327.77 + 214.82 * SG - 144.12 * p0 - 319.52 * x0 - 102.78 * ch4
                If j <= CDbl(0.0) Then 'Loop Exit Due To Invalid Composition Values
                    If verbose Then
                        verbose = True
                        MsgBox("Error Calculating Adjusted Temperature - Invalid Composition Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Composition Values
                End If
                pseudo_temp_0 = 359.46 / j
        End Select
        ' A METHOD outside 1 to 4 matches no case and leaves both factors at 0. PADJ and TADJ then
        ' become 0, TEMP_REDUCED is 0, and the range tests below send the call to the out-of-range
        ' error, which returns -1.
        Dim PRES_REDUCED As Single
        Dim TEMP_REDUCED As Single
        ' PADJ and TADJ go back through ByRef. Calc_ZF passes throwaway locals for them.
        PADJ = PG * pseudo_pressure_0
        ' 14.7 is added to the adjusted gauge pressure before dividing by 1000, and the adjusted
        ' temperature is divided by 500. The branch limits below are written in these reduced
        ' units. Example: PG 500 with factor 0.9898 gives PADJ 494.9 and PRES_REDUCED ≈ 0.510. TF
        ' 520 with factor 1.0165 gives TADJ ≈ 528.6 and TEMP_REDUCED ≈ 1.057.
        PRES_REDUCED = (PADJ + 14.7) / 1000
        TADJ = TF * pseudo_temp_0
        TEMP_REDUCED = TADJ / 500
        '' ******************************************************************************
        '' INTERPOLATION OF COMPRESSIBILITY FACTORS ....
        '' BASED ON BUCKINGHAM-REAMER CORRELATION
        '' ******************************************************************************
        If PRES_REDUCED >= 0.0! And PRES_REDUCED <= 2.0! And TEMP_REDUCED >= 1.09 And TEMP_REDUCED <= 1.4 Then
            ' The branches are tried in order and their ranges share edges, so a boundary value
            ' goes to the first one that matches. For example, TEMP_REDUCED exactly 1.09 with
            ' PRES_REDUCED up to 2 lands here. This branch covers reduced pressure 0 to 2 at
            ' reduced temperature 1.09 to 1.4.
            zio = 1.0! _
                  - CDbl(0.00075) * PRES_REDUCED ^ CDbl(2.3) * Math.Exp(-20.0 * (TEMP_REDUCED - CDbl(1.09))) _
                  - CDbl(0.0011) * (TEMP_REDUCED - CDbl(1.09)) ^ 0.5 * PRES_REDUCED ^ 2.0 * (CDbl(2.17) + CDbl(1.4) * (TEMP_REDUCED - CDbl(1.09)) ^ 0.5 - PRES_REDUCED) ^ 2.0
        ElseIf PRES_REDUCED >= CDbl(0.0) And PRES_REDUCED <= CDbl(1.3) And
       TEMP_REDUCED >= CDbl(0.84) And TEMP_REDUCED <= CDbl(1.09) Then
            ' Covers reduced pressure 0 to 1.3 at reduced temperature 0.84 to 1.09. For the
            ' running example (0.510, 1.057): 0.510^2.3 ≈ 0.212 and 2 − e^(−0.656) ≈ 1.481. The
            ' first correction is then ≈ 0.000236 and the quartic term only ≈ 0.000001, leaving
            ' zio ≈ 0.99976.
            zio = CDbl(1.0) _
         - CDbl(0.00075) * PRES_REDUCED ^ CDbl(2.3) * (2 - Math.Exp(-20.0 * (1.09 - TEMP_REDUCED))) _
                - 1.317 * (1.09 - TEMP_REDUCED) ^ 4.0 * PRES_REDUCED * (1.69 - PRES_REDUCED ^ 2.0)
        ElseIf PRES_REDUCED >= CDbl(1.3) And PRES_REDUCED <= CDbl(2.0) And TEMP_REDUCED >= CDbl(0.88) And TEMP_REDUCED <= CDbl(1.09) Then
            ' Covers reduced pressure 1.3 to 2 at reduced temperature 0.88 to 1.09. The added term
            ' carries a (PRES_REDUCED − 1.3) factor, so at pressure 1.3 it vanishes. The previous
            ' branch's last term also vanishes there because 1.69 − 1.3² = 0, so the two formulas
            ' agree at 1.3.
            zio = CDbl(1.0) - CDbl(0.00075) * PRES_REDUCED ^ CDbl(2.3) * (CDbl(2) - Math.Exp(CDbl(-20.0) * (CDbl(1.09) - TEMP_REDUCED))) + CDbl(0.455) *
            (CDbl(200.0) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(6.0) - CDbl(0.03249) * (CDbl(1.09) - TEMP_REDUCED) + CDbl(2.0167) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(2.0) - CDbl(18.028) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(3.0) + CDbl(42.844) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(4.0)) *
            (PRES_REDUCED - CDbl(1.3)) * (CDbl(4.019520048709197) - PRES_REDUCED ^ CDbl(2.0))
        ElseIf PRES_REDUCED >= CDbl(1.3) And PRES_REDUCED <= CDbl(2.0) And TEMP_REDUCED >= CDbl(0.84) And TEMP_REDUCED <= CDbl(0.88) Then
            ' The same as the branch above except for the last factor. Its constant 1.69·2^(1.25 +
            ' 80(0.88 − T)²) depends on temperature, and at T = 0.88 it equals 1.69·2^1.25 ≈
            ' 4.0195, the constant used above, so the two pieces meet there.
            zio = CDbl(1.0) - CDbl(0.00075) * PRES_REDUCED ^ CDbl(2.3) * (CDbl(2.0) - Math.Exp(CDbl(-20.0) * (CDbl(1.09) - TEMP_REDUCED))) + CDbl(0.455) *
            (CDbl(200.0) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(6.0) - CDbl(0.03249) * (CDbl(1.09) - TEMP_REDUCED) + CDbl(2.0167) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(2.0) - CDbl(18.028) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(3.0) + CDbl(42.844) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(4.0)) *
            (PRES_REDUCED - CDbl(1.3)) * (CDbl(1.69) * CDbl(2.0) ^ (CDbl(1.25) + CDbl(80.0) * (CDbl(0.88) - TEMP_REDUCED) ^ CDbl(2.0)) - PRES_REDUCED ^ CDbl(2.0))
        ElseIf PRES_REDUCED >= CDbl(2.0) And PRES_REDUCED <= CDbl(5.0) And TEMP_REDUCED >= CDbl(0.84) And TEMP_REDUCED <= CDbl(0.88) Then
            ' INTERPOLATION OF COMPRESSIBILITY FACTORS VALUES
            pseudo_pressure_0_2 = CALC_NX19_Y(TEMP_REDUCED, PRES_REDUCED, pseudo_pressure0)
            ' Covers reduced pressure 2 to 5 at reduced temperature 0.84 to 0.88. zio is evaluated
            ' at pressure 2 and then reduced by the CALC_NX19_Y correction for the excess above 2.
            ' The clamp must come after the CALC_NX19_Y call, because that call writes
            ' PRES_REDUCED − 2 into pseudo_pressure0 through its ByRef third argument. Since these
            ' branches require PRES_REDUCED ≥ 2, the clamp always yields 2.
            If PRES_REDUCED > CDbl(2.0) Then
                pseudo_pressure0 = CDbl(2.0)
            Else
                pseudo_pressure0 = PRES_REDUCED
            End If
            zio = CDbl(1.0) - CDbl(0.00075) * pseudo_pressure0 ^ CDbl(2.3) * (CDbl(2) - Math.Exp(CDbl(-20) * (CDbl(1.09) - TEMP_REDUCED))) + 0.455 *
            (CDbl(200.0) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(6.0) - CDbl(0.03249) * (CDbl(1.09) - TEMP_REDUCED) + CDbl(2.0167) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(2.0) - CDbl(18.028) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(3.0) + CDbl(42.844) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(4.0)) *
            (pseudo_pressure0 - CDbl(1.3)) * (CDbl(1.69) * CDbl(2.0) ^ (CDbl(1.25) + CDbl(80.0) * (CDbl(0.88) - TEMP_REDUCED) ^ CDbl(2.0)) - pseudo_pressure0 ^ CDbl(2.0))
            ' Subtracting the correction continues the curve past pressure 2. Example: at
            ' TEMP_REDUCED 1.0 and PRES_REDUCED 3, the correction traced under CALC_NX19_Y is ≈
            ' 0.0288.
            zio -= pseudo_pressure_0_2
        ElseIf PRES_REDUCED >= CDbl(2.0) And PRES_REDUCED <= CDbl(5.0) And TEMP_REDUCED >= CDbl(0.88) And TEMP_REDUCED <= CDbl(1.09) Then
            ' INTERPOLATION OF COMPRESSIBILITY FACTORS VALUES
            pseudo_pressure_0_2 = CALC_NX19_Y(TEMP_REDUCED, PRES_REDUCED, pseudo_pressure0)
            ' Covers reduced pressure 2 to 5 at reduced temperature 0.88 to 1.09. It follows the
            ' same pattern, with the 0.88 to 1.09 formula evaluated at pressure 2.
            If PRES_REDUCED > CDbl(2.0) Then
                pseudo_pressure0 = CDbl(2.0)
            Else
                pseudo_pressure0 = PRES_REDUCED
            End If
            zio = CDbl(1.0) - 0.00075 * pseudo_pressure0 ^ CDbl(2.3) * (CDbl(2) - Math.Exp(-20.0 * (1.09 - TEMP_REDUCED))) + 0.455 *
            (CDbl(200.0) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(6.0) - CDbl(0.03249) * (CDbl(1.09) - TEMP_REDUCED) + CDbl(2.0167) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(2.0) - CDbl(18.028) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(3.0) + CDbl(42.844) * (CDbl(1.09) - TEMP_REDUCED) ^ CDbl(4.0)) *
            (pseudo_pressure0 - CDbl(1.3)) * (CDbl(4.019520048709197) - pseudo_pressure0 ^ CDbl(2.0))
            zio -= pseudo_pressure_0_2
        ElseIf PRES_REDUCED >= CDbl(2.0) And PRES_REDUCED <= CDbl(5.0) And TEMP_REDUCED >= CDbl(1.09) And TEMP_REDUCED <= CDbl(1.32) Then
            ' INTERPOLATION OF COMPRESSIBILITY FACTORS VALUES
            pseudo_pressure_0_2 = CALC_NX19_Y(TEMP_REDUCED, PRES_REDUCED, pseudo_pressure0)
            ' Covers reduced pressure 2 to 5 at reduced temperature 1.09 to 1.32, using the first
            ' branch's formula at pressure 2. Temperatures between 1.32 and 1.4 above pressure 2
            ' are handled by the next branch.
            If PRES_REDUCED > CDbl(2.0) Then
                pseudo_pressure0 = CDbl(2.0)
            Else
                pseudo_pressure0 = PRES_REDUCED
            End If
            zio = CDbl(1.0) - 0.00075 * pseudo_pressure0 ^ CDbl(2.3) * Math.Exp(-20.0 * (TEMP_REDUCED - 1.09)) - 0.0011 * (TEMP_REDUCED - 1.09) ^ 0.5 * pseudo_pressure0 ^ 2.0 * (CDbl(2.17) + CDbl(1.4) * (TEMP_REDUCED - 1.09) ^ 0.5 - pseudo_pressure0) ^ 2.0
            zio -= pseudo_pressure_0_2
        ElseIf PRES_REDUCED >= CDbl(2.0) And PRES_REDUCED <= CDbl(5.0) And TEMP_REDUCED >= CDbl(1.32) And TEMP_REDUCED <= CDbl(1.4) Then
            pseudo_temp_0_2 = (TEMP_REDUCED - CDbl(1.32)) ^ CDbl(2.0) * (PRES_REDUCED - CDbl(2.0)) * (3 - 1.483 * (PRES_REDUCED - 2) - 0.1 * (PRES_REDUCED - 2) ^ 2.0 + 0.0833 * (PRES_REDUCED - 2) ^ 3.0)
            ' INTERPOLATION OF COMPRESSIBILITY FACTORS VALUES
            pseudo_pressure_0_2 = CALC_NX19_Y(TEMP_REDUCED, PRES_REDUCED, pseudo_pressure0)
            If PRES_REDUCED > CDbl(2.0) Then
                pseudo_pressure0 = CDbl(2.0)
            Else
                pseudo_pressure0 = PRES_REDUCED
            End If
            zio = CDbl(1.0) - 0.00075 * pseudo_pressure0 ^ CDbl(2.3) * Math.Exp(-20.0 * (TEMP_REDUCED - 1.09)) - 0.0011 * (TEMP_REDUCED - 1.09) ^ 0.5 * pseudo_pressure0 ^ 2.0 * (CDbl(2.17) + CDbl(1.4) * (TEMP_REDUCED - 1.09) ^ 0.5 - pseudo_pressure0) ^ 2.0
            zio = zio - pseudo_pressure_0_2 - pseudo_temp_0_2
        Else
            ' Any point off the grid, including a negative reduced pressure or a reduced
            ' temperature below 0.84, returns -1 here.
            If verbose Then 'Loop Exit Due To Invalid Pressure Or Temperature Values
                verbose = True
                MsgBox("Pressure Or Temperature Out-Of-Range.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            CALC_NX19 = -1 : Exit Function 'Loop Exit Due To Invalid Pressure Or Temperature Values
        End If
        ff = 0.0330378 * TEMP_REDUCED ^ -2.0 -
            0.0221323 * TEMP_REDUCED ^ -3.0 +
            0.0161353 * TEMP_REDUCED ^ -5.0
        ff2 = (0.265827 * TEMP_REDUCED ^ -2.0 + 0.0457697 * TEMP_REDUCED ^ -4.0 - 0.133185 * TEMP_REDUCED ^ -1.0) / ff
        ' phi and kpi set up a depressed cubic, and tau is the cube root of kpi + √(kpi² + phi³),
        ' the usual closed form for one root. zio enters only through kpi. The VB ^ operator uses
        ' Math.Pow, so a negative radicand or cube-root base yields NaN, which then carries
        ' through to the returned value without raising an error.
        phi = (3 - ff * ff2 ^ 2.0) / (9 * ff * PRES_REDUCED ^ 2.0)
        kpi = (9 * ff2 - 2 * ff * ff2 ^ 3.0) / 54.0 / ff / PRES_REDUCED ^ 3.0 - zio / 2 / ff / PRES_REDUCED ^ 2.0
        tau = (kpi + (kpi ^ 2.0 + phi ^ 3.0) ^ 0.5) ^ (1.0 / 3.0)
        ' f is the root term divided by 1 + 0.00132/TEMP_REDUCED^3.25. The function returns 1/f²,
        ' so a larger f gives a smaller compressibility factor.
        f = (phi / tau - tau + ff2 / 3 / PRES_REDUCED) ^ 0.5 / (1.0 + 0.00132 / TEMP_REDUCED ^ 3.25)
        '' ******************************************************************************
        '' ******************************************************************************
        CALC_NX19 = 1.0! / f ^ 2.0!
        On Error GoTo 0
        Exit Function
    End Function
    ''' <summary>
    ''' Converts pressure and temperature for the ISO range check, then reads the composition from
    ''' PRP and scales it to fractions. It then either computes Z locally or forwards to the
    ''' external library. It returns 1.0 for method 0, for method 15, for an index the library
    ''' branch does not list, when the license check fails, and when the library returns -99. It
    ''' returns 0.0 for the entered method. Otherwise it returns the computed Z or a negative error
    ''' code. ck_ok enables the overridable range warnings, verbose enables message boxes, and both
    ''' ignored and verbose are written back to the caller.
    ''' </summary>
    Function Calc_ZF(ByVal calc_method As Short,
                   ByVal pf As Single,
                   ByRef patm As Single,
                   ByRef pb As Single,
                   ByRef tb As Single,
                   ByVal sg As Single,
                   ByRef tf As Single,
                   ByRef PRP As String,
                   ByRef roe As Single,
                   ByRef ignored As Short,
                   Optional ByVal ck_ok As Short = False,
                   Optional ByRef verbose As Short = 1) As Double
        Dim v As Single
        Dim ff As Single
        Dim gas_hv_ok As Single
        Dim use_api_calc As Short
        Dim prp_name As String
        Dim gas_prp_name As String
        Dim GAS_COMPOSITION(23) As Single
        Dim GAS_COMPOSITION_zf(23) As Decimal
        Dim gas_sg_type As Short
        Dim gas_mw_ok As Single
        Dim gas_val As Single
        Dim sg_ck As Single
        Dim idx As Short
        Dim res As Short
        Dim pf_psia As Double = CDbl(0.0!)
        Dim tf_fk As Double = CDbl(0.0!)
        ' Starting at 1.0 means any path that exits without assigning, such as method 15 or a
        ' failed license check, returns unity.
        Calc_ZF = CDbl(1.0!) : use_api_calc = 0 : calc_msg = "" : prp_name = "" : gas_prp_name = ""
        ' pf_psia and tf_fk feed only the ISO 6976 range check. Every other method receives the
        ' original pf and tf.
        pf_psia = pf / 0.14503774389728313
        tf_fk = tf / 1.8
        '*******************************************************************************
        'Initialize Gas Composition Values
        For idx = 0 To 23 Step 1%
            GAS_COMPOSITION(idx) = CDbl(0)
        Next idx
        '*******************************************************************************
        'Read The Calculated Gas Properties Values.
        If sg <> CDbl(0.0) Then sg_ck = sg
        ' A nonzero sg is saved first, so that if sg is zero after Get_GP the line below restores
        ' the caller's value. When the caller passed zero, sg_ck is also zero and sg keeps
        ' whatever the read produced.
        If FNCT_GP.Get_GP(1, PRP, GAS_COMPOSITION,
                          gas_hv_ok, prp_name, gas_mw_ok, gas_prp_name, sg, gas_sg_type, gas_val, 0) = 0 Then
            If verbose Then
                calc_msg = "Error Reading Gas Properties File"
                MsgBox(calc_msg & " " & PRP & "...", MsgBoxStyle.Critical, "LantaNia Error...")
                verbose = True
            End If
            Calc_ZF = -1 : Exit Function
        End If
        If sg = CDbl(0.0) Then sg = sg_ck
        '*******************************************************************************
        ' CONVERT PERCENT TO FRACTIONAL MOL FRACTION, AS APPROPRIATE - [FRAC = (%/100.0!)]
        '*******************************************************************************
        For idx = 0 To 23 Step 1
            ' From here on the local array holds fractions. The NX19 methods never see it, because
            ' CALC_NX19 reads the file again and works in percent.
            GAS_COMPOSITION(idx) = GAS_COMPOSITION(idx) / CDbl(100.0)
        Next idx
        ' ----------------------------------------------------------------
        ' 8. CALCULATE BASE, APPLIED, FLOWING COMPRESSIBILITY FACTOR...
        '----------------------------------------------------------------
        Dim pf_gg_ck As Single
        Select Case calc_method
            Case IDX_ZF_NONE
                Calc_ZF = 1.0
            Case IDX_ZF_AGA_NX19_STD
                ' The NX19 methods receive gauge pressure pf − patm, while GPSA and the library
                ' calls get pf as passed. IDX_ZF_AGA_NX19_CH4_GRAV maps to CALC_NX19 method 4 and
                ' IDX_ZF_AGA_NX19_HV maps to method 3. v and ff only collect the adjusted pressure
                ' and temperature and are then discarded.
                pf_gg_ck = pf - patm
                Calc_ZF = CALC_NX19(pf_gg_ck, sg, tf, PRP, 1, v, ff,
                                    ignored, ck_ok, verbose)
            Case IDX_ZF_AGA_NX19_ANALYSIS
                pf_gg_ck = pf - patm
                Calc_ZF = CALC_NX19(pf_gg_ck, sg, tf, PRP, 2, v, ff,
                                    ignored, ck_ok, verbose)
            Case IDX_ZF_AGA_NX19_CH4_GRAV
                pf_gg_ck = pf - patm
                Calc_ZF = CALC_NX19(pf_gg_ck, sg, tf, PRP, 4, v, ff,
                                    ignored, ck_ok, verbose)
            Case IDX_ZF_AGA_NX19_HV
                pf_gg_ck = pf - patm
                Calc_ZF = CALC_NX19(pf_gg_ck, sg, tf, PRP, 3, v, ff,
                                    ignored, ck_ok, verbose)
            Case IDX_ZF_GPSA
                Calc_ZF = Calc_GPSA_Z(pf, sg, tf)
            Case IDX_ZF_ROT
                Calc_ZF = Calc_ROT(pf)
            Case IDX_ZF_GERG_88
                ' GERG-88 is handled by another module, which reads PRP itself and receives pf and
                ' tf unconverted.
                Calc_ZF = FNCT_GERG_88.Calc_GERG_88_Detail(pf, tf, PRP, roe, ck_ok, verbose)
            Case IDX_ZF_ENTERED
                ' An entered value is not computed here. 0.0 is returned, and use_api_calc stays
                ' 0, so the library is skipped.
                Calc_ZF = 0.0
            ' Index 15 runs no code. Calc_ZF keeps its initial 1.0 and exits at the check below.
            Case 15
            Case Else
                ' Every other index, including 1 to 3, 12 to 14 and 16 to 21, goes to the external
                ' library.
                use_api_calc = 1
        End Select
        If use_api_calc = 0 Then Exit Function
        '*******************************************************************************
        ' This Function Is Located In A DLL File Which Is Included In This Project.
        If DLL_GCAPI.Ck_API_Lic(True) Then
            ' Negative library results are error codes. ZF_Err_Msg_Handling turns them into text
            ' in the AGA8-92 and GPA branches; the GERG-2008, AGA8-17 and ISO branches return them
            ' unchanged.
            Select Case calc_method
                Case IDX_ZF_AGA8_92_D
                    ' GAS_COMPOSITION(0) is passed as the composition argument in every library
                    ' call. The branches below first overwrite chosen slots of the array.
                    Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                    pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                    If Calc_ZF < 0 Then
                        calc_msg = ZF_Err_Msg_Handling(Calc_ZF)
                        If verbose Then
                            MsgBox(calc_msg,
                                   MsgBoxStyle.Critical, "LantaNia Error...")
                            verbose = True
                        End If
                    End If
                Case IDX_ZF_AGA8_92_G_1
                    ' For this input set, slots 0 to 2 are replaced with the heating value, the
                    ' gravity and the fraction from slot 17, overwriting the fractions that were
                    ' there.
                    GAS_COMPOSITION(0) = gas_hv_ok
                    GAS_COMPOSITION(1) = sg
                    GAS_COMPOSITION(2) = GAS_COMPOSITION(17)
                    ' Ck_Sg_Type returns -1 only when the user declines the real-gas gravity
                    ' warning. The method then returns -1 without calling the library.
                    If Ck_Sg_Type(gas_sg_type, ck_ok, verbose, ignored) Then
                        Calc_ZF = -1 : Exit Function
                    Else
                        Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                        pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                        If Calc_ZF < 0 Then
                            calc_msg = ZF_Err_Msg_Handling(Calc_ZF)
                            If verbose Then
                                MsgBox(calc_msg,
                                       MsgBoxStyle.Critical, "LantaNia Error...")
                                verbose = True
                            End If
                        End If
                    End If
                Case IDX_ZF_AGA8_92_G_2
                    ' Slot 0 keeps its fraction here, while slots 1 to 3 receive the gravity and
                    ' the values from slots 17 and 21.
                    GAS_COMPOSITION(1) = sg
                    GAS_COMPOSITION(2) = GAS_COMPOSITION(17)
                    GAS_COMPOSITION(3) = GAS_COMPOSITION(21)
                    If Ck_Sg_Type(gas_sg_type, ck_ok, verbose, ignored) Then
                        Calc_ZF = -1 : Exit Function
                    Else
                        Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                                             pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                        If Calc_ZF < 0 Then
                            calc_msg = ZF_Err_Msg_Handling(Calc_ZF)
                            If verbose Then
                                MsgBox(calc_msg,
                                       MsgBoxStyle.Critical, "LantaNia Error...")
                                verbose = True
                            End If
                        End If
                    End If
                Case IDX_ZF_GPA_2172_09_SIMPLE, IDX_ZF_GPA_2172_09_RIGOROUS
                    Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                    pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                    If Calc_ZF < 0 Then
                        calc_msg = ZF_Err_Msg_Handling(Calc_ZF)
                        If verbose Then
                            MsgBox(calc_msg,
                                   MsgBoxStyle.Critical, "LantaNia Error...")
                            verbose = True
                        End If
                    End If
                Case IDX_ZF_GERG_2008
                    Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                    pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                Case 16
                    ' Caller index 16 becomes IDX_ZF_AGA8_17_D (24) for the library. The fractions
                    ' are mapped into the Decimal array, and any nonzero result from the detail
                    ' range check is returned directly as the method's value, without message
                    ' mapping.
                    calc_method = FNCT_ZF.IDX_ZF_AGA8_17_D
                    FNCT_AGA8_17D.Map_PP_To_X_AGA8_17(GAS_COMPOSITION, GAS_COMPOSITION_zf)
                    res = FNCT_AGA8_17D.Ck_Values_AGA8_17_Detail(tf, pf, GAS_COMPOSITION_zf, gas_hv_ok, sg, verbose)
                    If res Then
                        Calc_ZF = res
                        Exit Function
                    Else
                        Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                        pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                    End If
                Case 17
                    'Gross Method
                    calc_method = IDX_ZF_AGA8_17_G_0
                    ' Slots 9 to 12 are added into slot 8 before the gross check and the library
                    ' call. Their own values are left in place.
                    GAS_COMPOSITION(8) = GAS_COMPOSITION(8) + GAS_COMPOSITION(9) + GAS_COMPOSITION(10) + GAS_COMPOSITION(11) + GAS_COMPOSITION(12)
                    ' The gross range checks run only when ck_ok is nonzero, and any nonzero
                    ' result is returned as is. When the user ignores a warning,
                    ' Display_Msgs_Gross_2017 clears ck_ok, so the library call below receives 0.
                    If ck_ok Then
                        Calc_ZF = Display_Msgs_Gross_2017(gas_sg_type, ck_ok, verbose, ignored, GAS_COMPOSITION, GAS_COMPOSITION_zf, tf, pf, gas_hv_ok, sg, calc_method)
                        If Calc_ZF <> 0 Then Exit Function
                    End If
                    Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                    pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                Case 18
                    'Gross Method
                    calc_method = IDX_ZF_AGA8_17_G_1
                    ' Slots 9 to 11 are replaced with the heating value, the gravity and the
                    ' gravity-type flag. Cases 19 and 20 set only slots 10 and 11.
                    GAS_COMPOSITION(9) = gas_hv_ok
                    GAS_COMPOSITION(10) = sg
                    GAS_COMPOSITION(11) = gas_sg_type
                    If ck_ok Then
                        Calc_ZF = Display_Msgs_Gross_2017(gas_sg_type, ck_ok, verbose, ignored, GAS_COMPOSITION, GAS_COMPOSITION_zf, tf, pf, gas_hv_ok, sg, calc_method)
                        If Calc_ZF <> 0 Then Exit Function
                    End If
                    Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                    pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                Case 19
                    'Gross Method
                    calc_method = IDX_ZF_AGA8_17_G_2
                    GAS_COMPOSITION(10) = sg
                    GAS_COMPOSITION(11) = gas_sg_type
                    If ck_ok Then
                        Calc_ZF = Display_Msgs_Gross_2017(gas_sg_type, ck_ok, verbose, ignored, GAS_COMPOSITION, GAS_COMPOSITION_zf, tf, pf, gas_hv_ok, sg, calc_method)
                        If Calc_ZF <> 0 Then Exit Function
                    End If
                    Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                    pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                Case 20
                    'Gross Method
                    calc_method = IDX_ZF_AGA8_17_G_3
                    GAS_COMPOSITION(10) = sg
                    GAS_COMPOSITION(11) = gas_sg_type
                    If ck_ok Then
                        Calc_ZF = Display_Msgs_Gross_2017(gas_sg_type, ck_ok, verbose, ignored, GAS_COMPOSITION, GAS_COMPOSITION_zf, tf, pf, gas_hv_ok, sg, calc_method)
                        If Calc_ZF <> 0 Then Exit Function
                    End If
                    Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                    pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                Case 21
                    ' Reference temperatures are set before the ISO check runs. A negative check
                    ' result returns -99 straight away, so it skips the -99-to-1.0 conversion
                    ' below and the caller receives -99.
                    calc_method = IDX_ZF_ISO_6976_2016
                    FNCT_ISO_6976_2016.Set_Ref_Temps_ISO_6976()
                    res = FNCT_ISO_6976_2016.Ck_Values_ISO_6976_16_Z(pf_psia, tf_fk, verbose)
                    If res < 0 Then
                        Calc_ZF = -99 : Exit Function
                    Else
                        Calc_ZF = DLL_GCAPI.CalcZF_API(calc_method,
                        pf, tf, pb, tb, patm, sg, GAS_COMPOSITION(0), roe, ck_ok)
                    End If
                Case Else
                    Calc_ZF = CDbl(1.0!)
            End Select
            ' Only a -99 that comes back from a library call is turned into 1.0 here. Other
            ' negative codes reach the caller unchanged.
            If Calc_ZF = -99 Then Calc_ZF = CDbl(1.0)
        End If
    End Function
    ''' <summary>
    ''' Always returns 1.0, whatever PAVE is.
    ''' </summary>
    Function Calc_ROT(ByRef PAVE As Single) As Single
        'Rule Of Thumb Value - ACTUALLY, NOT A COMPRESSIBILITY FACTOR CALCULATION METHOD BUT RATHER
        '  THE SELECTION OF ANY EXISTING METHOD BELOW 166 PSIG....
        Calc_ROT = 1.0
    End Function
    ''' <summary>
    ''' Returns the correction that CALC_NX19 subtracts from zio for reduced pressures above 2. Four
    ''' coefficients are quartic polynomials in TAU, which receives the reduced temperature. The
    ''' result is a quartic in KPI − 2 with no constant term, so it is 0 at KPI = 2 and the pieces
    ''' join there. KPI2 is only written, never read, and carries KPI − 2 back to the caller.
    ''' </summary>
    Function CALC_NX19_Y _
    (ByRef TAU As Single,
     ByRef KPI As Single,
     ByRef KPI2 As Single) As Single
        Dim c0 As Single
        Dim c1 As Single
        Dim c2 As Single
        Dim c3 As Single
        Dim result As Single
        c0 = 1.7172 - 2.33123 * TAU - 1.56796 * TAU ^ 2.0 + 3.47644 * TAU ^ 3.0 - 1.28603 * TAU ^ 4.0
        c1 = 0.016299 - 0.028094 * TAU + 0.48782 * TAU ^ 2.0 - 0.728221 * TAU ^ 3.0 + 0.27839 * TAU ^ 4.0
        c2 = -0.35978 + 0.51419 * TAU + 0.16453 * TAU ^ 2.0 - 0.52216 * TAU ^ 3.0 + 0.19687 * TAU ^ 4.0
        c3 = 0.075255 - 0.10573 * TAU - 0.058598 * TAU ^ 2.0 + 0.14416 * TAU ^ 3.0 - 0.054533 * TAU ^ 4.0
        KPI2 = KPI - 2.0!
        ' Example: TAU 1.0 gives c0 ≈ 0.00842, c1 ≈ 0.02619, c2 ≈ -0.00635 and c3 ≈ 0.00055. With
        ' KPI 3, KPI2 is 1 and the result is their sum, ≈ 0.0288.
        result = c0 * KPI2 + c1 * KPI2 ^ 2.0 + c2 * KPI2 ^ 3.0 + c3 * KPI2 ^ 4.0
        CALC_NX19_Y = result
        Exit Function
    End Function
    ''' <summary>
    ''' Uses the same h as Calc_GPSA_Z above 100, but at or below 100 h is exactly 1, and the result
    ''' is 1/h². Example: h 1.083 gives 1/1.173 ≈ 0.853. Squaring also turns the TF &lt; 0 value h =
    ''' -1 into a result of 1.0.
    ''' </summary>
    Function Calc_GPSA_Z_rev1(ByRef PAVE As Single,
                              ByRef SG As Single,
                              ByRef TF As Single) As Single
        Dim h As Single
        If TF < 0 Then ' Loop Exit Due To Invalid Temperature Value
            h = -1.0
        Else
            If PAVE > 100 Then
                h = 1.0 + PAVE * 344400 * 10.0 ^ (1.785 * SG) / TF ^ 3.825
            Else
                h = 1.0
            End If
        End If
        Calc_GPSA_Z_rev1 = 1.0! / h ^ 2.0!
        Exit Function
    End Function
    ''' <summary>
    ''' Maps a library error code to message text by exact match on the Double value. Codes not
    ''' listed here, and any value that is not an error code, produce the generic "Calculation
    ''' Error." text.
    ''' </summary>
    Private Function ZF_Err_Msg_Handling(ByVal zf As Double) As String
        Dim msg_str As String = ""
        Dim comp As String = ""
        Select Case zf
            Case -100
                msg_str = "The Temperature Value Is Outside The Limits Of The Calculation Method..."
            Case -101
                msg_str = "The Pressure Value Is Outside The Limits Of The Calculation Method..."
            Case -102
                comp = "Hydrogen Sulfide"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -103
                comp = "Hydrogen"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -104
                comp = "Carbon Monoxide"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -105
                comp = "Hexane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -106
                comp = "Helium"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -107
                comp = "Propane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -109
                comp = "Butane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -110
                comp = "Water"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -111
                comp = "Pentane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -115
                comp = "Argon"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -116
                comp = "Oxygen"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -117
                comp = "Methane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -118
                comp = "Nitrogen"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -119
                comp = "Carbon Dioxide"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -120
                comp = "Ethane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -130
                msg_str = "The Specific Gravity Is Not Indicated To Be A Real Gas Value. The Selected Compressibility Factor Method Requires That The Specific Gravity Represent The Real Gas Value..."
            Case -131
                msg_str = "Invalid Specific Gravity Value..."
            Case -132
                msg_str = "Invalid Heating Value..."
            Case -133
                msg_str = "Sum Of Mole Fractions Does Not Equal 1..."
            Case -140
                msg_str = "Negative Square Root..."
            Case -141
                msg_str = "Invalid Molar Density..."
            Case -143
                comp = "Heptane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -144
                comp = "Octane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -145
                comp = "Nonane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case -146
                comp = "Decane"
                msg_str = "The " & comp & " Component Value Is Outside The Limits Of The Calculation Method..."
            Case Else
                msg_str = "Calculation Error."
        End Select
        Return msg_str
    End Function
    ''' <summary>
    ''' Runs the gross-method checks in order: first the gravity type, then mapping pp into x_dec,
    ''' then the AGA8-17 gross range check for the target calc_method. It returns 0 when everything
    ''' passes or was overridden, -1 on a declined warning, or the range check's result converted
    ''' with CShort, which rounds and throws OverflowException outside the Short range. x_dec stays
    ''' filled for the caller.
    ''' </summary>
    Public Function Display_Msgs_Gross_2017(ByVal SG_REAL As Short,
                                            ByRef ck_ok As Short,
                                            ByRef verbose As Short,
                                            ByRef ignored As Short,
                                            ByVal pp() As Single,
                                            ByRef x_dec() As Decimal,
                                            ByVal tf As Single, ByVal pf As Single, ByVal hv As Single, ByVal sg As Single,
                                            ByVal calc_method As Short) As Short
        Display_Msgs_Gross_2017 = 0
        If Ck_Sg_Type(SG_REAL, ck_ok, verbose, ignored) Then
            Display_Msgs_Gross_2017 = -1 : Exit Function 'Loop Exit Due To Invalid Specific Gravity Type
        End If
        FNCT_AGA8_17D.Map_PP_To_X_AGA8_17(pp, x_dec)
        Dim res As Double = FNCT_AGA8_17G.Ck_Values_AGA8_17_Gross(tf, pf, x_dec, hv, sg, verbose, ignored, calc_method)
        Display_Msgs_Gross_2017 = CShort(res)
        If Display_Msgs_Gross_2017 = -1 Then
            Exit Function 'Loop Exit Due To Invalid Input Values
        End If
        ' Clearing ck_ok through ByRef makes the caller's following library call run without
        ' checks once any warning has been ignored.
        If ignored Then ck_ok = 0 ' RESET CK_OK TO FALSE
        Exit Function
    End Function
    ''' <summary>
    ''' Returns 0 when SG_REAL is nonzero, meaning the gravity is flagged as a real-gas value.
    ''' Otherwise the user is asked only when ck_ok and verbose are both nonzero: No returns -1, and
    ''' Yes sets ignored to 1 and returns 0. With either flag zero, the mismatch passes silently and
    ''' 0 is returned.
    ''' </summary>
    Public Function Ck_Sg_Type(ByVal SG_REAL As Short,
                               ByVal ck_ok As Short,
                               ByRef verbose As Short,
                               ByRef ignored As Short) As Short
        Ck_Sg_Type = 0
        If SG_REAL Then
            Exit Function
        End If
        If ck_ok Then
            If verbose Then
                calc_msg = "The Specific Gravity Is Not Indicated To Be A Real Gas Value. The Selected Compressibility Factor Method Requires That The Specific Gravity Represent The Real Gas Value - Ignore & Continue..."
                verbose = True
                If MsgBox(calc_msg, CType(MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    Ck_Sg_Type = -1
                    Exit Function ' Wrong SG Type Selected - Exit
                End If
                ignored = 1
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns 0 and leaves zf unchanged when DLL_GCAPI.api_lic_ok is false. When it is true, the
    ''' function returns -1, forces zf to 1.0, and shows the message only if verbose is nonzero.
    ''' </summary>
    Public Function Ck_ZF_Lic_API(ByRef zf As Double,
                                  ByRef verbose As Short) As Short
        Ck_ZF_Lic_API = 0
        If DLL_GCAPI.api_lic_ok Then
            Ck_ZF_Lic_API = -1
            calc_msg = "An Error Occurred Calculating The Compressibility Factor Value - Module Is Not Enabled Or Licensed - The Value Will Be Set To Unity (1.0)."
            If verbose Then
                verbose = True
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            zf = CDbl(1.0)
        End If
    End Function
End Module
