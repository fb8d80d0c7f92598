Option Strict Off
Option Explicit On

Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every input tab, converts the values to RV units and validates them, then chains the
    ''' pressure solution: supply piping P1 to P2, regulator P2 to P3 (capped at the set pressure),
    ''' intermediate piping P3 to P4, and outlet piping P4 to P7. It then finds the maximum
    ''' regulator flow, the required CG and the velocities. Results go back through the ByRef
    ''' arguments. Return codes: 1 means success, -99 means an input was rejected and focus was
    ''' moved, -1/-2/-3 mean vacuum at P2/P3/P4, -5 means a piping solve failed, -6 means the
    ''' regulator solve failed, and -10 means a runtime error.
    ''' </summary>
    Function Calc_Normal(ByRef Q_IN As Double, ByRef Q_OUT As Double, ByRef Q_STACK As Double, ByRef Q_MAX As Double, ByRef Q_MIN As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef P3 As Single, ByRef P4 As Single, ByRef P5 As Single, ByRef P_STACK As Single, ByRef P7 As Single, ByRef REG_Q As Double, ByRef VEL12 As Object, ByRef VEL34 As Object, ByRef VEL47 As Object, ByRef VEL56 As Object, ByRef VEL_REG As Single, ByRef VEL_RV As Single, ByRef TF12 As Single, ByRef TF34 As Single, ByRef TF56 As Single, ByRef CG_REQ As Single, ByRef REG_MODE As Short, ByRef ALLOW_EMPTY As Short, ByRef pb As Single, ByRef tb As Single, ByRef sg As Single, ByRef mu As Single, ByRef cpcv As Single, ByRef patm_method As Short) As Short

        ' ALL INTERMEDIATE CALCULATIONS CARRIED OUT IN RV (ENGLISH US) UNITS...

        ' ERROR HANDLER...
        On Error GoTo PROC_ERR

        ' The counts come from the list item counts. A count of zero brings up an
        ' ignore-and-continue prompt later, unless ALLOW_EMPTY is nonzero.
        Dim n_COMP_UP As Short '   # COMPS ENTERED IN SUPPLY PIPING
        Dim n_COMP_INT As Short '  # COMPS ENTERED IN INTERMEDIATE PIPING
        Dim n_COMP_OUT As Short '  # COMPS ENTERED IN OUTLET PIPING
        Dim n_VALVES As Short
        Dim len_up, rough_up, diam_up As Single ' UP END PROPERTIES...
        Dim len_int, rough_int, diam_int As Single ' INTERMEDIATE PROPERTIES...
        Dim len_out, rough_out, diam_out As Single ' OUTLET END PROPERTIES...

        ' INT COMP...
        Dim len_b1_int, len_b2_int, diam_b1_int, diam_b2_int As Single

        ' MISC...
        Dim EFF_CALC As Single ' UP PIPE EFF
        Dim EFF_CALC34 As Single ' INT PIPE EFF
        Dim EFF_CALC_STK As Single ' STACK EFF
        ' The equation codes are read from the item data of the selected list entry. K_EQ_CP_DWN
        ' copies K_EQ_Q34, so the outlet piping is solved with the intermediate equation.
        Dim K_EQ_Q12 As Short
        Dim K_EQ_Q34 As Short
        Dim K_EQ_STK As Short
        Dim K_EQ_CP_DWN As Short

        ' The factors are fetched once per call. The single fact_pus is applied to every pressure
        ' field, so all pressures share the supply pressure unit selection.
        Dim fact_eus, fact_qus, fact_pus As Single ' UNIT CONVERSION FACTORS...

        ' ZB_VEL is held at 1 and is passed, as the base Z factor, only to the regulator velocity
        ' call.
        Dim ZB_VEL As Single ' LOCAL BASE Z-FACTOR

        ' REG/RLF CALCS...
        Dim pset_reg, dp_reg As Single
        Dim pset_rlf As Single
        Dim CG_VAL As Single

        Dim d_reg As Single
        Dim k_reg, k_rlf As Short

        ' buffer_zval is the raw DAT_Z entry. Method 11 treats it as a pressure; every other
        ' method passes its LUS-converted form (buffer_zuscvt) to Calc_Patm and to the piping
        ' solvers.
        Dim buffer_zval, buffer_zuscvt As Single
        Dim buffer_zus As String

        ' The value stays 1 unless a branch below overwrites it before jumping to PROC_EXIT.
        Calc_Normal = 1 ' DEFAULT TO GOOD CALC

        K_EQ_Q12 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ_SUP)
        n_COMP_UP = COMP_SUPPLY.Items.Count
        ' The supply call passes zeros for the trailing branch arguments; only diam_up, len_up and
        ' rough_up are used from it.
        FNCT_COMP.Get_Comp_Values(COMP_SUPPLY, K_EQ_Q12, diam_up, len_up, rough_up, 0, 0, 0, 0)

        ' CONVERT DAT_EFF TO DEC...
        fact_eus = Calc_Fact("EUS", UNIT_LST_EUS.Text, 0)
        EFF_CALC = CVal(DAT_EFF_SUP.Text) * fact_eus

        fact_qus = Calc_Fact("QUS", UNIT_LST_QUS.Text, 0)

        ' EXPRESS CURRENT VALUES IN RV UNITS...(PSIG NOT CONVERTED TO PSIA)
        fact_pus = Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0)
        ' P1 stays in gauge units. Absolute values are formed later as gauge + PATM wherever a
        ' solver needs them.
        P1 = CVal(DAT_PMIN_SUP.Text) * fact_pus

        buffer_zval = CVal(DAT_Z.Text)
        buffer_zus = UNIT_LST_ZUS.Text
        buffer_zuscvt = buffer_zval * Calc_Fact("LUS", buffer_zus, 0)

        ' The temperature is converted to Rankine. A result of zero or below is rejected just
        ' below.
        TF12 = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T_SUP.Text))

        ' *********************** REGULATOR CALCULATIONS ************************************ 

        If TF12 <= 0 Then 'T OUTSIDE OF SIMPLE LIMITS
            MsgBox("Unacceptable Average Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 1
            DAT_T_SUP.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        ' An index of 0 means the code text was not found in the regulator table, and it is
        ' treated as invalid.
        k_reg = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG.Text)

        If k_reg = 0 Then
            MsgBox("Unacceptable Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 2
            DAT_LST_REG.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        ' Regulators with EQ_C = 9 use a fixed CG of 0.1 instead of the table's CG_C. Either value
        ' must pass the CG_VAL > 0 check further down.
        If FNCT_PROP.REG(k_reg).EQ_C <> 9 Then
            CG_VAL = FNCT_PROP.REG(k_reg).CG_C
        Else
            CG_VAL = 0.1
        End If

        ' CONVERT UNITS...
        pset_reg = CVal(DAT_PSET_REG.Text) * fact_pus

        dp_reg = 0
        ' The regulator DP is loaded only when PREF(11) is 0, and it is converted with the
        ' regulator record's own pressure unit rather than the form's.
        If FNCT_GLOBAL.PREF(PREF_IDX_IGNORE_DP) = 0 Then
            dp_reg = FNCT_PROP.REG(k_reg).DP * Calc_Fact("PUS", FNCT_PROP.REG(k_reg).PUS, 0)
        End If

        ' Entries of zero or below are raised to 1.
        n_VALVES = CVal(DAT_LST_NV.Text)
        If n_VALVES <= 0 Then
            n_VALVES = 1
        End If

        K_EQ_Q34 = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ_INT)

        n_COMP_INT = COMP_INT.Items.Count
        FNCT_COMP.Get_Comp_Values(COMP_INT, K_EQ_Q34, diam_int, len_int, rough_int, len_b1_int, diam_b1_int, len_b2_int, diam_b2_int)

        ' CONVERT DAT_EFF TO DEC...
        EFF_CALC34 = CVal(DAT_EFF_INT.Text) * fact_eus

        ' Relief valves are looked up in property table 6. As with the regulator, an index of 0
        ' aborts with -99.
        k_rlf = FNCT_PROP.Find_Prop_IDX(6, DAT_LST_RLF.Text)

        If k_rlf = 0 Then
            MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 4
            DAT_LST_RLF.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        pset_rlf = CVal(DAT_PSET_RLF.Text) * fact_pus
        P_STACK = CVal(DAT_PVENT.Text) * fact_pus

        EFF_CALC_STK = CVal(DAT_EFF_STK.Text) * fact_eus

        K_EQ_STK = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ_STK)

        ' The outlet piping reuses the intermediate equation code rather than reading a list of
        ' its own.
        K_EQ_CP_DWN = K_EQ_Q34
        n_COMP_OUT = COMP_OUT.Items.Count

        FNCT_COMP.Get_Comp_Values(COMP_OUT, K_EQ_CP_DWN, diam_out, len_out, rough_out, 0, 0, 0, 0)

        Q_MIN = CVal(DAT_QMIN_OUT.Text) * fact_qus

        Q_MAX = CVal(DAT_QMAX_OUT.Text) * fact_qus

        ' Method 11 takes DAT_Z directly as the atmospheric pressure, converted with the PUS
        ' factor. All other methods derive PATM from the converted Z value.
        Select Case patm_method
            Case 11
                PATM = buffer_zval * Calc_Fact("PUS", buffer_zus, 0)

            Case Else
                PATM = FNCT_PATM.Calc_Patm(buffer_zuscvt, buffer_zuscvt, patm_method)

        End Select


        ' A negative PATM would make every "below -PATM" vacuum check meaningless, so it is
        ' rejected here before those checks run.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            DAT_Z.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If


        ' With ALLOW_EMPTY = 0 the user is asked whether to continue, and the default button is
        ' No. Any answer other than Yes aborts with -99. A nonzero ALLOW_EMPTY skips the prompt,
        ' and the segment is then treated as having no pressure drop.
        If n_COMP_UP = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Supply Piping - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    TAB.SelectedIndex = 1
                    COMP_SUPPLY.Focus()
                    Calc_Normal = -99
                    GoTo PROC_EXIT
                End If
            End If
        End If

        ' A segment that has components must report positive cv and p totals, or the piping solve
        ' below would get unusable geometry.
        If n_COMP_UP <> 0 Then
            If (diam_up <= 0) Or (len_up <= 0) Then
                MsgBox("Unacceptable Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")

                TAB.SelectedIndex = 1
                COMP_SUPPLY.Focus()
                Calc_Normal = -99
                GoTo PROC_EXIT
            End If
        End If

        If n_COMP_INT = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Intermediate Piping - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    TAB.SelectedIndex = 3
                    COMP_INT.Focus()
                    Calc_Normal = -99
                    GoTo PROC_EXIT
                End If
            End If
        End If

        If n_COMP_INT <> 0 Then
            If (diam_int <= 0) Or (len_int <= 0) Then
                MsgBox("Unacceptable Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")

                TAB.SelectedIndex = 3
                COMP_INT.Focus()
                Calc_Normal = -99
                GoTo PROC_EXIT
            End If

        End If

        If n_COMP_OUT = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                    TAB.SelectedIndex = 6
                    COMP_OUT.Focus()
                    Calc_Normal = -99
                    GoTo PROC_EXIT
                End If
            End If
        End If

        If n_COMP_OUT <> 0 Then
            If (diam_out <= 0) Or (len_out <= 0) Then
                MsgBox("Unacceptable Outlet Components.", MsgBoxStyle.Critical, "LantaNia Error...")

                TAB.SelectedIndex = 6
                COMP_OUT.Focus()
                Calc_Normal = -99
                GoTo PROC_EXIT
            End If

        End If

        ' *** SEE IF EFFICIENCIES ARE OK...

        ' CHK UP EFF...
        If EFF_CALC <= 0 Then
            MsgBox("Unacceptable Upstream Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 1
            DAT_EFF_SUP.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        ' CHECK INTERMEDIATE EFFICIENCY...
        If EFF_CALC34 <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 3
            DAT_EFF_INT.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        ' CHECK STACK EFFICIENCY...
        If EFF_CALC_STK <= 0 Then
            MsgBox("Unacceptable Stack Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 5
            DAT_EFF_STK.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        ' *** SEE IF PRESSURE VALUES ARE OK...

        If P1 < (-PATM) Then
            MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 1
            DAT_PMIN_SUP.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        If CG_VAL <= 0 Then
            MsgBox("Unacceptable Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 2
            DAT_LST_REG.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        If pset_reg < (-PATM) Then
            MsgBox("Unacceptable Regulator Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 2
            DAT_PSET_REG.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        ' CHECK OUTLET FLOW RATES...
        If Q_MIN < 0 Then
            MsgBox("Unacceptable Minimum Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 6
            DAT_QMIN_OUT.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        If Q_MAX < 0 Then
            MsgBox("Unacceptable Maximum Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 6
            DAT_QMAX_OUT.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        ' A minimum equal to the maximum is allowed; only an inverted range is rejected.
        If Q_MAX < Q_MIN Then
            MsgBox("Unacceptable Minimum Or Maximum Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 6
            DAT_QMIN_OUT.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")

            TAB.SelectedIndex = 1
            DAT_Z.Focus()
            Calc_Normal = -99
            GoTo PROC_EXIT
        End If

        ' DEFAULT TO MAX FLOW OUT
        Q_OUT = Q_MAX
        ' The whole chain is solved at the maximum outlet flow, with no stack flow. ZF and ZB_VEL
        ' start at 1 on every call.
        Q_IN = Q_OUT
        Q_STACK = 0
        ZF = 1
        ZB_VEL = 1

        ' -1 marks the stack temperature as not computed in this path.
        TF56 = -1

        ' The wait state is set only after all validation has passed. PROC_EXIT still clears it on
        ' every exit, including the validation exits.
        Call Set_App_Wait(-1)

        If n_COMP_UP <> 0 Then
            ' Calc_Pipe is asked for "P2", the outlet pressure of the supply run starting from P1
            ' at flow Q_IN. Any nonzero return aborts with -5.
            If FNCT_PIPECALC.Calc_Pipe(K_EQ_Q12, "P2", diam_up, len_up, EFF_CALC, rough_up, Q_IN, P1, P2, buffer_zuscvt, buffer_zuscvt, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                Calc_Normal = -5
                GoTo PROC_EXIT
            End If

        Else
            ' With no supply components there is no drop, so the regulator inlet equals the supply
            ' pressure.
            P2 = P1 ' DEF VALUE...
        End If '  UP COMPS ENTERED

        If P2 < (-PATM) Then
            Calc_Normal = -1
            GoTo PROC_EXIT
        End If

        ' The regulator solver works in absolute units: it gets P2 + PATM and returns P3 as
        ' absolute, and a return of 0 means failure. Example: with PATM = 14.7 and P2 = 60, a
        ' returned P3 of 64.7 becomes 50 gauge; with pset_reg = 35, P3 is then capped at 35.
        If FNCT_REG.Calc_Reg("P2", k_reg, CG_VAL, Q_IN, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1, REG_MODE, 0, 0) = 0 Then
            Calc_Normal = -6
            GoTo PROC_EXIT
        Else

            P3 = P3 - PATM
            If P3 <= (-PATM) Then
                Calc_Normal = -2
                GoTo PROC_EXIT
            End If

            If P3 >= pset_reg Then
                P3 = pset_reg
            End If

            ' The intermediate temperature is the supply temperature plus the Joule-Thomson change
            ' across the regulator drop from P2 to P3.
            TF34 = TF12 + FNCT_CALC_T.Calc_T_JT(P2, P3, PATM, PATM)

            If n_COMP_INT <> 0 Then

                ' The intermediate run is solved from P3 to P4 at the post-regulator temperature
                ' TF34.
                If FNCT_PIPECALC.Calc_Pipe(K_EQ_Q34, "P2", diam_int, len_int, EFF_CALC34, rough_int, Q_IN, P3, P4, buffer_zuscvt, buffer_zuscvt, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                    Calc_Normal = -5
                    GoTo PROC_EXIT
                End If

            Else
                P4 = P3

            End If

            ' CHECK FOR VAC AT INTERMEDIATE OUTLET...
            If P4 < (-PATM) Then
                Calc_Normal = -3
                GoTo PROC_EXIT
            End If

            If n_COMP_OUT <> 0 Then

                ' The outlet run starts from P4 and reuses the intermediate efficiency and
                ' temperature TF34.
                If FNCT_PIPECALC.Calc_Pipe(K_EQ_CP_DWN, "P2", diam_out, len_out, EFF_CALC34, rough_out, Q_IN, P4, P7, buffer_zuscvt, buffer_zuscvt, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                    Calc_Normal = -5
                    GoTo PROC_EXIT
                End If

            Else
                P7 = P4

            End If '  COMPS ENTERED...

        End If '  ALL OK...

        ' The maximum regulator flow is solved from the supply pressure and the set pressure,
        ' including the supply piping drop. Failure leaves the sentinel REG_Q = -1 instead of
        ' aborting.
        If FNCT_REG.Calc_Max_Reg(P1, pset_reg, PATM, k_reg, CG_VAL, REG_Q, TF12, pb, tb, sg, mu, cpcv, ZF, K_EQ_Q12, diam_up, len_up, EFF_CALC, rough_up, buffer_zuscvt) <> 0 Then

            ' MAX FLOW NOT SOLVED...
            REG_Q = -1
        End If

        ' In "CG" mode the regulator routine returns the CG needed to pass Q_IN between the
        ' computed absolute P2 and P3. Its return value is not checked.
        FNCT_REG.Calc_Reg("CG", k_reg, CG_REQ, Q_IN, (P2 + PATM), (P3 + PATM), PATM, pb, tb, sg, TF12, cpcv, 1, 0, 0, 0)

        ' *** GET VEL @ EACH NODE ***
        If diam_up <> 0 Then
            ' Each velocity uses the absolute pressure at the downstream end of its segment (P2,
            ' P4, P7). A zero cv, meaning no components, gives a velocity of 0.
            VEL12 = FNCT_CALC.Calc_Velocity(Q_IN, diam_up, pb, P2 + PATM, TF12, tb, ZF, 1, 0)
        Else
            VEL12 = 0
        End If

        If diam_int <> 0 Then
            VEL34 = FNCT_CALC.Calc_Velocity(Q_IN, diam_int, pb, P4 + PATM, TF34, tb, ZF, 1, 0)
        Else
            VEL34 = 0
        End If


        ' VEL56 and VEL_RV are fixed at 0. Q_STACK is also 0 in this path.
        VEL56 = 0


        If diam_out <> 0 Then
            VEL47 = FNCT_CALC.Calc_Velocity(Q_OUT, diam_out, pb, P7 + PATM, TF34, tb, ZF, 1, 0)
        Else
            VEL47 = 0
        End If

        d_reg = FNCT_PROP.REG(k_reg).D

        If d_reg <> 0 Then
            ' The regulator diameter is converted with the record's own DUS unit. The velocity is
            ' taken at the regulator outlet (P3 absolute) at the outlet flow.
            d_reg = d_reg * Calc_Fact("DUS", FNCT_PROP.REG(k_reg).DUS, 0)

            VEL_REG = FNCT_CALC.Calc_Velocity(Q_OUT, d_reg, pb, P3 + PATM, TF34, tb, ZF, ZB_VEL, 0)
        Else
            ' -1 marks that no regulator diameter is available.
            VEL_REG = -1
        End If

        VEL_RV = 0

' Every path ends here, so the wait state is always cleared.
PROC_EXIT:
        Call Set_App_Wait(0)
        On Error GoTo 0

        Exit Function

PROC_ERR:
        ' Any runtime error returns -10, and Resume sends it through PROC_EXIT so the cleanup
        ' still runs.
        Calc_Normal = -10
        Resume PROC_EXIT

    End Function

    Private Sub TMR_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    ''' <summary>
    ''' IDX 0 stops TMR_0, zeroes its counter and hides TMR_OBJ. IDX 1 zeroes its counter, restores
    ''' every tab caption from TB_CAP and clears every TB_BAD flag. Any other IDX does nothing.
    ''' </summary>
    Public Sub Reset_Tmr(ByRef IDX As Short)

        Select Case IDX
            Case 0
                TMR_0.Enabled = False

                TMR_CNT(IDX) = 0
                ' Errors from hiding TMR_OBJ are ignored so the reset always completes.
                On Error Resume Next
                TMR_OBJ.Visible = False
                On Error GoTo 0

            Case 1
                TMR_CNT(IDX) = 0

                Dim i As Short

                For i = 0 To TAB.TabPages.Count - 1

                    TAB.TabPages.Item(i).Text = TB_CAP(i)
                    TB_BAD(i) = 0
                Next i

        End Select

    End Sub


    ''' <summary>
    ''' Rebuilds the per-tab error flags from the result fields' colours. The check is skipped
    ''' entirely when PREF(5) is 0.
    ''' </summary>
    Public Sub Ck_Error()

        Dim i_check As Short

        If FNCT_GLOBAL.PREF(PREF_IDX_FLASH_TAB) = 0 Then Exit Sub

        ' CLEAR ALL TAB ERROR FLAGS...

        Dim i As Short

        For i = 0 To TAB.TabPages.Count - 1

            TB_BAD(i) = 0
        Next i

        i_check = 0
        ' ToOle packs the colour as BGR, so 255 matches only pure red (RGB 255,0,0). Other shades
        ' of red do not flag the tab.
        If ColorTranslator.ToOle(DAT_VEL_SUP.ForeColor) = 255 Then i_check = 1

        If i_check <> 0 Then TB_BAD(1) = 1

        i_check = 0
        If ColorTranslator.ToOle(DAT_VEL_REG.ForeColor) = 255 Then i_check = 1

        ' The regulator tab (2) is flagged only by its velocity field. The regulator capacity
        ' field counts toward tab 7.
        If i_check <> 0 Then

            i_check = 1
            TB_BAD(2) = 1
        End If

        ' SET INT TAB CHECK...
        i_check = 0
        If ColorTranslator.ToOle(DAT_VEL_INT.ForeColor) = 255 Then i_check = 1

        If i_check <> 0 Then TB_BAD(3) = 1

        i_check = 0
        If ColorTranslator.ToOle(DAT_VEL_RLF.ForeColor) = 255 Then i_check = 1

        If i_check <> 0 Then

            i_check = 1
            TB_BAD(4) = 1
        End If

        i_check = 0
        If ColorTranslator.ToOle(DAT_VEL_STK.ForeColor) = 255 Then i_check = 1

        If i_check <> 0 Then TB_BAD(5) = 1

        i_check = 0
        If ColorTranslator.ToOle(DAT_VEL_OUT.ForeColor) = 255 Then i_check = 1

        If i_check <> 0 Then TB_BAD(6) = 1

        i_check = 0
        ' Tab 7 is flagged if any capacity, allowable, calculated or MAOP field for the supply,
        ' intermediate or outlet piping is red.
        If ColorTranslator.ToOle(DAT_REGCAP.ForeColor) = 255 Then i_check = 1

        If ColorTranslator.ToOle(DAT_RLFCAP.ForeColor) = 255 Then i_check = 1
        If ColorTranslator.ToOle(DAT_ALLOWUP.ForeColor) = 255 Then i_check = 1
        If ColorTranslator.ToOle(DAT_CALCUP.ForeColor) = 255 Then i_check = 1
        If ColorTranslator.ToOle(DAT_PMAOPUP.ForeColor) = 255 Then i_check = 1

        If ColorTranslator.ToOle(DAT_ALLOWINT.ForeColor) = 255 Then i_check = 1
        If ColorTranslator.ToOle(DAT_CALCINT.ForeColor) = 255 Then i_check = 1
        If ColorTranslator.ToOle(DAT_PMAOPINT.ForeColor) = 255 Then i_check = 1

        If ColorTranslator.ToOle(DAT_ALLOWOUT.ForeColor) = 255 Then i_check = 1
        If ColorTranslator.ToOle(DAT_CALCOUT.ForeColor) = 255 Then i_check = 1
        If ColorTranslator.ToOle(DAT_PMAOPOUT.ForeColor) = 255 Then i_check = 1

        If i_check <> 0 Then TB_BAD(7) = 1

        ' TMR_1 is started as soon as one flagged tab is found. It is never disabled here;
        ' clearing is left to Reset_Tmr(1).
        For i = 0 To TAB.TabPages.Count - 1

            If TB_BAD(i) <> 0 Then

                ' ENABLE ERROR CHECKING TMR...

                TMR_1.Enabled = True
                Exit For
            End If
        Next i

    End Sub


    ''' <summary>
    ''' When CALC_OK is nonzero, the calculation is rerun through the button's click handler with
    ''' CMD_CALC as the sender. Otherwise the form is cleared.
    ''' </summary>
    Public Sub CK_Calc()

        ' START CALC...
        If CALC_OK <> 0 Then

            CMD_CALC_Click(CMD_CALC, New System.EventArgs())

        Else
            Clear_Form()

        End If

    End Sub



End Class
