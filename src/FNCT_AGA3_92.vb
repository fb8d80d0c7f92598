Module FNCT_AGA3_92
    ''' <summary>
    ''' Solves one of bore, differential or flow rate, chosen by CALC_VAR ("ORF", "DP" or "Q"), and
    ''' returns results through the ByRef arguments. ORFR, DP or Q carries the solved value, ZF, ZB
    ''' and ZS the compressibilities, DETAIL the report text, and verbose and IGNORED the message
    ''' state. A ZF of -1 on return means the user declined a non-real specific gravity. A zero
    ''' compressibility result exits before DETAIL is built.
    ''' </summary>
    Public Sub EQ_AGA3_1992(ByRef CALC_VAR As String, ByRef DR As Single, ByRef ORFR As Single, ByRef DP As Single, ByRef Q As Double, ByRef PF As Single, ByRef PB As Single, _
                            ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef SG_REAL As Short, ByRef MU As Single, ByRef PA As Single, ByRef ZB As Single, _
                            ByRef ZF As Single, ByRef ZS As Single, ByRef CPCV As Single, ByRef Z_METHOD As Short, ByRef PRP As String, ByRef TR_ORF As Single, _
                            ByRef TR_TUBE As Single, ByRef X_ORF As Single, ByRef X_TUBE As Single, ByRef PTAP As Short, ByRef DPTAP As Short, ByRef ROE As Single, _
                            ByRef ROESTP As Single, ByRef IGNORED As Short, ByRef DETAIL As String, ByRef verbose As Short)
        Dim I As Short
        Dim E As Double, DS As Single, FTF As Double, C As Double, FTB As Double, B As Double
        Dim FPV As Double, FR As Double, FPB As Double, FA2 As Double, FA1 As Double, YDF As Double, DF As Double, YDF1 As Double, L As Double, D As Double
        Dim E1 As Double, FA11 As Double, FC As Double, FSL As Double, YTF As Double
        Dim REDT1 As Double, VOA As Double, VOF As Double, QS1 As Double, RE As Double
        ' QS holds the latest computed flow in the bore and flow solves; it stays zero for the
        ' differential solve.
        Dim QS As Double = 0
        Dim DS1 As Single
        Dim IFLAG As Short
        Dim DT12 As Double
        Dim PF1 As Single
        Dim G As Single
        Dim FPM As Single
        Dim REDT As Double
        Dim QBT As Double
        Dim PSTD As Single
        Dim TSTD As Single
        Dim FMT As String

        'INITIALIZE VARIABLES & CONSTANTS
        QBT = Q
        ' DS keeps the differential as passed in. The DP case overwrites DP, so the Extension line
        ' of the report uses this input value, not the solved one.
        DS = DP
        ' PSTD and TSTD are reported as standard pressure and temperature; the Q case iterates at
        ' these conditions and converts to the base PB and TB only at the end.
        PSTD = 14.73
        TSTD = 519.67
        ' FPM is reported as the standard air compressibility and enters both the real gas
        ' relative density G and the orifice Reynolds number in the Q solve.
        FPM = 0.99959

        ' FC starts at 1 and FSL at zero. The pipe-tap branch of the Q solve never recomputes
        ' them, so there FC + FSL stays 1 and the tap correction is carried in FA1.
        FC = 1

        'FLOWING PRESSURE
        If PTAP = 3 Then
            'FLANGE TAPS
            PF1 = PF
        Else
            'CORNER & PIPE TAPS
            PF1 = PF + (DP / 27.707)
        End If

        'FLOWING & DESIGN BORES
        DT12 = ORFR * (1 + (X_ORF * (TF - TR_ORF)))
        ' Both diameters are scaled linearly from their reference temperatures; X_ORF = 0.0000093,
        ' TF = 560 and TR_ORF = 528 stretch the bore by a factor of 1.0002976.
        D = DR * (1 + (X_TUBE * (TF - TR_TUBE)))

        'BETA RATIO
        B = 0.5
        ' While FA2 is zero, FA1 and every flow estimate built on it are zero.
        FA2 = 0.0

        'DETERMINE, VALIDATE & IF REQ'D, CALCULATE BETA, VELOCITY OF APPROACH & ORIFICE BORE
        If CALC_VAR = "D" Or CALC_VAR = "ORF" Then GoTo SKIP_BETA
        ' Beta and the velocity of approach factor come from the design bore only when both
        ' diameters are positive; otherwise B keeps 0.5 and FA2 stays 0. Example: DT12 = 2 and D =
        ' 4 give B = 0.5 and FA2 = 1 / sqrt(1 - 0.0625) = 1.032796.
        If DT12 > 0 And D > 0 Then
            'DETERMINE BETA RATIO
            B = DT12 / D
            'DETERMINE VELOCITY OF APPROACH FACTOR
            FA2 = 1 / ((1 - (B ^ 4)) ^ 0.5)
        End If
' Bore solves jump here with B = 0.5 and FA2 = 0, since the bore is unknown and beta is re-derived
' inside the iteration.
SKIP_BETA:

        'NUMERIC CONSTANT FACTOR - FN
        FA1 = 338.196 * FA2 * (DT12 ^ 2)

        ' DPTAP 0 selects the corner and flange formulas and 1 the pipe-tap formulas; any other
        ' value keeps FA1 as computed just above.
        Select Case DPTAP
            'CORNER & FLANGE TAPS
            Case 0
                FA1 = 338.196 * FA2 * (DT12 ^ 2)

                'PIPE TAPS
            Case 1
                'CALCULATE THE TEMPERATURE ADJUSTMENT FACTOR - CALLED DF Ftr
                YDF = 0.25 - B

                If YDF > 0 Then
                    ' The (0.25 - B) term only adds for beta below 0.25: B = 0.2 and D = 4 give
                    ' 0.715 * 0.05^2.5 = 0.0004, while B = 0.5 drops it.
                    YDF = (1.43 / (D ^ 0.5)) * (YDF ^ 2.5)
                Else
                    YDF = 0
                End If
                DF = 0.5925 + (0.0182 / D) + ((0.44 - (0.06 / D)) * B * B) + ((0.935 + (0.225 / D)) * B ^ 5) + 1.35 * B ^ 14 + YDF

                'CALCULATE GAS EXPANSION FACTOR DF1
                YDF1 = (875 / D) + 75
                ' L is kept for the Q solve, where the pipe-tap factor becomes FA11 * (1 + L /
                ' REDT).
                L = DT12 * (830 - (5000 * B) + (9000 * B * B) - (4200 * B * B * B) + YDF1)
                E1 = DF / (1 + 15 * L / (1000000 * DT12))

                'AND FINALLY, TAP ADJUSTED NUMERIC CONSTANT FACTOR
                FA11 = 338.178 * DT12 * DT12 * E1
                ' FA11 is held separately so each pass of the Q solve rescales the same base
                ' factor instead of compounding the previous pass.
                FA1 = FA11
        End Select

        'ESTIMATE FLOW AT P1, T1, Z1, GR - INITIALLY USE STANDARD VALUE FOR VISCOSITY - FCN 162 calc Y
        YTF = Calc_AGA3_92_Y(B, CPCV, DP, PF1, REDT1, 3, DPTAP)
        ' FPB and FTB are fixed at 1, so no base pressure or base temperature correction enters
        ' the factor product.
        FPB = 1

        'DETERMINE THE FLOWING & STANDARD TEMPERATURE FACTORS
        FTB = 1
        ' TF = 560 gives sqrt(0.927982) = 0.963318, and TF = 519.67 gives exactly 1.
        FTF = (519.67 / TF) ^ 0.5

        'DETERMINE ALL THE COMPRESSIBILITY FACTORS - Z
        If Z_METHOD = 11 Then GoTo Z_FACTOR_DONE

        'FLOWING
        ZF = FNCT_ZF.Calc_ZF(Z_METHOD, PF1, PA, PSTD, TSTD, SG, TF, PRP, ROE, IGNORED, 1, verbose)
        ' Each Calc_ZF result is screened the same way: zero means an unsupported method and the
        ' routine returns before any solve, a negative value is replaced by 1. With Z_METHOD 11
        ' all three calls are skipped and the ZF, ZB and ZS passed in are used.
        Select Case ZF
            Case 0
                If verbose Then
                    ' verbose is forced to -1, which stays true, so later checks still show their
                    ' messages.
                    verbose = -1
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Exit Sub
            Case Is < 0
                If verbose Then
                    verbose = -1
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                ZF = 1
        End Select

        'BASE
        ZB = FNCT_ZF.Calc_ZF(Z_METHOD, PB, PA, PSTD, TSTD, SG, TB, PRP, ROESTP, IGNORED, 1, verbose)
        Select Case ZB
            Case 0
                If verbose Then
                    verbose = -1
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Exit Sub
            Case Is < 0
                If verbose Then
                    verbose = -1
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                ZB = 1
        End Select

        'STANDARD
        ZS = FNCT_ZF.Calc_ZF(Z_METHOD, PSTD, PA, PSTD, TSTD, SG, TSTD, PRP, ROESTP, IGNORED, 1, verbose)
        ' The standard-condition factor uses PSTD and TSTD as both the state and the reference
        ' values.
        Select Case ZS
            Case 0
                If verbose Then
                    verbose = -1
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Exit Sub
            Case Is < 0
                If verbose Then
                    verbose = -1
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                ZS = 1
        End Select

Z_FACTOR_DONE:
        ' ZS = 0.998 and ZF = 0.9 give FPV = sqrt(1.108889), about 1.05304.
        FPV = (ZS / ZF) ^ 0.5

        'CALCULATE REAL GAS RELATIVE DENSITY IS SG IS BASED ON AIR - G
        If SG_REAL Then
            G = SG
        Else
            If verbose Then
                verbose = -1
                ' The user is asked only when verbose is set. Declining returns with ZF = -1, and
                ' accepting records IGNORED = 1. With verbose off, the conversion below runs
                ' without asking.
                If MsgBox("The Specific Gravity Is Not Indicated To Be A Real Gas Value. The Selected Compressibility Factor Method Requires That The Specific Gravity Represent The Real Gas Value - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    ZF = -1
                    Exit Sub
                Else
                    IGNORED = 1
                End If
            End If
            ' SG = 0.6 and ZB = 0.9977 give G = 0.6 * 0.99959 / 0.9977, about 0.601137.
            G = ((SG * FPM) / ZB)
        End If

        'CALCULATE REAL GAS RELATIVE DENSITY FACTORF - Fgr
        FR = G ^ -0.5

        Select Case CALC_VAR
            'ORIFICE DIAMETER
            Case "ORF"
                ' The bore is solved only for positive Q and ZF; otherwise it is returned as 0.
                If Q > 0 And ZF > 0 Then
                    'PRESET START OF SERIES
                    DT12 = 0.5 * D
                    'INITIAL ESTIMATE OF PIPE FLOW RATE
                    E = FPB * FTB * FTF * FR * FPV * (DP * PF1) ^ 0.5
                    'CALCULATE INITIAL ESTIMATE OF REYNOLD'S NUMBER
                    RE = Calc_AGA3_92_RE(Q, PB, G, MU, D, TB, 0.99959)
                    'PERFORM ITERATION PROCEDURE TO OBTAIN PIPE FLOW RATE
                    For I = 1 To 30
                        ' Beta and FA2 are re-derived from the current bore on every pass, while
                        ' RE stays the tube Reynolds number computed once from Q.
                        If DT12 > 0 And D > 0 Then
                            B = DT12 / D
                            FA2 = 1 / ((1 - (B ^ 4)) ^ 0.5)
                        Else
                            FA2 = 0
                        End If
                        'COMPUTE NUMERICAL CONSTANT FACTOR
                        FA1 = 338.196 * FA2 * DT12 ^ 2
                        FC = Calc_AGA3_92_FC(B, D, RE)
                        FSL = Calc_AGA3_92_FSL(B, D, RE)
                        YTF = Calc_AGA3_92_Y(B, CPCV, DP, PF1, REDT1, 3, DPTAP)
                        'CALCULATE MULTIPLIER OF SQUARE ROOT OF PRESSURE DROP
                        QS = E * FA1 * (FC + FSL) * YTF
                        If Math.Abs(Q - QS) < 0.0001 Then Exit For
                        ' Flow scales roughly with the bore squared, so the bore is scaled by
                        ' sqrt(Q / QS); an estimate four times too high halves it. The loop stops
                        ' at a flow error below 0.0001 or after 30 passes, keeping the last bore.
                        DT12 = (Q / QS) ^ 0.5 * DT12
                    Next I
                Else
                    DT12 = 0
                End If
                ' This undoes the thermal expansion applied to the bore, giving its size at the
                ' reference temperature.
                ORFR = DT12 / (1 + (X_ORF * (TF - TR_ORF)))
                'PRESSURE DIFFERENTIAL
            Case "DP"
                'CALCULATE DIFFERENTIAL
                If Q > 0 Then
                    'CALCULATE REYNOLD'S NUMBER
                    RE = Calc_AGA3_92_RE(Q, PB, G, MU, D, TB, 0.99959)
                    'CALCULATE C FACTOR INDEPENDENT OF DIFFERENTIAL
                    If DPTAP <> 1 Then
                        FC = Calc_AGA3_92_FC(B, D, RE)
                        ' FC and FSL use the beta from the design bore and a Reynolds number from Q,
                        ' so the coefficient stays fixed during the loop below.
                        FSL = Calc_AGA3_92_FSL(B, D, RE)
                    End If
                    ' E gathers every factor except the expansion factor and the differential, so
                    ' Q = E * Y * sqrt(DP).
                    E = FA1 * (FC + FSL) * FPB * FTB * FTF * FR * FPV * ((PF1) ^ 0.5)
                    ' The first guess takes Y as 1.
                    DS1 = (Q / E) ^ 2
                    For I = 1 To 20
                        YTF = Calc_AGA3_92_Y(B, CPCV, DP, PF1, REDT1, 3, DPTAP)
                        ' Y depends on DP through the pressure ratio, so DP is re-solved with each
                        ' new Y. It stops when successive values differ by less than P_TOL, or
                        ' after 20 passes.
                        DP = ((Q / E / YTF) ^ 2)
                        If Math.Abs(DP - DS1) < P_TOL Then Exit For
                        DS1 = DP
                    Next I
                Else
                    ' A non-positive Q gives a zero differential.
                    DP = 0
                End If
            Case "Q"
                'VOLUMETRIC FLOW RATE
                'INITIALIZE VARIABLES
                QS1 = 0

                'INITIAL VALUE OF FLOW RATE
                E = (YTF * FPB * FTB * FTF * FR * FPV * ((DP * PF1) ^ 0.5))

                'INITIAL ESTIMATE OF PIPE FLOW RATE
                QS = E * FA1

                ' QS is zero when the differential, the pressure or FA1 is zero; Q is then
                ' returned as 0 and DETAIL is left unchanged.
                If QS = 0 Then
                    'SQUARE ROOT PRESSURE BASE IS NULL - EXIT ROUTINE
                    Q = 0
                    Exit Sub
                End If

                ' IFLAG becomes 1 once a step moves QS; if the first step already lands within
                ' 0.0001, it stays 0 and Q is set to 0.
                IFLAG = 0

                'PERFORM ITERATION PROCEDURE TO OBTAIN PIPE FLOW RATE
                For I = 1 To 30
                    'COMPUTE NUMERICAL FLOW RATE CONSTANT
                    RE = Calc_AGA3_92_RE(QS, PSTD, G, MU, D, TSTD, 0.99959)
                    ' The tube Reynolds number follows the current standard-condition estimate QS.
                    If DPTAP = 1 Then
                        'COMPUTE REYNOLD'S NUMBER OF PIPE
                        REDT = Calc_AGA3_92_RE(QS, PSTD, G, MU, DT12, TSTD, FPM)
                        ' The pipe-tap factor is corrected by 1 + L / REDT, using the orifice
                        ' Reynolds number from the bore DT12.
                        C = 1 + (L / REDT)
                        FA1 = FA11 * C
                    End If
                    If DPTAP = 0 Then
                        FC = Calc_AGA3_92_FC(B, D, RE)
                        FSL = Calc_AGA3_92_FSL(B, D, RE)
                    End If
                    'CALCULATE FUNCTION VALUE FOR DIFFERENTIAL GUESS
                    VOF = (E * FA1 * (FC + FSL)) - QS
                    'CALCULATE DERIVATIVE FOR DIFFERENTIAL GUESS
                    VOA = ((E * FA1 * (FC + FSL)) / (QS ^ 2)) - 1
                    ' The step is QS - VOF / VOA, where VOF measures how far QS is from the flow
                    ' its own Reynolds number implies. Passes repeat until the step is within
                    ' 0.0001, or up to 30 times.
                    QS1 = QS - (VOF / VOA)

                    If Math.Abs(QS1 - QS) > 0.0001 Then
                        QS = QS1
                        IFLAG = 1
                    Else
                        Exit For
                    End If
                Next I

                If IFLAG Then
                    ' Standard flow is converted to base conditions; with PB = 14.73 and TB =
                    ' 519.67 only ZB / ZS remains, e.g. 0.9977 / 0.998 = 0.999770.
                    QBT = QS1 * (PSTD / PB) * (TB / TSTD) * (ZB / ZS)
                    Q = QBT
                Else
                    Q = 0
                End If
        End Select

        'RECALCULATE DIFFERENTIAL CONSTANT
        RE = Calc_AGA3_92_RE(Q, PB, G, MU, D, TB, 0.99959)
        ' Both Reynolds numbers are recomputed from the final Q at base conditions for the report,
        ' RE on the tube and REDT on the bore.
        REDT = Calc_AGA3_92_RE(Q, PB, G, MU, DT12, TB, 0.99959)

        'CONSTRUCT DETAIL STRING
        FMT = "0.000000"
        ' Lines are joined with LINEFEED, and doubled breaks group related factors.
        DETAIL = "  Calculated Orifice Diameter (d) = " & Format(DT12, FMT) & " Inches" & LINEFEED
        DETAIL = DETAIL & "  Calculated Run Diameter (D) = " & Format(D, FMT) & " Inches" & LINEFEED
        DETAIL = DETAIL & "  Beta Factor (B) = " & Format(B, FMT) & LINEFEED & LINEFEED

        DETAIL = DETAIL & "  Velocity Of Approach Factor (Ev) = " & Format(FA2, FMT) & LINEFEED
        ' REDT1 shows the pressure ratio left by the last Calc_AGA3_92_Y call, which writes it
        ' through its ByRef X1 argument.
        DETAIL = DETAIL & "  Pressure Ratio (x1) = " & Format(REDT1, FMT) & LINEFEED
        DETAIL = DETAIL & "  Expansion Factor (Y1) = " & Format(YTF, FMT) & LINEFEED & LINEFEED

        DETAIL = DETAIL & "  Numeric Conversion Factor (Fn) = " & Format(FA1, FMT) & LINEFEED
        DETAIL = DETAIL & "  Orifice Calculation Factor (Fc) = " & Format(FC, FMT) & LINEFEED
        DETAIL = DETAIL & "  Orifice Slope Factor (Fsl) = " & Format(FSL, FMT) & LINEFEED
        DETAIL = DETAIL & "  Coefficient Of Discharge (Cd = Fc + Fsl) = " & Format(FC + FSL, FMT) & LINEFEED
        DETAIL = DETAIL & "  Base Pressure Factor (Fpb) = " & Format(FPB, FMT) & LINEFEED
        DETAIL = DETAIL & "  Base Temperature Factor (Ftb) = " & Format(FTB, FMT) & LINEFEED
        DETAIL = DETAIL & "  Flowing Temperature Factor (Ftf) = " & Format(FTF, FMT) & LINEFEED
        DETAIL = DETAIL & "  Real Gas Relative Density Factor (Fgr) = " & Format(FR, FMT) & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Standard Air Compressibility Factor (ZsAir) = " & Format(FPM, FMT) & LINEFEED
        DETAIL = DETAIL & "  Standard Compressibility Factor (Zs) = " & Format(ZS, FMT) & LINEFEED
        DETAIL = DETAIL & "  Base Air Compressibility Factor (ZbAir) = " & Format(0.99959, FMT) & LINEFEED
        DETAIL = DETAIL & "  Base Compressibility Factor (Zb) = " & Format(ZB, FMT) & LINEFEED
        DETAIL = DETAIL & "  Compressibility Factor (Zf) = " & Format(ZF, FMT) & LINEFEED
        DETAIL = DETAIL & "  Supercompressibility Factor (Fpv) = " & Format(FPV, FMT) & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Tube Reynolds Number (ReD) = " & Format(RE, "0") & LINEFEED
        DETAIL = DETAIL & "  Orifice Reynolds Number (Red) = " & Format(REDT, "0") & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Static Upstream Pressure (Pf1) = " & Format(PF1, "0.000") & " Psi (abs)" & LINEFEED
        DETAIL = DETAIL & "  Atmospheric Pressure (Patm) = " & Format(PA, "0.000") & " Psi (abs)" & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Standard Pressure (Ps) = " & Format(PSTD, "0.000") & " Psi (abs)" & LINEFEED
        DETAIL = DETAIL & "  Standard Temperature (Ts) = " & Format(TSTD, "0.000") & " Fahrenheit" & LINEFEED & LINEFEED
        ' Extension is sqrt(DS * PF1), based on the input differential.
        DETAIL = DETAIL & "  Extension = " & Format((DS * PF1) ^ 0.5, FMT) & LINEFEED & LINEFEED
        ' C' is the product of every flow factor, so C' times the extension gives the computed
        ' flow.
        DETAIL = DETAIL & "  Composite Orifice Factor (C') = " & Format(FA1 * (FC + FSL) * YTF * FPB * FTB * FTF * FR * FPV, FMT) & LINEFEED & LINEFEED
        ' QS1 is assigned only in the Q case and reads 0 otherwise; QBT shows the Q passed in
        ' unless the Q case replaced it.
        DETAIL = DETAIL & "  Volumetric Flow Rate, Standard (Qs) = " & Format(QS1, "0") & " Cfh" & LINEFEED
        DETAIL = DETAIL & "  Volumetric Flow Rate, Base (Qb) = " & Format(QBT, "0") & " Cfh" & LINEFEED & LINEFEED

        Select Case CALC_VAR
            Case "ORF", "Q"
                ' The residual compares the target Q with the last computed QS.
                DETAIL = DETAIL & "  Solution Flow Error (Q - Q1) = " & Format(Q - QS, FMT) & " Cfh" & LINEFEED
        End Select

        ' Betas from 0.1 to 0.75 inclusive pass without a warning.
        Select Case B
            Case 0.1 To 0.75

            Case Else
                If verbose Then
                    verbose = -1
                    MsgBox("The Orifice To Tube Size Ratio Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                End If
        End Select

        ' The limit is checked on the tube Reynolds number only.
        Select Case RE
            Case Is < 4000#
                If verbose Then
                    verbose = -1
                    MsgBox("The Reynolds Number Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                End If
        End Select

        ' B * D equals the flowing bore when beta was taken from it, so bores of 0.45 inches or
        ' less trigger the warning.
        Select Case (B * D)
            Case Is <= 0.45
                If verbose Then
                    verbose = -1
                    MsgBox("The Orifice Size Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Returns the contraction terms without FSL; the caller adds FSL to get Cd. Non-positive RE or
    ''' D returns 0. Example: B = 0.5, D = 4 and a very large RE give about 0.60423 before the
    ''' secondary term and 0.60163 after it. The D term applies only below 2.8.
    ''' </summary>
    Public Function Calc_AGA3_92_FC(ByRef B As Double, ByRef D As Double, ByRef RE As Double) As Double
        'AGA #3 EQUATION
        If (RE <= 0) Or (D <= 0) Then
            Calc_AGA3_92_FC = 0
        Else
            'CALCULATE THE CONTRACTION FACTOR - FC
            Calc_AGA3_92_FC = (0.5961 + (0.0291 * (B ^ 2)) - (0.229 * (B ^ 8))) + (((0.0433 + 0.0712 * Math.Exp(-8.5 / D)) - (0.1145 * Math.Exp(-6 / D))) * (1 - 0.23 * (19000 * B / RE) ^ 0.8) * ((B ^ 4) / (1 - (B ^ 4))))
            'CALCULATE THE SECONDARY CONTRACTION FACTOR - FSL
            Calc_AGA3_92_FC = Calc_AGA3_92_FC - ((0.0116 * ((2 / (D * (1 - B))) - (0.52 * ((2 / (D * (1 - B))) ^ 1.3))) * (B ^ 1.1) * (1 - (0.14 * (19000 * B / RE) ^ 0.8))))
            'CALCULATE THE D FACTOR - FDF
            If D < 2.8 Then Calc_AGA3_92_FC = Calc_AGA3_92_FC + (0.003 * (1 - B) * (2.8 - D))
        End If

    End Function

    ''' <summary>
    ''' The result is proportional to flow, pressure and relative density, and inversely
    ''' proportional to viscosity, diameter, temperature and ZBAIR; a zero Q gives a zero Reynolds
    ''' number.
    ''' </summary>
    Public Function Calc_AGA3_92_RE(ByRef Q As Double, ByRef PB As Single, ByRef GR As Single, _
                                    ByRef MU As Single, ByRef ID As Double, ByRef TB As Single, ByRef ZBAIR As Single) As Double
        'CALCULATES THE REYNOLD'S NUMBER FOR AN ORIFICE
        Calc_AGA3_92_RE = (0.0114541 * Q * PB * GR) / (MU * ID * TB * ZBAIR)
    End Function

    Function Calc_AGA3_92_Y(ByRef B As Double, ByRef K As Single, ByRef HW As Single, ByRef PF As Single, ByRef X1 As Double, ByRef PTAP As Short, ByRef DPTAP As Short) As Double
        ' X1 is written back to the caller. PTAP = 3 divides by the pressure alone, other taps by
        ' pressure plus differential: HW = 100 and PF = 500 give X1 = 100 / 13853.5 = 0.007218.
        If PTAP = 3 Then
            X1 = HW / (27.707 * PF)
        Else
            X1 = HW / ((27.707 * PF) + HW)
        End If
        ' Continuing that example with B = 0.5 and K = 1.3, the corner and flange formula gives Y
        ' = 1 - 0.431875 * 0.007218 / 1.3 = 0.997602. A DPTAP other than 0 or 1 returns 0.
        Select Case DPTAP
            Case 0  'CORNER & FLANGE TAPS
                Calc_AGA3_92_Y = 1 - ((0.41 + (0.35 * B ^ 4)) * X1 / K)
            Case 1  'PIPE TAPS
                Calc_AGA3_92_Y = 1 - ((0.333 + 1.145 * (B ^ 2 + 0.7 * B ^ 5 + 12 * B ^ 13)) * X1 / K)
        End Select
    End Function

    ''' <summary>
    ''' Both terms shrink as RE grows: B = 0.5 and RE = 1,000,000 give 0.0003146 + 0.0013254 =
    ''' 0.00164.
    ''' </summary>
    Public Function Calc_AGA3_92_FSL(ByRef B As Double, ByRef D As Double, ByRef RE As Double) As Double
        If RE <= 0 Then  'WARNING PREVENTS DIV BY ZERO ERROR
            Calc_AGA3_92_FSL = 0
        Else
            Calc_AGA3_92_FSL = 0.000511 * ((1000000 * B / RE) ^ 0.7)
            Calc_AGA3_92_FSL = Calc_AGA3_92_FSL + ((0.021 + 0.0049 * (19000 * B / RE) ^ 0.8) * (B ^ 4) * (1000000 / RE) ^ 0.35)
        End If
    End Function
End Module
