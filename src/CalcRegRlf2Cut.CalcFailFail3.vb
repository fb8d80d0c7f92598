Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates both regulator stages, their relief valves and every piping section of the
    ''' station, then searches flow rates. Each flow is traced from the supply piping, through the
    ''' first regulator and the intermediate piping, and out through the first-stage relief valves
    ''' and stack. Returns -1 for an unacceptable input, -99 when the user declines to continue with
    ''' an empty component list, and -3 when the first-stage regulator calculation fails.
    ''' ALLOW_EMPTY nonzero lets empty component lists pass without asking.
    ''' </summary>
    Private Function Calc_Fail_Fail_3(ByRef ALLOW_EMPTY As Short) As Short
        ' Any runtime error, such as a bad numeric conversion or a division inside the helper
        ' calls, lands at CalcError. That handler clears the wait state and reports a generic
        ' data/units message.
        On Error GoTo CalcError

        'CALCULATE THE REGULATOR FAIL FULL CUTOFF CASE FOR TWO STAGE OVERPRESSURE PROTECTION W/RELIEF

        Dim SUP_EQN_1 As Short
        Dim INT_EQN_1 As Short
        Dim STK_EQN_1 As Short
        Dim INT_EQN_2 As Short
        Dim STK_EQN_2 As Short
        Dim REG_IDX As Short
        Dim REG_IDX_2 As Short
        Dim RLF_IDX As Short
        Dim RLF_IDX_2 As Short
        Dim RLF_COUNT_1 As Short
        Dim RLF_COUNT_2 As Short
        Dim SUP_COMPS_1 As Short
        Dim INT_COMPS_1 As Short
        Dim STK_COMPS_1 As Short
        Dim SUP_COMPS_2 As Short
        Dim INT_COMPS_2 As Short
        Dim STK_COMPS_2 As Short
        Dim OUT_COMPS As Short
        Dim CALC_TYPE As Short
        Dim P_Case As Short
        Dim Q_STEP_COUNT As Short
        Dim Q_STEP_COUNT_START As Short

        Dim Q_UNIT As String
        Dim SUP_P_UNIT As String
        Dim Z_UNIT As String
        Dim REG_SET As String
        Dim RLF_SET As String
        Dim REG_SET_2 As String
        Dim RLF_SET_2 As String

        Dim CONV_FACT As Single
        Dim CONV_FACT_Q As Single
        Dim CONV_FACT_TEMP As Single
        Dim CONV_FACT_REG_1 As Single
        Dim CONV_FACT_REG_2 As Single
        Dim CONV_FACT_RLF_1 As Single
        Dim CONV_FACT_RLF_2 As Single
        Dim CONV_FACT_RLF As Single

        Dim SUP_EFF_1 As Single
        Dim MAXP_1 As Single
        Dim TEMP_VALUE As Single
        Dim ELEV_P As Single
        Dim CALC_TEMP As Single
        Dim SUP_D_1 As Single
        Dim SUP_L_1 As Single
        Dim SUP_R_1 As Single
        Dim REG_FACT_1 As Single
        Dim REG_PS_1 As Single
        Dim REG_OUTP_1 As Single
        Dim INT_EFF_1 As Single
        Dim INT_D_1 As Single
        Dim INT_L_1 As Single
        Dim INT_R_1 As Single
        Dim INT_HDR_L_1 As Single
        Dim INT_HDR_D_1 As Single
        Dim INT_BR_L_1 As Single
        Dim INT_BR_D_1 As Single
        Dim INT_P_1 As Single
        Dim RLF_FACT_1 As Single
        Dim RLF_PS_1 As Single
        Dim DP_RESET_1 As Single
        Dim DP_MIN_1 As Single
        Dim STK_EFF_1 As Single
        Dim STK_D_1 As Single
        Dim STK_L_1 As Single
        Dim STK_R_1 As Single
        Dim STK_OUTP_1 As Single
        Dim SUP_D_2 As Single
        Dim SUP_L_2 As Single
        Dim SUP_R_2 As Single
        Dim REG_FACT_2 As Single
        Dim REG_PS_2 As Single
        Dim INT_EFF_2 As Single
        Dim INT_D_2 As Single
        Dim INT_L_2 As Single
        Dim INT_R_2 As Single
        Dim INT_HDR_L_2 As Single
        Dim INT_HDR_D_2 As Single
        Dim INT_BR_L_2 As Single
        Dim INT_BR_D_2 As Single
        Dim INT_P_2 As Single
        Dim RLF_FACT_2 As Single
        Dim RLF_PS_2 As Single
        Dim DP_RESET_2 As Single
        Dim DP_MIN_2 As Single
        Dim ROF_BUP_2 As Single
        Dim STK_EFF_2 As Single
        Dim STK_D_2 As Single
        Dim STK_L_2 As Single
        Dim STK_R_2 As Single
        Dim STK_OUTP_2 As Single
        Dim OUT_D As Single
        Dim OUT_L As Single
        Dim OUT_R As Single
        Dim QF_1 As Single
        Dim SUP_P2_1 As Single
        Dim INT_P2_1 As Single
        Dim ROF_P2_1 As Single
        Dim INT_OUT_P2_1 As Single
        Dim RLF_P2_1 As Single
        Dim STK_P2_1 As Single

        Dim MIN_Q As Double
        Dim DP_LIMIT_1 As Double
        Dim DP_LIMIT_2 As Double
        Dim REG_Q_1 As Double
        Dim REG_Q_CASE As Double
        Dim REG_Q_CASE_TEMP As Double
        Dim REG_Q_STEP As Double
        Dim RLF_Q_1 As Double

        ' The totals Get_Comp_Values leaves in SUP_D_1, SUP_L_1 and SUP_R_1 are what the
        ' supply checks below test and what the supply Calc_Pipe call in the flow loop uses.
        SUP_EQN_1 = CShort(FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_SUP1))
        SUP_COMPS_1 = CShort(COMP_SUP1.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_SUP1, SUP_EQN_1, SUP_D_1, SUP_L_1, SUP_R_1, 0, 0, 0, 0)
        ' One "EUS" factor from the supply unit list scales all three efficiency entries: supply
        ' (SUP_EFF_1), intermediate and stack. So every stage's efficiency is read in the unit
        ' chosen on the supply tab.
        CONV_FACT = FNCT_CALCFACT.Calc_Fact("EUS", UNIT_LST_EUS_SUP1.Text, 0)
        SUP_EFF_1 = FNCT_CVAL.CVal(DAT_EFF_SUP1.Text) * CONV_FACT
        Q_UNIT = UNIT_LST_QUS.Text
        CONV_FACT_Q = FNCT_CALCFACT.Calc_Fact("QUS", Q_UNIT, 0)
        SUP_P_UNIT = UNIT_LST_PUS_SUP1.Text
        CONV_FACT_TEMP = FNCT_CALCFACT.Calc_Fact("PUS", SUP_P_UNIT, 0)
        ' The inlet pressure shares the supply pressure factor CONV_FACT_TEMP with the first-stage
        ' intermediate pressure read later, so both are in the supply tab's pressure unit.
        MAXP_1 = FNCT_CVAL.CVal(DAT_MAXP_SUP1.Text) * CONV_FACT_TEMP

        TEMP_VALUE = CSng(FNCT_CVAL.CVal(DAT_ELEV_SUP1.Text))
        Z_UNIT = UNIT_LST_ZUS_SUP1.Text
        ' TEMP_VALUE keeps the raw elevation entry because the atmospheric pressure step below may
        ' reuse it unconverted.
        ELEV_P = TEMP_VALUE * FNCT_CALCFACT.Calc_Fact("LUS", Z_UNIT, 0)

        ' The average temperature is converted to "R" before the check. A result of zero or below
        ' rejects the input, since the pipe, regulator and relief calculations all receive
        ' CALC_TEMP.
        CALC_TEMP = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS_SUP1.Text, "R", FNCT_CVAL.CVal(DAT_TEMP_SUP1.Text))
        If CALC_TEMP <= 0 Then
            MsgBox("Unacceptable Average Temperature.", MsgBoxStyle.Critical, "LantaNia Error...")
            ' On each rejected input the code selects the tab pages that hold the field and
            ' focuses it, so the user lands on the value to correct.
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_TEMP_SUP1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If
        ' An index of 0 means the size/type code was not found in the property table. Every later
        ' REG(REG_IDX) lookup depends on this check passing.
        REG_IDX = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG1.Text)
        If REG_IDX = 0 Then
            MsgBox("Unacceptable Upstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_LST_REG1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If
        ' The regulator factor comes from the property table, not from a form field; its value is
        ' checked further down, after the piping checks.
        REG_FACT_1 = FNCT_PROP.REG(REG_IDX).CG_F
        REG_SET = UNIT_LST_PUS_REG1.Text
        CONV_FACT_REG_1 = FNCT_CALCFACT.Calc_Fact("PUS", REG_SET, 0)
        REG_PS_1 = FNCT_CVAL.CVal(DAT_SETP_REG1.Text) * CONV_FACT_REG_1

        ' REG_OUTP_1 starts as the first-stage set pressure. Before the flow loop it is the value
        ' the second-stage set pressure is compared against; inside the loop it is overwritten
        ' with the regulator's computed outlet pressure.
        REG_OUTP_1 = REG_PS_1
        ' The relief valve count is read here but checked only after PATM is known. It must be
        ' above zero because the flow loop divides by it.
        RLF_COUNT_1 = CShort(FNCT_CVAL.CVal(DAT_LST_NO_RLF1.Text))
        INT_EFF_1 = FNCT_CVAL.CVal(DAT_EFF_INT1.Text) * CONV_FACT
        INT_EQN_1 = CShort(FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT1))
        INT_COMPS_1 = CShort(COMP_INT1.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_INT1, INT_EQN_1, INT_D_1, INT_L_1, INT_R_1, INT_HDR_L_1, INT_HDR_D_1, INT_BR_L_1, INT_BR_D_1)
        ' MIN_Q is the flow that stays with the downstream side. Only flow above it is shared
        ' among the first-stage relief valves in the loop.
        MIN_Q = FNCT_CVAL.CVal(DAT_MINQ_DOWN.Text) * CONV_FACT_Q
        INT_P_1 = FNCT_CVAL.CVal(DAT_INT1.Text) * CONV_FACT_TEMP
        RLF_IDX = FNCT_PROP.Find_Prop_IDX(6, DAT_LST_RLF1.Text)
        If RLF_IDX = 0 Then
            MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_BOTTOM1.SelectedIndex = TB_RLF
            TB_TOP.SelectedIndex = TB_1ST
            DAT_LST_RLF1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If
        ' The relief factor is used as entered unless the valve's equation code is 12 to 14, 19 or
        ' 20. In that case it is multiplied by the selected "AUS" unit factor.
        RLF_FACT_1 = CSng(FNCT_CVAL.CVal(DAT_FACTOR_RLF1.Text))
        Select Case FNCT_PROP.RLF(RLF_IDX).EQ
            Case 12 To 14, 19, 20
                'VALUE IS AREA
                RLF_FACT_1 = RLF_FACT_1 * FNCT_CALCFACT.Calc_Fact("AUS", UNIT_LST_AUS_RLF1.Text, 0)
        End Select

        RLF_SET = UNIT_LST_PUS_RLF1.Text
        CONV_FACT_RLF_1 = FNCT_CALCFACT.Calc_Fact("PUS", RLF_SET, 0)
        RLF_PS_1 = FNCT_CVAL.CVal(DAT_SETP_RLF1.Text) * CONV_FACT_RLF_1

        ' The reset differential is stored in the relief table's own pressure unit, so it is
        ' converted with that unit's factor before being taken off the set pressure.
        CONV_FACT_RLF = FNCT_CALCFACT.Calc_Fact("PUS", FNCT_PROP.RLF(RLF_IDX).PUS, 0)
        DP_RESET_1 = FNCT_PROP.RLF(RLF_IDX).DP_RESET * CONV_FACT_RLF
        DP_RESET_1 = RLF_PS_1 - DP_RESET_1

        DP_MIN_1 = 0
        If FNCT_GLOBAL.PREF(PREF_IDX_IGNORE_DP) = 0 Then
            DP_MIN_1 = FNCT_PROP.RLF(RLF_IDX).DP_MIN * CONV_FACT_RLF
        End If
        STK_EFF_1 = FNCT_CVAL.CVal(DAT_EFF_STK1.Text) * CONV_FACT
        STK_EQN_1 = CShort(FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_STK1))
        STK_COMPS_1 = CShort(COMP_STK1.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_STK1, STK_EQN_1, STK_D_1, STK_L_1, STK_R_1, 0, 0, 0, 0)
        ' The first-stage stack outlet pressure is converted with the relief valve's pressure unit
        ' factor, not the supply unit factor.
        STK_OUTP_1 = FNCT_CVAL.CVal(DAT_QOUTP_STK1.Text) * CONV_FACT_RLF_1

        ' PATM must be set before the checks below, because each pressure entry is rejected only
        ' when it lies below -PATM. For example, with PATM 14.7 an entry of -20 in the same unit
        ' fails.
        Select Case patm_method
            Case 11
                ' For method 11 the raw elevation entry is scaled with a pressure ("PUS") factor
                ' and used directly as PATM. Every other method derives PATM from the converted
                ' elevation through Calc_Patm.
                PATM = TEMP_VALUE * FNCT_CALCFACT.Calc_Fact("PUS", Z_UNIT, 0)
            Case Else
                PATM = FNCT_PATM.Calc_Patm(ELEV_P, ELEV_P, patm_method)
        End Select
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ELEV_SUP1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        ' A count of zero would make the per-valve flow split in the loop divide by zero, and a
        ' negative count would give negative per-valve flows.
        If RLF_COUNT_1 <= 0 Then
            MsgBox("Unacceptable First Stage Relief Valve Count.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_LST_NO_RLF1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        If STK_OUTP_1 < -PATM Then
            MsgBox("Unacceptable Stack Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_STK
            DAT_QOUTP_STK1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        'CHECK SUPPLY COMPONENTS
        If SUP_COMPS_1 = 0 Then
            ' When ALLOW_EMPTY is nonzero, empty piping passes silently. The flow loop then
            ' carries the pressure through that section unchanged.
            If Not CBool(ALLOW_EMPTY) Then
                ' The prompt defaults to No, so pressing Enter or answering anything but Yes stops
                ' with -99 rather than -1. Callers can use this to tell a user cancel from bad
                ' data.
                If MsgBox("No Components Are Assigned To The First Stage Supply Piping - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_SUP
                    COMP_SUP1.Focus()
                    Calc_Fail_Fail_3 = -99
                    GoTo CalcFinished
                End If
            End If
        Else
            ' A section with components must report a positive pressure-drop value and a positive
            ' flow value; zero or negative totals are treated as unusable component data.
            If SUP_D_1 <= 0 Or SUP_L_1 <= 0 Then
                MsgBox("Unacceptable First Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                COMP_SUP1.Focus()
                Calc_Fail_Fail_3 = -1
                GoTo CalcFinished
            Else
                ' The supply efficiency is checked only when supply components exist, because
                ' SUP_EFF_1 is used only in the supply Calc_Pipe call.
                If SUP_EFF_1 <= 0 Then
                    MsgBox("Unacceptable Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_SUP
                    DAT_EFF_SUP1.Focus()
                    Calc_Fail_Fail_3 = -1
                    GoTo CalcFinished
                End If
            End If
        End If

        'CHECK INTERMEDIATE COMPONENTS
        If INT_COMPS_1 = 0 Then
            If Not CBool(ALLOW_EMPTY) Then
                If MsgBox("No Components Are Assigned To The First Stage Intermediate Piping - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_INT
                    COMP_INT1.Focus()
                    Calc_Fail_Fail_3 = -99
                    GoTo CalcFinished
                End If
            End If
        Else
            If INT_D_1 <= 0 Or INT_L_1 <= 0 Then
                MsgBox("Unacceptable First Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_INT
                COMP_INT1.Focus()
                Calc_Fail_Fail_3 = -1
                GoTo CalcFinished
            End If
        End If

        'CHECK STACK COMPONENTS & RANGE VALUES
        If STK_COMPS_1 = 0 Then
            If Not CBool(ALLOW_EMPTY) Then
                If MsgBox("No Components Are Assigned To The First Stage Stack Piping - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_STK
                    COMP_STK1.Focus()
                    Calc_Fail_Fail_3 = -99
                    GoTo CalcFinished
                End If
            End If
        Else
            If STK_D_1 <= 0 Or STK_L_1 <= 0 Then
                MsgBox("Unacceptable First Stage Stack Piping Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_STK
                COMP_STK1.Focus()
                Calc_Fail_Fail_3 = -1
                GoTo CalcFinished
            End If
        End If

        ' Unlike the supply efficiency, the intermediate and stack efficiencies are required even
        ' when their component lists are empty.
        If INT_EFF_1 <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_INT
            DAT_EFF_INT1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        If STK_EFF_1 <= 0 Then
            MsgBox("Unacceptable Stack Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_STK
            DAT_EFF_STK1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        ' The inlet pressure is checked against -PATM here and against the regulator set pressure
        ' just below. Both checks must pass before the loop can start from MAXP_1.
        If MAXP_1 < -PATM Then
            MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_MAXP_SUP1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        ' REG_FACT_1 comes from the property table, so the field focused here is where the user
        ' can change it rather than the source of the value.
        If REG_FACT_1 <= 0 Then
            MsgBox("Unacceptable Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_WFACT_REG1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        ' MIN_Q of zero is allowed. Then all of each trial flow is given to the relief valves.
        If MIN_Q < 0 Then
            MsgBox("Unacceptable Minimum Downstream Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_OUT
            DAT_MINQ_DOWN.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        If RLF_PS_1 < -PATM Then
            MsgBox("Unacceptable First Stage Relief Valve Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_SETP_RLF1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        If REG_PS_1 < -PATM Then
            MsgBox("Unacceptable First Stage Regulator Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_SETP_REG1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        ' CHECK REGULATOR SETTING
        If REG_PS_1 > MAXP_1 Then
            ' A set pressure above the inlet could never be reached. Inside the loop, the inlet
            ' pressure falling below the set pressure marks a flow as too high.
            MsgBox("First Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_SETP_REG1.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        'CHECK GP ARRAY 1 AND 2 & AMBIENT - REF CASE
        If FNCT_GP.Ck_GP_Values(GP, 1, 1, 0) = 0 Then
            ' Ck_GP_Values reports its own problem; here a zero result only sets the return code
            ' and stops.
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_ELEV_SUP1.Focus()
            GoTo CalcFinished
        End If

        'START CALCULATION
        'GET DOWNSTREAM PIPING INFO - REF CASE
        SUP_COMPS_2 = CShort(COMP_SUP2.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_SUP2, INT_EQN_1, SUP_D_2, SUP_L_2, SUP_R_2, 0, 0, 0, 0)

        'GET DOWNSTREAM REGULATOR INFO - REF CASE
        REG_IDX_2 = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG2.Text)
        ' The second-stage regulator, relief valve and piping are read and validated like the
        ' first stage. Failures select TB_TOP page 2 and the matching TB_BOTTOM2 page.
        If REG_IDX_2 = 0 Then
            MsgBox("Unacceptable Downstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_LST_REG2.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If
        REG_FACT_2 = FNCT_PROP.REG(REG_IDX_2).CG_F
        REG_SET_2 = UNIT_LST_PUS_REG2.Text
        CONV_FACT_REG_2 = FNCT_CALCFACT.Calc_Fact("PUS", REG_SET_2, 0)
        REG_PS_2 = FNCT_CVAL.CVal(DAT_SETP_REG2.Text) * CONV_FACT_REG_2

        'GET DOWNSTREAM RELIEF VALVE INFO - REF CASE
        RLF_COUNT_2 = CShort(FNCT_CVAL.CVal(DAT_LST_NO_RLF2.Text))
        INT_EFF_2 = FNCT_CVAL.CVal(DAT_EFF_INT2.Text) * CONV_FACT
        INT_EQN_2 = CShort(FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT2))
        INT_COMPS_2 = CShort(COMP_INT2.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_INT2, INT_EQN_2, INT_D_2, INT_L_2, INT_R_2, INT_HDR_L_2, INT_HDR_D_2, INT_BR_L_2, INT_BR_D_2)
        ' The second-stage intermediate pressure is converted with the second regulator's pressure
        ' factor, not a supply factor.
        INT_P_2 = FNCT_CVAL.CVal(DAT_INT2.Text) * CONV_FACT_REG_2
        RLF_IDX_2 = FNCT_PROP.Find_Prop_IDX(6, DAT_LST_RLF2.Text)
        If RLF_IDX_2 = 0 Then
            MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_LST_RLF2.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If
        ' Same rule as the first stage: the factor is scaled by the "AUS" unit only for equation
        ' codes 12 to 14, 19 and 20.
        RLF_FACT_2 = CSng(FNCT_CVAL.CVal(DAT_FACT_RLF2.Text))
        Select Case FNCT_PROP.RLF(RLF_IDX_2).EQ
            Case 12 To 14, 19, 20
                'VALUE IS AREA
                RLF_FACT_2 = RLF_FACT_2 * FNCT_CALCFACT.Calc_Fact("AUS", UNIT_LST_AUS_RLF2.Text, 0)
        End Select

        RLF_SET_2 = UNIT_LST_PUS_RLF2.Text
        CONV_FACT_RLF_2 = FNCT_CALCFACT.Calc_Fact("PUS", RLF_SET_2, 0)
        RLF_PS_2 = FNCT_CVAL.CVal(DAT_SETP_RLF2.Text) * CONV_FACT_RLF_2

        CONV_FACT_RLF = FNCT_CALCFACT.Calc_Fact("PUS", FNCT_PROP.RLF(RLF_IDX_2).PUS, 0)
        DP_RESET_2 = FNCT_PROP.RLF(RLF_IDX_2).DP_RESET * CONV_FACT_RLF
        DP_RESET_2 = RLF_PS_2 - DP_RESET_2

        DP_MIN_2 = 0
        If FNCT_GLOBAL.PREF(PREF_IDX_IGNORE_DP) = 0 Then
            DP_MIN_2 = FNCT_PROP.RLF(RLF_IDX_2).DP_MIN * CONV_FACT_RLF
        End If

        'ADD IN ANY VALVE SIZING BUILDUP PRESSURE - MAYBE - REF CASE
        ROF_BUP_2 = FNCT_CVAL.CVal(DAT_BUILD_RLF2.Text) * CONV_FACT_REG_2
        ' The build-up pressure is added to the second-stage relief set pressure. From here on
        ' RLF_PS_2 means set plus build-up, which is what the -PATM check below tests.
        RLF_PS_2 = RLF_PS_2 + ROF_BUP_2
        STK_EFF_2 = FNCT_CVAL.CVal(DAT_EFF_STK1.Text) * CONV_FACT
        STK_EQN_2 = CShort(FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_STK1))
        STK_COMPS_2 = CShort(COMP_STK2.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_STK2, STK_EQN_2, STK_D_2, STK_L_2, STK_R_2, 0, 0, 0, 0)
        STK_OUTP_2 = FNCT_CVAL.CVal(DAT_QOUTP_STK2.Text) * CONV_FACT_RLF_2

        ' The outlet piping list is read with the second-stage intermediate equation code.
        OUT_COMPS = CShort(COMP_OUTLET.Items.Count)
        FNCT_COMP.Get_Comp_Values(COMP_OUTLET, INT_EQN_2, OUT_D, OUT_L, OUT_R, 0, 0, 0, 0)
        ' MIN_Q is read again from the same field with the same factor, so it keeps the value
        ' already validated above.
        MIN_Q = FNCT_CVAL.CVal(DAT_MINQ_DOWN.Text) * CONV_FACT_Q

        If STK_OUTP_2 < -PATM Then
            MsgBox("Unacceptable Second Stage Stack Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_STK
            DAT_QOUTP_STK2.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        ' Like the first stage, the second-stage count must be positive; zero or negative values
        ' are rejected before any calculation.
        If RLF_COUNT_2 <= 0 Then
            MsgBox("Unacceptable Second Stage Relief Valve Count.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_LST_NO_RLF2.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        'CHECK DOWNSTREAM PIPING - REF CASE
        If SUP_COMPS_2 = 0 Then
            If Not CBool(ALLOW_EMPTY) Then
                If MsgBox("No Components Are Assigned To The Second Supply Piping - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_SUP
                    COMP_SUP2.Focus()
                    Calc_Fail_Fail_3 = -99
                    GoTo CalcFinished
                End If
            End If
        Else
            ' A non-empty second-stage supply list with a non-positive pressure-drop or flow total
            ' is rejected with -1, not offered the -99 prompt.
            If SUP_D_2 <= 0 Or SUP_L_2 <= 0 Then
                MsgBox("Unacceptable Second Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_SUP
                COMP_SUP2.Focus()
                Calc_Fail_Fail_3 = -1
                GoTo CalcFinished
            End If
        End If

        'CHECK INTERMEDIATE COMPONENTS - REF CASE
        If INT_COMPS_2 = 0 Then
            If Not CBool(ALLOW_EMPTY) Then
                If MsgBox("No Components Are Assigned To The Second Stage Intermediate Supply Piping - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_INT
                    COMP_INT2.Focus()
                    Calc_Fail_Fail_3 = -99
                    GoTo CalcFinished
                End If
            End If
        Else
            If INT_D_2 <= 0 Or INT_L_2 <= 0 Then
                MsgBox("Unacceptable Second Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_INT
                COMP_INT2.Focus()
                Calc_Fail_Fail_3 = -1
                GoTo CalcFinished
            End If
        End If

        'CHECK INTERMEDIATE EFFICIENCY VALUE - REF CASE
        If INT_EFF_2 <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_INT
            DAT_EFF_INT2.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        'CHECK STACK COMPONENTS - REF CASE
        If STK_COMPS_2 = 0 Then
            If Not CBool(ALLOW_EMPTY) Then
                If MsgBox("No Components Are Assigned To The Second Stage Stack Piping - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_STK
                    COMP_STK2.Focus()
                    Calc_Fail_Fail_3 = -99
                    GoTo CalcFinished
                End If
            End If
        Else
            If STK_D_2 <= 0 Or STK_L_2 <= 0 Then
                MsgBox("Unacceptable Second Stage Stack Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_STK
                COMP_STK2.Focus()
                Calc_Fail_Fail_3 = -1
                GoTo CalcFinished
            End If
        End If

        'CHECK OUTLET COMPONENTS -  REF CASE
        If OUT_COMPS = 0 Then
            ' Outlet piping lives on its own top-level page, so only TB_TOP is switched here.
            If Not CBool(ALLOW_EMPTY) Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_OUT
                    COMP_OUTLET.Focus()
                    Calc_Fail_Fail_3 = -99
                    GoTo CalcFinished
                End If
            End If
        Else
            If OUT_D <= 0 Or OUT_L <= 0 Then
                MsgBox("Unacceptable Outlet Piping Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_OUT
                COMP_OUTLET.Focus()
                Calc_Fail_Fail_3 = -1
                GoTo CalcFinished
            End If
        End If

        'CHECK SECOND STAGE REGULATOR FACTOR - REF CASE
        If REG_FACT_2 <= 0 Then
            MsgBox("Unacceptable Second Stage Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_LST_REG2.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        'CHECK SECOND STAGE RELIEF VALVE SET PRESSURE - REF CASE
        If RLF_PS_2 < -PATM Then
            ' Because RLF_PS_2 already includes the build-up, a negative build-up can push an
            ' otherwise valid set pressure below -PATM.
            MsgBox("Unacceptable Second Stage Relief Valve Set Plus Minimum Build-Up Pressure Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_RLF
            DAT_SETP_RLF2.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        ' CHECK REGULATOR SETTING
        If REG_PS_2 > REG_OUTP_1 Then
            ' REG_OUTP_1 still equals the first-stage set pressure here, so this requires the
            ' second stage to be set no higher than the first.
            MsgBox("Second Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_SETP_REG2.Focus()
            Calc_Fail_Fail_3 = -1
            GoTo CalcFinished
        End If

        'PERFORM CHECK AND GET INITIAL VALUES TO AVOID INFINITE LOOP
        DP_LIMIT_1 = 9999999999.0#
        ' These huge limits give the first search pass its upper flow bound. With MIN_Q 0 the
        ' first step is 999999999.9 per P_Case.
        DP_LIMIT_2 = 9999999999.0#

        ' Q_STEP_COUNT only counts passes; nothing in the shown code reads it to stop the search.
        Q_STEP_COUNT = 0

        ' ZF starts at 1 and is passed by position to every pipe and relief call in the loop.
        ZF = 1
        QF_1 = 1
        ' The wait state is switched on here and is cleared on both exit paths, CalcFinished and
        ' CalcError.
        FNCT_APP.Set_App_Wait(-1)

        ' The search range runs from REG_Q_CASE (low) to REG_Q_CASE_TEMP (high) and starts as
        ' MIN_Q to DP_LIMIT_1.
        REG_Q_CASE_TEMP = DP_LIMIT_1
        REG_Q_CASE = MIN_Q

        ' Q_STEP_COUNT_START carries the pass result. -1 means a flow failed a pressure check; 1
        ' means the stack pressure matched; 2 means run one final pass at the smallest step; 0
        ' means keep going.
        Q_STEP_COUNT_START = 0

' Each pass splits the current range into ten steps and tries the 11 flows REG_Q_CASE, REG_Q_CASE
' + step, and so on up to REG_Q_CASE_TEMP. It stops at the first flow that fails or matches.
Q_VALUE_LOOP_4:
        Q_STEP_COUNT = Q_STEP_COUNT + 1
        ' Example: range 0 to 1000 gives a step of 100, so the flows tried are 0, 100, up to 1000.
        REG_Q_STEP = (REG_Q_CASE_TEMP - REG_Q_CASE) / 10
        For P_Case = 0 To 10
            REG_Q_1 = REG_Q_CASE + P_Case * REG_Q_STEP
            ' The flow above MIN_Q is shared equally among the first-stage relief valves. Example:
            ' REG_Q_1 1000, MIN_Q 100 and 3 valves give 300 per valve.
            RLF_Q_1 = (REG_Q_1 - MIN_Q) / RLF_COUNT_1
            ' Zero or negative trial flows are skipped without any check, so P_Case 0 of a pass
            ' starting at 0 does nothing.
            If Not (REG_Q_1 <= 0) Then

                ' The supply piping turns the inlet pressure MAXP_1 into the regulator inlet
                ' pressure SUP_P2_1 at this flow. With no components the inlet pressure passes
                ' through unchanged.
                If SUP_COMPS_1 <> 0 Then
                    FNCT_PIPECALC.Calc_Pipe(SUP_EQN_1, "P2", SUP_D_1, SUP_L_1, SUP_EFF_1, SUP_R_1, REG_Q_1, MAXP_1, SUP_P2_1, ELEV_P, ELEV_P, pb, tb, CALC_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    SUP_P2_1 = MAXP_1
                End If
                ' If the supply piping drops the pressure below the first-stage set point, this
                ' flow is too high and the pass ends with -1.
                If SUP_P2_1 < REG_PS_1 Then
                    Q_STEP_COUNT_START = -1
                    Exit For
                End If

                ' The regulator is given its inlet pressure plus PATM, and its outlet comes back
                ' in REG_OUTP_1. A zero return is a calculation failure and stops with -3.
                If FNCT_REG.Calc_Reg("P2", REG_IDX, REG_FACT_1, REG_Q_1, SUP_P2_1 + PATM, REG_OUTP_1, PATM, pb, tb, sg, CALC_TEMP, cpcv, 1, CALC_TYPE, 0, 0) = 0 Then
                    MsgBox("Error Calculating First Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Calc_Fail_Fail_3 = -3
                    GoTo CalcFinished
                End If

                ' PATM is removed again so the outlet can be compared with the entered stack and
                ' set pressures. For example, an outlet of 34.7 with PATM 14.7 becomes 20.
                REG_OUTP_1 = REG_OUTP_1 - PATM
                'CHECK REGULATOR PRESSURE LOSS
                If REG_OUTP_1 < STK_OUTP_1 Then
                    Q_STEP_COUNT_START = -1
                    Exit For
                End If

                'CHECK INTERMEDIATE PIPING
                If INT_COMPS_1 <> 0 Then
                    ' The intermediate piping carries the full trial flow from the regulator
                    ' outlet to INT_P2_1.
                    FNCT_PIPECALC.Calc_Pipe(INT_EQN_1, "P2", INT_D_1, INT_L_1, INT_EFF_1, INT_R_1, REG_Q_1, REG_OUTP_1, INT_P2_1, ELEV_P, ELEV_P, pb, tb, CALC_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    'GET FLASH VOLUME DOWN INTERMEDIATE PIPING - IF ANY
                    If INT_HDR_L_1 <> 0 Then
                        ' When relief orifice piping is present it carries the relief share,
                        ' RLF_Q_1 times the count, from INT_P2_1 to ROF_P2_1.
                        FNCT_PIPECALC.Calc_Pipe(INT_EQN_1, "P2", INT_HDR_D_1, INT_HDR_L_1, INT_EFF_1, INT_R_1, RLF_Q_1 * RLF_COUNT_1, INT_P2_1, ROF_P2_1, ELEV_P, ELEV_P, pb, tb, CALC_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        ' Without that piping, the intermediate pressure passes straight through
                        ' to ROF_P2_1.
                        ROF_P2_1 = INT_P2_1
                    End If
                    If INT_BR_L_1 <> 0 Then
                        FNCT_PIPECALC.Calc_Pipe(INT_EQN_1, "P2", INT_BR_D_1, INT_BR_L_1, INT_EFF_1, INT_R_1, RLF_Q_1, ROF_P2_1, INT_OUT_P2_1, ELEV_P, ELEV_P, pb, tb, CALC_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        INT_OUT_P2_1 = ROF_P2_1
                    End If
                Else
                    ' With no intermediate components, all three intermediate pressures equal the
                    ' regulator outlet.
                    INT_P2_1 = REG_OUTP_1
                    ROF_P2_1 = INT_P2_1
                    INT_OUT_P2_1 = ROF_P2_1
                End If

                'CHECK PRESSURE - REG UPSTREAM
                If INT_OUT_P2_1 < REG_PS_2 Then
                    ' The pressure reaching the second regulator must not fall below its set
                    ' pressure; if it does, this flow is too high.
                    Q_STEP_COUNT_START = -1
                    Exit For
                End If

                'GET RELIEF CAPACITY AT HIGHER FLOW VALUE - IF ANY
                If RLF_Q_1 > 0 Then
                    'GET RELIEF CAPACITY
                    err_no = FNCT_RV.Calc_Relief("P2", RLF_IDX, RLF_FACT_1, RLF_Q_1, INT_OUT_P2_1 + PATM, RLF_P2_1, CALC_TEMP, pb, tb, PATM, sg, cpcv, ZF, CALC_TYPE, RLF_PS_1, verbose, ignored)
                    ' A return of -2367 from Calc_Relief is sent to the general error handler. Any
                    ' other code goes on to Ck_Verbose with whatever messages the call collected.
                    If err_no = -2367 Then GoTo CalcError
                    FNCT_MSG.Ck_Verbose(verbose)

                    'CHECK RELIEF VALVE PRESSURE LOSS
                    RLF_P2_1 = RLF_P2_1 - PATM
                    ' The relief outlet, with PATM removed, must stay at or above the stack outlet
                    ' pressure, or the per-valve flow is more than the valve can pass.
                    If RLF_P2_1 < STK_OUTP_1 Then
                        Q_STEP_COUNT_START = -1
                        Exit For
                    End If

                    'GET LOSS DOWN STACK PIPING - FOR RELIEF STACK
                    If STK_COMPS_1 <> 0 Then
                        ' The stack piping carries one valve's share from the relief outlet to
                        ' STK_P2_1. With no stack components, the relief outlet pressure is used
                        ' directly.
                        FNCT_PIPECALC.Calc_Pipe(STK_EQN_1, "P2", STK_D_1, STK_L_1, STK_EFF_1, STK_R_1, RLF_Q_1, RLF_P2_1, STK_P2_1, ELEV_P, ELEV_P, pb, tb, CALC_TEMP, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        STK_P2_1 = RLF_P2_1
                    End If
                    'CHECK RELIEF CAPACITY
                    If Math.Abs(STK_P2_1 - STK_OUTP_1) < FNCT_GLOBAL.P_TOL Then
                        Q_STEP_COUNT_START = 1
                        Exit For
                    End If
                    ' Falling below the required stack outlet pressure means this flow is too
                    ' high, so the pass ends and the range shrinks around it.
                    If STK_P2_1 < STK_OUTP_1 Then
                        Q_STEP_COUNT_START = -1
                        Exit For
                    End If
                End If
                ' IF STARTED LOW - INCREASE AND START OVER AGAIN
                If Q_STEP_COUNT_START = 2 Then Exit For
            End If
        Next P_Case

        ' Any non-negative status after a pass ends the search. This covers 1 (matched), 2 (final
        ' small-step pass done), and 0 when all 11 flows passed.
        If Not Q_STEP_COUNT_START < 0 Then GoTo EXIT_LOOP_4

        ' The new lower bound is the last flow tried before the failure. Example: with step 100
        ' and failure at 500, the next pass searches 400 to 500 with step 10.
        REG_Q_CASE = REG_Q_1 - REG_Q_STEP
        ' A negative lower bound is clamped to 0. If the very first flow of the pass failed
        ' (P_Case 0), the lower bound is also reset to 0 so the search starts again from zero
        ' flow.
        If REG_Q_CASE < 0 Then
            REG_Q_CASE = 0
        Else
            'CHECK IF STARTING OVER AGAIN
            If P_Case = 0 Then
                REG_Q_CASE = 0
            End If
        End If

        'CHECK IF STARTED LOW
        If REG_Q_STEP < FNCT_GLOBAL.Q_TOL Then
            'TRY TO START AT LOWER LIMIT - AFTER ITERATION COMPLETE
            Q_STEP_COUNT_START = 2
            ' Once the step is below Q_TOL, the next pass ends on status 2. Its upper bound is the
            ' flow below the failing one.
            REG_Q_CASE_TEMP = REG_Q_1 - REG_Q_STEP
        Else
            Q_STEP_COUNT_START = 0
            ' Otherwise the failing flow becomes the new upper bound and the status is reset so
            ' the next pass runs normally.
            REG_Q_CASE_TEMP = REG_Q_1
        End If

        GoTo Q_VALUE_LOOP_4
EXIT_LOOP_4:

        Calc_Fail_Fail_3 = -1

' Every early exit and the normal end pass through here, so the wait state set before the loop is
' always cleared.
CalcFinished:
        FNCT_APP.Set_App_Wait(0)
        On Error GoTo 0
        Exit Function
CalcError:
        FNCT_APP.Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        ' The handler records -9 in CALC_ERR; the function's own return value is not assigned on
        ' this path.
        CALC_ERR = -9
        ' Resume returns into CalcFinished so On Error is reset and the function exits normally
        ' after the message.
        Resume CalcFinished
    End Function

End Class
