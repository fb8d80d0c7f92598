Module FNCT_REG

    ''' <summary>
    ''' Module-level copies of the tube factor A, compressibility Z and expansion factor Y from the
    ''' last Calc_Grove_900 run that reached its end. Its early Exit Sub paths leave the previous
    ''' values in place. Inside Calc_Grove_900, locals of the same names shadow these fields, which
    ''' is why the final writes there need the FNCT_REG qualifier.
    ''' </summary>
    Public GROVE_A As Single
    Public GROVE_Z As Single
    Public GROVE_Y As Single

    'Regulator Equation Types...
    Public Const REG_EQ_FISHER As Short = 0
    ''' <summary>
    ''' Equation codes stored in a regulator's EQ_C, EQ_F or RLF EQ field and matched by Calc_Reg. A
    ''' code with no branch in its dispatch leaves Calc_Reg returning 1 with nothing computed.
    ''' REG_EQ_ASME, REG_EQ_API, REG_EQ_AG90, REG_EQ_DONKIN, REG_EQ_AGCO and REG_EQ_F70PR have no
    ''' branch in either data set. The load-up branch also has none for PF, UNIV, AM, MOKVELD or
    ''' TABLE.
    ''' </summary>
    Public Const REG_EQ_RW As Short = 1
    Public Const REG_EQ_EQM As Short = 2
    Public Const REG_EQ_AFV As Short = 3
    Public Const REG_EQ_AM As Short = 4
    Public Const REG_EQ_ISA As Short = 5
    Public Const REG_EQ_GR900 As Short = 6
    Public Const REG_EQ_MOONEY As Short = 7
    Public Const REG_EQ_GR80 As Short = 8
    ''' <summary>
    ''' Calc_Reg forces REG_EQ_TABLE whenever the chosen data set has a non-empty table name, ahead
    ''' of the stored equation code. It drops back to the stored code only when the table cannot
    ''' answer.
    ''' </summary>
    Public Const REG_EQ_TABLE As Short = 9
    Public Const REG_EQ_PF As Short = 10
    Public Const REG_EQ_UNIV As Short = 11
    Public Const REG_EQ_ASME As Short = 12
    Public Const REG_EQ_API As Short = 13
    Public Const REG_EQ_AG90 As Short = 14
    Public Const REG_EQ_MOKVELD As Short = 15
    Public Const REG_EQ_ITRON As Short = 16
    Public Const REG_EQ_GR83 As Short = 17
    Public Const REG_EQ_DONKIN As Short = 18
    Public Const REG_EQ_AGCO As Short = 19
    Public Const REG_EQ_F70PR As Short = 20

    'Tube Definitions For Grove 900 Analysis...
    Public Const GR_TUBE_IDX_2RVLD As Short = 1
    ''' <summary>
    ''' Tube codes returned by Get_Grove_900_Tube and consumed by Calc_Grove_900_Tube. The values do
    ''' not follow the declaration order: 3N600 and 4N600 sit below their 300 and 150 siblings, and
    ''' 25 to 27 are skipped, so 6NVLD starts at 28. Calc_Grove_900_Y treats every value from 1 to
    ''' 31 as a known tube, so a new code must stay in that range or get its own branch there.
    ''' </summary>
    Public Const GR_TUBE_IDX_2R600 As Short = 2
    Public Const GR_TUBE_IDX_2R300 As Short = 3
    Public Const GR_TUBE_IDX_2R150 As Short = 4
    Public Const GR_TUBE_IDX_2NVLD As Short = 5
    Public Const GR_TUBE_IDX_2N600 As Short = 6
    Public Const GR_TUBE_IDX_2N300 As Short = 7
    Public Const GR_TUBE_IDX_2N150 As Short = 8
    Public Const GR_TUBE_IDX_3RVLD As Short = 9
    Public Const GR_TUBE_IDX_3R600 As Short = 10
    Public Const GR_TUBE_IDX_3R300 As Short = 11
    Public Const GR_TUBE_IDX_3R150 As Short = 12
    Public Const GR_TUBE_IDX_3NVLD As Short = 13
    Public Const GR_TUBE_IDX_3N300 As Short = 15
    Public Const GR_TUBE_IDX_3N150 As Short = 16
    Public Const GR_TUBE_IDX_3N600 As Short = 14
    Public Const GR_TUBE_IDX_4RVLD As Short = 17
    Public Const GR_TUBE_IDX_4R600 As Short = 18
    Public Const GR_TUBE_IDX_4R300 As Short = 19
    Public Const GR_TUBE_IDX_4R150 As Short = 20
    Public Const GR_TUBE_IDX_4NVLD As Short = 21
    Public Const GR_TUBE_IDX_4N300 As Short = 23
    Public Const GR_TUBE_IDX_4N150 As Short = 24
    Public Const GR_TUBE_IDX_4N600 As Short = 22
    Public Const GR_TUBE_IDX_6NVLD As Short = 28
    Public Const GR_TUBE_IDX_6N150 As Short = 29
    Public Const GR_TUBE_IDX_6N300 As Short = 30
    Public Const GR_TUBE_IDX_6N600 As Short = 31
    ''' <summary>
    ''' Equals the highest tube index, GR_TUBE_IDX_6N600.
    ''' </summary>
    Public Const GR_TUBE_IDX_LAST As Short = 31

    ''' <summary>
    ''' Solves the variable named by CALC_VAR ("CG", "Q", "P1" or "P2") for regulator IDX and writes
    ''' it back through the ByRef argument of that name. STYLE 0 uses REG's _C fields, 2 uses REG's
    ''' _F fields, and any other value uses the RLF load-up record. The return is 1 when the first
    ''' method ran, 2 when a table fell back to an equation, and -1 to -9 for rejected input. A
    ''' table failure passes its negative FLOW_MODE out as the return. FLOW_MODE carries the solver
    ''' state: 1 normal, 2 choked, 3 or 4 no solution.
    ''' </summary>
    Public Function Calc_Reg(ByRef CALC_VAR As String, ByRef IDX As Short, ByRef CG As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef PATM As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef TF As Single, ByRef CPCV As Single, ByRef ZF As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, Optional ByRef SKIP_DP As Short = 0) As Short

        Dim EQ_TEMP As Short
        Dim DP_MIN As Single
        Dim P1_TEMP As Single
        Dim P2_TEMP As Single

        'Initialize...
        Calc_Reg = 1

        'Investigate Missing Data...
        If (IDX = 0) Then
            ' The checks run in a fixed order and the first failure wins: no regulator gives -9,
            ' coefficient -1, flow -2, inlet -3, inlet not above outlet -4, and temperature -5.
            ' Each test except the temperature test is skipped for the variable being solved, so
            ' the unknown may arrive as zero or as a stale value.
            Calc_Reg = -9 'No Regulator Selected...
            GoTo Calc_Reg_Exit
        End If
        If (CG <= 0 And CALC_VAR <> "CG") Then
            Calc_Reg = -1 'CG...
            GoTo Calc_Reg_Exit
        End If
        ' Zero flow passes; only a negative flow is rejected. The equation routines treat zero
        ' flow as P1 = P2 when they solve a pressure.
        If (Q < 0 And CALC_VAR <> "Q") Then
            Calc_Reg = -2 'Q...
            GoTo Calc_Reg_Exit
        End If
        If (P1 <= 0 And CALC_VAR <> "P1") Then
            Calc_Reg = -3 'P1...
            GoTo Calc_Reg_Exit
        End If
        ' When P1 or P2 is solved, the incoming unknown may sit on either side of the known
        ' pressure. For CG and Q the inlet must be strictly above the outlet, or every equation
        ' would take the root or ratio of a non-positive drop.
        If (P1 <= P2) Then
            Select Case CALC_VAR
                Case "P1", "P2"
                Case Else
                    Calc_Reg = -4 'P1 Less Than Or Equal To P2...
                    GoTo Calc_Reg_Exit
            End Select
        End If
        ' The temperature is checked for every variable, because every equation divides by TF or
        ' takes its root.
        If (TF <= 0) Then
            Calc_Reg = -5 'Flowing Temp...
            GoTo Calc_Reg_Exit
        End If
        ' DP_MIN stays 0 unless preference slot 11 is 0 and SKIP_DP is 0. In that case it is the
        ' regulator's stored minimum drop (RLF DP_MIN for style 1, REG DP otherwise) scaled by
        ' Calc_Fact for the unit stored beside it. Calc_Max_Reg passes SKIP_DP 0, so the rule
        ' applies there.
        DP_MIN = 0
        If (PREF(PREF_IDX_IGNORE_DP) = 0 And SKIP_DP = 0) Then
            Select Case STYLE
                Case 1
                    DP_MIN = RLF(IDX).DP_MIN * Calc_Fact("PUS", RLF(IDX).PUS, 0)
                Case Else
                    DP_MIN = REG(IDX).DP * Calc_Fact("PUS", REG(IDX).PUS, 0)
            End Select
        End If

        'Select Required Equation...
        If (STYLE = 0 Or STYLE = 2) Then
            Select Case CALC_VAR
                Case "CG", "Q"
                    ' With both pressures known, a drop under DP_MIN is refused with -6. When P1
                    ' or P2 is solved, DP_MIN is instead passed down and each solver widens its
                    ' answer to at least that drop.
                    If (Math.Abs(P1 - P2) < DP_MIN) Then
                        Calc_Reg = -6 'DP Less Than DP Min...
                        GoTo Calc_Reg_Exit
                    End If
                Case Else
            End Select
            ' A non-empty table name takes precedence over the stored code. P1_TEMP and P2_TEMP
            ' carry the regulator's P1 and P2 fields. The Grove routines take these as XT and E,
            ' not as pressures.
            Select Case STYLE
                Case 0
                    If (MakeStr(REG(IDX).TABLE_C) <> "") Then
                        EQ_TEMP = REG_EQ_TABLE
                    Else
                        EQ_TEMP = REG(IDX).EQ_C
                    End If
                    P1_TEMP = REG(IDX).P1_C
                    P2_TEMP = REG(IDX).P2_C
                Case 2
                    If (MakeStr(REG(IDX).TABLE_F) <> "") Then
                        EQ_TEMP = REG_EQ_TABLE
                    Else
                        EQ_TEMP = REG(IDX).EQ_F
                    End If
                    P1_TEMP = REG(IDX).P1_F
                    P2_TEMP = REG(IDX).P2_F
            End Select
' Jump target for the table fallback below. EQ_TEMP is replaced by an equation code and the same
' inputs are dispatched again, so nothing the table routine wrote into Q or P2 survives except
' through the equation's own output.
REDO_OVERRIDE:
            Select Case EQ_TEMP
                Case REG_EQ_PF
                    Call Calc_Eq_PietroFiorentini(CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_UNIV
                    Call Calc_Eq_Universal_64(CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, CPCV, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_FISHER
                    Call Calc_Eq_Fisher(CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_RW, REG_EQ_EQM
                    ' Rockwell and EQM share one two-branch formula. The coefficient CG is passed
                    ' in as its K.
                    Call Calc_Eq_Rockwell(CALC_VAR, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, DP_MIN)
                Case REG_EQ_ITRON
                    Call Calc_Eq_Itron(CALC_VAR, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, DP_MIN)
                Case REG_EQ_AFV, REG_EQ_ISA
                    ' EQ_TEMP (3 or 5) tells Calc_Eq_ISA which pair of constants to use. The
                    ' regulator index and style let it read its own XT from the P1 field.
                    Call Calc_Eq_ISA(EQ_TEMP, CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, CPCV, ZF, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_AM
                    Call Calc_Eq_American(CALC_VAR, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, DP_MIN)
                Case REG_EQ_GR900, REG_EQ_GR83
                    ' Grove 900 and 83 share one routine. The regulator's TYPE string picks the
                    ' tube curve, and P1_TEMP is passed as XT.
                    Call Calc_Grove_900(CALC_VAR, REG(IDX).TYPE, CG, P1_TEMP, Q, P1, P2, SG, TF, CPCV, ZF, PB, TB, FLOW_MODE, DP_MIN)
                Case REG_EQ_MOKVELD
                    Call Calc_Eq_Mokveld(CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, ZF, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_MOONEY
                    Call Calc_Eq_Mooney(CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_GR80
                    ' Grove 80 uses P1_TEMP as XT and P2_TEMP as E. E is the drop below which the
                    ' valve is treated as only partly open.
                    Call Calc_Grove_80(CALC_VAR, REG(IDX).TYPE, CG, P1_TEMP, P2_TEMP, Q, P1, P2, SG, TF, CPCV, ZF, PB, TB, FLOW_MODE, DP_MIN)
                Case REG_EQ_TABLE
                    'Table Will Always Be First, If Table Data Missing Use The Equation...
                    Call Calc_Eq_Table(CALC_VAR, IDX, CG, Q, P1, P2, PATM, PB, TB, SG, TF, FLOW_MODE, STYLE)
                    ' FLOW_MODE at -1 or above means the table routine finished. Only values below
                    ' -1 are copied into the return and examined for a fallback.
                    If (FLOW_MODE >= -1) Then GoTo Calc_Reg_Exit
                    Calc_Reg = FLOW_MODE
                    Select Case FLOW_MODE
                        ' -13 (a coefficient was requested) and -10 (point outside the table or
                        ' not bracketed) fall back to an equation. -11 (no table) and -12 (bad
                        ' variable) are returned as they are.
                        Case -13, -10 'Missing Data In Table...
                            Select Case STYLE
                                Case 0
                                    ' For the C data set the C equation is tried first and the
                                    ' return becomes 2.
                                    EQ_TEMP = REG(IDX).EQ_C
                                    If (EQ_TEMP <> REG_EQ_TABLE) Then
                                        Calc_Reg = 2  'Equation...
                                        GoTo REDO_OVERRIDE
                                    End If
                                    ' If the C code is itself the table code, the F equation is
                                    ' used as an override. The return then keeps the table's
                                    ' negative code rather than 2.
                                    EQ_TEMP = REG(IDX).EQ_F  'Must Be Valid Override...
                                    If (EQ_TEMP <> REG_EQ_TABLE) Then GoTo REDO_OVERRIDE
                                Case 2
                                    ' For the F data set only EQ_F is tried. If it is also the
                                    ' table code, the negative return stands and no value is
                                    ' produced.
                                    EQ_TEMP = REG(IDX).EQ_F
                                    If (EQ_TEMP <> REG_EQ_TABLE) Then
                                        Calc_Reg = 2  'Equation...
                                        GoTo REDO_OVERRIDE
                                    End If
                            End Select
                        Case Else
                    End Select
                Case Else
                    ' An unknown code computes nothing and the return stays 1.
                    GoTo Calc_Reg_Exit
            End Select
        Else
            'Regulator Load-Up Style...
            EQ_TEMP = RLF(IDX).EQ 'Equation...
            P1_TEMP = RLF(IDX).P1
            P2_TEMP = RLF(IDX).P2
            Select Case RLF(IDX).EQ
                Case REG_EQ_FISHER
                    Call Calc_Eq_Fisher(CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_RW, REG_EQ_EQM
                    Call Calc_Eq_Rockwell(CALC_VAR, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, DP_MIN)
                Case REG_EQ_ITRON
                    Call Calc_Eq_Itron(CALC_VAR, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, DP_MIN)
                Case REG_EQ_AFV, REG_EQ_ISA
                    ' Both AFV and ISA codes use the code-3 constants here, whatever RLF.EQ holds.
                    Call Calc_Eq_ISA(3, CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, CPCV, ZF, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_MOONEY
                    Call Calc_Eq_Mooney(CALC_VAR, IDX, CG, Q, P1, P2, SG, TF, PB, TB, FLOW_MODE, STYLE, DP_MIN)
                Case REG_EQ_GR80
                    Call Calc_Grove_80(CALC_VAR, RLF(IDX).TYPE, CG, P1_TEMP, P2_TEMP, Q, P1, P2, SG, TF, CPCV, ZF, PB, TB, FLOW_MODE, DP_MIN)
                Case REG_EQ_GR900, REG_EQ_GR83
                    Call Calc_Grove_900(CALC_VAR, RLF(IDX).TYPE, CG, P1_TEMP, Q, P1, P2, SG, TF, CPCV, ZF, PB, TB, FLOW_MODE, DP_MIN)
                Case Else
            End Select
        End If

' Every early failure jumps here, so outputs not yet written keep the caller's values.
Calc_Reg_Exit:

    End Function

    ''' <summary>
    ''' Solves one of C, Q, P1 or P2 from Q = C·GI·√(P2·(P1 − P2)), GI = 1/√SG. Once P1/P2 reaches
    ''' 1.894 it switches to the choked form Q = C·GI·P1/2 (FLOW_MODE 2). The two branches meet at
    ''' that ratio: with P2 = P1/1.894, √(P2·(P1 − P2)) ≈ 0.499·P1. Example: C 100, SG 0.6, P1 100,
    ''' P2 60, TB 520, PB 14.7 give PAIR 1, GI 1.291 and a ratio of 1.667, so Q = 100 × 1.291 ×
    ''' √2400 ≈ 6324.
    ''' </summary>
    Public Sub Calc_Eq_American(ByRef CALC_VAR As String, ByRef C As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef MIN_DP As Single)

        'American...
        'Y = 1 for (P1 + Patm) / (P2 + Patm) < 1.894
        'K = CG / 2 for (P1 + Patm) / (P2 + Patm) >= 1.894
        'Qcsh = Q at 14.7 PSIA and 60 F...

        Dim DUM As Double
        Dim DELP As Single
        Dim GI As Single
        Dim PAIR As Single
        Dim QCSH As Double

        ' FLOW_MODE is reset on every call, so a choked flag from an earlier call never carries
        ' over.
        FLOW_MODE = 1
        GI = (1 / SG) ^ 0.5
        ' PAIR converts between the caller's base conditions TB and PB and the 520 and 14.7
        ' reference of the formula. Q is divided by it on the way in and multiplied by it on the
        ' way out, so PAIR is 1 when the caller's base already matches.
        PAIR = TB / 520 * 14.7 / PB
        QCSH = Q / PAIR

        Select Case CALC_VAR
            Case "CG" 'Q Known, P1, P2 Known...
                ' The subcritical inversion divides the reference flow by GI·√(P2·ΔP). The choked
                ' branch divides twice the flow by GI·P1.
                If (P1 / P2 < 1.894) Then
                    C = QCSH / (GI * ((P2 * (P1 - P2)) ^ 0.5))
                Else
                    'Choked...
                    C = (QCSH * 2) / (GI * P1)
                    FLOW_MODE = 2
                End If
            Case "Q" 'CG, P1, P2 Known...
                If (P1 / P2 < 1.894) Then
                    QCSH = C * GI * ((P2 * (P1 - P2)) ^ 0.5)
                Else
                    'Choked...
                    QCSH = C * GI * 0.5 * (P1)
                    FLOW_MODE = 2
                End If
                Q = QCSH * PAIR
            Case "P1" 'CG, Q, P2 Known...
                ' Zero flow means no drop, so P1 = P2. Otherwise the subcritical form gives P1 =
                ' P2 + (Q/(C·GI))²/P2. If that reaches the 1.894 ratio, the choked value 2Q/(C·GI)
                ' replaces it. Example: Q 6324, C 100, GI 1.291, P2 60 give 48.99²/60 = 40, so P1
                ' = 100.
                If (QCSH = 0) Then
                    P1 = P2
                Else
                    P1 = (((QCSH / (C * GI)) ^ 2) / P2) + P2
                    If (P1 / P2 >= 1.894) Then
                        'Choked...
                        P1 = (QCSH * 2) / (C * GI)
                        FLOW_MODE = 2
                    End If
                    ' The inlet is raised to at least MIN_DP above P2. This applies after the
                    ' choke test too, so a choked inlet with a small drop is still widened.
                    If ((P1 - P2) < MIN_DP) Then
                        P1 = P2 + MIN_DP
                    End If
                End If
            Case "P2" 'CG, Q, P1 Known...
                If (QCSH = 0) Then
                    P2 = P1
                Else
                    ' P2 starts at 0, so a flow above the choked maximum (FLOW_MODE 3) or a
                    ' non-positive discriminant returns 0 as the outlet.
                    P2 = 0
                    DUM = C * GI * 0.5 * P1
                    If (QCSH > DUM) Then
                        P2 = 0
                        FLOW_MODE = 3
                    Else
                        ' DELP is the discriminant of P2² − P1·P2 + (Q/(C·GI))² = 0, written with
                        ' GI² = 1/SG. The larger root (P1 + √DELP)/2 keeps the outlet on the
                        ' high-pressure side. Example: P1 100, SG 0.6, Q 6324, C 100 give DELP ≈
                        ' 10000 − 9598 = 402 and P2 ≈ (100 + 20)/2 = 60.
                        DELP = (P1 * P1) - (4 * SG * (QCSH ^ 2) / (C ^ 2))
                        If (DELP > 0) Then
                            P2 = (P1 + (DELP ^ 0.5)) * 0.5
                            ' A root below P1/1.894 is clamped to that ratio and marked choked, so
                            ' P2 never drops past the point where flow stops rising.
                            If (P1 / P2 >= 1.894) Then
                                P2 = (P1 / 1.894)
                                FLOW_MODE = 2
                            End If
                        End If
                        If ((P1 - P2) < MIN_DP) Then
                            P2 = P1 - MIN_DP
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Solves CV, Q, P1 or P2 from Q = 1359·CV·A·Y·√(P1·ΔP/(X·Z)), X = TF·SG. A is the tube factor
    ''' from Calc_Grove_900_Tube, Y the expansion factor and Z the compressibility estimate. XT
    ''' scaled by CPCV/1.4 gives GROVE_XT, the ΔP/P1 ratio at which flow is treated as choked
    ''' (FLOW_MODE 2). CV and Q are closed-form; P1 and P2 are found by stepping through trial
    ''' pressures. Z goes back through the ByRef Z argument, and on a normal finish A, Z and Y are
    ''' also copied to the module fields.
    ''' </summary>
    Public Sub Calc_Grove_900(ByRef CALC_VAR As String, ByRef REG_TYPE As String, ByRef CV As Single, ByRef XT As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef CPCV As Single, ByRef Z As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef MIN_DP As Single)

        Dim DP_CHK As Single
        Dim GROVE_Q_TEMP As Double
        Dim GROVE_Q_ITS As Double
        Dim GROVE_Q_MAX As Double
        Dim GROVE_FK As Single
        Dim GROVE_A As Single
        Dim GROVE_X As Single
        Dim GROVE_XT As Single
        Dim GROVE_XT0 As Single
        Dim GROVE_Z As Single
        Dim GROVE_Y As Single
        Dim GROVE_YALT As Single
        Dim GROVE_TUBE As Short
        Dim GROVE_ITS As Short
        Dim GROVE_LIMIT As Single
        Dim DP_FOUND As Short
        Dim DP_MAX As Single
        Dim DP_ITS As Single
        Dim DP_DELTA As Single
        Dim P_ITS As Single
        Dim PAIR As Single
        Dim Q_LIMIT As Short
        Dim i As Short

        ' An unmatched type gives tube 0. For that tube Calc_Grove_900_Tube returns A = 1 and
        ' Calc_Grove_900_Y uses its general formula.
        GROVE_TUBE = Get_Grove_900_Tube(Trim(UCase(REG_TYPE)))

        FLOW_MODE = 1
        ' Z is overwritten with 1 before every solve. The caller's ZF arrives here by reference
        ' and is used only as an output.
        Z = 1
        ' FK is the specific-heat correction CPCV/1.4. Example: CPCV 1.3 and XT 0.7 give FK 0.9286
        ' and a choke ratio of 0.65.
        GROVE_FK = CPCV / 1.4
        GROVE_X = TF * SG
        GROVE_XT0 = 1359
        GROVE_XT = XT * GROVE_FK
        PAIR = TB / 520 * 14.7 / PB
        ' GROVE_Q_TEMP is the flow moved to the formula's reference base. For "Q" it is recomputed
        ' and converted back through PAIR.
        GROVE_Q_TEMP = Q / PAIR

        'Select Required Equation...
        Select Case CALC_VAR
            Case "CG"
                'P1, P2, Q Known...
                DP_CHK = P1 - P2
                ' A, Z and Y are all taken from the actual drop before the choke test, so the
                ' choked branch still uses them.
                GROVE_A = Calc_Grove_900_Tube(GROVE_TUBE, DP_CHK)
                Z = Calc_Grove_900_Z(P1, P2, SG)
                GROVE_Y = Calc_Grove_900_Y(GROVE_TUBE, DP_CHK, P1, XT, GROVE_FK, SG)
                ' Below the choke ratio the full formula is inverted. At or above it, P1·√(XT·FK)
                ' replaces √(P1·ΔP), which is the drop frozen at P1·GROVE_XT.
                If ((DP_CHK / P1) < GROVE_XT) Then
                    CV = (GROVE_Q_TEMP * (GROVE_X * Z) ^ 0.5) / (GROVE_XT0 * GROVE_Y * GROVE_A * ((P1 * DP_CHK) ^ 0.5))
                Else
                    GROVE_YALT = (GROVE_XT0 * GROVE_Y)
                    CV = (GROVE_Q_TEMP * (GROVE_X * Z) ^ 0.5) / (GROVE_YALT * GROVE_A * P1 * ((XT * GROVE_FK) ^ 0.5))
                    FLOW_MODE = 2
                End If
            Case "Q"
                'CG, P1, P2 Known...
                DP_CHK = P1 - P2
                GROVE_A = Calc_Grove_900_Tube(GROVE_TUBE, DP_CHK)
                Z = Calc_Grove_900_Z(P1, P2, SG)
                GROVE_Y = Calc_Grove_900_Y(GROVE_TUBE, DP_CHK, P1, XT, GROVE_FK, SG)
                ' When choked, the drop is capped at P1·GROVE_XT before flow is computed, so extra
                ' drop no longer raises Q. Example: P1 200 with GROVE_XT 0.65 treats any ΔP above
                ' 130 as 130.
                If ((DP_CHK / P1) >= GROVE_XT) Then
                    DP_CHK = P1 * GROVE_XT
                    FLOW_MODE = 2
                End If
                GROVE_Q_TEMP = GROVE_XT0 * CV * GROVE_A * GROVE_Y * ((P1 * DP_CHK) / (GROVE_X * Z)) ^ 0.5
                Q = GROVE_Q_TEMP * PAIR
            Case "P1"
                'CG, P2, Q Known...
                If (GROVE_Q_TEMP = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                'Initial Values...
                GROVE_Z = 1
                GROVE_Y = 0.667
                ' Each pass computes a choked inlet from the current Z and Y, recomputes Z from
                ' it, and updates Y from the new drop, or sets Y to 1 for a negative drop. It
                ' stops after 20 passes or once Z changes by less than Z_TOL.
                For i = 1 To 20
                    GROVE_YALT = GROVE_XT0 * GROVE_Y
                    P1 = (GROVE_Q_TEMP * ((GROVE_X * GROVE_Z) ^ 0.5)) / (GROVE_YALT * CV * GROVE_XT ^ 0.5)
                    Z = Calc_Grove_900_Z(P1, P2, SG)
                    'Calc Y...
                    DP_CHK = P1 - P2
                    If (DP_CHK >= 0) Then
                        GROVE_Y = Calc_Grove_900_Y(GROVE_TUBE, DP_CHK, P1, XT, GROVE_FK, SG)
                    Else
                        GROVE_Y = 1
                    End If
                    ' Convergence is judged on Z alone. Y and P1 keep whatever the last pass
                    ' produced.
                    If (Math.Abs(GROVE_Z - Z) < Z_TOL) Then Exit For 'We Have Iterated To Our Solution...
                    GROVE_Z = Z
                Next i
                ' An estimate at or beyond the choke ratio is accepted as choked. Otherwise the
                ' search below replaces it with a subcritical inlet.
                If ((P1 - P2) / P1 >= GROVE_XT) Then
                    FLOW_MODE = 2
                Else
                    ' The search sweeps 11 trial inlets from DP_ITS to DP_MAX in tenths, starting
                    ' with P2 to 10000. A trial flow within Q_TOL, or a step below P_TOL, ends the
                    ' search at that inlet. A trial that overshoots narrows the range to the step
                    ' before it. Example: P2 100 gives a step of 990; if the trial at 1090
                    ' overshoots, the next sweep covers 100 to 1090 in steps of 99.
                    GROVE_ITS = 0
                    DP_MAX = 10000
                    DP_ITS = P2
                    DP_FOUND = 0
                    Q_LIMIT = -1
                    ' Set_App_Wait is called with -1 before the search and with 0 after it, on
                    ' every path through the loop.
                    Call Set_App_Wait(Q_LIMIT)
                    Do
                        GROVE_ITS = GROVE_ITS + 1
                        DP_DELTA = (DP_MAX - DP_ITS) / 10
                        'Step Through DP's Looking For Q Approximates Or Passes...
                        For i = 0 To 10
                            ' Trials at or below P2 give no positive drop and are passed over
                            ' without evaluating the flow formula.
                            P_ITS = DP_ITS + i * DP_DELTA
                            DP_CHK = P_ITS - P2
                            If (DP_CHK <= 0) Then
                                'Check Next iteration...
                            Else
                                GROVE_A = Calc_Grove_900_Tube(GROVE_TUBE, DP_CHK)
                                ' A zero tube factor, below the tube's opening threshold, is
                                ' floored at 0.001 so the trial flow stays positive rather than
                                ' exactly zero.
                                If (GROVE_A = 0) Then GROVE_A = 0.001
                                Z = Calc_Grove_900_Z(P_ITS, P2, SG)
                                GROVE_Y = Calc_Grove_900_Y(GROVE_TUBE, DP_CHK, P_ITS, XT, GROVE_FK, SG)
                                GROVE_Q_ITS = GROVE_XT0 * CV * GROVE_A * GROVE_Y * ((P_ITS * DP_CHK) / (GROVE_X * Z)) ^ 0.5
                                ' The trial flow is compared with the target on the reference
                                ' base, the same base as GROVE_Q_TEMP.
                                If (Math.Abs(GROVE_Q_ITS - GROVE_Q_TEMP) < Q_TOL) Then
                                    'Have Converged...
                                    DP_FOUND = 1
                                    P1 = P_ITS
                                    Exit For
                                ElseIf (GROVE_Q_ITS > GROVE_Q_TEMP) Then
                                    GROVE_LIMIT = 1
                                    Exit For
                                ElseIf (DP_DELTA < P_TOL) Then
                                    'Have Gotten To Tolerance...
                                    DP_FOUND = 2
                                    P1 = P_ITS
                                    Exit For
                                End If
                            End If
                        Next i
                        ' A match or a tolerance stop leaves the loop with P1 set. If a sweep
                        ' never overshoots, the loop also ends and P1 keeps the choked estimate
                        ' from above.
                        If (DP_FOUND <> 0) Then Exit Do
                        ' After 100 sweeps without convergence the solve gives up: FLOW_MODE 3 and
                        ' P1 = P2.
                        If (GROVE_LIMIT <> 1) Then Exit Do
                        If (GROVE_ITS >= 100) Then
                            FLOW_MODE = 3
                            P1 = P2
                            Exit Do
                        End If
                        ' P_ITS is the trial that overshot, so the next sweep spans exactly one
                        ' old step ending at it.
                        DP_ITS = P_ITS - DP_DELTA
                        DP_MAX = P_ITS
                    Loop
                    Q_LIMIT = 0
                    Call Set_App_Wait(Q_LIMIT)
                End If
                ' The minimum-drop rule runs after both the choked and the searched results.
                If (P1 - P2 < MIN_DP) Then P1 = P2 + MIN_DP
            Case "P2"
                'CG, P1, Q Known...
                If (GROVE_Q_TEMP = 0) Then
                    P2 = P1
                    Exit Sub
                End If
                ' The P2 solve starts from the choked outlet P1·(1 − GROVE_XT). GROVE_Q_MAX is the
                ' flow at that outlet, built with Y but without the tube factor A. A target above
                ' it returns P2 = 0 with FLOW_MODE 3, and a target within 1 unit of it skips the
                ' search with FLOW_MODE 2.
                P2 = P1 * (1 - GROVE_XT)
                DP_CHK = P1 * GROVE_XT
                Z = Calc_Grove_900_Z(P1, P2, SG)
                GROVE_Y = Calc_Grove_900_Y(GROVE_TUBE, DP_CHK, P1, XT, GROVE_FK, SG)
                GROVE_YALT = (GROVE_XT0 * GROVE_Y)
                GROVE_Q_MAX = GROVE_YALT * CV * ((P1 * DP_CHK) / (GROVE_X * Z)) ^ 0.5
                If (GROVE_Q_TEMP > GROVE_Q_MAX) Then
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                If (GROVE_Q_TEMP > (GROVE_Q_MAX - 1)) Then
                    FLOW_MODE = 2
                Else
                    ' The search sweeps P2 upward from the choked outlet toward P1. Raising P2
                    ' lowers both the drop and the flow, so a trial below the target marks the
                    ' crossing and the range narrows to the step before it. A sweep with no
                    ' crossing also narrows, to its last step next to P1, and the loop continues
                    ' until a match, a step below P_TOL, or 100 sweeps.
                    GROVE_ITS = 0
                    DP_MAX = P1
                    DP_ITS = P1 - DP_CHK
                    DP_FOUND = 0
                    Q_LIMIT = -1
                    Call Set_App_Wait(Q_LIMIT)
                    Do
                        GROVE_ITS = GROVE_ITS + 1
                        DP_DELTA = (DP_MAX - DP_ITS) / 10
                        'Step Through DP's Looking For Q Approximates Or Passes...
                        For i = 0 To 10
                            P_ITS = DP_ITS + i * DP_DELTA
                            ' The drop is measured from the fixed inlet, so the last trial of each
                            ' sweep, at P1 itself, has zero drop and is passed over.
                            DP_CHK = P1 - P_ITS
                            If (DP_CHK <= 0) Then
                                'Next iteration...
                            Else
                                GROVE_A = Calc_Grove_900_Tube(GROVE_TUBE, DP_CHK)
                                If (GROVE_A = 0) Then GROVE_A = 0.001
                                Z = Calc_Grove_900_Z(P1, P_ITS, SG)
                                GROVE_Y = Calc_Grove_900_Y(GROVE_TUBE, DP_CHK, P1, XT, GROVE_FK, SG)
                                GROVE_Q_ITS = GROVE_XT0 * CV * GROVE_A * GROVE_Y * ((P1 * DP_CHK) / (GROVE_X * Z)) ^ 0.5
                                If (Math.Abs(GROVE_Q_ITS - GROVE_Q_TEMP) < Q_TOL) Then
                                    DP_FOUND = 1
                                    P2 = P_ITS
                                    Exit For
                                ElseIf (GROVE_Q_ITS < GROVE_Q_TEMP) Then
                                    GROVE_LIMIT = 1
                                    Exit For
                                ElseIf (DP_DELTA < P_TOL) Then
                                    DP_FOUND = 2
                                    P2 = P_ITS
                                    Exit For
                                End If
                            End If
                        Next i
                        ' Unlike the P1 search, a sweep without a crossing does not end the loop.
                        If (DP_FOUND <> 0) Then Exit Do
                        If (GROVE_ITS >= 100) Then
                            FLOW_MODE = 3
                            P2 = P1
                            Exit Do
                        End If
                        DP_ITS = P_ITS - DP_DELTA
                        DP_MAX = P_ITS
                    Loop
                    Q_LIMIT = 0
                    Call Set_App_Wait(Q_LIMIT)
                End If
                ' The outlet is lowered to keep at least MIN_DP below P1.
                If (P1 - P2 < MIN_DP) Then P2 = P1 - MIN_DP
                ' Any path that leaves DP_FOUND at zero ends with P2 = 0 and FLOW_MODE 3, even
                ' after the minimum-drop adjustment above.
                If (DP_FOUND = 0) Then
                    P2 = 0
                    FLOW_MODE = 3
                End If
        End Select

        ' Publishes the last A, Z and Y for use elsewhere. Because the locals shadow the module
        ' fields, the qualifier is required here.
        FNCT_REG.GROVE_A = GROVE_A
        FNCT_REG.GROVE_Z = Z
        FNCT_REG.GROVE_Y = GROVE_Y

    End Sub

    ''' <summary>
    ''' Maps a regulator type string to a tube index by substring search; Calc_Grove_900 trims and
    ''' upper-cases the string first. The first code found in this fixed order wins, so a type
    ''' containing two codes takes the earlier one. No match returns 0.
    ''' </summary>
    Public Function Get_Grove_900_Tube(ByRef CK_TYPE As String) As Short

        Get_Grove_900_Tube = 0

        ' InStr returns 0 when the code is absent, so any non-zero position counts as a match
        ' wherever the code appears in the type string.
        If (InStr(1, CK_TYPE, "2RVLD") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_2RVLD
        ElseIf (InStr(1, CK_TYPE, "2R600") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_2R600
        ElseIf (InStr(1, CK_TYPE, "2R300") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_2R300
        ElseIf (InStr(1, CK_TYPE, "2R150") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_2R150
        ElseIf (InStr(1, CK_TYPE, "2NVLD") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_2NVLD
        ElseIf (InStr(1, CK_TYPE, "2N300") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_2N300
        ElseIf (InStr(1, CK_TYPE, "2N150") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_2N150
        ElseIf (InStr(1, CK_TYPE, "2N600") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_2N600
        ElseIf (InStr(1, CK_TYPE, "3RVLD") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_3RVLD
        ElseIf (InStr(1, CK_TYPE, "3R600") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_3R600
        ElseIf (InStr(1, CK_TYPE, "3R300") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_3R300
        ElseIf (InStr(1, CK_TYPE, "3R150") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_3R150
        ElseIf (InStr(1, CK_TYPE, "3NVLD") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_3NVLD
        ElseIf (InStr(1, CK_TYPE, "3N300") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_3N300
        ElseIf (InStr(1, CK_TYPE, "3N150") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_3N150
        ElseIf (InStr(1, CK_TYPE, "3N600") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_3N600
        ElseIf (InStr(1, CK_TYPE, "4RVLD") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_4RVLD
        ElseIf (InStr(1, CK_TYPE, "4R600") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_4R600
        ElseIf (InStr(1, CK_TYPE, "4R300") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_4R300
        ElseIf (InStr(1, CK_TYPE, "4R150") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_4R150
        ElseIf (InStr(1, CK_TYPE, "4NVLD") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_4NVLD
        ElseIf (InStr(1, CK_TYPE, "4N300") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_4N300
        ElseIf (InStr(1, CK_TYPE, "4N150") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_4N150
        ElseIf (InStr(1, CK_TYPE, "4N600") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_4N600
        ElseIf (InStr(1, CK_TYPE, "6NVLD") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_6NVLD
        ElseIf (InStr(1, CK_TYPE, "6N150") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_6N150
        ElseIf (InStr(1, CK_TYPE, "6N300") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_6N300
        ElseIf (InStr(1, CK_TYPE, "6N600") <> 0) Then
            Get_Grove_900_Tube = GR_TUBE_IDX_6N600
        Else
            'Blank Or Missing Tube Type...
        End If

    End Function

    ''' <summary>
    ''' Returns the opening factor A for tube TUBE at drop DP. Below the tube's lower threshold it
    ''' is 0, above its upper threshold 1, and in between a fitted curve. The result is never
    ''' negative, but the fitted curves are not capped at 1. Unknown indices, including 0, return 1.
    ''' Example: 2R150 at DP 10 gives −0.001845 − 0.02277 + 0.2135 + 0.05229 ≈ 0.241.
    ''' </summary>
    Public Function Calc_Grove_900_Tube(ByRef TUBE As Short, ByRef DP As Single) As Single

        Dim DP_CHK As Single
        Dim GROVE_DP As Single
        Dim GROVE_A As Single

        GROVE_A = 1

        'Select Tube Value...
        Select Case TUBE
            ' The R tubes evaluate a cubic (quartic for 3R300 and 4R300) directly in DP between
            ' the two thresholds.
            Case GR_TUBE_IDX_2RVLD
                DP_CHK = DP
                If (DP_CHK < 1.5F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 10.9F) Then
                    GROVE_A = 1
                Else
                    'Calculate...
                    GROVE_A = 0.029 - 0.041 * DP + 0.018 * DP ^ 2 - 0.0005254 * DP ^ 3
                End If

            Case GR_TUBE_IDX_2R600
                DP_CHK = DP
                If (DP_CHK < 10.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 73.0F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.003419 + 0.0006329 * DP - 0.00004694 * DP ^ 2 + 0.000003121 * DP ^ 3
                End If

            Case GR_TUBE_IDX_2R300
                DP_CHK = DP
                If (DP_CHK < 1.5F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 37.0F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.001451 - 0.0003685 * DP + 0.0007434 * DP ^ 2 - 0.00000006888 * DP ^ 3
                End If

            Case GR_TUBE_IDX_2R150
                DP_CHK = DP
                If (DP_CHK < 1.5F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 18.3F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.001845 - 0.002277 * DP + 0.002135 * DP ^ 2 + 0.00005229 * DP ^ 3
                End If

            ' The 2N600, 3N600 and 4N600 tubes use a straight line in DP from any positive drop. A
            ' negative value from the intercept is clipped to 0.
            Case GR_TUBE_IDX_2N600
                GROVE_DP = DP
                DP_CHK = DP
                If (DP_CHK <= 0.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 43.2F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = 0.00068860672 + 0.023122631 * GROVE_DP
                    If (GROVE_A < 0) Then GROVE_A = 0
                End If

            Case GR_TUBE_IDX_3RVLD
                DP_CHK = DP
                If (DP_CHK < 1.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 14.2F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.005933 + 0.011 * DP + 0.004173 * DP ^ 2
                End If

            Case GR_TUBE_IDX_3R600
                DP_CHK = DP
                If (DP_CHK < 1.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 51.5F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = 0.0007204 - 0.0003276 * DP + 0.00004523 * DP ^ 2 + 0.00000657 * DP ^ 3
                End If

            Case GR_TUBE_IDX_3R300
                DP_CHK = DP
                If (DP_CHK < 1.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 32.0F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.004081 + 0.004407 * DP - 0.0005709 * DP ^ 2 + 0.00001863 * DP ^ 3 + 0.0000008023 * DP ^ 4
                End If

            Case GR_TUBE_IDX_3R150
                DP_CHK = DP
                If (DP_CHK < 1.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 18.3F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.012 + 0.015 * DP - 0.003429 * DP ^ 2 + 0.0003047 * DP ^ 3
                End If

            Case GR_TUBE_IDX_3N600
                GROVE_DP = DP
                DP_CHK = DP
                If (DP_CHK <= 0.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 26.4F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.0000181886 + 0.037795181 * GROVE_DP
                    If (GROVE_A < 0) Then GROVE_A = 0
                End If

            Case GR_TUBE_IDX_4RVLD
                DP_CHK = DP
                If (DP_CHK < 1.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 10.0F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.00554 + 0.007371 * DP - 0.0026 * DP ^ 2 + 0.001192 * DP ^ 3
                End If

            Case GR_TUBE_IDX_4R600
                DP_CHK = DP
                If (DP_CHK < 1.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 45.5F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = 0.001489 - 0.001092 * DP + 0.0001479 * DP ^ 2 + 0.000007884 * DP ^ 3
                End If

            Case GR_TUBE_IDX_4R300
                DP_CHK = DP
                If (DP_CHK < 1.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 30.8F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.004407 + 0.005081 * DP - 0.0007214 * DP ^ 2 + 0.00003515 * DP ^ 3 + 0.0000005647 * DP ^ 4
                End If

            Case GR_TUBE_IDX_4R150
                DP_CHK = DP
                If (DP_CHK < 1.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 20.2F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = 0.003658 - 0.005065 * DP + 0.002253 * DP ^ 2 + 0.00002201 * DP ^ 3
                End If

            ' The 2N, 3N and 4N tubes at 150, 300 and VLD fit the curve to a fixed value minus DP:
            ' 35 for size 2, 25 for size 3, 20 for size 4. The curve value is clipped at 0 and its
            ' complement returned. Example: 2NVLD at DP 5 gives GROVE_DP 30 and −21.890 + 72.799 −
            ' 82.600 + 32.263 ≈ 0.572, so A ≈ 0.428.
            Case GR_TUBE_IDX_2NVLD
                GROVE_DP = 35 - DP
                DP_CHK = DP
                If (DP_CHK < 2.8F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 11.1F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -21.890367 + 2.426645 * GROVE_DP - 0.091778 * GROVE_DP ^ 2 + 0.001194944 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_2N300
                GROVE_DP = 35 - DP
                DP_CHK = DP
                If (DP_CHK < 9.2F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 30.1F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.156476 + 0.035076 * GROVE_DP - 0.000733348 * GROVE_DP ^ 2 + 0.00004278791 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_2N150
                GROVE_DP = 35 - DP
                DP_CHK = DP
                If (DP_CHK < 5.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 23.3F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.710726 + 0.102384 * GROVE_DP - 0.004849003 * GROVE_DP ^ 2 + 0.0001112645 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_3NVLD
                GROVE_DP = 25 - DP
                DP_CHK = DP
                If (DP_CHK < 1.8F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 4.8F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -189.301613 + 26.529668 * GROVE_DP - 1.249777 * GROVE_DP ^ 2 + 0.019819 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_3N300
                GROVE_DP = 25 - DP
                DP_CHK = DP
                If (DP_CHK < 7.5F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 20.1F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.399855 + 0.106489 * GROVE_DP - 0.006280337 * GROVE_DP ^ 2 + 0.0002758911 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_3N150
                GROVE_DP = 25 - DP
                DP_CHK = DP
                If (DP_CHK < 3.7F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 11.8F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -2.935877 + 0.496757 * GROVE_DP - 0.030659 * GROVE_DP ^ 2 + 0.0007509249 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_4NVLD
                GROVE_DP = 20 - DP
                DP_CHK = DP
                If (DP_CHK < 1.9F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 6.4F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -12.337256 + 2.419815 * GROVE_DP - 0.165933 * GROVE_DP ^ 2 + 0.004028033 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_4N300
                GROVE_DP = 20 - DP
                DP_CHK = DP
                If (DP_CHK < 5.7F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 19.6F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.018826 + 0.048283 * GROVE_DP - 0.0009055772 * GROVE_DP ^ 2 + 0.0001742629 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_4N150
                GROVE_DP = 20 - DP
                DP_CHK = DP
                If (DP_CHK < 3.1F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 11.4F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -1.324063 + 0.286573 * GROVE_DP - 0.02233 * GROVE_DP ^ 2 + 0.0007987702 * GROVE_DP ^ 3
                    If (GROVE_A < 0) Then GROVE_A = 0
                    GROVE_A = 1 - GROVE_A
                End If

            Case GR_TUBE_IDX_4N600
                GROVE_DP = DP
                DP_CHK = DP
                If (DP_CHK <= 0.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 27.1F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = 0.0006301513 + 0.036754199 * GROVE_DP
                    If (GROVE_A < 0) Then GROVE_A = 0
                End If

            ' The 6N tubes use a rational curve in DP. Example: 6NVLD at DP 10 gives 3.2942/3.8978
            ' ≈ 0.845.
            Case GR_TUBE_IDX_6NVLD
                GROVE_DP = DP
                DP_CHK = DP
                If (DP_CHK <= 0.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 19.0F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = (0.00132358 + 0.32928422 * GROVE_DP) / (1 + 0.30411772 * GROVE_DP - 0.0014341735 * GROVE_DP ^ 2)
                    If (GROVE_A < 0) Then GROVE_A = 0
                End If

            Case GR_TUBE_IDX_6N150
                GROVE_DP = DP
                DP_CHK = DP
                If (DP_CHK < 2.0F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 43.1F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = (-0.2962091 + 0.15030253 * GROVE_DP) / (1 + 0.14541105 * GROVE_DP - 0.00058143074 * GROVE_DP ^ 2)
                    If (GROVE_A < 0) Then GROVE_A = 0
                End If

            Case GR_TUBE_IDX_6N300
                GROVE_DP = DP
                DP_CHK = DP
                If (DP_CHK < 4.5F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 44.1F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = (-0.45692368 + 0.1016324 * GROVE_DP) / (1 + 0.092079806 * GROVE_DP - 0.00053073223 * GROVE_DP ^ 2)
                    If (GROVE_A < 0) Then GROVE_A = 0
                End If

            Case GR_TUBE_IDX_6N600
                GROVE_DP = DP
                DP_CHK = DP
                If (DP_CHK < 3.9F) Then
                    GROVE_A = 0
                ElseIf (DP_CHK > 46.1F) Then
                    GROVE_A = 1
                Else
                    GROVE_A = -0.092781677 + 0.023718876 * GROVE_DP
                    If (GROVE_A < 0) Then GROVE_A = 0
                End If

            ' An unknown tube, including 0 from an unmatched type string, gets A = 1, which leaves
            ' the flow formula unchanged.
            Case Else
                GROVE_A = 1

        End Select

        'Limit Answer...
        If (GROVE_A < 0) Then GROVE_A = 0

        'Return Answer...
        Calc_Grove_900_Tube = GROVE_A

    End Function

    ''' <summary>
    ''' Returns the expansion factor Y from the drop ratio x = DP/P1. For any known tube (1 to 31),
    ''' Y = 1 − x/(3·FK·XT) below the choke ratio FK·XT and 0.667 from it onward; the formula
    ''' reaches 0.667 exactly at that ratio. Example: FK 1, XT 0.6, x 0.3 give Y = 1 − 0.3/1.8 ≈
    ''' 0.833.
    ''' </summary>
    Public Function Calc_Grove_900_Y(ByRef TUBE As Short, ByRef DP As Single, ByVal P1 As Single, ByRef XT As Single, ByRef FK As Single, ByRef SG As Single) As Single

        Dim DP_RAT As Single
        Dim Y As Single

        'Initialize...
        Y = 0.667

        'Determine Y Ratio Based On Selected Tube...
        Select Case TUBE
            ' This range covers every index Get_Grove_900_Tube can return except 0.
            Case GR_TUBE_IDX_2RVLD To GR_TUBE_IDX_6N600
                'Calculate Ratio...
                DP_RAT = DP / P1
                If (DP_RAT < (FK * XT)) Then
                    Y = 1 - (DP_RAT / (3 * FK * XT))
                End If
            ' Tube 0 gives Y = 1 for x below 0.02, then 1 − 0.342·x/(XT·FK) up to 97.5 % of the
            ' choke ratio, and 0.667 beyond that.
            Case Else
                'Calculate Ratio...
                DP_RAT = DP / P1
                If (DP_RAT < 0.02) Then
                    Y = 1
                ElseIf (DP_RAT <= (XT * FK * 0.975)) Then
                    Y = 1 - (0.342 * DP / (XT * P1 * FK))
                End If
        End Select

        'Return Value...
        Calc_Grove_900_Y = Y

    End Function

    ''' <summary>
    ''' Compressibility estimate for the Grove 900 equations. Only for SG from 0.5 to 0.7 is a cubic
    ''' in a test pressure applied; any other gravity returns 1. The test pressure is the larger of
    ''' P2 and half of P1. Example: P1 300, P2 100 give a test pressure of 150 and Z = 1 − 0.03344 +
    ''' 0.00153 − 0.000004 ≈ 0.9681.
    ''' </summary>
    Public Function Calc_Grove_900_Z(ByVal P1 As Single, ByVal P2 As Single, ByRef SG As Single) As Single
        Dim P_Test As Single
        Select Case SG
            Case 0.5 To 0.7
            Case Else
                Calc_Grove_900_Z = 1
                Exit Function
        End Select
        ' The test pressure never falls below P1/2, so a very low outlet does not push Z toward 1.
        If ((P1 * 0.5) > P2) Then
            P_Test = P1 * 0.5
        Else
            P_Test = P2
        End If
        Calc_Grove_900_Z = 1 - (0.0002229 * P_Test) + (0.00000006816 * P_Test ^ 2) - (0.000000000001227 * P_Test ^ 3)
    End Function

    ''' <summary>
    ''' The same formula family as Grove 900 but without tube curves. Below the choke ratio
    ''' GROVE_XT1 = FK·XT, Q = 1359·CV·Y·√(P1·ΔP/(X·Z)); at or above it, Q =
    ''' 22.8·C1·CV·P1·√(FK/(X·Z)) with C1 from Calc_Grove_80_C1. E models a valve that is only
    ''' partly open at small drops, through Calc_Grove_80_Partial. Z is returned through the ByRef Z
    ''' argument; the module fields are not touched.
    ''' </summary>
    Public Sub Calc_Grove_80(ByRef CALC_VAR As String, ByRef REG_TYPE As String, ByRef CV As Single, ByRef XT As Single, ByRef E As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef CPCV As Single, ByRef Z As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef MIN_DP As Single)

        Dim DP_CHK As Single
        Dim GROVE_A As Single
        Dim GROVE_CV As Single
        Dim GROVE_Z As Single
        Dim GROVE_X As Single
        Dim GROVE_XT0 As Single
        Dim GROVE_XT As Single
        Dim GROVE_XT1 As Single
        Dim GROVE_FK As Single
        Dim GROVE_Y As Single
        Dim GROVE_Q_TEMP As Double
        Dim GROVE_Q_ITS As Double
        Dim GROVE_Q_MAX As Double
        Dim GROVE_ITS As Short
        Dim GROVE_LIMIT As Single
        Dim DP_FOUND As Short
        Dim DP_MAX As Single
        Dim DP_ITS As Single
        Dim DP_DELTA As Single
        Dim P_ITS As Single
        Dim PAIR As Single
        Dim Q_LIMIT As Short
        Dim i As Short

        'Initialize...
        FLOW_MODE = 1

        ' FK scales XT into the choke ratio. Example: CPCV 1.4 gives FK 1, so XT itself is the
        ' ratio.
        GROVE_FK = CPCV / 1.4 'Sp Heat Ratio...
        GROVE_X = TF * SG
        GROVE_XT0 = 1359
        ' GROVE_XT here is the constant 22.8 of the choked formula, not a ratio. The ratio is
        ' GROVE_XT1.
        GROVE_XT = 22.8
        GROVE_XT1 = GROVE_FK * XT
        ' C1 depends only on XT, so it is computed once and shared by every branch.
        GROVE_A = Calc_Grove_80_C1(XT)

        PAIR = TB / 520 * 14.7 / PB
        GROVE_Q_TEMP = Q / PAIR

        'Select Required Equation...
        Select Case CALC_VAR
            Case "CG"
                'Q, P1, P2, CfE Known...
                DP_CHK = P1 - P2
                Z = Calc_Grove_80_Z(P1, P2, XT, SG)
                If ((DP_CHK / P1) < GROVE_XT1) Then
                    GROVE_Y = Calc_Grove_80_Y(DP_CHK, P1, XT, GROVE_FK)
                    GROVE_CV = GROVE_Q_TEMP * ((GROVE_X * Z) ^ 0.5) / (GROVE_XT0 * GROVE_Y * ((P1 * DP_CHK) ^ 0.5))
                Else
                    GROVE_CV = GROVE_Q_TEMP * ((GROVE_X * Z) ^ 0.5) / (GROVE_XT * P1 * GROVE_A * (GROVE_FK ^ 0.5))
                    FLOW_MODE = 2
                End If
                ' The full-open CV found above is adjusted for partial opening in reverse. A drop
                ' at or below 0.8·E returns CV 0 with FLOW_MODE 3. A drop under 2·E scales CV up
                ' by 1.2·E/(ΔP − 0.8·E), the reciprocal of Calc_Grove_80_Partial. Example: E 10,
                ' ΔP 14 give a factor of 12/6 = 2.
                If (DP_CHK <= (0.8 * E)) Then
                    CV = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                If (DP_CHK < (2 * E)) Then
                    CV = GROVE_CV * 1.2 * E / (DP_CHK - (0.8 * E))
                    Exit Sub
                End If
                CV = GROVE_CV
            Case "Q"
                'CG, P1, P2, CfE Known...
                DP_CHK = P1 - P2
                ' CV is reduced by the partial-opening factor before flow is computed, down to 0.1
                ' % of CV at or below 0.8·E.
                GROVE_CV = CV * Calc_Grove_80_Partial(E, DP_CHK)
                Z = Calc_Grove_80_Z(P1, P2, XT, SG)
                If ((DP_CHK / P1) < GROVE_XT1) Then
                    GROVE_Y = Calc_Grove_80_Y(DP_CHK, P1, XT, GROVE_FK)
                    GROVE_Q_TEMP = GROVE_XT0 * GROVE_CV * GROVE_Y * ((P1 * DP_CHK) / (GROVE_X * Z)) ^ 0.5
                Else
                    ' The choked branch keeps the partial factor in GROVE_CV but does not use Y.
                    GROVE_Q_TEMP = GROVE_XT * GROVE_A * GROVE_CV * P1 * ((GROVE_FK / (GROVE_X * Z)) ^ 0.5)
                    FLOW_MODE = 2
                End If
                Q = GROVE_Q_TEMP * PAIR
            Case "P1"
                'CG, P2, CfE Known...
                If (GROVE_Q_TEMP = 0) Then
                    P1 = P2
                Else
                    'Initialize...
                    GROVE_Z = 1
                    ' The first estimate is the choked inlet with the full-open CV. Z is refined
                    ' up to 20 times, until it changes by less than 0.000001.
                    GROVE_CV = CV
                    For i = 1 To 20
                        P1 = GROVE_Q_TEMP * ((GROVE_X * GROVE_Z) ^ 0.5) / (GROVE_XT * GROVE_A * GROVE_CV * (GROVE_FK ^ 0.5))
                        Z = Calc_Grove_80_Z(P1, P2, XT, SG)
                        If (Math.Abs(GROVE_Z - Z) < 0.000001) Then Exit For
                        GROVE_Z = Z
                    Next i
                    ' A non-positive estimate falls back to P1 = P2. An estimate at or beyond the
                    ' choke ratio is accepted as choked.
                    If (P1 <= 0) Then
                        P1 = P2
                    ElseIf ((P1 - P2) / P1 >= GROVE_XT1) Then
                        FLOW_MODE = 2
                    Else
                        'Step Through P1 Looking For Q Match...
                        GROVE_ITS = 0
                        ' The search is the same as the Grove 900 inlet search: sweeps from P2 up
                        ' to 10000 in tenths, narrowing on overshoot, up to 100 sweeps. Here the
                        ' partial-opening factor is applied to each trial.
                        DP_MAX = 10000
                        DP_ITS = P2
                        DP_FOUND = 0
                        Q_LIMIT = -1
                        Call Set_App_Wait(Q_LIMIT)
                        Do
                            GROVE_ITS = GROVE_ITS + 1
                            DP_DELTA = (DP_MAX - DP_ITS) / 10
                            For i = 0 To 10
                                P_ITS = DP_ITS + i * DP_DELTA
                                DP_CHK = P_ITS - P2
                                If (DP_CHK <= 0) Then
                                    'Check Next iteration...
                                Else
                                    ' The partial factor makes trial flow collapse when a trial
                                    ' drop is at or below 0.8·E, so the crossing cannot fall
                                    ' inside that band.
                                    GROVE_CV = CV * Calc_Grove_80_Partial(E, DP_CHK)
                                    Z = Calc_Grove_80_Z(P_ITS, P2, XT, SG)
                                    GROVE_Y = Calc_Grove_80_Y(DP_CHK, P_ITS, XT, GROVE_FK)
                                    GROVE_Q_ITS = GROVE_XT0 * GROVE_CV * GROVE_Y * ((P_ITS * DP_CHK) / (GROVE_X * Z)) ^ 0.5
                                    If (Math.Abs(GROVE_Q_ITS - GROVE_Q_TEMP) < Q_TOL) Then
                                        'Have Converged...
                                        DP_FOUND = 1
                                        P1 = P_ITS
                                        Exit For
                                    ElseIf (GROVE_Q_ITS > GROVE_Q_TEMP) Then
                                        GROVE_LIMIT = 1
                                        Exit For
                                    ElseIf (DP_DELTA < P_TOL) Then
                                        'Have Gotten To Tolerance...
                                        DP_FOUND = 2
                                        P1 = P_ITS
                                        Exit For
                                    End If
                                End If
                            Next i
                            If (DP_FOUND <> 0) Then Exit Do
                            If (GROVE_LIMIT <> 1) Then Exit Do
                            If (GROVE_ITS >= 100) Then
                                FLOW_MODE = 3
                                P1 = P2
                                Exit Do
                            End If
                            DP_ITS = P_ITS - DP_DELTA
                            DP_MAX = P_ITS
                        Loop
                    End If
                End If
                ' Set_App_Wait(0) runs on every P1 path, including the zero-flow and choked ones
                ' that never raised the wait flag.
                Q_LIMIT = 0
                Call Set_App_Wait(Q_LIMIT)
                If (P1 - P2 < MIN_DP) Then P1 = P2 + MIN_DP
            Case "P2"
                'CG, P1, CfE Known...
                If (GROVE_Q_TEMP = 0) Then
                    P2 = P1
                Else
                    ' The outlet starts at the choked value P1·(1 − GROVE_XT1). The maximum flow
                    ' there uses the full-open CV. A target above it gives P2 = 0 with FLOW_MODE
                    ' 3; a target within 1 unit of it keeps this choked outlet with FLOW_MODE 2.
                    P2 = P1 * (1 - GROVE_XT1)
                    GROVE_CV = CV
                    Z = Calc_Grove_80_Z(P1, P2, XT, SG)
                    GROVE_Q_MAX = GROVE_XT * GROVE_A * GROVE_CV * P1 * (GROVE_FK / (GROVE_X * Z)) ^ 0.5
                    If (GROVE_Q_TEMP > GROVE_Q_MAX) Then
                        P2 = 0
                        FLOW_MODE = 3
                        Exit Sub
                    End If
                    ' The 1-unit margin treats a target just under the maximum as choked rather
                    ' than searching for a crossing that rounding could hide.
                    If (GROVE_Q_TEMP > (GROVE_Q_MAX - 1)) Then
                        FLOW_MODE = 2
                    Else
                        'Step Through P2 Looking For Q Match...
                        GROVE_ITS = 0
                        ' The search sweeps P2 from 0 up to P1, wider than the Grove 900 start at
                        ' the choked outlet. A trial flow below the target marks the crossing. A
                        ' sweep without one ends the search, leaving P2 at the choked value.
                        DP_MAX = P1
                        DP_ITS = 0
                        DP_FOUND = 0
                        Q_LIMIT = -1
                        Call Set_App_Wait(Q_LIMIT)
                        Do
                            GROVE_ITS = GROVE_ITS + 1
                            DP_DELTA = (DP_MAX - DP_ITS) / 10
                            For i = 0 To 10
                                P_ITS = DP_ITS + i * DP_DELTA
                                DP_CHK = P1 - P_ITS
                                ' Only a zero drop is passed over. Trials run from 0 to P1, so the
                                ' drop is never negative.
                                If (DP_CHK = 0) Then
                                    'Next iteration...
                                Else
                                    GROVE_CV = CV * Calc_Grove_80_Partial(E, DP_CHK)
                                    Z = Calc_Grove_80_Z(P1, P_ITS, XT, SG)
                                    GROVE_Y = Calc_Grove_80_Y(DP_CHK, P1, XT, GROVE_FK)
                                    GROVE_Q_ITS = GROVE_XT0 * GROVE_CV * GROVE_Y * ((P1 * DP_CHK) / (GROVE_X * Z)) ^ 0.5
                                    If (Math.Abs(GROVE_Q_ITS - GROVE_Q_TEMP) < Q_TOL) Then
                                        DP_FOUND = 1
                                        P2 = P_ITS
                                        Exit For
                                    ElseIf (GROVE_Q_ITS < GROVE_Q_TEMP) Then
                                        GROVE_LIMIT = 1
                                        Exit For
                                    ElseIf (DP_DELTA < P_TOL) Then
                                        DP_FOUND = 2
                                        P2 = P_ITS
                                        Exit For
                                    End If
                                End If
                            Next i
                            If (DP_FOUND <> 0) Then Exit Do
                            If (GROVE_LIMIT <> 1) Then Exit Do
                            If (GROVE_ITS >= 100) Then
                                FLOW_MODE = 3
                                P2 = P1
                                Exit Do
                            End If
                            DP_ITS = P_ITS - DP_DELTA
                            DP_MAX = P_ITS
                        Loop
                        Q_LIMIT = 0
                        Call Set_App_Wait(Q_LIMIT)
                    End If
                End If
                ' The outlet is lowered to keep at least MIN_DP below P1 on every path except the
                ' over-capacity exit.
                If (P1 - P2 < MIN_DP) Then P2 = P1 - MIN_DP
        End Select

    End Sub

    ''' <summary>
    ''' Returns the fraction of full capacity at drop DP. It is 0.001 at or below 0.8·E, rises
    ''' linearly to 1 at 2·E, and stays 1 above that. Example with E 10: DP 8 gives 0.001, DP 14
    ''' gives 0.5, DP 20 gives 1.
    ''' </summary>
    Public Function Calc_Grove_80_Partial(ByRef E As Single, ByRef DP As Single) As Single

        If (DP <= (0.8 * E)) Then
            Calc_Grove_80_Partial = 0.001
        ElseIf (DP < (2 * E)) Then
            Calc_Grove_80_Partial = (DP - (0.8 * E)) / (1.2 * E)
        Else
            Calc_Grove_80_Partial = 1
        End If

    End Function

    ''' <summary>
    ''' Returns Y = 1 for a drop ratio below 0.02, 1 − 0.333·x/(XT·FK) up to the choke ratio XT·FK,
    ''' and 0.667 beyond it. Example: x 0.3 with XT·FK 0.6 gives 1 − 0.0999/0.6 ≈ 0.8335.
    ''' </summary>
    Public Function Calc_Grove_80_Y(ByRef DP As Single, ByVal P1 As Single, ByRef XT As Single, ByRef FK As Single) As Single

        Dim DP_RAT As Single

        'Calculate Ratio...
        DP_RAT = DP / P1
        If (DP_RAT < 0.02) Then
            Calc_Grove_80_Y = 1
        ElseIf (DP_RAT <= (XT * FK)) Then
            Calc_Grove_80_Y = 1 - ((0.333 * DP) / (XT * P1 * FK))
        Else
            Calc_Grove_80_Y = 0.667
        End If

    End Function

    ''' <summary>
    ''' Uses the same cubic and the same 0.5 to 0.7 gravity window as Calc_Grove_900_Z, but a
    ''' different test pressure: the larger of P2 and the choked outlet P1·(1 − XT). Example: P1
    ''' 500, XT 0.5, P2 200 give a test pressure of 250 and Z ≈ 0.9485.
    ''' </summary>
    Public Function Calc_Grove_80_Z(ByVal P1 As Single, ByVal P2 As Single, ByRef XT As Single, ByRef SG As Single) As Single
        Dim P_Test As Single
        Select Case SG
            Case 0.5 To 0.7
            Case Else
                Calc_Grove_80_Z = 1
                Exit Function
        End Select
        ' XT is used here without the FK factor, so the test pressure follows the unscaled ratio.
        If ((P1 * (1 - XT)) > P2) Then
            P_Test = P1 * (1 - XT)
        Else
            P_Test = P2
        End If
        Calc_Grove_80_Z = 1 - (0.0002229 * P_Test) + (0.00000006816 * P_Test ^ 2) - (0.000000000001227 * P_Test ^ 3)
        ' A non-positive Z is replaced by 1. Large test pressures can drive the cubic negative,
        ' and Z is later taken under a square root.
        If (Calc_Grove_80_Z <= 0) Then Calc_Grove_80_Z = 1 'Can't Have Negative Or Zero Z...
    End Function

    ''' <summary>
    ''' Cubic in XT used as the multiplier of the choked Grove 80 flow. Example: XT 0.5 gives 9.253
    ''' + 24.586 − 6.817 + 1.073 ≈ 28.09.
    ''' </summary>
    Public Function Calc_Grove_80_C1(ByRef XT As Single) As Single
        Calc_Grove_80_C1 = 9.253 + 49.171 * XT - 27.268 * XT ^ 2 + 8.586 * XT ^ 3
    End Function

    ''' <summary>
    ''' Solves from Q = CD·CV·Y·GI·√(P1·ΔP/Z), with GI = 1/√(TF·SG), Y = 1 − x/(3·YT) and x = ΔP/P1.
    ''' Once x reaches YT = (CPCV/1.4)·P1T, a choked form with constant YC applies (FLOW_MODE 2).
    ''' P1T is the regulator's P1 field for the current style and plays the part of XT. EQ 3 selects
    ''' constants 1359.792 and 906.981; EQ 5 selects 1360 and 911.2.
    ''' </summary>
    Public Sub Calc_Eq_ISA(ByRef EQ As Short, ByRef CALC_VAR As String, ByRef REG_INDEX As Short, ByRef CV As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef CPCV As Single, ByRef Z As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, ByRef MIN_DP As Single)

        Dim CD As Single
        Dim Y As Single
        Dim YC As Single
        Dim GI As Single
        Dim F As Single
        Dim YT As Single
        Dim P1T As Single
        Dim PAIR As Single
        Dim QCSH As Double
        Dim PT As Single
        Dim P2T As Single
        Dim ITS As Short
        Dim DPCU As Double
        Dim DUM As Double

        FLOW_MODE = 1

        ' GI folds temperature and gravity into one factor. Example: TF 520, SG 0.6 give 1/√312 ≈
        ' 0.0566.
        GI = ((TF * SG) ^ -0.5)
        ' This equation's reference base uses 14.73 where most of the others here use 14.7.
        PAIR = TB / 520 * 14.73 / PB
        QCSH = Q / PAIR

        ' The style decides which record supplies P1T, matching the data set Calc_Reg chose.
        Select Case STYLE
            Case 0
                P1T = REG(REG_INDEX).P1_C
            Case 1
                P1T = RLF(REG_INDEX).P1
            Case 2
                P1T = REG(REG_INDEX).P1_F
        End Select

        F = CPCV / 1.4

        ' Only codes 3 and 5 set the constants. Calc_Reg passes one of those on every path into
        ' this routine.
        Select Case EQ
            Case 3
                'ISA Equations...
                CD = 1359.792
                YC = 906.981
                YT = F * P1T
            Case 5
                'ASME Equations...
                CD = 1360
                YC = 911.2
                YT = F * P1T
        End Select

        Select Case CALC_VAR
            Case "CG"
                'Calculate CG Given Q, P1, P2...
                If ((P1 - P2) / P1 < YT) Then
                    ' Example: a drop ratio of 0.2 with YT 0.7 gives Y = 1 − 0.2/2.1 ≈ 0.905.
                    Y = 1 - (P1 - P2) / (3 * YT * P1)
                    CV = (QCSH * (Z ^ 0.5)) / (CD * Y * GI * ((P1 * (P1 - P2)) ^ 0.5))
                Else
                    CV = (QCSH * (Z ^ 0.5)) / (YC * GI * P1 * (YT ^ 0.5))
                    FLOW_MODE = 2
                End If
            Case "Q"
                'X = DP / P1...
                DUM = (P1 - P2) / P1
                ' When choked, x is capped at YT and Y fixed at 0.667, so Q stops rising with
                ' further drop. P1·√(x/Z) equals √(P1·ΔP/Z).
                If (DUM > YT) Then
                    DUM = YT
                    Y = 0.667
                    FLOW_MODE = 2
                Else
                    Y = 1 - (DUM / (3 * YT))
                End If
                'Calc Q...
                Q = CD * CV * Y * GI * P1 * (DUM / Z) ^ 0.5 * PAIR
            Case "P1"
                If (QCSH = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                ' Fixed-point iteration starting at PT = 1.5·P2. Y is evaluated at the trial
                ' inlet. The larger root of P1² − P2·P1 − Z·(Q/(CD·CV·Y·GI))² = 0 gives the next
                ' inlet. The loop stops when successive inlets differ by at most P_TOL or after
                ' MAX_ITS passes; ITS starts at 0 as a fresh local.
                PT = P2 * 1.5
                Do
                    Y = 1 - (PT - P2) / (3 * F * P1T * PT)
                    DUM = (P2 * P2) + (4 * Z * ((QCSH / (CD * CV * Y * GI)) ^ 2))
                    If (DUM > 0) Then
                        P1 = (P2 + DUM ^ 0.5) * 0.5
                    End If
                    If (Math.Abs(P1 - PT) > P_TOL And ITS < MAX_ITS) Then
                        PT = P1
                        ITS = ITS + 1
                    Else
                        Exit Do
                    End If
                Loop
                ' The choke test runs only when fewer than 100 passes were used. It replaces P1
                ' with the inlet that passes the target flow at the choke ratio.
                If (ITS < 100) Then
                    If ((P1 - P2) / P1 >= YT) Then
                        P1 = QCSH * (Z ^ 0.5) / (YC * CV * GI * ((P1T * F) ^ 0.5))
                        FLOW_MODE = 2
                    End If
                End If
                ' The minimum-drop rule is applied after the choke replacement, so it can still
                ' raise a choked inlet.
                If ((P1 - P2) < MIN_DP) Then
                    P1 = P2 + MIN_DP
                End If
            Case "P2"
                If (QCSH = 0) Then
                    P2 = P1
                    Exit Sub
                End If
                ' DPCU is the choked flow at this inlet, the most the regulator can pass. A larger
                ' target gives P2 = 0 with FLOW_MODE 3.
                DPCU = YC * CV * GI * P1 * ((P1T * F) / Z) ^ 0.5
                If (QCSH > DPCU) Then
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                ' The iteration starts at the choked outlet P1·(1 − YT).
                P2T = P1 * (1 - YT)
                ' DUM equals Y²·ΔP for the target flow, so each pass sets P2 = P1 − DUM/Y², with Y
                ' from the previous outlet.
                DUM = Z * ((QCSH / (CD * CV * GI)) ^ 2) / P1
                Do
                    Y = 1 - (P1 - P2T) / (3 * F * P1T * P1)
                    P2 = P1 - DUM / (Y * Y)
                    If (Math.Abs(P2 - P2T) > P_TOL And ITS < MAX_ITS) Then
                        P2T = P2
                        ITS = ITS + 1
                    Else
                        Exit Do
                    End If
                Loop
                ' As for P1, the choke clamp applies only when the loop finished in under 100
                ' passes.
                If (ITS < 100) Then
                    If ((P1 - P2) / P1 >= YT) Then
                        P2 = P1 * (1 - YT)
                        FLOW_MODE = 2
                    End If
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P2 = P1 - MIN_DP
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same two-branch form as the American equation, with KF = √(0.6/SG) in place of GI. Flow is
    ''' referenced through PAIR with 14.65 rather than 14.7. Flow is choked once P1/P2 reaches
    ''' 1.894, where Q = K·KF·P1/2.
    ''' </summary>
    Public Sub Calc_Eq_Rockwell(ByRef CALC_VAR As String, ByRef K As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef MIN_DP As Single)

        Dim DUM As Double
        Dim DELP As Single
        Dim KF As Single
        Dim PAIR As Single
        Dim QCSH As Double

        FLOW_MODE = 1
        ' KF is 1 at SG 0.6 and falls as the gas gets heavier. Example: SG 0.9 gives √0.667 ≈
        ' 0.816.
        KF = (0.6 / SG) ^ 0.5
        ' The 14.65 base makes this routine's PAIR differ from Calc_Eq_Itron's, whose formula is
        ' otherwise identical.
        PAIR = TB / 520 * 14.65 / PB
        QCSH = Q / PAIR

        Select Case CALC_VAR
            Case "CG" 'Q, P1, P2 Known...
                If (P1 / P2 < 1.894) Then
                    K = QCSH / (KF * ((P2 * (P1 - P2)) ^ 0.5))
                Else
                    'Choked...
                    K = (QCSH * 2) / (KF * P1)
                    FLOW_MODE = 2
                End If
            Case "Q" 'CG, P1, P2 Known...
                If (P1 / P2 < 1.894) Then
                    QCSH = K * KF * ((P2 * (P1 - P2)) ^ 0.5)
                Else
                    'Choked...
                    QCSH = K * KF * 0.5 * (P1)
                    FLOW_MODE = 2
                End If
                Q = QCSH * PAIR
            Case "P1" 'CG, Q, P2 Known...
                If (QCSH = 0) Then
                    P1 = P2
                Else
                    ' The subcritical estimate is P1 = P2 + Q²/(K²·KF²·P2). The choked 2Q/(K·KF)
                    ' replaces it once the ratio reaches 1.894, and the result is then widened to
                    ' MIN_DP.
                    P1 = ((P2 * P2) + ((QCSH ^ 2) / ((K ^ 2) * (KF ^ 2)))) / P2
                    If (P1 / P2 >= 1.894) Then
                        'Choked...
                        P1 = (QCSH * 2) / (K * KF)
                        FLOW_MODE = 2
                    End If
                    If ((P1 - P2) < MIN_DP) Then
                        P1 = P2 + MIN_DP
                    End If
                End If
            Case "P2" 'CG, Q, P1 Known...
                If (QCSH = 0) Then
                    P2 = P1
                Else
                    ' P2 stays 0 when the flow exceeds the choked maximum (FLOW_MODE 3) or the
                    ' discriminant is not positive. The over-maximum path also skips the
                    ' minimum-drop rule.
                    P2 = 0
                    DUM = K * KF * 0.5 * P1
                    If (QCSH > DUM) Then
                        FLOW_MODE = 3
                    Else
                        ' Because KF² = 0.6/SG, DELP equals P1² − 4·(Q/(K·KF))², and the larger
                        ' root is taken as for the American equation.
                        DELP = (P1 * P1) - ((4 * SG * (QCSH ^ 2)) / (0.6 * (K ^ 2)))
                        If (DELP > 0) Then
                            P2 = (P1 + (DELP ^ 0.5)) * 0.5
                            If (P1 / P2 >= 1.894) Then
                                P2 = (P1 / 1.894)
                                FLOW_MODE = 2
                            End If
                        End If
                        If ((P1 - P2) < MIN_DP) Then
                            P2 = P1 - MIN_DP
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sine-law equation Q = √(520/(SG·TF))·CG·P1·sin(59.638/CV·√x), with x = ΔP/P1. Once x reaches
    ''' 0.64, that is once P2 is at most 0.36·P1, flow is choked at the value without the sine. CV
    ''' is the regulator's P1 field for the current style, and Math.Sin takes its argument in
    ''' radians.
    ''' </summary>
    Public Sub Calc_Eq_Mooney(ByRef CALC_VAR As String, ByRef REG_INDEX As Short, ByRef CG As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, ByRef MIN_DP As Single)

        Dim CV As Single 'Degrees...
        Dim EQ As Short
        Dim LIMIT_DONE As Short
        Dim LIMIT_FOUND As Short
        Dim Q_FOUND As Short
        Dim tP1 As Single
        Dim tP2 As Single
        Dim tP2s As Single
        Dim tQ As Single
        Dim P1_ITS As Single
        Dim tQs As Double
        Dim Qs As Double
        Dim its As Short
        Dim its_c As Short
        Dim PAIR As Single
        Dim QCSH As Double
        Dim Xc As Single
        Dim Xs As Single
        Dim SIN_ARG As Single
        Dim WAIT_FLAG As Short

        FLOW_MODE = 1
        LIMIT_FOUND = 0
        Q_FOUND = 0

        PAIR = TB / 520 * 14.7 / PB
        QCSH = Q / PAIR

        ' The style picks the record that supplies CV, matching the data set Calc_Reg chose.
        Select Case STYLE
            Case 0
                CV = REG(REG_INDEX).P1_C
                EQ = REG(REG_INDEX).EQ_C
            Case 1
                CV = RLF(REG_INDEX).P1
                EQ = RLF(REG_INDEX).EQ
            Case 2
                CV = REG(REG_INDEX).P1_F
                EQ = REG(REG_INDEX).EQ_F
        End Select

        Select Case CALC_VAR
            Case "CG" 'Q Known...
                ' x at or above 0.64 marks choked flow. In the "Q" branch below the flag is set to
                ' -1, which is also non-zero and works the same.
                tP1 = (P1 - P2) / P1
                If (tP1 >= 0.64) Then LIMIT_FOUND = 1
                If (LIMIT_FOUND = 0) Then
                    ' The subcritical CG divides the reference flow by P1, the gravity-temperature
                    ' factor and the sine. The choked CG omits the sine.
                    CG = QCSH / P1 * ((520 / (SG * TF)) ^ -0.5) / Math.Sin(59.638 / CV * tP1 ^ 0.5)
                Else
                    CG = QCSH / P1 * ((520 / (SG * TF)) ^ -0.5)
                    FLOW_MODE = 2
                End If
            Case "Q" 'CG Known...
                tP1 = (P1 - P2) / P1
                If (tP1 >= 0.64) Then LIMIT_FOUND = -1
                If (LIMIT_FOUND = 0) Then
                    QCSH = ((520 / (SG * TF)) ^ 0.5) * CG * P1 * Math.Sin(59.638 / CV * tP1 ^ 0.5)
                Else
                    QCSH = ((520 / (SG * TF)) ^ 0.5) * CG * P1
                    FLOW_MODE = 2
                End If
                Q = QCSH * PAIR
            Case "P1" 'CG, Q, P2 Known...
                ' Xc is the inverse gravity-temperature factor. Zero flow or a zero factor returns
                ' P1 = P2.
                Xc = (SG * TF / 520) ^ 0.5
                If (QCSH = 0 Or Xc = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                ' The choked estimate P1 = Q·Xc/CG stands if it already reaches x ≥ 0.64.
                P1 = (QCSH * Xc) / CG
                If ((P1 - P2) / P1 >= 0.64) Then
                    FLOW_MODE = 2
                Else
                    'Step Through Pressure, Checking Q...
                    tP2s = P2 / 0.36
                    its = 0
                    tP2 = P2
                    WAIT_FLAG = -1
                    Call Set_App_Wait(WAIT_FLAG)
                    Do
                        its = its + 1
                        tQ = (tP2s - tP2) / 10
                        If (tQ < 0.00001) Then Exit Do
                        LIMIT_DONE = 2
                        For its_c = 0 To 10
                            P1_ITS = tP2 + its_c * tQ
                            P1 = P1_ITS
                            tP1 = (P1 - P2) / P1
                            ' The first trial sits at P2, where x is 0. It is nudged to 0.000001
                            ' so the sine has a positive argument.
                            If (tP1 <= 0) Then tP1 = 0.000001
                            'Get Flow Response...
                            LIMIT_FOUND = 0
                            If (tP1 >= 0.64) Then LIMIT_FOUND = 1
                            If (LIMIT_FOUND = 0) Then
                                tQs = ((520 / (SG * TF)) ^ 0.5) * CG * P1 * Math.Sin(59.638 / CV * tP1 ^ 0.5)
                            Else
                                tQs = ((520 / (SG * TF)) ^ 0.5) * CG * P1
                                FLOW_MODE = 2
                            End If
                            'Compare Q...
                            If (Math.Abs(QCSH - tQs) < Q_TOL) Then
                                'We Have Converged...
                                Q_FOUND = 1
                                Exit For
                            ElseIf ((QCSH - tQs) < 0) Then
                                'Passed Q...
                                LIMIT_DONE = 1
                                Exit For
                            End If
                        Next its_c
                        If (Q_FOUND <> 0) Then Exit Do
                        ' On overshoot the range narrows to the step ending at the passing trial
                        ' and the sweep repeats. A sweep with no overshoot leaves the range
                        ' unchanged and repeats until the 100-sweep limit sets FLOW_MODE 3 and P1
                        ' = P2. A step below 0.00001 ends the loop with P1 at the last trial.
                        Select Case LIMIT_DONE
                            Case 1
                                If (its < 100) Then
                                    tP2 = P1_ITS - tQ
                                    tP2s = P1_ITS
                                    Continue Do
                                End If
                                FLOW_MODE = 3
                                P1 = P2
                                Exit Do
                            Case 2
                            Case Else
                                Exit Do
                        End Select
                        If (its >= 100) Then
                            FLOW_MODE = 3
                            P1 = P2
                            Exit Do
                        End If
                        tP2s = P1
                    Loop
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P1 = P2 + MIN_DP
                End If
                WAIT_FLAG = 0
                Call Set_App_Wait(WAIT_FLAG)
            Case "P2" 'CG, P1, Q Known...
                If (QCSH = 0) Then
                    P2 = P1
                    Exit Sub
                End If
                ' Qs is the choked maximum at this inlet. A larger target gives P2 = 0 with
                ' FLOW_MODE 3.
                Qs = ((520 / (SG * TF)) ^ 0.5) * CG * P1
                If (QCSH > Qs) Then
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                ' SIN_ARG is the target's fraction of the maximum, Q/Qs, so it lies between 0 and
                ' 1 here.
                SIN_ARG = QCSH * ((520 / (SG * TF)) ^ -0.5) / (CG * P1)
                Xs = Arcsin(SIN_ARG)
                If (Xs = 0 And QCSH > 0) Then
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                ' The sine is inverted: P2 = P1·(1 − (CV·Xs/59.638)²). Example: Q/Qs 0.5 gives Xs
                ' 0.5236, and CV 10 gives P2 ≈ 0.9923·P1.
                P2 = P1 * (1 - ((CV * Xs / 59.638) ^ 2))
                ' An outlet at or past the 0.64 ratio is clamped to 0.36·P1 and marked choked.
                If (((P1 - P2) / P1) >= 0.64) Then
                    P2 = (P1 * 0.36)
                    FLOW_MODE = 2
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P2 = P1 - MIN_DP
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Finds the largest flow at which both the pipe ahead of the regulator and the regulator
    ''' itself keep the outlet at or above reset_p. The cap is the regulator's own flow from p1 to
    ''' reset_p. Flows from lim_flow up to that cap are swept in tenths, and the range shrinks
    ''' around the first failing flow. The return is 0 on success with q_max set, -1 when the cap is
    ''' zero or nothing is accepted, and -3 when Calc_Reg reports 0. q_max is zeroed on any non-zero
    ''' return.
    ''' </summary>
    Public Function Calc_Max_Reg(ByRef p1 As Single, ByRef reset_p As Single, ByRef patm As Single, ByRef reg_idx As Short, ByRef cg As Single, ByRef q_max As Double, ByRef tf As Single, ByRef pb As Single, ByRef tb As Single, ByRef sg As Single, ByRef mu As Single, ByRef cpcv As Single, ByRef zf As Single, ByRef eq12 As Short, ByRef d12 As Single, ByRef l12 As Single, ByRef e12 As Single, ByRef r12 As Single, ByRef z1 As Single) As Short

        Dim max_flow_temp As Double
        Dim p2 As Single
        Dim p2_rw As Single
        Dim flow_mode As Short
        Dim q_step As Double
        Dim q_its As Short
        Dim q_found As Short
        Dim q_max_its As Short
        Dim lim_flow As Double
        Dim wait_flag As Short

        'Initializations...
        Calc_Max_Reg = 0
        ' lim_flow starts at 0.1, so the sweep never tries zero flow first. q_found is 0 while
        ' searching, -1 when a trial fails, and 2 once the step is below Q_TOL.
        q_found = 0
        q_max_its = 0
        lim_flow = 0.1

        ' p1 and reset_p are converted to absolute for Calc_Reg by adding patm. The expressions
        ' and the literal ZF 1 reach its ByRef parameters as temporaries, so the caller's p1 and
        ' reset_p cannot change. STYLE 0 and SKIP_DP 0 select the C data set with the minimum-drop
        ' rule active.
        Call Calc_Reg("Q", reg_idx, cg, max_flow_temp, p1 + patm, reset_p + patm, patm, pb, tb, sg, tf, cpcv, 1, flow_mode, 0, 0)
        ' Zero flow at the full inlet means the regulator passes nothing between these pressures,
        ' so no search is attempted.
        If (max_flow_temp = 0) Then
            MsgBox("Unable To Calculate Maximum Regulator Capacity.", MsgBoxStyle.Exclamation, "LantaNia Error...")
            Calc_Max_Reg = -1
        Else
            ' zf starts at 1 for the pipe calculation, and the wait flag is raised for the whole
            ' search.
            zf = 1
            q_max = 0
            wait_flag = -1
            Call Set_App_Wait(wait_flag)
            Do
                q_max_its = q_max_its + 1
                ' Each sweep tries 11 flows from lim_flow to max_flow_temp. Example: a cap of
                ' 5000.1 gives a step of 500 and trials at 0.1, 500.1 and so on up to 5000.1.
                q_step = (max_flow_temp - lim_flow) / 10
                'Step Through Q Looking For P2 Equal To Reset Pressure...
                For q_its = 0 To 10
                    q_max = lim_flow + q_its * q_step
                    If (q_max <= 0) Then
                        'Check Next Point...
                    Else
                        ' With a pipe (d12 non-zero), Calc_Pipe solves the pressure left after the
                        ' pipe described by eq12, d12, l12, e12 and r12 at this flow. With no
                        ' pipe, the regulator sees p1 unchanged.
                        If (d12 <> 0) Then
                            Call Calc_Pipe(eq12, "P2", d12, l12, e12, r12, q_max, p1, p2, z1, z1, pb, tb, tf, sg, mu, cpcv, patm, patm, zf, 0, 0, 0, 0, 0, Nothing)
                        Else
                            p2 = p1
                        End If
                        ' A flow that pulls the regulator inlet below reset_p fails at once. Both
                        ' pressures are in the caller's gauge units.
                        If (p2 < reset_p) Then
                            q_found = -1
                            Exit For
                        End If

                        'Determine P2...
                        If (Calc_Reg("P2", reg_idx, cg, q_max, p2 + patm, p2_rw, patm, pb, tb, sg, tf, cpcv, 1, flow_mode, 0, 0) = 0) Then
                            MsgBox("Error Calculating Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                            Calc_Max_Reg = -3
                            GoTo EXIT_DEF
                        End If
                        ' p2_rw comes back absolute and is made gauge by subtracting patm before
                        ' it is compared with reset_p.
                        p2_rw = p2_rw - patm
                        ' A regulator outlet below reset_p fails the flow the same way as a low
                        ' inlet.
                        If (p2_rw < reset_p) Then
                            q_found = -1
                            Exit For
                        End If
                        ' In the final, tolerance-sized sweep, the first flow that passes both
                        ' checks is accepted as q_max.
                        If (q_found = 2) Then Exit For
                    End If
                Next q_its
                ' Narrowing: the new lower bound is one step below the last flow tried, and the
                ' new cap is that flow. A failing flow therefore ends up as the new upper end, and
                ' a sweep where every flow passed collapses onto its top step.
                If (q_found > 0) Then Exit Do
                ' A failure at the first trial (q_its 0) or a negative bound restarts the range
                ' from 0.
                lim_flow = q_max - q_step
                If (lim_flow < 0) Then
                    lim_flow = 0
                ElseIf (q_its = 0) Then
                    lim_flow = 0
                End If
                ' Once the step is below Q_TOL, the next sweep runs with q_found 2 and a cap one
                ' step lower, so it stops at the first passing flow.
                If (q_step < Q_TOL) Then
                    q_found = 2
                    max_flow_temp = q_max - q_step
                Else
                    q_found = 0
                    max_flow_temp = q_max
                End If
            Loop
            ' A loop that ends with q_found still 0 counts as no answer and returns -1.
            If (q_found = 0) Then Calc_Max_Reg = -1
        End If

EXIT_DEF:
        ' A non-zero return always clears q_max, so callers can test either the return or the
        ' flow.
        If (Calc_Max_Reg <> 0) Then
            q_max = 0
        End If

    End Function

    ''' <summary>
    ''' Sine-law equation Q = 22.786·CG·P1·sin(CV·√x)/√(SG·TF), with x = ΔP/P1. Once P1 ≥ 2·P2, flow
    ''' is choked at the value without the sine (FLOW_MODE 2). CV is the regulator's P1 field for
    ''' style 0 and its F field otherwise. PAIR references flow to 519 and 14.692.
    ''' </summary>
    Public Sub Calc_Eq_PietroFiorentini(ByRef CALC_VAR As String, ByRef REG_INDEX As Short, ByRef CG As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, ByRef MIN_DP As Single)

        Dim CV As Single
        Dim Up_Stream_Critical_Found As Short
        Dim Critical_q_Found As Short
        Dim Q_Found As Short
        Dim P1_temp As Single
        Dim P_Low As Single
        Dim Q_Step As Single
        Dim PSD As Single
        Dim qs As Double
        Dim Q_MAX As Double
        Dim its As Short
        Dim its_s As Short
        Dim PAIR As Single
        Dim QCSH As Double
        Dim Xc As Single
        Dim Y As Single
        Dim SIN_ARG As Single
        Dim WAIT_FLAG As Short

        FLOW_MODE = 1
        Up_Stream_Critical_Found = 0
        Q_Found = 0

        If (STYLE = 0) Then
            CV = REG(REG_INDEX).P1_C
        Else
            CV = REG(REG_INDEX).P1_F
        End If

        ' The stored angle is in degrees and Math.Sin needs radians. Example: 60 becomes 1.0472.
        CV = CV * 3.141592654 / 180 'Convert To Radians...

        PAIR = TB / 519 * 14.692 / PB
        QCSH = Q / PAIR

        Select Case CALC_VAR
            Case "CG"
                Xc = (P1 - P2) / P1
                ' The choke test compares the inlet with twice the outlet, equivalent to x ≥ 0.5.
                If (P1 >= 2 * P2) Then Up_Stream_Critical_Found = 1
                If (Up_Stream_Critical_Found <> 0) Then
                    CG = QCSH / (22.786 * (SG * TF) ^ -0.5 * P1)
                    FLOW_MODE = 2
                Else
                    CG = QCSH / (22.786 * (SG * TF) ^ -0.5 * P1 * Math.Sin(CV * (Xc ^ 0.5)))
                End If
            Case "Q"
                Xc = (P1 - P2) / P1
                If (P1 >= 2 * P2) Then Up_Stream_Critical_Found = 1
                If (Up_Stream_Critical_Found <> 0) Then
                    QCSH = 22.786 * (SG * TF) ^ -0.5 * CG * P1
                    FLOW_MODE = 2
                Else
                    QCSH = 22.786 * (SG * TF) ^ -0.5 * CG * P1 * Math.Sin(CV * (Xc ^ 0.5))
                End If
                Q = QCSH * PAIR
            Case "P1"
                If (QCSH = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                ' The choked estimate stands when it is at least twice P2. Otherwise the sweep
                ' below searches the sine form.
                P1 = (QCSH * (SG * TF) ^ 0.5) / (22.786 * CG)
                If (P1 >= (P2 * 2)) Then
                    FLOW_MODE = 2
                Else
                    'Step Through Pressure, Checking Q...
                    PSD = P2 * 100
                    ' The sweep starts at P2 with an upper end of 100·P2. Overshoot narrows the
                    ' range to the step ending at the passing trial; 100 sweeps without a match
                    ' give FLOW_MODE 3 and P1 = P2.
                    its = 0
                    P_Low = P2
                    WAIT_FLAG = -1
                    Call Set_App_Wait(WAIT_FLAG)
                    Do
                        its = its + 1
                        Q_Step = (PSD - P_Low) / 10
                        If (Q_Step < 0.00001) Then Exit Do
                        Critical_q_Found = 2
                        For its_s = 0 To 10
                            P1_temp = P_Low + its_s * Q_Step
                            P1 = P1_temp
                            Xc = (P1 - P2) / P1
                            If (Xc <= 0) Then Xc = 0.000001
                            'Get Flow Response...
                            Up_Stream_Critical_Found = 0
                            If (P1 >= 2 * P2) Then Up_Stream_Critical_Found = 1
                            If (Up_Stream_Critical_Found <> 0) Then
                                qs = 22.786 * (SG * TF) ^ -0.5 * CG * P1
                                FLOW_MODE = 2
                            Else
                                qs = 22.786 * (SG * TF) ^ -0.5 * CG * P1 * Math.Sin(CV * (Xc ^ 0.5))
                            End If
                            'Compare Q...
                            If (Math.Abs(QCSH - qs) < Q_TOL) Then
                                'We Have Converged...
                                Q_Found = 1
                                Exit For
                            ElseIf ((QCSH - qs) < 0) Then
                                'Passed Q...
                                Critical_q_Found = 1
                                Exit For
                            End If
                        Next its_s
                        If (Q_Found <> 0) Then Exit Do
                        ' Same exits as the Mooney search: a sweep with no overshoot keeps the
                        ' range and repeats until the sweep limit.
                        Select Case Critical_q_Found
                            Case 1
                                If (its < 100) Then
                                    P_Low = P1_temp - Q_Step
                                    PSD = P1_temp
                                    Continue Do
                                End If
                                FLOW_MODE = 3
                                P1 = P2
                                Exit Do
                            Case 2
                            Case Else
                                Exit Do
                        End Select
                        If (its >= 100) Then
                            FLOW_MODE = 3
                            P1 = P2
                            Exit Do
                        End If
                        PSD = P1
                    Loop
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P1 = P2 + MIN_DP 'Limiting DP Gives P1...
                End If
                WAIT_FLAG = 0
                Call Set_App_Wait(WAIT_FLAG)
            Case "P2"
                ' Q_MAX is the choked flow at this inlet. A larger target gives P2 = 0 with
                ' FLOW_MODE 3.
                Q_MAX = 22.786 * (SG * TF) ^ -0.5 * CG * P1
                If (QCSH > Q_MAX) Then
                    'Exceeds Max Q...
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                ' The sine is inverted by taking Y = arcsin(Q/Q_MAX), which gives P2 from Y/CV =
                ' √x.
                SIN_ARG = QCSH * (SG * TF) ^ 0.5 / (22.786 * CG * P1)
                Y = Arcsin(SIN_ARG)
                If (Y = 0 And QCSH > 0) Then
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                ' Example: CV 1.0472 rad and Q/Q_MAX 0.5 give Y 0.5236, (Y/CV)² = 0.25 and P2 =
                ' 0.75·P1. A result at or below P1/2 is clamped there as choked.
                P2 = P1 * (1 - ((Y / CV) ^ 2))
                If (P1 >= (2 * P2)) Then
                    P2 = P1 * 0.5
                    FLOW_MODE = 2
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P2 = P1 - MIN_DP
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Sine-law equation Q = GI·CG·P1·sin(59.638/CV·√x), with GI = √(520/(SG·TF)) and CV the
    ''' regulator's P1 field for the current style. Flow is choked once P2/P1 ≤ 0.5, where it is
    ''' GI·CG·P1 (FLOW_MODE 2). A zero SG or TF gives GI 0, and whichever variable is being solved
    ''' returns 0.
    ''' </summary>
    Public Sub Calc_Eq_Fisher(ByRef CALC_VAR As String, ByRef REG_INDEX As Short, ByRef CG As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, ByRef MIN_DP As Single)

        Dim CV As Single 'Degrees...
        Dim Up_Stream_Critical_Found As Integer
        Dim Critical_q_Found As Integer
        Dim Q_Found As Integer
        Dim q_low As Single
        Dim q_high As Single
        Dim q_step As Single
        Dim qs As Double
        Dim Q_MAX As Double
        Dim its As Integer
        Dim its_s As Integer
        Dim PAIR As Single
        Dim QCSH As Double
        Dim GI As Single
        Dim Xc As Single
        Dim Y As Single
        Dim SIN_ARG As Single
        Dim WAIT_FLAG As Short

        'Initializations...
        FLOW_MODE = 1
        Up_Stream_Critical_Found = 0
        Q_Found = 0

        PAIR = TB / 520 * 14.7 / PB
        QCSH = Q / PAIR
        ' GI is forced to 0 rather than dividing by a zero product; each branch checks it first.
        If (SG <> 0 And TF <> 0) Then
            GI = (520 / (SG * TF)) ^ 0.5
        Else
            GI = 0
        End If

        ' The style picks the record that supplies CV, matching Calc_Reg's choice.
        Select Case STYLE
            Case 0
                CV = REG(REG_INDEX).P1_C
            Case 1
                CV = RLF(REG_INDEX).P1
            Case 2
                CV = REG(REG_INDEX).P1_F
        End Select

        Select Case CALC_VAR
            Case "CG"
                If (GI = 0) Then
                    CG = 0
                    Exit Sub
                End If
                Xc = (P1 - P2) / P1
                ' At exactly half the inlet the flow already counts as choked; the choke test
                ' includes equality.
                If (P2 / P1 <= 0.5) Then Up_Stream_Critical_Found = 1
                If (Up_Stream_Critical_Found <> 0) Then
                    CG = QCSH / (P1 * GI)
                    FLOW_MODE = 2
                Else
                    CG = QCSH / (GI * P1 * Math.Sin(59.638 / CV * Xc ^ 0.5))
                End If
            Case "Q"
                If (GI = 0) Then
                    Q = 0
                    Exit Sub
                End If
                Xc = (P1 - P2) / P1
                If (P2 / P1 <= 0.5) Then Up_Stream_Critical_Found = 1
                QCSH = 0
                If (Up_Stream_Critical_Found <> 0) Then
                    QCSH = GI * CG * P1
                    FLOW_MODE = 2
                Else
                    ' A zero CV leaves the flow at 0 rather than dividing by it inside the sine.
                    If (CV <> 0) Then
                        QCSH = GI * CG * P1 * Math.Sin(59.638 / CV * Xc ^ 0.5)
                    End If
                End If
                Q = QCSH * PAIR
            Case "P1"
                If (GI = 0) Then
                    P1 = 0
                    Exit Sub
                End If
                If (QCSH = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                If (QCSH = 0 Or GI = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                ' The choked estimate Q/(GI·CG) stands if P2 is at most half of it.
                P1 = QCSH / (GI * CG)
                If (P2 / P1 <= 0.5) Then
                    FLOW_MODE = 2
                Else
                    'Step Through Pressure, Checking Q...
                    its = 0
                    ' The sweep runs from P2 to 100000 in tenths. A trial above the target sets
                    ' Q_Found -1, and the next sweep covers the step ending at that trial. A match
                    ' within Q_TOL ends the search, as does a step below P_TOL, which leaves P1 at
                    ' the last trial.
                    q_low = P2
                    q_high = 100000
                    WAIT_FLAG = -1
                    Call Set_App_Wait(WAIT_FLAG)
                    Do
                        its = its + 1
                        q_step = (q_high - q_low) / 10
                        If (q_step < P_TOL) Then Exit Do
                        Critical_q_Found = 2
                        For its_s = 0 To 10
                            P1 = q_low + its_s * q_step
                            Xc = (P1 - P2) / P1
                            If (Xc <= 0) Then Xc = 0.000001
                            'Get Flow Response...
                            Up_Stream_Critical_Found = 0
                            If (P2 / P1 <= 0.5) Then Up_Stream_Critical_Found = 1
                            If (Up_Stream_Critical_Found <> 0) Then
                                qs = GI * CG * P1
                                FLOW_MODE = 2
                            Else
                                FLOW_MODE = 1
                                qs = GI * CG * P1 * Math.Sin(59.638 / CV * Xc ^ 0.5)
                            End If
                            'Check Flows...
                            If (Math.Abs(QCSH - qs) < Q_TOL) Then
                                'We Have Converged...
                                Q_Found = 1
                                Exit For
                            ElseIf ((QCSH - qs) < 0) Then
                                'Passed Q...
                                Q_Found = -1
                                Exit For
                            End If
                        Next its_s
                        ' If the first sweep never reaches the target, the flow cannot be met at
                        ' any inlet up to 100000: FLOW_MODE 3 and P1 = P2.
                        Select Case Q_Found
                            Case 0
                                FLOW_MODE = 3
                                P1 = P2
                                Exit Do
                            Case -1
                                q_high = P1
                                q_low = q_high - q_step
                            Case Else
                                Exit Do
                        End Select
                    Loop
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P1 = P2 + MIN_DP 'Limiting DP Gives P1...
                End If
                WAIT_FLAG = 0
                Call Set_App_Wait(WAIT_FLAG)
            Case "P2"
                If (GI = 0) Then
                    P2 = 0
                    Exit Sub
                End If
                If (QCSH = 0) Then
                    P2 = P1
                    Exit Sub
                End If
                ' A target more than 0.5 over the choked maximum gives P2 = 0 with FLOW_MODE 4. A
                ' smaller excess is trimmed to the maximum, so rounding does not fail the call.
                Q_MAX = GI * CG * P1
                If (QCSH > Q_MAX) Then
                    'Exceeds Max Q...
                    If (Math.Abs(QCSH - Q_MAX) > 0.5) Then
                        P2 = 0
                        FLOW_MODE = 4
                        Exit Sub
                    End If
                    QCSH = Q_MAX
                End If
                ' The sine is inverted: P2 = P1·(1 − (CV·arcsin(Q/Q_MAX)/59.638)²). An arcsin of 0
                ' with positive flow is treated as choked at P1/2.
                SIN_ARG = QCSH / (GI * CG * P1)
                Y = Arcsin(SIN_ARG)
                If (Y = 0 And QCSH > 0) Then
                    P2 = P1 * 0.5
                    FLOW_MODE = 2
                Else
                    ' An outlet at or below half the inlet is clamped to P1/2 and marked choked.
                    P2 = P1 * (1 - ((CV * Y / 59.638) ^ 2))
                    'Check X >= 0.5 Limit...
                    If (P2 / P1 <= 0.5) Then
                        P2 = P1 * 0.5
                        FLOW_MODE = 2
                    End If
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P2 = P1 - MIN_DP
                End If
        End Select

    End Sub

    ''' <summary>
    ''' CV is the coefficient being solved or supplied; CG here is the regulator's P1 field for the
    ''' current style. The sine argument 59.64/(CG·kf)·√x is capped at π/2, where flow becomes
    ''' GI·CG·kf·CV·P1 with FLOW_MODE 2. Flow is referenced through PAIR with 520 and 14.7.
    ''' </summary>
    Public Sub Calc_Eq_Universal_64(ByRef CALC_VAR As String, ByRef REG_INDEX As Short, ByRef CV As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef CPCV As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, ByRef MIN_DP As Single)

        Dim CG As Single
        Dim Up_Stream_Critical_Found As Short
        Dim Critical_q_Found As Short
        Dim Q_Found As Short
        Dim P1_temp As Single
        Dim q1 As Single
        Dim qp As Single
        Dim P_Low As Single
        Dim qs As Double
        Dim Q_MAX As Double
        Dim its As Short
        Dim its_s As Short
        Dim PAIR As Single
        Dim QCSH As Double
        Dim kf As Single
        Dim GI As Single
        Dim Xc As Single
        Dim yc As Single
        Dim dx As Single
        Dim zp As Single
        Dim WAIT_FLAG As Short

        FLOW_MODE = 1
        Up_Stream_Critical_Found = 0
        Q_Found = 0

        PAIR = TB / 520 * 14.7 / PB
        QCSH = Q / PAIR

        ' The style picks the record that supplies CG, matching Calc_Reg's choice.
        Select Case STYLE
            Case 0
                CG = REG(REG_INDEX).P1_C
            Case 1
                CG = RLF(REG_INDEX).P1
            Case 2
                CG = REG(REG_INDEX).P1_F
        End Select

        ' kf scales for the specific-heat ratio. Example: CPCV 1.4 gives √(0.5833 × 0.8333⁵) =
        ' 0.48418, and 0.48418/0.4839 ≈ 1.0006, so that ratio leaves the equation almost
        ' unchanged.
        kf = ((CPCV / (CPCV + 1)) * ((2 / (CPCV + 1)) ^ (2 / (CPCV - 1)))) ^ 0.5 / 0.4839 'To Conform To Earlier ISA...
        ' A zero kf jumps to the exit, which only lowers the wait flag. A zero GI returns at once
        ' without reaching the exit.
        If (kf = 0) Then
            GoTo Calc_Eq_Universal_64_Exit
        End If

        GI = (520 / (SG * TF)) ^ 0.5
        If (GI = 0) Then
            Exit Sub
        End If
        ' yc combines the stored factor, kf and the coefficient, so the choked flow is GI·yc·P1.
        yc = CG * kf * CV
        Select Case CALC_VAR
            Case "CG"
                Xc = (P1 - P2) / P1
                ' Past π/2 the sine would fall again, so the factor is held at 1 and the flow
                ' treated as choked.
                dx = (59.64 / (CG * kf)) * (Xc ^ 0.5)
                If (dx < 1.570796327) Then
                    dx = Math.Sin(dx)
                Else
                    dx = 1
                    FLOW_MODE = 2
                End If
                CV = QCSH / (GI * CG * kf * P1 * dx)
            Case "Q"
                Xc = (P1 - P2) / P1
                dx = (59.64 / (CG * kf)) * (Xc ^ 0.5)
                If (dx < 1.570796327) Then
                    dx = Math.Sin(dx)
                Else
                    dx = 1
                    FLOW_MODE = 2
                End If
                QCSH = GI * yc * P1 * dx
                Q = QCSH * PAIR
            Case "P1"
                If (QCSH = 0 Or GI = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                ' The choked estimate Q/(GI·yc) stands when P2 is under half of it.
                P1 = QCSH / (GI * yc)
                If ((P2 / P1) < 0.5) Then
                    FLOW_MODE = 2
                Else
                    'Step Through Pressure, Checking Q...
                    qp = P2 * 3
                    ' Otherwise a sweep from P2 to 3·P2 searches the sine form, with the same
                    ' narrowing and 100-sweep limit as the Mooney search. No wait flag is raised
                    ' here, but the exit lowers it.
                    its = 0
                    P_Low = P2
                    Do
                        its = its + 1
                        q1 = (qp - P_Low) / 10
                        If (q1 < 0.00001) Then Exit Do
                        Critical_q_Found = 2
                        For its_s = 0 To 10
                            P1_temp = P_Low + its_s * q1
                            P1 = P1_temp
                            Xc = (P1 - P2) / P1
                            If (Xc <= 0) Then Xc = 0.000001
                            'Get Flow Response...
                            Up_Stream_Critical_Found = 0
                            If ((P2 / P1) < 0.5) Then Up_Stream_Critical_Found = 1
                            If (Up_Stream_Critical_Found <> 0) Then
                                qs = GI * yc * P1
                                FLOW_MODE = 2
                            Else
                                qs = GI * yc * P1 * Math.Sin((59.64 / (CG * kf)) * (Xc ^ 0.5))
                            End If
                            'Compare Q...
                            If (Math.Abs(QCSH - qs) < Q_TOL) Then
                                'We Have Converged...
                                Q_Found = 1
                                Exit For
                            ElseIf ((QCSH - qs) < 0) Then
                                'Passed Q...
                                Critical_q_Found = 1
                                Exit For
                            End If
                        Next its_s
                        If (Q_Found <> 0) Then Exit Do
                        Select Case Critical_q_Found
                            Case 1
                                If (its < 100) Then
                                    P_Low = P1_temp - q1
                                    qp = P1_temp
                                    Continue Do
                                End If
                                FLOW_MODE = 3
                                P1 = P2
                                Exit Do
                            Case 2
                            Case Else
                                Exit Do
                        End Select
                        If (its >= 100) Then
                            FLOW_MODE = 3
                            P1 = P2
                            Exit Do
                        End If
                        qp = P1
                    Loop
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P1 = P2 + MIN_DP
                End If
            Case "P2"
                ' A target more than 1 unit over the choked maximum gives P2 = 0 with FLOW_MODE 3.
                Q_MAX = GI * yc * P1
                If (QCSH > (Q_MAX + 1)) Then
                    'Exceeds Max Q...
                    P2 = 0
                    FLOW_MODE = 3
                    GoTo Calc_Eq_Universal_64_Exit
                End If
                ' dx is the target's fraction of the maximum. Exactly 1 maps straight to π/2 as
                ' choked; otherwise it goes through arcsin.
                dx = QCSH / (GI * yc * P1)
                If (dx = 1) Then
                    zp = 1.5707964
                    FLOW_MODE = 2
                Else
                    zp = Arcsin(dx)
                End If
                ' Inverting the sine argument gives P2 = P1·(1 − (CG·kf·zp/59.64)²), followed by
                ' the minimum-drop rule.
                P2 = P1 * (1 - ((CG * kf * zp / 59.64) ^ 2))
                If ((P1 - P2) < MIN_DP) Then
                    P2 = P1 - MIN_DP
                End If
        End Select
Calc_Eq_Universal_64_Exit:
        ' Every path through the exit label lowers the wait flag, whether or not it was raised.
        WAIT_FLAG = 0
        Call Set_App_Wait(WAIT_FLAG)

    End Sub

    ''' <summary>
    ''' Looks up Q or P2 in a capacity table file: the style's TABLE_C or TABLE_F name plus ".rtb"
    ''' under PROP_PATH. FLOW_MODE reports the outcome to Calc_Reg: -1 finished, -10 point outside
    ''' the table or not bracketed, -11 no table file or wrong style, -12 unknown variable, -13
    ''' coefficient requested. A "P1" request returns at once with P1 = 0 and FLOW_MODE -1.
    ''' </summary>
    Public Sub Calc_Eq_Table(ByRef CALC_VAR As String, ByRef IDX As Short, ByRef CG As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef PATM As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef TF As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short)

        Dim NUMREC As Integer
        Dim P1_C As Single
        Dim P1_MAX As Single
        Dim minp As Single
        Dim maxp As Single
        Dim j As Short
        Dim TBL_NAME As String
        Dim TBL_EXT As String = ""
        Dim reg_importfile As Short
        Dim BVER1 As String = ""
        Dim BVER_REV As String
        Dim P2_LO As Single
        Dim Q_LO As Double
        Dim itest As Integer
        Dim P2_HI As Single
        Dim Q_HI As Double
        Dim jtest As Integer
        Dim SKIP_DUP As Short
        Dim EXACT_FOUND As Short
        Dim Q_INT As Double
        Dim ck As Short

        Dim T_P1(0) As Single
        Dim T_P2(0) As Single
        Dim T_Q(0) As Double

        ' -1 is the "finished" code Calc_Reg tests for, so every path that produces a value leaves
        ' it unchanged.
        FLOW_MODE = -1

        Select Case CALC_VAR
            ' Tables hold flows, not coefficients, so CG or CV cannot be solved. -13 lets Calc_Reg
            ' fall back to an equation.
            Case "CG", "CV"
                CG = -1
                FLOW_MODE = -13
                Exit Sub
            Case "P1"
                P1 = 0
                Exit Sub
            ' The output is zeroed first, so any failure below leaves 0 rather than the caller's
            ' old value.
            Case "P2"
                P2 = 0
            Case "Q"
                Q = 0
            Case Else
                FLOW_MODE = -12 'CALC_VAR Invalid...
                Exit Sub
        End Select
        ' Only the REG record has table names; style 1 and any other style return -11.
        Select Case STYLE
            Case 0
                TBL_NAME = MakeStr(REG(IDX).TABLE_C)
                TBL_EXT = ".rtb"
            Case 2
                TBL_NAME = MakeStr(REG(IDX).TABLE_F)
                TBL_EXT = ".rtb"
            Case Else
                FLOW_MODE = -11 'No Table...
                Exit Sub
        End Select

        ' File_Ck returns 0 for a missing file, and that gives -11.
        TBL_NAME = PROP_PATH & TBL_NAME & TBL_EXT
        ck = 0
        If (File_Ck(TBL_NAME, ck) = 0) Then
            FLOW_MODE = -11 'No Table...
            Exit Sub
        End If

        ' The first comma- or line-delimited field is read once to get the revision after its
        ' first tab. Errors are ignored here. An unreadable file leaves an empty revision that
        ' matches no reader, and the routine returns with FLOW_MODE -1.
        reg_importfile = FreeFile()
        On Error Resume Next
        FileOpen(reg_importfile, TBL_NAME, OpenMode.Input)
        'Find The Valid Table Revision...
        Input(reg_importfile, BVER1)
        FileClose(reg_importfile)

        'Find The Version...
        BVER_REV = ""
        ' The revision is the text after the first tab; with no tab, the whole field is used.
        BVER_REV = Mid(BVER1, InStr(BVER1, Chr(9)) + 1)
        On Error GoTo 0

        ' Each revision has its own reader. Each fills 1-based arrays of absolute P1, P2 and Q on
        ' the caller's base conditions, and returns the inlet and outlet limits and the row count.
        Select Case BVER_REV
            Case "GC.5.0"
                Calc_Table_Read_Reg_GC50(TBL_NAME, PATM, SG, PB, TB, P1_C, P1_MAX, minp, maxp, T_P1, T_P2, T_Q, NUMREC)
            Case "GC.5.1"
                Calc_Table_Read_Reg_GC51(TBL_NAME, PATM, SG, PB, TB, P1_C, P1_MAX, minp, maxp, T_P1, T_P2, T_Q, NUMREC)
            Case "GC.5.2"
                Calc_Table_Read_Reg_GC52(TBL_NAME, PATM, SG, PB, TB, P1_C, P1_MAX, minp, maxp, T_P1, T_P2, T_Q, NUMREC)
            Case "GC.6.0"
                Calc_Table_Read_Reg_GC60(TBL_NAME, PATM, SG, PB, TB, P1_C, P1_MAX, minp, maxp, T_P1, T_P2, T_Q, NUMREC)
            Case Else
                'Don't Know...
                Exit Sub
        End Select

        ' Range checks against the table limits. A P2 request needs P1 inside the inlet range; a Q
        ' request needs both pressures inside their ranges. Any value outside gives -10.
        Select Case CALC_VAR
            Case "P1"
                If (P2 < minp) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P2 > maxp) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
            ' The P2 check tests only the inlet, because the outlet is the unknown.
            Case "P2"
                If (P1 < P1_C) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P1 > P1_MAX) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
            Case "Q"
                If (P1 < P1_C) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P1 > P1_MAX) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P2 < minp) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P2 > maxp) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
        End Select

        Select Case CALC_VAR
            Case "P2"
                'Find Lower Point For Q Given P1...
                P2_LO = 0
                ' Lower point for a P2 lookup: the candidate nearest the target whose flow is
                ' above it, at this inlet.
                Q_LO = 0
                itest = 0
                EXACT_FOUND = 0
                For j = 1 To NUMREC
                    ' After a row is accepted, SKIP_DUP skips the following rows that share its
                    ' P2, so each outlet-pressure group gives at most one candidate. SKIP_DUP
                    ' starts at 0 as a fresh local.
                    If (SKIP_DUP <> 0) Then
                        If (T_P2(j) <> T_P2(j - 1)) Then
                            SKIP_DUP = 0
                        Else
                            Continue For
                        End If
                    End If
                    ' Rows at exactly this inlet: an equal flow is an exact hit. Otherwise each
                    ' row whose flow is above the target becomes the lower point, until a row at
                    ' or below the target follows an accepted one, which ends the scan.
                    If (T_P1(j) = P1) Then 'Found P1...
                        If (T_Q(j) = Q) Then
                            P2_LO = T_P2(j)
                            Q_LO = T_Q(j)
                            EXACT_FOUND = 1
                            itest = j
                            Exit For
                        End If
                        If (T_Q(j) > Q) Then
                            P2_LO = T_P2(j)
                            Q_LO = T_Q(j)
                            itest = j
                        ElseIf (itest <> 0) Then
                            Exit For
                        End If
                        SKIP_DUP = 1
                    ElseIf (T_P1(j) > P1) Then 'Exceeds P1...
                        If (T_Q(j) >= Q) Then
                            If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                            Q_INT = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                            If (Q_INT >= Q) Then
                                P2_LO = T_P2(j)
                                Q_LO = Q_INT
                                itest = j
                                SKIP_DUP = 1
                            ElseIf (itest <> 0) Then
                                Exit For
                            End If
                        End If
                    End If
                Next j
                ' The upper point is needed only without an exact hit.
                If (EXACT_FOUND = 0) Then
                    'Find Upper Point...
                    P2_HI = 0
                    Q_HI = 0
                    jtest = 0
                    ' The upper point is found by scanning forward from the row after the lower
                    ' one for the first row, or interpolated point, whose flow is at or below the
                    ' target.
                    For j = (itest + 1) To NUMREC
                        If (T_P1(j) = P1) Then
                            If (T_Q(j) <= Q) Then
                                P2_HI = T_P2(j)
                                Q_HI = T_Q(j)
                                jtest = j
                            End If
                        ElseIf (T_P1(j) > P1) Then
                            If (T_Q(j) <= Q) Then
                                If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                                Q_INT = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                                If (Q_INT <= Q) Then
                                    P2_HI = T_P2(j)
                                    Q_HI = Q_INT
                                    jtest = j
                                End If
                            End If
                        End If
                        If (jtest <> 0) Then Exit For
                    Next j
                End If
                ' Without both points the request is outside the table: -10. Otherwise
                ' Calc_Interpolate maps the target flow between Q_LO and Q_HI onto P2_LO and
                ' P2_HI.
                Select Case EXACT_FOUND
                    Case 0
                        If (itest <> 0 And jtest <> 0) Then
                            P2 = FNCT_CALC.Calc_Interpolate(Q, Q_LO, Q_HI, P2_LO, P2_HI)
                        Else
                            FLOW_MODE = -10 'Point Not In Table...
                        End If
                    Case 1
                        P2 = P2_LO
                End Select
            ' A Q lookup mirrors the P2 lookup with the roles swapped. The bracket is on outlet
            ' pressure at this inlet, and Q is interpolated by P2.
            Case "Q"
                'Find Lower Point For P2 Given P1...
                P2_LO = 0
                Q_LO = 0
                itest = 0
                EXACT_FOUND = 0
                For j = 1 To NUMREC
                    ' The same group skipping as in the P2 lookup keeps at most one candidate per
                    ' outlet-pressure group.
                    If (SKIP_DUP <> 0) Then
                        If (T_P2(j) <> T_P2(j - 1)) Then
                            SKIP_DUP = 0
                        Else
                            Continue For
                        End If
                    End If
                    ' An exact P2 at this inlet is an exact hit and its flow is returned
                    ' unchanged.
                    If (T_P1(j) = P1) Then 'Found P1...
                        If (T_P2(j) = P2) Then
                            P2_LO = T_P2(j)
                            Q_LO = T_Q(j)
                            EXACT_FOUND = 1
                            itest = j
                            Exit For
                        End If
                        ' The last row at this inlet with P2 below the target becomes the lower
                        ' point.
                        If (T_P2(j) < P2) Then
                            P2_LO = T_P2(j)
                            Q_LO = T_Q(j)
                            itest = j
                            SKIP_DUP = 1
                        End If
                    ElseIf (T_P1(j) > P1) Then 'Exceeds P1...
                        ' Past the inlet, a group's flow at this P1 is interpolated from the row
                        ' and its predecessor when they share an outlet pressure. A change of
                        ' outlet pressure stops the scan.
                        If (T_P2(j) <= P2) Then
                            If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                            P2_LO = T_P2(j)
                            Q_LO = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                            itest = j
                            SKIP_DUP = 1
                        End If
                    End If
                Next j
                ' No lower point and no exact hit means the target outlet is below every usable
                ' row: -10.
                If (itest = 0 And EXACT_FOUND = 0) Then
                    FLOW_MODE = -10 'Point Not In Table...
                    Exit Sub
                End If
                If (EXACT_FOUND = 0) Then
                    'Find Upper Point...
                    P2_HI = 0
                    Q_HI = 0
                    jtest = 0
                    ' The upper-point scan starts at the lower row itself and takes the first row,
                    ' or interpolated point, with P2 above the target, or at or above it past the
                    ' inlet.
                    For j = itest To NUMREC
                        If (T_P1(j) = P1) Then
                            If (T_P2(j) > P2) Then
                                P2_HI = T_P2(j)
                                Q_HI = T_Q(j)
                                jtest = j
                            End If
                        ElseIf (T_P1(j) > P1) Then
                            If (T_P2(j) >= P2) Then
                                If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                                P2_HI = T_P2(j)
                                Q_HI = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                                jtest = j
                            End If
                        End If
                        If (jtest <> 0) Then Exit For
                    Next j
                End If
                If (jtest = 0 And EXACT_FOUND = 0) Then
                    FLOW_MODE = -10 'Point Not In Table...
                    Exit Sub
                End If
                ' With an exact hit, Q_LO is the answer. Otherwise Q is interpolated by P2 between
                ' the two points.
                Select Case EXACT_FOUND
                    Case 0
                        If (itest <> 0 And jtest <> 0) Then
                            Q = FNCT_CALC.Calc_Interpolate(P2, P2_LO, P2_HI, Q_LO, Q_HI)
                        End If
                    Case 1
                        Q = Q_LO
                End Select
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Reads a GC.5.0 table. After the revision token come two skipped lines, then one value per
    ''' line after a tab: molecular weight, base pressure, base temperature, inlet min and max,
    ''' outlet min and max, pressure unit and flow unit. A name line follows, then tab-separated P1,
    ''' P2 and Q rows to end of file. PATM is ByVal and is replaced here, 0 for an absolute unit and
    ''' 14.73 otherwise, so the caller's value is not used.
    ''' </summary>
    Public Sub Calc_Table_Read_Reg_GC50(ByRef TBL_NAME As String, ByVal PATM As Single, ByRef SG As Single, ByRef PB As Single, ByRef TB As Single, ByRef P1_MIN As Single, ByRef P1_MAX As Single, ByRef P2_MIN As Single, ByRef P2_MAX As Single, ByRef T_P1() As Single, ByRef T_P2() As Single, ByRef T_Q() As Double, ByRef REC_CNT As Integer)

        Dim reg_importfile As Short
        Dim STG As String = ""
        Dim NUMDIM As Integer
        Dim CNT_TOT As Integer

        'Variables To Size...
        Dim PFactor As Single
        Dim QFactor As Single
        Dim GC_P1 As Single
        Dim GC_P2 As Single
        Dim GC_Q As Double
        Dim PUS_ As String = ""
        Dim QUS_ As String = ""
        Dim PFACTOR2 As Single

        ' The arrays start with 101 slots (0 to 100) and grow by 100 through ReDim Preserve. Rows
        ' are stored from index 1 and slot 0 stays 0; the lookup reads slot 0 as row 1's
        ' predecessor. REC_CNT counts on from the caller's value, and Calc_Eq_Table passes a fresh
        ' zero.
        NUMDIM = 100
        CNT_TOT = NUMDIM
        ReDim T_P1(CNT_TOT)
        ReDim T_P2(CNT_TOT)
        ReDim T_Q(CNT_TOT)

        ' The file is opened again from the start, so the revision token read by the caller is
        ' read once more and passed over.
        reg_importfile = FreeFile()
        FileOpen(reg_importfile, TBL_NAME, OpenMode.Input)
        'Find The Valid Table Revision...
        Input(reg_importfile, STG)

        STG = LineInput(reg_importfile)   'Blank ID
        STG = LineInput(reg_importfile)   'Blank Data...
        STG = LineInput(reg_importfile)   'Molecular Weight...

        Dim MWT As Single = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P@Std Condition
        Dim PB1 As Single = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'T@Std Condition
        Dim TB1 As Single = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P1 Min
        P1_MIN = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P1 Max
        P1_MAX = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P2 Min
        P2_MIN = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P2 Max
        P2_MAX = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P1 UOM
        PUS_ = Calc_Table_Get_Str(STG)
        PFactor = Calc_Fact("PUS", PUS_, 0)
        ' Pus_Is_Abs decides whether table pressures are already absolute. Gauge tables get 14.73
        ' added to every inlet and outlet pressure.
        If (Pus_Is_Abs(PUS_) <> 0) Then
            'Original Data Is Absolute...
            PATM = 0
        Else
            'Original Data Is Psig...
            PATM = 14.73
        End If

        STG = LineInput(reg_importfile)   'Q UOM
        QUS_ = Calc_Table_Get_Str(STG)
        QFactor = Calc_Fact("QUS", QUS_, 0)

        ' The limits are made absolute the same way, so the caller's range checks compare absolute
        ' with absolute.
        P1_MIN = P1_MIN + PATM
        P1_MAX = P1_MAX + PATM
        P2_MIN = P2_MIN + PATM
        P2_MAX = P2_MAX + PATM

        'Read Name...
        STG = LineInput(reg_importfile)

        ' PFACTOR2 rescales table flow to the caller's base conditions and gas: PB1/PB × TB/TB1 ×
        ' √(SG/MWT). Example: equal base temperatures, table base 14.73 against a caller base of
        ' 14.65, and SG equal to MWT give 14.73/14.65 ≈ 1.0055.
        PFACTOR2 = PB1 / PB * TB / TB1 * (SG / MWT) ^ 0.5

        'Read Rows...
        Do While (Not EOF(reg_importfile))
            ' Each row is read as one comma- or line-delimited field, then split on tabs by
            ' Calc_Table_Get_Val_3.
            Input(reg_importfile, STG)

            Call Calc_Table_Get_Val_3(STG, GC_P1, GC_P2, GC_Q)
            ' A row whose three values all read as 0 is skipped. This also drops lines that fail
            ' to parse.
            If (GC_P1 = 0 And GC_P2 = 0 And GC_Q = 0) Then
                'Skip Blank Row...
            Else
                ' Only kept rows are counted, so row indices stay contiguous for the lookup. Both
                ' pressures are made absolute by adding PATM before the unit factor is applied.
                REC_CNT = REC_CNT + 1

                If (REC_CNT > CNT_TOT) Then
                    CNT_TOT = CNT_TOT + NUMDIM
                    ReDim Preserve T_P1(CNT_TOT)
                    ReDim Preserve T_P2(CNT_TOT)
                    ReDim Preserve T_Q(CNT_TOT)
                End If

                'Convert To Psia...
                T_P1(REC_CNT) = (GC_P1 + PATM) * PFactor
                T_P2(REC_CNT) = (GC_P2 + PATM) * PFactor
                T_Q(REC_CNT) = GC_Q * QFactor * PFACTOR2
            End If
        Loop

        FileClose(reg_importfile)
    End Sub

    ''' <summary>
    ''' Returns the number after the first tab of a header line, or of the whole line when it has no
    ''' tab. A failed CVal leaves 0.
    ''' </summary>
    Public Function Calc_Table_Get_Val_1(ByRef SCRATCH As String) As Double
        Dim QCVAL As Double = 0
        On Error Resume Next
        ' Mid from InStr + 1 starts at position 1 when there is no tab, since InStr then returns
        ' 0.
        QCVAL = CVal(Mid(SCRATCH, InStr(SCRATCH, Chr(9)) + 1))
        On Error GoTo 0
        Return QCVAL
    End Function

    ''' <summary>
    ''' Splits a row into P1, P2 and Q at its first two tabs. SCRATCH is ByRef and is cut down to
    ''' the text after the first tab, so the caller's string changes.
    ''' </summary>
    Public Sub Calc_Table_Get_Val_3(ByRef SCRATCH As String, ByRef P1 As Single, ByRef P2 As Single, ByRef Q As Double)
        On Error Resume Next

        ' Resume Next covers every conversion below. Each field is preset to 0 so a failed
        ' conversion leaves 0.
        Dim tabpos As Short = InStr(SCRATCH, Chr(9))

        'P1
        P1 = 0 'Initialize In Case Conversion Fails...
        ' With no tab, Left gets a length of −1 and raises; the error is skipped and P1 stays 0.
        P1 = CVal(Left(SCRATCH, tabpos - 1))
        SCRATCH = Mid(SCRATCH, tabpos + 1)

        'P2
        tabpos = InStr(SCRATCH, Chr(9))
        P2 = 0 'Initialize In Case Conversion Fails...
        ' A row without a second tab leaves P2 at 0, and Q then parses the whole remainder.
        P2 = CVal(Left(SCRATCH, tabpos - 1))

        'Q
        Q = 0 'Initialize In Case Conversion Fails...
        Q = CVal(Mid(SCRATCH, tabpos + 1))

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Returns the text after the first tab of a header line, such as a unit name, or the whole
    ''' line when there is no tab.
    ''' </summary>
    Public Function Calc_Table_Get_Str(ByRef SCRATCH As String) As String
        Dim QCSTR As String = ""
        On Error Resume Next
        QCSTR = Mid(SCRATCH, InStr(SCRATCH, Chr(9)) + 1)
        On Error GoTo 0
        Return QCSTR
    End Function

    ''' <summary>
    ''' Same layout as GC.5.0 with two extra header lines, an outlet offset value and its type, read
    ''' before the name line. The offset adjusts every outlet pressure and both outlet limits.
    ''' </summary>
    Public Sub Calc_Table_Read_Reg_GC51(ByRef TBL_NAME As String, ByVal PATM As Single, ByRef SG As Single, ByRef PB As Single, ByRef TB As Single, ByRef P1_MIN As Single, ByRef P1_MAX As Single, ByRef P2_MIN As Single, ByRef P2_MAX As Single, ByRef T_P1() As Single, ByRef T_P2() As Single, ByRef T_Q() As Double, ByRef REC_CNT As Integer)

        Dim reg_importfile As Short
        Dim STG As String = ""
        Dim NUMDIM As Integer

        'Variables To Size...
        Dim PFactor As Single
        Dim QFactor As Single
        Dim GC_P1 As Single
        Dim GC_P2 As Single
        Dim GC_Q As Double
        Dim PUS_ As String = ""
        Dim QUS_ As String = ""
        Dim CNT_TOT As Integer

        NUMDIM = 100
        CNT_TOT = NUMDIM

        ReDim T_P1(CNT_TOT)
        ReDim T_P2(CNT_TOT)
        ReDim T_Q(CNT_TOT)

        reg_importfile = FreeFile()
        FileOpen(reg_importfile, TBL_NAME, OpenMode.Input)

        'Find The Valid Table Revision...
        Input(reg_importfile, STG)

        STG = LineInput(reg_importfile)   'Blank ID
        STG = LineInput(reg_importfile)   'Blank Data...
        STG = LineInput(reg_importfile)   'Molecular Weight...

        Dim MWT As Single = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P@Std Condition
        Dim PB1 As Single = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'T@Std Condition
        Dim TB1 As Single = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P1 Min
        P1_MIN = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P1 Max
        P1_MAX = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P2 Min
        P2_MIN = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P2 Max
        P2_MAX = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P1 UOM
        PUS_ = Calc_Table_Get_Str(STG)
        PFactor = Calc_Fact("PUS", PUS_, 0)

        If (Pus_Is_Abs(PUS_) <> 0) Then
            'Original Data Is Absolute...
            PATM = 0
        Else
            'Original Data Is Psig...
            PATM = 14.73
        End If

        STG = LineInput(reg_importfile)   'Q UOM
        QUS_ = Calc_Table_Get_Str(STG)
        QFactor = Calc_Fact("QUS", QUS_, 0)

        ' The offset value is converted with CVal directly, without the error guard the other
        ' header reads use.
        STG = LineInput(reg_importfile)   'Outlet Offset Value
        QUS_ = Calc_Table_Get_Str(STG)
        Dim PULSE_TYPE As Single = CVal(QUS_)

        STG = LineInput(reg_importfile)   'Outlet Offset Type
        QUS_ = Calc_Table_Get_Str(STG)

        Dim OB_TYPE As Short
        Dim OPC_DELTA As Single
        ' The offset type decides how the value is applied. DECIMAL, % or PERCENT make OPC_DELTA a
        ' multiplier 1 − value × factor (OB_TYPE 0). PERCENT (ABS) makes it 1 − value × 0.01
        ' (OB_TYPE 2). Any other text is treated as a pressure unit, and the value becomes a
        ' pressure to subtract (OB_TYPE 1).
        Select Case UCase(QUS_)
            Case "DECIMAL", "%", "PERCENT"
                OB_TYPE = 0
                OPC_DELTA = 1 - (PULSE_TYPE * Calc_Fact("EUS", QUS_, 0))
            Case "PERCENT (ABS)"
                OB_TYPE = 2
                OPC_DELTA = 1 - (PULSE_TYPE * 0.01)
            Case Else
                'Pressure Offset On P2...
                OB_TYPE = 1
                OPC_DELTA = PULSE_TYPE * Calc_Fact("PUS", QUS_, 0)
        End Select

        ' The inlet limits only get PATM. The outlet limits are adjusted below according to the
        ' offset type.
        P1_MIN = P1_MIN + PATM
        P1_MAX = P1_MAX + PATM

        ' Types 0 and 2 scale the absolute outlet limits; type 1 subtracts OPC_DELTA. Example:
        ' a pressure offset of 2 in a unit whose factor is 1 lowers both limits by 2.
        If (OB_TYPE <> 1) Then
            P2_MIN = (P2_MIN + PATM) * OPC_DELTA
            P2_MAX = (P2_MAX + PATM) * OPC_DELTA
        Else
            P2_MIN = P2_MIN - OPC_DELTA + PATM
            P2_MAX = P2_MAX - OPC_DELTA + PATM
        End If

        'Read Name...
        STG = LineInput(reg_importfile)

        ' The flow rescale is the same as in GC.5.0, with no units on the base pressure or
        ' temperature.
        Dim PFACTOR2 As Single = PB1 / PB * TB / TB1 * (SG / MWT) ^ 0.5

        'Read Rows...
        Do While (Not EOF(reg_importfile))
            Input(reg_importfile, STG)

            Call Calc_Table_Get_Val_3(STG, GC_P1, GC_P2, GC_Q)

            If (GC_P1 = 0 And GC_P2 = 0 And GC_Q = 0) Then
                'Skip Blank Row...
            Else
                REC_CNT = REC_CNT + 1

                If (REC_CNT > CNT_TOT) Then
                    CNT_TOT = CNT_TOT + NUMDIM
                    ReDim Preserve T_P1(CNT_TOT)
                    ReDim Preserve T_P2(CNT_TOT)
                    ReDim Preserve T_Q(CNT_TOT)
                End If

                ' Rows get the same treatment as the limits: the inlet is absolute, and the outlet
                ' is absolute and then either scaled (types 0 and 2) or reduced by the offset.
                T_P1(REC_CNT) = (GC_P1 + PATM) * PFactor
                If (OB_TYPE <> 1) Then
                    T_P2(REC_CNT) = (GC_P2 + PATM) * PFactor * OPC_DELTA
                Else
                    T_P2(REC_CNT) = (GC_P2 + PATM) * PFactor - OPC_DELTA
                End If
                T_Q(REC_CNT) = GC_Q * QFactor * PFACTOR2
            End If
        Loop

        FileClose(reg_importfile)

    End Sub

    ''' <summary>
    ''' Works directly on Q without converting base conditions, with Double pressures and a strict
    ''' P2/P1 &lt; 0.5 choke test. Otherwise it follows Calc_Eq_Fisher's sine-law form.
    ''' </summary>
    Public Sub Calc_Eq_Fisher_OLD(ByRef CALC_VAR As String, ByRef REG_INDEX As Short, ByRef CG As Single, ByRef Q As Double, ByRef P1 As Double, ByRef P2 As Double, ByRef SG As Single, ByRef TF As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, ByRef MIN_DP As Single)

        Dim CV As Single 'Degrees...
        Dim Up_Stream_Critical_Found As Short
        Dim Critical_q_Found As Short
        Dim Q_Found As Short
        Dim P1_temp As Single
        Dim q_low As Single
        Dim q_step As Single
        Dim PD As Single
        Dim qs As Double
        Dim Q_MAX As Double
        Dim its As Short
        Dim its_s As Short
        Dim Xc As Single
        Dim Y As Single
        Dim zz As Single
        Dim SIN_ARG As Single
        Dim WAIT_FLAG As Short

        FLOW_MODE = 1
        Up_Stream_Critical_Found = 0
        Q_Found = 0

        Select Case STYLE
            Case 0
                CV = REG(REG_INDEX).P1_C
            Case 1
                CV = RLF(REG_INDEX).P1
            Case 2
                CV = REG(REG_INDEX).P1_F
        End Select

        Select Case CALC_VAR
            Case "CG"
                Xc = (P1 - P2) / P1
                If (P2 / P1 < 0.5) Then Up_Stream_Critical_Found = 1
                If (Up_Stream_Critical_Found <> 0) Then
                    CG = Q / P1 * ((520 / (SG * TF)) ^ -0.5)
                    FLOW_MODE = 2
                Else
                    CG = Q / (((520 / (SG * TF)) ^ 0.5) * P1 * Math.Sin(59.638 / CV * Xc ^ 0.5))
                End If
            Case "Q"
                Xc = (P1 - P2) / P1
                If (P2 / P1 < 0.5) Then Up_Stream_Critical_Found = 1
                Q = 0
                If (Up_Stream_Critical_Found <> 0) Then
                    Q = ((520 / (SG * TF)) ^ 0.5) * CG * P1
                    FLOW_MODE = 2
                Else
                    If (CV <> 0 And SG <> 0 And TF <> 0) Then
                        Q = ((520 / (SG * TF)) ^ 0.5) * CG * P1 * Math.Sin(59.638 / CV * Xc ^ 0.5)
                    End If
                End If
            Case "P1"
                ' zz is the inverse gravity-temperature factor. Zero flow or a zero factor gives
                ' P1 = P2.
                zz = (SG * TF / 520) ^ 0.5
                If (Q = 0 Or zz = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                P1 = Q * zz / CG
                If (P2 / P1 < 0.5) Then
                    FLOW_MODE = 2
                Else
                    'Step Through Pressure, Checking Q...
                    PD = P2 * 100
                    ' The inlet sweep runs from P2 to 100·P2, narrowing on overshoot as in the
                    ' Mooney search.
                    its = 0
                    q_low = P2
                    WAIT_FLAG = -1
                    Call Set_App_Wait(WAIT_FLAG)
                    Do
                        its = its + 1
                        q_step = (PD - q_low) / 10
                        ' A step below 0.00001 lowers the wait flag and returns with P1 at the
                        ' last trial.
                        If (q_step < 0.00001) Then
                            WAIT_FLAG = 0
                            Call Set_App_Wait(WAIT_FLAG)
                            Exit Sub
                        End If
                        Critical_q_Found = 2
                        For its_s = 0 To 10
                            P1_temp = q_low + its_s * q_step
                            P1 = P1_temp
                            Xc = (P1 - P2) / P1
                            If (Xc <= 0) Then Xc = 0.000001
                            'Get Flow Response...
                            Up_Stream_Critical_Found = 0
                            If (P2 / P1 < 0.5) Then Up_Stream_Critical_Found = 1
                            If (Up_Stream_Critical_Found <> 0) Then
                                qs = ((520 / (SG * TF)) ^ 0.5) * CG * P1
                                FLOW_MODE = 2
                            Else
                                qs = ((520 / (SG * TF)) ^ 0.5) * CG * P1 * Math.Sin(59.638 / CV * Xc ^ 0.5)
                            End If
                            'Compare Q...
                            If (Math.Abs(Q - qs) < Q_TOL) Then
                                'We Have Converged...
                                Q_Found = 1
                                Exit For
                            ElseIf ((Q - qs) < 0) Then
                                'Passed Q...
                                Critical_q_Found = 1
                                Exit For
                            End If
                        Next its_s
                        If (Q_Found <> 0) Then Exit Do
                        Select Case Critical_q_Found
                            Case 1
                                If (its < 100) Then
                                    q_low = P1_temp - q_step
                                    PD = P1_temp
                                    Continue Do
                                End If
                                FLOW_MODE = 3
                                P1 = P2
                                Exit Do
                            Case 2
                            Case Else
                                Exit Do
                        End Select
                        If (its >= 100) Then
                            FLOW_MODE = 3
                            P1 = P2
                            Exit Do
                        End If
                        PD = P1
                    Loop
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P1 = P2 + MIN_DP 'Limiting DP Gives P1...
                End If
                WAIT_FLAG = 0
                Call Set_App_Wait(WAIT_FLAG)
            Case "P2"
                Q_MAX = ((520 / (SG * TF)) ^ 0.5) * CG * P1
                If (Q > Q_MAX) Then
                    'Exceeds Max Q...
                    P2 = 0
                    FLOW_MODE = 4
                    Exit Sub
                End If
                SIN_ARG = Q * ((520 / (SG * TF)) ^ -0.5) / (CG * P1)
                Y = Arcsin(SIN_ARG)
                If (Y = 0 And Q > 0) Then
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                P2 = P1 * (1 - ((CV * Y / 59.638) ^ 2))
                'Check X >= 0.5 Limit...
                If (P2 / P1 < 0.5) Then
                    P2 = P1 * 0.5
                    FLOW_MODE = 2
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P2 = P1 - MIN_DP
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Table lookup that always reads the TABLE_C name and recognises revisions GC.5.0 and GC.6.0.
    ''' Results for P1 and P2 are clamped to at least half the inlet.
    ''' </summary>
    Public Sub Calc_Eq_Table_OLD(ByRef CALC_VAR As String, ByRef IDX As Short, ByRef CG As Single, ByRef Q As Double, ByRef P1 As Double, ByRef P2 As Double, ByRef PATM As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef TF As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short)

        Dim NUMREC As Integer
        Dim P1_C As Single
        Dim P1_MAX As Single
        Dim minp As Single
        Dim maxp As Single
        Dim j As Short
        Dim TBL_NAME As String
        Dim TBL_EXT As String = ""
        Dim reg_importfile As Short
        Dim BVER1 As String = ""
        Dim BVER_REV As String
        Dim P1_LO As Single
        Dim P2_LO As Single
        Dim Q_LO As Double
        Dim itest As Integer
        Dim P2_HI As Single
        Dim Q_HI As Double
        Dim jtest As Integer
        Dim SKIP_DUP As Short
        Dim EXACT_FOUND As Short
        Dim Q_INT As Double
        Dim ck As Short

        Dim T_P1(0) As Single
        Dim T_P2(0) As Single
        Dim T_Q(0) As Double

        FLOW_MODE = -1

        Select Case CALC_VAR
            Case "CG", "CV"
                CG = -1
                Exit Sub
            Case "P1"
                P1 = 0
                Exit Sub
            Case "P2"
                P2 = 0
            Case "Q"
                Q = 0
            Case Else
                FLOW_MODE = -12
                Exit Sub
        End Select
        ' The file name always comes from TABLE_C; only style 0 adds the ".rtb" extension.
        TBL_NAME = MakeStr(REG(IDX).TABLE_C)
        Select Case STYLE
            Case 0
                TBL_EXT = ".rtb"
        End Select

        TBL_NAME = PROP_PATH & TBL_NAME & TBL_EXT

        ck = 0
        If (File_Ck(TBL_NAME, ck) = 0) Then
            FLOW_MODE = -11 'No Table...
            Exit Sub
        End If

        reg_importfile = FreeFile()
        On Error Resume Next
        FileOpen(reg_importfile, TBL_NAME, OpenMode.Input)
        'Find The Valid Table Revision...
        Input(reg_importfile, BVER1)
        FileClose(reg_importfile)

        'Find The Version...
        BVER_REV = ""
        BVER_REV = Mid(BVER1, InStr(BVER1, Chr(9)) + 1)
        On Error GoTo 0

        ' GC.6.0 files are passed to the GC.5.1 reader here.
        Select Case BVER_REV
            Case "GC.5.0"
                Calc_Table_Read_Reg_GC50(TBL_NAME, PATM, SG, PB, TB, P1_C, P1_MAX, minp, maxp, T_P1, T_P2, T_Q, NUMREC)
            Case "GC.6.0"
                Calc_Table_Read_Reg_GC51(TBL_NAME, PATM, SG, PB, TB, P1_C, P1_MAX, minp, maxp, T_P1, T_P2, T_Q, NUMREC)
            Case Else
                'Don't Know...
                Exit Sub
        End Select

        Select Case CALC_VAR
            Case "P1"
                If (P2 < minp) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P2 > maxp) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
            Case "P2"
                If (P1 < P1_C) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P1 > P1_MAX) Then
                    FLOW_MODE = -10
                    Exit Sub
                End If
            Case "Q"
                If (P1 < P1_C) Then
                    MsgBox("A")
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P1 > P1_MAX) Then
                    MsgBox("B")
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P2 < minp) Then
                    MsgBox("C")
                    FLOW_MODE = -10
                    Exit Sub
                End If
                If (P2 > maxp) Then
                    MsgBox("D")
                    FLOW_MODE = -10
                    Exit Sub
                End If
        End Select

        ' P1 is found by interpolating on flow within outlet-pressure groups that bracket the
        ' target P2.
        Select Case CALC_VAR
            Case "P1"
                P2_LO = 0
                Q_LO = 0
                itest = 0
                SKIP_DUP = 0
                EXACT_FOUND = 0
                For j = 1 To NUMREC
                    If (SKIP_DUP = 0) Then
                        If (T_Q(j) = Q) Then
                            If (T_P2(j) = P2) Then
                                P1_LO = T_P1(j)
                                P2_LO = T_P2(j)
                                EXACT_FOUND = 1
                            ElseIf (T_P2(j) < P2) Then
                                P2_LO = T_P2(j)
                                P1_LO = T_P1(j)
                            End If
                        ElseIf (T_Q(j) > Q) Then
                            If (T_P2(j) <= P2) Then
                                If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                                P2_LO = T_P2(j)
                                P1_LO = FNCT_CALC.Calc_Interpolate(Q, T_Q(j - 1), T_Q(j), T_P1(j - 1), T_P1(j))
                                itest = j
                                SKIP_DUP = 1
                            End If
                        End If
                    Else
                        If (T_P2(j + 1) <> T_P2(j)) Then SKIP_DUP = 0
                    End If
                    If (T_Q(j) > Q) Then Exit For
                Next j
                If (EXACT_FOUND = 0) Then
                    P2_HI = 0
                    Q_HI = 0
                    jtest = 0
                    SKIP_DUP = 0
                    For j = 1 To NUMREC
                        If (SKIP_DUP = 0) Then
                            If (T_P1(j) = P1) Then
                                If (T_Q(j) >= Q) Then
                                    P2_HI = T_P2(j)
                                    Q_HI = T_Q(j)
                                End If
                            ElseIf (T_P1(j) > P1) Then
                                If (T_Q(j) >= Q) Then
                                    If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                                    Q_INT = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                                    If (Q_INT >= Q) Then
                                        P2_HI = T_P2(j)
                                        Q_HI = Q_INT
                                        jtest = j
                                        SKIP_DUP = 1
                                    End If
                                End If
                            End If
                        Else
                            If (T_P2(j + 1) <> T_P2(j)) Then SKIP_DUP = 0
                        End If
                    Next j
                End If
                Select Case EXACT_FOUND
                    Case 0
                        If (itest <> 0 And jtest <> 0) Then
                            P2 = FNCT_CALC.Calc_Interpolate(Q, Q_LO, Q_HI, P2_LO, P2_HI)
                        End If
                    Case 1
                        P2 = P2_LO
                End Select
                ' The outlet is kept at or above half the inlet.
                If (P2 < P1 * 0.5) Then
                    P2 = P1 * 0.5
                End If
            Case "P2"
                P2_LO = 0
                Q_LO = 0
                itest = 0
                SKIP_DUP = 0
                EXACT_FOUND = 0
                For j = 1 To NUMREC
                    If (SKIP_DUP = 0) Then
                        If (T_P1(j) = P1) Then
                            If (T_Q(j) = Q) Then
                                P2_LO = T_P2(j)
                                Q_LO = T_Q(j)
                                EXACT_FOUND = 1
                            ElseIf (T_Q(j) < Q) Then
                                P2_LO = T_P2(j)
                                Q_LO = T_Q(j)
                            End If
                        ElseIf (T_P1(j) > P1) Then
                            If (T_Q(j) <= Q) Then
                                If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                                Q_INT = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                                If (Q_INT <= Q) Then
                                    P2_LO = T_P2(j)
                                    Q_LO = Q_INT
                                    itest = j
                                    SKIP_DUP = 1
                                End If
                            End If
                        End If
                    Else
                        If (T_P2(j + 1) <> T_P2(j)) Then SKIP_DUP = 0
                    End If
                    If (T_Q(j) > Q) Then Exit For
                Next j
                If (EXACT_FOUND = 0) Then
                    P2_HI = 0
                    Q_HI = 0
                    jtest = 0
                    SKIP_DUP = 0
                    For j = 1 To NUMREC
                        If (SKIP_DUP = 0) Then
                            If (T_P1(j) = P1) Then
                                If (T_Q(j) >= Q) Then
                                    P2_HI = T_P2(j)
                                    Q_HI = T_Q(j)
                                End If
                            ElseIf (T_P1(j) > P1) Then
                                If (T_Q(j) >= Q) Then
                                    If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                                    Q_INT = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                                    If (Q_INT >= Q) Then
                                        P2_HI = T_P2(j)
                                        Q_HI = Q_INT
                                        jtest = j
                                        SKIP_DUP = 1
                                    End If
                                End If
                            End If
                        Else
                            If (T_P2(j + 1) <> T_P2(j)) Then SKIP_DUP = 0
                        End If
                    Next j
                End If
                Select Case EXACT_FOUND
                    Case 0
                        If (itest <> 0 And jtest <> 0) Then
                            P2 = FNCT_CALC.Calc_Interpolate(Q, Q_LO, Q_HI, P2_LO, P2_HI)
                        End If
                    Case 1
                        P2 = P2_LO
                End Select
                If (P2 < P1 * 0.5) Then
                    P2 = P1 * 0.5
                End If
            Case "Q"
                P2_LO = 0
                Q_LO = 0
                itest = 0
                SKIP_DUP = 0
                EXACT_FOUND = 0
                For j = 1 To NUMREC
                    If (T_P1(j) = P1) Then 'Found P1...
                        If (T_P2(j) = P2) Then
                            P2_LO = T_P2(j)
                            Q_LO = T_Q(j)
                            EXACT_FOUND = 1
                            itest = j
                            SKIP_DUP = 1
                            Exit For
                        End If
                        If (T_P2(j) < P2) Then
                            P2_LO = T_P2(j)
                            Q_LO = T_Q(j)
                            itest = j
                            SKIP_DUP = 1
                        End If
                    ElseIf (T_P1(j) > P1) Then 'Exceeds P1...
                        If (T_P2(j) <= P2) Then
                            If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                            P2_LO = T_P2(j)
                            Q_LO = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                            itest = j
                            SKIP_DUP = 1
                        End If
                    End If
                Next j
                MsgBox(Str(itest) & Str(EXACT_FOUND) & Str(Q_LO) & Str(P2_LO))
                If (itest = 0 And EXACT_FOUND = 0) Then
                    FLOW_MODE = -10 'Point Not In Table...
                    Exit Sub
                End If
                If (EXACT_FOUND = 0) Then
                    P2_HI = 0
                    Q_HI = 0
                    jtest = 0
                    SKIP_DUP = 0
                    For j = 1 To NUMREC
                        If (T_P1(j) = P1) Then
                            If (T_P2(j) > P2) Then
                                P2_HI = T_P2(j)
                                Q_HI = T_Q(j)
                                jtest = j
                                SKIP_DUP = 1
                            End If
                        ElseIf (T_P1(j) > P1) Then
                            If (T_P2(j) >= P2) Then
                                If (T_P2(j - 1) <> T_P2(j)) Then Exit For
                                P2_HI = T_P2(j)
                                Q_HI = FNCT_CALC.Calc_Interpolate(P1, T_P1(j - 1), T_P1(j), T_Q(j - 1), T_Q(j))
                                jtest = j
                                SKIP_DUP = 1
                            End If
                        End If
                    Next j
                End If
                MsgBox(Str(jtest) & Str(EXACT_FOUND) & Str(Q_HI) & Str(P2_HI))
                If (jtest = 0 And EXACT_FOUND = 0) Then
                    FLOW_MODE = -10 'Point Not In Table...
                    Exit Sub
                End If
                Select Case EXACT_FOUND
                    Case 0
                        If (itest <> 0 And jtest <> 0) Then
                            Q = FNCT_CALC.Calc_Interpolate(P2, P2_LO, P2_HI, Q_LO, Q_HI)
                        End If
                    Case 1
                        Q = Q_LO
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Solves with Q = C_FACT·CV·P1·(X − 0.148·X³), where C_FACT = 832.9·K/√(SG·TF·ZF) and X =
    ''' (1.63/K)·√x is capped at 1.5. K is the regulator's P1 field for style 0 or 2. CV and Q are
    ''' closed-form; P1 and P2 come from stepping searches.
    ''' </summary>
    Public Sub Calc_Eq_Mokveld(ByRef CALC_VAR As String, ByRef REG_INDEX As Short, ByRef CV As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef ZF As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, ByRef MIN_DP As Single)

        Dim K_FACT As Single
        Dim C_FACT As Single
        Dim X_FACT As Single
        Dim DP As Single
        Dim its As Short
        Dim its_s As Short
        Dim LIMIT_DONE As Short
        Dim Q_FOUND As Short
        Dim P_STEP As Single
        Dim P_LOW As Single
        Dim P_HIGH As Single
        Dim P_ITS As Single
        Dim Q_ITS As Double
        Dim PAIR As Single
        Dim QCSH As Double
        Dim WAIT_FLAG As Short

        ' FLOW_MODE starts at 0 here, not 1, and this routine never sets 2; only a failed search
        ' sets 3.
        FLOW_MODE = 0
        Q_FOUND = 0

        ' Flow is referenced through PAIR with 518.67 and 14.69.
        PAIR = TB / 518.67 * 14.69 / PB
        QCSH = Q / PAIR
        ' ZF is ByRef, so the caller's compressibility is overwritten with 1 before it enters
        ' C_FACT.
        ZF = 1

        ' Style 1 sets no K, leaving it 0. Calc_Reg's load-up branch does not dispatch to this
        ' routine.
        Select Case STYLE
            Case 0
                K_FACT = REG(REG_INDEX).P1_C
            Case 2
                K_FACT = REG(REG_INDEX).P1_F
        End Select

        ' Example: K 1, SG 0.6, TF 520 give C_FACT = 832.9/√312 ≈ 47.15.
        C_FACT = 832.9 * K_FACT / (SG * TF * ZF) ^ 0.5

        Select Case CALC_VAR
            Case "CG"
                ' X is capped at 1.5, where X − 0.148·X³ peaks: its derivative 1 − 0.444·X² is
                ' zero at X ≈ 1.5007. The flow term therefore tops out at 1.5 − 0.4995 = 1.0005
                ' and never falls as the drop grows.
                X_FACT = 1.63 / K_FACT * ((P1 - P2) / P1) ^ 0.5
                If (X_FACT > 1.5) Then X_FACT = 1.5
                ' The flow term is positive for any X from just above 0 to 1.5, so dividing by it
                ' is defined once there is a drop.
                CV = QCSH / (C_FACT * P1 * (X_FACT - 0.148 * X_FACT ^ 3))
            Case "Q"
                X_FACT = 1.63 / K_FACT * ((P1 - P2) / P1) ^ 0.5
                If (X_FACT > 1.5) Then X_FACT = 1.5
                QCSH = C_FACT * P1 * (X_FACT - 0.148 * X_FACT ^ 3) * CV
                Q = QCSH * PAIR
            Case "P1"
                'Step Through Pressure, Checking Q...
                its = 0
                ' The inlet sweep runs from P2 to 1000·P2 in tenths. Overshoot narrows the range
                ' to the step ending at the passing trial, and 100 sweeps without a match give
                ' FLOW_MODE 3 and P1 = P2.
                P_HIGH = P2 * 1000
                P_LOW = P2
                WAIT_FLAG = -1
                Call Set_App_Wait(WAIT_FLAG)
                Do
                    its = its + 1
                    P_STEP = (P_HIGH - P_LOW) / 10
                    If (P_STEP < 0.00001) Then Exit Do
                    LIMIT_DONE = 2
                    For its_s = 0 To 10
                        P_ITS = P_LOW + its_s * P_STEP
                        P1 = P_ITS
                        DP = P1 - P2
                        If (DP < 0) Then DP = 0
                        X_FACT = 1.63 / K_FACT * (DP / P1) ^ 0.5
                        If (X_FACT > 1.5) Then X_FACT = 1.5
                        Q_ITS = C_FACT * P1 * (X_FACT - 0.148 * X_FACT ^ 3) * CV
                        If (Math.Abs(QCSH - Q_ITS) < Q_TOL) Then
                            Q_FOUND = 1
                            Exit For
                        ElseIf ((QCSH - Q_ITS) < 0) Then
                            LIMIT_DONE = 1
                            Exit For
                        End If
                    Next its_s
                    If (Q_FOUND <> 0) Then Exit Do
                    ' A sweep with no overshoot leaves the range as it was and repeats until the
                    ' sweep limit.
                    Select Case LIMIT_DONE
                        Case 1
                            If (its < 100) Then
                                P_LOW = P_ITS - P_STEP
                                P_HIGH = P_ITS
                                Continue Do
                            End If
                            FLOW_MODE = 3
                            P1 = P2
                            Exit Do
                        Case 2
                        Case Else
                            Exit Do
                    End Select
                    If (its >= 100) Then
                        FLOW_MODE = 3
                        P1 = P2
                        Exit Do
                    End If
                    P_HIGH = P1
                Loop
                If (P1 - P2 < MIN_DP) Then P1 = P2 + MIN_DP
                WAIT_FLAG = 0
                Call Set_App_Wait(WAIT_FLAG)
            Case "P2"
                'Step Down Through Pressure, Checking Q...
                its = 0
                ' The outlet is swept downward from P1 to 0. Lowering P2 raises the drop and the
                ' flow, so the first trial above the target marks the crossing.
                P_HIGH = P1
                P_LOW = 0
                WAIT_FLAG = -1
                Call Set_App_Wait(WAIT_FLAG)
                Do
                    its = its + 1
                    P_STEP = (P_HIGH - P_LOW) / 10
                    If (P_STEP < 0.00001) Then
                        WAIT_FLAG = 0
                        Call Set_App_Wait(WAIT_FLAG)
                        Exit Sub
                    End If
                    LIMIT_DONE = 2
                    For its_s = 0 To 10
                        ' Trials step down from the top of the range, so an overshoot narrows to
                        ' the interval between the passing trial and one step above it.
                        P_ITS = P_HIGH - its_s * P_STEP
                        P2 = P_ITS
                        DP = P1 - P2
                        If (DP < 0) Then DP = 0
                        X_FACT = 1.63 / K_FACT * (DP / P1) ^ 0.5
                        If (X_FACT > 1.5) Then X_FACT = 1.5
                        Q_ITS = C_FACT * P1 * (X_FACT - 0.148 * X_FACT ^ 3) * CV
                        If (Math.Abs(QCSH - Q_ITS) < Q_TOL) Then
                            Q_FOUND = 1
                            Exit For
                        ElseIf ((QCSH - Q_ITS) < 0) Then
                            LIMIT_DONE = 1
                            Exit For
                        End If
                    Next its_s
                    If (Q_FOUND <> 0) Then Exit Do
                    ' A step below 0.00001 returns from inside the loop with P2 at the last trial,
                    ' after lowering the wait flag.
                    Select Case LIMIT_DONE
                        Case 1
                            If (its < 100) Then
                                P_LOW = P_ITS
                                P_HIGH = P_ITS + P_STEP
                                Continue Do
                            End If
                            FLOW_MODE = 3
                            P2 = P1
                            Exit Do
                        Case 2
                        Case Else
                            Exit Do
                    End Select
                    If (its >= 100) Then
                        FLOW_MODE = 3
                        P2 = P1
                        Exit Do
                    End If
                    P_LOW = P2
                Loop
                If (P1 - P2 < MIN_DP) Then P2 = P1 - MIN_DP
                WAIT_FLAG = 0
                Call Set_App_Wait(WAIT_FLAG)
        End Select

    End Sub

    ''' <summary>
    ''' Identical to Calc_Eq_Rockwell except that flow is referenced through PAIR with 14.7 rather
    ''' than 14.65.
    ''' </summary>
    Public Sub Calc_Eq_Itron(ByRef CALC_VAR As String, ByRef K As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef MIN_DP As Single)

        Dim DUM As Double
        Dim DELP As Single
        Dim KF As Single
        Dim PAIR As Single
        Dim QCSH As Double

        FLOW_MODE = 1
        ' KF = √(0.6/SG) makes the gravity correction 1 at SG 0.6.
        KF = (0.6 / SG) ^ 0.5
        PAIR = TB / 520 * 14.7 / PB
        QCSH = Q / PAIR

        Select Case CALC_VAR
            Case "CG" 'Q, P1, P2 Known...
                If (P1 / P2 < 1.894) Then
                    K = QCSH / (KF * ((P2 * (P1 - P2)) ^ 0.5))
                Else
                    'Choked...
                    K = (QCSH * 2) / (KF * P1)
                    FLOW_MODE = 2
                End If
            Case "Q" 'CG, P1, P2 Known...
                If (P1 / P2 < 1.894) Then
                    QCSH = K * KF * ((P2 * (P1 - P2)) ^ 0.5)
                Else
                    'Choked...
                    QCSH = K * KF * 0.5 * (P1)
                    FLOW_MODE = 2
                End If
                Q = QCSH * PAIR
            Case "P1" 'CG, Q, P2 Known...
                If (QCSH = 0) Then
                    P1 = P2
                Else
                    P1 = ((P2 * P2) + ((QCSH ^ 2) / ((K ^ 2) * (KF ^ 2)))) / P2
                    If (P1 / P2 >= 1.894) Then
                        'Choked...
                        P1 = (QCSH * 2) / (K * KF)
                        FLOW_MODE = 2
                    End If
                    If ((P1 - P2) < MIN_DP) Then
                        P1 = P2 + MIN_DP
                    End If
                End If
            Case "P2" 'CG, Q, P1 Known...
                If (QCSH = 0) Then
                    P2 = P1
                Else
                    P2 = 0
                    DUM = K * KF * 0.5 * P1
                    If (QCSH > DUM) Then
                        FLOW_MODE = 3
                    Else
                        DELP = (P1 * P1) - ((4 * SG * (QCSH ^ 2)) / (0.6 * (K ^ 2)))
                        If (DELP > 0) Then
                            P2 = (P1 + (DELP ^ 0.5)) * 0.5
                            If (P1 / P2 >= 1.894) Then
                                P2 = (P1 / 1.894)
                                FLOW_MODE = 2
                            End If
                        End If
                        If ((P1 - P2) < MIN_DP) Then
                            P2 = P1 - MIN_DP
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sine-law equation like Calc_Eq_PietroFiorentini, with constant 22.772, flow referenced to
    ''' 518.67 and 14.696, choke at x ≥ 0.5 and Double pressures.
    ''' </summary>
    Public Sub Calc_Eq_Donkin(ByRef CALC_VAR As String, ByRef REG_INDEX As Short, ByRef CG As Single, ByRef Q As Double, ByRef P1 As Double, ByRef P2 As Double, ByRef SG As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef FLOW_MODE As Short, ByRef STYLE As Short, ByRef MIN_DP As Single)

        Dim CV As Single
        Dim Up_Stream_Critical_Found As Short
        Dim Critical_q_Found As Short
        Dim Q_Found As Short
        Dim P1_temp As Single
        Dim P_Low As Single
        Dim Q_Step As Single
        Dim PSD As Single
        Dim qs As Double
        Dim Q_MAX As Double
        Dim its As Short
        Dim its_s As Short
        Dim PAIR As Single
        Dim QCSH As Double
        Dim Xc As Single
        Dim Y As Single
        Dim SIN_ARG As Single
        Dim WAIT_FLAG As Short

        FLOW_MODE = 1
        Up_Stream_Critical_Found = 0
        Q_Found = 0

        If (STYLE = 0) Then
            CV = REG(REG_INDEX).P1_C
        Else
            CV = REG(REG_INDEX).P1_F
        End If

        ' The stored angle is in degrees and Math.Sin needs radians.
        CV = CV * 3.141592654 / 180 'Convert To Radians...

        ' This base differs from the PietroFiorentini routine's 519 and 14.692, so the two give
        ' slightly different PAIR values for the same caller base.
        PAIR = TB / 518.67 * 14.696 / PB
        QCSH = Q / PAIR

        Select Case CALC_VAR
            Case "CG"
                Xc = (P1 - P2) / P1
                ' x ≥ 0.5 is the same condition as P1 ≥ 2·P2 in the PietroFiorentini routine.
                If (Xc >= 0.5) Then Up_Stream_Critical_Found = 1
                If (Up_Stream_Critical_Found <> 0) Then
                    CG = QCSH / (22.772 * (SG * TF) ^ -0.5 * P1)
                    FLOW_MODE = 2
                Else
                    CG = QCSH / (22.772 * (SG * TF) ^ -0.5 * P1 * Math.Sin(CV * (Xc ^ 0.5)))
                End If
            Case "Q"
                Xc = (P1 - P2) / P1
                If (Xc >= 0.5) Then Up_Stream_Critical_Found = 1
                If (Up_Stream_Critical_Found <> 0) Then
                    QCSH = 22.772 * (SG * TF) ^ -0.5 * CG * P1
                    FLOW_MODE = 2
                Else
                    QCSH = 22.772 * (SG * TF) ^ -0.5 * CG * P1 * Math.Sin(CV * (Xc ^ 0.5))
                End If
                Q = QCSH * PAIR
            Case "P1"
                If (QCSH = 0) Then
                    P1 = P2
                    Exit Sub
                End If
                P1 = QCSH * (SG * TF) ^ 0.5 / (22.772 * CG)
                If (Xc >= 0.5) Then
                    FLOW_MODE = 2
                Else
                    'Step Through Pressure, Checking Q...
                    PSD = P2 * 100
                    its = 0
                    P_Low = P2
                    WAIT_FLAG = -1
                    Call Set_App_Wait(WAIT_FLAG)
                    Do
                        its = its + 1
                        Q_Step = (PSD - P_Low) / 10
                        If (Q_Step < 0.00001) Then Exit Do
                        Critical_q_Found = 2
                        For its_s = 0 To 10
                            P1_temp = P_Low + its_s * Q_Step
                            P1 = P1_temp
                            Xc = (P1 - P2) / P1
                            If (Xc <= 0) Then Xc = 0.000001
                            'Get Flow Response...
                            Up_Stream_Critical_Found = 0
                            If (Xc >= 0.5) Then Up_Stream_Critical_Found = 1
                            If (Up_Stream_Critical_Found <> 0) Then
                                qs = 22.772 * (SG * TF) ^ -0.5 * CG * P1
                                FLOW_MODE = 2
                            Else
                                qs = 22.772 * (SG * TF) ^ -0.5 * CG * P1 * Math.Sin(CV * (Xc ^ 0.5))
                            End If
                            'Compare Q...
                            If (Math.Abs(QCSH - qs) < Q_TOL) Then
                                Q_Found = 1
                                Exit For
                            ElseIf ((QCSH - qs) < 0) Then
                                Critical_q_Found = 1
                                Exit For
                            End If
                        Next its_s
                        If (Q_Found <> 0) Then Exit Do
                        Select Case Critical_q_Found
                            Case 1
                                If (its < 100) Then
                                    P_Low = P1_temp - Q_Step
                                    PSD = P1_temp
                                    Continue Do
                                End If
                                FLOW_MODE = 3
                                P1 = P2
                                Exit Do
                            Case 2
                            Case Else
                                Exit Do
                        End Select
                        If (its >= 100) Then
                            FLOW_MODE = 3
                            P1 = P2
                            Exit Do
                        End If
                        PSD = P1
                    Loop
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P1 = P2 + MIN_DP
                End If
                WAIT_FLAG = 0
                Call Set_App_Wait(WAIT_FLAG)
            Case "P2"
                Q_MAX = 22.772 * (SG * TF) ^ -0.5 * CG * P1
                If (QCSH > Q_MAX) Then
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                SIN_ARG = QCSH * (SG * TF) ^ 0.5 / (22.772 * CG * P1)
                Y = Arcsin(SIN_ARG)
                If (Y = 0 And QCSH > 0) Then
                    P2 = 0
                    FLOW_MODE = 3
                    Exit Sub
                End If
                ' Inverting the sine gives P2 = P1·(1 − (Y/CV)²), followed by the choke clamp at
                ' P1/2 and the minimum-drop rule.
                P2 = P1 * (1 - ((Y / CV) ^ 2))
                If (Xc >= 0.5) Then
                    P2 = P1 * 0.5
                    FLOW_MODE = 2
                End If
                If ((P1 - P2) < MIN_DP) Then
                    P2 = P1 - MIN_DP
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Reads a GC.6.0 table. Unlike the earlier revisions, the header carries an atmospheric
    ''' pressure with its own unit, and the base pressure and temperature each come with a unit. All
    ''' of them are converted before use. The outlet offset lines follow the flow unit, as in
    ''' GC.5.1.
    ''' </summary>
    Public Sub Calc_Table_Read_Reg_GC60(ByRef TBL_NAME As String, ByVal PATM As Single, ByRef SG As Single, ByRef PB As Single, ByRef TB As Single, ByRef P1_MIN As Single, ByRef P1_MAX As Single, ByRef P2_MIN As Single, ByRef P2_MAX As Single, ByRef T_P1() As Single, ByRef T_P2() As Single, ByRef T_Q() As Double, ByRef REC_CNT As Integer)

        Dim reg_importfile As Short
        Dim STG As String = ""
        Dim NUMDIM As Integer
        Dim CNT_TOT As Integer

        'Variables To Size...
        Dim PFactor As Single
        Dim QFactor As Single
        Dim GC_P1 As Single
        Dim GC_P2 As Single
        Dim GC_Q As Double
        Dim PUS_ As String = ""
        Dim QUS_ As String = ""
        Dim PBUS_ As String = ""
        Dim TUS_ As String = ""
        Dim OBUS_ As String = ""
        Dim PATMUS_ As String = ""
        Dim MWT As Single
        Dim PB1 As Single
        Dim TB1 As Single
        Dim PFACTOR2 As Single
        Dim OPC_DELTA As Single
        Dim OB_TYPE As Short

        NUMDIM = 100
        CNT_TOT = NUMDIM
        ReDim T_P1(CNT_TOT)
        ReDim T_P2(CNT_TOT)
        ReDim T_Q(CNT_TOT)

        reg_importfile = FreeFile()
        FileOpen(reg_importfile, TBL_NAME, OpenMode.Input)

        'Find The Valid Table Revision...
        Input(reg_importfile, STG)

        STG = LineInput(reg_importfile)   'Blank ID
        STG = LineInput(reg_importfile)   'Blank Data...
        STG = LineInput(reg_importfile)   'Molecular Weight...
        MWT = Calc_Table_Get_Val_1(STG)

        ' PATM comes from the file, converted by Calc_Fact for its stated unit, instead of the
        ' fixed 14.73.
        STG = LineInput(reg_importfile)   'Atmospheric Pressure
        PATM = Calc_Table_Get_Val_1(STG)
        STG = LineInput(reg_importfile)   'Atmospheric Pressure UOM
        PATMUS_ = Calc_Table_Get_Str(STG)
        PATM = PATM * Calc_Fact("PUS", PATMUS_, 0)

        STG = LineInput(reg_importfile)   'P@Std Condition
        PB1 = Calc_Table_Get_Val_1(STG)
        STG = LineInput(reg_importfile)   'P@Std Condition UOM
        PBUS_ = Calc_Table_Get_Str(STG)
        PB1 = PB1 * Calc_Fact("PUS", PBUS_, 0)

        STG = LineInput(reg_importfile)   'T@Std Condition
        TB1 = Calc_Table_Get_Val_1(STG)
        STG = LineInput(reg_importfile)   'T@Std Condition UOM
        TUS_ = Calc_Table_Get_Str(STG)
        ' Calc_T converts the table's base temperature to degrees R, the scale the caller's TB is
        ' compared against in PFACTOR2.
        TB1 = Calc_T(TUS_, "R", TB1)

        STG = LineInput(reg_importfile)   'P1 Min
        P1_MIN = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P1 Max
        P1_MAX = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P2 Min
        P2_MIN = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P2 Max
        P2_MAX = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P UOM
        PUS_ = Calc_Table_Get_Str(STG)
        PFactor = Calc_Fact("PUS", PUS_, 0)

        ' The limits are converted to the caller's pressure unit first; atmospheric pressure is
        ' added afterwards.
        P1_MIN = P1_MIN * PFactor
        P1_MAX = P1_MAX * PFactor
        P2_MIN = P2_MIN * PFactor
        P2_MAX = P2_MAX * PFactor

        ' For an absolute pressure unit the file's atmospheric value is discarded, so no pressure
        ' gets it added.
        If (Pus_Is_Abs(PUS_) <> 0) Then PATM = 0

        STG = LineInput(reg_importfile)   'Q UOM
        QUS_ = Calc_Table_Get_Str(STG)
        QFactor = Calc_Fact("QUS", QUS_, 0)

        STG = LineInput(reg_importfile)   'Outlet Offset Value
        QUS_ = Calc_Table_Get_Str(STG)
        OPC_DELTA = CVal(QUS_)

        STG = LineInput(reg_importfile)   'Outlet Offset Type
        OBUS_ = Calc_Table_Get_Str(STG)

        ' Offset types are as in GC.5.1: type 0 a decimal or percent multiplier, type 2 an
        ' absolute-percent multiplier, type 1 a pressure to subtract.
        Select Case UCase(OBUS_)
            Case "DECIMAL", "%", "PERCENT"
                OB_TYPE = 0
                OPC_DELTA = 1 - (OPC_DELTA * Calc_Fact("EUS", OBUS_, 0))
            Case "PERCENT (ABS)"
                OB_TYPE = 2
                OPC_DELTA = 1 - (OPC_DELTA * 0.01)
            Case Else
                'Pressure Offset On P2...
                OB_TYPE = 1
                OPC_DELTA = OPC_DELTA * Calc_Fact("PUS", OBUS_, 0)
        End Select

        P1_MIN = P1_MIN + PATM
        P1_MAX = P1_MAX + PATM

        ' Type 0 scales the gauge part and then adds PATM. Type 2 scales the absolute value. Type
        ' 1 subtracts the offset from the absolute value. Example: a 0.98 multiplier on a gauge
        ' limit of 50 with PATM 14.7 gives 63.7 for type 0 and 63.41 for type 2.
        Select Case OB_TYPE
            Case 0
                P2_MIN = P2_MIN * OPC_DELTA + PATM
                P2_MAX = P2_MAX * OPC_DELTA + PATM
            Case 2
                P2_MIN = (P2_MIN + PATM) * OPC_DELTA
                P2_MAX = (P2_MAX + PATM) * OPC_DELTA
            Case Else
                P2_MIN = P2_MIN - OPC_DELTA + PATM
                P2_MAX = P2_MAX - OPC_DELTA + PATM
        End Select

        'Read Name...
        STG = LineInput(reg_importfile)

        ' The flow rescale uses the unit-converted PB1 and TB1, so table and caller bases are
        ' compared in the same units.
        PFACTOR2 = PB1 / PB * TB / TB1 * (SG / MWT) ^ 0.5

        'Read Rows...
        Do While (Not EOF(reg_importfile))
            Input(reg_importfile, STG)

            Call Calc_Table_Get_Val_3(STG, GC_P1, GC_P2, GC_Q)

            If (GC_P1 = 0 And GC_P2 = 0 And GC_Q = 0) Then
                'Skip Blank Row...
            Else
                REC_CNT = REC_CNT + 1

                If (REC_CNT > CNT_TOT) Then
                    CNT_TOT = CNT_TOT + NUMDIM
                    ReDim Preserve T_P1(CNT_TOT)
                    ReDim Preserve T_P2(CNT_TOT)
                    ReDim Preserve T_Q(CNT_TOT)
                End If

                ' The inlet is converted to the caller's unit before PATM is added, so PATM must
                ' already be in that unit; the header conversion above gives it that.
                T_P1(REC_CNT) = GC_P1 * PFactor + PATM
                ' Rows get the same three offset treatments as the outlet limits.
                Select Case OB_TYPE
                    Case 0
                        T_P2(REC_CNT) = GC_P2 * PFactor * OPC_DELTA + PATM
                    Case 2
                        T_P2(REC_CNT) = (GC_P2 * PFactor + PATM) * OPC_DELTA
                    Case Else
                        T_P2(REC_CNT) = GC_P2 * PFactor + PATM - OPC_DELTA
                End Select
                T_Q(REC_CNT) = GC_Q * QFactor * PFACTOR2
            End If
        Loop

        FileClose(reg_importfile)

    End Sub

    ''' <summary>
    ''' Reads a GC.5.2 table. The layout is GC.6.0's without the atmospheric-pressure lines. PATM is
    ''' fixed at 0 for an absolute unit and 14.73 otherwise, and is added after unit conversion, as
    ''' in GC.6.0.
    ''' </summary>
    Public Sub Calc_Table_Read_Reg_GC52(ByRef TBL_NAME As String, ByVal PATM As Single, ByRef SG As Single, ByRef PB As Single, ByRef TB As Single, ByRef P1_MIN As Single, ByRef P1_MAX As Single, ByRef P2_MIN As Single, ByRef P2_MAX As Single, ByRef T_P1() As Single, ByRef T_P2() As Single, ByRef T_Q() As Double, ByRef REC_CNT As Integer)

        Dim reg_importfile As Short
        Dim STG As String = ""
        Dim NUMDIM As Integer
        Dim CNT_TOT As Integer

        'Variables To Size...
        Dim PFactor As Single
        Dim QFactor As Single
        Dim GC_P1 As Single
        Dim GC_P2 As Single
        Dim GC_Q As Double
        Dim PUS_ As String = ""
        Dim QUS_ As String = ""
        Dim PBUS_ As String = ""
        Dim TUS_ As String = ""
        Dim OBUS_ As String = ""
        Dim MWT As Single
        Dim PB1 As Single
        Dim TB1 As Single
        Dim PFACTOR2 As Single
        Dim OPC_DELTA As Single
        Dim OB_TYPE As Short

        NUMDIM = 100
        CNT_TOT = NUMDIM
        ReDim T_P1(CNT_TOT)
        ReDim T_P2(CNT_TOT)
        ReDim T_Q(CNT_TOT)

        reg_importfile = FreeFile()
        FileOpen(reg_importfile, TBL_NAME, OpenMode.Input)

        'Find The Valid Table Revision...
        Input(reg_importfile, STG)

        STG = LineInput(reg_importfile)   'Blank ID
        STG = LineInput(reg_importfile)   'Blank Data...
        STG = LineInput(reg_importfile)   'Molecular Weight...
        MWT = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P@Std Condition
        PB1 = Calc_Table_Get_Val_1(STG)
        STG = LineInput(reg_importfile)   'P@Std Condition UOM
        PBUS_ = Calc_Table_Get_Str(STG)
        PB1 = PB1 * Calc_Fact("PUS", PBUS_, 0)

        STG = LineInput(reg_importfile)   'T@Std Condition
        TB1 = Calc_Table_Get_Val_1(STG)
        STG = LineInput(reg_importfile)   'T@Std Condition UOM
        TUS_ = Calc_Table_Get_Str(STG)
        TB1 = Calc_T(TUS_, "R", TB1)

        STG = LineInput(reg_importfile)   'P1 Min
        P1_MIN = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P1 Max
        P1_MAX = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P2 Min
        P2_MIN = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P2 Max
        P2_MAX = Calc_Table_Get_Val_1(STG)

        STG = LineInput(reg_importfile)   'P UOM
        PUS_ = Calc_Table_Get_Str(STG)
        PFactor = Calc_Fact("PUS", PUS_, 0)

        P1_MIN = P1_MIN * PFactor
        P1_MAX = P1_MAX * PFactor
        P2_MIN = P2_MIN * PFactor
        P2_MAX = P2_MAX * PFactor

        ' Here 14.73 is added after the pressure-unit conversion, whereas GC.5.0 and GC.5.1 add it
        ' before converting.
        If (Pus_Is_Abs(PUS_) <> 0) Then
            'Original Data Is Absolute...
            PATM = 0
        Else
            'Original Data Is Psig...
            PATM = 14.73
        End If

        STG = LineInput(reg_importfile)   'Q UOM
        QUS_ = Calc_Table_Get_Str(STG)
        QFactor = Calc_Fact("QUS", QUS_, 0)

        STG = LineInput(reg_importfile)   'Outlet Offset Value
        QUS_ = Calc_Table_Get_Str(STG)
        OPC_DELTA = CVal(QUS_)

        STG = LineInput(reg_importfile)   'Outlet Offset Type
        OBUS_ = Calc_Table_Get_Str(STG)

        Select Case UCase(OBUS_)
            Case "DECIMAL", "%", "PERCENT"
                OB_TYPE = 0
                OPC_DELTA = 1 - (OPC_DELTA * Calc_Fact("EUS", OBUS_, 0))
            Case "PERCENT (ABS)"
                OB_TYPE = 2
                OPC_DELTA = 1 - (OPC_DELTA * 0.01)
            Case Else
                'Pressure Offset On P2...
                OB_TYPE = 1
                OPC_DELTA = OPC_DELTA * Calc_Fact("PUS", OBUS_, 0)
        End Select

        P1_MIN = P1_MIN + PATM
        P1_MAX = P1_MAX + PATM

        ' The outlet limits use the same three offset treatments as GC.6.0.
        Select Case OB_TYPE
            Case 0
                P2_MIN = P2_MIN * OPC_DELTA + PATM
                P2_MAX = P2_MAX * OPC_DELTA + PATM
            Case 2
                P2_MIN = (P2_MIN + PATM) * OPC_DELTA
                P2_MAX = (P2_MAX + PATM) * OPC_DELTA
            Case Else
                P2_MIN = P2_MIN - OPC_DELTA + PATM
                P2_MAX = P2_MAX - OPC_DELTA + PATM
        End Select

        'Read Name...
        STG = LineInput(reg_importfile)

        PFACTOR2 = PB1 / PB * TB / TB1 * (SG / MWT) ^ 0.5

        'Read Rows...
        Do While (Not EOF(reg_importfile))
            Input(reg_importfile, STG)

            Call Calc_Table_Get_Val_3(STG, GC_P1, GC_P2, GC_Q)

            If (GC_P1 = 0 And GC_P2 = 0 And GC_Q = 0) Then
                'Skip Blank Row...
            Else
                REC_CNT = REC_CNT + 1

                If (REC_CNT > CNT_TOT) Then
                    CNT_TOT = CNT_TOT + NUMDIM
                    ReDim Preserve T_P1(CNT_TOT)
                    ReDim Preserve T_P2(CNT_TOT)
                    ReDim Preserve T_Q(CNT_TOT)
                End If

                ' Inlet pressures are converted and made absolute, and outlets follow the offset
                ' type chosen in the header.
                T_P1(REC_CNT) = GC_P1 * PFactor + PATM
                Select Case OB_TYPE
                    Case 0
                        T_P2(REC_CNT) = GC_P2 * PFactor * OPC_DELTA + PATM
                    Case 2
                        T_P2(REC_CNT) = (GC_P2 * PFactor + PATM) * OPC_DELTA
                    Case Else
                        T_P2(REC_CNT) = GC_P2 * PFactor + PATM - OPC_DELTA
                End Select
                T_Q(REC_CNT) = GC_Q * QFactor * PFACTOR2
            End If
        Loop

        FileClose(reg_importfile)

    End Sub

End Module
