Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one station calculation from the form's inputs and writes the results back to the form.
    ''' It reads the unit factors and MAOP limits, loads the gas property values, and calls one of
    ''' four calculation routines chosen by MODE. Error codes from that routine become messages and
    ''' clear the form. On success, execution jumps to JMP2, which fills each section, the capacity,
    ''' MAOP and limits-grid displays. It then calls Calc_Design and Ck_Error, and sets CALC_DONE.
    ''' </summary>
    Private Sub Calculate()
        'DECLARATIONS
        Dim CALC_STRING, UNITS_P1, UNITS_P2, UNITS_P3 As String
        Dim UNITS_Q, UNITS_VEL, UNITS_T, UNITS_MAOP As String
        Dim PRP_FILE As String
        ' The K factors come from Calc_Fact. Each input value is multiplied by its factor to put
        ' it in internal units, and each displayed value is divided by the same factor to convert
        ' it back.
        Dim KP1, KP2, KP3, KQ, KE As Single
        Dim P_SUP_IN, P_SUP_OUT, P_REG_OUT, P_INT_OUT, P_RLF_IN As Single
        Dim P_RLF_OUT, P_STK_OUT, P_OUT_OUT, P_MIN, FAIL_VAL As Single
        Dim Q_SUP, Q_OUT, Q_RLF, Q_REQ, Q_MAX, Q_REG_CAP, Q_RLF_CAP As Double
        Dim VEL_SUP, VEL_REG, VEL_INT, VEL_RLF, VEL_STK, VEL_OUT, VEL_LIMIT As Single
        Dim T_SUP, T_REG, T_RLF As Single
        Dim MAOP_UP, MAOP_INT, MAOP_OUT, MAOP, MAOP_ALLOW, P_CALC As Single
        Dim CG_CALC As Single
        Dim GRD_VAL, GRD_LIM, GRD_PCT As Single
        Dim PB, TB, SG, MU, CPCV, HV As Single
        Dim PATM_METHOD, Z_METHOD As Short
        Dim ERR_NO, FAIL_IND, MODE, TABLE_IND, PMAX As Short
        Dim REG_MODE, RLF_STATUS, N_RLF As Short
        'START OF CODE ---------------------------------------------------------------------------
        CALC_STRING = ""
        PRP_FILE = ""
        ' RLF_STATUS starts at 0, which the status Select below shows as "Continuously Closed."
        ' unless the calculation routine changes it.
        RLF_STATUS = 0
        ' The velocities start at zero. Only negative VEL_REG and VEL_RLF values are shown as
        ' "*Not Calculated*", so a zero velocity is displayed as a number.
        VEL_SUP = 0
        VEL_INT = 0
        VEL_OUT = 0
        VEL_STK = 0
        VEL_REG = 0
        VEL_RLF = 0
        UNITS_VEL = UNIT_LST_VELUS.Text
        KE = 1 / Calc_Fact("VELUS", UNITS_VEL, 0)
        ' CG_CALC = -1 means "not calculated". Calc_Fail is never given CG_CALC, so in the failed
        ' mode it stays -1 and the display shows "*Not Calculated*".
        CG_CALC = -1
        ' PMAX is passed only to the three non-failed calculation routines.
        PMAX = PREF(PREF_IDX_ALLOW_EMPTY)
        'GET FORM VALUES
        TABLE_IND = Get_List_Itemdata(LST_CODE)
        ' MODE 1 is the failed-regulator case, 0 the normal case, 2 maximum flow without velocity
        ' limits and 3 the maximum regulator flow. Any other value calls no routine, so ERR_NO
        ' keeps its default of 0, which ends in "Unknown Calculation Error." and a cleared form.
        MODE = Get_List_Itemdata(LST_MODE)
        'GET THE UNIT CONVERSION FACTORS FOR THE INPUT PARAMETERS
        UNITS_P1 = UNIT_LST_PUS1.Text
        ' P1 scales the supply section. P2 scales the regulator, intermediate, relief inlet and
        ' outlet sections. P3 scales the relief outlet and stack.
        KP1 = Calc_Fact("PUS", UNITS_P1, 0)
        UNITS_P2 = UNIT_LST_PUS2.Text
        KP2 = Calc_Fact("PUS", UNITS_P2, 0)
        UNITS_P3 = UNIT_LST_PUS3.Text
        KP3 = Calc_Fact("PUS", UNITS_P3, 0)
        'GET THE MAOP LIMITS
        MAOP_UP = CVal(DAT_MAOPUP.Text) * KP1
        MAOP_INT = CVal(DAT_MAOPINT.Text) * KP1
        MAOP_OUT = CVal(DAT_MAOPOUT.Text) * KP1
        ' P_MIN is the floor for the pressures compared with the intermediate and outlet MAOP, and
        ' it is also passed to Calc_Fail.
        P_MIN = 0.0
        'GET COMPRESSIBILITY FACTORS AND ISENTROPIC COEFFICIENTS
        If Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP_FILE, PATM_METHOD, Z_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", _
                    MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
        Else
            'CHECK FOR VALID CALCULATION CONDITIONS - OK TO CALCULATE
            If MODE = 1 Then
                'CALCULATE FAILED REGULATOR CAPACITY VALUES
                FAIL_IND = 1
                ' FAIL_IND = 1 is only set here. It later changes the velocity limits, the
                ' intermediate and outlet MAOP colouring and the meaning of the capacity fields.
                ' Calc_Fail returns 1 on success, -60 for table-based regulators and -99 for a
                ' silent abort; every other value is an error.
                ERR_NO = Calc_Fail(Q_SUP, Q_OUT, Q_RLF, Q_REQ, Q_MAX, Q_REG_CAP, _
                            P_SUP_IN, P_SUP_OUT, P_REG_OUT, P_INT_OUT, P_RLF_IN, P_RLF_OUT, P_STK_OUT, P_OUT_OUT, _
                            N_RLF, FAIL_VAL, Q_RLF_CAP, RLF_STATUS, _
                            VEL_SUP, VEL_INT, VEL_OUT, VEL_STK, VEL_REG, VEL_RLF, _
                            T_SUP, T_REG, T_RLF, REG_MODE, MAOP_INT, MAOP_OUT, P_MIN, TABLE_IND, _
                            PB, TB, SG, MU, CPCV, PATM_METHOD)
                ' -99 clears the form without showing any message.
                If ERR_NO = -99 Then
                    GoTo JMP3
                ElseIf Not ERR_NO = -60 Then
                    ' Case 1 (success) jumps straight to the display at JMP2, skipping the
                    ' normal-mode error check below. Known negative codes show their message and
                    ' then clear. Unknown codes go to JMP1, which shows a generic message and
                    ' falls through into JMP3.
                    Select Case ERR_NO
                        Case 1
                            GoTo JMP2
                        Case -1
                            MsgBox("Error Calculating Relief Valve Values.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                        Case -2
                            MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                        Case -3
                            MsgBox("Error Calculating Regulator Values.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                        Case -4
                            MsgBox("Error Calculating Supply Piping Values.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                        Case -5
                            MsgBox("Error Calculating Failed Regulator Capacity Value.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                        Case -6
                            MsgBox("Error Calculating Relief Valve Capacity Value.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                        Case -7
                            MsgBox("Error Calculating Failed Station Pressure Values.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                        Case Else
                            GoTo JMP1
                    End Select
                    GoTo JMP3
                Else
                    'TABLE BASED REGULATOR CALCULATION METHODS ARE NOT SUPPORTED FOR FAILED POINT CALCULATIONS
                    MsgBox("This Calculation Does Not Support Regulators With Table Based Sizing - The Calculation Cannot Be Completed.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo JMP3
                End If
' Reached only from Case Else above. It falls through into JMP3, so the form is cleared after the
' message.
JMP1:
                MsgBox("Unknown Calculation Error.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
JMP3:
                ' Clearing the form prevents partial or stale results from staying on screen after
                ' any failed-mode error.
                Call Clear_Form()
                Exit Sub
            ElseIf MODE = 0 Then
                'CALCULATE MAXIMUM FLOW RATE BASED ON THE PROVIDED INLET PRESSURE
                ERR_NO = Calc_Normal(Q_SUP, Q_OUT, Q_RLF, Q_REQ, Q_MAX, _
                            P_SUP_IN, P_SUP_OUT, P_REG_OUT, P_INT_OUT, P_RLF_OUT, P_STK_OUT, P_OUT_OUT, _
                            Q_RLF_CAP, VEL_SUP, VEL_INT, VEL_OUT, VEL_STK, VEL_REG, VEL_RLF, _
                            T_SUP, T_REG, T_RLF, CG_CALC, REG_MODE, PMAX, _
                            PB, TB, SG, MU, CPCV, PATM_METHOD)
            ElseIf MODE = 2 Then
                'CALCULATE MAXIMUM FLOW RATE WITHOUT VELOCITY RESTRAINTS
                ERR_NO = Calc_Max_No_Vel(Q_SUP, Q_OUT, Q_RLF, Q_REQ, Q_MAX, _
                            P_SUP_IN, P_SUP_OUT, P_REG_OUT, P_INT_OUT, P_RLF_OUT, P_STK_OUT, P_OUT_OUT, _
                            Q_RLF_CAP, VEL_SUP, VEL_INT, VEL_OUT, VEL_STK, VEL_REG, VEL_RLF, _
                            T_SUP, T_REG, T_RLF, CG_CALC, REG_MODE, PMAX, _
                            PB, TB, SG, MU, CPCV, PATM_METHOD)
            ElseIf MODE = 3 Then
                'CALCULATE THE MAXIMUM FLOW RATE OF THE REGULATOR
                ERR_NO = Calc_Max_Vel(Q_SUP, Q_OUT, Q_RLF, Q_REQ, Q_MAX, _
                            P_SUP_IN, P_SUP_OUT, P_REG_OUT, P_INT_OUT, P_RLF_OUT, P_STK_OUT, P_OUT_OUT, _
                            Q_RLF_CAP, VEL_SUP, VEL_INT, VEL_OUT, VEL_STK, VEL_REG, VEL_RLF, _
                            T_SUP, T_REG, T_RLF, CG_CALC, REG_MODE, PMAX, _
                            PB, TB, SG, MU, CPCV, PATM_METHOD)
            End If
            ' The relief inlet is taken as the intermediate outlet pressure. The failed-mode
            ' success path jumps past this line, so there P_RLF_IN keeps the value set by
            ' Calc_Fail.
            P_RLF_IN = P_INT_OUT
            'CHECK FOR CALCULATION ERRORS
            If ERR_NO = -99 Then
                GoTo JMP4
            ElseIf Not ERR_NO = 1 Then
                Select Case ERR_NO
                    Case -1
                        MsgBox("Insufficent Supply Piping Capacity.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    Case -2
                        MsgBox("Insufficent Regulator Capacity.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    Case -3
                        MsgBox("Insufficent Intermediate Piping Capacity.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    Case -5
                        MsgBox("Error Calculating Pipe Flow Rate Values.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    Case -6
                        MsgBox("Error Calculating Regulator Values.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    Case -7, -8, -9
                        MsgBox("Error Calculating Maximum Regulator Capacity.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    Case -10
                        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    Case Else
                        GoTo JMP6
                End Select
                GoTo JMP4
            End If
            ' Only ERR_NO = 1 reaches this jump to the display section.
            GoTo JMP2
' JMP6 falls through into JMP4, so the generic message is always followed by clearing the form.
JMP6:
            MsgBox("Unknown Calculation Error.", MsgBoxStyle.OKOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
JMP4:
            Call Clear_Form()
            Exit Sub
' All modes share this display section. The flow and velocity units are read fresh here, and KE is
' set to the direct factor used for every velocity division below.
JMP2:
            UNITS_Q = UNIT_LST_QUS.Text
            KQ = Calc_Fact("QUS", UNITS_Q, 0)
            UNITS_VEL = UNIT_LST_VELUS.Text
            KE = Calc_Fact("VELUS", UNITS_VEL, 0)
            UNITS_T = UNIT_LST_TUS.Text
            'DISPLAY VALUES FOR SUPPLY SECTION
            DAT_PIN_SUP.Text = Format(P_SUP_IN / KP1, DEC(10).FORMAT_STR) & " " & UNITS_P1
            DAT_POUT_SUP.Text = Format(P_SUP_OUT / KP1, DEC(10).FORMAT_STR) & " " & UNITS_P1
            DAT_Q_SUP.Text = Format(Q_SUP / KQ, DEC(6).FORMAT_STR) & " " & UNITS_Q
            ' Each velocity limit depends on the gas's CPCV, the section temperature, SG and
            ' FAIL_IND. Set_Calc_Color compares the section velocity with that limit to choose the
            ' text colour. Supply uses T_SUP; regulator, intermediate and outlet use T_REG; stack
            ' and relief use T_RLF.
            VEL_LIMIT = Calc_Velocity_Limit(GP.CPCV, T_SUP, GP.SG, FAIL_IND, 0)
            DAT_VEL_SUP.ForeColor = Set_VB_Color(Set_Calc_Color(VEL_SUP, VEL_LIMIT, 0))
            DAT_VEL_SUP.Text = Format(VEL_SUP / KE, DEC(14).FORMAT_STR)
            'DISPLAY VALUES FOR REGULATOR SECTION
            DAT_PIN_REG.Text = DAT_POUT_SUP.Text
            DAT_POUT_REG.Text = Format(P_REG_OUT / KP2, DEC(10).FORMAT_STR) & " " & UNITS_P2
            DAT_Q_REG.Text = DAT_Q_SUP.Text
            ' A negative regulator velocity marks it as not calculated, and the text colour is
            ' left unchanged.
            If VEL_REG < 0 Then
                DAT_VEL_REG.Text = "*Not Calculated*"
            Else
                VEL_LIMIT = Calc_Velocity_Limit(GP.CPCV, T_REG, GP.SG, FAIL_IND, 0)
                DAT_VEL_REG.ForeColor = _
                Set_VB_Color(Set_Calc_Color(VEL_REG, VEL_LIMIT, 0))
                DAT_VEL_REG.Text = Format(VEL_REG / KE, DEC(14).FORMAT_STR) & " " & UNITS_VEL
            End If
            ' Temperatures are converted from the "R" scale into UNITS_T by Calc_T. A negative
            ' T_REG means not calculated.
            If T_REG < 0 Then
                DAT_T_REG.Text = "*Not Calculated*"
            Else
                DAT_T_REG.Text = Format(Calc_T("R", UNITS_T, T_REG), DEC(13).FORMAT_STR) & " " & UNITS_T
            End If
            ' The capacity ratio is CG_CALC divided by the entered rate, times 100. For example,
            ' 450 / 500 * 100 gives 90 %. When the entered rate parses to 0, the ratio text is
            ' left as it was.
            If CG_CALC < 0 Then
                DAT_CGCALC.Text = "*Not Calculated*"
                DAT_CGRATIO.Text = "*Not Calculated*"
            Else
                DAT_CGCALC.Text = Format(CG_CALC, DEC(40).FORMAT_STR)
                If Not Val(DAT_CGRATE.Text) = 0 Then
                    DAT_CGRATIO.Text = Format(CG_CALC / Val(DAT_CGRATE.Text) * 100, DEC(35).FORMAT_STR) & "%"
                End If
            End If
            ' REG_MODE codes map to the regulator state text. A code not listed leaves CALC_STRING
            ' as the empty string it was set to at the start.
            Select Case REG_MODE
                Case 0
                    CALC_STRING = "*Not Calculated*"
                Case 1
                    CALC_STRING = "Sub-Sonic - Normal Flow"
                Case 2
                    CALC_STRING = "Sonic - Critical Flow"
                Case 3
                    CALC_STRING = "Over Capacity!!!"
                Case 98
                    CALC_STRING = "Monitoring Wide-Open"
                Case 99
                    CALC_STRING = "Failed Wide-Open"
            End Select
            DAT_MODE_REG.Text = CALC_STRING
            'DISPLAY VALUES FOR INTERMEDIATE PIPING SECTION
            DAT_PIN_INT.Text = DAT_POUT_REG.Text
            DAT_POUT_INT.Text = Format(P_INT_OUT / KP2, DEC(10).FORMAT_STR) & " " & UNITS_P2
            DAT_Q_INT.Text = DAT_Q_SUP.Text
            VEL_LIMIT = Calc_Velocity_Limit(GP.CPCV, T_REG, GP.SG, FAIL_IND, 0)
            DAT_VEL_INT.ForeColor = Set_VB_Color(Set_Calc_Color(VEL_INT, VEL_LIMIT, 0))
            DAT_VEL_INT.Text = Format(VEL_INT / KE, DEC(14).FORMAT_STR) & " " & UNITS_VEL
            DAT_T_INT.Text = DAT_T_REG.Text
            'DISPLAY VALUES FOR RELIEF SECTION
            DAT_PIN_RLF.Text = Format(P_RLF_IN / KP2, DEC(10).FORMAT_STR) & " " & UNITS_P2
            DAT_POUT_RLF.Text = Format(P_RLF_OUT / KP3, DEC(10).FORMAT_STR) _
                & " " & UNITS_P3
            DAT_POUT_STK.Text = Format(P_STK_OUT / KP3, DEC(10).FORMAT_STR) _
                & " " & UNITS_P3
            DAT_Q_RLF.Text = Format(Q_RLF / KQ, DEC(6).FORMAT_STR) & " " & UNITS_Q
            ' Only the stack velocity limit passes 0.001 as the last argument; the other sections
            ' pass 0.
            VEL_LIMIT = Calc_Velocity_Limit(GP.CPCV, T_RLF, GP.SG, FAIL_IND, 0.001)
            DAT_VEL_STK.ForeColor = _
            Set_VB_Color(Set_Calc_Color(VEL_STK, VEL_LIMIT, 0))
            DAT_VEL_STK.Text = Format(VEL_STK / KE, DEC(14).FORMAT_STR) & " " & UNITS_VEL
            ' Negative RLF_STATUS codes describe the relief valve's state. 0 and any positive
            ' value show "Continuously Closed.".
            Select Case RLF_STATUS
                Case -1
                    CALC_STRING = "Insufficient Differential - The Valve May Not Fully Open."
                Case -2
                    CALC_STRING = "Continuously Open - "
                    CALC_STRING = CALC_STRING & "*** The Relief Valve Inlet Pressure Has Been Increased To Meet The Minimum Differential Requirements Of The Valve."
                Case -3
                    CALC_STRING = "Popping - "
                    CALC_STRING = CALC_STRING & "The Full Open Inlet Pressure To The Relief Valve Is Less Than The Set Pressure Minus Its Reset Pressure."
                    CALC_STRING = CALC_STRING & "The Valve Will Cycle Open And Closed."
                Case -4
                    CALC_STRING = "Continuously Open - "
                    CALC_STRING = CALC_STRING & "The Full Open Inlet Pressure To The Relief Valve Is Greater Than The Set Pressure Minus Its Reset Pressure."
                    CALC_STRING = CALC_STRING & "The Valve Will Remain Open."
                Case -5
                    CALC_STRING = "Continuously Closed - "
                    CALC_STRING = CALC_STRING & "The Set Pressure Is Higher Than The Maximum Supply Pressure."
                    CALC_STRING = CALC_STRING & "The Valve Will Remain Closed."
                Case -6
                    CALC_STRING = "Partially Open - "
                    CALC_STRING = CALC_STRING & "*** The Relief Valve Inlet Pressure Is Less Than The Set Pressure Plus The Minimum Build-Up Pressure, But Greater Than The Reset Pressure. The Valve May Not Fully Open."
                Case Else
                    CALC_STRING = "Continuously Closed."
            End Select
            DAT_STATUS.Text = CALC_STRING
            ' A negative relief velocity is not calculated. Unlike T_REG, a relief temperature of
            ' exactly zero is also treated as not calculated.
            If VEL_RLF < 0 Then
                DAT_VEL_RLF.Text = "*Not Calculated*"
            Else
                VEL_LIMIT = Calc_Velocity_Limit(GP.CPCV, T_RLF, GP.SG, FAIL_IND, 0)
                DAT_VEL_RLF.ForeColor = _
                Set_VB_Color(Set_Calc_Color(VEL_RLF, VEL_LIMIT, 0))
                DAT_VEL_RLF.Text = Format(VEL_RLF / KE, DEC(14).FORMAT_STR) & " " & UNITS_VEL
            End If
            If T_RLF <= 0 Then
                DAT_T_RLF.Text = "*Not Calculated*"
            Else
                DAT_T_RLF.Text = Format(Calc_T("R", UNITS_T, T_RLF), DEC(13).FORMAT_STR) & " " & UNITS_T
            End If
            'DISPLAY VALUES FOR STACK SECTION
            DAT_PIN_STK.Text = DAT_POUT_RLF.Text
            DAT_Q_STK.Text = DAT_Q_RLF.Text
            DAT_T_STK.Text = DAT_T_RLF.Text
            'DISPLAY VALUES FOR OUTLET PIPING SECTION
            DAT_PIN_OUT.Text = DAT_POUT_INT.Text
            DAT_POUT_OUT.Text = Format(P_OUT_OUT / KP2, DEC(10).FORMAT_STR) & " " & UNITS_P2
            DAT_Q_OUT.Text = Format(Q_OUT / KQ, DEC(6).FORMAT_STR) & " " & UNITS_Q
            VEL_LIMIT = Calc_Velocity_Limit(GP.CPCV, T_REG, GP.SG, FAIL_IND, 0)
            DAT_VEL_OUT.ForeColor = Set_VB_Color(Set_Calc_Color(VEL_OUT, VEL_LIMIT, 0))
            DAT_VEL_OUT.Text = Format(VEL_OUT / KE, DEC(14).FORMAT_STR) & " " & UNITS_VEL
            DAT_T_OUT.Text = DAT_T_REG.Text
            'DISPLAY CAPACITY VALUES
            If FAIL_IND = 1 Then
                'DISPLAY VALUES FOR MONITOR CAPACITIES
                DAT_REGCAP.ForeColor = Set_VB_Color(&H80000008)
                DAT_REGCAP.Text = Format(Q_REG_CAP / KQ, DEC(6).FORMAT_STR) & " " & UNITS_Q
                DAT_RLFCAP.ForeColor = Set_VB_Color(Set_Calc_Color(Q_REG_CAP, Q_RLF_CAP, 0))
                DAT_RLFCAP.Text = Format(Q_RLF_CAP / KQ, DEC(6).FORMAT_STR) & " " & UNITS_Q
                ' The label becomes plural when Calc_Fail reports more than one relief valve.
                If N_RLF > 1 Then
                    LBL_RLFCAP.Text = "Relief Valves:"
                Else
                    LBL_RLFCAP.Text = "Relief Valve:"
                End If
            Else
                DAT_REGCAP.ForeColor = Set_VB_Color(&H80000008)
                ' A non-positive Q_RLF_CAP is reported as not calculated and keeps the fixed
                ' colour set just above.
                If Q_RLF_CAP <= 0 Then
                    DAT_REGCAP.Text = "*Not Calculated*"
                Else
                    DAT_REGCAP.ForeColor = Set_VB_Color(Set_Calc_Color(Q_REQ, Q_RLF_CAP, 0))
                    DAT_REGCAP.Text = Format(Q_RLF_CAP / KQ, DEC(6).FORMAT_STR) & " " & UNITS_Q
                End If
                DAT_RLFCAP.ForeColor = Set_VB_Color(&H80000008)
                DAT_RLFCAP.Text = Format(Q_REQ / KQ, DEC(6).FORMAT_STR) & " " & UNITS_Q
            End If
            'DISPLAY MAOP LIMIT VALUES
            'SET THE UPSTREAM LIMIT
            MAOP = MAOP_UP
            MAOP_ALLOW = MAOP
            P_CALC = P_SUP_IN
            UNITS_MAOP = " " & UNITS_MAOPUP.Text
            DAT_ALLOWUP.ForeColor = Set_VB_Color(Set_MAOP_Color(MAOP_ALLOW, P_CALC, 0, TABLE_IND))
            DAT_ALLOWUP.Text = Format(MAOP_ALLOW / KP1, DEC(10).FORMAT_STR) & UNITS_MAOP
            DAT_CALCUP.ForeColor = DAT_ALLOWUP.ForeColor
            DAT_CALCUP.Text = Format(P_CALC / KP1, DEC(10).FORMAT_STR) & UNITS_MAOP
            DAT_PMAOPUP.ForeColor = DAT_ALLOWUP.ForeColor
            ' A MAOP of zero or less shows a filler string instead of a percent, which avoids
            ' dividing by zero.
            If MAOP_ALLOW > 0 Then
                DAT_PMAOPUP.Text = Format(P_CALC / MAOP * 100, DEC(35).FORMAT_STR)
            Else
                DAT_PMAOPUP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If
            'SET THE INTERMEDIATE LIMIT
            MAOP = MAOP_INT
            MAOP_ALLOW = MAOP
            ' Pressures below P_MIN are raised to it for the check. For example, a regulator
            ' outlet of -0.3 is compared as 0, giving 0 %.
            If P_REG_OUT < P_MIN Then
                P_CALC = P_MIN
            Else
                P_CALC = P_REG_OUT
            End If
            UNITS_MAOP = " " & UNITS_MAOPINT.Text
            DAT_ALLOWINT.ForeColor = _
            Set_VB_Color(Set_MAOP_Color(MAOP_ALLOW, P_CALC, FAIL_IND, TABLE_IND))
            DAT_ALLOWINT.Text = Format(MAOP_ALLOW / KP1, DEC(10).FORMAT_STR) & UNITS_MAOP
            DAT_CALCINT.ForeColor = DAT_ALLOWINT.ForeColor
            DAT_CALCINT.Text = Format(P_CALC / KP1, DEC(10).FORMAT_STR) & UNITS_MAOP
            DAT_PMAOPINT.ForeColor = DAT_ALLOWINT.ForeColor
            If MAOP_ALLOW > 0 Then
                DAT_PMAOPINT.Text = Format(P_CALC / MAOP * 100, DEC(35).FORMAT_STR)
            Else
                DAT_PMAOPINT.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If
            'SET THE OUTLET LIMIT
            MAOP = MAOP_OUT
            MAOP_ALLOW = MAOP
            ' The outlet MAOP is checked against the intermediate outlet pressure, not P_OUT_OUT.
            If P_INT_OUT < P_MIN Then
                P_CALC = P_MIN
            Else
                P_CALC = P_INT_OUT
            End If
            UNITS_MAOP = " " & UNITS_MAOPOUT.Text
            DAT_ALLOWOUT.ForeColor = _
            Set_VB_Color(Set_MAOP_Color(MAOP_ALLOW, P_CALC, FAIL_IND, TABLE_IND))
            DAT_ALLOWOUT.Text = Format(MAOP_ALLOW / KP1, DEC(10).FORMAT_STR) & UNITS_MAOP
            DAT_CALCOUT.ForeColor = DAT_ALLOWOUT.ForeColor
            DAT_CALCOUT.Text = Format(P_CALC / KP1, DEC(10).FORMAT_STR) & UNITS_MAOP
            DAT_PMAOPOUT.ForeColor = DAT_ALLOWOUT.ForeColor
            If MAOP_ALLOW > 0 Then
                DAT_PMAOPOUT.Text = Format(P_CALC / MAOP * 100, DEC(35).FORMAT_STR)
            Else
                DAT_PMAOPOUT.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If
            'DISPLAY VALUES IN LIMITS GRID
            With GRD_LIMITS
                ' In every mode except normal, the grid uses the maximum outlet flow text. In
                ' normal mode it uses the larger of the value taken from DAT_REGCAP's text and the
                ' maximum outlet flow; for example, 1200 against 1500 gives 1500.
                If Not Get_List_Itemdata(LST_MODE) = 0 Then
                    CALC_STRING = DAT_QMAX_OUT.Text
                Else
                    CALC_STRING = Get_Val_From_Str(DAT_REGCAP.Text)
                    If CVal(DAT_QMAX_OUT.Text) > CVal(CALC_STRING) Then CALC_STRING = DAT_QMAX_OUT.Text
                End If
                .Rows(0).Cells(3).Value = CALC_STRING
                GRD_VAL = CVal(CALC_STRING)
                ' Row 0 reads its limit from column 4 before that cell is overwritten with the
                ' unit text below. Reversing the order would parse the unit name as the limit.
                GRD_LIM = CVal(.Rows(0).Cells(4).Value)
                If Not GRD_LIM = 0 Then
                    ' For example, 1500 against a limit of 2000 gives "75.00". A limit of zero
                    ' shows "N/C" instead.
                    GRD_PCT = GRD_VAL / GRD_LIM * 100
                    CALC_STRING = Format(GRD_PCT, "0.00")
                Else
                    CALC_STRING = "N/C"
                End If
                .Rows(0).Cells(5).Value = CALC_STRING
                .Rows(0).Cells(4).Value = UNIT_LST_QUS.Text
                'UPSTREAM LIMIT
                CALC_STRING = DAT_PMAX_SUP.Text
                .Rows(1).Cells(3).Value = CALC_STRING
                GRD_VAL = CVal(CALC_STRING)
                GRD_LIM = CVal(.Rows(1).Cells(2).Value)
                If Not GRD_LIM = 0 Then
                    GRD_PCT = GRD_VAL / GRD_LIM * 100
                    CALC_STRING = Format(GRD_PCT, "0.00")
                Else
                    CALC_STRING = "N/C"
                End If
                .Rows(1).Cells(5).Value = CALC_STRING
                .Rows(1).Cells(4).Value = UNIT_LST_PUS1.Text
                'INTERMEDIATE LIMIT
                CALC_STRING = DAT_PSET_REG.Text
                .Rows(2).Cells(3).Value = CALC_STRING
                GRD_VAL = CVal(CALC_STRING)
                GRD_LIM = CVal(.Rows(2).Cells(2).Value)
                If Not GRD_LIM = 0 Then
                    GRD_PCT = GRD_VAL / GRD_LIM * 100
                    CALC_STRING = Format(GRD_PCT, "0.00")
                Else
                    CALC_STRING = "N/C"
                End If
                .Rows(2).Cells(5).Value = CALC_STRING
                .Rows(2).Cells(4).Value = UNIT_LST_PUS2.Text
            End With
            ' Calc_Design receives pressures and MAOP limits still in internal units, before any
            ' division by the K factors.
            Call Calc_Design(P_SUP_IN, P_REG_OUT, P_INT_OUT, P_RLF_OUT, MAOP_UP, MAOP_INT, MAOP_OUT)
            'CHECK FOR ERRORS
            Call Ck_Error()
            'SET CALC DONE VARIABLE TO ONE
            CALC_DONE = 1
            'TURN OFF THE CALCULATION INDICATOR BOX
            CMD_CALC.Text = "Ca&lculate"
            'END OF CODE -------------------------------------------------------------------------------------------
        End If
    End Sub

#Region "Events"
    ''' <summary>
    ''' Checking the box sets the vent pressure to zero and calls Set_Calc with 1; clearing it calls
    ''' Set_Calc with 0. A change to DAT_PVENT's text also fires DAT_TextChanged, which clears the
    ''' results.
    ''' </summary>
    Private Sub CK_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles CK_PATM.CheckedChanged
        If CK_PATM.Checked = True Then
            'CHECK THAT THE PATM BUTTON IS SELECTED
            DAT_PVENT.Text = Format(0, DEC(10).FORMAT_STR)
            Call Set_Calc(DAT_PVENT, 1, 0, TT)
        Else
            Call Set_Calc(DAT_PVENT, 0, 0, TT)
        End If
    End Sub

    ''' <summary>
    ''' A returned 13 (the Enter key code) starts the calculation check from either checkbox.
    ''' </summary>
    Private Sub CK_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_INCLUDE.KeyPress, CK_PATM.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            Call CK_Calc()
        End If
    End Sub

    Private Sub Comp_DoubleClick(eventSender As Object, eventArgs As System.EventArgs) Handles COMP_SUPPLY.DoubleClick, COMP_INT.DoubleClick, COMP_STACK.DoubleClick, COMP_OUT.DoubleClick
        ' A non-zero result from Comp_Edit leaves the form as it is; zero clears the results so
        ' they can't describe the old component.
        If Comp_Edit(eventSender, 1, 1) <> 0 Then
            Exit Sub
        Else
            Call Clear_Form()
        End If
    End Sub

    Private Sub Comp_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_SUPPLY.KeyPress, COMP_INT.KeyPress, COMP_STACK.KeyPress, COMP_OUT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            Call CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Any change to a listed input clears the results, so the displayed values never stay out of
    ''' step with edited inputs.
    ''' </summary>
    Private Sub DAT_TextChanged(eventSender As Object, eventArgs As System.EventArgs) Handles DAT_EFF_SUP.TextChanged, DAT_T_SUP.TextChanged, DAT_Z.TextChanged, DAT_PMAX_SUP.TextChanged, DAT_PMIN_SUP.TextChanged, DAT_PSET_REG.TextChanged, DAT_EFF_INT.TextChanged, DAT_PSET_RLF.TextChanged, DAT_BUILDUP.TextChanged, DAT_PVENT.TextChanged, DAT_EFF_STK.TextChanged, DAT_QMIN_OUT.TextChanged, DAT_QMAX_OUT.TextChanged, DAT_MAOPINT.TextChanged, DAT_MAOPUP.TextChanged, DAT_MAOPOUT.TextChanged
        Clear_Form()
    End Sub

    Private Sub DAT_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles DAT_PREVIOUS.Enter, DAT_STA_ID.Enter, DAT_DIST_ID.Enter, DAT_LEGAL.Enter, DAT_STA_DESC.Enter, DAT_LOC.Enter, DAT_DATE.Enter, DAT_NEXT.Enter, DAT_BY.Enter, DAT_EFF_SUP.Enter, DAT_T_SUP.Enter, DAT_Z.Enter, DAT_PMAX_SUP.Enter, DAT_LST_EQ_SUP.Enter, DAT_PMIN_SUP.Enter, DAT_LST_REG.Enter, DAT_PSET_REG.Enter, DAT_LST_EQ_INT.Enter, DAT_EFF_INT.Enter, DAT_LST_NV.Enter, DAT_LST_RLF.Enter, DAT_PSET_RLF.Enter, DAT_BUILDUP.Enter, DAT_PVENT.Enter, DAT_LST_EQ_STK.Enter, DAT_EFF_STK.Enter, DAT_QMIN_OUT.Enter, DAT_QMAX_OUT.Enter, DAT_MAOPINT.Enter, DAT_MAOPUP.Enter, DAT_MAOPOUT.Enter
        ' Every listed input, including descriptive fields that don't clear results, shares the
        ' same focus handling.
        Call Form_Got_Focus(eventSender)
    End Sub
#End Region

End Class
