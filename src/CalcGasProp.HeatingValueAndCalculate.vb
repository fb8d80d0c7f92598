Partial Friend Class CalcGasProp
    Inherits System.Windows.Forms.Form
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    ''' <summary>
    ''' Sums, over the mole fractions in PP, each slot's table value adjusted from 25 degrees to a
    ''' temperature derived from TB, then scales the molar total by PB and TB; PP must hold at least
    ''' 24 entries in the order Calculate fills CVALUE, and PB and TB are only read, never changed.
    ''' </summary>
    Private Function Calc_AGA_8_HV(ByRef PB As Single, ByRef TB As Single, ByRef PP As Single()) As Single

        Dim S_CALC As Single
        Dim S_H2O As Single
        Dim Hv As Single
        Dim XI, N, A, A2, B As Single
        Dim DB As Single
        Dim F As Single
        Dim PB_PSI As Single
        Dim TB_F As Single
        Dim I As Short
        Dim Tb_Short As Single

        ' Paired with the Set_App_Wait(0) call just before the return, so the two calls bracket
        ' the whole computation.
        FNCT_APP.Set_App_Wait(-1)

        ' Regroups the 24 input fractions into 21 slots indexed from 1: ethylene is added to
        ' ethane in slot 2, and air, oxygen and other share slot 18, so every table below is
        ' indexed by slot rather than by input order.
        Dim WETC(21) As Single
        WETC(1) = PP(0)
        WETC(2) = (PP(1)) + PP(2)
        WETC(3) = PP(3)
        WETC(4) = PP(4)
        WETC(5) = PP(5)
        WETC(6) = PP(6)
        WETC(7) = PP(7)
        WETC(8) = PP(8)
        WETC(9) = PP(9)
        WETC(10) = PP(10)
        WETC(11) = PP(11)
        WETC(12) = PP(12)
        WETC(13) = PP(20) 'Hydrogen.
        WETC(14) = PP(19) 'Helium.
        WETC(15) = PP(14) 'Water.
        WETC(16) = PP(16) 'Carbon Monoxide.
        WETC(17) = PP(21) 'Nitrogen.
        WETC(18) = PP(13) + PP(22) + PP(23) 'Air, Oxygen, Other.
        WETC(19) = PP(18) 'Hydrogen Sulfide.
        WETC(20) = PP(15) 'Argon.
        WETC(21) = PP(17) 'Carbon Dioxide.

        ' Three coefficient tables indexed by slot, plus a 22nd entry that no slot reads directly
        ' but the hydrogen sulfide case combines; entries never assigned stay zero.
        Dim K1(22), K2(22), K3(22) As Single
        K1(1) = 4.1947
        K1(2) = 5.9569
        K1(3) = 8.2671
        K1(4) = 10.824
        K1(5) = 11.109
        K1(6) = 13.412
        K1(7) = 13.587
        K1(8) = 16.134
        K1(9) = 18.642
        K1(10) = 21.192
        K1(11) = 23.73
        K1(12) = 26.28
        K1(13) = 3.433
        K1(14) = 2.5
        K1(15) = 4.026
        K1(16) = 3.503
        K1(17) = 3.502
        K1(18) = 3.52
        K1(19) = 4.07
        K1(20) = 2.5
        K1(21) = 4.324
        K1(22) = 4.707

        K2(1) = 0.003639
        K2(2) = 0.01377
        K2(3) = 0.02286
        K2(4) = 0.03153
        K2(5) = 0.02875
        K2(6) = 0.0354
        K2(7) = 0.03288
        K2(8) = 0.03986
        K2(9) = 0.04786
        K2(10) = 0.0548
        K2(11) = 0.06172
        K2(12) = 0.06869
        K2(13) = 0.00155
        K2(15) = 0.00041
        K2(16) = 0.00009
        K2(17) = 0.00006
        K2(18) = 0.00044
        K2(19) = 0.00118
        K2(21) = 0.0058
        K2(22) = 0.00439

        K3(1) = 0.0000149
        K3(2) = 0.0000169
        K3(3) = 0.000019
        K3(4) = 0.0000082
        K3(5) = 0.0000182
        K3(6) = 0.000014
        K3(7) = 0.000014
        K3(8) = 0.000036
        K3(9) = 0.0000384
        K3(10) = 0.000043
        K3(11) = 0.0000476
        K3(12) = 0.0000525
        K3(13) = -0.0000074
        K3(15) = 0.00000255
        K3(16) = 0.0000009
        K3(18) = 0.0000028
        K3(19) = 0.0000028
        K3(21) = -0.0000065
        K3(22) = 0.0000013

        ' Per-slot multipliers applied to the coefficients of slots 21, 15 and 18 (columns 3, 2
        ' and 1); column 2 also becomes the DB factor that weights the S_H2O term.
        Dim L_Value(22, 3) As Single
        L_Value(1, 1) = -2
        L_Value(2, 1) = -3.5
        L_Value(3, 1) = -5
        L_Value(4, 1) = -6.5
        L_Value(5, 1) = -6.5
        L_Value(6, 1) = -8
        L_Value(7, 1) = -8
        L_Value(8, 1) = -9.5
        L_Value(9, 1) = -11
        L_Value(10, 1) = -12.5
        L_Value(11, 1) = -14
        L_Value(12, 1) = -15.5
        L_Value(13, 1) = -0.5
        L_Value(16, 1) = -0.5
        L_Value(1, 2) = 2
        L_Value(2, 2) = 3
        L_Value(3, 2) = 4
        L_Value(4, 2) = 5
        L_Value(5, 2) = 5
        L_Value(6, 2) = 6
        L_Value(7, 2) = 6
        L_Value(8, 2) = 7
        L_Value(9, 2) = 8
        L_Value(10, 2) = 9
        L_Value(11, 2) = 10
        L_Value(12, 2) = 11
        L_Value(13, 2) = 1
        L_Value(15, 2) = 1
        L_Value(1, 3) = 1
        L_Value(2, 3) = 2
        L_Value(3, 3) = 3
        L_Value(4, 3) = 4
        L_Value(5, 3) = 4
        L_Value(6, 3) = 5
        L_Value(7, 3) = 5
        L_Value(8, 3) = 6
        L_Value(9, 3) = 7
        L_Value(10, 3) = 8
        L_Value(11, 3) = 9
        L_Value(12, 3) = 10
        L_Value(16, 3) = 1

        ' Slot values at 25 degrees; slots 14, 17, 18, 20 and 21 are left at zero.
        Dim H4(21) As Single
        H4(1) = 890.65 'Methane.
        H4(2) = 1560.69 'Ethane.
        H4(3) = 2219.17 'Propane.
        H4(4) = 2868.2 'Isobutane.
        H4(5) = 2877.4 'N-Butane.
        H4(6) = 3528.83 'Isopentane.
        H4(7) = 3535.77 'N-Pentane.
        H4(8) = 4194.95 'Hexane.
        H4(9) = 4853.43 'Heptane.
        H4(10) = 5511.8 'Octane.
        H4(11) = 6171.15 'Nonane.
        H4(12) = 6829.77 'Decane.
        H4(13) = 285.83 'Hydrogen.
        H4(15) = 44.106 'Water.
        H4(16) = 282.98 'CO.
        H4(19) = 562.01 'H2S.

        Dim H As Single
        Dim T_VALUE As Single
        ' TB_F here is TB times 5/9 minus 273.15; for TB = 519.67 it is 15.556, so T_VALUE =
        ' -9.444.
        Tb_Short = 25
        TB_F = 0.5555555555555556 * TB - 273.15
        T_VALUE = TB_F - Tb_Short

        ' A and A2 equal (TB_F^2 - 25^2)/2 and (TB_F^3 - 25^3)/3, the integrals of t and t^2 from
        ' 25 to TB_F, so each coefficient triple (F, XI, N) is integrated as F + XI*t + N*t^2 over
        ' that interval.
        A = T_VALUE * (TB_F + Tb_Short) / 2
        A2 = T_VALUE * (TB_F * TB_F + TB_F * Tb_Short + Tb_Short * Tb_Short) / 3
        H = 0

        ' Slots with a zero or negative fraction are skipped entirely.
        For I = 1 To 21
            If (WETC(I) > 0) Then
                Select Case I
                    ' These slots use their own coefficients with DB = 0, so S_CALC equals B, and
                    ' with a zero H4 value their term is exactly zero whatever the fraction.
                    Case 14, 17, 18, 20, 21
                        F = K1(I)
                        XI = K2(I)
                        N = K3(I)
                        DB = 0
                    ' Hydrogen sulfide combines slot 15 and entry 22 minus 1.5 times slot 18, with
                    ' one DB unit.
                    Case 19
                        F = K1(15) + K1(22) - 1.5 * K1(18)
                        XI = K2(15) + K2(22) - 1.5 * K2(18)
                        N = K3(15) + K3(22) - 1.5 * K3(18)
                        DB = 1
                    ' Remaining slots combine slots 21, 15 and 18 by their L_Value row; for
                    ' methane (row -2, 2, 1) F = K1(21) + 2*K1(15) - 2*K1(18) and DB = 2, while
                    ' water (row 0, 1, 0) makes F, XI and N equal its own coefficients, so S_CALC
                    ' and B cancel and only H4(15) plus S_H2O remains.
                    Case Else
                        F = L_Value(I, 3) * K1(21) + L_Value(I, 2) * K1(15) + L_Value(I, 1) * K1(18)
                        XI = L_Value(I, 3) * K2(21) + L_Value(I, 2) * K2(15) + L_Value(I, 1) * K2(18)
                        N = L_Value(I, 3) * K3(21) + L_Value(I, 2) * K3(15) + L_Value(I, 1) * K3(18)
                        DB = L_Value(I, 2)
                End Select

                ' S_CALC integrates the combined coefficients and B the slot's own, so each term
                ' is H4 corrected by their difference plus the DB-weighted S_H2O term.
                S_CALC = 0.00831448 * (F * T_VALUE + XI * A + N * A2)
                B = 0.00831448 * (K1(I) * T_VALUE + K2(I) * A + K3(I) * A2)
                ' S_H2O is a quadratic in T_VALUE weighted by DB, so it vanishes when DB is 0 or
                ' when TB_F is exactly 25.
                S_H2O = DB * (-0.04135 * T_VALUE + 0.00003724 * T_VALUE * T_VALUE)
                ' Since WETC holds fractions rather than percentages, H is a mole-weighted sum of
                ' the corrected slot values.
                H = H + WETC(I) * (H4(I) - S_CALC + B + S_H2O)
            End If

        Next I

        ' TB_F is reused here for TB divided by 1.8, not the value used inside the loop.
        PB_PSI = PB / 0.0001450377
        TB_F = TB / 1.8
        Hv = H * PB_PSI / (8.31448 * TB_F) * 0.02683919

        FNCT_APP.Set_App_Wait(0)

        Return Hv

    End Function
    ''' <summary>
    ''' Sums each input fraction times a fixed per-component value in the same index order as
    ''' CVALUE, then scales the sum linearly with PB relative to PSIP and inversely with TB relative
    ''' to CALCFACT; for pure methane (PP(0) = 1) with PB = 14.696 and TB = CALCFACT, the result is
    ''' 1010.
    ''' </summary>
    Private Function Calc_GPSA_HV(ByRef PB As Single, ByRef TB As Single, ByRef PP As Single()) As Single

        Dim I As Short
        Dim J As Single

        Dim IDEAL_HV(23) As Single
        Dim PSIP As Single = 14.696
        Dim CALCFACT As Single

        ' CALCFACT is the result of converting 60 on the F scale to the R scale, the reference
        ' temperature that the table values are scaled from.
        CALCFACT = CSng(FNCT_CALCFACT.Calc_T("F", "R", 60))

        IDEAL_HV(0) = 1010.0#

        IDEAL_HV(1) = 1599.8
        IDEAL_HV(2) = 1769.6
        IDEAL_HV(3) = 2516.1
        IDEAL_HV(4) = 3251.9
        IDEAL_HV(5) = 3262.3
        IDEAL_HV(6) = 4000.9
        IDEAL_HV(7) = 4008.9
        IDEAL_HV(8) = 4755.9
        IDEAL_HV(9) = 5502.5
        IDEAL_HV(10) = 6248.9
        IDEAL_HV(11) = 6996.5
        IDEAL_HV(12) = 7742.9
        ' Zero entries make those components add nothing to the sum; all 24 entries are read, so
        ' PP must have at least 24 elements.
        IDEAL_HV(13) = 0
        IDEAL_HV(14) = 50.4
        IDEAL_HV(15) = 0
        IDEAL_HV(16) = 320.5
        IDEAL_HV(17) = 0
        IDEAL_HV(18) = 637.1
        IDEAL_HV(19) = 0
        IDEAL_HV(20) = 324.2
        IDEAL_HV(21) = 0
        IDEAL_HV(22) = 0
        IDEAL_HV(23) = 0

        J = 0
        For I = 0 To 23
            J = PP(I) * IDEAL_HV(I) + J
        Next I

        Return J * PB / PSIP * CALCFACT / TB

    End Function
    ''' <summary>
    ''' Reads the base conditions and the 24 component percentages from the form, then, for each of
    ''' heating value, specific gravity, viscosity and specific heat ratio whose override box is
    ''' unchecked, computes the value and writes it back to its text box; checked boxes only get a
    ''' range warning. Any failure jumps to CTDC_SKIP, which leaves CALC_DONE and the button caption
    ''' unchanged; VERBOSE only controls the message for input-validation failures.
    ''' </summary>
    Private Sub Calculate(ByRef VERBOSE As Short)

        Dim I, Z_METHOD As Short
        Dim SUM, Hv, PBC, TBC, SG, MU, CPCV, UCAL, H2, SGI As Single
        Dim FTBTT, MUI As Single
        Dim ROE As Single
        Dim CVALUE() As Single
        Dim VBT, PRP_FILE, DUM_VBT As String
        Dim RTN_CODE As Short
        Dim PATM_METHOD As Short
        VBT = ""
        PRP_FILE = ""
        ' IGNORED is class state, reset here and set to 1 only when the user accepts skipping the
        ' base compressibility calculation; it is also passed on to Calc_ZF.
        IGNORED = 0
        RTN_CODE = 0

        ' The base-condition values used below, including Z_METHOD, come from this call; a negative
        ' result aborts before any component box is read.
        If (FNCT_GP.Get_GP_Calc_Values(GP, PBC, TBC, SG, MU, CPCV, UCAL, PRP_FILE, PATM_METHOD, Z_METHOD, 0) < 0) Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' CVALUE index i holds the component whose failure sets RTN_CODE to -(i + 1); methane at 0
        ' through other at 23 is the order that Calc_GPSA_HV and Calc_AGA_8_HV index by.
        ReDim CVALUE(23)
        SUM = 0
        ' A negative CVal result is treated as unacceptable; each failure records a message,
        ' focuses the offending box and jumps to CTDC_SKIP, so later components are not checked.
        CVALUE(0) = FNCT_CVAL.CVal(DAT_METHANE.Text)
        'Methane.
        If (CVALUE(0) < 0) Then
            RTN_CODE = -1
            VBT = "Unacceptable Component Value For Methane."
            DAT_METHANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(1) = FNCT_CVAL.CVal(DAT_ETHYLENE.Text)
        'Ethylene.
        If (CVALUE(1) < 0) Then
            RTN_CODE = -2
            VBT = "Unacceptable Component Value For Ethylene."
            DAT_ETHYLENE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(2) = FNCT_CVAL.CVal(DAT_ETHANE.Text)
        'Ethane.
        If (CVALUE(2) < 0) Then
            RTN_CODE = -3
            VBT = "Unacceptable Component Value For Ethane."
            DAT_ETHANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(3) = FNCT_CVAL.CVal(DAT_PROPANE.Text)
        'Propane.
        If (CVALUE(3) < 0) Then
            RTN_CODE = -4
            VBT = "Unacceptable Component Value For Propane."
            DAT_PROPANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(4) = FNCT_CVAL.CVal(DAT_IBUTANE.Text)
        'I-Butane.
        If (CVALUE(4) < 0) Then
            RTN_CODE = -5
            VBT = "Unacceptable Component Value For I-Butane."
            DAT_IBUTANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(5) = FNCT_CVAL.CVal(DAT_NBUTANE.Text)
        'N-Butane.
        If (CVALUE(5) < 0) Then
            RTN_CODE = -6
            VBT = "Unacceptable Component Value For N-Butane."
            DAT_NBUTANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(6) = FNCT_CVAL.CVal(DAT_IPENTANE.Text)
        'I-Pentane.
        If (CVALUE(6) < 0) Then
            RTN_CODE = -7
            VBT = "Unacceptable Component Value For I-Pentane."
            DAT_IPENTANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(7) = FNCT_CVAL.CVal(DAT_NPENTANE.Text)
        'N-Pentane.
        If (CVALUE(7) < 0) Then
            RTN_CODE = -8
            VBT = "Unacceptable Component Value For N-Pentane."
            DAT_NPENTANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(8) = FNCT_CVAL.CVal(DAT_HEXANE.Text)
        'Hexane.
        If (CVALUE(8) < 0) Then
            RTN_CODE = -9
            VBT = "Unacceptable Component Value For Hexane."
            DAT_HEXANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(9) = FNCT_CVAL.CVal(DAT_HEPTANE.Text)
        'Heptane.
        If (CVALUE(9) < 0) Then
            RTN_CODE = -10
            VBT = "Unacceptable Component Value For Heptane."
            DAT_HEPTANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(10) = FNCT_CVAL.CVal(DAT_OCTANE.Text)
        'Octane.
        If (CVALUE(10) < 0) Then
            RTN_CODE = -11
            VBT = "Unacceptable Component Value For Octane."
            DAT_OCTANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(11) = FNCT_CVAL.CVal(DAT_NONANE.Text)
        'Nonane.
        If (CVALUE(11) < 0) Then
            RTN_CODE = -12
            VBT = "Unacceptable Component Value For Nonane."
            DAT_NONANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(12) = FNCT_CVAL.CVal(DAT_DECANE.Text)
        'Decane.
        If (CVALUE(12) < 0) Then
            RTN_CODE = -13
            VBT = "Unacceptable Component Value For Decane."
            DAT_DECANE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(13) = FNCT_CVAL.CVal(DAT_AIR.Text)
        'Air.
        If (CVALUE(13) < 0) Then
            RTN_CODE = -14
            VBT = "Unacceptable Component Value For Air."
            DAT_AIR.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(14) = FNCT_CVAL.CVal(DAT_WATER.Text)
        'Water.
        If (CVALUE(14) < 0) Then
            RTN_CODE = -15
            VBT = "Unacceptable Component Value For Water."
            DAT_WATER.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(15) = FNCT_CVAL.CVal(DAT_ARGON.Text)
        'Argon.
        If (CVALUE(15) < 0) Then
            RTN_CODE = -16
            VBT = "Unacceptable Component Value For Argon."
            DAT_ARGON.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(16) = FNCT_CVAL.CVal(DAT_CMONOXIDE.Text)
        'Carbon Monoxide.
        If (CVALUE(16) < 0) Then
            RTN_CODE = -17
            VBT = "Unacceptable Component Value For Carbon Monoxide."
            DAT_CMONOXIDE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(17) = FNCT_CVAL.CVal(DAT_CDIOXIDE.Text)
        'Carbon Dioxide.
        If (CVALUE(17) < 0) Then
            RTN_CODE = -18
            VBT = "Unacceptable Component Value For Carbon Dioxide."
            DAT_CDIOXIDE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(18) = FNCT_CVAL.CVal(DAT_HSULFIDE.Text)
        'Hydrogen Sulfide.
        If (CVALUE(18) < 0) Then
            RTN_CODE = -19
            VBT = "Unacceptable Component Value For Hydrogen Sulfide."
            DAT_HSULFIDE.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(19) = FNCT_CVAL.CVal(DAT_HELIUM.Text)
        'Helium.
        If (CVALUE(19) < 0) Then
            RTN_CODE = -20
            VBT = "Unacceptable Component Value For Helium."
            DAT_HELIUM.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(20) = FNCT_CVAL.CVal(DAT_HYDROGEN.Text)
        'Hydrogen.
        If (CVALUE(20) < 0) Then
            RTN_CODE = -21
            VBT = "Unacceptable Component Value For Hydrogen."
            DAT_HYDROGEN.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(21) = FNCT_CVAL.CVal(DAT_NITROGEN.Text)
        'Nitrogen.
        If (CVALUE(21) < 0) Then
            RTN_CODE = -22
            VBT = "Unacceptable Component Value For Nitrogen."
            DAT_NITROGEN.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(22) = FNCT_CVAL.CVal(DAT_OXYGEN.Text)
        'Oxygen.
        If (CVALUE(22) < 0) Then
            RTN_CODE = -23
            VBT = "Unacceptable Component Value For Oxygen."
            DAT_OXYGEN.Focus()
            GoTo CTDC_SKIP
        End If

        CVALUE(23) = FNCT_CVAL.CVal(DAT_OTHER.Text)
        'Other.
        If (CVALUE(23) < 0) Then
            RTN_CODE = -24
            VBT = "Unacceptable Component Value For Other."
            DAT_OTHER.Focus()
            GoTo CTDC_SKIP
        End If

        ' Totals the percentages before converting each to a fraction, so SUM stays in percent
        ' while CVALUE ends up summing to about 1.
        For I = 0 To 23

            SUM = SUM + CVALUE(I)

            CVALUE(I) = CVALUE(I) / 100

        Next I

        ' The total is compared with 100 only after both are formatted with the same decimal
        ' format, so the tolerance is whatever that format's rounding hides; an all-zero
        ' composition fails here.
        DUM_VBT = Format(SUM, FNCT_DEC.DEC(35).FORMAT_STR)

        If (DUM_VBT = Format(CSng(100), FNCT_DEC.DEC(35).FORMAT_STR)) Then GoTo CTDC_CONT
        ' -99 keeps this failure distinct from the per-component codes -1 to -24 while still
        ' triggering the message at CTDC_SKIP.
        RTN_CODE = -99
        VBT = "Composition Does Not Total 100 Percent (Total = " & Format(SUM, FNCT_DEC.DEC(35).FORMAT_STR) & ")."
        GoTo CTDC_SKIP

CTDC_CONT:

        ' A checked box means the user's value is kept; a negative entry only warns, and the
        ' calculation continues with it.
        If (CK_HV.Checked = True) Then
            If (FNCT_CVAL.CVal(DAT_HV.Text) < 0) Then MsgBox("Unacceptable Heating Value - Calulation Errors Will Result.", MsgBoxStyle.Exclamation, "LantaNia Error...")
        Else
            ' The list item's data value, not its position, selects the method; every successful
            ' case reaches CTDC_SKIP_A, and only the ISO 6976 routine reports failure, by a
            ' negative return.
            Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)
                Case 0
                    Hv = Calc_GPSA_HV(PBC, TBC, CVALUE)
                    GoTo CTDC_SKIP_A
                Case 1
                    Hv = FNCT_GPA_2172_09.Calc_GPA_2172_86_HV(PBC, TBC, CVALUE)
                    GoTo CTDC_SKIP_A
                Case 2
                    Hv = FNCT_GPA_2172_09.Calc_GPA_2172_09_C1_HV(PBC, TBC, CVALUE)
                    GoTo CTDC_SKIP_A
                Case 3
                    Hv = FNCT_GPA_2172_09.Calc_GPA_2172_09_C2_HV(PBC, TBC, CVALUE)
                    GoTo CTDC_SKIP_A
                Case 4
                    Hv = FNCT_GPA_2172_09.Calc_GPA_2172_09_HV(PBC, TBC, CVALUE)
                    GoTo CTDC_SKIP_A
                Case 5
                    Hv = Calc_AGA_8_HV(PBC, TBC, CVALUE)
                    GoTo CTDC_SKIP_A
                Case 6
                    Hv = FNCT_ISO_6976_2016.Calc_ISO_6976_16_HV(PBC, TBC, CVALUE)
                    If (Hv < 0) Then
                        MsgBox("Unable To Calculate Heating Value For The Specified Conditions - Select Another Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                        LST_METHOD.Focus()
                        GoTo CTDC_SKIP
                    End If
                    GoTo CTDC_SKIP_A
                Case Else
                    MsgBox("Unacceptable Heating Value Calculation Method.", MsgBoxStyle.Critical, "LantaNia Error...")
                    LST_METHOD.Focus()
                    GoTo CTDC_SKIP
            End Select

' Whichever method ran, its result is divided by the selected unit's factor before display.
CTDC_SKIP_A:

            H2 = FNCT_CALCFACT.Calc_Fact("HVUS", UNIT_LST_HVUS.Text, 0)
            DAT_HV.Text = Format(Hv / H2, FNCT_DEC.DEC(8).FORMAT_STR)

        End If

        If (CK_SG.Checked = True) Then
            If (FNCT_CVAL.CVal(DAT_SG.Text) <= 0) Then MsgBox("Unacceptable Specific Gravity Value - Calulation Errors Will Result.", MsgBoxStyle.Exclamation, "LantaNia Error...")
        Else
            ' SGI starts as the ideal gravity and becomes the real-gas gravity when CK_REAL is
            ' set.
            SGI = CalcSG_Ideal(CVALUE)
            Dim MB_RSLT As Short
            ' CheckState is converted to a Boolean, so any nonzero state, including Indeterminate,
            ' takes this branch.
            If (CK_REAL.CheckState) Then

                ' Z_METHOD selects the compressibility method: 0 lets the user continue with ZB = 1,
                ' the listed values abort, and any other value goes on to Calc_ZF.
                Select Case Z_METHOD

                    Case 0
                        MB_RSLT = MsgBox("Unacceptable Compressibility Factor Method - Calculation Of The Real Gas Specific Gravity Value Requires The Use Of A Full Composition Calculation Method - Ignore & Continue...", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "LantaNia Warning...")
                        If (MB_RSLT <> MsgBoxResult.Yes) Then GoTo CTDC_SKIP
                        IGNORED = 1
                        ZB = 1
                        ' Jumping to CTDC_SKIP_C still applies the air correction, so with ZB = 1
                        ' the gravity is scaled by ZBAIR alone.
                        GoTo CTDC_SKIP_C

                    Case 2, 3, 11, 18, 19, 20
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                        GoTo CTDC_SKIP
                End Select

                ' The current form data is written to the temporary file immediately before its
                ' path is passed to Calc_ZF.
                Call Save_Data(FNCT_GLOBAL.INI_PATH & "gp_temp.prp")

                ZB = FNCT_ZF.Calc_ZF(Z_METHOD, PBC, PATM, PBC, TBC, SGI, TBC, FNCT_GLOBAL.INI_PATH & "gp_temp.prp", ROE, IGNORED, 0, 1)

                ' A zero result is treated as an unsupported method and aborts; a negative one
                ' falls back to 1 with a warning, and positive values are used as returned.
                Select Case ZB
                    Case 0
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                        GoTo CTDC_SKIP
                    Case Is < 0
                        MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                        ZB = 1.0#
                End Select

CTDC_SKIP_C:

                ' The air compressibility is computed at the same base conditions on every
                ' real-gas path, including the ignored one.
                ZBAIR = FNCT_AGA8_92G.Calc_AGA8_92_Z_Air(PBC, TBC, 1)

                ' Worked example: SGI 0.6, ZBAIR 0.9996 and ZB 0.998 give 0.6 * 0.9996 / 0.998 =
                ' 0.60096.
                SGI = SGI * ZBAIR / ZB

            End If

            DAT_SG.Text = Format(SGI, FNCT_DEC.DEC(12).FORMAT_STR)

        End If

        If (CK_VIS.Checked = True) Then
            If (FNCT_CVAL.CVal(DAT_VIS.Text) <= 0) Then MsgBox("Unacceptable Viscosity Value - Calulation Errors Will Result.", MsgBoxStyle.Exclamation, "LantaNia Error...")
        Else
            ' FTBTT is the micropoise factor divided by the selected unit's factor, and it
            ' multiplies CalcMU's result before display.
            FTBTT = FNCT_CALCFACT.Calc_Fact("VUS", "MICROPOISE", 0) / FNCT_CALCFACT.Calc_Fact("VUS", UNIT_LST_VISUS.Text, 0)
            MUI = CalcMU(CVALUE)
            DAT_VIS.Text = Format(MUI * FTBTT, FNCT_DEC.DEC(15).FORMAT_STR)

        End If

        If (CK_CPCV.Checked = True) Then
            If (FNCT_CVAL.CVal(DAT_CPCV.Text) <= 0) Then MsgBox("Unacceptable Specific Heat Ratio - Calulation Errors Will Result.", MsgBoxStyle.Exclamation, "LantaNia Error...")
        Else
            ' UCAL is reused: its base-condition value from Get_GP_Calc_Values is overwritten
            ' here, and a zero result is shown as N/A instead of a number.
            UCAL = FNCT_GPA_2172_09.Calc_GPA_CPCV(CVALUE)

            If (UCAL <> 0) Then
                DAT_CPCV.Text = Format(UCAL, FNCT_DEC.DEC(4).FORMAT_STR)
            Else
                DAT_CPCV.Text = " N/A"
            End If

        End If

        ' Reached only when no branch jumped to CTDC_SKIP, so CALC_DONE marks a complete
        ' calculation.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

CTDC_SKIP:

        ' Only the validation failures set RTN_CODE, so this message covers them; the other abort
        ' paths have already shown their own message box.
        If (RTN_CODE < 0) Then
            If (VERBOSE <> 0) Then MsgBox(VBT, MsgBoxStyle.Exclamation, "LantaNia Error...")
        End If

        Erase CVALUE

    End Sub
    ''' <summary>
    ''' Each override box's state change is routed, together with its value box, to CK_Click.
    ''' </summary>
    Private Sub CK_HV_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_HV.CheckStateChanged
        CK_Click(CK_HV, DAT_HV)
    End Sub
    ''' <summary>
    ''' Key presses on an override box are passed to the shared form key handler with its flag set
    ''' to True.
    ''' </summary>
    Private Sub CK_HV_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_HV.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
    End Sub
    Private Sub CK_VIS_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_VIS.CheckStateChanged
        CK_Click(CK_VIS, DAT_VIS)
    End Sub
    Private Sub CK_VIS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_VIS.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
    End Sub
    Private Sub CK_SG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_SG.CheckStateChanged
        CK_Click(CK_SG, DAT_SG)
    End Sub
    Private Sub CK_SG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_SG.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
    End Sub
    Private Sub CK_CPCV_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_CPCV.CheckStateChanged
        CK_Click(CK_CPCV, DAT_CPCV)
    End Sub
End Class
