Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks every input for the two-stage station, searches for the flows at which both stages'
    ''' relief valves discharge at the specified stack outlet pressures, then writes pressures,
    ''' flows, velocities, capacities and MAOP percentages to the form. It returns -1 for rejected
    ''' input or when no solution is found, and -99 when the user declines to run with an empty
    ''' piping list. It returns -3 when a regulator calculation fails, and leaves the default 0 on
    ''' the converged path. A nonzero ALLOW_EMPTY suppresses the empty-list prompts.
    ''' </summary>
    Private Function Calc_Fail_Fail_2(ByRef ALLOW_EMPTY As Short) As Short
        'FAIL/FAIL PIPING AND REGULATOR CALCULATIONS

        On Error GoTo ERR_SUB

        Dim I As Short
        Dim H As Short
        Dim STEP_IDX As Short
        Dim ZF_FLAG As Short
        Dim EQ_SUP1 As Short
        Dim EQ_INT1 As Short
        Dim EQ_STK1 As Short
        Dim EQ_INT2 As Short
        Dim EQ_STK2 As Short
        Dim REG_CODE1 As Short
        Dim REG_CODE2 As Short
        Dim RELF_CODE1 As Short
        Dim RELF_CODE2 As Short
        Dim COUNT_RLF1 As Short
        Dim COUNT_RLF2 As Short
        Dim N_SUP1 As Short
        Dim N_INT1 As Short
        Dim N_STK1 As Short
        Dim N_SUP2 As Short
        Dim N_INT2 As Short
        Dim N_STK2 As Short
        Dim N_OUTLET As Short
        Dim SOLN1 As Short
        Dim SOLN2 As Short
        Dim ITER As Short
        Dim CONVERGED As Short
        Dim ON_OFF_1 As Short
        Dim ON_OFF_2 As Short

        Dim FACT_SUP1 As Single
        Dim FACTOR_Q_K As Single
        Dim FACTOR_PUS1 As Single
        Dim FACTOR_PUS_REG1 As Single
        Dim FACTOR_PUS_RLF1 As Single
        Dim FACTOR_PUS_REG2 As Single
        Dim FACTOR_PUS_RLF2 As Single
        Dim FACTOR_P_K As Single
        Dim UP_PRESS As Single
        Dim ELEV_K As Single
        Dim ELEV_Z As Single
        Dim TEMP_REG1 As Single
        Dim EFF_SUP1_K As Single
        Dim EFF_INT1_K As Single
        Dim EFF_STK1_K As Single
        Dim EFF_INT2_K As Single
        Dim EFF_STK2_K As Single
        Dim CG_REG1 As Single
        Dim CG_REG2 As Single
        Dim SETP_REG1_K As Single
        Dim SETP_REG2_K As Single
        Dim setp_down1 As Single
        Dim setp_down2 As Single
        Dim OUTLET_RLF1 As Single
        Dim OUTLET_RLF2 As Single
        Dim FACTOR_RLF1 As Single
        Dim FACTOR_RLF2 As Single
        Dim SETP_RLF1_K As Single
        Dim SETP_RLF2_K As Single
        Dim RESETP_RLF1_K As Single
        Dim RESETP_RLF2_K As Single
        Dim DP_MIN_RLF1_K As Single
        Dim DP_MIN_RLF2_K As Single
        Dim BUILD_RLF2_K As Single
        Dim SPEC_OUT_STK1 As Single
        Dim SPEC_OUT_STK2 As Single

        Dim D_SUP1 As Single
        Dim L_SUP1 As Single
        Dim R_SUP1 As Single
        Dim D_INT1 As Single
        Dim L_INT1 As Single
        Dim R_INT1 As Single
        Dim D_STK1 As Single
        Dim L_STK1 As Single
        Dim R_STK1 As Single
        Dim D_SUP2 As Single
        Dim L_SUP2 As Single
        Dim R_SUP2 As Single
        Dim D_INT2 As Single
        Dim L_INT2 As Single
        Dim R_INT2 As Single
        Dim D_STK2 As Single
        Dim L_STK2 As Single
        Dim R_STK2 As Single
        Dim D_OUTLET As Single
        Dim L_OUTLET As Single
        Dim R_OUTLET As Single
        Dim L_INT1_HDR As Single
        Dim D_INT1_HDR As Single
        Dim L_INT1_BR As Single
        Dim D_INT1_BR As Single
        Dim L_INT2_HDR As Single
        Dim D_INT2_HDR As Single
        Dim L_INT2_BR As Single
        Dim D_INT2_BR As Single

        Dim OUT_SUP1 As Single
        Dim OUT_INT1 As Single
        Dim P_HDR1 As Single
        Dim INLET_P_RLF1 As Single
        Dim OUT_RLF1 As Single
        Dim OUT_STK1 As Single
        Dim OUT_SUP2 As Single
        Dim OUT_INT2 As Single
        Dim P_HDR2 As Single
        Dim INLET_P_RLF2 As Single
        Dim OUT_RLF2 As Single
        Dim OUT_STK2 As Single
        Dim OUT_DOWN As Single
        Dim P_TEMP1 As Single
        Dim P_TEMP2 As Single
        Dim P_INT1_MAX As Single
        Dim P_INT2_MAX As Single
        Dim P_UP2_MAX As Single
        Dim P_DOWN_MAX As Single

        Dim ZB As Single
        Dim VEL_SUP1 As Single
        Dim VEL_INT1 As Single
        Dim VEL_STK1 As Single
        Dim VEL_SUP2 As Single
        Dim VEL_INT2 As Single
        Dim VEL_STK2 As Single
        Dim VEL_DOWN As Single
        Dim VEL_HDR As Single
        Dim VELK As Single
        Dim VEL_LIMIT As Single
        Dim Pvalue_Temp_A As Single
        Dim Pvalue_Temp_C As Single

        Dim curr_q As Double
        Dim curr_q_r As Double
        Dim MINQ_DOWN_K As Double
        Dim Q_STEP As Double
        Dim Q_LO As Double
        Dim Q_HI As Double
        Dim Q_TOTAL As Double
        Dim Q_FAIL_2 As Double
        Dim Q_RLF1 As Double
        Dim Q_RLF2 As Double
        Dim LAST_Q As Double
        Dim MAX_Q_RLF1 As Double
        Dim MAX_Q_RLF2 As Double
        Dim MAX_Q_REG1 As Double
        Dim MAX_Q_REG2 As Double

        Dim QUS As String
        Dim PUS_SUP1 As String
        Dim PUS_REG1 As String
        Dim PUS_RLF1 As String
        Dim PUS_REG2 As String
        Dim PUS_RLF2 As String
        Dim ZUS As String
        Dim VELUS As String
        Dim TXTTEMP_1 As String

        '
        'ARE INPUT DATA VALUES CONSISTENT FOR PERFORMING THE COMPONENT CALCULATIONS.
        '
        EQ_SUP1 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_SUP1)

        ' Each component count is read before its values so that an empty list can be told apart
        ' from a list whose totals are zero. The N_ counts later decide whether a section goes
        ' through Calc_Pipe or passes its inlet pressure through unchanged.
        N_SUP1 = COMP_SUP1.Items.Count

        ' The four trailing zero arguments fill the header and branch slots. Only the intermediate
        ' sections read those slots back.
        FNCT_COMP.Get_Comp_Values(COMP_SUP1, EQ_SUP1, D_SUP1, L_SUP1, R_SUP1, 0, 0, 0, 0)

        ' FACT_SUP1 comes from the supply efficiency unit and is reused for every efficiency on
        ' the form, including the second stage's. All efficiency entries are therefore read in
        ' that one unit.
        FACT_SUP1 = FNCT_CALCFACT.Calc_Fact("EUS", UNIT_LST_EUS_SUP1.Text, 0)
        ' Every _K value is the field text parsed by CVal and multiplied by its unit factor,
        ' giving the internal unit used in all calculations. Results are divided by the same
        ' factor again when they are displayed.
        EFF_SUP1_K = CSng(FNCT_CVAL.CVal(DAT_EFF_SUP1.Text) * FACT_SUP1)

        QUS = UNIT_LST_QUS.Text
        FACTOR_Q_K = FNCT_CALCFACT.Calc_Fact("QUS", QUS, 0)

        PUS_SUP1 = UNIT_LST_PUS_SUP1.Text
        FACTOR_PUS1 = FNCT_CALCFACT.Calc_Fact("PUS", PUS_SUP1, 0)

        UP_PRESS = CSng(FNCT_CVAL.CVal(DAT_MAXP_SUP1.Text) * FACTOR_PUS1)

        ELEV_K = CSng(FNCT_CVAL.CVal(DAT_ELEV_SUP1.Text))

        ZUS = UNIT_LST_ZUS_SUP1.Text
        ' ELEV_K keeps the raw entry because atmospheric-pressure method 11 reads the same field
        ' as a pressure. ELEV_Z is the length-converted elevation that every other method, and
        ' every pipe call, uses.
        ELEV_Z = CSng(ELEV_K * FNCT_CALCFACT.Calc_Fact("LUS", ZUS, 0))

        ' Calc_T converts the entered temperature to the "R" scale. TEMP_REG1 is then the single
        ' temperature passed to every pipe, regulator, relief and velocity call for both stages.
        TEMP_REG1 = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS_SUP1.Text, "R", FNCT_CVAL.CVal(DAT_TEMP_SUP1.Text))

        If TEMP_REG1 <= 0 Then
            MsgBox("Unacceptable Average Temperature.", vbCritical, "LantaNia Error...")

            ' Each rejection selects the tab pair holding the bad entry and focuses it before
            ' jumping to ERROR_EXIT1, so the user lands on the field to correct.
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP

            DAT_TEMP_SUP1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        I = 1
        REG_CODE1 = FNCT_PROP.Find_Prop_IDX(I, DAT_LST_REG1.Text)
        If REG_CODE1 = 0 Then
            MsgBox("Unacceptable Upstream Regulator Size/Type Code.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG

            DAT_LST_REG1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        CG_REG1 = FNCT_PROP.REG(REG_CODE1).CG_F

        PUS_REG1 = UNIT_LST_PUS_REG1.Text
        FACTOR_PUS_REG1 = FNCT_CALCFACT.Calc_Fact("PUS", PUS_REG1, 0)
        SETP_REG1_K = CSng(FNCT_CVAL.CVal(DAT_SETP_REG1.Text) * FACTOR_PUS_REG1)

        ' setp_down1 starts as the first-stage set pressure. The second-stage set-pressure check
        ' compares against it before the search begins; during the search it is overwritten with
        ' the computed regulator outlet pressure.
        setp_down1 = SETP_REG1_K

        COUNT_RLF1 = CShort(FNCT_CVAL.CVal(DAT_LST_NO_RLF1.Text))
        EFF_INT1_K = CSng(FNCT_CVAL.CVal(DAT_EFF_INT1.Text) * FACT_SUP1)

        EQ_INT1 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT1)

        N_INT1 = COMP_INT1.Items.Count
        FNCT_COMP.Get_Comp_Values(COMP_INT1, EQ_INT1, D_INT1, L_INT1, R_INT1, L_INT1_HDR, D_INT1_HDR, L_INT1_BR, D_INT1_BR)

        MINQ_DOWN_K = FNCT_CVAL.CVal(DAT_MINQ_DOWN.Text) * FACTOR_Q_K

        ' OUTLET_RLF1 comes from the same DAT_INT1 entry that serves as the allowable value in the
        ' intermediate MAOP percentage. It is converted with the supply pressure factor, and only
        ' Calc_Max_RV reads it.
        OUTLET_RLF1 = CSng(FNCT_CVAL.CVal(DAT_INT1.Text) * FACTOR_PUS1)

        I = 6
        RELF_CODE1 = FNCT_PROP.Find_Prop_IDX(I, DAT_LST_RLF1.Text)
        If RELF_CODE1 = 0 Then
            MsgBox("Unacceptable Relief Valve Size/Type Code.", vbCritical, "LantaNia Error...")

            TB_BOTTOM1.SelectedIndex = TB_RLF
            TB_TOP.SelectedIndex = TB_1ST

            DAT_LST_RLF1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        FACTOR_RLF1 = CSng(FNCT_CVAL.CVal(DAT_FACTOR_RLF1.Text))

        ' For relief-valve equations 12, 13, 14, 19 and 20, the entered factor is multiplied by the
        ' area-unit factor. Other equations use the factor exactly as typed.
        Select Case FNCT_PROP.RLF(RELF_CODE1).EQ
            Case 12, 13, 14, 19, 20
                FACTOR_RLF1 = CSng(FACTOR_RLF1 * FNCT_CALCFACT.Calc_Fact("AUS", UNIT_LST_AUS_RLF1.Text, 0))
        End Select

        PUS_RLF1 = UNIT_LST_PUS_RLF1.Text
        FACTOR_PUS_RLF1 = FNCT_CALCFACT.Calc_Fact("PUS", PUS_RLF1, 0)

        SETP_RLF1_K = CSng(FNCT_CVAL.CVal(DAT_SETP_RLF1.Text) * FACTOR_PUS_RLF1)

        FACTOR_P_K = FNCT_CALCFACT.Calc_Fact("PUS", FNCT_PROP.RLF(RELF_CODE1).PUS, 0)

        ' The valve table's reset differential is converted from the valve's own pressure unit and
        ' then subtracted from the set pressure. For example, a set pressure of 60 with a
        ' differential of 5 leaves RESETP_RLF1_K at 55, the threshold used by the popping check
        ' after the search.
        RESETP_RLF1_K = FNCT_PROP.RLF(RELF_CODE1).DP_RESET * FACTOR_P_K
        RESETP_RLF1_K = SETP_RLF1_K - RESETP_RLF1_K

        DP_MIN_RLF1_K = 0

        ' The valve's minimum flowing differential applies only when preference 11 is zero.
        ' Otherwise DP_MIN_RLF1_K stays 0, and the differential warning in the results then
        ' appears only if the relief inlet is below its outlet.
        If FNCT_GLOBAL.PREF(PREF_IDX_IGNORE_DP) = 0 Then
            DP_MIN_RLF1_K = FNCT_PROP.RLF(RELF_CODE1).DP_MIN * FACTOR_P_K

        End If

        EFF_STK1_K = CSng(FNCT_CVAL.CVal(DAT_EFF_STK1.Text) * FACT_SUP1)

        EQ_STK1 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_STK1)
        N_STK1 = COMP_STK1.Items.Count

        FNCT_COMP.Get_Comp_Values(COMP_STK1, EQ_STK1, D_STK1, L_STK1, R_STK1, 0, 0, 0, 0)

        ' SPEC_OUT_STK1 holds the specified first-stage stack outlet pressure. It is the target the
        ' first-stage flow search must reach and the lower bound for several of its checks.
        SPEC_OUT_STK1 = CSng(FNCT_CVAL.CVal(DAT_QOUTP_STK1.Text) * FACTOR_PUS_RLF1)

        ' PATM has to be known before the -PATM range checks that follow. Method 11 converts the
        ' raw elevation entry with a pressure factor and uses it directly; every other method
        ' computes PATM from the converted elevation.
        Select Case patm_method

            Case 11

                PATM = CSng(ELEV_K * FNCT_CALCFACT.Calc_Fact("PUS", ZUS, 0))

            Case Else

                PATM = FNCT_PATM.Calc_Patm(ELEV_Z, ELEV_Z, patm_method)

        End Select

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", vbCritical, "LantaNia Error...")
            DAT_ELEV_SUP1.Focus()
            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If COUNT_RLF1 <= 0 Then
            MsgBox("Unacceptable First Stage Relief Valve Count.", vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF

            DAT_LST_NO_RLF1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        ' A gauge pressure below -PATM would be below zero absolute. This check and the similar
        ' pressure checks below refuse such values.
        If SPEC_OUT_STK1 < -PATM Then

            MsgBox("Unacceptable First Stage Stack Outlet Pressure Value.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_STK

            DAT_QOUTP_STK1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        ' An empty list is accepted only when ALLOW_EMPTY is nonzero or the user answers Yes, and
        ' the default button is No. A refusal returns -99 rather than -1, so the caller can tell a
        ' cancelled run from bad data.
        If N_SUP1 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Supply Piping - Ignore & Continue...", vbCritical + vbQuestion + vbYesNo + vbDefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_SUP

                    COMP_SUP1.Focus()

                    Calc_Fail_Fail_2 = -99
                    GoTo ERROR_EXIT1

                End If

            End If

        End If

        ' A list that has components must yield positive G_ and T_ values. The supply efficiency
        ' is checked only in this case, because an empty supply section is never passed to
        ' Calc_Pipe.
        If N_SUP1 <> 0 Then
            If D_SUP1 <= 0 Or L_SUP1 <= 0 Then
                MsgBox("Unacceptable First Stage Supply Components.", vbCritical, "LantaNia Error...")

                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP

                COMP_SUP1.Focus()

                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1

            End If

            If EFF_SUP1_K <= 0 Then
                MsgBox("Unacceptable Efficiency Value.", vbCritical, "LantaNia Error...")

                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP

                DAT_EFF_SUP1.Focus()

                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1

            End If

        End If

        If N_INT1 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Intermediate Piping - Ignore & Continue...", vbCritical + vbQuestion + vbYesNo + vbDefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_INT

                    COMP_INT1.Focus()

                    Calc_Fail_Fail_2 = -99
                    GoTo ERROR_EXIT1

                End If

            End If

        End If

        If N_INT1 <> 0 Then
            If D_INT1 <= 0 Or L_INT1 <= 0 Then
                MsgBox("Unacceptable First Stage Intermediate Components.", vbCritical, "LantaNia Error...")

                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_INT

                COMP_INT1.Focus()

                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1

            End If

        End If

        If N_STK1 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Stack Piping - Ignore & Continue...", vbCritical + vbQuestion + vbYesNo + vbDefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_STK

                    COMP_STK1.Focus()

                    Calc_Fail_Fail_2 = -99
                    GoTo ERROR_EXIT1

                End If

            End If

        End If

        If N_STK1 <> 0 Then
            If D_STK1 <= 0 Or L_STK1 <= 0 Then

                MsgBox("Unacceptable First Stage Stack Components.", vbCritical, "LantaNia Error...")

                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_STK

                COMP_STK1.Focus()

                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1

            End If

        End If
        ' Unlike the supply efficiency, the intermediate and stack efficiencies are checked even
        ' when their lists are empty.
        If EFF_INT1_K <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_INT

            DAT_EFF_INT1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If
        If EFF_STK1_K <= 0 Then

            MsgBox("Unacceptable Stack Efficiency Value.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_STK

            DAT_EFF_STK1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If UP_PRESS < -PATM Then
            MsgBox("Unacceptable Inlet Pressure Value.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP

            DAT_MAXP_SUP1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If CG_REG1 <= 0 Then
            MsgBox("Unacceptable Regulator Factor.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG

            DAT_WFACT_REG1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If MINQ_DOWN_K < 0 Then
            MsgBox("Unacceptable Minimum Downstream Flow Rate Value.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_OUT

            DAT_MINQ_DOWN.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If SETP_RLF1_K < -PATM Then
            MsgBox("Unacceptable First Stage Relief Valve Set Pressure.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF

            DAT_SETP_RLF1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        ' The first regulator may not be set above the pressure feeding it. The search treats any
        ' flow at which the supply outlet falls below SETP_REG1_K as too high.
        If SETP_REG1_K > UP_PRESS Then
            MsgBox("First Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG

            DAT_SETP_REG1.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1
        End If

        ' Ck_GP_Values returns 0 when GP fails its check. This path sets -1 and shows no message
        ' of its own here.
        If FNCT_GP.Ck_GP_Values(GP, 1, 1, 0) = 0 Then
            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP

            DAT_ELEV_SUP1.Focus()

            GoTo ERROR_EXIT1

        End If

        ' The second-stage supply list is read with the first-stage intermediate equation, and
        ' inside the search it is also sized with the first-stage intermediate efficiency.
        N_SUP2 = COMP_SUP2.Items.Count

        FNCT_COMP.Get_Comp_Values(COMP_SUP2, EQ_INT1, D_SUP2, L_SUP2, R_SUP2, 0, 0, 0, 0)

        I = 1
        REG_CODE2 = FNCT_PROP.Find_Prop_IDX(I, DAT_LST_REG2.Text)
        If REG_CODE2 = 0 Then
            MsgBox("Unacceptable Downstream Regulator Size/Type Code.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG

            DAT_LST_REG2.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        CG_REG2 = FNCT_PROP.REG(REG_CODE2).CG_F

        PUS_REG2 = UNIT_LST_PUS_REG2.Text
        FACTOR_PUS_REG2 = FNCT_CALCFACT.Calc_Fact("PUS", PUS_REG2, 0)
        SETP_REG2_K = CSng(FNCT_CVAL.CVal(DAT_SETP_REG2.Text) * FACTOR_PUS_REG2)

        COUNT_RLF2 = CShort(FNCT_CVAL.CVal(DAT_LST_NO_RLF2.Text))
        EFF_INT2_K = CSng(FNCT_CVAL.CVal(DAT_EFF_INT2.Text) * FACT_SUP1)

        EQ_INT2 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT2)

        N_INT2 = COMP_INT2.Items.Count
        ' This read also returns the header and branch values for the second-stage intermediate
        ' list. L_INT2_BR and D_INT2_BR hold the second-stage branch values.
        FNCT_COMP.Get_Comp_Values(COMP_INT2, EQ_INT2, D_INT2, L_INT2, R_INT2, L_INT2_HDR, D_INT2_HDR, L_INT2_BR, D_INT2_BR)

        OUTLET_RLF2 = CSng(FNCT_CVAL.CVal(DAT_INT2.Text) * FACTOR_PUS_REG2)

        I = 6
        RELF_CODE2 = FNCT_PROP.Find_Prop_IDX(I, DAT_LST_RLF2.Text)
        If RELF_CODE2 = 0 Then
            MsgBox("Unacceptable Relief Valve Size/Type Code.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF

            DAT_LST_RLF2.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If
        FACTOR_RLF2 = CSng(FNCT_CVAL.CVal(DAT_FACT_RLF2.Text))

        Select Case FNCT_PROP.RLF(RELF_CODE2).EQ
            Case 12, 13, 14, 19, 20
                FACTOR_RLF2 = CSng(FACTOR_RLF2 * FNCT_CALCFACT.Calc_Fact("AUS", UNIT_LST_AUS_RLF2.Text, 0))
        End Select

        PUS_RLF2 = UNIT_LST_PUS_RLF2.Text
        FACTOR_PUS_RLF2 = FNCT_CALCFACT.Calc_Fact("PUS", PUS_RLF2, 0)

        SETP_RLF2_K = CSng(FNCT_CVAL.CVal(DAT_SETP_RLF2.Text) * FACTOR_PUS_RLF2)

        FACTOR_P_K = FNCT_CALCFACT.Calc_Fact("PUS", FNCT_PROP.RLF(RELF_CODE2).PUS, 0)

        RESETP_RLF2_K = FNCT_PROP.RLF(RELF_CODE2).DP_RESET * FACTOR_P_K
        RESETP_RLF2_K = SETP_RLF2_K - RESETP_RLF2_K

        DP_MIN_RLF2_K = 0

        If FNCT_GLOBAL.PREF(PREF_IDX_IGNORE_DP) = 0 Then
            DP_MIN_RLF2_K = FNCT_PROP.RLF(RELF_CODE2).DP_MIN * FACTOR_P_K

        End If

        ' The build-up pressure is folded into SETP_RLF2_K, so the range check, the relief calls,
        ' the popping maximum and the capacity calculation all see set pressure plus build-up.
        ' RESETP_RLF2_K was derived earlier from the set pressure without the build-up.
        BUILD_RLF2_K = CSng(FNCT_CVAL.CVal(DAT_BUILD_RLF2.Text) * FACTOR_PUS_REG2)

        SETP_RLF2_K = SETP_RLF2_K + BUILD_RLF2_K

        ' The second-stage stack takes its efficiency and equation from the first-stage stack
        ' fields, DAT_EFF_STK1 and DAT_LST_EQN_STK1.
        EFF_STK2_K = CSng(FNCT_CVAL.CVal(DAT_EFF_STK1.Text) * FACT_SUP1)

        EQ_STK2 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_STK1)

        N_STK2 = COMP_STK2.Items.Count
        FNCT_COMP.Get_Comp_Values(COMP_STK2, EQ_STK2, D_STK2, L_STK2, R_STK2, 0, 0, 0, 0)

        SPEC_OUT_STK2 = CSng(FNCT_CVAL.CVal(DAT_QOUTP_STK2.Text) * FACTOR_PUS_RLF2)

        ' The outlet piping is read with the second-stage intermediate equation. It is evaluated
        ' only after the search, at the minimum downstream flow.
        N_OUTLET = COMP_OUTLET.Items.Count
        FNCT_COMP.Get_Comp_Values(COMP_OUTLET, EQ_INT2, D_OUTLET, L_OUTLET, R_OUTLET, 0, 0, 0, 0)

        MINQ_DOWN_K = FNCT_CVAL.CVal(DAT_MINQ_DOWN.Text) * FACTOR_Q_K

        If SPEC_OUT_STK2 < -PATM Then

            MsgBox("Unacceptable Second Stage Stack Outlet Pressure Value.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_STK

            DAT_QOUTP_STK2.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If COUNT_RLF2 <= 0 Then
            MsgBox("Unacceptable Second Stage Relief Valve Count.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF

            DAT_LST_NO_RLF2.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If N_SUP2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Supply Piping - Ignore & Continue...", vbCritical + vbQuestion + vbYesNo + vbDefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_SUP

                    COMP_SUP2.Focus()

                    Calc_Fail_Fail_2 = -99
                    GoTo ERROR_EXIT1

                End If

            End If

        End If

        If N_SUP2 <> 0 Then
            If D_SUP2 <= 0 Or L_SUP2 <= 0 Then
                MsgBox("Unacceptable Second Stage Supply Components.", vbCritical, "LantaNia Error...")

                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_SUP

                COMP_SUP2.Focus()

                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1

            End If

        End If

        If N_INT2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Intermdeiate Piping - Ignore & Continue...", vbCritical + vbQuestion + vbYesNo + vbDefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_INT

                    COMP_INT2.Focus()

                    Calc_Fail_Fail_2 = -99
                    GoTo ERROR_EXIT1

                End If

            End If

        End If

        If N_INT2 <> 0 Then
            If D_INT2 <= 0 Or L_INT2 <= 0 Then
                MsgBox("Unacceptable Second Stage Intermediate Components.", vbCritical, "LantaNia Error...")

                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_INT

                COMP_INT2.Focus()

                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1

            End If

        End If

        If EFF_INT2_K <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_INT

            DAT_EFF_INT2.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        If N_OUTLET = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", vbCritical + vbQuestion + vbYesNo + vbDefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_OUT

                    COMP_OUTLET.Focus()

                    Calc_Fail_Fail_2 = -99
                    GoTo ERROR_EXIT1

                End If

            End If

        End If
        If N_OUTLET <> 0 Then

            If D_OUTLET <= 0 Or L_OUTLET <= 0 Then
                MsgBox("Unacceptable Outlet Components.", vbCritical, "LantaNia Error...")

                TB_TOP.SelectedIndex = TB_OUT

                COMP_OUTLET.Focus()

                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1

            End If

        End If
        If N_STK2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", vbCritical + vbQuestion + vbYesNo + vbDefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_STK

                    COMP_STK2.Focus()

                    Calc_Fail_Fail_2 = -99
                    GoTo ERROR_EXIT1

                End If

            End If

        End If
        If N_STK2 <> 0 Then
            If D_STK2 <= 0 Or L_STK2 <= 0 Then
                MsgBox("Unacceptable Second Cut Stack Components.", vbCritical, "LantaNia Error...")

                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_STK

                COMP_STK2.Focus()

                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1

            End If

        End If

        If CG_REG2 <= 0 Then
            MsgBox("Unacceptable Second Stage Regulator Factor.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG

            DAT_LST_REG2.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If
        If SETP_RLF2_K < -PATM Then
            MsgBox("Unacceptable Second Stage Relief Valve Set Pressure Plus Minimum Build-Up Pressure Value.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF

            DAT_SETP_RLF2.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1

        End If

        ' setp_down1 still equals SETP_REG1_K at this point. The second regulator's set pressure
        ' is therefore checked against the first regulator's set pressure, which is the second
        ' regulator's nominal supply.
        If SETP_REG2_K > setp_down1 Then
            MsgBox("Second Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", vbCritical, "LantaNia Error...")

            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG

            DAT_SETP_REG2.Focus()

            Calc_Fail_Fail_2 = -1
            GoTo ERROR_EXIT1
        End If

        '************************************************************
        '
        '   ITERATION CALCULATION VARIABLES.
        '
        '************************************************************

        curr_q = 9999999999.0
        ' curr_q and curr_q_r are very large ceilings. curr_q is never lowered, so every
        ' first-stage search spans MINQ_DOWN_K up to this value, and the first coarse step is
        ' about a tenth of it.
        curr_q_r = 9999999999.0

        H = 0
        ITER = 0
        ZF = 1
        ZB = 1
        ' The first pass assumes the second stage carries only the minimum downstream flow, so all
        ' other first-stage flow goes to the first-stage relief valves. Each later pass uses the
        ' previous pass's second-stage result instead.
        Q_FAIL_2 = MINQ_DOWN_K
        CONVERGED = 0
        ' LAST_Q is the upper bound for the second-stage search. The first pass therefore searches
        ' up to curr_q, and later passes search up to the previous Q_FAIL_2.
        LAST_Q = curr_q

        ' The wait state is switched on only here. ERROR_EXIT1 switches it off on every exit,
        ' including the validation exits above, where it was never switched on.
        FNCT_APP.Set_App_Wait(-1)

        ' Alternates the two searches because each depends on the other's result. The first stage
        ' needs Q_FAIL_2 to split its flow, and the second stage starts from the first stage's
        ' intermediate outlet pressure. The loop repeats until Q_FAIL_2 changes by less than Q_TOL
        ' or MAX_ITS passes are used.
        Do
            ITER = ITER + 1

            'FIRST STAGE FLOW
            H = 0
            ' Each first-stage search restarts from the full range rather than from the previous
            ' pass's bracket.
            Q_HI = curr_q
            Q_LO = MINQ_DOWN_K
            SOLN1 = 0

            Do
                H = H + 1
                ' Each narrowing pass samples 11 evenly spaced flows from Q_LO to Q_HI. For
                ' example, Q_LO 100 and Q_HI 1100 give a step of 100 and samples at 100, 200 and
                ' so on up to 1100.
                Q_STEP = (Q_HI - Q_LO) / 10
                For STEP_IDX = 0 To 10
                    Q_TOTAL = Q_LO + STEP_IDX * Q_STEP
                    ' Flow beyond what the second stage passes is split evenly over the
                    ' first-stage relief valves, and COUNT_RLF1 was checked to be positive. For
                    ' example, Q_TOTAL 500, Q_FAIL_2 200 and 3 valves give 100 per valve. The
                    ' value can be negative when Q_TOTAL is below Q_FAIL_2.
                    Q_RLF1 = (Q_TOTAL - Q_FAIL_2) / COUNT_RLF1
                    ' Samples with zero or negative flow are skipped and leave SOLN1 unchanged.
                    ' Because Q_LO is often clamped to 0, the first sample is frequently skipped.
                    If Q_TOTAL > 0 Then
                        If N_SUP1 <> 0 Then
                            ' In "P2" mode Calc_Pipe is given the upstream pressure and writes the
                            ' downstream pressure, here OUT_SUP1. The "P1" calls after the search
                            ' solve the other way, from a known downstream pressure back to the
                            ' upstream one.
                            FNCT_PIPECALC.Calc_Pipe(EQ_SUP1, "P2", D_SUP1, L_SUP1, EFF_SUP1_K, R_SUP1, Q_TOTAL, UP_PRESS, OUT_SUP1, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        Else
                            OUT_SUP1 = UP_PRESS
                        End If
                        ' Once the supply outlet falls below the regulator set pressure, this flow
                        ' and any higher flow are treated as too high. SOLN1 = -1 stops the scan
                        ' at the first such sample.
                        If OUT_SUP1 < SETP_REG1_K Then
                            SOLN1 = -1
                            Exit For
                        End If

                        ' The regulator is given an absolute inlet, inlet gauge plus PATM.
                        ' setp_down1 comes back holding the outlet, which the next statement
                        ' returns to gauge by subtracting PATM. A zero return aborts with -3.
                        If FNCT_REG.Calc_Reg("P2", REG_CODE1, CG_REG1, Q_TOTAL, OUT_SUP1 + PATM, setp_down1, PATM, pb, tb, sg, TEMP_REG1, cpcv, 1, ZF_FLAG, 0, 0) = 0 Then
                            MsgBox("Error Calculating First Stage Regulator Values.", vbCritical, "LantaNia Error...")
                            Calc_Fail_Fail_2 = -3
                            GoTo ERROR_EXIT1

                        End If

                        'ADJUST FOR ATMOSPHERIC PRESSURE
                        setp_down1 = setp_down1 - PATM

                        ' A regulator outlet below the stack discharge pressure leaves no pressure
                        ' drop to drive the relief path, so the flow is too high.
                        If setp_down1 < SPEC_OUT_STK1 Then
                            SOLN1 = -1
                            Exit For
                        End If

                        ' The main intermediate run carries Q_TOTAL, the header carries the
                        ' combined relief flow, and the last piece carries one valve's flow. A
                        ' zero T_ value passes the pressure through unchanged, and with no
                        ' intermediate components the relief inlet equals the regulator outlet.
                        If N_INT1 <> 0 Then
                            FNCT_PIPECALC.Calc_Pipe(EQ_INT1, "P2", D_INT1, L_INT1, EFF_INT1_K, R_INT1, Q_TOTAL, setp_down1, OUT_INT1, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                            If L_INT1_HDR <> 0 Then
                                FNCT_PIPECALC.Calc_Pipe(EQ_INT1, "P2", D_INT1_HDR, L_INT1_HDR, EFF_INT1_K, R_INT1, Q_RLF1 * COUNT_RLF1, OUT_INT1, P_HDR1, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                            Else
                                P_HDR1 = OUT_INT1
                            End If
                            If L_INT1_BR <> 0 Then
                                FNCT_PIPECALC.Calc_Pipe(EQ_INT1, "P2", D_INT1_BR, L_INT1_BR, EFF_INT1_K, R_INT1, Q_RLF1, P_HDR1, INLET_P_RLF1, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                            Else
                                INLET_P_RLF1 = P_HDR1
                            End If
                        Else
                            OUT_INT1 = setp_down1
                            P_HDR1 = OUT_INT1
                            INLET_P_RLF1 = P_HDR1
                        End If

                        ' The first-stage relief inlet pressure is compared with the second
                        ' regulator's set pressure. Falling below it marks the flow as too high.
                        If INLET_P_RLF1 < SETP_REG2_K Then
                            SOLN1 = -1
                            Exit For
                        End If

                        ' When no flow is left for the relief valves, the valve and stack checks
                        ' are skipped. The sample is neither a match nor a failure, and the scan
                        ' moves on.
                        If Q_RLF1 > 0 Then
                            ' Calc_Relief takes the absolute relief inlet and returns an absolute
                            ' outlet, which the code then converts back to gauge. A result of
                            ' -2367 sends control to ERR_SUB, and Ck_Verbose handles whatever the
                            ' call gathered in verbose.
                            err_no = FNCT_RV.Calc_Relief("P2", RELF_CODE1, FACTOR_RLF1, Q_RLF1, INLET_P_RLF1 + PATM, OUT_RLF1, TEMP_REG1, pb, tb, PATM, sg, cpcv, ZF, ZF_FLAG, SETP_RLF1_K, verbose, ignored)
                            If err_no = -2367 Then
                                GoTo ERR_SUB
                            End If
                            FNCT_MSG.Ck_Verbose(verbose)

                            OUT_RLF1 = OUT_RLF1 - PATM
                            If OUT_RLF1 < SPEC_OUT_STK1 Then
                                SOLN1 = -1
                                Exit For
                            End If

                            If N_STK1 <> 0 Then
                                FNCT_PIPECALC.Calc_Pipe(EQ_STK1, "P2", D_STK1, L_STK1, EFF_STK1_K, R_STK1, Q_RLF1, OUT_RLF1, OUT_STK1, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                            Else
                                OUT_STK1 = OUT_RLF1
                            End If

                            ' A stack outlet within P_TOL of the specified pressure is the
                            ' solution. SOLN1 = 1 ends the scan with every pressure variable still
                            ' holding the values for this flow, and the results use these values.
                            If Math.Abs(OUT_STK1 - SPEC_OUT_STK1) < FNCT_GLOBAL.P_TOL Then
                                SOLN1 = 1
                                Exit For
                            End If
                            ' A stack outlet below the target means this per-valve flow is larger
                            ' than the stack can pass at the specified discharge pressure.
                            If OUT_STK1 < SPEC_OUT_STK1 Then
                                SOLN1 = -1
                                Exit For
                            End If
                        End If

                        ' SOLN1 is 2 only in the final pass after narrowing, where the step is
                        ' normally zero and every sample is the same flow. The first evaluated
                        ' sample's pressures are kept.
                        If SOLN1 = 2 Then
                            Exit For
                        End If
                    End If
                Next STEP_IDX

                ' The search exits on a match (1), on a tolerance-limited point (2), or after a
                ' full scan with no failing sample (0). Only -1 narrows the range and repeats.
                If SOLN1 >= 0 Then
                    Exit Do
                End If

                ' The new bracket runs from the last good sample to the first failing one. For
                ' example, samples from 100 to 1100 that first fail at 600 give Q_LO 500 and Q_HI
                ' 600, so the next step is 10. If the very first sample failed, Q_LO restarts at
                ' 0.
                Q_LO = Q_TOTAL - Q_STEP
                If Q_LO < 0 Then
                    Q_LO = 0
                ElseIf STEP_IDX = 0 Then
                    Q_LO = 0
                End If
                ' Once the step is below Q_TOL, Q_HI drops to the last good sample. The next pass
                ' then re-evaluates that flow with SOLN1 = 2, so its pressures, not the failing
                ' sample's, are left for the results.
                If Q_STEP < FNCT_GLOBAL.Q_TOL Then
                    SOLN1 = 2
                    Q_HI = Q_TOTAL - Q_STEP
                Else
                    SOLN1 = 0
                    Q_HI = Q_TOTAL
                End If
            Loop

            ' SOLN1 still 0 means no sample failed and none matched the stack pressure. No flow in
            ' the range works, and the calculation stops with -1.
            If SOLN1 = 0 Then
                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1
            End If

            'SECOND STAGE FLOW
            Q_HI = LAST_Q
            ' The second-stage search runs from the minimum downstream flow up to the previous
            ' pass's second-stage flow, or up to curr_q on the first pass.
            Q_LO = MINQ_DOWN_K
            H = 0
            SOLN2 = 0

            Do
                H = H + 1
                Q_STEP = (Q_HI - Q_LO) / 10
                For STEP_IDX = 0 To 10
                    Q_FAIL_2 = Q_LO + STEP_IDX * Q_STEP
                    ' Second-stage flow above the minimum downstream flow goes to the second-stage
                    ' relief valves, split evenly over COUNT_RLF2. For example, Q_FAIL_2 800,
                    ' MINQ_DOWN_K 500 and 2 valves give 150 each.
                    Q_RLF2 = (Q_FAIL_2 - MINQ_DOWN_K) / COUNT_RLF2
                    If Q_FAIL_2 > 0 Then
                        If N_SUP2 <> 0 Then
                            ' The second-stage supply starts from OUT_INT1, the first-stage
                            ' intermediate outlet pressure left by the first-stage search. It uses
                            ' the first-stage intermediate equation and efficiency.
                            FNCT_PIPECALC.Calc_Pipe(EQ_INT1, "P2", D_SUP2, L_SUP2, EFF_INT1_K, R_SUP2, Q_FAIL_2, OUT_INT1, OUT_SUP2, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        Else
                            OUT_SUP2 = OUT_INT1
                        End If
                        ' The second-stage bounds all compare against SPEC_OUT_STK2, the specified
                        ' second-stage stack outlet pressure. Any pressure along the path already
                        ' below it marks the flow as too high.
                        If OUT_SUP2 < SPEC_OUT_STK2 Then
                            SOLN2 = -1
                            Exit For
                        End If

                        ' As in the first stage, the regulator works on an absolute inlet.
                        ' setp_down2 is returned to gauge immediately after the call, and a zero
                        ' return aborts with -3.
                        If FNCT_REG.Calc_Reg("P2", REG_CODE2, CG_REG2, Q_FAIL_2, OUT_SUP2 + PATM, setp_down2, PATM, pb, tb, sg, TEMP_REG1, cpcv, 1, ZF_FLAG, 0, 0) = 0 Then
                            MsgBox("Error Calculating Second Stage Regulator Values.", vbCritical, "LantaNia Error...")
                            Calc_Fail_Fail_2 = -3
                            GoTo ERROR_EXIT1

                        End If

                        setp_down2 = setp_down2 - PATM
                        If setp_down2 < SPEC_OUT_STK2 Then
                            SOLN2 = -1
                            Exit For
                        End If

                        ' The same three-piece layout applies as in the first stage: the main run
                        ' at Q_FAIL_2, the header at the combined relief flow, and the branch at
                        ' one valve's flow.
                        If N_INT2 <> 0 Then
                            FNCT_PIPECALC.Calc_Pipe(EQ_INT2, "P2", D_INT2, L_INT2, EFF_INT2_K, R_INT2, Q_FAIL_2, setp_down2, OUT_INT2, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                            If L_INT2_HDR <> 0 Then
                                FNCT_PIPECALC.Calc_Pipe(EQ_INT2, "P2", D_INT2_HDR, L_INT2_HDR, EFF_INT2_K, R_INT2, Q_RLF2 * COUNT_RLF2, OUT_INT2, P_HDR2, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                            Else
                                P_HDR2 = OUT_INT2
                            End If
                            If L_INT2_BR <> 0 Then
                                FNCT_PIPECALC.Calc_Pipe(EQ_INT2, "P2", D_INT2_BR, L_INT2_BR, EFF_INT2_K, R_INT2, Q_RLF2, P_HDR2, INLET_P_RLF2, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                            Else
                                INLET_P_RLF2 = P_HDR2
                            End If
                        Else
                            OUT_INT2 = setp_down2
                            P_HDR2 = OUT_INT2
                            INLET_P_RLF2 = P_HDR2
                        End If

                        If INLET_P_RLF2 < SPEC_OUT_STK2 Then
                            SOLN2 = -1
                            Exit For
                        End If

                        If Q_RLF2 > 0 Then
                            ' This relief call is the same as the first stage's, except that
                            ' SETP_RLF2_K already includes the build-up pressure.
                            err_no = FNCT_RV.Calc_Relief("P2", RELF_CODE2, FACTOR_RLF2, Q_RLF2, INLET_P_RLF2 + PATM, OUT_RLF2, TEMP_REG1, pb, tb, PATM, sg, cpcv, ZF, ZF_FLAG, SETP_RLF2_K, verbose, ignored)
                            If err_no = -2367 Then
                                GoTo ERR_SUB
                            End If
                            FNCT_MSG.Ck_Verbose(verbose)

                            OUT_RLF2 = OUT_RLF2 - PATM
                            If OUT_RLF2 < SPEC_OUT_STK2 Then
                                SOLN2 = -1
                                Exit For
                            End If

                            If N_STK2 <> 0 Then
                                FNCT_PIPECALC.Calc_Pipe(EQ_STK1, "P2", D_STK2, L_STK2, EFF_STK1_K, R_STK2, Q_RLF2, OUT_RLF2, OUT_STK2, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                            Else
                                OUT_STK2 = OUT_RLF2
                            End If

                            ' Matching the second-stage stack outlet within P_TOL ends this search
                            ' with every second-stage pressure left at the matched flow.
                            If Math.Abs(OUT_STK2 - SPEC_OUT_STK2) < FNCT_GLOBAL.P_TOL Then
                                SOLN2 = 1
                                Exit For
                            End If
                            If OUT_STK2 < SPEC_OUT_STK2 Then
                                SOLN2 = -1
                                Exit For
                            End If
                        End If

                        If SOLN2 = 2 Then
                            Exit For
                        End If
                    End If
                Next STEP_IDX

                ' The exit and narrowing rules are the same as in the first-stage search, with
                ' SOLN2 taking the roles of SOLN1.
                If SOLN2 >= 0 Then
                    Exit Do
                End If

                Q_LO = Q_FAIL_2 - Q_STEP
                If Q_LO < 0 Then
                    Q_LO = 0
                ElseIf STEP_IDX = 0 Then
                    Q_LO = 0
                End If
                If Q_STEP < FNCT_GLOBAL.Q_TOL Then
                    SOLN2 = 2
                    Q_HI = Q_FAIL_2 - Q_STEP
                Else
                    SOLN2 = 0
                    Q_HI = Q_FAIL_2
                End If
            Loop

            If SOLN2 = 0 Then
                Calc_Fail_Fail_2 = -1
                GoTo ERROR_EXIT1
            End If

            ' The passes have converged when the second-stage flow moves by less than Q_TOL
            ' between passes. Otherwise the new Q_FAIL_2 becomes both the next upper bound and the
            ' next first-stage split.
            If Math.Abs(Q_FAIL_2 - LAST_Q) < FNCT_GLOBAL.Q_TOL Then
                CONVERGED = 1
                Exit Do
            End If
            ' Reaching MAX_ITS ends the loop with CONVERGED still 0.
            If ITER >= FNCT_GLOBAL.MAX_ITS Then
                Exit Do
            End If
            LAST_Q = Q_FAIL_2
        Loop

        ' Without convergence, nothing on the form is updated and -1 is returned after the
        ' warning.
        If CONVERGED = 0 Then
            Calc_Fail_Fail_2 = -1
            MsgBox("Unable To Obtain Solution.", vbExclamation, "LantaNia Warning...")
        Else

            'RELIEF VALVE OUTLET PRESSURES AT THE SPECIFIED STACK OUTLET PRESSURES
            OUT_STK1 = SPEC_OUT_STK1
            ' Working back in "P1" mode from the specified stack outlet gives the relief outlet
            ' pressure at the final per-valve flow. This replaces the value from the search, and
            ' with no stack components the relief outlet simply equals the stack outlet.
            If N_STK1 <> 0 Then
                FNCT_PIPECALC.Calc_Pipe(EQ_STK1, "P1", D_STK1, L_STK1, EFF_STK1_K, R_STK1, Q_RLF1, OUT_RLF1, OUT_STK1, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
            Else
                OUT_RLF1 = OUT_STK1
            End If

            OUT_STK2 = SPEC_OUT_STK2
            If N_STK2 <> 0 Then
                FNCT_PIPECALC.Calc_Pipe(EQ_STK1, "P1", D_STK2, L_STK2, EFF_STK1_K, R_STK2, Q_RLF2, OUT_RLF2, OUT_STK2, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
            Else
                OUT_RLF2 = OUT_STK2
            End If

            'FIRST STAGE RELIEF VALVE POPPING CHECK
            P_INT1_MAX = setp_down1
            ' If the full-open relief inlet is below the reset point, the valve cycles, so the
            ' highest pressure at its inlet is taken as its set pressure. For example, set 60,
            ' reset point 55 and full-open inlet 52 give popping with a maximum of 60. Otherwise
            ' the maxima stay at the flowing values.
            P_UP2_MAX = INLET_P_RLF1
            If INLET_P_RLF1 < RESETP_RLF1_K Then
                ' P_UP2_MAX is also the supply pressure for the second regulator's capacity and
                ' the value behind the second-stage upstream MAOP display.
                P_UP2_MAX = SETP_RLF1_K
                ON_OFF_1 = 1
                ' When popping, the path is walked back in "P1" mode from the relief inlet through
                ' the branch and the header. The main run is then walked back at Q_TOTAL, giving
                ' P_INT1_MAX at the regulator outlet.
                If N_INT1 <> 0 Then
                    If L_INT1_BR <> 0 Then
                        FNCT_PIPECALC.Calc_Pipe(EQ_INT1, "P1", D_INT1_BR, L_INT1_BR, EFF_INT1_K, R_INT1, Q_RLF1, P_TEMP2, P_UP2_MAX, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_TEMP2 = P_UP2_MAX
                    End If
                    If L_INT1_HDR <> 0 Then
                        FNCT_PIPECALC.Calc_Pipe(EQ_INT1, "P1", D_INT1_HDR, L_INT1_HDR, EFF_INT1_K, R_INT1, Q_RLF1 * COUNT_RLF1, P_TEMP1, P_TEMP2, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_TEMP1 = P_TEMP2
                    End If
                    FNCT_PIPECALC.Calc_Pipe(EQ_INT1, "P1", D_INT1, L_INT1, EFF_INT1_K, R_INT1, Q_TOTAL, P_INT1_MAX, P_TEMP1, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P_INT1_MAX = P_UP2_MAX
                End If
            End If

            'SECOND STAGE RELIEF VALVE POPPING CHECK
            P_INT2_MAX = setp_down2
            ' The second stage follows the same rule. P_DOWN_MAX becomes either the flowing relief
            ' inlet or the set pressure including build-up, and the main run is walked back at
            ' MINQ_DOWN_K.
            P_DOWN_MAX = INLET_P_RLF2
            If INLET_P_RLF2 < RESETP_RLF2_K Then
                ON_OFF_2 = 1
                P_DOWN_MAX = SETP_RLF2_K
                If N_INT2 <> 0 Then
                    If L_INT2_BR <> 0 Then
                        FNCT_PIPECALC.Calc_Pipe(EQ_INT2, "P1", D_INT2_BR, L_INT2_BR, EFF_INT2_K, R_INT2, Q_RLF2, P_TEMP2, P_DOWN_MAX, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_TEMP2 = P_DOWN_MAX
                    End If
                    If L_INT2_HDR <> 0 Then
                        FNCT_PIPECALC.Calc_Pipe(EQ_INT2, "P1", D_INT2_HDR, L_INT2_HDR, EFF_INT2_K, R_INT2, Q_RLF2 * COUNT_RLF2, P_TEMP1, P_TEMP2, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_TEMP1 = P_TEMP2
                    End If
                    FNCT_PIPECALC.Calc_Pipe(EQ_INT2, "P1", D_INT2, L_INT2, EFF_INT2_K, R_INT2, MINQ_DOWN_K, P_INT2_MAX, P_TEMP1, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P_INT2_MAX = P_DOWN_MAX
                End If
            End If

            '************************************************************
            '
            '   CALCULATE MAXIMUM RELIEF VALVE AND REGULATOR CAPACITIES
            '
            '************************************************************

            Calc_Max_RV(OUTLET_RLF1, PATM, RELF_CODE1, FACTOR_RLF1, SETP_RLF1_K, DP_MIN_RLF1_K, MAX_Q_RLF1, SPEC_OUT_STK1, TEMP_REG1, sg, cpcv, ZF, EQ_STK1, D_STK1, L_STK1, EFF_STK1_K, R_STK1, ELEV_Z)
            ' Calc_Max_RV returns one valve's capacity, so it is multiplied by the stage's valve
            ' count to give the combined relief capacity.
            MAX_Q_RLF1 = MAX_Q_RLF1 * COUNT_RLF1

            Calc_Max_RV(OUTLET_RLF2, PATM, RELF_CODE2, FACTOR_RLF2, SETP_RLF2_K, DP_MIN_RLF2_K, MAX_Q_RLF2, SPEC_OUT_STK2, TEMP_REG1, sg, cpcv, ZF, EQ_STK1, D_STK2, L_STK2, EFF_STK1_K, R_STK2, ELEV_Z)
            MAX_Q_RLF2 = MAX_Q_RLF2 * COUNT_RLF2

            ' Each regulator's capacity is computed from its stage's supply pressure and relief
            ' reset pressure: UP_PRESS for the first regulator and P_UP2_MAX for the second.
            FNCT_REG.Calc_Max_Reg(UP_PRESS, RESETP_RLF1_K, PATM, REG_CODE1, CG_REG1, MAX_Q_REG1, TEMP_REG1, pb, tb, sg, mu, cpcv, ZF, EQ_SUP1, D_SUP1, L_SUP1, EFF_SUP1_K, R_SUP1, ELEV_Z)
            FNCT_REG.Calc_Max_Reg(P_UP2_MAX, RESETP_RLF2_K, PATM, REG_CODE2, CG_REG2, MAX_Q_REG2, TEMP_REG1, pb, tb, sg, mu, cpcv, ZF, EQ_INT1, D_SUP2, L_SUP2, EFF_INT1_K, R_SUP2, ELEV_Z)
            ' The second regulator's capacity is capped at the first regulator's capacity.
            If MAX_Q_REG2 > MAX_Q_REG1 Then
                MAX_Q_REG2 = MAX_Q_REG1
            End If

            If N_OUTLET <> 0 Then
                ' The outlet piping carries only the minimum downstream flow. Its inlet is the
                ' maximum downstream pressure found above.
                FNCT_PIPECALC.Calc_Pipe(EQ_INT2, "P2", D_OUTLET, L_OUTLET, EFF_INT2_K, R_OUTLET, MINQ_DOWN_K, P_DOWN_MAX, OUT_DOWN, ELEV_Z, ELEV_Z, pb, tb, TEMP_REG1, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
            Else
                OUT_DOWN = P_DOWN_MAX
            End If

            ' VEL_LIMIT is the reference every velocity colour is judged against. VELK converts
            ' internal velocities to the selected velocity unit.
            VEL_LIMIT = FNCT_CALC.Calc_Velocity_Limit(cpcv, TEMP_REG1, sg, 1, 0)
            VELUS = UNIT_LST_VELUS.Text

            VELK = CSng(FNCT_CALCFACT.Calc_Fact("VELUS", VELUS, 0))

            '************************************************************
            '
            '   CALCULATE MAXIMUM THROUGHPUT VELOCITY VALUES
            '
            '************************************************************
            If D_SUP1 <> 0 Then
                ' Each velocity uses the section's flow and absolute pressure. It is computed only
                ' when the section's G_ value is nonzero, and is shown as 0 otherwise.
                VEL_SUP1 = FNCT_CALC.Calc_Velocity(Q_TOTAL, D_SUP1, pb, OUT_SUP1 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            Else
                VEL_SUP1 = 0
            End If

            If D_INT1 <> 0 Then
                VEL_INT1 = FNCT_CALC.Calc_Velocity(Q_TOTAL, D_INT1, pb, OUT_INT1 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            Else
                VEL_INT1 = 0
            End If

            ' A header or branch velocity replaces VEL_INT1 when it is larger. The first-stage
            ' intermediate display therefore shows the highest of the main run, header and branch.
            If D_INT1_HDR <> 0 Then
                VEL_HDR = FNCT_CALC.Calc_Velocity(Q_RLF1 * COUNT_RLF1, D_INT1_HDR, pb, P_HDR1 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            End If
            If VEL_HDR > VEL_INT1 Then
                VEL_INT1 = VEL_HDR
            End If

            If D_INT1_BR <> 0 Then
                VEL_HDR = FNCT_CALC.Calc_Velocity(Q_RLF1, D_INT1_BR, pb, P_HDR1 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            End If
            If VEL_HDR > VEL_INT1 Then
                VEL_INT1 = VEL_HDR
            End If

            If D_STK1 <> 0 Then
                VEL_STK1 = FNCT_CALC.Calc_Velocity(Q_RLF1, D_STK1, pb, SPEC_OUT_STK1 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            Else
                VEL_STK1 = 0
            End If

            If D_SUP2 <> 0 Then
                VEL_SUP2 = FNCT_CALC.Calc_Velocity(Q_FAIL_2, D_SUP2, pb, OUT_SUP2 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            Else
                VEL_SUP2 = 0
            End If

            If D_INT2 <> 0 Then
                VEL_INT2 = FNCT_CALC.Calc_Velocity(Q_FAIL_2, D_INT2, pb, OUT_INT2 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            Else
                VEL_INT2 = 0
            End If

            If D_INT2_HDR <> 0 Then
                VEL_HDR = FNCT_CALC.Calc_Velocity(Q_RLF2 * COUNT_RLF2, D_INT2_HDR, pb, OUT_INT2 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            End If
            If VEL_HDR > VEL_INT2 Then
                VEL_INT2 = VEL_HDR
            End If

            If D_INT2_BR <> 0 Then
                VEL_HDR = FNCT_CALC.Calc_Velocity(Q_RLF2, D_INT2_BR, pb, OUT_INT2 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            End If
            If VEL_HDR > VEL_INT2 Then
                VEL_INT2 = VEL_HDR
            End If

            If D_STK2 <> 0 Then
                VEL_STK2 = FNCT_CALC.Calc_Velocity(Q_RLF2, D_STK2, pb, SPEC_OUT_STK2 + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            Else
                VEL_STK2 = 0
            End If

            If D_OUTLET <> 0 Then
                VEL_DOWN = FNCT_CALC.Calc_Velocity(MINQ_DOWN_K, D_OUTLET, pb, OUT_DOWN + PATM, TEMP_REG1, tb, ZF, ZB, 0)
            Else
                VEL_DOWN = 0
            End If

            ' The unit labels get their leading space once here, so every later concatenation
            ' reads as a value, a space and the unit.
            QUS = " " & QUS
            PUS_SUP1 = " " & PUS_SUP1
            PUS_REG1 = " " & PUS_REG1
            PUS_RLF1 = " " & PUS_RLF1
            VELUS = " " & VELUS

            ' Displayed pressures are divided by the same unit factor used when the entry was
            ' read, so they appear in the user's chosen unit.
            DAT_INP_SUP1.Text = Format(UP_PRESS / FACTOR_PUS1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_SUP1
            DAT_OUTP_SUP1.Text = Format(OUT_SUP1 / FACTOR_PUS1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_SUP1

            DAT_Q_SUP1.Text = Format(Q_TOTAL / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS
            DAT_MAXVEL_SUP1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_SUP1, VEL_LIMIT, 0))
            DAT_MAXVEL_SUP1.Text = Format(VEL_SUP1 / VELK, FNCT_DEC.DEC(14).FORMAT_STR)

            ' Each section's inlet display copies the previous section's outlet text, so adjacent
            ' sections show identical values.
            DAT_INP_REG1.Text = DAT_OUTP_SUP1.Text
            DAT_OUTP_REG1.Text = Format(setp_down1 / FACTOR_PUS_REG1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG1
            DAT_Q_REG1.Text = DAT_Q_SUP1.Text

            DAT_INP_INT1.Text = DAT_OUTP_REG1.Text
            DAT_OUTP_INT1.Text = Format(OUT_INT1 / FACTOR_PUS_REG1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG1
            DAT_Q_INT1.Text = DAT_Q_SUP1.Text

            DAT_MAXVEL_INT1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_INT1, VEL_LIMIT, 0))
            DAT_MAXVEL_INT1.Text = Format(VEL_INT1 / VELK, FNCT_DEC.DEC(14).FORMAT_STR) & VELUS

            DAT_INP_RLF1.Text = Format(INLET_P_RLF1 / FACTOR_PUS_REG1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG1
            DAT_OUTP_RLF1.Text = Format(OUT_RLF1 / FACTOR_PUS_RLF1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_RLF1
            DAT_Q_RLF1.Text = Format(Q_RLF1 / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS

            ' ON_OFF_1 is set only by the popping check and otherwise keeps its zero default, in
            ' which case the valve is reported as continuously open.
            If ON_OFF_1 <> 0 Then
                TXTTEMP_1 = "Popping - "
                TXTTEMP_1 = TXTTEMP_1 & "The Full Open Inlet Pressure To The Relief Valve Is Less Than The Set Pressure Minus The Reset Pressure."
                TXTTEMP_1 = TXTTEMP_1 & "The Valve Will Cycle Open And Closed."

            Else

                TXTTEMP_1 = "Continuously Open - "
                TXTTEMP_1 = TXTTEMP_1 & "The Full Open Inlet Pressure To The Relief Valve Is Greater Than The Set Pressure Minus The Reset Pressure."
                TXTTEMP_1 = TXTTEMP_1 & "The Valve Will Remain Open."

            End If
            ' The flowing differential is the relief inlet minus the relief outlet from the final
            ' stack back-calculation. When it is below DP_MIN_RLF1_K, a warning is appended to the
            ' operation text.
            If INLET_P_RLF1 - OUT_RLF1 < DP_MIN_RLF1_K Then
                TXTTEMP_1 = TXTTEMP_1 & " *** The Flowing Differential Across The Relief Valve Is Less Than The Specified Minimum - The Valve May Not Fully Open."

            End If
            DAT_OP_RLF1.Text = TXTTEMP_1

            DAT_INP_STK1.Text = DAT_OUTP_RLF1.Text
            DAT_OUTP_STK1.Text = Format(SPEC_OUT_STK1 / FACTOR_PUS_RLF1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_RLF1
            DAT_Q_STK1.Text = DAT_Q_RLF1.Text

            DAT_MAXVEL_STK1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_STK1, VEL_LIMIT, 0))
            DAT_MAXVEL_STK1.Text = Format(VEL_STK1 / VELK, FNCT_DEC.DEC(14).FORMAT_STR) & VELUS

            ' The regulator capacity text is coloured by comparing the regulator's capacity with
            ' the stage's combined relief capacity.
            DAT_REG1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CSng(MAX_Q_REG1), CSng(MAX_Q_RLF1), 0))
            DAT_REG1.Text = Format(MAX_Q_REG1 / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS
            DAT_RLFV1.Text = Format(MAX_Q_RLF1 / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS

            ' Pvalue_Temp_A is the entered allowable pressure and Pvalue_Temp_C the computed
            ' maximum in display units. The percentage is C / A × 100; for example, an allowable
            ' of 60 and a computed 45 show 75. An allowable of zero or less shows the filler text
            ' instead of dividing.
            Pvalue_Temp_A = CSng(FNCT_CVAL.CVal(DAT_UP_SUP1.Text))
            Pvalue_Temp_C = UP_PRESS / FACTOR_PUS1
            DAT_UP1_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pvalue_Temp_A, Pvalue_Temp_C, 0, REGCODE))
            DAT_UP1_MAXC.Text = Format(Pvalue_Temp_C, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_UP1_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_UP_SUP1.Text), FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_UP1_MAOP.ForeColor = DAT_UP1_MAXC.ForeColor
            If Pvalue_Temp_A > 0 Then
                DAT_UP1_MAOP.Text = Format(Pvalue_Temp_C / Pvalue_Temp_A * 100, FNCT_DEC.DEC(35).FORMAT_STR)
            Else
                DAT_UP1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If

            Pvalue_Temp_A = CSng(FNCT_CVAL.CVal(DAT_INT1.Text))
            ' The intermediate maximum is either the flowing regulator outlet or, when the valve
            ' pops, the back-calculated pressure needed to hold the relief inlet at its set
            ' pressure.
            Pvalue_Temp_C = P_INT1_MAX / FACTOR_PUS_REG1
            DAT_INT1_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pvalue_Temp_A, Pvalue_Temp_C, 1, REGCODE))
            DAT_INT1_MAXC.Text = Format(Pvalue_Temp_C, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_INT1_MAXA.Text = Format(Pvalue_Temp_A, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_INT1_MAOP.ForeColor = DAT_INT1_MAXC.ForeColor
            If Pvalue_Temp_A > 0 Then
                DAT_INT1_MAOP.Text = Format(Pvalue_Temp_C / Pvalue_Temp_A * 100, FNCT_DEC.DEC(35).FORMAT_STR)
            Else
                DAT_INT1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If
            ' The second-stage unit labels are prefixed with a space here, apart from the
            ' first-stage labels above.
            PUS_REG2 = " " & PUS_REG2
            PUS_RLF2 = " " & PUS_RLF2

            DAT_INP_SUP2.Text = DAT_OUTP_INT1.Text
            DAT_OUTP_SUP2.Text = Format(OUT_SUP2 / FACTOR_PUS_REG1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG1
            ' The second-stage flow shown is the converged Q_FAIL_2, not the first-stage total.
            DAT_Q_SUP2.Text = Format(Q_FAIL_2 / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS
            DAT_MAXVEL_SUP2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_SUP2, VEL_LIMIT, 0))
            DAT_MAXVEL_SUP2.Text = Format(VEL_SUP2 / VELK, FNCT_DEC.DEC(14).FORMAT_STR) & VELUS

            DAT_INP_REG2.Text = DAT_OUTP_SUP2.Text
            DAT_OUTP_REG2.Text = Format(setp_down2 / FACTOR_PUS_REG1, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG1
            DAT_Q_REG2.Text = DAT_Q_SUP2.Text

            DAT_INP_INT2.Text = DAT_OUTP_REG2.Text
            DAT_OUTP_INT2.Text = Format(OUT_INT2 / FACTOR_PUS_REG2, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG2
            DAT_Q_INT2.Text = DAT_Q_SUP2.Text
            DAT_MAXVEL_INT2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_INT2, VEL_LIMIT, 0))
            DAT_MAXVEL_INT2.Text = Format(VEL_INT2 / VELK, FNCT_DEC.DEC(14).FORMAT_STR) & VELUS

            DAT_INP_RLF2.Text = Format(INLET_P_RLF2 / FACTOR_PUS_REG2, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG2
            DAT_OUTP_RLF2.Text = Format(OUT_RLF2 / FACTOR_PUS_RLF2, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_RLF2
            DAT_Q_RLF2.Text = Format(Q_RLF2 / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS

            If ON_OFF_2 <> 0 Then
                TXTTEMP_1 = "Popping - "
                TXTTEMP_1 = TXTTEMP_1 & "The Full Open Inlet Pressure To The Relief Valve Is Less Than The Set Pressure Minus The Reset Pressure."
                TXTTEMP_1 = TXTTEMP_1 & "The Valve Will Cycle Open And Closed."

            Else

                TXTTEMP_1 = "Continuously Open - "
                TXTTEMP_1 = TXTTEMP_1 & "The Full Open Inlet Pressure To The Relief Valve Is Greater Than The Set Pressure Minus The Reset Pressure."
                TXTTEMP_1 = TXTTEMP_1 & "The Valve Will Remain Open."

            End If
            If INLET_P_RLF2 - OUT_RLF2 < DP_MIN_RLF2_K Then
                TXTTEMP_1 = TXTTEMP_1 & " *** The Flowing Differential Across The Relief Valve Is Less Than The Specified Minimum - The Valve May Not Fully Open."
            End If
            ' The second-stage operation text follows the same popping and differential rules as
            ' the first stage's.
            DAT_OP_RLF2.Text = TXTTEMP_1

            DAT_INP_STK2.Text = DAT_OUTP_RLF2.Text
            DAT_OUTP_STK2.Text = Format(SPEC_OUT_STK2 / FACTOR_PUS_RLF2, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_RLF2
            DAT_Q_STK2.Text = DAT_Q_RLF2.Text

            DAT_MAXVEL_STK2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_STK2, VEL_LIMIT, 0))
            DAT_MAXVEL_STK2.Text = Format(VEL_STK2 / VELK, FNCT_DEC.DEC(14).FORMAT_STR) & VELUS

            DAT_REG2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CSng(MAX_Q_REG2), CSng(MAX_Q_RLF2), 0))
            DAT_REG2.Text = Format(MAX_Q_REG2 / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS
            DAT_RLFV2.Text = Format(MAX_Q_RLF2 / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS

            Pvalue_Temp_A = CSng(FNCT_CVAL.CVal(DAT_UP_SUP2.Text))
            ' The second-stage upstream MAOP is judged on P_UP2_MAX, the first-stage relief inlet
            ' maximum from the popping check.
            Pvalue_Temp_C = P_UP2_MAX / FACTOR_PUS_REG1
            DAT_UP2_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pvalue_Temp_A, Pvalue_Temp_C, 1, REGCODE))
            DAT_UP2_MAXC.Text = Format(Pvalue_Temp_C, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_UP2_MAXA.Text = Format(Pvalue_Temp_A, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_UP2_MAOP.ForeColor = DAT_UP2_MAXC.ForeColor
            If Pvalue_Temp_A > 0 Then
                DAT_UP2_MAOP.Text = Format(Pvalue_Temp_C / Pvalue_Temp_A * 100, FNCT_DEC.DEC(35).FORMAT_STR)
            Else
                DAT_UP2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If

            Pvalue_Temp_A = CSng(FNCT_CVAL.CVal(DAT_INT2.Text))
            Pvalue_Temp_C = P_INT2_MAX / FACTOR_PUS_REG2
            DAT_INT2_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pvalue_Temp_A, Pvalue_Temp_C, 1, REGCODE))
            DAT_INT2_MAXC.Text = Format(Pvalue_Temp_C, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_INT2_MAXA.Text = Format(Pvalue_Temp_A, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_INT2_MAOP.ForeColor = DAT_INT2_MAXC.ForeColor
            If Pvalue_Temp_A > 0 Then
                DAT_INT2_MAOP.Text = Format(Pvalue_Temp_C / Pvalue_Temp_A * 100, FNCT_DEC.DEC(35).FORMAT_STR)
            Else
                DAT_INT2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If
            ' The outlet section shows the maximum downstream pressure entering the outlet piping
            ' and its outlet pressure at the minimum downstream flow.
            DAT_INP_DOWN.Text = Format(P_DOWN_MAX / FACTOR_PUS_REG2, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG2
            DAT_OUTP_DOWN.Text = Format(OUT_DOWN / FACTOR_PUS_REG2, FNCT_DEC.DEC(10).FORMAT_STR) & PUS_REG2
            DAT_Q_DOWN.Text = Format(MINQ_DOWN_K / FACTOR_Q_K, FNCT_DEC.DEC(6).FORMAT_STR) & QUS
            DAT_MAXVEL_DOWN.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_DOWN, VEL_LIMIT, 0))
            DAT_MAXVEL_DOWN.Text = Format(VEL_DOWN / VELK, FNCT_DEC.DEC(14).FORMAT_STR) & " " & VELUS

            Pvalue_Temp_A = CSng(FNCT_CVAL.CVal(DAT_OUTLET.Text))
            Pvalue_Temp_C = P_DOWN_MAX / FACTOR_PUS_REG2
            DAT_OUT_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(Pvalue_Temp_A, Pvalue_Temp_C, 1, REGCODE))
            DAT_OUT_MAXC.Text = Format(Pvalue_Temp_C, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_OUT_MAXA.Text = Format(Pvalue_Temp_A, FNCT_DEC.DEC(10).FORMAT_STR)
            DAT_OUT_MAOP.ForeColor = DAT_OUT_MAXC.ForeColor
            If Pvalue_Temp_A > 0 Then
                DAT_OUT_MAOP.Text = Format(Pvalue_Temp_C / Pvalue_Temp_A * 100, FNCT_DEC.DEC(35).FORMAT_STR)
            Else
                DAT_OUT_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If

        End If

ERROR_EXIT1:

        ' Every exit, normal or not, passes through here. It switches the wait state off and
        ' cancels the error handler before leaving.
        FNCT_APP.Set_App_Wait(0)
        On Error GoTo 0
        Exit Function

ERR_SUB:
        FNCT_APP.Set_App_Wait(0)

        ' Runtime errors and the -2367 relief result end here. The message is shown, CALC_ERR is
        ' set to -9, and Resume returns to the common exit so the wait state is cleared.
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", vbCritical, "LantaNia Error...")
        CALC_ERR = -9

        Resume ERROR_EXIT1

    End Function


End Class
