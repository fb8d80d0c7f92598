Module FNCT_ISO
    'Six-Decimal Format For The DETAIL Report Values...
    Private Const FMTR6 As String = "0.000000"


    'Subroutine To Calculate International Standard Organization 5167...
    Public Sub EQ_ISO_5167(ByRef CALC_VAR As String, ByRef DR As Single, ByRef ORFR As Single, ByRef DP As Single, ByRef Q As Double, ByRef PF As Single, ByRef PB As Single, ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef V As Single, ByRef PATM As Single, ByRef ZB As Single, ByRef ZF As Single, ByRef TAP As Short, ByRef CPCV As Single, ByRef Z_METHOD As Short, ByRef PRP As String, ByRef TR_ORF As Single, ByRef TR_TUBE As Single, ByRef X_ORF As Single, ByRef X_TUBE As Single, ByRef IGNORED As Short, ByRef DETAIL As String, ByRef verbose As Short)

        ' D and ORF hold the temperature-corrected diameters divided by the factor Calc_Fact
        ' returns, and every ISO formula below uses these converted values rather than DR or ORFR.
        Dim D As Single
        Dim L1 As Single
        Dim L2 As Single
        Dim V1 As Single
        Dim V2 As Single
        Dim DP_US As Single
        Dim DPRV As Single
        Dim CF As Single
        Dim K As Short
        Dim ORF As Single
        Dim Reynolds As Single
        Dim ReynoldsD As Single
        Dim V_US As Single
        Dim PF_US As Single
        Dim Q_US As Single
        Dim DORF As Single
        Dim BETA As Single
        Dim BETA4 As Single
        Dim Col52 As Single
        Dim X5169 As Single
        Dim Y5169 As Single
        Dim CD As Single
        Dim EPS As Single
        Dim DF As Single
        Dim DB As Single


        'Correct The Diameters For The Flowing Temperature...
        DORF = ORFR * (1 + X_ORF * (TF - TR_ORF))
        ' Both diameters expand by 1 + X·(TF − TR): X_TUBE 0.00001 with TF 20 above TR_TUBE gives
        ' a factor of 1.0002. The ORF case divides the orifice factor back out before returning
        ' ORFR.
        DPRV = DR * (1 + X_TUBE * (TF - TR_TUBE))

        '...Tube Diameter Conversion...
        D = CType(DPRV, Double) / Calc_Fact("DUS", "Metres", 0)

        '...Orifice Diameter Conversion...
        ORF = CType(DORF, Double) / Calc_Fact("DUS", "Metres", 0)

        'Calculate The Pressure Difference...
        DP_US = CType(DP, Double) / (27.707 * Calc_Fact("PUS", "Pascals", 0))

        'Calculate The Upstream Pressure...
        PF_US = CType(PF, Double) / Calc_Fact("PUS", "Pascals", 0)

        '...Dynamic Viscosity Conversion...
        V_US = CType(V, Double) / Calc_Fact("VUS", "Pascal-sec", 0)

        '...Base Volumetric Flowrate Conversion...
        Q_US = Q / 127151.41334760003


        'Set The Tap Spacings...
        Select Case TAP
            ' TAP 0 sets L1 = L2 = 25.4/(D·1000), with 0 when D is not positive to avoid dividing
            ' by zero; TAP 1 uses the fixed pair 1 and 0.47; TAP 2 or any other value leaves both
            ' at 0, which drops the tap terms from the discharge coefficient.
            Case 0
                If D > 0 Then
                    L1 = 25.4 / (D * 1000)
                Else
                    L1 = 0
                End If
                L2 = L1

            Case 1
                L1 = 1
                L2 = 0.47

            Case 2
                L1 = 0
                L2 = 0

        End Select


        'Set The Default Diameter Ratio...
        BETA = 0.5

        ' When solving for the orifice, β keeps its default here and is found by iteration;
        ' otherwise β = d/D from the given sizes, or 0 if either is not positive.
        Select Case CALC_VAR

            Case "D", "ORF"

            Case Else
                'If Not Iterating For Orifice Diameter,...
                'Calculate The Diameter Ratio...
                If ORF > 0 And D > 0 Then
                    BETA = ORF / D

                Else
                    BETA = 0
                End If
        End Select

        '...Constants Calculations...
        If L1 >= 0.4333 Then
            ' As in the ISO 5167 discharge equation, an L1 of 0.4333 or more uses the fixed 0.039
            ' in place of 0.09·L1 as the coefficient of β⁴/(1 − β⁴). The expansibility factor that
            ' follows uses the input DP and is the value the Q case keeps.
            BETA4 = 0.039 * BETA ^ 4 / (1.0 - BETA ^ 4) / (0.09 * L1)
        Else
            BETA4 = BETA ^ 4 / (1.0 - BETA ^ 4)
        End If

        '...Calculation Of Expansibility Factor (Epsilon)...
        EPS = 1.0 - (0.41 + 0.35 * BETA ^ 4) * DP_US / (CPCV * PF_US)

        'Call The Compressibility Factor Subroutine...
        If Z_METHOD <> IDX_ZF_NONE Then

            ' DF is passed so Calc_ZF can return the flowing density, and the base call below does
            ' the same for DB at PB and TB; both densities are needed by every case.
            ZF = Calc_ZF(Z_METHOD, PF, PATM, PB, TB, SG, TF, PRP, DF, IGNORED, 1, verbose)
            Select Case ZF
                ' A result of 0 marks an unsupported method and exits at once, leaving DETAIL and
                ' every result argument as they came in; a negative result falls back to 1.
                Case 0
                    'Conditional Displays...
                    If verbose Then
                        verbose = -1
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If

                    Exit Sub

                Case Is < 0
                    'Conditional Displays...
                    If verbose Then
                        verbose = -1
                        MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If

                    ZF = 1

            End Select


            ZB = Calc_ZF(Z_METHOD, PB, PATM, PB, TB, SG, TB, PRP, DB, IGNORED, 1, verbose)
            Select Case ZB
                Case 0
                    'Conditional Displays...
                    If verbose Then
                        verbose = -1
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If

                    Exit Sub

                Case Is < 0
                    'Conditional Displays...
                    If verbose Then
                        verbose = -1
                        MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If

                    ZB = 1

            End Select

        Else
            'Conditional Displays...
            If verbose Then
                verbose = -1
                MsgBox("The Selected Method Requires The Use Of A Compressibility Factor Method.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If

            ' Without a compressibility method there is no density, so the routine exits here too.
            Exit Sub
        End If

        'Convert The Densities To Metric Units (Kg/M3)...
        DF = DF / 2.2046 * 35.31983704100001
        ' Both densities get the same factor, so their ratio is unchanged.
        DB = DB / 2.2046 * 35.31983704100001


        'Proceed According To The Calculation Variable...
        Select Case CALC_VAR
            Case "ORF"
                'Iterate For The Orifice Diameter...
                If DP > 0 And DF > 0 Then
                    'Mass Flowrate...
                    V2 = Q_US * DB

                    ' From qm = C·ε·(π/4)·d²·√(2·ΔP·ρ)/√(1 − β⁴), solving for d gives d² = V1·√(1
                    ' − β⁴)/(C·ε) with V1 = 4·qm/(π·√(2·ΔP·ρ)), where qm is V2 = Q·ρb.
                    V1 = V2 * 4 / (3.141592654 * (2 * DP_US * DF) ^ 0.5)

                    ' β starts at 0.475 and is refreshed ten times with no convergence test; the
                    ' tube Reynolds number stays fixed because qm and D do not change.
                    BETA = 0.475
                    ORF = BETA * D

                    For K = 1 To 10
                        ReynoldsD = 4 * V2 / (3.141592654 * V_US * D)

                        If L1 >= 0.4333 Then
                            BETA4 = 0.039 * BETA ^ 4 / (1.0 - BETA ^ 4) / (0.09 * L1)
                        Else
                            BETA4 = BETA ^ 4 / (1.0 - BETA ^ 4)
                        End If

                        CD = 0.5959 + 0.0312 * BETA ^ 2.1 - 0.184 * BETA ^ 8 + 0.09 * L1 * BETA4 - 0.0337 * L2 * BETA ^ 3 + 0.0029 * BETA ^ 2.5 * (1000000 / ReynoldsD) ^ 0.75

                        EPS = 1.0 - (0.41 + 0.35 * BETA ^ 4) * DP_US / (CPCV * PF_US)

                        ORF = (V1 * (1 - BETA ^ 4) ^ 0.5 / (CD * EPS)) ^ 0.5

                        BETA = ORF / D

                    Next K

                Else
                    ' A DP or flowing density that is not positive gives an orifice size of 0.
                    ORF = 0

                End If

                DORF = CType(ORF, Double) * Calc_Fact("DUS", "Metres", 0)
                ' Converted back and divided by the expansion factor, so ORFR is the size at its
                ' reference temperature.
                ORFR = DORF / (1 + X_ORF * (TF - TR_ORF))


            ' With the mass flow known, C follows directly because ReD depends only on qm; V1 is
            ' then ΔP·ε², the drop the flow would need if ε were 1.
            Case "DP"
                'Calculate:
                '.....DP - Differential Pressure...
                If Q_US > 0 Then
                    'Mass Flowrate...
                    V2 = Q_US * DB

                    'Tube Reynolds Number...
                    ReynoldsD = 4 * V2 / (3.141592654 * V_US * D)
                    X5169 = 0.5959 + 0.0312 * BETA ^ 2.1 - 0.184 * BETA ^ 8 + 0.09 * L1 * BETA4 - 0.0337 * L2 * BETA ^ 3

                    Y5169 = 0.0029 * BETA ^ 2.5 * (1000000 / ReynoldsD) ^ 0.75

                    'Sum Of The Coefficients...
                    CD = X5169 + Y5169

                    V1 = (V2 * (1 - BETA ^ 4) ^ 0.5 * 4 / (CD * 3.141592654 * ORF ^ 2 * (2 * DF) ^ 0.5)) ^ 2

                    Col52 = (0.41 + 0.35 * BETA ^ 4) / (CPCV * PF_US)

                    'Iterate For The Expansibility Factor...
                    DP_US = V1
                    ' ε depends on ΔP, so the loop starts at ΔP = V1 and repeats ΔP = V1/ε² with ε
                    ' = 1 − Col52·ΔP ten times; each pass raises ΔP as ε falls below 1.
                    For K = 1 To 10
                        EPS = 1 - Col52 * DP_US

                        DP_US = V1 * EPS ^ (-2)
                    Next K

                    'Assign The Calculated Value...
                    DP = CType(DP_US, Double) * Calc_Fact("PUS", "Pascals", 0) * 27.707

                Else
                    ' A zero or negative flow returns DP as 0.
                    DP = 0
                End If

            Case "Q"
                '......Calculate:
                '.............Q = Volumetric Flowrate...
                X5169 = 0.5959 + 0.0312 * BETA ^ 2.1 - 0.184 * BETA ^ 8 + 0.09 * L1 * BETA4 - 0.0337 * L2 * BETA ^ 3

                ' The first pass takes the Reynolds term at ReD = 10⁶, where (10⁶/ReD)^0.75 equals
                ' 1, to get a starting mass flow CF.
                Y5169 = 0.0029 * BETA ^ 2.5

                'Flow Factor..
                V1 = (1 - BETA ^ 4) ^ (-0.5) * EPS * 3.141592654 / 4 * ORF ^ 2 * (2 * DP_US * DF) ^ 0.5

                'Mass Flowrate (Kg/S)...
                CF = (X5169 + Y5169) * V1
                ' A CF of 0, from a zero DP, orifice or density, returns Q as 0 and exits before
                ' DETAIL is built.
                If CF = 0 Then
                    Q = 0
                    Exit Sub
                Else
                    ' Each pass recomputes ReD and C from the latest mass flow, stopping once
                    ' successive values differ by no more than 0.000008 or after ten passes; Q
                    ' holds mass flow until it is converted below.
                    For K = 1 To 10
                        ReynoldsD = 4 * CF / (3.141592654 * V_US * D)
                        Y5169 = 0.0029 * BETA ^ 2.5 * (1000000 / ReynoldsD) ^ 0.75
                        CD = X5169 + Y5169
                        Q = CD * V1
                        '...Error Iteration...
                        If Math.Abs(Q - CF) > 0.000008 Then
                            CF = Q
                        Else
                            Exit For
                        End If

                    Next K

                    'Base Volumetric Flowrate (M3/S)...
                    Q_US = Q / DB
                    'Base Volumetric Flowrate...
                    Q = Q_US * 3600 * 35.31983704100001
                End If

            ' Any other CALC_VAR solves nothing and goes straight to the report with the inputs as
            ' converted.
            Case Else


        End Select

        ' Q_US is either the input Q divided by 127151.41334760003, which equals 3600 ×
        ' 35.31983704100001 (the product the Q case multiplies back by), or the base flow the Q
        ' case just found.
        ReynoldsD = 4 * Q_US * DB / (3.141592654 * V_US * D)

        ' The orifice Reynolds number is ReD divided by β.
        Reynolds = ReynoldsD / BETA

        ' DETAIL is rebuilt from scratch in the converted units, with each value formatted by
        ' FMTR6.
        DETAIL = "  Calculated Orifice Diameter (d) = " & Format(ORF, FMTR6) & " Metres" & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Calculated Run Diameter (D) = " & Format(D, FMTR6) & " Metres" & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Diameter Ratio (B) = " & Format(BETA, FMTR6) & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Relative Upstream Tap Spacing (L1) = " & Format(L1, FMTR6) & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Relative Downstream Tap Spacing (L2) = " & Format(L2, FMTR6) & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Coefficient Of Discharge (C) = " & Format(CD, FMTR6) & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Expansibility Factor (e1) = " & Format(EPS, FMTR6) & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Base Compressibility Factor (Zb) = " & Format(ZB, FMTR6) & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Compressibility Factor (Zf) = " & Format(ZF, FMTR6) & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Fluid Density (p1) = " & Format(DF, FMTR6) & " Kg/M^3" & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Tube Reynolds Number (ReD) = " & Format(ReynoldsD, FMTR6) & FNCT_PRINT.LINEFEED

        DETAIL = DETAIL & "  Orifice Reynolds Number (Red) = " & Format(Reynolds, FMTR6) & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED


        'Check The Values...
        Select Case BETA
            ' These range checks only warn and results are still returned; a β outside 0.2–0.75
            ' inclusive triggers the first warning.
            Case 0.2 To 0.75

            Case Else
                If verbose Then
                    verbose = -1
                    MsgBox("The Orifice To Tube Size Ratio Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                End If
        End Select

        'Check The Reynolds Number...
        Select Case ReynoldsD
            ' A tube Reynolds number below 3150 warns.
            Case Is < 3150
                If verbose Then
                    verbose = -1
                    MsgBox("The Reynolds Number Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                End If
        End Select

        ' β·DPRV is the orifice diameter at flowing temperature in input units; a value below
        ' 0.492 warns.
        Select Case BETA * DPRV
            Case Is < 0.492
                If verbose Then
                    verbose = -1
                    MsgBox("The Orifice Size Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                End If
        End Select

    End Sub

End Module
