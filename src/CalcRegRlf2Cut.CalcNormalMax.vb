Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

#Region "CALC ROUTINES *TWO STAGE SYSTEM - NORMAL OPERATION MODE"

    '*CALC ROUTINE - CALCULATES SYSTEM COMPONENT VALUES AT MAXIMUM FLOW

    Private Function Calc_Normal_Max(ByRef ALLOW_EMPTY As Short) As Short

        ' Any runtime error from here on jumps to ERR_NORMAL_CALC, which shows a generic message,
        ' sets CALC_ERR and resumes at EXIT_NORMAL_CALC. As a result, no exception ever leaves
        ' this function.
        On Error GoTo ERR_NORMAL_CALC

        '*INITIALIZE VARIABLES

        Dim EQN_SUP1 As Short, EQN_INT1 As Short, EQN_INT2 As Short
        Dim N_SUP1 As Short, N_INT1 As Short, N_SUP2 As Short, N_INT2 As Short, N_OUT As Short
        Dim D_SUP1 As Single, L_SUP1 As Single, K_SUP1 As Single
        Dim D_INT1 As Single, L_INT1 As Single, K_INT1 As Single
        Dim D_SUP2 As Single, L_SUP2 As Single, K_SUP2 As Single
        Dim D_INT2 As Single, L_INT2 As Single, K_INT2 As Single
        Dim D_OUT As Single, L_OUT As Single, K_OUT As Single
        Dim EFF_CF As Single, EFF_SUP1 As Single, EFF_INT1 As Single, EFF_INT2 As Single
        Dim Q_UNITS As String, Q_CF As Single
        Dim P_UP1_UNITS As String, P_UP1_CF As Single
        Dim P_INLET As Single
        Dim ELEV As Single, Z_UNITS As String, ELEV_CALC As Single
        Dim T_CALC As Single
        Dim S_PROP1 As Short, REG1_CF As Single
        Dim P_REG1_UNITS As String, P_REG1_CF As Single
        Dim P_SETP_REG1 As Single, P_OUTP_REG1 As Single
        Dim P_RLF1_UNITS As String, P_QOUTP_STK1 As Single
        Dim S_PROP2 As Short, REG2_CF As Single
        Dim P_REG2_UNITS As String, P_REG2_CF As Single
        Dim P_SETP_REG2 As Single, P_OUTP_REG2 As Single
        Dim P_RLF2_UNITS As String, P_QOUTP_STK2 As Single
        Dim MAXQ_DOWN As Double
        Dim Q As Double, Q_LO As Double, qs As Double, UP_Q As Double
        Dim i As Short, PCNT As Short, INTV As Short
        Dim ZB As Single, R_CODE As Short
        Dim P_OUTP_SUP1 As Single, P_OUTP_INT1 As Single, P_OUTP_SUP2 As Single, P_OUTP_INT2 As Single, P_OUTLET As Single
        Dim VELLIM As Single, VEL_UNITS As String, C_VEL As Single
        Dim VEL_SUP1 As Single, VEL_INT1 As Single, VEL_STK1 As Single, VEL_SUP2 As Single
        Dim VEL_INT2 As Single, VEL_STK2 As Single, VEL_DOWN As Single
        Dim OP_MSG As String
        Dim P_MAOP As Single, P_CALC As Single

        ' Return codes: SUCC (0) when the form was filled, FAIL (-1) for a rejected input,
        ' GEN_FAIL (-3) when a regulator calculation reports failure, and NO_COMP (-99) when the
        ' user declines to continue with an empty piping list. CALC_FAIL is written to CALC_ERR
        ' and is not returned.
        Const SUCC As Short = 0, FAIL As Short = -1, CALC_FAIL As Short = -9, GEN_FAIL As Short = -3, NO_COMP As Short = -99

        '*INITIALIZE RETURN VALUE

        Calc_Normal_Max = SUCC

        '*GET STAGE ONE SUPPLY COMPONENTS

        EQN_SUP1 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_SUP1)
        ' A count of zero marks the stage one supply piping as absent. In that case the search
        ' loop passes the inlet pressure straight through, and the diameter and length checks
        ' below are skipped.
        N_SUP1 = COMP_SUP1.Items.Count
        ' D_SUP1, L_SUP1 and K_SUP1 are taken from this call, using the flow equation picked in
        ' DAT_LST_EQN_SUP1. The same pattern repeats for every piping list further down.
        FNCT_COMP.Get_Comp_Values(COMP_SUP1, EQN_SUP1, D_SUP1, L_SUP1, K_SUP1, 0, 0, 0, 0)
        EFF_CF = FNCT_CALCFACT.Calc_Fact("EUS", UNIT_LST_EUS_SUP1.Text, 0)
        ' Each entered value is multiplied by a Calc_Fact factor to convert it to calculation
        ' units. When the results are shown, they are divided by the same factor to return to the
        ' user's chosen units. The efficiency factor EFF_CF is reused for all three efficiency
        ' fields.
        EFF_SUP1 = FNCT_CVAL.CVal(DAT_EFF_SUP1.Text) * EFF_CF
        Q_UNITS = UNIT_LST_QUS.Text
        Q_CF = FNCT_CALCFACT.Calc_Fact("QUS", Q_UNITS, 0)
        P_UP1_UNITS = UNIT_LST_PUS_SUP1.Text
        P_UP1_CF = FNCT_CALCFACT.Calc_Fact("PUS", P_UP1_UNITS, 0)
        ' P_INLET is the minimum supply pressure in calculation units. It is treated as gauge
        ' pressure: PATM is added to it wherever an absolute value is needed.
        P_INLET = FNCT_CVAL.CVal(DAT_MINP_SUP1.Text) * P_UP1_CF
        ELEV = FNCT_CVAL.CVal(DAT_ELEV_SUP1.Text)
        Z_UNITS = UNIT_LST_ZUS_SUP1.Text
        ELEV_CALC = ELEV * FNCT_CALCFACT.Calc_Fact("LUS", Z_UNITS, 0)
        ' The temperature is converted from the selected unit to "R". This gives an absolute
        ' scale, which is why any value at or below zero is rejected next.
        T_CALC = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS_SUP1.Text, "R", FNCT_CVAL.CVal(DAT_TEMP_SUP1.Text))

        '*CHECK AVERAGE TEMPERATURE

        If T_CALC <= 0 Then
            ' On each validation failure, the tabs holding the bad field are selected and the
            ' field is focused before returning FAIL. This pattern repeats throughout the checks
            ' below.
            MsgBox("Unacceptable Average Temperature.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_TEMP_SUP1.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*GET UPSTREAM REG VALUES

        S_PROP1 = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG1.Text)

        ' Find_Prop_IDX returns 0 when the text in DAT_LST_REG1 matches no regulator entry. That
        ' index is needed to read REG(S_PROP1), so the code stops before the lookup.
        If S_PROP1 = 0 Then
            MsgBox("Unacceptable Upstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_LST_REG1.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        ' The coefficient comes from the regulator table entry rather than from any form field. A
        ' zero or negative value is rejected further down.
        REG1_CF = FNCT_PROP.REG(S_PROP1).CG_C

        P_REG1_UNITS = UNIT_LST_PUS_REG1.Text
        P_REG1_CF = FNCT_CALCFACT.Calc_Fact("PUS", P_REG1_UNITS, 0)
        P_SETP_REG1 = FNCT_CVAL.CVal(DAT_SETP_REG1.Text) * P_REG1_CF
        ' The regulator outlet starts at its set point. This is why the stage two set-point check
        ' compares against the stage one set pressure.
        P_OUTP_REG1 = P_SETP_REG1
        ' EFF_INT1 is also the efficiency used for the stage two supply piping inside the search
        ' loop.
        EFF_INT1 = FNCT_CVAL.CVal(DAT_EFF_INT1.Text) * EFF_CF

        '*GET STAGE ONE INTERMEDIATE COMPONENTS

        EQN_INT1 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT1)
        N_INT1 = COMP_INT1.Items.Count
        FNCT_COMP.Get_Comp_Values(COMP_INT1, EQN_INT1, D_INT1, L_INT1, K_INT1, 0, 0, 0, 0)
        P_RLF1_UNITS = UNIT_LST_PUS_RLF1.Text
        ' The relief stack outlet pressure is kept as typed, with no unit conversion. It is
        ' formatted unchanged into DAT_OUTP_RLF1 later.
        P_QOUTP_STK1 = FNCT_CVAL.CVal(DAT_QOUTP_STK1.Text)

        '*GET ATMOSPHERIC PRESSURE

        Select Case patm_method
            ' With patm_method 11, PATM is the elevation field's number scaled by a "PUS" factor
            ' looked up with the elevation unit text. Every other method calculates PATM from the
            ' converted elevation, passed as both the upstream and downstream elevation.
            Case 11
                PATM = ELEV * FNCT_CALCFACT.Calc_Fact("PUS", Z_UNITS, 0)
            Case Else
                PATM = FNCT_PATM.Calc_Patm(ELEV_CALC, ELEV_CALC, patm_method)
        End Select

        '*MAKE SURE ATMOSPHERIC PRESSURE IS WITHIN RANGE

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ELEV_SUP1.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*CHECK FOR NULL COMPONENT VALUES

        If N_SUP1 = 0 Then
            ' A nonzero ALLOW_EMPTY skips the prompt and accepts an empty list silently. Otherwise
            ' a "No" (the default button) stops the calculation with NO_COMP.
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Supply Piping - Ignore & Continue...", CType(MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_SUP
                    COMP_SUP1.Focus()
                    Calc_Normal_Max = NO_COMP
                    GoTo EXIT_NORMAL_CALC
                End If
            End If
        End If
        ' The Short count is used as a Boolean, so any nonzero count runs the checks. The supply
        ' efficiency is only checked when supply components exist, because it is used only in the
        ' pipe calculation.
        If N_SUP1 Then
            If D_SUP1 <= 0 Or L_SUP1 <= 0 Then
                MsgBox("Unacceptable First Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                COMP_SUP1.Focus()
                Calc_Normal_Max = FAIL
                GoTo EXIT_NORMAL_CALC
            End If

            '*CHECK SYSTEM CONSTANTS

            If EFF_SUP1 <= 0 Then
                MsgBox("Unacceptable Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                DAT_EFF_SUP1.Focus()
                Calc_Normal_Max = FAIL
                GoTo EXIT_NORMAL_CALC
            End If
        End If

        '*CHECK FOR NULL COMPONENT VALUES

        If N_INT1 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Intermediate Piping - Ignore & Continue...", CType(MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST
                    TB_BOTTOM1.SelectedIndex = TB_INT
                    COMP_INT1.Focus()
                    Calc_Normal_Max = NO_COMP
                    GoTo EXIT_NORMAL_CALC
                End If
            End If
        End If
        If N_INT1 Then
            If D_INT1 <= 0 Or L_INT1 <= 0 Then
                MsgBox("Unacceptable First Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_INT
                COMP_INT1.Focus()
                Calc_Normal_Max = FAIL
                GoTo EXIT_NORMAL_CALC
            End If
        End If
        ' Unlike the supply efficiency, the intermediate efficiency is always checked. It is also
        ' used for the stage two supply segment.
        If EFF_INT1 <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_INT
            DAT_EFF_INT1.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*CHECK INLET PRESSURE

        If P_INLET < -PATM Then
            ' Inputs are gauge pressures, so anything below -PATM would give a negative absolute
            ' pressure. For example, with PATM 14.7, an inlet of -15 is rejected and -14 is
            ' accepted.
            MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_MINP_SUP1.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*CHECK REGULATOR FACTOR

        If REG1_CF <= 0 Then
            ' The regulator coefficient scales the regulator flow calculation. A zero or negative
            ' value could not give a usable outlet pressure.
            MsgBox("Unacceptable Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_WFACT_REG1.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If
        If MAXQ_DOWN < 0 Then
            MsgBox("Unacceptable Downstream Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_OUT
            DAT_MINQ_DOWN.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*CHECK REGULATOR SET PRESSURES

        If P_SETP_REG1 < -PATM Then
            MsgBox("Unacceptable First Stage Regulator Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_SETP_REG1.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If
        ' A regulator cannot deliver more than its inlet pressure. A set point above the minimum
        ' inlet would therefore fail at every flow in the search.
        If P_SETP_REG1 > P_INLET Then
            MsgBox("First Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_SETP_REG1.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*CHECK BASE PROP VALUES

        If FNCT_GP.Ck_GP_Values(GP, 1, 1, 0) = 0 Then
            ' GP holds the gas base properties. When Ck_GP_Values returns 0, the function fails
            ' here without showing a message of its own.
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*MAKE SURE ATMOSPHERIC PRESSURE IS WITHIN RANGE

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedTab.TabIndex = 1
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_ELEV_SUP1.Focus()
            GoTo EXIT_NORMAL_CALC
        End If

        '*GET STAGE TWO SUPPLY COMPONENTS

        N_SUP2 = COMP_SUP2.Items.Count
        ' The stage two supply piping uses the flow equation chosen for the stage one intermediate
        ' piping. Inside the loop, it also takes that segment's efficiency.
        FNCT_COMP.Get_Comp_Values(COMP_SUP2, EQN_INT1, D_SUP2, L_SUP2, K_SUP2, 0, 0, 0, 0)

        '*GET DOWNSTREAM REG VALUES

        S_PROP2 = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG2.Text)

        If S_PROP2 = 0 Then
            MsgBox("Unacceptable Downstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_LST_REG2.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        ' The same regulator table is used for the downstream regulator. S_PROP2 is already known
        ' to be nonzero here.
        REG2_CF = FNCT_PROP.REG(S_PROP2).CG_C

        P_REG2_UNITS = UNIT_LST_PUS_REG2.Text
        P_REG2_CF = FNCT_CALCFACT.Calc_Fact("PUS", P_REG2_UNITS, 0)
        P_SETP_REG2 = FNCT_CVAL.CVal(DAT_SETP_REG2.Text) * P_REG2_CF
        EFF_INT2 = FNCT_CVAL.CVal(DAT_EFF_INT2.Text) * EFF_CF

        '*GET STAGE TWO INTERMEDIATE COMPONENTS

        EQN_INT2 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_INT2)
        N_INT2 = COMP_INT2.Items.Count
        FNCT_COMP.Get_Comp_Values(COMP_INT2, EQN_INT2, D_INT2, L_INT2, K_INT2, 0, 0, 0, 0)
        P_RLF2_UNITS = UNIT_LST_PUS_RLF2.Text
        P_QOUTP_STK2 = FNCT_CVAL.CVal(DAT_QOUTP_STK2.Text)

        '*GET OUTLET COMPONENTS

        N_OUT = COMP_OUTLET.Items.Count
        ' The outlet piping shares the stage two intermediate flow equation and, after the search,
        ' its efficiency EFF_INT2.
        FNCT_COMP.Get_Comp_Values(COMP_OUTLET, EQN_INT2, D_OUT, L_OUT, K_OUT, 0, 0, 0, 0)

        '*GET MAXIMUM DOWNSTREAM FLOW

        MAXQ_DOWN = FNCT_CVAL.CVal(DAT_MAXQ_DOWN.Text) * Q_CF

        '*CROSSCHECK COMPONENT ENTRIES

        If N_SUP2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Supply Piping - Ignore & Continue...", CType(MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_SUP
                    COMP_SUP2.Focus()
                    Calc_Normal_Max = NO_COMP
                    GoTo EXIT_NORMAL_CALC
                End If
            End If
        End If
        If N_SUP2 Then
            If D_SUP2 <= 0 Or L_SUP2 <= 0 Then
                MsgBox("Unacceptable Second Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_SUP
                COMP_SUP2.Focus()
                Calc_Normal_Max = FAIL
                GoTo EXIT_NORMAL_CALC
            End If
        End If
        If N_INT2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Intermediate Piping - Ignore & Continue...", CType(MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND
                    TB_BOTTOM2.SelectedIndex = TB_INT
                    COMP_INT2.Focus()
                    Calc_Normal_Max = NO_COMP
                    GoTo EXIT_NORMAL_CALC
                End If
            End If
        End If
        If N_INT2 Then
            If D_INT2 <= 0 Or L_INT2 <= 0 Then
                MsgBox("Unacceptable Second Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_2ND
                TB_BOTTOM2.SelectedIndex = TB_INT
                COMP_INT2.Focus()
                Calc_Normal_Max = FAIL
                GoTo EXIT_NORMAL_CALC
            End If
        End If

        '*CHECK SYSTEM CONSTANTS

        If EFF_INT2 <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_INT
            DAT_EFF_INT2.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If
        If N_OUT = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", CType(MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_OUT
                    COMP_OUTLET.Focus()
                    Calc_Normal_Max = NO_COMP
                    GoTo EXIT_NORMAL_CALC
                End If
            End If
        End If
        If N_OUT Then
            If D_OUT <= 0 Or L_OUT <= 0 Then
                MsgBox("Unacceptable Outlet Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_OUT
                COMP_OUTLET.Focus()
                Calc_Normal_Max = FAIL
                GoTo EXIT_NORMAL_CALC
            End If
        End If
        If REG2_CF <= 0 Then
            MsgBox("Unacceptable Second Stage Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_LST_REG2.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*CHECK REGULATOR SET PRESSURES

        If P_SETP_REG2 < -PATM Then
            MsgBox("Unacceptable Second Stage Regulator Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_SETP_REG2.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If
        ' At this point P_OUTP_REG1 still equals the stage one set pressure. So this requires the
        ' second set point to be no higher than the first one.
        If P_SETP_REG2 > P_OUTP_REG1 Then
            MsgBox("Second Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_2ND
            TB_BOTTOM2.SelectedIndex = TB_REG
            DAT_SETP_REG2.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*CHECK DOWNSTREAM FLOW RATE

        If MAXQ_DOWN < 0 Then
            MsgBox("Unacceptable Maximum Downstream Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_OUT
            DAT_MAXQ_DOWN.Focus()
            Calc_Normal_Max = FAIL
            GoTo EXIT_NORMAL_CALC
        End If

        '*SEARCH FOR THE MAXIMUM SYSTEM FLOW

        Q = 9999999999.0
        ' The search brackets the highest passing flow between Q_LO (lower bound, starting at
        ' 0.1) and Q (upper bound, starting near 1e10). ZF and ZB are fixed at 1 for every pipe
        ' and velocity call.
        i = 0
        Q_LO = 0.1
        ZF = 1
        ZB = 1
        INTV = 0
        ' The wait state is set here and cleared at EXIT_NORMAL_CALC. Every later exit goes
        ' through that label.
        FNCT_APP.Set_App_Wait(-1)
        ' Each pass tests 11 evenly spaced flows from Q_LO up to Q. The chain stops at the first
        ' flow where a pressure falls below what the next regulator needs. The bracket then
        ' shrinks around the failure point, so each pass narrows it about tenfold.
        Do
            i += 1
            ' qs is one tenth of the bracket width. Example: Q_LO 0.1 and Q 1000.1 give qs 100.
            qs = (Q - Q_LO) / 10
            For PCNT = 0 To 10
                ' Continuing the example, the flows tested are 0.1, 100.1, 200.1 and so on up to
                ' 1000.1.
                UP_Q = Q_LO + PCNT * qs
                ' When the lower bound has been reset to 0, the first point is zero flow. That
                ' point is skipped instead of being sent to the pipe calculation.
                If UP_Q <= 0 Then Continue For

                '* STAGE ONE SUPPLY PIPE *

                If N_SUP1 Then
                    ' In "P2" mode, the pipe routine receives the upstream pressure and flow, and
                    ' returns the downstream pressure in P_OUTP_SUP1. The segment is horizontal,
                    ' since the same elevation and PATM are given for both ends.
                    FNCT_PIPECALC.Calc_Pipe(EQN_SUP1, "P2", D_SUP1, L_SUP1, EFF_SUP1, K_SUP1, UP_Q, P_INLET, P_OUTP_SUP1, ELEV_CALC, ELEV_CALC, pb, tb, T_CALC, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else

                    '*INLET PRESSURE EQUALS OUTLET PRESSURE *

                    P_OUTP_SUP1 = P_INLET
                End If

                ' If the supply piping cannot deliver at least the first regulator's set point,
                ' this flow is too high. INTV = FAIL marks it and the scan stops.
                If P_OUTP_SUP1 < P_SETP_REG1 Then
                    INTV = FAIL
                    Exit For
                End If

                '*CALCULATE THE FIRST STAGE REGULATOR DOWNSTREAM PRESSURE *

                If FNCT_REG.Calc_Reg("P2", S_PROP1, REG1_CF, UP_Q, P_OUTP_SUP1 + PATM, P_OUTP_REG1, PATM, pb, tb, sg, T_CALC, cpcv, 1, R_CODE, 0, 0) = 0 Then
                    ' Calc_Reg works in absolute pressures: PATM is added to its inlet and
                    ' subtracted from its result. A zero return stops the whole calculation with
                    ' GEN_FAIL.
                    MsgBox("Error Calculating First Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Calc_Normal_Max = GEN_FAIL
                    GoTo EXIT_NORMAL_CALC
                End If

                '* MAKE SURE INTERMEDIATE PRESSURE IS WITHIN RANGE *

                P_OUTP_REG1 -= PATM
                ' While the calculated outlet is above the set point, the regulator is taken to
                ' hold its set pressure, so the value is clamped to it. An outlet at or below the
                ' set point means the regulator cannot keep up at this flow.
                If P_OUTP_REG1 > P_SETP_REG1 Then
                    P_OUTP_REG1 = P_SETP_REG1
                Else
                    INTV = FAIL
                    Exit For
                End If

                '* STAGE ONE INTERMEDIATE PIPE *

                If N_INT1 Then
                    FNCT_PIPECALC.Calc_Pipe(EQN_INT1, "P2", D_INT1, L_INT1, EFF_INT1, K_INT1, UP_Q, P_OUTP_REG1, P_OUTP_INT1, ELEV_CALC, ELEV_CALC, pb, tb, T_CALC, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else

                    '*INLET PRESSURE EQUALS OUTLET PRESSURE *

                    P_OUTP_INT1 = P_OUTP_REG1
                End If

                ' The stage one intermediate piping must still deliver the second regulator's set
                ' pressure, otherwise this flow fails.
                If P_OUTP_INT1 < P_SETP_REG2 Then
                    INTV = FAIL
                    Exit For
                End If

                '* STAGE TWO SUPPLY PIPE *

                If N_SUP2 Then
                    ' The stage two supply segment starts from the stage one intermediate outlet
                    ' pressure.
                    FNCT_PIPECALC.Calc_Pipe(EQN_INT1, "P2", D_SUP2, L_SUP2, EFF_INT1, K_SUP2, UP_Q, P_OUTP_INT1, P_OUTP_SUP2, ELEV_CALC, ELEV_CALC, pb, tb, T_CALC, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else

                    '*INLET PRESSURE EQUALS OUTLET PRESSURE *

                    P_OUTP_SUP2 = P_OUTP_INT1
                End If

                '*IS UPSTREAM PRESSURE OKAY?
                If P_OUTP_SUP2 < P_SETP_REG2 Then
                    ' This check is made before Calc_Reg, so the second regulator is never
                    ' evaluated with an inlet below its set point.
                    INTV = FAIL
                    Exit For
                End If

                '*CALCULATE THE SECOND STAGE REGULATOR DOWNSTREAM PRESSURE *

                If FNCT_REG.Calc_Reg("P2", S_PROP2, REG2_CF, UP_Q, P_OUTP_SUP2 + PATM, P_OUTP_REG2, PATM, pb, tb, sg, T_CALC, cpcv, 1, R_CODE, 0, 0) = 0 Then
                    ' This mirrors the first regulator: absolute inlet, gauge result after PATM is
                    ' subtracted, and GEN_FAIL on a zero return.
                    MsgBox("Error Calculating Second Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Calc_Normal_Max = GEN_FAIL
                    GoTo EXIT_NORMAL_CALC
                End If

                '*MAKE SURE OUTLET PRESSURE IN RANGE *
                P_OUTP_REG2 -= PATM
                ' The same clamp-or-fail rule as the first regulator, applied at the stage two set
                ' point.
                If P_OUTP_REG2 > P_SETP_REG2 Then
                    P_OUTP_REG2 = P_SETP_REG2
                Else
                    INTV = FAIL
                    Exit For
                End If
                ' INTV is 2 only on the final confirming pass. The first flow that passes ends the
                ' scan with that flow left in UP_Q.
                If INTV = 2 Then
                    Exit For
                End If
            Next
            ' A negative INTV means some flow failed; the bracket is moved under it and the loop
            ' repeats. Any other value means every tested flow passed, or the confirming pass
            ' succeeded, so the search ends.
            Select Case INTV
                Case Is < 0
                    ' The new lower bound is the last point that passed. In the example, a failure
                    ' at 300.1 gives Q_LO 200.1 and Q 300.1, so the next qs is 10.
                    Q_LO = UP_Q - qs
                    If Q_LO < 0 Then
                        Q_LO = 0
                    ElseIf PCNT = 0 Then
                        Q_LO = 0
                    End If
                    ' Once the step is below the global tolerance, the upper bound is set equal to
                    ' the last passing flow. INTV = 2 then makes the next pass test that flow and
                    ' stop.
                    If qs < FNCT_GLOBAL.Q_TOL Then
                        INTV = 2
                        Q = UP_Q - qs
                    Else
                        INTV = 0
                        Q = UP_Q
                    End If
                Case Else
                    ' If all 11 points pass on an ordinary pass, UP_Q is the top of the bracket.
                    ' That value is used as the system maximum.
                    Exit Do
            End Select
        Loop

        '*FINISH CALCS FOR STAGE 2 INTERMEDIATE/OUTLET SEGMENTS

        If N_INT2 Then
            ' The stage two intermediate and outlet piping are calculated only once, at the final
            ' flow. Their pressure drop never limits the search.
            FNCT_PIPECALC.Calc_Pipe(EQN_INT2, "P2", D_INT2, L_INT2, EFF_INT2, K_INT2, UP_Q, P_OUTP_REG2, P_OUTP_INT2, ELEV_CALC, ELEV_CALC, pb, tb, T_CALC, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
        Else
            P_OUTP_INT2 = P_OUTP_REG2
        End If
        If N_OUT Then
            FNCT_PIPECALC.Calc_Pipe(EQN_INT2, "P2", D_OUT, L_OUT, EFF_INT2, K_OUT, UP_Q, P_OUTP_INT2, P_OUTLET, ELEV_CALC, ELEV_CALC, pb, tb, T_CALC, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
        Else
            P_OUTLET = P_OUTP_INT2
        End If

        '*CALCULATE MAXIMUM ALLOWABLE VELOCITY VALUES

        VELLIM = FNCT_CALC.Calc_Velocity_Limit(cpcv, T_CALC, sg, 0, 0)
        ' VELLIM is the limit that every segment velocity is compared against for colouring. C_VEL
        ' converts calculated velocities to the selected display unit.
        VEL_UNITS = UNIT_LST_VELUS.Text
        C_VEL = FNCT_CALCFACT.Calc_Fact("VELUS", VEL_UNITS, 0)

        '*CALCULATE MAXIMUM VELOCITY VALUES *

        '*STAGE ONE SUPPLY VELOCITY

        If D_SUP1 <> 0 Then
            ' Each velocity uses the final flow and the segment's downstream pressure made
            ' absolute. A zero diameter, for example from an empty list, leaves the velocity at 0.
            VEL_SUP1 = FNCT_CALC.Calc_Velocity(UP_Q, D_SUP1, pb, P_OUTP_SUP1 + PATM, T_CALC, tb, ZF, ZB, 0)
        Else
            VEL_SUP1 = 0
        End If

        '*STAGE ONE INTERMEDIATE VELOCITY

        If D_INT1 <> 0 Then
            VEL_INT1 = FNCT_CALC.Calc_Velocity(UP_Q, D_INT1, pb, P_OUTP_INT1 + PATM, T_CALC, tb, ZF, ZB, 0)
        Else
            D_INT1 = 0
        End If
        ' The relief stacks are reported as carrying no flow in this mode, so their velocity is
        ' fixed at 0.
        VEL_STK1 = 0

        '*STAGE TWO SUPPLY VELOCITY

        If D_SUP2 <> 0 Then
            VEL_SUP2 = FNCT_CALC.Calc_Velocity(UP_Q, D_SUP2, pb, P_OUTP_SUP2 + PATM, T_CALC, tb, ZF, ZB, 0)
        Else
            VEL_SUP2 = 0
        End If

        '*STAGE TWO INTERMEDIATE VELOCITY

        If D_INT2 <> 0 Then
            VEL_INT2 = FNCT_CALC.Calc_Velocity(UP_Q, D_INT2, pb, P_OUTP_INT2 + PATM, T_CALC, tb, ZF, ZB, 0)
        Else
            VEL_INT2 = 0
        End If
        VEL_STK2 = 0

        '*OUTLET VELOCITY

        If D_OUT <> 0 Then
            VEL_DOWN = FNCT_CALC.Calc_Velocity(UP_Q, D_OUT, pb, P_OUTLET + PATM, T_CALC, tb, ZF, ZB, 0)
        Else
            VEL_DOWN = 0
        End If

        '*BUILD COMPONENT TITLES

        Q_UNITS = " " & Q_UNITS
        ' Unit texts get a leading space so they can be appended directly to the formatted
        ' numbers.
        P_UP1_UNITS = " " & P_UP1_UNITS
        P_REG1_UNITS = " " & P_REG1_UNITS
        P_RLF1_UNITS = " " & P_RLF1_UNITS
        VEL_UNITS = " " & VEL_UNITS

        '*POPULATE DATA TABLES *

        DAT_INP_SUP1.Text = Format(P_INLET / P_UP1_CF, FNCT_DEC.DEC(10).FORMAT_STR) & P_UP1_UNITS
        ' Dividing by the same factor used on input turns calculation units back into the user's
        ' pressure unit.
        DAT_OUTP_SUP1.Text = Format(P_OUTP_SUP1 / P_UP1_CF, FNCT_DEC.DEC(10).FORMAT_STR) & P_UP1_UNITS
        DAT_Q_SUP1.Text = Format(UP_Q / Q_CF, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS
        ' The colour comes from comparing the segment velocity with VELLIM.
        DAT_MAXVEL_SUP1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_SUP1, VELLIM, 0))
        DAT_MAXVEL_SUP1.Text = Format(VEL_SUP1 / C_VEL, FNCT_DEC.DEC(14).FORMAT_STR)

        '*POPULATE REGULATOR *

        DAT_INP_REG1.Text = DAT_OUTP_SUP1.Text
        ' The first regulator's outlet is shown in the regulator's own pressure unit.
        DAT_OUTP_REG1.Text = Format(P_OUTP_REG1 / P_REG1_CF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1_UNITS
        DAT_Q_REG1.Text = DAT_Q_SUP1.Text
        DAT_INP_INT1.Text = DAT_OUTP_REG1.Text
        ' The intermediate outlet pressure is shown in the first regulator's unit.
        DAT_OUTP_INT1.Text = Format(P_OUTP_INT1 / P_REG1_CF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1_UNITS
        DAT_Q_INT1.Text = DAT_Q_SUP1.Text
        DAT_MAXVEL_INT1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_INT1, VELLIM, 0))
        DAT_MAXVEL_INT1.Text = Format(VEL_INT1 / C_VEL, FNCT_DEC.DEC(14).FORMAT_STR) & VEL_UNITS

        '*POPULATE RELIEF INFO *

        DAT_INP_RLF1.Text = DAT_OUTP_INT1.Text
        ' In normal operation the relief valve is reported as closed with zero flow. The stack
        ' inlet and outlet simply repeat the entered stack outlet pressure.
        DAT_OUTP_RLF1.Text = Format(P_QOUTP_STK1, FNCT_DEC.DEC(10).FORMAT_STR) & P_RLF1_UNITS
        DAT_Q_RLF1.Text = Format(0, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS
        OP_MSG = "Continuously Closed - "
        OP_MSG &= "Normal Operating Conditions. The Valve Will Remain Closed."
        DAT_OP_RLF1.Text = OP_MSG
        DAT_INP_STK1.Text = DAT_OUTP_RLF1.Text
        DAT_OUTP_STK1.Text = DAT_INP_STK1.Text
        DAT_Q_STK1.Text = DAT_Q_RLF1.Text
        DAT_MAXVEL_STK1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_STK1, VELLIM, 0))
        DAT_MAXVEL_STK1.Text = Format(VEL_STK1 / C_VEL, FNCT_DEC.DEC(14).FORMAT_STR) & VEL_UNITS
        ' The first regulator cell is coloured by comparing the requested maximum downstream flow
        ' with the flow capacity UP_Q found by the search.
        DAT_REG1.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(MAXQ_DOWN, UP_Q, 0))
        DAT_REG1.Text = Format(UP_Q / Q_CF, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS
        DAT_RLFV1.Text = Format(MAXQ_DOWN / Q_CF, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS

        '*CALCULATE STAGE ONE MAX/MIN VALUES

        P_MAOP = FNCT_CVAL.CVal(DAT_UP_SUP1.Text)
        ' These values are parsed straight from the text fields without unit factors, so the MAOP
        ' and the minimum inlet are compared in the units shown.
        P_CALC = FNCT_CVAL.CVal(DAT_MINP_SUP1.Text)
        DAT_UP1_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(P_MAOP, P_CALC, 0, REGCODE))
        DAT_UP1_MAXC.Text = Format(P_CALC, FNCT_DEC.DEC(10).FORMAT_STR) & P_UP1_UNITS
        DAT_UP1_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_UP_SUP1.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_UP1_UNITS
        DAT_UP1_MAOP.ForeColor = DAT_UP1_MAXC.ForeColor
        If P_MAOP > 0 Then
            ' The percentage is the calculated pressure over the MAOP times 100. For example, 45
            ' over 60 gives 75.
            DAT_UP1_MAOP.Text = Format(P_CALC / P_MAOP * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            ' With no positive MAOP the ratio cannot be formed, so a filler string is shown
            ' instead of dividing.
            DAT_UP1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
        P_MAOP = FNCT_CVAL.CVal(DAT_INT1.Text)
        ' P_CALC is parsed from the intermediate inlet text filled above, so it is the displayed
        ' regulator outlet pressure.
        P_CALC = FNCT_CVAL.CVal(DAT_INP_INT1.Text)
        DAT_INT1_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(P_MAOP, P_CALC, 0, REGCODE))
        DAT_INT1_MAXC.Text = Format(P_CALC, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1_UNITS
        DAT_INT1_MAXA.ForeColor = DAT_INT1_MAXC.ForeColor
        DAT_INT1_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_INT1.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1_UNITS
        DAT_INT1_MAOP.ForeColor = DAT_INT1_MAXA.ForeColor
        If P_MAOP > 0 Then
            DAT_INT1_MAOP.Text = Format(P_CALC / P_MAOP * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_INT1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        '*BUILD COMPONENT TITLES *

        P_REG2_UNITS = " " & P_REG2_UNITS
        P_RLF2_UNITS = " " & P_RLF2_UNITS

        '*POPULATE DATA TABLES *

        DAT_INP_SUP2.Text = DAT_OUTP_INT1.Text
        ' The stage two supply pressures are still shown in the first regulator's unit. The second
        ' regulator's unit is used from the second regulator outlet onward.
        DAT_OUTP_SUP2.Text = Format(P_OUTP_SUP2 / P_REG1_CF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1_UNITS
        DAT_Q_SUP2.Text = DAT_Q_SUP1.Text
        DAT_MAXVEL_SUP2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_SUP2, VELLIM, 0))
        DAT_MAXVEL_SUP2.Text = Format(VEL_SUP2 / C_VEL, FNCT_DEC.DEC(14).FORMAT_STR) & VEL_UNITS
        DAT_INP_REG2.Text = DAT_OUTP_SUP2.Text

        '*POPULATE REGULATOR *

        DAT_OUTP_REG2.Text = Format(P_OUTP_REG2 / P_REG2_CF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2_UNITS
        DAT_Q_REG2.Text = DAT_Q_SUP2.Text
        DAT_INP_INT2.Text = DAT_OUTP_REG2.Text
        ' This division uses P_REG2_CF, the same factor as the intermediate inlet on the line
        ' above.
        DAT_OUTP_INT2.Text = Format(P_OUTP_INT2 / P_REG2_CF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2_UNITS
        DAT_Q_INT2.Text = DAT_Q_SUP2.Text
        DAT_MAXVEL_INT2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_INT2, VELLIM, 0))
        DAT_MAXVEL_INT2.Text = Format(VEL_INT2 / C_VEL, FNCT_DEC.DEC(14).FORMAT_STR) & VEL_UNITS

        '*POPULATE RELIEF INFO *

        DAT_INP_RLF2.Text = DAT_OUTP_INT2.Text
        ' The second relief valve is handled like the first: the entered stack pressure, zero
        ' flow, and a closed-valve message.
        DAT_OUTP_RLF2.Text = Format(P_QOUTP_STK2, FNCT_DEC.DEC(10).FORMAT_STR) & P_RLF2_UNITS
        DAT_Q_RLF2.Text = Format(0, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS
        OP_MSG = "Continuously Closed - "
        OP_MSG &= "Normal Operating Conditions. The Valve Will Remain Closed."
        DAT_OP_RLF2.Text = OP_MSG
        DAT_INP_STK2.Text = DAT_OUTP_RLF2.Text
        DAT_OUTP_STK2.Text = DAT_INP_STK2.Text
        DAT_Q_STK2.Text = DAT_Q_RLF2.Text
        DAT_MAXVEL_STK2.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_STK2, VELLIM, 0))
        DAT_MAXVEL_STK2.Text = Format(VEL_STK2 / C_VEL, FNCT_DEC.DEC(14).FORMAT_STR) & VEL_UNITS

        '*CALCULATE STAGE TWO MAX/MIN VALUES

        P_MAOP = FNCT_CVAL.CVal(DAT_UP_SUP2.Text)
        ' The stage two upstream percentage is based on the stage one intermediate outlet text,
        ' compared against the DAT_UP_SUP2 MAOP.
        P_CALC = FNCT_CVAL.CVal(DAT_OUTP_INT1.Text)
        DAT_UP2_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(P_MAOP, P_CALC, 0, REGCODE))
        DAT_UP2_MAXC.Text = Format(P_CALC, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1_UNITS
        DAT_UP2_MAXA.ForeColor = DAT_UP2_MAXC.ForeColor
        DAT_UP2_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_UP_SUP2.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_REG1_UNITS
        DAT_UP2_MAOP.ForeColor = DAT_UP2_MAXA.ForeColor

        '*CALCULATE MAOP *

        If P_MAOP > 0 Then
            DAT_UP2_MAOP.Text = Format(P_CALC / P_MAOP * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_UP2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        '*CALCULATE MAXIMUM / INTERMEDIATE SETTING *

        P_MAOP = FNCT_CVAL.CVal(DAT_INT2.Text)
        P_CALC = FNCT_CVAL.CVal(DAT_INP_INT2.Text)
        DAT_INT2_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(P_MAOP, P_CALC, 0, REGCODE))
        DAT_INT2_MAXC.Text = Format(P_CALC, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2_UNITS
        DAT_INT2_MAXA.ForeColor = DAT_INT2_MAXC.ForeColor
        DAT_INT2_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_INT2.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2_UNITS
        DAT_INT2_MAOP.ForeColor = DAT_INT2_MAXA.ForeColor
        If P_MAOP > 0 Then
            DAT_INT2_MAOP.Text = Format(P_CALC / P_MAOP * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_INT2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        '*POPULATE OUTLET DATA *

        DAT_INP_DOWN.Text = DAT_OUTP_INT2.Text
        ' The outlet piping result is converted with the second regulator's factor.
        DAT_OUTP_DOWN.Text = Format(P_OUTLET / P_REG2_CF, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2_UNITS
        DAT_Q_DOWN.Text = Format(UP_Q / Q_CF, FNCT_DEC.DEC(6).FORMAT_STR) & Q_UNITS
        DAT_MAXVEL_DOWN.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL_DOWN, VELLIM, 0))
        DAT_MAXVEL_DOWN.Text = Format(VEL_DOWN / C_VEL, FNCT_DEC.DEC(14).FORMAT_STR) & " " & VEL_UNITS

        '*CALCULATE MAXIMUM OUTLET PRESSURES *

        P_MAOP = FNCT_CVAL.CVal(DAT_OUTLET.Text)
        ' The outlet MAOP comparison takes the stage two intermediate outlet pressure, not the
        ' final P_OUTLET.
        P_CALC = FNCT_CVAL.CVal(DAT_OUTP_INT2.Text)
        DAT_OUT_MAXC.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(P_MAOP, P_CALC, 0, REGCODE))
        DAT_OUT_MAXC.Text = Format(P_CALC, FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2_UNITS
        DAT_OUT_MAXA.ForeColor = DAT_OUT_MAXC.ForeColor
        DAT_OUT_MAXA.Text = Format(FNCT_CVAL.CVal(DAT_OUTLET.Text), FNCT_DEC.DEC(10).FORMAT_STR) & P_REG2_UNITS
        DAT_OUT_MAOP.ForeColor = DAT_OUT_MAXA.ForeColor

        '*CALCULATE MAOP *

        If P_MAOP > 0 Then
            DAT_OUT_MAOP.Text = Format(P_CALC / P_MAOP * 100, FNCT_DEC.DEC(35).FORMAT_STR)
        Else
            DAT_OUT_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

' Every early GoTo and the error handler meet here. The error trap is cleared first, so a failure
' while clearing the wait state cannot re-enter the handler.
EXIT_NORMAL_CALC:
        On Error GoTo 0
        FNCT_APP.Set_App_Wait(0)
        Exit Function
ERR_NORMAL_CALC:
        FNCT_APP.Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        ' CALC_ERR records the runtime failure for callers. The function's return value is left as
        ' it was when the error occurred.
        CALC_ERR = CALC_FAIL
        Resume EXIT_NORMAL_CALC
    End Function
#End Region
End Class
