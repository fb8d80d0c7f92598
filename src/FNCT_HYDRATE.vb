Option Explicit On
Module FNCT_HYDRATE
    Private GP As FNCT_PROP.BASE_PROP

    'THIS SECTION CALCULATES HYDRATE CONDITIONS (12/5/14)
    Public Function Calc_Hydrate(ByRef method As Short, ByRef p As Single, ByRef t As Single, ByRef tus As String, ByRef patm As Single, ByRef sg As Single, ByRef calc_item As Short, ByRef X() As Single, ByRef prp As String, ByRef verbose As Short) As Short
        ' Dispatches on method: 0 uses the gravity-only Calc_Motiee, and 1 uses the
        ' composition-based Calc_Ameripour. Any other method returns 0 and leaves p and t alone.
        ' calc_item 0 solves temperature from pressure, and 1 solves pressure from temperature,
        ' both through the ByRef p and t.
        Calc_Hydrate = 0
        Select Case method
            Case 0
                Calc_Hydrate = Calc_Motiee(p, t, tus, patm, sg, calc_item, verbose)
            Case 1
                Calc_Hydrate = Calc_Ameripour(p, t, tus, patm, sg, X, calc_item, prp, verbose)
        End Select

    End Function

    'THIS FUNCTION CALCULATES HYDRATE TEMPERATURE OR PRESSURE USING THE MOTIEE CORRELATION (09/15/14)
    Public Function Calc_Motiee(ByRef P As Single, ByRef T As Single, ByRef tus As String, ByRef PATM As Single, ByRef SG As Single, ByRef CALC_ITEM As Short, ByRef verbose As Short) As Short
        ' Returns 1 with T in degrees F (CALC_ITEM 0) or P less PATM (CALC_ITEM 1). It returns -1
        ' when a pressure above 6000 is refused, and 0 for any other CALC_ITEM.
        Dim TT As Double
        Dim PP As Double

        Calc_Motiee = 0

        Select Case CALC_ITEM
            'Calulate Temperature
            Case 0
                'Chech Out-Of-Bounds
                PP = CDbl(P + PATM)
                ' P + PATM is the absolute pressure the fit uses. Above 6000 the user may choose
                ' to continue, but without verbose the call always fails with -1.
                If PP > 6000.0# Then
                    If verbose <> 0 Then
                        If MsgBox("Pressure Value Is Out-Of-Bounds Of Accuracy For This Calculation - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Warning...") = MsgBoxResult.Yes Then
                            GoTo CONTINUE_ON1
                        Else
                            CalcHydrate.DAT_P.Focus()
                            Calc_Motiee = -1
                            Exit Function
                        End If
                    Else
                        Calc_Motiee = -1
                        Exit Function
                    End If
                End If
' The fit is quadratic in log10(PP) and SG, plus a cross term, and Log(PP)/Log(10) is log10, so PP
' must be positive. For example, PP = 1000 (log10 = 3) with SG = 0.6 gives T of about 56.26.
CONTINUE_ON1:   T = CSng(-238.24469 + 78.996674 * Math.Log(PP) / Math.Log(10.0#) - 5.352544 * (Math.Log(PP) / Math.Log(10.0#)) ^ 2.0# + 349.473877 * SG - 150.854675 * CDbl(SG ^ 2.0#) - 27.604065 * SG * Math.Log(PP) / Math.Log(10.0#))
                Calc_Motiee = 1
            Case 1
                'Calculate Pressure
                TT = CDbl(Calc_T(tus, "F", T))
                ' TT is in degrees F. This is a separate fit, not the algebraic inverse of the
                ' temperature branch: 56.26 F with SG 0.6 gives 10^2.96, about 911 rather than
                ' 1000. PATM is then subtracted.
                PP = CDbl(10.0# ^ (5.23479 - 0.004243 * TT + 0.000218 * TT ^ 2.0# - 7.766945 * SG + 3.500079 * CDbl(SG ^ 2.0#) + 0.019957 * TT * SG))
                P = CSng(PP - PATM)
                Calc_Motiee = 1
        End Select


    End Function

    'THIS FUNCTION CALCULATES HYDRATE TEMPERATURE OR PRESSURE USING THE AMERIPOUR CORRELATION (5/11/15)
    Public Function Calc_Ameripour(ByRef P As Single, ByRef T As Single, ByRef tus As String, ByRef PATM As Single, ByRef sg As Single, ByRef X() As Single, ByRef CALC_ITEM As Short, ByRef prp As String, ByRef verbose As Short) As Short
        ' These two values bound the temperature search: 459.67 R is 0 F, and 549.77 R is about
        ' 90.1 F.
        Dim PATM_mmHg As Single = 459.67 'Lower Temperature Limit - Rankine
        Dim PATM_Kelvin As Single = 549.77 'Upper Temperature Limit - Rankine
        Dim CALC_MSG As String
        Dim CMT As String
        Dim GC(12) As Single
        Dim XG(12) As Single
        Dim TC(12) As Single
        Dim PC(12) As Single


        Dim A0 As Double
        Dim A1 As Double
        Dim A2 As Double
        Dim A3 As Double
        Dim A4 As Double
        Dim TPR As Double


        Dim P_CALC As Double
        Dim TF As Single


        Dim TK As Double
        Dim PCALC As Double
        Dim IX As Short

        Dim VTEMP As Single
        Dim VTMIN As Single
        Dim VTMAX As Single
        Dim VRNG As Single
        Dim PMCALC As Double
        Dim VDEL As Double
        Dim IXT As Short

        Dim SG_TMP As Single
        Dim RO As Single
        Dim TOP_ROW As Short
        Dim BOT_ROW As Single
        Dim GAS_PROP() As Single
        ReDim GAS_PROP(23)

        'Initialize
        Calc_Ameripour = 0
        IXT = 0
        CMT = ""
        CALC_MSG = ""

        'Read Gas Properties File
        If FNCT_GP.Get_GP(0, prp, GAS_PROP, SG_TMP, CMT, RO, CALC_MSG, sg, TOP_ROW, BOT_ROW, 1) = 0 Then
            If verbose <> 0 Then
                MsgBox("Error Reading Gas Properties File " & prp & "...", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            Calc_Ameripour = -3
            Exit Function
        End If

        'Group Gas Composition
        GC(1) = GAS_PROP(22)
        GC(2) = GAS_PROP(4)
        GC(3) = GAS_PROP(12)
        GC(4) = GAS_PROP(11)
        GC(5) = GAS_PROP(5) + GAS_PROP(6)
        GC(6) = GAS_PROP(16)
        GC(7) = GAS_PROP(1)
        GC(8) = GAS_PROP(2)
        GC(9) = GAS_PROP(14)
        GC(10) = GAS_PROP(15)
        GC(11) = GAS_PROP(8) + GAS_PROP(9) + GAS_PROP(18) + GAS_PROP(19) + GAS_PROP(20)
        For IX = 1 To 11
            XG(IX) = GC(IX) / 100.0!
        Next IX

        Call Set_Critical_PT(TC, PC)

        '---------------------------------------------------------------------------------------------
        'Set Constants
        A0 = 0.052073
        ' A1 is A0 plus mole-fraction-weighted Tc/Pc, with its own weight for each of groups 1 to
        ' 3 and one shared weight for groups 4 to 11. A3 weights Tc/sqrt(Pc) the same way. A4 =
        ' A3^2/A1 then serves as the reducing temperature (TPR = T/A4), and A4/A1 as the reducing
        ' pressure.
        A1 = 1.016 * XG(1) * TC(1) / PC(1) + 0.86961 * XG(2) * TC(2) / PC(2) + 0.72646 * XG(3) * TC(3) / PC(3)
        Dim TMP_SUM As Double = 0.0#
        For IX = 4 To 11
            TMP_SUM = TMP_SUM + XG(IX) * TC(IX) / PC(IX)
        Next IX
        A1 = A0 + A1 + 0.85101 * TMP_SUM
        A2 = -0.39741
        A3 = 1.0503 * XG(1) * TC(1) / PC(1) ^ 0.5 + 0.96592 * XG(2) * TC(2) / PC(2) ^ 0.5 + 0.78569 * XG(3) * TC(3) / PC(3) ^ 0.5
        TMP_SUM = 0.0#
        For IX = 4 To 11
            TMP_SUM = TMP_SUM + XG(IX) * TC(IX) / PC(IX) ^ 0.5
        Next IX
        A3 = A2 + A3 + 0.98211 * TMP_SUM
        A4 = A3 ^ 2.0# / A1
        '---------------------------------------------------------------------------------------------

        Select Case CALC_ITEM
            'Calulate Temperature
            Case 0
                'Chech Out-Of-Bounds
                PCALC = CDbl(P + PATM)
                ' The limit here is 12000, double the one in Calc_Motiee, with the same
                ' continue-or-refuse rule.
                If PCALC > 12000.0# Then
                    If verbose <> 0 Then
                        If MsgBox("Pressure Value Is Out-Of-Bounds Of Accuracy For This Calculation - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Warning...") = MsgBoxResult.Yes Then
                            GoTo CONTINUE_ON1
                        Else
                            CalcHydrate.DAT_P.Focus()
                            Calc_Ameripour = -1
                            Exit Function
                        End If
                    Else
                        Calc_Ameripour = -1
                        Exit Function
                    End If
                End If
CONTINUE_ON1:
                'IDENTIFY A RANGE TO LOOK FOR T VALUE FOR GIVEN PRESSURE
                PMCALC = PCALC * A1 / A4
                VRNG = 10.0#
                VDEL = 0.0001
                VTMIN = PATM_mmHg
                VTMAX = PATM_Kelvin

                'STEP T (VTEMP) FROM VTMIN TO VTMAX UNTIL THE CALCULATED P MATCHES PMCALC TO WITHIN VDEL.  WHEN THE CALCULATED P
                'OVERSHOOTS, THE RANGE IS NARROWED TO THE LAST STEP AND THE STEP SIZE IS DIVIDED BY 10
                IXT = 0
                ' The search assumes the calculated pressure rises with temperature. Each pass
                ' steps VTEMP by VRNG, and the first step above PMCALC brackets the answer with
                ' the step before it. The next pass scans that bracket with a step ten times
                ' smaller (10, 1, 0.1 ...). It stops when VRNG falls below VDEL or a pressure
                ' lands within VDEL of the target.
                Do
                    For VTEMP = VTMIN To VTMAX Step VRNG
                        TPR = VTEMP / A4
                        TK = Calc_T("R", "K", VTEMP)
                        P_CALC = Calc_P_Ameripour(TPR, TK, sg, X, GC)
                        'Look For A T Value That Matches P
                        If Math.Abs(P_CALC - PMCALC) < VDEL Then
                            IXT = 1
                            Exit For
                        End If
                        'IF P_CALC IS GREATER THEN THE ITERATION IS OVERSHOOTING VALUES OF P
                        If P_CALC > PMCALC Then
                            ' Overshooting at the first temperature, 0 F, means the answer lies
                            ' below the searched range, so -1 is returned. Reaching the upper
                            ' bound without an overshoot returns -2.
                            If VTEMP <= PATM_mmHg Then
                                Calc_Ameripour = -1
                                Exit Function
                            Else
                                Exit For
                            End If
                        End If
                        If VTEMP >= PATM_Kelvin Then
                            Calc_Ameripour = -2
                            Exit Function
                        End If
                    Next VTEMP
                    ' After a match, IXT is already 1, so the narrowing below does not start
                    ' another pass, and VTEMP keeps the matching temperature.
                    If VRNG < VDEL Then
                        IXT = 1
                    Else
                        VTMAX = VTEMP
                        VTMIN = VTEMP - VRNG
                        VRNG = CSng(VRNG / 10.0#)
                    End If
                Loop While IXT = 0

                ' Converts Rankine to degrees F. A result under 32 F is still returned; it only
                ' triggers a warning.
                T = CSng(VTEMP - 459.67)
                If T < 32.0# Then
                    If verbose <> 0 Then
                        MsgBox("Calculated Temperature Value Is Below Bounds Of Accuracy For This Calculation...", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                    End If
                End If
                Calc_Ameripour = IXT
            Case 1
                'Check Out-Of-Bounds
                TF = CSng(Calc_T(tus, "R", T))
                If TF <= 0.0# Then
                    If verbose <> 0 Then
                        MsgBox("Unacceptable Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                        CalcHydrate.DAT_T.Focus()
                    End If
                    Calc_Ameripour = -1
                    Exit Function
                End If
                If TF < 491.67 Or TF > 549.67 Then
                    If verbose <> 0 Then
                        If MsgBox("Temperature Value Is Out-Of-Bounds Of Accuracy For This Calculation - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Warning...") = MsgBoxResult.Yes Then
                            GoTo CONTINUE_ON3
                        Else
                            CalcHydrate.DAT_T.Focus()
                            Calc_Ameripour = -1
                            Exit Function
                        End If
                    Else
                        Calc_Ameripour = -1
                        Exit Function
                    End If
                End If
CONTINUE_ON3:
                ' PCALC is a reduced pressure. Multiplying by A4/A1 gives the absolute pressure,
                ' and removing PATM gives the value returned in P.
                TPR = CDbl(TF / A4)
                TK = Calc_T(tus, "K", T)
                PCALC = CDbl(Calc_P_Ameripour(TPR, TK, sg, X, GC))
                PMCALC = CDbl(PCALC * A4 / A1)
                P = CSng(PMCALC - PATM)
                Calc_Ameripour = 1
        End Select

    End Function

    'THIS FUNCTION CALCULATES THE HYDRATE PRESSURE FOR GIVEN GAS COMPOSITION, TPR AND TK VALUES (5/11/15)
    Public Function Calc_P_Ameripour(ByRef TPR As Double, ByRef TK As Double, ByRef SG As Single, ByRef X() As Single, ByRef Y() As Single) As Single
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim E As Double
        Dim F As Double
        Dim G As Double
        Dim H As Double
        Dim I As Double
        Dim J As Double
        Dim L As Double
        Dim N As Double
        Dim P As Double
        Dim Q As Double
        Dim R As Double
        Dim S As Double
        Dim VK As Double
        Dim UH_O As Double
        Dim UH_S As Double
        Dim MH2S As Double
        Dim K As Single
        Dim FAKT As Single
        Dim WK As Single
        Dim WS As Single
        Dim IX As Short
        Dim JX As Short

        ' The result is exp of an 18-term sum. X(1 to 3) sum into WK and, divided by their M
        ' entries, into WS, while X(4 to 8) divided by M sum into K. Y is the mole-percent
        ' grouping, so the Y terms use percent, not fraction.
        WK = 0.0!
        WS = 0.0!
        K = 0.0!

        Dim M(8) As Single
        Call Set_Additive_MW(M)

        For IX = 1 To 3
            WK = WK + X(IX)
            WS = WS + X(IX) / M(IX)
        Next IX
        For JX = 4 To 8
            K = K + X(JX) / M(JX)
        Next JX

        FAKT = CSng(Calc_Fact("PUS", "MM-HG", 0.0!))
        ' VK and MH2S depend only on TK, and VK is scaled by FAKT, the "PUS" to MM-HG factor from
        ' Calc_Fact. Logs of TK here are base 10, while the TPR and SG terms use natural logs.
        VK = CDbl(10.0# ^ (29.8605 - 3152.2 / TK - 7.3037 * Math.Log(TK) / Math.Log(10.0#) + 0.0000000024247 * TK + 0.000001809 * TK ^ 2.0#) * FAKT)
        MH2S = CDbl(10.0# ^ (-10.2158 + 1792.5 / TK + 0.01773 * TK - 0.000012631 * TK ^ 2.0#))
        A = -2.924729
        B = 7.069408 * Math.Log(TPR)
        C = -0.671674 * WS * TPR / CDbl(SG ^ 2.0#)
        D = 2.158912 * WS * TPR
        E = -0.014446 * K * (Y(1) + Y(2) + Y(3)) / TPR ^ 2.0#
        F = 3.367516 * K / TPR
        G = -0.168816 * MH2S ^ 4.0# * TPR ^ 2.0# * VK
        H = 13.213962 * VK / TPR
        I = 2.365031 * TPR ^ 2.0#
        J = -0.025796 * (100.0# - WK) * TPR ^ 2.0#
        ' Math.Log needs SG and TPR to be positive. SG = 1 makes UH_O, UH_S, L and N zero, leaving
        ' only C, R and S dependent on gravity.
        UH_O = 2.461102 * Math.Log(SG) * TPR
        UH_S = -7.100059 * Math.Log(SG) * Math.Log(TPR) * VK
        L = 1.820312 * Math.Log(SG) ^ 2.0# * TPR ^ 2.0#
        N = 7.517561 * Math.Log(SG) * TPR * VK ^ 2.0#
        P = -0.018793 * (Y(6) + Y(7)) * TPR ^ 6.0#
        Q = 0.019029 * (Y(6) + Y(7)) * VK * TPR ^ 6.0#
        R = -0.005307 * (Y(2) + Y(1)) * SG / TPR
        S = -0.032564 * Y(3) * SG / TPR ^ 2.0#
        Calc_P_Ameripour = CSng(Math.Exp(A + B + C + D + E + F + G + H + I + J + UH_O + UH_S + L + N + P + Q + R + S))
    End Function


    'THIS SUBROUTINE SETS CRITICAL TEMPERATURES AND PRESSURES FOR COMPONENTS 6+ (5/11/15)
    Public Sub Set_Critical_PT(ByRef TC() As Single, ByRef PC() As Single)
        ' Critical temperatures are given in degrees F and converted to Rankine, and pressures are
        ' fixed values. Index i must describe GC group i in Calc_Ameripour.
        TC(1) = CSng(Calc_T("F", "R", 212.7))
        TC(2) = CSng(Calc_T("F", "R", 87.9))
        TC(3) = CSng(Calc_T("F", "R", -232.4))
        TC(4) = CSng(Calc_T("F", "R", -116.6))
        TC(5) = CSng(Calc_T("F", "R", 90.1))
        TC(6) = CSng(Calc_T("F", "R", 206.0))
        TC(7) = CSng(Calc_T("F", "R", 275.0))
        TC(8) = CSng(Calc_T("F", "R", 305.7))
        TC(9) = CSng(Calc_T("F", "R", 369.1))
        TC(10) = CSng(Calc_T("F", "R", 385.7))
        TC(11) = CSng(Calc_T("F", "R", 453.7))

        PC(1) = 1306.0!
        PC(2) = 1070.9!
        PC(3) = 493.0!
        PC(4) = 673.3!
        PC(5) = 707.8!
        PC(6) = 616.3!
        PC(7) = 529.1!
        PC(8) = 550.7!
        PC(9) = 490.4!
        PC(10) = 488.6!
        PC(11) = 436.9!


    End Sub
    'THIS SUBROUTIME SETS ADDITIVE MW VALUES FOR 6+ COMPONENTS (5/11/15)
    Public Sub Set_Additive_MW(ByRef M() As Single)
        Dim i As Short
        ' All eight entries are overwritten below. Entries 1 to 3 divide X(1 to 3) into WS, and
        ' entries 4 to 8 divide X(4 to 8) into K, in Calc_P_Ameripour.
        For i = 1 To 8
            M(i) = 0.0!
        Next i
        M(1) = 58.44!
        M(2) = 74.5513!
        M(3) = 110.98!
        M(4) = 62.1!
        M(5) = 106.1!
        M(6) = 150.2!
        M(7) = 194.2!
        M(8) = 32.04!
    End Sub

End Module
