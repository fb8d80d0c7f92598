Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs the normal-flow case for both stages. It checks every input, then carries one flow
    ''' rate, S_DOWN, through the supply pipe, the first regulator, the intermediate pipe, the
    ''' second supply pipe, the second regulator, the second intermediate pipe and the outlet pipe,
    ''' each step feeding its outlet pressure to the next, and writes the results back to the form.
    ''' It returns 0 on success, -1 on a rejected input, -99 when the user declines to go on with an
    ''' empty piping list, and -3 when a regulator calculation fails. A nonzero ALLOW_EMPTY skips
    ''' the empty-list prompts.
    ''' </summary>
    Private Function Calc_Normal_Normal(ByRef ALLOW_EMPTY As Short) As Short
        ' Any runtime error jumps to the handler, which clears the wait state, shows a general
        ' message and sets CALC_ERR to -9 before leaving through the common exit.
        On Error GoTo Err_Renamed
        Dim CHK, CHK1 As Single
        Dim EQN_SUP1, EQN_INT1, EQN_INT2 As Short
        Dim D_SUP1, L_SUP1, R_SUP1 As Single
        Dim D_INT1, L_INT1, R_INT1 As Single
        Dim D_SUP2, L_SUP2, R_SUP2 As Single
        Dim D_INT2, L_INT2, R_INT2 As Single
        Dim D_OUT, L_OUT, R_OUT As Single
        Dim P_ISTK, P_OSTK As Single
        Dim P_SUP1, P_FACT, P_SF, P_SF2 As Single
        Dim P_UNITS, P_REG1, P_REG2, P_RLF1, P_RLF2 As String
        Dim Q_FACT As Single
        Dim S_DOWN As Double
        Dim Q_UNITS As String
        Dim RIDX, RIDX2 As Short
        Dim Z_UNITS As String
        Dim Z_VAL, UNITS_FACT As Single
        Dim Z_SUP, T_SUP As Single
        Dim EFF_SUP1, EFF_INT1, EFF_INT2 As Single
        Dim CG_C, CG_C2 As Single
        Dim P_SET1, P_SET2, P_OUT, P_OUT2 As Single
        Dim P_SUP1_OUT, P_INT1_OUT, P_SUP2_OUT, P_INT2_OUT, P_DOWN As Single
        Dim ZB As Single
        Dim V_OUTS, V_INTS, V_STKS, V_SUPD, V_INTD, V_STKD, V_DOWN As Single
        Dim TEMP_STR As String
        Dim VEL_FACT, VEL_LMT As Single
        Dim N_COMP1, N_COMP2, N_COMP3, N_COMP4, N_COMP5 As Short
        Dim NKS As Short

        ' *****************************
        ' *** Normal / Normal Flow ****
        ' *****************************

        Dim N_STAGE As Short = 0
        ' Starts from the success value; the rejections below that set a code overwrite it before
        ' jumping to the exit.
        Calc_Normal_Normal = 0

        ' *****************************
        ' *** First Stage Components ***
        ' *****************************

        EQN_SUP1 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_SUP1)
        ' N_COMP1 counts the components listed for the first stage supply pipe; when it is zero,
        ' the pipe calculation is skipped and the inlet pressure passes through unchanged.
        N_COMP1 = CShort(COMP_SUP1.Items.Count)
        ' Fills the supply pipe's diameter D_SUP1, length L_SUP1 and roughness R_SUP1 from its
        ' component list and the chosen equation index; D_SUP1 and L_SUP1 must be positive whenever
        ' the list is not empty, as checked below.
        FNCT_COMP.Get_Comp_Values(COMP_SUP1, EQN_SUP1, D_SUP1, L_SUP1, R_SUP1)

        ' This factor comes from the supply unit list, yet it also converts both intermediate
        ' efficiencies, so all three efficiencies use the supply pipe's unit.
        UNITS_FACT = FNCT_CALCFACT.Calc_Fact("EUS", UNIT_LST_EUS_SUP1.Text)
        EFF_SUP1 = FNCT_CVAL.CVal(DAT_EFF_SUP1.Text) * UNITS_FACT ' Pipe ID Units Conversion Factor

        Q_UNITS = UNIT_LST_QUS.Text
        ' Q_FACT converts the entered flow into internal units here, and flows are divided by it
        ' again when they are displayed.
        Q_FACT = FNCT_CALCFACT.Calc_Fact("QUS", Q_UNITS)
        P_UNITS = UNIT_LST_PUS_SUP1.Text
        P_FACT = FNCT_CALCFACT.Calc_Fact("PUS", P_UNITS)

        ' *** First Stage Supply Pipe ***

        P_SUP1 = FNCT_CVAL.CVal(DAT_MINP_SUP1.Text) * P_FACT ' Supply Pressure Factor

        ' The raw elevation is kept in Z_VAL because atmospheric method 11 reads it directly;
        ' Z_SUP is the converted elevation used by the other methods and by every pipe
        ' calculation.
        Z_VAL = FNCT_CVAL.CVal(DAT_ELEV_SUP1.Text)
        Z_UNITS = UNIT_LST_ZUS_SUP1.Text
        Z_SUP = Z_VAL * FNCT_CALCFACT.Calc_Fact("LUS", Z_UNITS)

        ' The temperature is converted to Rankine, so any value at or below absolute zero comes
        ' back as zero or less and is rejected; for example, 60 F becomes about 519.67 R and
        ' passes.
        T_SUP = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS_SUP1.Text, "R", FNCT_CVAL.CVal(DAT_TEMP_SUP1.Text)) ' Average Temperature - Rankine (R)
        If (T_SUP <= 0) Then
            Call MsgBox("Unacceptable Average Temperature.", MsgBoxStyle.Critical, "LantaNia Error...")
            ' Switches to the tab and sub-tab that hold the offending field before focusing it,
            ' and every rejection below follows the same pattern.
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_TEMP_SUP1.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' *****************************
        ' *** First Stage Regulator ***
        ' *****************************

        RIDX = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG1.Text)
        ' A zero index means the size/type code was not found in the regulator property table, so
        ' no CG_C can be read for it.
        If (RIDX = 0) Then
            Call MsgBox("Unacceptable Upstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_LST_REG1.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' *** Get Regulator Constant & Convert Set Pressure ***

        CG_C = FNCT_PROP.REG(RIDX).CG_C
        ' The set pressure is converted with the regulator's own pressure unit, which may differ
        ' from the supply unit; P_SF later also scales the first stage results for display.
        P_REG1 = UNIT_LST_PUS_REG1.Text
        P_SF = FNCT_CALCFACT.Calc_Fact("PUS", P_REG1)
        P_SET1 = FNCT_CVAL.CVal(DAT_SETP_REG1.Text) * P_SF
        ' P_OUT starts at the set pressure, and two later steps rely on that. The second stage
        ' set-pressure check compares against it before any calculation runs, and it is the value
        ' P_OUT holds when it is passed to the first regulator calculation.
        P_OUT = P_SET1

        '********************************************************************************

        ' *****************************
        ' *** First Stage Intermediate Components ***
        ' *****************************

        EFF_INT1 = FNCT_CVAL.CVal(DAT_EFF_INT1.Text) * UNITS_FACT ' Pipe ID Units Conversion Factor

        ' EQN_INT1 is the equation choice for the first stage intermediate pipe; it is also used to
        ' read and compute the second stage supply pipe further on.
        EQN_INT1 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT1)
        N_COMP2 = CShort(COMP_INT1.Items.Count)

        FNCT_COMP.Get_Comp_Values(COMP_INT1, EQN_INT1, D_INT1, L_INT1, R_INT1)

        P_RLF1 = UNIT_LST_PUS_RLF1.Text

        ' P_ISTK is the entered stack outlet pressure; it is displayed as entered, without a unit
        ' factor, because no relief flow is calculated in this case.
        P_ISTK = FNCT_CVAL.CVal(DAT_QOUTP_STK1.Text)

        ' With method 11, the elevation entry is scaled by the pressure factor for its unit and
        ' used directly as PATM; every other method derives PATM from the converted elevation,
        ' given for both ends.
        Select Case patm_method
            Case 11
                PATM = Z_VAL * FNCT_CALCFACT.Calc_Fact("PUS", Z_UNITS)
            Case Else
                PATM = FNCT_PATM.Calc_Patm(Z_SUP, Z_SUP, patm_method)
        End Select

        ' A negative atmospheric pressure stops the calculation, because every absolute pressure
        ' below is built as gauge plus PATM.
        If (PATM < 0) Then
            Call MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ELEV_SUP1.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If
        '********************************************************************************
        If (N_COMP1 = 0) Then
            ' When ALLOW_EMPTY is zero, the user is asked whether to go on, with No as the default
            ' button; any answer but Yes returns -99, so callers can tell a declined run from an
            ' input error.
            If (ALLOW_EMPTY = 0) Then
                If (MsgBox("No Components Are Assigned To The First Stage Supply Piping - Ignore & Continue...",
                           MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_SUP
                    COMP_SUP1.Focus()
                    Calc_Normal_Normal = -99
                    GoTo Exit_Renamed
                End If
            End If
        End If

        If (N_COMP1 <> 0) Then
            ' When components are present, the diameter and length from Get_Comp_Values must be
            ' positive before Calc_Pipe may use them.
            If ((D_SUP1 <= 0) Or (L_SUP1 <= 0)) Then
                Call MsgBox("Unacceptable First Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                COMP_SUP1.Focus()
                Calc_Normal_Normal = -1
                GoTo Exit_Renamed
            End If
            ' The supply efficiency is checked only when the supply pipe has components, because
            ' an empty section skips Calc_Pipe and never uses it.
            If (EFF_SUP1 <= 0) Then
                Call MsgBox("Unacceptable Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                DAT_EFF_SUP1.Focus()

                Calc_Normal_Normal = -1
                GoTo Exit_Renamed
            End If
        End If

        If (N_COMP2 = 0) Then
            If (ALLOW_EMPTY = 0) Then
                If (MsgBox("No Components Are Assigned To The First Stage Intermediate Piping - Ignore & Continue...",
                           MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_INT
                    COMP_INT1.Focus()
                    Calc_Normal_Normal = -99
                    GoTo Exit_Renamed
                End If
            End If
        End If

        If (N_COMP2 <> 0) Then
            If ((D_INT1 <= 0) Or (L_INT1 <= 0)) Then
                Call MsgBox("Unacceptable First Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_INT
                COMP_INT1.Focus()
                Calc_Normal_Normal = -1
                GoTo Exit_Renamed
            End If
        End If

        ' Unlike the supply efficiency, the intermediate efficiency is checked even when its own
        ' pipe is empty, since EFF_INT1 is also passed to the second stage supply pipe
        ' calculation.
        If (EFF_INT1 <= 0) Then
            Call MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_INT
            DAT_EFF_INT1.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' Gauge pressures may be negative, but not below minus PATM; for example, with PATM at
        ' 14.7, an inlet of -15 would mean a negative absolute pressure and is rejected.
        If (P_SUP1 < -PATM) Then
            Call MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_MINP_SUP1.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' A regulator constant of zero or less is rejected before it can reach Calc_Reg.
        If (CG_C <= 0) Then
            Call MsgBox("Unacceptable Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_WFACT_REG1.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        If (P_SET1 < -PATM) Then ' Changed 2/20/2020
            Call MsgBox("Unacceptable First Stage Regulator Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_SETP_REG1.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' Both values are already in internal units, so entries made in different units are
        ' compared after conversion; for example, a set pressure of 11 against an inlet of 60
        ' passes.
        If (P_SET1 > P_SUP1) Then
            Call MsgBox("First Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_SETP_REG1.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If
        '********************************************************************************
        If (FNCT_GP.Ck_GP_Values(GP, 1, 1) = 0) Then
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' Repeats the atmospheric pressure check, this time switching to the supply tab before
        ' focusing the elevation field.
        If (PATM < 0) Then
            Call MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_ELEV_SUP1.Focus()
            GoTo Exit_Renamed
        End If
        '********************************************************************************

        ' *****************************
        ' *** Second Stage Components ***
        ' *****************************

        N_COMP3 = CShort(COMP_SUP2.Items.Count)
        ' The second stage supply components are read with EQN_INT1, the first stage intermediate
        ' equation index, and the pipe calculation below uses that same index and EFF_INT1.
        FNCT_COMP.Get_Comp_Values(COMP_SUP2, EQN_INT1, D_SUP2, L_SUP2, R_SUP2)

        ' The second regulator is looked up in the same property table, and a zero index again
        ' means its code is not there.
        RIDX2 = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG2.Text)

        If (RIDX2 = 0) Then
            Call MsgBox("Unacceptable Downstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_LST_REG2.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        CG_C2 = FNCT_PROP.REG(RIDX2).CG_C
        P_REG2 = UNIT_LST_PUS_REG2.Text
        P_SF2 = FNCT_CALCFACT.Calc_Fact("PUS", P_REG2)
        ' P_SET2 is converted with the second regulator's pressure unit; P_SF2 later scales the
        ' second stage intermediate and outlet results for display.
        P_SET2 = FNCT_CVAL.CVal(DAT_SETP_REG2.Text) * P_SF2
        ' Converted with the supply pipe factor UNITS_FACT, like the other efficiencies.
        EFF_INT2 = FNCT_CVAL.CVal(DAT_EFF_INT2.Text) * UNITS_FACT

        EQN_INT2 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT2)
        N_COMP4 = CShort(COMP_INT2.Items.Count)

        FNCT_COMP.Get_Comp_Values(COMP_INT2, EQN_INT2, D_INT2, L_INT2, R_INT2)

        P_RLF2 = UNIT_LST_PUS_RLF2.Text
        P_OSTK = FNCT_CVAL.CVal(DAT_QOUTP_STK2.Text)

        N_COMP5 = CShort(COMP_OUTLET.Items.Count)
        ' The outlet pipe shares EQN_INT2 with the second stage intermediate pipe and later also
        ' uses EFF_INT2.
        FNCT_COMP.Get_Comp_Values(COMP_OUTLET, EQN_INT2, D_OUT, L_OUT, R_OUT)

        '********************************************************************************
        S_DOWN = FNCT_CVAL.CVal(DAT_MAXQ_DOWN.Text) * Q_FACT

        ' Uses the same empty-section prompt as the first stage, switching to the second stage
        ' tab; an empty section passes its inlet pressure straight through.
        If (N_COMP3 = 0) Then
            If (ALLOW_EMPTY = 0) Then
                If (MsgBox("No Components Are Assigned To The Second Stage Supply Piping - Ignore & Continue...",
                            MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_SUP
                    COMP_SUP2.Focus()
                    Calc_Normal_Normal = -99
                    GoTo Exit_Renamed
                End If
            End If
        End If

        If (N_COMP3 <> 0) Then
            If ((D_SUP2 <= 0) Or (L_SUP2 <= 0)) Then
                Call MsgBox("Unacceptable Second Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_SUP
                COMP_SUP2.Focus()
                Calc_Normal_Normal = -1
                GoTo Exit_Renamed
            End If
        End If

        If (N_COMP4 = 0) Then
            If (ALLOW_EMPTY = 0) Then
                If (MsgBox("No Components Are Assigned To The Second Stage Intermediate Piping - Ignore & Continue...",
                           MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_INT
                    COMP_INT2.Focus()
                    Calc_Normal_Normal = -99
                    GoTo Exit_Renamed
                End If
            End If
        End If

        If (N_COMP4 <> 0) Then
            If ((D_INT2 <= 0) Or (L_INT2 <= 0)) Then
                Call MsgBox("Unacceptable Second Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_INT
                COMP_INT2.Focus()
                Calc_Normal_Normal = -1
                GoTo Exit_Renamed
            End If
        End If

        ' Checked whatever N_COMP4 is, because EFF_INT2 also feeds the outlet pipe calculation.
        If (EFF_INT2 <= 0) Then ' Changed 2/11/2021
            Call MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_INT
            DAT_EFF_INT2.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' The outlet tab has no sub-tab, so only TB_TOP is switched.
        If (N_COMP5 = 0) Then
            If (ALLOW_EMPTY = 0) Then
                If (MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...",
                            MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes) Then
                    TB_TOP.SelectedIndex = TB_OUT
                    COMP_OUTLET.Focus()
                    Calc_Normal_Normal = -99
                    GoTo Exit_Renamed
                End If
            End If
        End If

        If (N_COMP5 <> 0) Then
            If ((D_OUT <= 0) Or (L_OUT <= 0)) Then ' Changed 6/20/2023
                Call MsgBox("Unacceptable Outlet Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_OUT
                COMP_OUTLET.Focus()
                Calc_Normal_Normal = -1
                GoTo Exit_Renamed
            End If
        End If

        If (CG_C2 <= 0) Then
            Call MsgBox("Unacceptable Second Stage Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_LST_REG2.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        If (P_SET2 < -PATM) Then ' Changed 2/20/2020
            Call MsgBox("Unacceptable Second Stage Regulator Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_SETP_REG2.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' P_OUT still equals P_SET1 at this point, so the second stage set pressure must not
        ' exceed the first stage set pressure; for example, 11 then 7 passes, while 11 then 12 is
        ' rejected.
        If (P_SET2 > P_OUT) Then ' ***** Changed 3/8/2023 *****
            Call MsgBox("Second Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_SETP_REG2.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If

        ' A zero flow is accepted; only a negative flow is rejected.
        If (S_DOWN < 0) Then
            Call MsgBox("Unacceptable Maximum Downstream Rate Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_OUT
            DAT_MAXQ_DOWN.Focus()
            Calc_Normal_Normal = -1
            GoTo Exit_Renamed
        End If
        '********************************************************************************
        ' *** Set Z_FACTOR For Ideal Gas Calculation ***
        ' *** Calculate P2 Using Supply Pressure ***

        ZF = 1.0#
        ' Both compressibility factors are 1, so every pipe, regulator and velocity result below
        ' treats the gas as ideal.
        ZB = 1.0#

        ' Puts the application into its wait state; both exit paths reset it with Set_App_Wait(0).
        FNCT_APP.Set_App_Wait(-1)

        ' *** Calculate First Stage Supply Pipe Outlet Pressure ***

        If (N_COMP1 <> 0) Then
            ' Solves for the pipe outlet pressure ("P2") from inlet P_SUP1 at flow S_DOWN, and the
            ' result is taken from P_SUP1_OUT. The same elevation and the same PATM are given for
            ' both ends, so no change in height is modelled.
            FNCT_PIPECALC.Calc_Pipe(EQN_SUP1, "P2", D_SUP1, L_SUP1, EFF_SUP1, R_SUP1, S_DOWN, P_SUP1, P_SUP1_OUT,
                                    Z_SUP, Z_SUP, PB, TB, T_SUP, SG, MU, CPCV, PATM, PATM, ZF, 0)
        Else
            ' With no components there is no pipe loss, so the regulator inlet equals the supply
            ' pressure.
            P_SUP1_OUT = P_SUP1
        End If

        ' ***********************************
        ' *** First Stage Regulator Values ***
        ' ***********************************

        If (FNCT_REG.Calc_Reg("P2", RIDX, CG_C, S_DOWN, P_SUP1_OUT + PATM, P_OUT, PATM, PB, TB, SG,
                              T_SUP, CPCV, 1.0#, NKS, 0, 0) = 0) Then
            Call MsgBox("Error Calculating First Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_Normal_Normal = -3
            GoTo Exit_Renamed
        End If

        ' Calc_Reg works in absolute pressures, taking P_SUP1_OUT plus PATM as its inlet;
        ' subtracting PATM turns its result back to gauge. For example, with PATM at 14.7, an
        ' inlet of 58 gauge goes in as 72.7, and an absolute result of 24.7 comes back as 10.
        P_OUT = P_OUT - PATM

        ' A result above the set pressure is clamped to it. A result at or below set, equality
        ' included, sets N_STAGE to 1. With a set pressure of 11, a result of 12 is shown as 11,
        ' while a result of 10 flags the first stage.
        If (P_OUT > P_SET1) Then

            P_OUT = P_SET1

        Else
            N_STAGE = 1
        End If

        ' The intermediate pipe starts from the regulator outlet pressure P_OUT and yields
        ' P_INT1_OUT.
        If (N_COMP2 <> 0) Then
            FNCT_PIPECALC.Calc_Pipe(EQN_INT1, "P2", D_INT1, L_INT1, EFF_INT1, R_INT1, S_DOWN, P_OUT, P_INT1_OUT,
                                    Z_SUP, Z_SUP, PB, TB, T_SUP, SG, MU, CPCV, PATM, PATM, ZF, 0)
        Else
            P_INT1_OUT = P_OUT
        End If

        If (N_COMP3 <> 0) Then
            ' The second stage supply pipe continues from the first intermediate outlet P_INT1_OUT;
            ' an empty section leaves P_SUP2_OUT equal to P_INT1_OUT.
            FNCT_PIPECALC.Calc_Pipe(EQN_INT1, "P2", D_SUP2, L_SUP2, EFF_INT1, R_SUP2, S_DOWN, P_INT1_OUT, P_SUP2_OUT,
                                    Z_SUP, Z_SUP, PB, TB, T_SUP, SG, MU, CPCV, PATM, PATM, ZF, 0)
        Else
            P_SUP2_OUT = P_INT1_OUT
        End If

        ' *** Calculate P2 Using First Stage Downstream Pressure ***

        If (FNCT_REG.Calc_Reg("P2", RIDX2, CG_C2, S_DOWN, P_SUP2_OUT + PATM, P_OUT2, PATM, PB, TB, SG,
                              T_SUP, CPCV, 1.0#, NKS, 0, 0) = 0) Then
            Call MsgBox("Error Calculating Second Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_Normal_Normal = -3
            GoTo Exit_Renamed
        End If

        ' Applies the same absolute-to-gauge step and clamping rule as the first regulator; if
        ' both regulators fall short, N_STAGE ends as 2, so only the downstream shortfall is
        ' reported.
        P_OUT2 = P_OUT2 - PATM
        If (P_OUT2 > P_SET2) Then
            P_OUT2 = P_SET2

        Else
            N_STAGE = 2
        End If
        '****************************************************************************************
        If (N_COMP4 <> 0) Then
            ' The second stage intermediate and outlet pipes carry the chain on from P_OUT2 to
            ' P_DOWN, the pressure delivered downstream.
            FNCT_PIPECALC.Calc_Pipe(EQN_INT2, "P2", D_INT2, L_INT2, EFF_INT2, R_INT2, S_DOWN, P_OUT2, P_INT2_OUT,
                                    Z_SUP, Z_SUP, PB, TB, T_SUP, SG, MU, CPCV, PATM, PATM, ZF, 0)
        Else
            P_INT2_OUT = P_OUT2
        End If

        If (N_COMP5 <> 0) Then
            FNCT_PIPECALC.Calc_Pipe(EQN_INT2, "P2", D_OUT, L_OUT, EFF_INT2, R_OUT, S_DOWN, P_INT2_OUT, P_DOWN,
                                    Z_SUP, Z_SUP, PB, TB, T_SUP, SG, MU, CPCV, PATM, PATM, ZF, 0)
        Else
            P_DOWN = P_INT2_OUT
        End If

        ' The velocity limit here depends only on CPCV, the temperature and SG; each section's
        ' velocity is coloured against it below.
        VEL_LMT = FNCT_CALC.Calc_Velocity_Limit(CPCV, T_SUP, SG, 0, 0)
        TEMP_STR = UNIT_LST_VELUS.Text
        VEL_FACT = FNCT_CALCFACT.Calc_Fact("VELUS", TEMP_STR)

        '********************************************************************************
        If (D_SUP1 <> 0) Then
            ' The velocity is worked out from the flow, the pipe diameter and the section's
            ' absolute outlet pressure; a zero D_SUP1, as with an empty list, skips the call and
            ' shows zero.
            V_OUTS = FNCT_CALC.Calc_Velocity(S_DOWN, D_SUP1, PB, P_SUP1_OUT + PATM, T_SUP, TB, ZF, ZB)
        Else
            V_OUTS = 0
        End If

        If (D_INT1 <> 0) Then
            V_INTS = FNCT_CALC.Calc_Velocity(S_DOWN, D_INT1, PB, P_INT1_OUT + PATM, T_SUP, TB, ZF, ZB)
        Else
            V_INTS = 0
        End If

        ' The relief valves stay closed in normal flow, so the stacks carry no gas and their
        ' velocity is zero.
        V_STKS = 0

        If (D_SUP2 <> 0) Then
            V_SUPD = FNCT_CALC.Calc_Velocity(S_DOWN, D_SUP2, PB, P_SUP2_OUT + PATM, T_SUP, TB, ZF, ZB)
        Else
            V_SUPD = 0
        End If

        If (D_INT2 <> 0) Then
            V_INTD = FNCT_CALC.Calc_Velocity(S_DOWN, D_INT2, PB, P_INT2_OUT + PATM, T_SUP, TB, ZF, ZB)
        Else
            V_INTD = 0
        End If

        V_STKD = 0

        If (D_OUT <> 0) Then
            V_DOWN = FNCT_CALC.Calc_Velocity(S_DOWN, D_OUT, PB, P_DOWN + PATM, T_SUP, TB, ZF, ZB)
        Else
            V_DOWN = 0
        End If

        '********************************************************************************
        Q_UNITS = " " & Q_UNITS
        ' Each unit label gets a leading space so it can be appended straight after the formatted
        ' number.
        P_UNITS = " " & P_UNITS
        P_REG1 = " " & P_REG1
        P_RLF1 = " " & P_RLF1
        TEMP_STR = " " & TEMP_STR

        ' Internal values are divided by their input factors so they are shown in the units the
        ' user chose.
        DAT_INP_SUP1.Text = Format(P_SUP1 / P_FACT, FNCT_DEC.DEC(10).FORMAT_STR) & P_UNITS
        DAT_OUTP_SUP1.Text = Format(P_SUP1_OUT / P_FACT, FNCT_DEC.DEC(10).FORMAT_STR) & P_UNITS
        DAT_Q_SUP1.Text = Format(S_DOWN / Q_FACT, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS

        DAT_MAXVEL_SUP1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(V_OUTS, VEL_LMT, 0))
        DAT_MAXVEL_SUP1.Text = Format(V_OUTS / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR)

        ' The regulator inlet is the supply pipe outlet, so its text is copied instead of being
        ' recomputed; each later section's inlet is chained to the previous outlet in the same
        ' way.
        DAT_INP_REG1.Text = DAT_OUTP_SUP1.Text
        ' The first stage regulator and intermediate results are shown in the first regulator's
        ' pressure unit, via P_SF.
        DAT_OUTP_REG1.Text = Format(P_OUT / P_SF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1
        DAT_Q_REG1.Text = DAT_Q_SUP1.Text
        '
        DAT_INP_INT1.Text = DAT_OUTP_REG1.Text
        DAT_OUTP_INT1.Text = Format(P_INT1_OUT / P_SF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1
        DAT_Q_INT1.Text = DAT_Q_SUP1.Text

        DAT_MAXVEL_INT1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(V_INTS, VEL_LMT, 0))
        DAT_MAXVEL_INT1.Text = Format(V_INTS / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR) & TEMP_STR
        '
        DAT_INP_RLF1.Text = DAT_OUTP_INT1.Text
        DAT_OUTP_RLF1.Text = Format(P_ISTK, FNCT_DEC.DEC(10).FORMAT_STR) & P_RLF1
        ' The relief valve is closed, so zero flow is shown.
        DAT_Q_RLF1.Text = Format(0, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS
        Dim strTmp As String = "Continuously Closed - "
        strTmp += "Normal Operating Conditions. The Valve Will Remain Closed."
        DAT_OP_RLF1.Text = strTmp
        '
        DAT_INP_STK1.Text = DAT_OUTP_RLF1.Text
        DAT_OUTP_STK1.Text = DAT_INP_STK1.Text
        DAT_Q_STK1.Text = DAT_Q_RLF1.Text

        DAT_MAXVEL_STK1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(V_STKS, VEL_LMT, 0))
        DAT_MAXVEL_STK1.Text = Format(V_STKS / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR) & TEMP_STR
        '
        LBL_REG1.ForeColor = FNCT_COLOR.Set_VB_Color(WINDOW_TEXT)

        ' ************************************
        ' *** Check Regulator Flow Capacity ***
        ' ************************************

        Select Case N_STAGE

            Case 1
                ' RED is pure red in the VB colour order; the label is reset to its normal
                ' colour just before this check, so a shortfall from an earlier run does not stay
                ' red.
                LBL_REG1.ForeColor = FNCT_COLOR.Set_VB_Color(RED)
                LBL_REG1.Text = "*** Insufficient Capacity - The Upstream Regulator Cannot Maintain Its Set Pressure"
            Case 2
                LBL_REG1.ForeColor = FNCT_COLOR.Set_VB_Color(RED)
                LBL_REG1.Text = "*** Insufficient Capacity - The Downstream Regulator Cannot Maintain Its Set Pressure"
            ' Neither regulator fell to or below its set pressure, so N_STAGE stayed 0.
            Case Else
                LBL_REG1.Text = "Sufficient Capacity - Both Regulators Can Maintain Their Set Pressures At The Maximum Flow Rate"
        End Select

        ' *** Supply / Inlet Maximum Operating Pressures ***

        CHK = FNCT_CVAL.CVal(DAT_UP_SUP1.Text)
        ' This check compares the entered inlet pressure CHK1 with the DAT_UP_SUP1 value CHK, both
        ' read as typed, without any unit conversion.
        CHK1 = FNCT_CVAL.CVal(DAT_MINP_SUP1.Text)

        DAT_UP1_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(CHK, CHK1, 0, REGCODE))
        DAT_UP1_MAXC.Text = Format(CHK1, FNCT_DEC.DEC(10).FORMAT_STR) & P_UNITS
        DAT_UP1_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_UP_SUP1.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_UNITS
        DAT_UP1_MAOP.ForeColor = DAT_UP1_MAXC.ForeColor
        ' The percentage is CHK1 over CHK; for example, 45 against 60 shows 75. A zero or negative
        ' CHK cannot be divided by, so a fill string is shown instead.
        If (CHK > 0) Then
            DAT_UP1_MAOP.Text = Format(CHK1 / CHK * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_UP1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        ' ************************************
        ' *** Intermediate Maximum Operating Pressures ***
        ' ************************************

        CHK = FNCT_CVAL.CVal(DAT_INT1.Text)
        ' This reads back the displayed inlet text, which carries a unit suffix, so CVal must pick
        ' out the number ahead of the unit, and the check uses the rounded value as shown.
        CHK1 = FNCT_CVAL.CVal(DAT_INP_INT1.Text)

        DAT_INT1_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(CHK, CHK1, 0, REGCODE))
        DAT_INT1_MAXC.Text = Format(CHK1, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1
        DAT_INT1_MAXA.ForeColor = DAT_INT1_MAXC.ForeColor
        DAT_INT1_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_INT1.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1
        DAT_INT1_MAOP.ForeColor = DAT_INT1_MAXA.ForeColor
        If (CHK > 0) Then
            DAT_INT1_MAOP.Text = Format(CHK1 / CHK * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_INT1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
        '**************************************
        P_REG2 = " " & P_REG2
        ' The second stage unit labels are given a leading space, as the first stage labels were
        ' before use.
        P_RLF2 = " " & P_RLF2

        '
        ' ADJUST SECOND STAGE VALUES.
        '
        DAT_INP_SUP2.Text = DAT_OUTP_INT1.Text
        ' The second stage supply pipe and regulator results are scaled with P_SF and labelled
        ' with the first regulator's unit, the same unit as the first stage intermediate they
        ' continue from.
        DAT_OUTP_SUP2.Text = Format(P_SUP2_OUT / P_SF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1
        DAT_Q_SUP2.Text = DAT_Q_SUP1.Text
        '
        DAT_MAXVEL_SUP2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(V_SUPD, VEL_LMT, 0))
        DAT_MAXVEL_SUP2.Text = Format(V_SUPD / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR) & TEMP_STR
        '
        DAT_INP_REG2.Text = DAT_OUTP_SUP2.Text
        DAT_OUTP_REG2.Text = Format(P_OUT2 / P_SF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1
        DAT_Q_REG2.Text = DAT_Q_SUP2.Text
        '
        DAT_INP_INT2.Text = DAT_OUTP_REG2.Text
        ' From the second stage intermediate pipe on, results use the second regulator's factor
        ' P_SF2 and its unit.
        DAT_OUTP_INT2.Text = Format(P_INT2_OUT / P_SF2, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2
        DAT_Q_INT2.Text = DAT_Q_SUP2.Text

        DAT_MAXVEL_INT2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(V_INTD, VEL_LMT, 0))
        DAT_MAXVEL_INT2.Text = Format(V_INTD / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR) & TEMP_STR
        '
        DAT_INP_RLF2.Text = DAT_OUTP_INT2.Text
        ' As in the first stage, the relief outlet shows the entered stack pressure unconverted,
        ' with zero flow.
        DAT_OUTP_RLF2.Text = Format(P_OSTK, FNCT_DEC.DEC(10).FORMAT_STR) & P_RLF2
        DAT_Q_RLF2.Text = Format(0, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS
        strTmp = "Continuously Closed - "
        strTmp += "Normal Operating Conditions. The Valve Will Remain Closed."
        DAT_OP_RLF2.Text = strTmp
        '
        DAT_INP_STK2.Text = DAT_OUTP_RLF2.Text
        DAT_OUTP_STK2.Text = DAT_INP_STK2.Text
        DAT_Q_STK2.Text = DAT_Q_RLF2.Text

        DAT_MAXVEL_STK2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(V_STKD, VEL_LMT, 0))
        DAT_MAXVEL_STK2.Text = Format(V_STKD / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR) & TEMP_STR
        '
        ' ************************************
        ' *** Second Stage Maximum Operating Pressures ***
        ' ************************************

        CHK = FNCT_CVAL.CVal(DAT_UP_SUP2.Text)
        ' The second stage supply check uses the first stage intermediate outlet text, which is
        ' the pressure arriving at the second stage supply pipe.
        CHK1 = FNCT_CVAL.CVal(DAT_OUTP_INT1.Text)

        DAT_UP2_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(CHK, CHK1, 0, REGCODE))
        DAT_UP2_MAXC.Text = Format(CHK1, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1
        DAT_UP2_MAXA.ForeColor = DAT_UP2_MAXC.ForeColor
        DAT_UP2_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_UP_SUP2.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1
        DAT_UP2_MAOP.ForeColor = DAT_UP2_MAXA.ForeColor

        If (CHK > 0) Then
            DAT_UP2_MAOP.Text = Format(CHK1 / CHK * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_UP2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        CHK = FNCT_CVAL.CVal(DAT_INT2.Text)
        ' The second intermediate check reads the regulator outlet pressure back from the
        ' displayed inlet text of that pipe.
        CHK1 = FNCT_CVAL.CVal(DAT_INP_INT2.Text)

        DAT_INT2_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(CHK, CHK1, 0, REGCODE))
        DAT_INT2_MAXC.Text = Format(CHK1, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2
        DAT_INT2_MAXA.ForeColor = DAT_INT2_MAXC.ForeColor
        DAT_INT2_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_INT2.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2
        DAT_INT2_MAOP.ForeColor = DAT_INT2_MAXA.ForeColor
        If (CHK > 0) Then
            DAT_INT2_MAOP.Text = Format(CHK1 / CHK * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_INT2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
        '
        DAT_INP_DOWN.Text = DAT_OUTP_INT2.Text
        ' P_DOWN is the pressure left after the outlet pipe at the full downstream flow.
        DAT_OUTP_DOWN.Text = Format(P_DOWN / P_SF2, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2
        DAT_Q_DOWN.Text = Format(S_DOWN / Q_FACT, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS

        DAT_MAXVEL_DOWN.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(V_DOWN, VEL_LMT, 0))
        DAT_MAXVEL_DOWN.Text = Format(V_DOWN / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR) & " " & TEMP_STR
        '
        ' ************************************
        ' *** Outlet Maximum Operating Pressures ***
        ' ************************************

        CHK = FNCT_CVAL.CVal(DAT_OUTLET.Text)
        ' The outlet check uses the second stage intermediate outlet text, not P_DOWN.
        CHK1 = FNCT_CVAL.CVal(DAT_OUTP_INT2.Text)

        DAT_OUT_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(CHK, CHK1, 0, REGCODE))

        DAT_OUT_MAXC.Text = Format(CHK1, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2
        DAT_OUT_MAXA.ForeColor = DAT_OUT_MAXC.ForeColor
        DAT_OUT_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_OUTLET.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2

        DAT_OUT_MAOP.ForeColor = DAT_OUT_MAXA.ForeColor

        If (CHK > 0) Then
            DAT_OUT_MAOP.Text = Format(CHK1 / CHK * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_OUT_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
        '********************
        '****************************************************************************************
        '*************************************************************************************************

Exit_Renamed:
        ' Turns off the error trap so that an error in the cleanup below cannot jump back into the
        ' handler.
        On Error GoTo 0

        ' Clears the wait state on the normal path and after every rejection.
        FNCT_APP.Set_App_Wait(0)

        Exit Function

Err_Renamed:

        ' Clears the wait state on the error path as well, before the message is shown.
        FNCT_APP.Set_App_Wait(0)

        Call MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")

        ' CALC_ERR is not local to this function; the function's own result keeps whatever value
        ' it held when the error occurred.
        CALC_ERR = -9

        ' Resume clears the pending error and carries on at the exit label, so the exit code runs
        ' on this path too.
        Resume Exit_Renamed

    End Function
End Class
