Option Strict Off
Option Explicit On

Imports LantaNia.FNCT_DEC
Imports LantaNia.FNCT_CVAL
Imports LantaNia.FNCT_PROP
Imports LantaNia.FNCT_GLOBAL
Imports LantaNia.FNCT_APP
Imports LantaNia.FNCT_CALC
Imports LantaNia.FNCT_PATM
Imports LantaNia.FNCT_CALCFACT
Imports LantaNia.FNCT_COMP
Imports LantaNia.FNCT_PIPECALC
Imports LantaNia.FNCT_LIST

Partial Friend Class CalcPipeFlow

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every input from the form and converts it with its unit factor, then validates it. It
    ''' then sets the compressibility factors and either opens the results table (calc_type 1) or
    ''' solves for the selected item with Calc_Pipe. Finally it derives pack volume and velocities
    ''' and writes the solved value back into its input box. Every failure shows a message, focuses
    ''' the offending control and leaves through EXIT_SUB.
    ''' </summary>
    Private Sub Calculate(ByRef calc_type As Short)

        Dim D_INPUT, PIPE_OD, PIPE_WALL, PIPE_ROUGH, DEN_VAL, COMP_D, COMP_L, COMP_R, AGA_COMP_D_MIN, AGA_L_SIZED, AGA_COMP_L_ADD As Single
        Dim Pb, Tb, Sg, VISC, KAPPA, HHV As Single
        Dim PATM_CALCTYPE, Z_CALCTYPE As Short
        Dim D_FACT, R_FACT, R_INPUT, L_FACT, L_INPUT, E_FACT, AGA_E_INPUT, Q_FACT, P_FACT, P1_INPUT, P2_INPUT As Single
        Dim Z_FACT, Z1_VAL, Z2_VAL, Patm_1, Patm_2, Pf, AGA_T_1, AGA_T_2, Tf, VEL_FACT, AGA_VEL_LIMIT As Single
        Dim L_ADD, COMP_D_RET, L_TOTAL, Zav_CALC, VEL_MAX, AGA_D_SIZED, VEL_MIN, VEL_CALC, P_VEL_IN, COMP_D_CHK, COMP_D_VEL As Single
        Dim QvolUnitsFact As Single
        Dim AGA_Q_INPUT, DPF_CONV, QvolCALC As Double
        Dim Z_ITER, CALC_TEMP, CALC_METHOD, i, SIZE_GRP, MULTI_SIZE_OK, COMP_MET_VAL As Short
        Dim UNITS_D, TMP_STR, UNITS, UNITS_L, UNITS_Q, P_UNITS, UNITS_T, UNITS_VEL, CALC_ITEM_STR, QvolUNITS As String
        Dim AGA_REPRF As String = ""
        Dim PipeModelComments As String = ""
        Dim PRP_FILE As String = ""

        ' Reset before the Calc_ZF calls below, which receive it as an argument.
        IGNORED = 0

        ' ===========================================================================
        If SER_NUM <> "Development" Then On Error GoTo ERR_PROC
        ' ===========================================================================

        UNITS_D = UNIT_LST_DUS.Text
        ' Each input is multiplied by the factor for its selected unit so that all later
        ' arithmetic uses one unit set; outputs are divided by the same factor on the way back.
        D_FACT = Calc_Fact("DUS", UNITS_D, 0)
        TMP_STR = DAT_LST_D.Text
        UNITS = UNIT_LST_RUS.Text
        R_FACT = Calc_Fact("RUS", UNITS, 0)
        R_INPUT = CVal(DAT_R.Text) * R_FACT
        ' A diameter entry that Find_D recognises fills the diameter values from its table; any
        ' other text is taken as a plain number in the selected diameter units.
        If Not Find_D(TMP_STR, PIPE_OD, PIPE_WALL, D_INPUT, PIPE_ROUGH, 0, 0) Then
            D_INPUT = CVal(TMP_STR) * D_FACT
        End If

        UNITS_L = UNIT_LST_LUS.Text
        L_FACT = Calc_Fact("LUS", UNITS_L, 0)
        L_INPUT = CVal(DAT_L.Text) * L_FACT

        UNITS = UNIT_LST_EUS.Text
        E_FACT = Calc_Fact("EUS", UNITS, 0)
        AGA_E_INPUT = CVal(DAT_E.Text) * E_FACT

        UNITS_Q = UNIT_LST_QUS.Text
        Q_FACT = Calc_Fact("QUS", UNITS_Q, 0)
        AGA_Q_INPUT = CVal(DAT_Q.Text) * Q_FACT

        P_UNITS = UNIT_LST_PUS.Text
        P_FACT = Calc_Fact("PUS", P_UNITS, 0)
        P1_INPUT = CVal(DAT_P1.Text) * P_FACT
        P2_INPUT = CVal(DAT_P2.Text) * P_FACT

        '--- Convert Z Values Selected To Standard Units Selected --------------
        UNITS = UNIT_LST_ZUS.Text
        ' Elevations share the length unit list, so they are scaled with the "LUS" factor rather
        ' than a separate one.
        Z_FACT = Calc_Fact("LUS", UNITS, 0)
        Z1_VAL = CVal(DAT_Z1.Text) * Z_FACT
        Z2_VAL = CVal(DAT_Z2.Text) * Z_FACT
        If Get_GP_Calc_Values(GP, Pb, Tb, Sg, VISC, KAPPA, HHV, PRP_FILE, PATM_CALCTYPE, Z_CALCTYPE, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", vbCritical + vbOKOnly, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If
        ' With absolute pressure units the atmospheric terms are zero, so P1 and P2 pass through
        ' unchanged when absolute pressures are formed below.
        If Pus_Is_Abs(P_UNITS) Then
            PATM = 0
            Patm_1 = 0
            Patm_2 = 0
        Else
            ' When the code is 11, the Z1 and Z2 boxes are read as pressures in the Z unit list
            ' and averaged, not converted from elevations.
            If PATM_CALCTYPE = 11 Then
                Patm_1 = CVal(DAT_Z1.Text) * Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
                Patm_2 = CVal(DAT_Z2.Text) * Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
                PATM = Calc_Pave(Patm_1, Patm_2)
            Else
                PATM = Calc_Patm(Z1_VAL, Z2_VAL, PATM_CALCTYPE)
                ' Passing the same elevation twice gives the atmospheric pressure at that single
                ' end, while PATM above spans both ends.
                Patm_1 = Calc_Patm(Z1_VAL, Z1_VAL, PATM_CALCTYPE)
                Patm_2 = Calc_Patm(Z2_VAL, Z2_VAL, PATM_CALCTYPE)
            End If
        End If

        If Patm_1 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_Z1.Focus()
            GoTo EXIT_SUB
        End If
        If Patm_2 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_Z2.Focus()
            GoTo EXIT_SUB
        End If
        ' End atmospheric pressures are copied to shared fields for use outside this routine.
        PATM1 = Patm_1
        PATM2 = Patm_2
        ' Average absolute flowing pressure, used for the first compressibility estimate and for
        ' the pack volume.
        Pf = Calc_Pave(P1_INPUT + Patm_1, P2_INPUT + Patm_2)

        '--- Check That Average Temperature Is Not Zero Or Less ---------------
        UNITS_T = UNIT_LST_TUS.Text
        ' Both temperatures are converted to Rankine before averaging. For example, 520 R and 540
        ' R give Tf = 530 R; zero or below is rejected next.
        AGA_T_1 = Calc_T(UNITS_T, "R", CVal(DAT_T1.Text))
        AGA_T_2 = Calc_T(UNITS_T, "R", CVal(DAT_T2.Text))
        Tf = (AGA_T_1 + AGA_T_2) / 2

        If Tf <= 0 Then
            MsgBox("Unacceptable Average Temperature.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_T1.Focus()
            GoTo EXIT_SUB
        End If

        '--- Check For Valid Pipe Equation Selection ---------------------------
        CALC_METHOD = Get_List_Itemdata(LST_METHOD)
        If CALC_METHOD < 0 Then
            MsgBox("No Pipe Flow Equation Selected.", vbCritical + vbOKOnly, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If
        SIZE_GRP = Get_List_Itemdata(LST_SIZEGRP)

        UNITS_VEL = UNIT_LST_VELUS.Text
        VEL_FACT = Calc_Fact("VELUS", UNITS_VEL, 0)
        AGA_VEL_LIMIT = CVal(DAT_VEL_ALLOW.Text) * VEL_FACT

        ' Maps the check box to -1 when unchecked, 0 when checked and 1 when indeterminate before
        ' it is passed to the sizing routine.
        MULTI_SIZE_OK = CK_PIPESIZE.CheckState - 1

        '06-06-07
        If UCase(RTrim(LST_H_METHOD.Text)) <> "NONE" Then
            ' A temperature calculation is requested by any heat method other than "NONE" or by
            ' the JT check box.
            CALC_TEMP = 1
        Else
            CALC_TEMP = 0
        End If
        If CK_JT.CheckState <> 0 Then
            CALC_TEMP = 1
        End If


        '12-03-08 - Add Input Value Checks
        If CALC_TEMP Then ' Checks Do Not Apply When No Temperature Calculation.

            ' Attached components and a temperature calculation are not combined; answering Yes
            ' continues with CALC_TEMP cleared, and any other answer aborts.
            If CK_COMP.CheckState = CheckState.Unchecked Then
                If COMP.Items.Count Then
                    If MsgBox("Temperature Calculations Cannot Be Performed When Components Are Attached - Continue Without Performing Temperature Calculation...", vbYesNo + vbQuestion, "LantaNia Message...") <> MsgBoxResult.Yes Then
                        GoTo EXIT_SUB
                    End If
                    CALC_TEMP = 0            '   ONLY IF TEMP CALC SELECTED
                End If
            End If
        End If

        '06-06-07
        L_ADD = 0
        ' Defaults to the entered diameter; replaced below by the component diameter when that is
        ' the smaller one.
        COMP_D_RET = D_INPUT

        ' Components are combined with the pipe as one equivalent length at a single diameter. A
        ' pipe wider than the components is converted to the component diameter and the run is
        ' solved there. Otherwise the component length is converted to the pipe diameter. L_ADD
        ' ends as the length added on top of L_INPUT.
        If CK_COMP.CheckState = CheckState.Unchecked Then
            If COMP.Items.Count Then
                COMP_MET_VAL = Get_List_Itemdata(LST_METHOD)
                Call Get_Comp_Values(COMP, COMP_MET_VAL, COMP_D, COMP_L, COMP_R, 0, 0, 0, 0)
                If D_INPUT > COMP_D Then
                    L_ADD = COMP_L
                    COMP_MET_VAL = Get_List_Itemdata(LST_METHOD)
                    L_INPUT = Equiv_Pipe_L(COMP_D, D_INPUT, L_INPUT, COMP_MET_VAL)
                    COMP_D_RET = COMP_D
                Else
                    COMP_MET_VAL = Get_List_Itemdata(LST_METHOD)
                    L_ADD = Equiv_Pipe_L(D_INPUT, COMP_D, COMP_L, COMP_MET_VAL)
                End If
            End If
        End If
        ' Total length handed to the solver, e.g. 1000 of pipe plus 50 of component equivalent
        ' gives 1050.
        L_TOTAL = L_INPUT + L_ADD

        ' Maps the selected item index to the code Calc_Pipe and the output switch expect; any
        ' other index aborts.
        Select Case CALC_ITEM
            Case 0  'Diameter
                CALC_ITEM_STR = "D"
            Case 1  'Length
                CALC_ITEM_STR = "L"
            Case 2  'Efficiency
                CALC_ITEM_STR = "E"
            Case 3  'Roughness
                CALC_ITEM_STR = "R"
            Case 4  'Flow
                CALC_ITEM_STR = "Q"
            Case 5  'Inlet Pressure
                CALC_ITEM_STR = "P1"
            Case 6  'Outlet Pressure
                CALC_ITEM_STR = "P2"
            Case Else
                MsgBox("No Item Selected For Calculation.", vbCritical + vbOKOnly, "LantaNia Error...")
                GoTo EXIT_SUB
        End Select


        ' Each input check is skipped for the item being solved, since that box may hold anything.
        If (COMP_D_RET <= 0) And (CALC_ITEM <> 0) Then
            MsgBox("Unacceptable Diameter Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_LST_D.Focus()
            GoTo EXIT_SUB
        End If

        If L_INPUT <= 0 And CALC_ITEM <> 1 Then
            MsgBox("Unacceptable Length Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_L.Focus()
            GoTo EXIT_SUB
        End If

        ' A run cannot climb more than its own length. For example, Z1 = 100 and Z2 = 350 need a
        ' length of at least 250 in the same units.
        If (L_INPUT < Math.Abs(Z2_VAL - Z1_VAL)) And CALC_ITEM <> 1 Then
            MsgBox("Length Must Be Greater Than Elevation Difference.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_L.Focus()
            GoTo EXIT_SUB
        End If

        If (AGA_E_INPUT <= 0) And CALC_ITEM <> 2 Then
            MsgBox("Unacceptable Efficiency Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_E.Focus()
            GoTo EXIT_SUB
        End If

        If (AGA_Q_INPUT <= 0) And CALC_ITEM <> 4 Then
            MsgBox("Unacceptable Flow Rate Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_Q.Focus()
            GoTo EXIT_SUB
        End If


        '------------------------------------------------------------------------
        Select Case Z_CALCTYPE
            ' For these compressibility types the gas property values are also checked before
            ' calculating.
            Case 2, 7
                If Ck_GP_Values(GP, 1, 1, 0) = 0 Then Exit Sub
        End Select

        If Patm_1 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure 1 Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_Z1.Focus()
            GoTo EXIT_SUB
        End If

        If Patm_2 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure 2 Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_Z2.Focus()
            GoTo EXIT_SUB
        End If

        ' The pressure ordering and equality checks both drop out when either pressure is the
        ' unknown.
        If P1_INPUT < P2_INPUT And CALC_ITEM_STR <> "P1" Then
            If CALC_ITEM_STR <> "P2" Then
                MsgBox("Inlet Pressure Must Be Greater Than Outlet Pressure.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_P1.Focus()
                GoTo EXIT_SUB
            End If
        End If

        If P1_INPUT = P2_INPUT And CALC_ITEM_STR <> "P1" Then
            If CALC_ITEM_STR <> "P2" Then
                MsgBox("Pressure Cannot Be Equal.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_P1.Focus()
                GoTo EXIT_SUB
            End If
        End If

        '9/8/2000 - Add Component Check
        If CK_COMP.CheckState = CheckState.Unchecked Then
            ' Any component whose diameter reads as zero stops the calculation before its
            ' equivalent length is used.
            For i = 0 To COMP.Items.Count - 1
                COMP_D_CHK = Get_Comp_D(COMP.Items(i).ToString)
                If (COMP_D_CHK = 0) Then
                    MsgBox("Unacceptable Pipe Components.", vbCritical + vbOKOnly, "LantaNia Error...")
                    COMP.Focus()
                    GoTo EXIT_SUB
                End If
            Next i
        End If

        ' Roughness is only validated when its box is enabled for the chosen equation.
        If DAT_R.Enabled Then
            If CALC_ITEM <> 3 Then
                If (R_INPUT <= 0) Then
                    MsgBox("Unacceptable Roughness Value.", vbCritical + vbOKOnly, "LantaNia Error...")
                    DAT_R.Focus()
                    GoTo EXIT_SUB
                Else
                    ' Relative roughness above 0.001 only warns. For example, 0.0018 on a 1.0
                    ' diameter asks for confirmation, with No as the default; roughness larger
                    ' than the diameter is refused outright.
                    If CALC_ITEM <> 0 AndAlso (R_INPUT / D_INPUT > 0.001) Then
                        If MsgBox("The Pipe Wall Roughness Compared To The Diameter Value Appears High - Continue...", vbCritical + vbYesNo + vbDefaultButton2 + vbQuestion, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                            DAT_R.Focus()
                            GoTo EXIT_SUB
                        End If
                    End If
                    If CALC_ITEM <> 0 AndAlso (R_INPUT > D_INPUT) Then
                        MsgBox("Invalid Pipe Wall Roughness.", vbCritical + vbOKOnly, "LantaNia Error...")
                        DAT_R.Focus()
                        GoTo EXIT_SUB
                    End If
                End If
            End If
        End If

        ' Type 11 takes both compressibility factors as typed on the second tab; every other type
        ' computes them through Calc_ZF.
        If Z_CALCTYPE <> 11 Then GoTo AGA8_D_ENTER

        ZB = CVal(DAT_ZB.Text)
        ZF = CVal(DAT_ZF.Text)
        If ZB <= 0 Then
            MsgBox("Unacceptable Base Compressibility Factor Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_ZB.Focus()
            Exit Sub
        End If
        If ZF <= 0 Then
            MsgBox("Unacceptable Flowing Compressibility Factor Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_ZF.Focus()
            Exit Sub
        End If
        GoTo DONE_Z

        ' ====================================================================
AGA8_D_ENTER:
        ' ====================================================================

        ZF = Calc_ZF(Z_CALCTYPE, Pf, PATM, Pb, Tb, Sg, Tf, PRP_FILE, DEN_VAL, IGNORED, 0, 1)
        ' A result of zero means the method cannot be used here and aborts; a negative result is
        ' an error that falls back to 1.0.
        Select Case ZF
            Case 0 'method not compatible, error in calculating
                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", vbCritical + vbOKOnly, "LantaNia Error...")
                GoTo EXIT_SUB
            Case Is < 0
                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", vbCritical + vbOKOnly, "LantaNia Error...")
                ZF = 1
        End Select


        ' Base compressibility is evaluated at base pressure, with any negative result again
        ' replaced by 1.0.
        ZB = Calc_ZF(Z_CALCTYPE, Pb, PATM, Pb, Tb, Sg, Tb, PRP_FILE, DEN_VAL, IGNORED, 0, 1)
        Select Case ZB
            Case Is < 0
                MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", vbCritical + vbOKOnly, "LantaNia Error...")
                ZB = 1
        End Select

DONE_Z:

        '==========================================================================
        ' SET INITIAL ESTIMATES & OTHER VARIABLES
        '--------------------------------------------------------------------------
        Zav_CALC = ZF
        ' Zav_CALC holds the previous compressibility so the loop below can test for convergence;
        ' Z_ITER caps that loop.
        Z_ITER = 0
        AGA_D_SIZED = 0
        DPF_CONV = 0
        '--------------------------------------------------------------------------
        Select Case CALC_ITEM_STR
            Case "D"
                ' When sizing, VEL_MAX enters Calc_Pipe carrying the allowed velocity; otherwise it
                ' starts at zero.
                VEL_MAX = AGA_VEL_LIMIT
            Case Else
                VEL_MAX = 0
        End Select

Z_LOOP:     '<--------------------------------------------------------------------
        '==========================================================================
        ' SET TEMPERATURE ITERATION LOOP
        '--------------------------------------------------------------------------
        Z_ITER = Z_ITER + 1
        '==========================================================================
        ' CALL PIPE FLOW CALCULATION FUNCTIONS
        '==========================================================================
        Select Case calc_type
            ' Table mode copies the converted inputs into the shared calc_tbl fields, with the
            ' compressibility fixed at 1. It then opens CalcTable and returns without solving
            ' here.
            Case 1
                calc_tbl_calc_method = CALC_METHOD
                calc_tbl_calc_method_str = MakeStr(LST_METHOD.Text)
                calc_tbl_pipeflow_d_calc = COMP_D_RET
                calc_tbl_pipeflow_l_calc = L_TOTAL
                calc_tbl_pipeflow_e = AGA_E_INPUT
                calc_tbl_pipeflow_r = R_INPUT
                calc_tbl_pipeflow_z1 = Z1_VAL
                calc_tbl_pipeflow_z2 = Z2_VAL
                calc_tbl_pb = Pb
                calc_tbl_tb = Tb
                calc_tbl_tf = Tf
                calc_tbl_sg = Sg
                calc_tbl_mu = VISC
                calc_tbl_cpcv = KAPPA
                calc_tbl_pipeflow_p1a = Patm_1
                calc_tbl_pipeflow_p2a = Patm_2
                calc_tbl_zf = 1
                calc_tbl_pipeflow_size_type = DAT_LST_D.Text
                calc_tbl_calc_item = CALC_ITEM_STR
                calc_tbl_gp = GP
                calc_table_idx = CALC_TABLE_PIPEFLOW
                If Pus_Is_Abs(UNIT_LST_PUS.Text) Then
                    calc_tbl_units_are_abs = True
                Else
                    calc_tbl_units_are_abs = False
                End If
                form_calc_table = New CalcTable
                form_calc_table.show()
                GoTo EXIT_SUB
        End Select
        ' Calc_Pipe solves for CALC_ITEM_STR, updating the matching argument and DPF_CONV; a
        ' nonzero return means the equation does not suit this pipe and goes to CALC_ERROR.
        If Calc_Pipe(CALC_METHOD, CALC_ITEM_STR, COMP_D_RET, L_TOTAL, AGA_E_INPUT, R_INPUT, AGA_Q_INPUT, P1_INPUT, P2_INPUT, Z1_VAL, Z2_VAL, Pb,
                     Tb, Tf, Sg, VISC, KAPPA, Patm_1, Patm_2, ZF, CALC_TEMP, VEL_MAX, DPF_CONV,
                     AGA_T_1, AGA_T_2, Me) <> 0 Then GoTo CALC_ERROR

        ' The solved length includes the component equivalent, so L_ADD is taken back off. For
        ' example, 1050 - 50 gives 1000, and a negative result is held at 0.
        If CALC_ITEM_STR = "L" Then
            L_INPUT = L_TOTAL - L_ADD
            If L_INPUT < 0 Then L_INPUT = 0
        End If

        ' Only pressure solutions change the average pressure and need the compressibility loop;
        ' other non-diameter items go straight to the volume step.
        If CALC_ITEM_STR <> "D" Then
            If CALC_ITEM_STR = "P1" OrElse CALC_ITEM_STR = "P2" Then GoTo AVE_ZM_1
            GoTo CALC_COMPZ
        End If

        ' The size is labelled as sized by velocity when Calc_Pipe left DPF_CONV nonzero,
        ' otherwise as sized by pressure drop.
        AGA_REPRF = "(Dp Sized)"
        If DPF_CONV <> 0 Then
            AGA_REPRF = "(Vel Sized)"
        End If
        ' Picks a size from the selected size group and returns comment text for the display. It
        ' also fills the sized diameter, minimum component diameter and related lengths through
        ' the trailing arguments.
        PipeModelComments = Calc_Pipe_Sizes(CALC_METHOD, COMP_D_RET, L_INPUT, AGA_E_INPUT, R_INPUT, AGA_Q_INPUT, P1_INPUT, P2_INPUT, Z1_VAL, Z2_VAL, Pb, Tb, Tf, Sg, VISC,
                                            Patm_1, Patm_2, ZF, 0, KAPPA, Tf, Tf, L_FACT, UNITS_L, AGA_VEL_LIMIT, UNITS_VEL, DEC(9).FORMAT_STR,
                                            PATM_CALCTYPE, SIZE_GRP, MULTI_SIZE_OK, AGA_D_SIZED, AGA_COMP_D_MIN, AGA_L_SIZED, AGA_COMP_L_ADD)
        ' Recomputes the component allowance as an equivalent length at the minimum component
        ' diameter found by sizing.
        L_ADD = Equiv_Pipe_L(AGA_COMP_D_MIN, COMP_D, COMP_L, Get_List_Itemdata(LST_METHOD))
        GoTo CALC_COMPZ

        '------------------------------------------------------------
AVE_ZM_1:
        '==========================================================================
        ' FIND AVERAGE MASS COMPRESSIBLITY VALUE
        '--------------------------------------------------------------------------
        Pf = Calc_Pave(P1_INPUT + Patm_1, P2_INPUT + Patm_2)

        ' After a pressure solution, compressibility is recomputed at the new average pressure and
        ' the solve repeats. This continues until two values differ by no more than 0.00001 or 20
        ' passes have run. Type 0 skips this.
        If Z_CALCTYPE <> 0 Then
            ZF = Calc_ZF(Z_CALCTYPE, Pf, PATM, Pb, Tb, Sg, Tf, PRP_FILE, DEN_VAL, IGNORED, 0, 1)
            Select Case ZF
                Case Is <= 0   'method not compatible, error in calculating
                    ZF = 1
            End Select
            If Math.Abs(ZF - Zav_CALC) > 0.00001 Then
                Zav_CALC = ZF
                If Z_ITER < 20 Then GoTo Z_LOOP
            End If
        End If

CALC_COMPZ:
        ' Pack volume of the line from the solved diameter, length and flowing conditions.
        QvolCALC = Calc_Vol(COMP_D_RET, L_INPUT, Pf, Tf, ZF, Pb, Tb, ZB)

        '==========================================================================
        Select Case UCase(UNITS_Q)
            ' The factors treat QvolCALC as cubic feet and rescale it to the volume unit of the
            ' chosen flow unit. For example, 3,000,000 with MMCFD shows as 3 MMcf.
            Case "CFH"          ' cubic feet per hour
                QvolUnitsFact = 1.0
                QvolUNITS = "Cf"
            Case "CFD"          ' cubic feet per day
                QvolUnitsFact = 1.0
                QvolUNITS = "Cf"
            Case "CFM"          ' cubic feet per minute
                QvolUnitsFact = 1.0
                QvolUNITS = "Cf"
            Case "MCFH", "MCFD"     ' Thousands of cubic feet
                QvolUnitsFact = 1000.0
                QvolUNITS = "Mcf"
            Case "MMCFD", "MMCFH"   ' Millions of cubic feet
                QvolUnitsFact = 1000000.0
                QvolUNITS = "MMcf"
            Case "M3/HR", "LITERS/MIN", "M3/D", "MM3/D", "MMM3/D", "M3H", "M^3/HR", "M3D", "MM3D", "MM3H", "MMM3D"
                QvolUnitsFact = 35.31
                QvolUNITS = "M3"
            Case "GPM"          ' Gallons per minute
                QvolUnitsFact = 0.1337
                QvolUNITS = "Gal"
            Case Else
                QvolUnitsFact = 1.0
                QvolUNITS = "Cf"
        End Select
        ' Velocity is evaluated at the higher of the outlet pressure and DPF_CONV, so a choked
        ' minimum outlet pressure above P2 sets the pressure used.
        If DPF_CONV > P2_INPUT Then
            P_VEL_IN = DPF_CONV
        Else
            P_VEL_IN = P2_INPUT
        End If

        ' Large starting value so that the first computed velocity replaces it; at least one
        ' velocity is always computed below.
        VEL_MIN = 1000000000
        ' After sizing, VEL_MAX no longer carries the velocity limit and is reused to hold the maximum
        ' velocity found.
        If CALC_ITEM = 0 Then VEL_MAX = 0
        '--------------------------------------------------------------------------
        ' PUT MINIMUM VELOCITY AT COMPONENTS IN TEXTBOX DAT_VEL_MM
        '--------------------------------------------------------------------------
        If CK_COMP.CheckState = CheckState.Unchecked Then
            For i = 0 To COMP.Items.Count - 1
                COMP_D_VEL = Get_Comp_D(COMP.Items(i).ToString)
                ' Component velocities use inlet absolute pressure, and the smallest is kept as
                ' the minimum.
                VEL_CALC = Calc_Velocity(AGA_Q_INPUT, COMP_D_VEL, Pb, P1_INPUT + Patm_1, Tf, Tb, ZF, ZB, 0)
                If VEL_CALC < VEL_MIN Then VEL_MIN = VEL_CALC
            Next i
        End If
        '--------------------------------------------------------------------------
        ' FIND MAXIMUM FLOWING VELOCITY AT PIPELINE PRESSURES
        '--------------------------------------------------------------------------
        If CALC_ITEM_STR = "D" Then
            If AGA_COMP_D_MIN <> 0 Then
                ' The maximum velocity for a sized line uses the outlet-side pressure and the
                ' minimum component diameter when sizing returned one.
                VEL_CALC = Calc_Velocity(AGA_Q_INPUT, AGA_COMP_D_MIN, Pb, P_VEL_IN + Patm_2, Tf, Tb, ZF, ZB, 0)
            Else
                VEL_CALC = Calc_Velocity(AGA_Q_INPUT, AGA_D_SIZED, Pb, P_VEL_IN + Patm_2, Tf, Tb, ZF, ZB, 0)
            End If
            If VEL_CALC > VEL_MAX Then VEL_MAX = VEL_CALC
            VEL_CALC = Calc_Velocity(AGA_Q_INPUT, AGA_D_SIZED, Pb, P1_INPUT + Patm_1, Tf, Tb, ZF, ZB, 0)
            If VEL_CALC < VEL_MIN Then VEL_MIN = VEL_CALC
        Else
            ' For other items the single velocity at inlet pressure is compared with the component
            ' minimum.
            VEL_CALC = Calc_Velocity(AGA_Q_INPUT, COMP_D_RET, Pb, P1_INPUT + Patm_1, Tf, Tb, ZF, ZB, 0)
            If VEL_CALC < VEL_MIN Then VEL_MIN = VEL_CALC
        End If
        '--------------------------------------------------------------------------
        '**** TITLE FORMAT, PIPELINE CALC ITEM SET ****
        '--------------------------------------------------------------------------
        If CALC_ITEM_STR = "D" Then
            DAT_ID.Text = "*Not Found*"
        End If
        ' Pressure drop and average pressure are shown in the user's units; PATM is subtracted so
        ' the average is shown in the same terms as the entered pressures.
        DAT_DP.Text = Format(Math.Abs(P1_INPUT - P2_INPUT) / P_FACT, DEC(10).FORMAT_STR) & " " & P_UNITS
        DAT_PAVG.Text = Format((Pf - PATM) / P_FACT, DEC(10).FORMAT_STR) & " " & P_UNITS
        DAT_ZCALC.Text = Format$(ZF, DEC(18).FORMAT_STR)
        DAT_VOL.Text = Format(QvolCALC / QvolUnitsFact, DEC(16).FORMAT_STR) & " " & QvolUNITS
        ' The maximum velocity VEL_MAX is coloured against the velocity limit derived from the gas
        ' properties; the box shows minimum and maximum separated by a slash.
        VEL_LIMIT = Calc_Velocity_Limit(KAPPA, Tf, Sg, 0, 0)
        DAT_VEL_MM.ForeColor = Set_VB_Color(Set_Calc_Color(VEL_MAX, VEL_LIMIT, 0))
        DAT_VEL_MM.Text = Format(VEL_MIN / Calc_Fact("VELUS", UNITS_VEL, 0), DEC(14).FORMAT_STR) & " / " & Format(VEL_MAX / Calc_Fact("VELUS", UNITS_VEL, 0), DEC(14).FORMAT_STR)
        DAT_P2.ForeColor = Set_VB_Color(&H80000008)
        Set_Diameter(0)
        Select Case CALC_ITEM_STR
            Case "D"
                ' Only the solved quantity is written back, divided by its entry factor so it
                ' appears in the units the user chose.
                DAT_LST_D.Text = Format(COMP_D_RET / D_FACT, DEC(1).FORMAT_STR) & " - " & AGA_REPRF
                DAT_L_ADD.Text = Format(L_ADD / L_FACT, DEC(9).FORMAT_STR)
                DAT_PIPESIZE.Text = PipeModelComments
            Case "L"
                DAT_L.Text = Format(L_INPUT / L_FACT, DEC(9).FORMAT_STR)
            Case "E"
                DAT_E.Text = Format(AGA_E_INPUT / E_FACT, DEC(2).FORMAT_STR)
            Case "R"
                DAT_R.Text = Format(R_INPUT / R_FACT, DEC(11).FORMAT_STR)
            Case "Q"
                DAT_Q.Text = Format(AGA_Q_INPUT / Q_FACT, DEC(6).FORMAT_STR)
                ' For a flow solution DPF_CONV is compared as an outlet pressure, and a value
                ' above P2 is reported as the minimum outlet pressure.
                If CSng(DPF_CONV) > P2_INPUT Then
                    LBL_SONIC.Text = "*Choked Flow Present - Min Out P = " & Format(DPF_CONV / P_FACT, DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS.Text
                    LBL_SONIC.Enabled = True
                    LBL_SONIC.Visible = True
                End If
            Case "P1"
                DAT_P1.Text = Format(P1_INPUT / P_FACT, DEC(10).FORMAT_STR)
                ' For pressure solutions DPF_CONV is compared as a flow, and a value below the
                ' requested flow is reported as the maximum flow.
                If DPF_CONV < AGA_Q_INPUT Then
                    LBL_SONIC.Text = "*Choked Flow Present - Max Flow = " & Format(DPF_CONV / Q_FACT, DEC(6).FORMAT_STR) & " " & UNIT_LST_QUS.Text
                    LBL_SONIC.Enabled = True
                    LBL_SONIC.Visible = True
                End If
            Case "P2"
                DAT_P2.ForeColor = Set_VB_Color(Set_Calc_Color(0, P2_INPUT, 1))
                DAT_P2.Text = Format(P2_INPUT / P_FACT, DEC(10).FORMAT_STR)
                If DPF_CONV < AGA_Q_INPUT Then
                    LBL_SONIC.Text = "*Choked Flow Present - Max Flow = " & Format(DPF_CONV / Q_FACT, DEC(6).FORMAT_STR) & " " & UNIT_LST_QUS.Text
                    LBL_SONIC.Enabled = True
                    LBL_SONIC.Visible = True
                End If
        End Select


        '01-04-2005
        If CALC_TEMP Then
            ' With a temperature calculation the outlet temperature is written back, converted
            ' from Rankine to the display units.
            DAT_T2.Text = Format(Calc_T("R", UNITS_T, AGA_T_2), DEC(13).FORMAT_STR)
        End If
        '---------------------------------------------------
        ' SET STATUS VARIABLES
        '---------------------------------------------------
        CALC_DONE = 1
        ' The calculate button caption is reset once results are shown.
        CMD_CALC.Text = "Ca&lculate"

        GoTo EXIT_SUB

        ' ====================================================================

CALC_ERROR:
        ' Reached only when Calc_Pipe returns nonzero; focus goes to the equation list so another
        ' method can be picked.
        MsgBox("Unacceptable Pipe Flow Equation For The Selected Pipe Size & Material - Select Another & Try Again.", vbCritical + vbOKOnly, "LantaNia Error...")
        LST_METHOD.Focus()

        ' ====================================================================
EXIT_SUB:
        ' Clears the error handler so a later error in the form is not sent to ERR_PROC.
        On Error GoTo 0
        Exit Sub

        ' ====================================================================
ERR_PROC:
        ' Any runtime error trapped here clears the wait state, shows a general message and leaves
        ' through EXIT_SUB.
        Call Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", vbCritical + vbOKOnly, "LantaNia Error...")
        Resume EXIT_SUB
        ' ====================================================================

    End Sub

End Class
