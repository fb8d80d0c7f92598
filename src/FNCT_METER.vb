''' <summary>
''' Sizes and solves gas meters: depending on which quantity is the unknown, it computes flowing
''' pressure, differential pressure, flow rate or cone radius for diaphragm, rotary, turbine,
''' ultrasonic, orifice and cone meters. The Calc_* entry points check inputs, ask the user through
''' message boxes whether to continue when a value is out of range, and then dispatch by method
''' number to a meter-specific solver. The table-driven solvers read a METER entry and rescale its
''' rated capacity from the table's base conditions to the caller's. All arguments are ByRef, and
''' results come back by overwriting them in place. Most routines return a Short status where 0
''' means success, and every warning sets verbose to -1.
''' </summary>
Module FNCT_METER
    Public MTR_SELECT_STYLE As Short
    ''' <summary>
    ''' Style codes that Calc_Meter_Match compares with METER(...).STYLE. Only the DIA, ROT, TURB
    ''' and SONIC codes have a branch there; an entry with any other style returns status 0 and
    ''' leaves the outputs untouched.
    ''' </summary>
    Public Const MTR_IDX_DIA As Short = 0
    Public Const MTR_IDX_ROT As Short = 1
    Public Const MTR_IDX_TURB As Short = 2
    Public MTR_SELECT_STR As String
    Public Const MTR_IDX_PULSE As Short = 3
    Public Const MTR_IDX_CONE As Short = 4
    Public Const MTR_IDX_ORF As Short = 5
    Public Const MTR_IDX_SONIC As Short = 6
    Public Const MTR_IDX_ALL As Short = -1
    ''' <summary>
    ''' Checks the pressure inputs, then passes every argument to the diaphragm solver chosen by
    ''' calc_method. The same zf value fills both the Z slot and the ZF slot of the solver. The
    ''' return is the solver's status, -10 when the differential is not below the inlet pressure, or
    ''' -99 for an unknown method.
    ''' </summary>
    Public Function Calc_Diaphragm(ByRef calc_method As Short, ByRef calc_var As String, ByRef mtr_idx As Short,
                                   ByRef pf As Single, ByRef dp As Single, ByRef Q As Double, ByRef tf As Single, ByRef sg As Single,
                                   ByRef pb As Single, ByRef tb As Single, ByRef zb As Single, ByRef zf As Single, ByRef factor As Single, ByRef verbose As Short) As Short
        Dim status As Short = 0
        ' The check compares dp and pf directly with no unit factor, unlike the orifice and cone
        ' entry points. For example, dp = 5 and pf = 5 return -10.
        If (calc_var = "P") Or (calc_var = "DP") Then
            If dp >= pf Then
                If verbose Then
                    ' Setting verbose to -1 keeps it true for any later prompt and tells the
                    ' caller that a message was shown.
                    verbose = -1
                    MsgBox("The Differential Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Calc_Diaphragm = -10
                Exit Function
            End If
        End If
        ' Method 1 uses the Sprague form, where flow varies with pressure to the 0.75 power;
        ' methods 2 and 3 share the Rockwell square-root form.
        Select Case calc_method
            Case 1
                status = Sprague_Diaphragm(calc_var, mtr_idx, pf, dp, Q, zf, tf, sg, pb, tb, zb, zf, factor)
            Case 2, 3
                status = Rockwell_Diaphragm(calc_var, mtr_idx, pf, dp, Q, zf, tf, sg, pb, tb, zb, zf, factor)
            Case Else
                status = -99
        End Select
        Return status
    End Function
    ''' <summary>
    ''' Only method 0 exists. It hands everything to Bean_Turbine, which also fills q_min, range and
    ''' dp. Any other method returns -99 and leaves the outputs as they were.
    ''' </summary>
    Public Function Calc_Turbine(ByRef calc_method As Short, ByRef calc_var As String, ByRef mtr_idx As Short,
                             ByRef pf As Single, ByRef dp As Single, ByRef Q As Double, ByRef tf As Single, ByRef sg As Single,
                             ByRef pb As Single, ByRef tb As Single, ByRef zb As Single, ByRef zf As Single,
                             ByRef q_min As Double, ByRef range As Single, ByRef factor As Single) As Short
        Dim status As Short
        Select Case calc_method
            Case 0 'bean equation
                status = Bean_Turbine(calc_var, mtr_idx, pf, dp, Q, tf, sg, pb, tb, zb, zf, q_min, range, factor)
            Case Else
                status = -99
        End Select
        Return status
    End Function
    ''' <summary>
    ''' Only method 0 is handled, and it forwards to Bean_Rotary. A rotary meter takes no
    ''' differential pressure, so none is passed; any other method returns -99.
    ''' </summary>
    Public Function Calc_Rotary(ByRef calc_method As Short, ByRef calc_var As String, ByRef mtr_idx As Short, ByRef pf As Single, ByRef Q As Double, ByRef tf As Single,
                                ByRef sg As Single, ByRef pb As Single, ByRef tb As Single, ByRef zb As Single, ByRef zf As Single, ByRef factor As Single) As Short
        Dim status As Short
        Select Case calc_method
            Case 0 'bean equation
                status = Bean_Rotary(calc_var, mtr_idx, pf, Q, tf, sg, pb, tb, zb, zf, factor)
            Case Else
                status = -99
        End Select
        Return status
    End Function
    ''' <summary>
    ''' Validates the tube and orifice sizes against the limits of the selected orifice method, then
    ''' calls one of the EQ_AGA3 or EQ_ISO_5167 routines, which write the unknown back through the
    ''' ByRef arguments. For each limit that is exceeded, IGNORED is set to 1 if the user chose to
    ''' continue or to 2 if no prompt was shown, and the last check to trip decides the final value.
    ''' The return is 0 for success, -1 if the user declines, -2 if the solver left ZF negative, -3
    ''' for a compressibility method the ISO path cannot use, -4 for no method, and -10 for an
    ''' impossible differential.
    ''' </summary>
    Public Function Calc_Orifice(ByRef CALC_METHOD As Short, ByRef CALC_ITEM As Short, ByRef DPTAP As Short, ByRef ORF As Single, ByRef D As Single,
                             ByRef IGNORED As Short, ByRef PTAP As Short, ByRef CALC_VAR As String, ByRef DP As Single, ByRef Q As Double, ByRef pf As Single, ByRef PB As Single, ByRef TB As Single,
                             ByRef TF As Single, ByRef SG As Single, ByRef SG_REAL As Short, ByRef mu As Single, ByRef PATM As Single, ByRef ZB As Single, ByRef ZF As Single,
                             ByRef ZS As Single, ByRef CPCV As Single, ByRef Z_METHOD As Short, ByRef PRP As String, ByRef TR_ORF As Single, ByRef X_ORF As Single,
                             ByRef DETAIL As String, ByRef TR_TUBE As Single, ByRef X_TUBE As Single, ByRef ROE As Single, ByRef ROESTP As Single, ByRef verbose As Short) As Short
        Dim status As Short = 0
        If (CALC_VAR = "P") Or (CALC_VAR = "DP") Then
            ' DP is divided by 27.707 before it is compared with pf. For example, DP = 100 and pf
            ' = 3 give 3.609 ≥ 3, so the function returns -10.
            If DP / 27.707 >= pf Then
                If verbose Then
                    MsgBox("The Differential Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    verbose = -1
                End If
                Calc_Orifice = -10
                Exit Function
            End If
        End If
        Select Case CALC_METHOD
            Case 1
                ' When CALC_ITEM is 1, the orifice-to-tube ratio checks are skipped and the flow
                ' goes straight to the equation.
                If CALC_ITEM = 1 Then

                Else
                    If DPTAP = 1 Then
                        ' The limit is exclusive at both ends. For example, ORF = 0.75 and D = 4
                        ' give 0.1875, which is ≤ 0.2, so the prompt appears; ORF = 1.5 gives
                        ' 0.375 and passes.
                        If ((ORF / D >= 0.67) Or (ORF / D <= 0.2)) Then
                            If verbose Then
                                verbose = -1
                                Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Orifice Size To Be Between 20% and 67% Of The Tube Size - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                    Case MsgBoxResult.Yes
                                        ' Answering Yes records that the user overrode the limit,
                                        ' and the calculation goes on with the out-of-range value.
                                        IGNORED = 1
                                    Case Else
                                        Calc_Orifice = -1
                                        Exit Function
                                End Select
                            Else
                                ' With verbose off there is no prompt, so an out-of-range value is
                                ' always accepted and marked with 2 instead of 1.
                                IGNORED = 2
                            End If
                        End If
                    Else
                        ' This is the same 20–67% window written as products instead of a
                        ' quotient; this branch is used when DPTAP is not 1.
                        If ((ORF >= (0.67 * D)) Or (ORF <= (0.2 * D))) Then
                            If verbose Then
                                verbose = -1
                                Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Orifice Size To Be Between 20% and 67% Of The Tube Size - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                    Case MsgBoxResult.Yes
                                        IGNORED = 1
                                    Case Else
                                        Calc_Orifice = -1
                                        Exit Function
                                End Select
                            Else
                                IGNORED = 2
                            End If
                        End If
                    End If
                End If
                ' The 1985 solver reports a failure in the flowing compressibility by leaving ZF
                ' negative, and that is turned into status -2 below.
                EQ_AGA3_1985(CALC_VAR, D, ORF, DP, Q, pf, PB, TB, TF, SG, SG_REAL, mu, PATM, ZB, ZF, DPTAP, CPCV, Z_METHOD, PRP, TR_ORF, X_ORF, PTAP, DETAIL, verbose)
                If ZF < 0.0 Then
                    status = -2
                End If
            Case 2
                ' The 1992 method requires a minimum tube bore. This check runs before the
                ' CALC_ITEM test, so it applies even when the orifice size is the unknown.
                If D < 1.939 Then
                    If verbose Then
                        verbose = -1
                        Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Diameter To Be Greater Than 1.939 Inches (49mm) - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                            Case MsgBoxResult.Yes
                                IGNORED = 1
                            Case Else
                                Calc_Orifice = -1
                                Exit Function
                        End Select
                    Else
                        IGNORED = 2
                    End If
                End If
                If CALC_ITEM = 1 Then

                Else
                    ' When PTAP is 3, the 10–75% window is checked an extra time before the
                    ' general check that follows.
                    If PTAP = 3 Then
                        If ((ORF / D) > 0.75) Or ((ORF / D) < 0.1) Then
                            If verbose Then
                                verbose = -1
                                Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Orifice Size To Be Between 10 and 75 Of The Tube Size - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                    Case MsgBoxResult.Yes
                                        IGNORED = 1
                                    Case Else
                                        Calc_Orifice = -1
                                        Exit Function
                                End Select
                            Else
                                IGNORED = 2
                            End If
                        End If
                    End If

                    ' This 10–75% window is checked for every tap position. The limit is
                    ' exclusive, so a ratio of exactly 0.75 passes.
                    If ((ORF / D) > 0.75) Or ((ORF / D) < 0.1) Then
                        If verbose Then
                            verbose = -1
                            Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Orifice Size To Be Between 10 and 75 Of The Tube Size - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                Case MsgBoxResult.Yes
                                    IGNORED = 1
                                Case Else
                                    Calc_Orifice = -1
                                    Exit Function
                            End Select
                        Else
                            IGNORED = 2
                        End If
                    End If
                    ' This is a minimum on the orifice bore ORF itself, applied after the ratio
                    ' check.
                    If ORF < 0.45 Then
                        If verbose Then
                            verbose = -1
                            Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Diameter To Be Greater Than 0.45 Inches (11mm) - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                Case MsgBoxResult.Yes
                                    IGNORED = 1
                                Case Else
                                    Calc_Orifice = -1
                                    Exit Function
                            End Select
                        Else
                            IGNORED = 2
                        End If
                    End If
                End If
                ' Unlike the 1985 call, this call also passes ZS, ROE, ROESTP and the accumulated
                ' IGNORED flag, so the solver can see whether limits were overridden.
                EQ_AGA3_1992(CALC_VAR, D, ORF, DP, Q, pf, PB, TB, TF, SG, SG_REAL, mu, PATM, ZB, ZF, ZS, CPCV, Z_METHOD, PRP, TR_ORF, TR_TUBE, X_ORF, X_TUBE,
                             PTAP, DPTAP, ROE, ROESTP, IGNORED, DETAIL, verbose)
                If ZF < 0.0 Then
                    status = -2
                End If
            Case 3
                ' The ISO path accepts only Z_METHOD values 1 to 3; any other value ends the call
                ' with -3 before any size check is made.
                Select Case Z_METHOD
                    Case 1 To 3
                    Case Else
                        If verbose Then
                            verbose = -1
                            MsgBox("The ISO Equation Must Use One Of The AGA-8 1992 Compressibility Factor Methods - Click The 'Base Conditions' Button To Change The Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        Calc_Orifice = -3 : Exit Function
                End Select
                ' The ISO bore must lie between 1.9685 and 47.244. Each bound is checked
                ' separately, so both prompts can appear in one call.
                If (D < 1.9685) Then
                    If verbose Then
                        verbose = -1
                        Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Diameter To Be Greater Than 50mm (1.9685 Inches) - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                            Case MsgBoxResult.Yes
                                IGNORED = 1
                            Case Else
                                Calc_Orifice = -1
                                Exit Function
                        End Select
                    Else
                        IGNORED = 2
                    End If
                End If
                If (D > 47.244) Then
                    If verbose Then
                        verbose = -1
                        Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Diameter To Be Less Than 1200mm (47.244 Inches) - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                            Case MsgBoxResult.Yes
                                IGNORED = 1
                            Case Else
                                Calc_Orifice = -1
                                Exit Function
                        End Select
                    Else
                        IGNORED = 2
                    End If
                End If
                If CALC_ITEM = 1 Then

                Else
                    ' The ISO ratio window is 20–75%. Note that VB's Or evaluates both comparisons
                    ' before testing.
                    If ORF / D > 0.75 Or ORF / D < 0.2 Then
                        If verbose Then
                            verbose = -1
                            Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Orifice Size Must Be Between 20% and 75% Of The Tube Size - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                Case MsgBoxResult.Yes
                                    IGNORED = 1
                                Case Else
                                    Calc_Orifice = -1
                                    Exit Function
                            End Select
                        Else
                            IGNORED = 2
                        End If
                    End If
                    ' As in the checks above, an orifice under the minimum is marked with 2 when
                    ' verbose is off.
                    If (ORF < 0.492) Then
                        If verbose Then
                            verbose = -1
                            Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Diameter Must Be Greater Than 12.5mm (0.492 Inches) - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                Case MsgBoxResult.Yes
                                    IGNORED = 1
                                Case Else
                                    Calc_Orifice = -1
                                    Exit Function
                            End Select
                        Else
                            IGNORED = 2
                        End If
                    End If
                End If
                ' The pressure-ratio check is skipped when CALC_ITEM is 2.
                If CALC_ITEM = 2 Then

                Else
                    ' The ratio is the downstream share of the inlet pressure after DP is divided
                    ' by 27.707. For example, pf = 100 and DP = 554.14 give (100 - 20) / 100 =
                    ' 0.8, which passes. A ratio below 0.75 prompts the user, or is marked with 2
                    ' when verbose is off.
                    If ((pf - (DP / 27.707)) / pf) < 0.75 Then
                        If verbose Then
                            verbose = -1
                            Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Upstream To Downstream Pressure Ratio Must Be Greater Than 0.75 - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                Case MsgBoxResult.Yes
                                    IGNORED = 1
                                Case Else
                                    Calc_Orifice = -1
                                    Exit Function
                            End Select
                        Else
                            IGNORED = 2
                        End If
                    End If

                End If
                ' The ISO solver is not given SG_REAL, PTAP, ZS or the ROE values, unlike the
                ' AGA-3 1992 and 2013 calls.
                EQ_ISO_5167(CALC_VAR, D, ORF, DP, Q, pf, PB, TB, TF, SG, mu, PATM, ZB, ZF, DPTAP, CPCV, Z_METHOD, PRP, TR_ORF, TR_TUBE, X_ORF, X_TUBE, IGNORED, DETAIL, verbose)
                If ZF < 0.0 Then
                    status = -2
                End If
            Case 4
                ' The 2013 method applies the same bore, ratio and orifice-minimum limits as the
                ' 1992 method, but it has no extra check keyed on PTAP.
                If D < 1.939 Then
                    If verbose Then
                        verbose = -1
                        Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Diameter To Be Greater Than 1.939 Inches (49mm) - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                            Case MsgBoxResult.Yes
                                IGNORED = 1
                            Case Else
                                Calc_Orifice = -1
                                Exit Function
                        End Select
                    Else
                        IGNORED = 2
                    End If
                End If
                If CALC_ITEM = 1 Then

                Else
                    If ((ORF / D) > 0.75) Or (ORF / D < 0.1) Then
                        If verbose Then
                            verbose = -1
                            Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Orifice Size To Be Between 10% and 75% Of The Tube Size - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                Case MsgBoxResult.Yes
                                    IGNORED = 1
                                Case Else
                                    Calc_Orifice = -1
                                    Exit Function
                            End Select
                        Else
                            IGNORED = 2
                        End If
                    End If
                    If ORF < 0.45 Then
                        If verbose Then
                            verbose = -1
                            Select Case MsgBox("Out-Of-Range Value. The Selected Method Requires The Diameter To Be Greater Than 0.45 Inches (11mm) - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                                Case MsgBoxResult.Yes
                                    IGNORED = 1
                                Case Else
                                    Calc_Orifice = -1
                                    Exit Function
                            End Select
                        Else
                            IGNORED = 2
                        End If
                    End If
                End If
                ' This call has the same argument order as the 1992 call, so both AGA-3 solvers
                ' receive an identical set of inputs.
                EQ_AGA3_2013(CALC_VAR, D, ORF, DP, Q, pf, PB, TB, TF, SG, SG_REAL, mu, PATM, ZB, ZF, ZS, CPCV, Z_METHOD, PRP, TR_ORF, TR_TUBE, X_ORF, X_TUBE,
                             PTAP, DPTAP, ROE, ROESTP, IGNORED, DETAIL, verbose)
                If ZF < 0.0 Then
                    status = -2
                End If
            Case Else
                ' Any CALC_METHOD outside 1–4 shows a message when verbose is on and returns -4
                ' without computing anything.
                If verbose Then
                    verbose = -1
                    MsgBox("No Calculation Method Selected...", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                status = -4
        End Select
        Return status
    End Function
    ''' <summary>
    ''' AGA Report No. 3 (1985) orifice solver: Qb = C' * sqrt(hw * Pf1) in Cfh at PB and TB, with
    ''' C' = Fb * Fr * Y1 * Fpb * Ftb * Ftf * Fg * Fpv. Fb = 338.178 * d^2 * Ko takes the Buckingham
    ''' coefficient of the differential taps (DPTAP 1 pipe taps, any other value flange taps) and
    ''' Fr = 1 + E / Rd the orifice Reynolds number. Solves ORF, DP or Q as CALC_VAR says, like
    ''' EQ_AGA3_1992, and leaves ZF negative when the flowing compressibility cannot be found.
    ''' </summary>
    Public Sub EQ_AGA3_1985(ByRef CALC_VAR As String, ByRef DR As Single, ByRef ORFR As Single, ByRef DP As Single, ByRef Q As Double, ByRef PF As Single, ByRef PB As Single,
                            ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef SG_REAL As Short, ByRef MU As Single, ByRef PA As Single, ByRef ZB As Single,
                            ByRef ZF As Single, ByRef DPTAP As Short, ByRef CPCV As Single, ByRef Z_METHOD As Short, ByRef PRP As String, ByRef TR_ORF As Single,
                            ByRef X_ORF As Single, ByRef PTAP As Short, ByRef DETAIL As String, ByRef verbose As Short)
        Dim I As Short, TAP As Short, IGNORED As Short
        Dim ROE As Single, PF1 As Single, DS1 As Single
        Dim D As Double, DT As Double, B As Double, KO As Double, E As Double, FB As Double, FR As Double
        Dim Y As Double, X1 As Double, RD As Double, C As Double, QS As Double
        Dim FPB As Double, FTB As Double, FTF As Double, FG As Double, FPV As Double
        Dim FMT As String

        'INITIALIZE VARIABLES & CONSTANTS
        FMT = "0.000000"
        B = 0.5 : KO = 0 : E = 0 : FB = 0 : FR = 1 : Y = 1 : X1 = 0 : RD = 0 : QS = 0
        ' Corner taps take the flange tap coefficient and expansion factor.
        If DPTAP = 1 Then TAP = 1 Else TAP = 0

        'FLOWING PRESSURE AT THE UPSTREAM TAP
        If PTAP = 3 Then
            PF1 = PF
        Else
            PF1 = PF + (DP / 27.707)
        End If

        'FLOWING BORE & TUBE DIAMETER
        DT = ORFR * (1 + (X_ORF * (TF - TR_ORF)))
        D = DR

        'COMPRESSIBILITY FACTORS - ENTERED VALUES ARE KEPT
        If Z_METHOD <> IDX_ZF_ENTERED Then
            ZF = FNCT_ZF.Calc_ZF(Z_METHOD, PF1, PA, PB, TB, SG, TF, PRP, ROE, IGNORED, 1, verbose)
            If ZF <= 0 Then
                If verbose Then
                    verbose = -1
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - Select Another Method & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                ZF = -1
                Exit Sub
            End If
            ZB = FNCT_ZF.Calc_ZF(Z_METHOD, PB, PA, PB, TB, SG, TB, PRP, ROE, IGNORED, 1, verbose)
            If ZB <= 0 Then
                If verbose Then
                    verbose = -1
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                ZB = 1
            End If
        End If

        'BASE PRESSURE, BASE & FLOWING TEMPERATURE, SPECIFIC GRAVITY & SUPERCOMPRESSIBILITY FACTORS
        FPB = 14.73 / PB
        FTB = TB / 519.67
        FTF = (519.67 / TF) ^ 0.5
        FG = (1 / SG) ^ 0.5
        FPV = (ZB / ZF) ^ 0.5

        Select Case CALC_VAR
            'ORIFICE DIAMETER
            Case "ORF"
                If Q > 0 And DP > 0 And D > 0 Then
                    ' The bore is scaled by sqrt(Q / QS) from half the tube until the flow matches.
                    DT = 0.5 * D
                    For I = 1 To 30
                        B = DT / D
                        KO = Calc_AGA3_85_KO(B, D, DT, TAP, E)
                        FB = 338.178 * DT * DT * KO
                        RD = Calc_AGA3_92_RE(Q, PB, SG, MU, DT, TB, ZB)
                        If RD > 0 Then FR = 1 + (E / RD)
                        Y = Calc_AGA3_92_Y(B, CPCV, DP, PF1, X1, 3, TAP)
                        QS = FB * FR * Y * FPB * FTB * FTF * FG * FPV * (DP * PF1) ^ 0.5
                        If Math.Abs(Q - QS) < 0.0001 Then Exit For
                        DT = (Q / QS) ^ 0.5 * DT
                    Next I
                Else
                    DT = 0
                End If
                ORFR = DT / (1 + (X_ORF * (TF - TR_ORF)))

            'PRESSURE DIFFERENTIAL
            Case "DP"
                If Q > 0 And DT > 0 And D > 0 Then
                    B = DT / D
                    KO = Calc_AGA3_85_KO(B, D, DT, TAP, E)
                    FB = 338.178 * DT * DT * KO
                    RD = Calc_AGA3_92_RE(Q, PB, SG, MU, DT, TB, ZB)
                    If RD > 0 Then FR = 1 + (E / RD)
                    C = FB * FR * FPB * FTB * FTF * FG * FPV
                    ' Y1 depends on the differential, so DP is solved again with each new Y1.
                    DS1 = 0
                    For I = 1 To 20
                        DP = (Q / (C * Y)) ^ 2 / PF1
                        If PTAP <> 3 Then PF1 = PF + (DP / 27.707)
                        Y = Calc_AGA3_92_Y(B, CPCV, DP, PF1, X1, 3, TAP)
                        If Math.Abs(DP - DS1) < P_TOL Then Exit For
                        DS1 = DP
                    Next I
                Else
                    DP = 0
                End If

            'VOLUMETRIC FLOW RATE
            Case "Q"
                If DT > 0 And D > 0 Then
                    B = DT / D
                    KO = Calc_AGA3_85_KO(B, D, DT, TAP, E)
                    FB = 338.178 * DT * DT * KO
                    Y = Calc_AGA3_92_Y(B, CPCV, DP, PF1, X1, 3, TAP)
                    C = FB * Y * FPB * FTB * FTF * FG * FPV * (DP * PF1) ^ 0.5
                    ' Fr follows the Reynolds number of the flow it gives, starting from Fr = 1.
                    QS = C
                    For I = 1 To 30
                        RD = Calc_AGA3_92_RE(QS, PB, SG, MU, DT, TB, ZB)
                        If RD > 0 Then FR = 1 + (E / RD)
                        If Math.Abs(C * FR - QS) < 0.0001 Then Exit For
                        QS = C * FR
                    Next I
                    Q = C * FR
                Else
                    Q = 0
                End If
        End Select

        'CONSTRUCT DETAIL STRING
        DETAIL = "  Calculated Orifice Diameter (d) = " & Format(DT, FMT) & " Inches" & LINEFEED
        DETAIL = DETAIL & "  Calculated Run Diameter (D) = " & Format(D, FMT) & " Inches" & LINEFEED
        DETAIL = DETAIL & "  Beta Factor (B) = " & Format(B, FMT) & LINEFEED & LINEFEED

        DETAIL = DETAIL & "  Flow Coefficient (Ko) = " & Format(KO, FMT) & LINEFEED
        DETAIL = DETAIL & "  Reynolds Number Constant (E) = " & Format(E, FMT) & LINEFEED
        DETAIL = DETAIL & "  Basic Orifice Factor (Fb) = " & Format(FB, FMT) & LINEFEED
        DETAIL = DETAIL & "  Reynolds Number Factor (Fr) = " & Format(FR, FMT) & LINEFEED
        DETAIL = DETAIL & "  Pressure Ratio (x1) = " & Format(X1, FMT) & LINEFEED
        DETAIL = DETAIL & "  Expansion Factor (Y1) = " & Format(Y, FMT) & LINEFEED & LINEFEED

        DETAIL = DETAIL & "  Base Pressure Factor (Fpb) = " & Format(FPB, FMT) & LINEFEED
        DETAIL = DETAIL & "  Base Temperature Factor (Ftb) = " & Format(FTB, FMT) & LINEFEED
        DETAIL = DETAIL & "  Flowing Temperature Factor (Ftf) = " & Format(FTF, FMT) & LINEFEED
        DETAIL = DETAIL & "  Specific Gravity Factor (Fg) = " & Format(FG, FMT) & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Base Compressibility Factor (Zb) = " & Format(ZB, FMT) & LINEFEED
        DETAIL = DETAIL & "  Compressibility Factor (Zf) = " & Format(ZF, FMT) & LINEFEED
        DETAIL = DETAIL & "  Supercompressibility Factor (Fpv) = " & Format(FPV, FMT) & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Orifice Reynolds Number (Rd) = " & Format(RD, "0") & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Static Upstream Pressure (Pf1) = " & Format(PF1, "0.000") & " Psi (abs)" & LINEFEED
        DETAIL = DETAIL & "  Atmospheric Pressure (Patm) = " & Format(PA, "0.000") & " Psi (abs)" & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Extension = " & Format((DP * PF1) ^ 0.5, FMT) & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Composite Orifice Factor (C') = " & Format(FB * FR * Y * FPB * FTB * FTF * FG * FPV, FMT) & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Volumetric Flow Rate, Base (Qb) = " & Format(Q, "0") & " Cfh" & LINEFEED

    End Sub
    ''' <summary>
    ''' Buckingham flow coefficient Ko of the 1985 AGA-3 report, for beta B, tube D and bore DT in
    ''' inches: pipe taps for DPTAP 1 and flange taps otherwise. E, the constant of K = Ko * (1 + E /
    ''' Rd), is written back. Terms whose base would go negative are dropped.
    ''' </summary>
    Public Function Calc_AGA3_85_KO(ByVal B As Double, ByVal D As Double, ByVal DT As Double, ByVal DPTAP As Short, ByRef E As Double) As Double
        Dim KE As Double, T As Double
        If DPTAP = 1 Then
            'PIPE TAPS
            KE = 0.5925 + (0.0182 / D) + ((0.44 - (0.06 / D)) * B ^ 2) + ((0.935 + (0.225 / D)) * B ^ 5) + (1.35 * B ^ 14)
            If B < 0.25 Then KE = KE + ((1.43 / D ^ 0.5) * (0.25 - B) ^ 2.5)
            E = DT * (830 - (5000 * B) + (9000 * B ^ 2) - (4200 * B ^ 3) + (875 / D) + 75)
        Else
            'FLANGE TAPS
            KE = 0.5993 + (0.007 / D) + ((0.364 + (0.076 / D ^ 0.5)) * B ^ 4)
            T = (0.07 + (0.5 / D)) - B
            If T > 0 Then KE = KE + (0.4 * (1.6 - (1 / D)) ^ 5 * T ^ 2.5)
            If B < 0.5 Then KE = KE - ((0.009 + (0.034 / D)) * (0.5 - B) ^ 1.5)
            If B > 0.7 Then KE = KE + (((65 / D ^ 2) + 3) * (B - 0.7) ^ 2.5)
            E = DT * (830 - (5000 * B) + (9000 * B ^ 2) - (4200 * B ^ 3) + (530 / D ^ 0.5))
        End If
        ' Ke is the coefficient at Rd = 1,000,000 * d / 15, so Ko = Ke / (1 + 15 * E / (1,000,000 * d)).
        Calc_AGA3_85_KO = KE / (1 + (15 * E / (1000000 * DT)))
    End Function
    ''' <summary>
    ''' Guards the cone differential, then runs Eq_McCrometer with calc_method passed as the
    ''' expansion-factor style. The return is 0 even when Eq_McCrometer fails. Failures show up only
    ''' in the outputs it zeroes or sets negative: orf, dp or Q set to 0, or zf set to -1.
    ''' </summary>
    Function Calc_Cone(ByRef calc_method As Short, ByRef calc_item As Short, ByRef d As Single, ByRef orf As Single, ByRef dp As Single, ByRef Q As Double, ByRef pf As Single, ByRef tf As Single, ByRef pb As Single,
                       ByRef tb As Single, ByRef sg As Single, ByRef sg_real As Short, ByRef v As Single, ByRef zb As Single, ByRef zf As Single, ByRef cpcv As Single,
                       ByRef z_method As Short, ByRef prp As String, ByRef tr_orf As Single, ByRef tr_tube As Single, ByRef x_orf As Single, ByRef x_tube As Single, ByRef cf As Single,
                       ByRef vel_pipe As Single, ByRef vel_throat As Single, ByRef mf As Single, ByRef ignored As Short, ByRef patm As Single, ByRef roe As Single, ByRef detail As String, ByRef verbose As Short) As Short
        Dim status As Short = 0
        Select Case calc_item
            Case 2
            Case Else
                ' When calc_item is 2 the differential is the unknown, so the check is skipped. In
                ' every other case dp is compared with pf; both are in psi here.
                If dp >= pf Then
                    If verbose Then
                        verbose = -1
                        Call MsgBox("The Differential Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    Calc_Cone = -10 : Exit Function
                End If
        End Select
        ' Every argument is passed by reference, so the report text in detail, the velocities and
        ' the solved quantity all reach the caller directly.
        Eq_McCrometer(calc_item, calc_method, d, orf, dp, Q, pf, tf, pb, tb, sg, sg_real, v, zb, zf, cpcv, z_method, prp, tr_orf, tr_tube, x_orf, x_tube, cf, vel_pipe, vel_throat, mf, ignored, patm, roe, detail, verbose)
        Return status
    End Function
    ''' <summary>
    ''' Diaphragm meter with square-root behaviour. The table entry supplies a rated flow at a
    ''' reference differential, pressure and gravity, and the unknown is found from Q ∝ sqrt(ΔP × P
    ''' × gravity ratio). P and DP can be solved for as well as Q. Status -3 means the differential
    ''' is not above the table's offset, -1 means a scale is not positive, and -2 means the solved
    ''' pressure is negative.
    ''' </summary>
    Function Rockwell_Diaphragm(ByRef VAR As String, ByRef METER_IDX As Short,
                            ByRef PF As Single, ByRef DP As Single, ByRef Q As Double, ByRef Z As Single, ByRef TF As Single, ByRef SG As Single,
                            ByRef PB As Single, ByRef TB As Single, ByRef ZB As Single, ByRef ZF As Single, ByRef FACTOR As Single) As Short
        Dim status As Short = 0
        Dim DP_OFFSET As Single
        Dim DP_SCALE As Single
        Dim Z_SCALE As Double
        Dim PF_SCALE As Single
        Dim SG_SCALE As Single
        Dim ZF_SCALE As Single
        Dim PB_SCALE As Single
        Dim TB_SCALE As Single
        Dim TF_SCALE As Single
        Dim mtr As DATA_PROP_GC60.MLUT_DATA = METER(METER_IDX)
        ' The table's zero offset HF and its span H - HF are both converted from the table's
        ' differential units with the same factor.
        DP_OFFSET = mtr.HF * Calc_Fact("PUS", mtr.HUS, 0)
        DP_SCALE = (mtr.H - mtr.HF) * Calc_Fact("PUS", mtr.HUS, 0)
        ' The reference pressure adds the table's atmospheric pressure to its gauge pressure, each
        ' converted with its own unit string.
        PF_SCALE = ((mtr.PF * Calc_Fact("PUS", mtr.PUS, 0)) + (mtr.PATM * Calc_Fact("PUS", mtr.PBUS, 0)))

        ' Rated capacity is converted to the caller's flow units before it is rescaled to the
        ' caller's base conditions.
        Z_SCALE = mtr.Q_MAX * Calc_Fact("QUS", mtr.QUS, 0)
        SG_SCALE = mtr.SG
        If (SG_SCALE <= 0) Then SG_SCALE = SG   'default to method drive if LUT table associated gravity is 0
        ZF_SCALE = mtr.ZF
        If (ZF_SCALE <= 0) Then ZF_SCALE = 1.0   'default to unity if associated ZF is 0

        PB_SCALE = mtr.PB * Calc_Fact("PUS", mtr.PBUS, 0)
        If (PB_SCALE <= 0) Then PB_SCALE = PB   'default to meter drive based on if the table entry for base pressure is 0

        TB_SCALE = Calc_T(mtr.TBUS, "RANKINE", mtr.TB)
        If (TB_SCALE <= 0) Then TB_SCALE = TB   'default to meter drive based on if the table entry for base temperature is 0
        TF_SCALE = Calc_T(mtr.TUS, "RANKINE", mtr.TF)
        If (TF_SCALE <= 0) Then TF_SCALE = TF   'default to meter drive based on if the table entry for flowing temperature is 0

        ' This moves the rated flow from the table's base to the caller's base. For example, a
        ' table PB_SCALE of 14.73 against a caller PB of 14.65, with all other terms equal,
        ' multiplies Z_SCALE by about 1.0055. Z here is the flowing compressibility that
        ' Calc_Diaphragm passes in.
        Z_SCALE = Z_SCALE * PB_SCALE / PB * TB / TB_SCALE * ZB / Z
        ' From this point SG_SCALE is no longer a gravity but a combined correction ratio. When
        ' the table gravity is 0, the first term becomes SG / SG, which equals 1.
        SG_SCALE = SG_SCALE / SG * (TF_SCALE / TF) * (ZF / ZF_SCALE)
        Select Case VAR
            Case "P"
                ' The root needs a positive differential above the offset, so any DP at or below
                ' the offset returns -3 before any arithmetic.
                If DP <= DP_OFFSET Then
                    status = -3
                    Return status
                End If
                If Z_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If SG_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If TF_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                PF = PF_SCALE * (Q / Z_SCALE) ^ 2 * (DP_SCALE / (DP - DP_OFFSET)) / SG_SCALE
                If (PF < 0) Then
                    status = -2
                    Return status
                End If
            Case "DP"
                If Z_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If SG_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If TF_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                ' The solved differential includes the offset again, so it is on the same scale as
                ' the DP read in the P and Q cases.
                DP = DP_SCALE * (Q / Z_SCALE) ^ 2 * (PF_SCALE / PF) / SG_SCALE + DP_OFFSET
            Case "Q"
                If DP <= DP_OFFSET Then
                    status = -3
                    Return status
                End If
                If DP_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If PF_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                ' For example, Z_SCALE = 1000, a net differential of a quarter of the span, PF =
                ' PF_SCALE and a correction ratio of 1 give Q = 1000 × 0.5 = 500.
                Q = Z_SCALE * ((DP - DP_OFFSET) / DP_SCALE) ^ 0.5 * (PF / PF_SCALE) ^ 0.5 * (SG_SCALE) ^ 0.5
        End Select
        ' FACTOR divides by the raw table Q_MAX, not by the converted and rescaled Z_SCALE.
        FACTOR = Q / mtr.Q_MAX
        Return status
    End Function
    ''' <summary>
    ''' Turbine meter, treated as linear in pressure ratio. It solves PF or Q from rated capacity
    ''' scaled by PF / PB_SCALE and square-root corrections for gravity, temperature and
    ''' compressibility. On every path it also computes the minimum flow, the turndown RANGE, a
    ''' differential DP and FACTOR. There is no DP branch; any VAR other than P or Q leaves PF and Q
    ''' as they are, but the derived values are still recomputed.
    ''' </summary>
    Function Bean_Turbine(ByRef VAR As String, ByRef METER_IDX As Short,
                          ByRef PF As Single, ByRef DP As Single, ByRef Q As Double, ByRef TF As Single, ByRef SG As Single,
                          ByRef PB As Single, ByRef TB As Single, ByRef ZB As Single, ByRef ZF As Single,
                          ByRef Q_MIN As Double, ByRef RANGE As Single, ByRef FACTOR As Single) As Short
        Dim status As Short = 0
        Dim DP_OFFSET As Single
        Dim DP_SCALE As Single
        Dim PF_SCALE As Single
        Dim SG_SCALE As Single
        Dim ZF_SCALE As Single
        Dim PB_SCALE As Single
        Dim TB_SCALE As Single
        Dim TF_SCALE As Single
        Dim Z_SCALE As Double
        Dim Z_SCALE_MIN As Double
        Dim mtr As DATA_PROP_GC60.MLUT_DATA = METER(METER_IDX)
        Dim mpf As Double
        DP_OFFSET = mtr.HF * Calc_Fact("PUS", mtr.HUS, 0)
        DP_SCALE = (mtr.H - mtr.HF) * Calc_Fact("PUS", mtr.HUS, 0)
        PF_SCALE = ((mtr.PF * Calc_Fact("PUS", mtr.PUS, 0)) + (mtr.PATM * Calc_Fact("PUS", mtr.PBUS, 0)))
        ' Rated maximum and minimum flows are converted from the table units together, so their
        ' ratio is unchanged.
        Z_SCALE = mtr.Q_MAX * Calc_Fact("QUS", mtr.QUS, 0)
        Z_SCALE_MIN = mtr.Q_MIN * Calc_Fact("QUS", mtr.QUS, 0)
        SG_SCALE = mtr.SG
        If (SG_SCALE <= 0) Then SG_SCALE = SG   'default to method drive if LUT table associated gravity is 0
        ZF_SCALE = mtr.ZF
        If (ZF_SCALE <= 0) Then ZF_SCALE = 1.0   'default to unity if associated ZF is 0

        PB_SCALE = mtr.PB * Calc_Fact("PUS", mtr.PBUS, 0)
        If (PB_SCALE <= 0) Then PB_SCALE = PB   'default to meter drive based on if the table entry for base pressure is 0

        TB_SCALE = Calc_T(mtr.TBUS, "RANKINE", mtr.TB)
        If (TB_SCALE <= 0) Then TB_SCALE = TB   'default to meter drive based on if the table entry for base temperature is 0
        TF_SCALE = Calc_T(mtr.TUS, "RANKINE", mtr.TF)
        If (TF_SCALE <= 0) Then TF_SCALE = TF   'default to meter drive based on if the table entry for flowing temperature is 0
        ' The base rescaling is applied only when PB, TB_SCALE and ZB are all nonzero; otherwise
        ' the table capacities are used as converted.
        If ((PB <> 0) And (TB_SCALE <> 0) And (ZB <> 0)) Then
            Z_SCALE = Z_SCALE * PB_SCALE / PB * TB / TB_SCALE * ZB / ZB
            Z_SCALE_MIN = Z_SCALE_MIN * PB_SCALE / PB * TB / TB_SCALE * ZB / ZB
        Else
            Z_SCALE = Z_SCALE
            Z_SCALE_MIN = Z_SCALE_MIN
        End If

        Select Case VAR
            Case "P"
                If (Z_SCALE <= 0) Then
                    status = -1
                    Return status
                End If
                If (SG_SCALE <= 0) Then
                    status = -1
                    Return status
                End If
                If (TF_SCALE <= 0) Then
                    status = -1
                    Return status
                End If
                ' Pressure is found as the fraction Q / Z_SCALE of PB_SCALE, corrected by the
                ' square roots of the gravity, temperature and compressibility ratios.
                PF = (Q / Z_SCALE) * PB_SCALE * (SG / SG_SCALE) ^ 0.5 * (TF / TF_SCALE) ^ 0.5 * (ZF / ZF_SCALE) ^ 0.5
            Case "Q"
                If (PB_SCALE <= 0) Then
                    status = -1
                    Return status
                End If
                ' For example, PF = 2 × PB_SCALE with the other ratios at 1 gives Q = 2 × Z_SCALE.
                Q = Z_SCALE * (PF / PB_SCALE) * (SG_SCALE / SG) ^ 0.5 * (TF_SCALE / TF) ^ 0.5 * (ZF_SCALE / ZF) ^ 0.5
        End Select
        ' The minimum flow uses the square root of the pressure ratio, whereas Q above uses the
        ' ratio to the first power. Whatever VAR was, this reads the current PF and Q.
        Q_MIN = Z_SCALE_MIN * (PF / PB_SCALE) ^ 0.5 * (SG_SCALE / SG) ^ 0.5 * (TF_SCALE / TF) ^ 0.5 * (ZF_SCALE / ZF) ^ 0.5
        ' For example, Q = 500 and Q_MIN = 50 give RANGE = 10. When Q_MIN is 0, RANGE is set to Q
        ' to avoid dividing by zero.
        If (Q_MIN <> 0) Then
            RANGE = Q / Q_MIN
        Else
            RANGE = Q
        End If

        ' mpf divides Q by the pressure ratio and applies the same square-root corrections, which
        ' gives a flow referred to the meter's rated state.
        mpf = Q / (PF / PB_SCALE) * (SG_SCALE / SG) ^ 0.5 * (TF_SCALE / TF) ^ 0.5 * (ZF_SCALE / ZF) ^ 0.5
        ' The differential grows with the square of mpf / Z_SCALE and is scaled by the pressure,
        ' gravity, temperature and compressibility ratios; the table offset is then added.
        DP = DP_SCALE * (PF / PB_SCALE) * (SG / SG_SCALE) * (TF / TF_SCALE) * (ZF / ZF_SCALE) * (mpf / Z_SCALE) ^ 2 + DP_OFFSET
        FACTOR = Q / mtr.Q_MAX
        Return status
    End Function
    ''' <summary>
    ''' Rotary meter. Flow is proportional to pressure ratio and corrected by the square roots of
    ''' gravity, temperature and compressibility ratios. It solves PF or Q and then sets FACTOR.
    ''' Status -1 means a scale needed by the chosen branch is not positive.
    ''' </summary>
    Function Bean_Rotary(ByRef VAR As String, ByRef METER_IDX As Short,
                         ByRef PF As Single, ByRef Q As Double, ByRef TF As Single, ByRef SG As Single,
                         ByRef PB As Single, ByRef TB As Single, ByRef ZB As Single, ByRef ZF As Single,
                         ByRef FACTOR As Single) As Short
        Dim status As Short = 0
        Dim PF_SCALE As Single
        Dim SG_SCALE As Single
        Dim ZF_SCALE As Single
        Dim PB_SCALE As Single
        Dim TB_SCALE As Single
        Dim TF_SCALE As Single
        Dim Z_SCALE As Double
        Dim mtr As DATA_PROP_GC60.MLUT_DATA = METER(METER_IDX)
        PF_SCALE = ((mtr.PF * Calc_Fact("PUS", mtr.PUS, 0)) + (mtr.PATM * Calc_Fact("PUS", mtr.PBUS, 0)))
        Z_SCALE = mtr.Q_MAX * Calc_Fact("QUS", mtr.QUS, 0)
        SG_SCALE = mtr.SG
        If (SG_SCALE <= 0) Then SG_SCALE = SG   'default to method drive if LUT table associated gravity is 0
        ZF_SCALE = mtr.ZF
        If (ZF_SCALE <= 0) Then ZF_SCALE = 1.0   'default to unity if associated ZF is 0

        PB_SCALE = mtr.PB * Calc_Fact("PUS", mtr.PBUS, 0)
        If (PB_SCALE <= 0) Then PB_SCALE = PB   'default to meter drive based on if the table entry for base pressure is 0

        TB_SCALE = Calc_T(mtr.TBUS, "RANKINE", mtr.TB)
        If (TB_SCALE <= 0) Then TB_SCALE = TB   'default to meter drive based on if the table entry for base temperature is 0
        TF_SCALE = Calc_T(mtr.TUS, "RANKINE", mtr.TF)
        If (TF_SCALE <= 0) Then TF_SCALE = TF   'default to meter drive based on if the table entry for flowing temperature is 0

        ' The base rescaling here divides by 1.0 instead of a flowing Z, so only pressure,
        ' temperature and ZB move the rated capacity.
        Z_SCALE = Z_SCALE * PB_SCALE / PB * TB / TB_SCALE * ZB / 1.0
        Select Case VAR
            Case "P"
                If Z_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If SG_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If TF_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                PF = Q / Z_SCALE * PF_SCALE * (SG / SG_SCALE) ^ 0.5 * (TF / TF_SCALE) ^ 0.5 * (ZF / ZF_SCALE) ^ 0.5
            Case "Q"
                If PF_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                ' For example, PF = 2 × PF_SCALE with the correction ratios at 1 doubles Z_SCALE.
                ' With SG = 4 × SG_SCALE and the other ratios at 1, Q is halved.
                Q = Z_SCALE * (PF / PF_SCALE) * (SG_SCALE / SG) ^ 0.5 * (TF_SCALE / TF) ^ 0.5 * (ZF_SCALE / ZF) ^ 0.5
        End Select
        FACTOR = Q / mtr.Q_MAX
        Return status
    End Function
    ''' <summary>
    ''' Picks the solver from the meter table's STYLE for entry METER_IDX. It is used when matching
    ''' a meter to conditions, rather than by an explicit method number as in the Calc_* entry
    ''' points. The return is the solver's status, or 0 when the style has no branch.
    ''' </summary>
    Public Function Calc_Meter_Match(ByRef VAR As String, ByRef METER_IDX As Short,
                                 ByRef PF As Single, ByRef DP As Single, ByRef Q As Double, ByRef Z As Single, ByRef PA As Single, ByRef TF As Single, ByRef SG As Single,
                                 ByRef PB As Single, ByRef TB As Single, ByRef ZB As Single, ByRef ZF As Single, ByRef Q_MIN As Double, ByRef RANGE As Single,
                                 ByRef FACTOR As Single, ByRef VEL_MAX As Single) As Short
        Dim status As Short = 0
        Dim VEL As Single
        Dim DIA As Single
        ' PA is added into PF in place, and because PF is ByRef the caller's value keeps the sum
        ' after the call. Every solver therefore works with the combined pressure.
        PF = PF + PA
        ' Diaphragm entries always use the Rockwell form here; Sprague_Diaphragm is reached only
        ' through Calc_Diaphragm. As there, ZF fills its compressibility slot (Z is the elevation).
        Select Case METER(METER_IDX).STYLE
            Case MTR_IDX_DIA
                status = Rockwell_Diaphragm(VAR, METER_IDX, PF, DP, Q, ZF, TF, SG, PB, TB, ZB, ZF, FACTOR)
            Case MTR_IDX_ROT
                status = Bean_Rotary(VAR, METER_IDX, PF, Q, TF, SG, PB, TB, ZB, ZF, FACTOR)
            Case MTR_IDX_TURB
                status = Bean_Turbine(VAR, METER_IDX, PF, DP, Q, TF, SG, PB, TB, ZB, ZF, Q_MIN, RANGE, FACTOR)
            Case MTR_IDX_SONIC
                With METER(METER_IDX)
                    VEL = .VEL_MAX * Calc_Fact("VELUS", .VEL_US, 0)
                    If (VEL > VEL_MAX) Then VEL = VEL_MAX
                    ' The table bore ID is converted from the entry's size units before it is
                    ' passed to the velocity solver.
                    DIA = .ID * Calc_Fact("DUS", .SIZEUS, 0)
                    ' VEL, the table velocity capped at the caller's VEL_MAX, fills the velocity
                    ' slot, so when VAR is "VEL" the solved velocity stays in the local VEL.
                    status = Bean_Ultrasonic(VAR, DIA, PF, Q, VEL, Z, TF, PB, TB, ZB, ZF, FACTOR)
                End With
        End Select
        Return status
    End Function
    ''' <summary>
    ''' Diaphragm meter whose flow varies with pressure ratio to the 0.75 power and with the square
    ''' root of the differential. It solves P, DP or Q from the table's rated capacity and then sets
    ''' FACTOR. The status codes match Rockwell_Diaphragm: -3 for a differential at or below the
    ''' offset, -1 for a non-positive scale, and -2 for a negative pressure.
    ''' </summary>
    Function Sprague_Diaphragm(ByRef VAR As String, ByRef METER_IDX As Short,
                           ByRef PF As Single, ByRef DP As Single, ByRef Q As Double, ByRef Z As Single, ByRef TF As Single, ByRef SG As Single,
                           ByRef PB As Single, ByRef TB As Single, ByRef ZB As Single, ByRef ZF As Single, ByRef FACTOR As Single) As Short
        Dim status As Short = 0
        Dim DP_OFFSET As Single
        Dim DP_SCALE As Single
        Dim Z_SCALE As Double
        Dim PF_SCALE As Single
        Dim SG_SCALE As Single
        Dim ZF_SCALE As Single
        Dim PB_SCALE As Single
        Dim TB_SCALE As Single
        Dim TF_SCALE As Single
        Dim mtr As DATA_PROP_GC60.MLUT_DATA = METER(METER_IDX)
        DP_OFFSET = mtr.HF * Calc_Fact("PUS", mtr.HUS, 0)
        DP_SCALE = (mtr.H - mtr.HF) * Calc_Fact("PUS", mtr.HUS, 0)
        PF_SCALE = ((mtr.PF * Calc_Fact("PUS", mtr.PUS, 0)) + (mtr.PATM * Calc_Fact("PUS", mtr.PBUS, 0)))
        Z_SCALE = mtr.Q_MAX * Calc_Fact("QUS", mtr.QUS, 0)
        SG_SCALE = mtr.SG
        If (SG_SCALE <= 0) Then SG_SCALE = SG   'default to method drive if LUT table associated gravity is 0
        ZF_SCALE = mtr.ZF
        If (ZF_SCALE <= 0) Then ZF_SCALE = 1.0   'default to unity if associated ZF is 0

        PB_SCALE = mtr.PB * Calc_Fact("PUS", mtr.PBUS, 0)
        If (PB_SCALE <= 0) Then PB_SCALE = PB   'default to meter drive based on if the table entry for base pressure is 0

        TB_SCALE = Calc_T(mtr.TBUS, "RANKINE", mtr.TB)
        If (TB_SCALE <= 0) Then TB_SCALE = TB   'default to meter drive based on if the table entry for base temperature is 0
        TF_SCALE = Calc_T(mtr.TUS, "RANKINE", mtr.TF)
        If (TF_SCALE <= 0) Then TF_SCALE = TF

        ' Unlike the Rockwell form, the base rescaling divides by 1.0, and gravity, temperature
        ' and compressibility enter each equation as separate ratios.
        Z_SCALE = Z_SCALE * PB_SCALE / PB * TB / TB_SCALE * ZB / 1.0
        Select Case VAR
            Case "P"
                If DP <= DP_OFFSET Then
                    status = -3
                    Return status
                End If
                If Z_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If SG_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If TF_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                ' Raising the Q equation to the 4/3 power isolates PF. Because (0.75)^-1 = 4/3,
                ' and the square-root terms then carry a 2/3 exponent.
                PF = (Q / Z_SCALE) ^ (4 / 3) * (ZF / ZF_SCALE * DP_SCALE / (DP - DP_OFFSET) * (SG / SG_SCALE) * (TF / TF_SCALE)) ^ (2 / 3) * PF_SCALE
                If (PF < 0) Then
                    status = -2
                    Return status
                End If
            Case "DP"
                If Z_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If SG_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If TF_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                ' Squaring the flow equation gives the differential. The pressure ratio appears
                ' inverted to the 1.5 power, which is twice 0.75.
                DP = (Q / Z_SCALE) ^ 2 * (PF_SCALE / PF) ^ (1.5) * ZF / ZF_SCALE * SG / SG_SCALE * TF / TF_SCALE * DP_SCALE + DP_OFFSET
            Case "Q"
                If DP <= DP_OFFSET Then
                    status = -3
                    Return status
                End If
                If DP_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                If PF_SCALE <= 0 Then
                    status = -1
                    Return status
                End If
                ' For example, PF = 16 × PF_SCALE, a net differential equal to the span, and
                ' correction ratios of 1 give Q = 8 × Z_SCALE, because 16^0.75 = 8.
                Q = Z_SCALE * ((DP - DP_OFFSET) / DP_SCALE) ^ 0.5 * (PF / PF_SCALE) ^ 0.75 * (SG_SCALE / SG) ^ 0.5 * (TF_SCALE / TF) ^ 0.5 * (ZF_SCALE / ZF) ^ 0.5
        End Select
        FACTOR = Q / mtr.Q_MAX
        Return status
    End Function
    ''' <summary>
    ''' Solves diameter, pressure, flow or velocity through the Calc_Velocity family, chosen by
    ''' CALC_VAR. Any other CALC_VAR changes nothing, and the status is always 0.
    ''' </summary>
    Function Bean_Ultrasonic(ByRef CALC_VAR As String, ByRef D As Single, ByRef PF As Single, ByRef Q As Double, ByRef VEL As Single,
                         ByRef Z1 As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef ZB As Single,
                         ByRef ZF As Single, ByRef FACTOR As Single) As Short
        Dim status As Short = 0
        ' The density slot of Calc_Velocity receives a local set to 0, so no density value reaches
        ' the caller.
        Dim ROESTP As Single = 0.0
        Select Case CALC_VAR
            Case "D"
                D = Calc_Velocity_D(Q, VEL, PB, PF, TF, TB, ZF, ZB)
            Case "P"
                PF = Calc_Velocity_P(Q, D, PB, VEL, TF, TB, ZF, ZB)
            Case "Q"
                Q = Calc_Velocity_Q(VEL, D, PB, PF, TF, TB, ZF, ZB)
            Case "VEL"
                VEL = Calc_Velocity(Q, D, PB, PF, TF, TB, ZF, ZB, ROESTP)
        End Select
        Return status
    End Function
    ''' <summary>
    ''' Cone-meter equation. It applies thermal expansion to the bore and cone, builds a flow
    ''' constant K from the beta ratio and CF, and computes an expansion factor Y and the flowing
    ''' and base compressibility. Then, by CALC_ITEM, it searches for the cone radius (1), iterates
    ''' for the differential (2), or computes flow directly (3). It ends by computing pipe and
    ''' throat velocities, a Reynolds number and the DETAIL report. Failures are signalled by
    ''' setting ORFR, DP or Q to 0, or ZF to -1, and exiting early.
    ''' </summary>
    Sub Eq_McCrometer(ByRef CALC_ITEM As Short, ByRef Y_STYLE As Short, ByRef DR As Single, ByRef ORFR As Single, ByRef DP As Single, ByRef Q As Double, ByRef PF As Single,
                      ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef SG_REAL As Short, ByRef MU As Single, ByRef ZB As Single, ByRef ZF As Single, ByRef CPCV As Single,
                      ByRef Z_METHOD As Short, ByRef PRP As String, ByRef TR_ORF As Single, ByRef TR_TUBE As Single, ByRef X_ORF As Single, ByRef X_TUBE As Single,
                      ByRef CF As Single, ByRef VEL As Single, ByRef VEL_THROAT As Single, ByRef MF As Single, ByRef IGNORED As Short, ByRef PATM As Single, ByRef ROE As Single, ByRef DETAIL As String, ByRef verbose As Short)

        Dim BR As Single
        Dim EBR2 As Single
        Dim Y As Single
        Dim K As Single
        Dim DPR As Single
        Dim SP_GR As Single
        Dim ROE_FLOW As Single
        Dim DP_PF As Single
        Dim ODR As Single
        Dim i As Short
        Dim j As Short
        Dim Status As Short
        Dim DP_PF_GUESS As Single
        Dim DP_PF_GUESS_MIN As Single
        Dim DP_MIN As Single
        Dim DP_MAX As Single
        Dim DP_INC As Single
        Dim QACT As Double
        Dim CALC_Q_STD As Double
        Dim CALC_Q_ACT As Double
        Dim vis_SI As Single
        Dim reynolds_no As Single
        Dim TRADIUS As Single
        Dim ORADIUS As Single

        ' IGNORED is reset here, so only overrides made inside this routine, including any flagged
        ' by Calc_ZF, reach the caller.
        IGNORED = 0

        ' Thermal expansion of the tube. For example, DR = 4, X_TUBE = 0.0000062 and TF - TR_TUBE
        ' = 100 give 4 × 1.00062 = 4.00248.
        TRADIUS = DR * (1 + (X_TUBE * (TF - TR_TUBE)))

        'set up pressure scale
        DP_PF = Calc_Fact("PUS", "PSF", 0)
        ODR = TRADIUS / 12  'gage pipe diameter (ft)
        ' DP is divided by the PSF conversion factor before it enters the square-root flow term.
        DP_PF_GUESS = DP / DP_PF

        vis_SI = MU / Calc_Fact("VUS", "CENTIPOISE", 0)
        ' Q arrives already multiplied by the meter factor MF, so dividing by MF gives the
        ' unadjusted flow that the equations solve for.
        QACT = Q / MF

        ' When CALC_ITEM is 1 the radius is the unknown, so BR, EBR2 and K are computed inside the
        ' search loop instead of here.
        If CALC_ITEM <> 1 Then
            ORADIUS = ORFR * (1 + X_ORF * (TF - TR_ORF))
            BR = (1.0 - (ORADIUS ^ 2 / TRADIUS ^ 2)) ^ 0.5  'beta ratio, orifice to tube
            EBR2 = (1.0 - (ORFR / DR) ^ 2) ^ 0.5 'beta ratio, tap pressure
        End If

        ' K grows with BR² / sqrt(1 - BR⁴) and with ODR². A larger cone radius lowers BR and
        ' therefore lowers K.
        If (CALC_ITEM <> 1) Then K = 6.300239237162838 * (ODR ^ 2 * BR ^ 2) / (1.0 - BR ^ 4) ^ 0.5 * CF

        'expansion factor
        If (CALC_ITEM = 3) Then
            ' Y is precomputed only when solving for flow. The radius search and the DP iteration
            ' recompute it on every guess, because it depends on the unknown.
            Select Case Y_STYLE
                Case 0, 2
                    Y = 1.0 - ((0.649 + (0.696 * EBR2 ^ 4)) * DP / (CPCV * PF))
                Case 1
                    DPR = 1 - (DP / PF)
                    ' Style 1 uses an isentropic expansion form built from the pressure ratio DPR
                    ' = 1 - DP/PF and CPCV. It needs CPCV ≠ 1 and DP < PF.
                    Y = ((1.0 - EBR2 ^ 4) * CPCV / (CPCV - 1) * DPR ^ (2 / CPCV) * (1.0 - DPR ^ ((CPCV - 1) / CPCV)) /
                     ((1.0 - EBR2 ^ 4 * DPR ^ (2 / CPCV)) * (1 - DPR))) ^ 0.5
                Case 3
                    Y = 1.0 - ((0.755 + (6.787 * EBR2 ^ 8)) * DP / (CPCV * PF))
            End Select
        End If



        ' Z_METHOD 11 skips this block, so ZF and ZB keep the values the caller supplied.
        Select Case Z_METHOD
            Case 11
            Case Else
                ' A returned 0 means the method is unsupported, and the routine exits with every
                ' output unchanged. A negative value means the calculation failed, and ZF is set
                ' to 1.0 instead.
                ZF = Calc_ZF(Z_METHOD, PF, PATM, PB, TB, SG, TF, PRP, ROE, IGNORED, 1, verbose)
                If (ZF = 0) Then
                    If verbose Then
                        verbose = -1
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    Exit Sub
                ElseIf (ZF < 0) Then
                    If verbose Then
                        verbose = -1
                        MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    ZF = 1.0
                End If
                ' The base factor uses the same routine, with PB and TB placed in the
                ' flowing-pressure and flowing-temperature slots.
                ZB = Calc_ZF(Z_METHOD, PB, PATM, PB, TB, SG, TB, PRP, ROE, IGNORED, 1, verbose)
                If (ZB = 0) Then
                    If verbose Then
                        verbose = -1
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    Exit Sub
                ElseIf (ZB < 0) Then
                    If verbose Then
                        verbose = -1
                        MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    ZB = 1.0
                End If

        End Select

        Dim REAL_BASE As Single = Calc_AGA8_92_Z_Air(PB, TB, 1)    'gravity must be adjusted to "ideal" if gravity is "real".
        ' A real-gas gravity is converted to ideal as SG × ZB / REAL_BASE. If the user declines,
        ' ZF is set to -1 as the refusal signal. With verbose off, the conversion is made without
        ' asking.
        If (SG_REAL) Then
            If verbose Then
                verbose = -1
                Select Case MsgBox("The Specific Gravity Is Indicated To Be A Real Gas Value. The Selected Calculation Method Requires That The Specific Gravity Represent The Ideal Gas Value - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...")
                    Case MsgBoxResult.Yes
                        IGNORED = 1
                    Case Else
                        ZF = -1 : Exit Sub
                End Select
            End If
            SP_GR = SG * ZB / REAL_BASE
        Else
            SP_GR = SG
        End If
        ' Density grows with gravity and pressure and falls with ZF and TF; a ZF of 0 here would
        ' divide by zero.
        ROE_FLOW = 2.6988 * SP_GR * PF / (ZF * TF)   'flowing gas density (lb/ft3)

        Select Case (CALC_ITEM)
            ' The loop bracket names say DP, but DP_MIN and DP_MAX bound the trial cone radius.
            ' Calculated flow falls as the radius grows, so the scan moves up until the flow drops
            ' below the target.
            Case 1  'calculate orifice radius
                DP_MIN = 0.01
                ' The upper bound stays below the tube radius so that BR stays above 0. For
                ' example, TRADIUS = 4 gives a scan from 0.01 to 3.96 in steps of 0.395.
                DP_MAX = TRADIUS * 0.99
                i = 0
                Do
                    i = i + 1
                    ' Each pass splits the current bracket into tenths, so its width shrinks
                    ' tenfold per pass. Because j runs to MAX_ITS, trial radii can go past DP_MAX.
                    DP_INC = (DP_MAX - DP_MIN) / 10
                    For j = 0 To MAX_ITS
                        ORADIUS = DP_MIN + (j * DP_INC)
                        BR = (1.0 - (ORADIUS ^ 2 / TRADIUS ^ 2)) ^ 0.5  'beta ratio, orifice to tube
                        K = 6.300239237162838 * (ODR ^ 2 * BR ^ 2) / (1.0 - BR ^ 4) ^ 0.5 * CF
                        Select Case Y_STYLE
                            Case 0, 2
                                Y = 1.0 - ((0.649 + (0.696 * BR ^ 4)) * DP / (CPCV * PF))
                            Case 1
                                DPR = 1 - (DP / PF)
                                Y = ((1.0 - BR ^ 4) * CPCV / (CPCV - 1) * DPR ^ (2 / CPCV) * (1.0 - DPR ^ ((CPCV - 1) / CPCV)) /
                                    ((1.0 - BR ^ 4 * DPR ^ (2 / CPCV)) * (1 - DPR))) ^ 0.5
                            Case 3
                                Y = 1.0 - ((0.755 + (6.787 * BR ^ 8)) * DP / (CPCV * PF))
                        End Select
                        CALC_Q_STD = K * Y * (DP_PF_GUESS / ROE_FLOW) ^ 0.5    '(ft3/sec)
                        CALC_Q_ACT = CALC_Q_STD * (PF * TB * ZB) / (PB * TF * ZF) * 3600.0
                        ' A match within Q_TOL ends the search. Note that the expansion factor in
                        ' this loop uses BR, not EBR2.
                        If Math.Abs(CALC_Q_ACT - QACT) < Q_TOL Then
                            Status = 1 : Exit For
                        ElseIf CALC_Q_ACT < QACT Then
                            DP_MAX = ORADIUS
                            DP_MIN = DP_MAX - DP_INC
                            Status = -1 : Exit For
                        End If
                    Next
                    'check if a solution was obtained
                    If (Status = -1) Then
                        If (i >= 100) Then
                            Exit Do
                        End If
                        'exit the loop if a solution or an error condition has occurred (ZERO flow condition)
                    ElseIf (Status = 0) Then
                        ' If a pass neither matched nor bracketed, the radius is reported as 0 and
                        ' the velocities and report are not produced.
                        ORFR = 0.0
                        Exit Sub
                    Else
                        Exit Do
                    End If
                Loop
                ' The solved radius is returned at the reference temperature by undoing the
                ' thermal expansion applied to it.
                ORFR = ORADIUS / (1 + (X_ORF * (TF - TR_ORF)))
            Case 2  'calculate dP
                ' The target flow is taken back from flowing to the equation's basis by inverting
                ' the conversion used in the flow branch.
                CALC_Q_STD = QACT / (PF * TB * ZB / (PB * TF * ZF) * 3600)

                'set up the inital guess values
                DP_PF_GUESS_MIN = 0.1
                ' This is a fixed-point iteration. Y is evaluated at the previous DP, DP is solved
                ' from Y, and the loop repeats until successive DP values differ by less than
                ' P_TOL, or MAX_ITS iterations run out.
                For i = 1 To MAX_ITS
                    'calculate the expansion factor (Y)
                    Select Case Y_STYLE
                        Case 0, 2
                            Y = 1.0 - ((0.649 + (0.696 * EBR2 ^ 4)) * DP_PF_GUESS_MIN / (CPCV * PF))
                        Case 1
                            DPR = 1 - (DP_PF_GUESS_MIN / PF)
                            Y = ((1.0 - EBR2 ^ 4) * CPCV / (CPCV - 1) * DPR ^ (2 / CPCV) * (1.0 - DPR ^ ((CPCV - 1) / CPCV)) /
                                ((1.0 - EBR2 ^ 4 * DPR ^ (2 / CPCV)) * (1 - DPR))) ^ 0.5
                        Case 3
                            Y = 1.0 - ((0.755 + (6.787 * EBR2 ^ 8)) * DP_PF_GUESS_MIN / (CPCV * PF))
                    End Select

                    'calculate the corresponding DP value
                    DP_PF_GUESS = (CALC_Q_STD / (K * Y)) ^ 2 * ROE_FLOW
                    ' DP_PF converts the guess back to the caller's differential units, and the
                    ' next iteration's Y uses the value in those units.
                    DP = DP_PF_GUESS * DP_PF

                    'test for convergence
                    If Math.Abs(DP - DP_PF_GUESS_MIN) < P_TOL Then Status = 1 : Exit For

                    DP_PF_GUESS_MIN = DP

                Next
                ' If the iteration does not converge, DP is set to 0 and the routine exits before
                ' the velocities and report are produced.
                If (Status = 0) Then
                    DP = 0.0
                    Exit Sub
                End If
            Case 3
                'determine the corresponding flow rate
                CALC_Q_STD = K * Y * (DP_PF_GUESS / ROE_FLOW) ^ 0.5
                ' This is the same conversion as in the radius search. It multiplies by PF × TB ×
                ' ZB / (PB × TF × ZF) and then by 3600.
                QACT = CALC_Q_STD * (PF * TB * ZB) / (PB * TF * ZF) * 3600.0

                'calc standard Q
                Q = QACT * MF

                ' A flow of zero or less, for example when Y ≤ 0 makes K × Y non-positive, is
                ' reported as 0 and stops the routine before the report is built.
                If Q <= 0 Then
                    Q = 0.0
                    If verbose Then
                        verbose = -1
                        MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    Exit Sub
                End If
        End Select

        ' Pipe velocity is flow divided by the bore area π × ODR² / 4, using 3.14159 for π.
        VEL = 4.0 * CALC_Q_STD / (3.14159 * ODR ^ 2)
        ' Throat velocity uses the annulus left around the cone, with ORADIUS converted by the
        ' same division by 12 that is used for ODR.
        VEL_THROAT = 4.0 * CALC_Q_STD / (3.14159 * (ODR ^ 2 - (ORADIUS / 12) ^ 2))
        'calc re
        reynolds_no = 123.9 * VEL * TRADIUS * ROE_FLOW / vis_SI

        ' The first assignment replaces any earlier DETAIL text, and each later line appends to
        ' it. The values use Format's default form except for the two flow rates.
        DETAIL = "  Beta Ratio (B) = " & Format(EBR2) & LINEFEED
        DETAIL = DETAIL & "  Beta Ratio, At Operating Temperature (B') = " & Format(BR) & LINEFEED
        DETAIL = DETAIL & "  Flow Constant (K1) = " & Format(K) & LINEFEED
        DETAIL = DETAIL & "  Expansion Factor (Y) = " & Format(Y) & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Base Air Compressibility Factor (ZbAir) = " & Format(REAL_BASE) & LINEFEED
        DETAIL = DETAIL & "  Base Compressibility Factor (Zb) = " & Format(ZB) & LINEFEED
        DETAIL = DETAIL & "  Compressibility Factor (Zf) = " & Format(ZF) & LINEFEED
        DETAIL = DETAIL & "  Gas Density (Roe) = " & Format(ROE_FLOW) & " Lbm/Ft^3" & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Atmospheric Pressure (Patm) = " & Format(PATM) & " Psi" & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Actual Flow Rate (ACFS) = " & Format(CALC_Q_STD, "0.000000") & " Ft^3/Sec" & LINEFEED
        DETAIL = DETAIL & "  Unadjusted Flow Rate (Q/MF) = " & Format(QACT, "0.000000") & " Ft^3/Sec" & LINEFEED & LINEFEED
        DETAIL = DETAIL & "  Velocity (Pipe) = " & Format(VEL) & " Ft/Sec" & LINEFEED
        DETAIL = DETAIL & "  Velocity (Throat) = " & Format(VEL_THROAT) & " Ft/Sec" & LINEFEED & LINEFEED

        DETAIL = DETAIL & "  Reynolds Number (Pipe) = " & Format(reynolds_no) & LINEFEED & LINEFEED

    End Sub
    ''' <summary>
    ''' Converts a volume between its own pressure, temperature and compressibility and the base
    ''' state, using the ideal-gas ratio with Z factors. CALC_VAR "Q1" solves the flowing volume and
    ''' "Q2" solves the base volume; any other value changes nothing and returns 0.
    ''' </summary>
    Function Calc_Qstd(ByRef CALC_VAR As String, ByRef P1 As Single, ByRef Q1 As Double, ByRef T1 As Single, ByRef PB As Single, ByRef Q2 As Double, ByRef TB As Single, ByRef ZF As Single, ByRef ZB As Single) As Short
        Dim status As Short = 0

        Select Case CALC_VAR
            Case "Q1"
                ' Only the three factors that end up in the denominator are tested. A failed test
                ' writes 9999999 as the result and returns -1.
                If ((TB > 0) And (P1 > 0) And (ZB > 0)) Then
                    Q1 = Q2 * (PB * T1 * ZF) / (P1 * TB * ZB)
                Else
                    Q1 = 9999999
                    status = -1
                End If
            Case "Q2"
                If ((T1 > 0) And (PB > 0) And (ZF > 0)) Then
                    ' For example, Q1 = 100 at twice the base pressure, with equal temperatures
                    ' and Z values, gives Q2 = 200.
                    Q2 = Q1 * (P1 * TB * ZB) / (PB * T1 * ZF)
                Else
                    Q2 = 9999999
                    status = -1
                End If
        End Select

        Return status
    End Function

    ''' <summary>
    ''' Behaves like Calc_Cone, with two differences. It copies calc_method into the caller's
    ''' y_style before solving, and it leaves verbose unchanged when it shows the differential
    ''' message. It always returns 0 after Eq_McCrometer, unless the differential check fails and
    ''' returns -10.
    ''' </summary>
    Function Calc_Cone_rev1(ByRef calc_method As Short, ByRef calc_item As Short, ByRef y_style As Short, ByRef d As Single, ByRef orf As Single, ByRef dp As Single, ByRef Q As Double, ByRef pf As Single, ByRef tf As Single, ByRef pb As Single,
                       ByRef tb As Single, ByRef sg As Single, ByRef sg_real As Short, ByRef v As Single, ByRef zb As Single, ByRef zf As Single, ByRef cpcv As Single,
                       ByRef z_method As Short, ByRef prp As String, ByRef tr_orf As Single, ByRef tr_tube As Single, ByRef x_orf As Single, ByRef x_tube As Single, ByRef cf As Single,
                       ByRef vel_pipe As Single, ByRef vel_throat As Single, ByRef mf As Single, ByRef ignored As Short, ByRef patm As Single, ByRef roe As Single, ByRef detail As String, ByRef verbose As Short) As Short
        Dim status As Short = 0
        Select Case calc_item
            Case 2
            Case Else
                If dp >= pf Then
                    If verbose Then
                        Call MsgBox("The Differential Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    Calc_Cone_rev1 = -10 : Exit Function
                End If
        End Select
        ' y_style is ByRef, so the caller's variable is overwritten by calc_method even though a
        ' y_style value was passed in.
        y_style = calc_method
        Eq_McCrometer(calc_item, y_style, d, orf, dp, Q, pf, tf, pb, tb, sg, sg_real, v, zb, zf, cpcv, z_method, prp, tr_orf, tr_tube, x_orf, x_tube, cf, vel_pipe, vel_throat, mf, ignored, patm, roe, detail, verbose)
        Return status
    End Function
End Module
