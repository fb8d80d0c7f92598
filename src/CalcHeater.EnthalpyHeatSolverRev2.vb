Partial Friend Class CalcHeater
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------
    'PURPOSE: Calculates the Inlet/Outlet Enthalpy & Temperature. Then calculates & returns the 
    '            Specified CALC_VAR.
    '-------------------------------------------------------------------------------------------------------
    Public Function Calc_Heat_Calc_Enthalpy_rev2(ByRef CALC_VAR As String, ByRef QB As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef T1 As Single, ByRef T2 As Single, ByRef E As Single, ByRef HEAT_RATE As Double, ByRef H1 As Single, ByRef H2 As Single, ByRef CP As Single, ByRef PB As Single, ByRef TB As Single, ByRef hv As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef JT As Single, ByRef T_OUT As Single, ByRef PATM As Single, ByRef PRP As String, ByRef z_method As String) As Short

        ' The only place that sets -1 is the pressure check below, which runs just when CALC_VAR
        ' is "P1" or "P2" and the absolute inlet pressure is zero or negative. Each compressibility
        ' check sets -2, the code Calculate reports as a general calculation error for the other
        ' heat solvers; nothing calls this one.
        Calc_Heat_Calc_Enthalpy_rev2 = 0        'No Error (Assume No Error Has Occured)

        ' DEN is passed into every Calc_ZF call and then overwritten by Calc_Density, so the value
        ' left after the inlet pass is the one the flow conversions at the end use.
        Dim DEN As Single, QM As Double, QC As Double
        Dim H1_KJ As Single, H2_KJ As Single
        Dim TMP_CPCV As Single, TMP_HV As Single, TMP_JT As Single, JT1 As Single
        Dim C_P(23) As Single
        Dim STAT As Single

        ' C_P carries the same property values into both Calc_Therm calls, outlet and inlet.
        C_P = GP.PP

        '*** CALCULATE THE INLET & OUTLET ENTHALPIES (H1 & H2) ***
        Dim P1aT1a As Single, P2aT2a As Single

        ' Gauge readings become absolute by adding PATM, so P1 = 100 with PATM = 14.7 gives 114.7;
        ' the density and enthalpy calls and the flow conversions all use these absolute values.
        P1aT1a = P1 + PATM      'Abs. Pressure at Point 1
        P2aT2a = P2 + PATM      'Abs. Pressure at Point 2

        ' The positive check also keeps the ratio from dividing by zero.
        If CALC_VAR = "P1" Or CALC_VAR = "P2" Then
            If P1aT1a > 0 Then
                Dim PRSR_RATIO As Single
                PRSR_RATIO = P2aT2a / P1aT1a            'Calculate The Pressure Ratio Before Updating Pressure Values
            Else
                Calc_Heat_Calc_Enthalpy_rev2 = -1       'Invalid Pressure Values Were Provided
                GoTo Calc_Heat_Calc_Enthalpy_rev2_Exit
            End If
        End If

        ' This base factor is evaluated at the base conditions PB and TB.
        ZB = FNCT_ZF.Calc_ZF(z_method, PB, PATM, PB, TB, SG, TB, PRP, DEN, 1, 0, 1)

        If ZB < 0 Then
            MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_Heat_Calc_Enthalpy_rev2 = -2
            Exit Function                           'Stop Compressibility Function Error
        End If

        '******************************************************************************************************

        Select Case z_method        'ZB Is NOT Calculable Using An Equation of State. ZB Must Be Set To 1.
            ' The override comes after the negative check, so a failing result from methods 4 to 7
            ' still aborts before ZB is forced to 1.
            Case "4", "5", "6", "7"
                ZB = 1
        End Select

        'Calculate Compressibility Factor (ZF)
        ZF = FNCT_ZF.Calc_ZF(z_method, P2, PATM, PB, TB, SG, T2, PRP, DEN, 1, 0, 1)

        ' Case 1 matches only a ZF of exactly 1; any other positive value skips Calc_Density and
        ' leaves DEN as it stands after the Calc_ZF call.
        Select Case ZF
            Case 0      'ZF Calc Method Has NOT Been Added To The FNC_ZF Routine!
                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                Calc_Heat_Calc_Enthalpy_rev2 = -2
                Exit Function       'Method Not Supported
            Case Is < 0
                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                Calc_Heat_Calc_Enthalpy_rev2 = -2
                Exit Function  'Compressibility Factor Function Error (Unrecoverable)
            Case 1          'Calculate Z Using The Selected Method
                DEN = FNCT_CALC.Calc_Density(P2aT2a, P2aT2a, SG, T2, ZF)
        End Select

        'Calculate H/T For Outlet (H2/T2 - RETURN_OVERALL_H2)
        STAT = FNCT_THERM.Calc_Therm(1, 99, P2aT2a, T2, ZF, ZB, DEN, PATM, C_P, PB, TB, H2_KJ, TMP_CPCV, TMP_HV, TMP_JT, JT1, " ", " ", PRP)
        H2 = H2_KJ / 2326

        '****************************

        'Calculate Base Compressibility Factor (ZB)
        ZB = FNCT_ZF.Calc_ZF(z_method, PB, PATM, PB, TB, SG, TB, PRP, DEN, 1, 0, 1)

        ' ZB is recomputed at the base conditions and is not changed again, so this value is the
        ' one the flow conversions below use.
        If ZB < 0 Then
            MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_Heat_Calc_Enthalpy_rev2 = -2
            Exit Function                           'Stop Compressibility Function Error
        End If

        Select Case z_method        'ZB Is NOT Calculable Using An Equation of State. ZB Must Be Set To 1.
            Case "4", "5", "6", "7"
                ZB = 1
        End Select

        'Calculate Compressibility Factor (ZF)
        ZF = FNCT_ZF.Calc_ZF(z_method, P1, PATM, PB, TB, SG, T1, PRP, DEN, 1, 0, 1)

        ' The ZF set here, at inlet conditions, replaces the outlet value and is the one used in
        ' the CALC_VAR branches.
        Select Case ZF
            Case 0  'ZF Calc Method Has NOT Been Added To The FNC_ZF Routine!
                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                Calc_Heat_Calc_Enthalpy_rev2 = -2
                Exit Function     'Method Not Supported
            Case Is < 0
                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                Calc_Heat_Calc_Enthalpy_rev2 = -2
                Exit Function  'Compressibility Factor Function Error (Unrecoverable)
            Case 1   'Calculate Z Using The Selected Method
                DEN = FNCT_CALC.Calc_Density(P1aT1a, P1aT1a, SG, T1, ZF)
        End Select

        'Calculate H/T For Inlet (H1/T1 - RETURN_OVERALL_H1)
        STAT = FNCT_THERM.Calc_Therm(1, 99, P1aT1a, T1, ZF, ZB, DEN, PATM, C_P, PB, TB, H1_KJ, TMP_CPCV, TMP_HV, TMP_JT, JT1, " ", " ", PRP)
        H1 = H1_KJ / 2326           'Convert Returned Enthalpy From Kj/Kmol to BTU/lbmol

        ' For example, JT1 = 5 K/MPa gives 5 × 1.8 × 0.006894757 ≈ 0.0621 F/psi.
        JT = JT1 * 1.8 * 0.006894757       'K/MPa to F/psi

        ' With JT ≈ 0.0621, P1 = 500, P2 = 400 and T2 = 60, T_OUT = 0.0621 × 100 + 60 ≈ 66.2.
        T_OUT = JT * (P1 - P2) + T2         'TmpJT * (POUT - PIN) + TIN  *Joule-Thomson Eq.*

        ' Any other CALC_VAR, such as "P1" or "P2", stops after the enthalpies and T_OUT without
        ' solving for anything further.
        Select Case CALC_VAR
            ' QB is moved from base to inlet conditions; with QB = 1000, PB/P1aT1a = 0.1, T1/TB =
            ' 1.1 and ZF/ZB = 0.98, QM = 107.8, which DEN then turns into mass flow.
            Case Is = "HEAT_RATE"           'Calculate The Heat_Rate Using QB & E
                'QM = Flow Rate At Meter Conditions In FT3
                'E  = Heat Exchanger Efficiency In Percent (Input By The User)
                'Returns QH- Heat-rate value in BTU/hr
                'Solve For Mass Flow Rate
                QM = QB * (PB / P1aT1a) * (T1 / TB) * (ZF / ZB)

                'Convert Flow Rate To Mass Flow Rate
                QC = QM * DEN     'Convert Flow Rate To Mass Flow Rate

                'Calculate New Heat Rate.
                HEAT_RATE = QC * (H2 - H1) / E
            ' This branch is the inverse of HEAT_RATE; E = 0.8, HEAT_RATE = 1000 and H2 − H1 = 200
            ' give QC = 4. Equal enthalpies make the division floating-point, giving Infinity or
            ' NaN rather than an exception.
            Case Is = "Q"                   'Convert The Heat Rate To QB
                QC = E * HEAT_RATE / (H2 - H1)

                'Convert Mass Flow To Flow Rate
                QM = QC / DEN

                'Convert QM (Flowrate) To QB (Base Flowrate)
                QB = QM * (P1aT1a / PB) * (TB / T1) * (ZB / ZF)
            ' E is the ratio of the heat the gas picks up to the given HEAT_RATE, using the same
            ' QB-to-QM conversion as the HEAT_RATE branch.
            Case Is = "E"                   'Calulate The Efficiency From The Heat-rate
                'Solve For QM
                QM = QB * (PB / P1aT1a) * (T1 / TB) * (ZF / ZB)

                'Convert Flow Rate To Mass Flow Rate
                QC = QM * DEN     'Convert Flow Rate To Mass Flow Rate

                'Calculate And Display The Efficiency.
                E = QC * (H2 - H1) / HEAT_RATE
        End Select

' The label is reached only from the invalid-pressure branch, and that exit leaves the return
' value at -1.
Calc_Heat_Calc_Enthalpy_rev2_Exit:

        Exit Function

    End Function
End Class
