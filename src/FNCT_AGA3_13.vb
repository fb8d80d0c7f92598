Imports System.Math

Module FNCT_AGA3_13

    Const AGA3_13_PI As Single = 3.14159
    ''' <summary>
    ''' Base of the exponential terms in Calc_AGA3_13_CD. Because it is a Single, it carries only
    ''' about six or seven significant digits.
    ''' </summary>
    Const AGA3_13_EXP As Single = 2.71828
    ''' <summary>
    ''' Serves as ZAIR in the effective gravity and as the ZBAIR divisor in every Reynolds number
    ''' call.
    ''' </summary>
    Const AGA3_13_ZSAIR As Single = 0.99959

    ''' <summary>
    ''' Solves for the one unknown that CALC_VAR selects: "ORF" returns the bore in ORFR, "DP"
    ''' returns the differential in DP, and "Q" returns the base flow in Q. Any other value only
    ''' recomputes the factors and the report. The arguments are ByRef, so ZF, ZB, ZS, IGNORED,
    ''' DETAIL and verbose also return to the caller. A nonzero verbose allows message boxes, and
    ''' showing any box sets verbose to -1. A jump to SKIP leaves DETAIL and the solved value
    ''' untouched.
    ''' </summary>
    Public Sub EQ_AGA3_2013(ByRef CALC_VAR As String, ByRef DR As Single, ByRef ORFR As Single, ByRef DP As Single, _
                            ByRef Q As Double, ByRef PF As Single, ByRef PB As Single, ByRef TB As Single, ByRef TF As Single, _
                            ByRef SG As Single, ByRef SG_REAL As Short, ByRef MU As Single, ByRef PA As Single, _
                            ByRef ZB As Single, ByRef ZF As Single, ByRef ZS As Single, ByRef CPCV As Single, _
                            ByRef Z_METHOD As Short, ByRef PRP As String, ByRef TR_ORF As Single, ByRef TR_TUBE As Single, _
                            ByRef X_ORF As Single, ByRef X_TUBE As Single, ByRef PTAP As Short, ByRef DPTAP As Short, ByRef ROE As Single, _
                            ByRef ROESTP As Single, ByRef IGNORED As Short, ByRef DETAIL As String, ByRef verbose As Short)

        Dim BETA, CDF, D, EV, M, MU_REF, N, Q_BETA, Q_ITER, RE, RED, Y1, EXPF, X1 As Double
        Dim BT As Double
        Dim PS, TS As Single
        Dim PF1 As Single
        Dim ZAIR As Single
        ' Set to 1 by the flow solver once a Newton step has moved the estimate. It stays 0 if the
        ' first step already converges.
        Dim X1_SAVE As Integer
        ' Holds the previous differential estimate in the DP fixed-point loop.
        Dim COPFC As Single
        Dim FORMAT_STR As String
        Dim SGE As Single     'Effective Specific Gravity

        ' Every Reynolds number and the Q_BETA conversion use these standard reference values
        ' rather than PB and TB.
        PS = 14.73
        TS = 519.67
        ZAIR = AGA3_13_ZSAIR

        ' With PTAP = 3, PF is taken as the upstream pressure. Otherwise DP/27.707 is added, so PF
        ' 100 and DP 100 give PF1 ≈ 103.609.
        If PTAP = 3 Then
            PF1 = PF
        Else
            PF1 = PF + (DP / 27.707)
        End If

        'Calculate Diameters & Ratios
        BT = ORFR * (1.0 + (X_ORF * (TF - TR_ORF)))
        ' Corrects both diameters from their reference temperatures. For example, DR 2.067, X_TUBE
        ' 0.0000062, TF 100 and TR_TUBE 68 give D ≈ 2.06741.
        D = DR * (1.0 + (X_TUBE * (TF - TR_TUBE)))

        ' These defaults stay in effect for the "D" and "ORF" modes and whenever either diameter
        ' is not positive.
        BETA = 0.5
        EV = 0.0        'No Value Defined For Calculation

        Select Case CALC_VAR
            Case "D", "ORF"
            Case Else
                ' Guards the division. BT 1.0 and D 2.0 give BETA 0.5 and EV = 1/sqrt(1-0.0625) ≈
                ' 1.0328.
                If BT > 0.0 And D > 0.0 Then
                    BETA = BT / D
                    EV = 1.0 / (1.0 - BETA ^ 4) ^ 0.5
                End If
        End Select

        ' Calculate essential variables
        Y1 = Calc_AGA3_13_Y(BETA, CPCV, DP, PF1, X1, 3, DPTAP)

        ' Z_METHOD 11 keeps the ZF, ZB and ZS values the caller passed in. Otherwise they are
        ' computed at flowing, base and standard conditions, in that order.
        Select Case Z_METHOD
            Case 11
            Case Else
                ' A zero result means the method is unsupported and aborts the routine. A negative
                ' result falls back to 1.0 and the routine continues.
                ZF = FNCT_ZF.Calc_ZF(Z_METHOD, PF1, PA, PS, TS, SG, TF, PRP, ROE, IGNORED, 1, verbose)
                If ZF = 0 Then
                    If verbose <> 0 Then
                        verbose = -1
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    GoTo SKIP
                ElseIf ZF < 0.0 Then
                    If verbose <> 0 Then
                        verbose = -1
                        MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    ZF = 1.0
                End If
                ' The base call passes ROESTP instead of ROE.
                ZB = FNCT_ZF.Calc_ZF(Z_METHOD, PB, PA, PS, TS, SG, TB, PRP, ROESTP, IGNORED, 1, verbose)
                If ZB = 0.0 Then
                    If verbose <> 0 Then
                        verbose = -1
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    GoTo SKIP
                ElseIf ZB < 0.0 Then
                    If verbose <> 0 Then
                        verbose = -1
                        MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    ZB = 1.0
                End If
                ' Evaluated at PS and TS, the standard conditions.
                ZS = FNCT_ZF.Calc_ZF(Z_METHOD, PS, PA, PS, TS, SG, TS, PRP, ROESTP, IGNORED, 1, verbose)
                If ZS = 0 Then
                    If verbose <> 0 Then
                        verbose = -1
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    GoTo SKIP
                ElseIf ZS < 0.0 Then
                    If verbose <> 0 Then
                        verbose = -1
                        MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    ZS = 1.0
                End If
        End Select

        ' Converts the given base flow to standard conditions. When PB = PS, TB = TS and ZB = ZS,
        ' Q_BETA equals Q. The Q mode replaces this value before using it.
        Q_BETA = Q / (PS / PB * (TB / TS) * (ZB / ZS))

        ' A real-gas gravity is used as given; otherwise it is converted by SG*ZAIR/ZB. Declining
        ' the prompt sets ZF to -1 and exits. Accepting sets IGNORED to 1, and with verbose 0 the
        ' conversion happens without a prompt.
        If SG_REAL <> 0 Then
           SGE = SG
        Else
            If verbose <> 0 Then
                verbose = -1

                If MsgBox("The Specific Gravity Is Not Indicated To Be A Real Gas Value. The Selected Compressibility Factor Method Requires That The Specific Gravity Represent The Real Gas Value - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    ZF = -1.0
                    GoTo SKIP
                Else
                    IGNORED = 1
                End If
            End If
            ' For example, SG 0.6 and ZB 0.998 give SGE ≈ 0.6*0.99959/0.998 ≈ 0.60096.
            SGE = (SG * ZAIR) / ZB
        End If

        Select Case CALC_VAR
            Case "ORF"
                If Q > 0.0 And ZF > 0.0 Then
                    ' EXPF holds every flow term except Cd, Ev, Y1 and bore squared, so each pass
                    ' multiplies only those in. It uses PF, not PF1.
                    EXPF = 7709.61 * ((PF * ZS * DP) / (SGE * ZF * TF)) ^ 0.5
                    ' The Reynolds number depends only on the target flow and the run diameter, so
                    ' it is computed once before the loop.
                    RE = Calc_AGA3_13_RE(Q_BETA, PS, SGE, MU, D, TS, AGA3_13_ZSAIR)
                    ' The starting guess is a beta of 0.5.
                    BT = (0.5) * D
                    Dim iters As Integer = 0

                    Do
                        If BT > 0.0 And D > 0.0 Then
                            BETA = BT / D
                            CDF = Calc_AGA3_13_CD(D, BETA, RE)
                            EV = 1.0 / (1.0 - BETA ^ 4) ^ 0.5
                            Y1 = Calc_AGA3_13_Y(BETA, CPCV, DP, PF1, X1, 3, DPTAP)
                        Else
                            EV = 0.0
                            Y1 = 1.0
                        End If
                        ' The standard flow that the current bore would pass.
                        MU_REF = EXPF * CDF * EV * Y1 * (BT ^ 2)

                        If Abs(Q_BETA - MU_REF) < 0.0001 Then   ' Set solution quality
                            Exit Do
                        End If

                        ' Flow scales with bore squared, so BT is rescaled by the square root of
                        ' the flow ratio; a target four times MU_REF doubles BT. After 30 passes
                        ' the last BT is kept.
                        BT = ((Q_BETA / MU_REF) ^ 0.5) * BT
                        iters = iters + 1
                    Loop While iters < 30
                Else
                    ' Zero flow or a nonpositive ZF gives a zero bore.
                    BT = 0.0
                End If

                ' Reverses the thermal correction to report the bore at its reference temperature.
                ORFR = BT / (1.0 + (X_ORF * (TF - TR_ORF)))

            Case "DP"
                If Q > 0.0 Then
                    ' RE and Cd come from the target flow and stay fixed; only Y1 depends on DP.
                    RE = Calc_AGA3_13_RE(Q_BETA, PS, SGE, MU, D, TS, AGA3_13_ZSAIR)
                    CDF = Calc_AGA3_13_CD(D, BETA, RE)
                    ' This is the flow equation solved for DP*Y1^2, so each pass takes DP =
                    ' EXPF/Y1^2.
                    EXPF = ((SGE * ZF * TF) / (PF * ZS)) * (Q_BETA / (7709.61 * CDF * EV * (BT ^ 2))) ^ 2

                    ' The first estimate uses the Y1 computed from the incoming DP.
                    COPFC = EXPF / (Y1 ^ 2)

                    Dim iters As Integer = 0

                    Do
                        ' Y1 is re-evaluated at the last DP until successive values differ by less
                        ' than 0.01, for at most 20 passes.
                        Y1 = Calc_AGA3_13_Y(BETA, CPCV, COPFC, PF1, X1, 3, DPTAP)
                        DP = EXPF / (Y1 ^ 2)

                        If Abs(DP - COPFC) < 0.01 Then
                            Exit Do
                        End If
                        COPFC = DP

                        iters = iters + 1
                    Loop While iters < 20

                Else
                    DP = 0.0
                End If

            Case "Q"
                Q_BETA = 0.0

                ' Cd 0.6 only seeds the first Reynolds number.
                CDF = 0.6                                'Initial iteration
                ' EXPF gathers every term except Cd, so the predicted standard flow is EXPF*Cd.
                EXPF = 7709.61 * EV * Y1 * (BT ^ 2) * ((PF * ZS * DP) / (SGE * ZF * TF)) ^ 0.5

                Q_ITER = EXPF * CDF

                ' A zero seed, from zero DP, bore or EV, returns Q 0 at once with no report and no
                ' limit warnings.
                If Q_ITER = 0 Then
                    Q = 0.0
                    Exit Sub
                End If

                X1_SAVE = 0

                Dim iters As Integer = 0

                Do
                    RE = Calc_AGA3_13_RE(Q_ITER, PS, SGE, MU, D, TS, AGA3_13_ZSAIR)
                    CDF = Calc_AGA3_13_CD(D, BETA, RE)

                    MU_REF = EXPF * CDF
                    ' N is the gap between predicted and assumed flow. The estimate moves by N/M.
                    N = MU_REF - Q_ITER
                    M = (MU_REF / (Q_ITER ^ 2)) - 1.0
                    Q_BETA = Q_ITER - (N / M)

                    ' Converges when the step is under 0.0001; otherwise the loop stops after 30
                    ' passes.
                    If Abs(Q_BETA - Q_ITER) > 0.0001 Then
                        Q_ITER = Q_BETA
                        X1_SAVE = 1 'Used To Fail Invalid Results
                    Else
                        Exit Do
                    End If

                    iters = iters + 1
                Loop While iters < 30

                If X1_SAVE <> 0 Then
                    ' Applies the inverse of the Q_BETA conversion to return flow at base
                    ' conditions.
                    Q = Q_BETA * (PS / PB) * (TB / TS) * (ZB / ZS)   'Correct For Base Conditions
                Else
                    Q = 0.0
                End If
        End Select

        ' Both values use Q_BETA: RE with the flowing run diameter and RED with the flowing bore
        ' BT, which in the ORF mode is not the returned ORFR.
        RE = Calc_AGA3_13_RE(Q_BETA, PS, SGE, MU, D, TS, AGA3_13_ZSAIR)                    'Uses Standard Conditions
        RED = Calc_AGA3_13_RE(Q_BETA, PS, SGE, MU, BT, TS, AGA3_13_ZSAIR)                  'Uses Standard Conditions

        FORMAT_STR = "0.000000"

        ' DETAIL is rebuilt from scratch here, and the DEC entries supply the per-quantity
        ' formats.
        DETAIL = ("  Calculated Orifice Diameter (d) = " & Format(BT, DEC(1).FORMAT_STR) & " Inches") & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Calculated Run Diameter (D) = " & Format(D, DEC(1).FORMAT_STR) & " Inches") & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Beta Factor (B) = " & Format(BETA, FORMAT_STR)) & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Velocity Of Approach Factor (Ev) = " & Format(EV, FORMAT_STR)) & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Expansion Factor (Y1) = " & Format(Y1, DEC(5).FORMAT_STR)) & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Coefficient Of Discharge (Cd(FT)) = " & Format(CDF, FORMAT_STR)) & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Standard Air Compressibility Factor (ZsAir) = " & Format(ZAIR, DEC(18).FORMAT_STR)) & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Standard Compressibility Factor (Zs) = " & Format(ZS, DEC(18).FORMAT_STR)) & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Base Compressibility Factor (Zb) = " & Format(ZB, DEC(18).FORMAT_STR)) & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Compressibility Factor (Zf) = " & Format(ZF, DEC(18).FORMAT_STR)) & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Tube Reynolds Number (ReD) = " & Format(RE, "0")) & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Orifice Reynolds Number (Red) = " & Format(RED, "0")) & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Static Upstream Pressure (Pf1) = " & Format(PF1, DEC(10).FORMAT_STR) & " Psi (abs)") & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Atmospheric Pressure (Patm) = " & Format(PA, DEC(10).FORMAT_STR) & " Psi (abs)") & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Standard Pressure (Ps) = " & Format(PS, DEC(10).FORMAT_STR) & " Psi (abs)") & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Standard Temperature (Ts) = " & Format(TS, DEC(13).FORMAT_STR) & " Fahrenheit") & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
        ' The extension uses PF1 and the final DP.
        DETAIL = DETAIL & ("  Extension ((hw*Pf1)^0.5) = " & Format((DP * PF1) ^ 0.5, FORMAT_STR)) & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Volumetric Flow Rate, Standard (Qs) = " & Format(Q_BETA, DEC(6).FORMAT_STR) & " Cfh") & FNCT_PRINT.LINEFEED
        DETAIL = DETAIL & ("  Volumetric Flow Rate, Base (Qb) = " & Format(Q, DEC(6).FORMAT_STR) & " Cfh") & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED

        'LIMIT RANGE FOR BETA
        Select Case BETA
            ' These limit checks come after the report and only warn; results are still returned.
            ' The beta range is inclusive.
            Case 0.1 To 0.75
            Case Else
                If verbose <> 0 Then
                    verbose = -1
                    MsgBox("The Orifice To Tube Size Ratio Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                End If
        End Select

        ' Tests the run Reynolds number RE, not RED.
        If RE < 4000 Then
            If verbose <> 0 Then
                verbose = -1
                MsgBox("The Reynolds Number Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            End If
        End If

        ' BETA*D is the flowing bore, and 0.45 inches or less triggers the warning.
        If (BETA * D) <= 0.45 Then
            If verbose <> 0 Then
                verbose = -1
                MsgBox("The Orifice Size Is Outside The Limits Of This Method - Results May Be In Error.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            End If
        End If

SKIP:
    End Sub

    ''' <summary>
    ''' Reynolds number rises with Q, PB and GR and falls with MU, ID and TB, so halving ID doubles
    ''' it. A zero MU or ID divides by zero.
    ''' </summary>
    Public Function Calc_AGA3_13_RE(ByVal Q As Double, ByVal PB As Single, ByVal GR As Single, ByVal MU As Single, ByVal ID As Double, ByVal TB As Single, ByVal ZBAIR As Single) As Double

        Calc_AGA3_13_RE = 0.0114541 * Q * PB * GR / (MU * ID * TB * ZBAIR)

    End Function

    ''' <summary>
    ''' X1 is recomputed from HW and PF, so the value passed in has no effect. The shown callers
    ''' always pass PTAP 3. Only DPTAP 0 and 1 assign a result.
    ''' </summary>
    Public Function Calc_AGA3_13_Y(ByVal B As Double, ByVal K As Single, ByVal HW As Single, ByVal PF As Single, ByVal X1 As Double, ByVal PTAP As Integer, ByVal DPTAP As Integer) As Double
        If PTAP = 3 Then
            X1 = HW / (27.707 * PF)
        Else
            X1 = HW / (27.707 * PF + HW)
        End If

        Select Case DPTAP
            Case 0 '0.18 <= BETA <= 0.62
                ' For example, HW 100, PF 100, B 0.5 and K 1.3 give X1 ≈ 0.03609, a bracket of ≈
                ' 0.37334 and Y ≈ 0.98959.
                Calc_AGA3_13_Y = 1.0 - (0.3625 + 0.1027 * B ^ 4 + 1.132 * B ^ 8) * (1 - (1 - X1) ^ (1 / K))
            Case 1
                ' DPTAP 1 fixes Y at 1.
                Calc_AGA3_13_Y = 1.0 - 0.0
        End Select
    End Function

    ''' <summary>
    ''' Starts from the base term N, adds the tap terms M1 and M2, and then adds the
    ''' Reynolds-dependent terms. D is in inches, as in the report.
    ''' </summary>
    Public Function Calc_AGA3_13_CD(ByVal D As Single, ByVal BETA As Single, ByVal RED As Double) As Double

        Dim R1D, BRBD, F, J, L, M, N, O, M1, M2, CD_ISO As Double
        R1D = 1.0 / D
        ' BRBD shrinks as RED grows, so the tap corrections lose weight at high flow.
        BRBD = (19000.0 * BETA / RED) ^ 0.8

        M = ((BETA) ^ 4) / (1.0 - ((BETA) ^ 4))
        F = (+10.0 ^ 6 / RED) ^ (7.0 / 20.0)
        J = 2.0 * R1D / (1 - BETA)
        L = 2.8 - D
        ' The clamp means runs of 2.8 or more get nothing from the 0.003 term.
        If L < 0.0 Then L = 0.0

        N = 0.5961 + 0.0291 * (BETA ^ 2) - 0.229 * (BETA ^ 8) + 0.003 * (1 - BETA) * L
        M2 = -0.0116 * (J - 0.52 * J ^ 1.3) * BETA ^ 1.1 * (1.0 - 0.14 * BRBD)        'HYD
        M1 = (0.0433 + 0.0712 * AGA3_13_EXP ^ (-8.5 * R1D) - 0.1145 * AGA3_13_EXP ^ (-6 * R1D)) * (1.0 - 0.23 * BRBD) * M   'HYD
        O = N + M1 + M2

        ' Both added terms fall as RED rises, so Cd approaches O at high Reynolds numbers.
        CD_ISO = O + (0.000511 * (10.0 ^ 6 * BETA / RED) ^ 0.7) + (0.021 + 0.0049 * BRBD) * (BETA ^ 4) * F    ' HYDROCARBONS
        Calc_AGA3_13_CD = CD_ISO

    End Function

End Module
