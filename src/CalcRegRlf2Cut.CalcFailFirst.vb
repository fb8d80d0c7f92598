Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Operating modes Calc_Fail_First tests to choose the pressure it returns in P3.
    ''' </summary>
    Private Enum EN_MODE As Short
        DIRECT = 0
        RESTRICT = 1
        STACK = 2
    End Enum

    ''' <summary>
    ''' Simulates a first-stage regulator that has failed wide open. It checks the form inputs, then
    ''' searches for the inlet flow Q_IN at which the pressure, worked back from the stack outlet to
    ''' the supply inlet, matches the maximum inlet pressure. Then it shows the pressures,
    ''' velocities, capacities and MAOP margins. It returns 0 on success, -1 for a rejected input or
    ''' no matched flow, -99 when the user declines to go on with an empty piping section, -3 or -4
    ''' when the regulator or supply calculation fails, and -9 on a runtime error.
    ''' </summary>
    Private Function Calc_Fail_First(ByRef Q_IN As Double,
                                     ByRef P3 As Single, ByRef PUS_3 As String, ByRef PFACT_3 As Single,
                                     ByRef Q_2 As Double,
                                     ByRef QUS As String, ByRef Q_FACT As Single, ByRef E_FACT As Single,
                                     ByRef Z1 As Single, ByRef PATM As Single,
                                     ByRef TF As Single,
                                     ByRef D_34 As Single, ByRef E_34 As Single, ByRef L_34 As Single,
                                     ByRef R_34 As Single, ByRef EQ_34 As Short,
                                     ByRef E_56 As Single, ByRef EQ_56 As Short,
                                     ByRef VERBOSE_OK As Short,
                                     ByRef ALLOW_EMPTY As Short) As Short

        ' Any runtime error, including a failed conversion of badly typed text, jumps to
        ' CALC_ERROR, which reports it and returns -9.
        On Error GoTo CALC_ERROR

        Dim I As Short
        Dim J_12 As Short
        Dim J_34 As Short
        Dim J_56 As Short
        Dim EQ_12 As Short
        Dim CG_F As Single
        Dim PUS_0 As String
        Dim PFACT_0 As Single
        Dim AUS As String
        Dim PUS_6 As String
        Dim PFACT_6 As Single
        Dim PFACT_R As Single
        Dim NO_RLF As Short
        Dim VEL_LIMIT As Single
        Dim VEL_FACT As Single
        Dim VEL_CALC1 As Single
        Dim VEL_CALC2 As Single
        Dim VEL_CALC3 As Single
        Dim VEL_CALC4 As Single
        Dim EQ_REG As Short
        Dim ICNT As Short

        '****** ROUTINE TO CALCULATE THE FIRST STAGE FAILURE SCENARIO VALUES *******
        '                               OF THE REGULATOR/RELIEF VALVE SKID                                          *

        Dim D_12 As Single
        Dim L_12 As Single
        Dim R_12 As Single
        Dim E_12 As Single
        Dim D_56 As Single
        Dim L_56 As Single
        Dim R_56 As Single
        Dim L_HDR As Single
        Dim D_HDR As Single
        Dim L_BRN As Single
        Dim D_BRN As Single
        Dim DP_2 As Single
        Dim DP_3 As Single

        Dim DC_1 As Short
        Dim DC_3 As Short
        Dim DC_5 As Single
        Dim P_1 As Single
        Dim Q_3 As Double
        Dim P_2 As Single
        Dim P_5 As Single
        Dim P_6 As Single
        Dim P_10 As Single
        Dim PB2 As Single
        Dim P_STK_OUT As Single

        Dim DP_MIN As Single
        Dim P_REG_IN As Single
        Dim P_SUP_IN As Single
        Dim P_INT_OUT As Single
        Dim P_HDR_OUT As Single
        Dim DQ_4 As Double
        Dim P_RLV_IN As Single
        Dim DQ_MAX As Double
        Dim DQ_REGMAX As Double
        Dim POPPING As Short = 0
        Dim PMAX As Single
        Dim VELUS As String
        Dim UP_P As Single
        Dim MAX_P As Single

        ' Starts at success; each rejected input below overwrites this before jumping to
        ' CALC_EXIT.
        Calc_Fail_First = 0
        '                             OBTAIN THE FIRST STAGE COMPONENTS
        EQ_12 = Get_List_Itemdata(DAT_LST_EQN_SUP1)
        ' The item count of the component list decides whether the supply piping takes part at
        ' all; a count of zero skips both its pipe calculation and its size and efficiency checks
        ' further down.
        J_12 = CShort(COMP_SUP1.Items.Count)
        ' Fills D_12, L_12 and R_12 from the supply component list; the header and branch outputs
        ' are not wanted for the supply, so zeros are passed in their places.
        Call Get_Comp_Values(COMP_SUP1, EQ_12, D_12, L_12, R_12, 0, 0, 0, 0)

        '                         FACTOR THE SUPPLY EFFICIENCY UNITS
        E_FACT = Calc_Fact("EUS", UNIT_LST_EUS_SUP1.Text, 0)

        ' E_12 is checked for a positive value only when supply components exist.
        E_12 = CVal(DAT_EFF_SUP1.Text) * E_FACT

        '                      READ THE QUANTITY FLOW UNITS & FACTOR IT
        QUS = UNIT_LST_QUS.Text
        ' Q_FACT converts the typed flow units into working units; dividing by it turns the
        ' results back for display.
        Q_FACT = Calc_Fact("QUS", QUS, 0)

        '                              LOAD & FACTOR THE INLET PRESSURE
        PUS_0 = UNIT_LST_PUS_SUP1.Text
        PFACT_0 = Calc_Fact("PUS", PUS_0, 0)
        ' PMAX is the supply inlet pressure in working gauge units and is the target the
        ' failure-flow search must match.
        PMAX = CVal(DAT_MAXP_SUP1.Text) * PFACT_0

        '             OBTAIN & FACTOR THE ELEVATION
        DP_2 = CVal(DAT_ELEV_SUP1.Text)
        AUS = UNIT_LST_ZUS_SUP1.Text
        Z1 = DP_2 * Calc_Fact("LUS", AUS, 0)

        '                       OBTAIN, FACTOR & CHECK THE SUPPLY TEMPERATURE VALUE
        TF = Calc_T(UNIT_LST_TUS_SUP1.Text, "R", CVal(DAT_TEMP_SUP1.Text))
        ' Calc_T converts the entry to the "R" scale, and a converted temperature at or below zero
        ' is rejected.
        If TF <= 0 Then
            MsgBox(
                "Unacceptable Average Temperature.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            ' Each rejection switches the tab controls to the page that holds the bad field and
            ' focuses that field before returning.
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_TEMP_SUP1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '                       FIND THE FIRST STAGE REGULATOR PROPERTY VALUES
        DC_1 = Find_Prop_IDX(1, DAT_LST_REG1.Text) 'REGULATORS
        ' Find_Prop_IDX gives 0 when the typed code is not found in the regulator table, so 0 is
        ' treated as an unknown code.
        If DC_1 = 0 Then
            MsgBox(
                "Unacceptable Regulator Size/Type Code.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_LST_REG1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '                   FACTOR THE REGULATOR SET PRESSURE
        CG_F = REG(DC_1).CG_F
        PUS_3 = UNIT_LST_PUS_REG1.Text
        PFACT_3 = Calc_Fact("PUS", PUS_3, 0)
        ' P_1 is the regulator set pressure factored to working units; the checks below require it
        ' to lie between -PATM and PMAX and not above the relief set pressure plus build-up.
        P_1 = CVal(DAT_SETP_REG1.Text) * PFACT_3

        '                                 CHECK FOR THE NO OF PARALLEL STACKS
        NO_RLF = CShort(CVal(DAT_LST_NO_RLF1.Text))

        '******************* DETERMINE THE FIRST STAGE FAILURE FLOW RATE Q3 *************
        '                         FOR MORE THAN ONE IN PARALLEL (NO_RLF)                 *

        '                              FACTOR THE INTERMEDIATE EFFICIENCY
        E_34 = CVal(DAT_EFF_INT1.Text) * E_FACT

        '                         OBTAIN THE INTERMEDIATE COMPONENTS
        EQ_34 = Get_List_Itemdata(DAT_LST_EQN_INT1)
        J_34 = CShort(COMP_INT1.Items.Count)
        ' Besides the main run, the intermediate list also yields separate header and branch
        ' lengths and diameters; a zero length for either leaves that piece out of the pressure
        ' walk.
        Call Get_Comp_Values(COMP_INT1, EQ_34, D_34, L_34, R_34, L_HDR, D_HDR, L_BRN, D_BRN)

        '                              FIND THE REQUESTED INCREMENT FLOW RATE
        Q_3 = CVal(DAT_MINQ_DOWN.Text) * Q_FACT + Q_2

        '                                      CALCULATE THE INTERMEDIATE MAOP
        DP_3 = CVal(DAT_INT1.Text) * PFACT_0

        '                                             OBTAIN THE RELIEF VALVE PROPERTY VALUES
        DC_3 = Find_Prop_IDX(6, DAT_LST_RLF1.Text) 'RELIEF VALVES
        ' Table type 6 selects the relief-valve table; a result of 0 again means the code was not
        ' found.
        If DC_3 = 0 Then
            MsgBox(
                "Unacceptable Relief Valve Size/Type Code.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_LST_RLF1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE FIRST STAGE RELIEF VALVE UPSTREAM PRESSURE ***********
        '******************* AGAINST THE FIRST STAGE REGULATOR SET PRESSURE AFTER **********
        '******************* THE FIRST STAGE RELIEF VALVE HAS BEEN OPENNED        **********

        '                                           CHECK THE RELIEF CAPACITY
        DC_5 = CVal(DAT_FACTOR_RLF1.Text)
        ' Only relief equation codes 12 to 14, 19 and 20 scale the relief factor by the selected
        ' area unit; other codes use the typed factor unchanged.
        EQ_REG = RLF(DC_3).EQ
        If (EQ_REG >= 12 And EQ_REG <= 14) Or EQ_REG = 19 Or EQ_REG = 20 Then
            DC_5 *= Calc_Fact("AUS", UNIT_LST_AUS_RLF1.Text, 0)
        End If

        '                               FACTOR THE RELIEF VALVE PRESSURES
        PUS_6 = UNIT_LST_PUS_RLF1.Text
        PFACT_6 = Calc_Fact("PUS", PUS_6, 0)
        P_5 = CVal(DAT_SETP_RLF1.Text) * PFACT_6

        PFACT_R = Calc_Fact("PUS", RLF(DC_3).PUS, 0)
        ' P_2 first holds the valve's reset differential in working units and then becomes the
        ' reset pressure, which is the set pressure less that differential, taken before the
        ' build-up is added. For example, a set pressure of 60 and a differential of 5 give P_2 =
        ' 55; a build-up of 3 then makes P_5 = 63.
        P_2 = RLF(DC_3).DP_RESET * PFACT_R
        P_2 = P_5 - P_2

        DP_MIN = 0
        ' DP_MIN stays 0 unless preference 11 selects the minimum-pressure option, and it only
        ' feeds the partly-open warning at the end.
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then
            DP_MIN = RLF(DC_3).DP_MIN * PFACT_R
        End If

        PB2 = CVal(DAT_BUILD_RLF1.Text) * PFACT_6
        ' From here on P_5 is the set pressure plus build-up, the pressure used for relief sizing
        ' and for the checks against the stack outlet, regulator set and inlet pressures.
        P_5 += PB2
        E_56 = CVal(DAT_EFF_STK1.Text) * E_FACT
        EQ_56 = Get_List_Itemdata(DAT_LST_EQN_STK1)
        J_56 = CShort(COMP_STK1.Items.Count)
        ' This is the piping downstream of one relief valve; every parallel stack is calculated
        ' with this same piping.
        Call Get_Comp_Values(COMP_STK1, EQ_56, D_56, L_56, R_56, 0, 0, 0, 0)

        '                         FACTOR THE STACK OUTLET PRESSURE
        P_STK_OUT = CVal(DAT_QOUTP_STK1.Text) * PFACT_6

        '                          CALCULATE THE ATMOSPHERIC PRESSURE IF NEEDED
        Select Case patm_method
            ' With the barometric method the elevation entry is read as a pressure, factored by
            ' the unit named in the elevation unit list; other methods pass the factored elevation
            ' Z1 to Calc_Patm.
            Case PATM_METHOD_ENTERED
                PATM = DP_2 * Calc_Fact("PUS", AUS, 0)
            Case Else
                PATM = Calc_Patm(Z1, Z1, patm_method)
        End Select

        ' A negative atmospheric pressure stops the calculation after the message.
        If PATM < 0 Then
            MsgBox(
                "Unacceptable Atmospheric Pressure Value.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            DAT_ELEV_SUP1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '********************* CHECK THE OUTLET PRESSURE OF THE STACK UNIT  *************
        If P_STK_OUT < -PATM Then
            MsgBox(
                "Unacceptable First Stage Stack Outlet Pressure Value.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_STK
            DAT_QOUTP_STK1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK IF ONE OR MORE ACTIVE RELIEF STACKS ARE IN PARALLEL **
        If NO_RLF <= 0 Then
            MsgBox(
                "Unacceptable First Stage Relief Valve Count.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_LST_NO_RLF1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If
        '******************* CHECK IF THERE ARE ANY SUPPLY COMPONENTS *******************
        If VERBOSE_OK Then
            If J_12 = 0 Then
                If ALLOW_EMPTY = 0 Then
                    If MsgBox(
                        "No Components Are Assigned To The First Stage Supply Piping - Ignore & Continue...",
                        vbYesNo + vbCritical + vbQuestion + vbDefaultButton2, "LantaNia Error...") = vbYes Then
                    Else
                        TB_TOP.SelectedIndex = TB_1ST
                        TB_BOTTOM1.SelectedIndex = TB_SUP
                        COMP_SUP1.Focus()

                        Calc_Fail_First = -99
                        GoTo CALC_EXIT
                    End If
                End If
            End If
        End If
        ' Diameter, length and efficiency checks apply only when the section has components, so an
        ' empty section with zero sizes passes.
        If Not J_12 = 0 Then
            '******************* CHECK ALL THE FIRST STAGE SUPPLY COMPONENTS **************************************************************
            If D_12 <= 0 Or L_12 <= 0 Then
                MsgBox(
                    "Unacceptable First Stage Supply Components.", vbOKOnly + vbCritical,
                    "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                COMP_SUP1.Focus()

                Calc_Fail_First = -1
                GoTo CALC_EXIT
            End If

            '******************* CHECK THE FIRST STAGE SUPPLY EFFICIENCY VALUE **************
            If E_12 <= 0 Then
                MsgBox(
                    "Unacceptable Supply Efficiency Value.", vbOKOnly + vbCritical,
                    "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_SUP
                DAT_EFF_SUP1.Focus()

                Calc_Fail_First = -1
                GoTo CALC_EXIT
            End If
        End If

        '********************* CHECK IF THERE ARE ANY FIRST STAGE INTERMEDIATE COMPONENTS ***********
        If VERBOSE_OK Then
            If J_34 = 0 Then
                If ALLOW_EMPTY = 0 Then
                    If MsgBox(
                        "No Components Are Assigned To The First Stage Intermediate Piping - Ignore & Continue...",
                        vbYesNo + vbCritical + vbQuestion + vbDefaultButton2, "LantaNia Error...") = vbYes Then
                    Else
                        TB_TOP.SelectedIndex = TB_1ST
                        TB_BOTTOM1.SelectedIndex = TB_INT
                        COMP_INT1.Focus()

                        Calc_Fail_First = -99
                        GoTo CALC_EXIT
                    End If
                End If
            End If
        End If
        If Not J_34 = 0 Then
            '******************* CHECK ALL THE FIRST STAGE INTERMEDIATE COMPONENTS *******************************************************
            If D_34 <= 0 Or L_34 <= 0 Then
                MsgBox(
                    "Unacceptable First Stage Intermediate Components.", vbOKOnly + vbCritical,
                    "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_INT
                COMP_INT1.Focus()

                Calc_Fail_First = -1
                GoTo CALC_EXIT
            End If
        End If

        '********************* CHECK IF THERE ARE ANY FIRST STAGE STACK COMPONENTS ***********
        If VERBOSE_OK Then
            If J_56 = 0 Then
                If ALLOW_EMPTY = 0 Then
                    If MsgBox(
                        "No Components Are Assigned To The First Stage Stack Piping - Ignore & Continue...",
                        vbYesNo + vbCritical + vbQuestion + vbDefaultButton2, "LantaNia Error...") = vbYes Then
                    Else
                        TB_TOP.SelectedIndex = TB_1ST
                        TB_BOTTOM1.SelectedIndex = TB_STK
                        COMP_STK1.Focus()

                        Calc_Fail_First = -99
                        GoTo CALC_EXIT
                    End If
                End If
            End If
        End If

        If Not J_56 = 0 Then

            '******************* CHECK ALL THE FIRST STAGE STACK COMPONENTS **************************************************************
            If D_56 <= 0 Or L_56 <= 0 Then
                MsgBox(
                    "Unacceptable First Stage Stack Components.", vbOKOnly + vbCritical,
                    "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_1ST
                TB_BOTTOM1.SelectedIndex = TB_STK
                COMP_STK1.Focus()

                Calc_Fail_First = -1
                GoTo CALC_EXIT
            End If
        End If

        '******************* CHECK THE INTERMEDIATE EFFICIENCY VALUE ***************************
        If E_34 <= 0 Then
            MsgBox(
                "Unacceptable Intermediate Efficiency Value.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_INT
            DAT_EFF_INT1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE FIRST STAGE STACK EFFICIENCY VALUE **************
        If E_56 <= 0 Then
            MsgBox(
                "Unacceptable Stack Efficiency Value.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_STK
            DAT_EFF_STK1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '                         CHECK THE INPUTS AGAINST THE SPECIFIED VALUES

        '******************* CHECK THE MAXIMUM INLET PRESSURE PSIG VALUE *******************
        If PMAX < -PATM Then
            MsgBox(
                "Unacceptable Inlet Pressure Value.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_SUP
            DAT_MAXP_SUP1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE FIRST STAGE REGULATOR FACTOR VALUE **************
        If CG_F <= 0 Then
            MsgBox("Unacceptable Regulator Factor.", vbOKOnly + vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_WFACT_REG1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE DOWNSTREAM MINIMUM FLOW VALUE ********************
        If Q_3 < 0 Then
            MsgBox(
                "Unacceptable Minimum Downstream Flow Rate Value.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_OUT
            DAT_MINQ_DOWN.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE FIRST STAGE REGULATOR DOWNSTREAM MAOP VALUE ****************
        If DP_3 < 0 Then
            MsgBox(
                "Unacceptable Intermediate MAOP Value.", vbOKOnly + vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_COMP
            DAT_INT1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE FIRST STAGE RELIEF VALVE FACTOR  **************
        If DC_5 <= 0 Then
            MsgBox(
                "Unacceptable First Stage Relief Valve Factor.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_FACTOR_RLF1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE FIRST STAGE RELIEF VALVE SET PRESSURE PLUS PB VALUE  
        If P_5 < -PATM Then
            MsgBox(
                "Unacceptable First Stage Relief Valve Set Pressure Plus Minimum Build-Up Pressure Value.",
                vbOKOnly + vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_SETP_RLF1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE FIRST STAGE RELIEF VALVE SET PRESSURE PLUS PB VALUE  
        '******************* AGAINST THE STACK OUTLET PRESSURE (MUST BE >)
        If P_5 < P_STK_OUT Then
            MsgBox(
                "The First Stage Relief Valve Set Pressure Plus Minimum Build-Up Pressure Is Less Than The Stack Outlet Pressure Value.",
                vbOKOnly + vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_SETP_RLF1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '******************* CHECK THE FIRST STAGE RELIEF VALVE SET PRESSURE PLUS PB VALUE  
        '******************* AGAINST THE REGULATOR SET PRESSURE (MUST BE >)
        If P_5 < P_1 Then
            MsgBox(
                "First Stage Relief Valve Set Pressure Less Than Regulator Set Pressure.",
                vbOKOnly + vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_SETP_RLF1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '********************* CHECK THE FIRST STAGE RELF VALVE SET PRESSURE AGAINST THE INLET PRESSURE *********************
        If P_5 > PMAX Then
            MsgBox(
                "First Stage Relief Valve Set Pressure Plus Minimum Build-Up Pressure Is Greater Than The Inlet Pressure.",
                vbOKOnly + vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_RLF
            DAT_SETP_RLF1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '               CHECK THE FIRST STAGE REGULATOR SET PRESURE FOR A POSITIVE NUMBER ABOVE ATMOSPHERIC PRESSURE
        If P_1 < -PATM Then
            MsgBox(
                "Unacceptable First Stage Regulator Set Pressure.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_SETP_REG1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '********************* CHECK THE FIRST STAGE REG SET PRESS AGAINST THE INLET PRESS *********************
        If P_1 > PMAX Then
            MsgBox(
                "First Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.",
                vbOKOnly + vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            TB_BOTTOM1.SelectedIndex = TB_REG
            DAT_SETP_REG1.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '****************** CHECK IF AN ERROR OCCURS ON THE BASE GAS PROPERTIES   ************************************
        If Ck_GP_Values(GP, 1, 1, 0) = 0 Then
            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        '****************** CHECK IF THE ATMOSPHERIC PRESSURE IS POSITIVE *********************************
        If PATM < 0 Then
            MsgBox(
                "Unacceptable Atmospheric Pressure Value.", vbOKOnly + vbCritical,
                "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_1ST
            DAT_ELEV_SUP1.Focus()

            GoTo CALC_EXIT
        End If

        '  LOOP TO DETERMINE THE FAILURE FLOW RATE IN THE FIRST STAGE                                       *

        Dim LT As Short
        Dim J_11 As Short
        Dim DQ_2 As Double
        Dim DQ_3 As Double
        Dim Q_HI As Double
        Dim ZB As Single

        '****************** CHECK IF THE MINIMUM DOWNSTREAM FLOW VALUE EXCEEDS
        '                                       THE CAPACITY OF THE FIRST STAGE **********
        Q_HI = 9999999999.0
        If Q_3 > Q_HI Then
            MsgBox(
                "Unacceptable Downstream Flow Rate Value - Greater Than First Stage Capacity.",
                vbOKOnly + vbCritical, "LantaNia Error...")
            TB_TOP.SelectedIndex = TB_OUT
            DAT_MINQ_DOWN.Focus()

            Calc_Fail_First = -1
            GoTo CALC_EXIT
        End If

        ' LT counts search passes but never stops the loop; the search ends only through J_11.
        LT = 0
        ' The search starts just above Q_3 so that the relief stacks carry a small positive flow
        ' at the first point.
        DQ_2 = Q_3 + 0.1
        ' ZF and ZB are set to 1 so every run of the search starts from the same values.
        ZF = 1
        ZB = 1
        J_11 = 0
        ' The wait state set here is cleared on both the CALC_EXIT and CALC_ERROR paths.
        FNCT_APP.Set_App_Wait(True)
        Do
            LT = LT + 1
            ' Each pass tries 11 evenly spaced flows from DQ_2 to Q_HI. For example, Q_3 = 1000
            ' gives DQ_2 = 1000.1 and a first step of (9999999999 - 1000.1) / 10, about 999999900.
            DQ_3 = (Q_HI - DQ_2) / 10.0#
            For I = 0 To 10
                Q_IN = DQ_2 + I * DQ_3
                If Q_IN <= 0 Then
                Else
                    ' Flow above Q_3 is split equally among the NO_RLF parallel stacks. For
                    ' example, Q_IN = 1800 with Q_3 = 1000 and 2 stacks gives 400 per stack.
                    DQ_4 = (Q_IN - Q_3) / NO_RLF

                    If DQ_4 < 0 Then DQ_4 = 0
                    ' The walk runs upstream: from the stack outlet pressure and the per-stack
                    ' flow, Calc_Pipe in "P1" mode gives the stack inlet pressure P_6; with no
                    ' stack components P_6 takes P_STK_OUT.
                    If Not J_56 = 0 Then
                        Call Calc_Pipe(
                            EQ_56, "P1", D_56, L_56, E_56, R_56, DQ_4, P_6, P_STK_OUT, Z1, Z1, PB, TB,
                            TF, SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_6 = P_STK_OUT
                    End If

                    ' Calc_Relief receives the absolute stack inlet pressure and the per-stack
                    ' flow and returns the relief valve inlet pressure in P_RLV_IN.
                    err_no = Calc_Relief(
                        "P1", DC_3, DC_5, DQ_4, P_RLV_IN, P_6 + PATM, TF, PB, TB, PATM, SG, CPCV, ZF, ICNT,
                        P_5, VERBOSE, IGNORED)

                    ' Code -2367 from Calc_Relief is handled as a runtime error and returns -9;
                    ' other codes stay in err_no without stopping the search.
                    Select Case err_no
                        Case -2367
                            GoTo CALC_ERROR
                    End Select

                    Call Ck_Verbose(VERBOSE)

                    P_RLV_IN -= PATM '                 BACK TO A GAUGE VALUE FOR COMPARES

                    ' A pressure on the walk back that already exceeds the inlet pressure means
                    ' this flow is too large; J_11 = -1 ends the pass so the next pass can narrow
                    ' in below this flow.
                    If P_RLV_IN > PMAX Then
                        J_11 = -1
                        Exit For
                    End If

                    ' The pressure is carried back through the branch (per-stack flow), the header
                    ' (total relief flow DQ_4 * NO_RLF) and the main intermediate run (full Q_IN)
                    ' to give the regulator outlet P3. A missing branch or header passes the
                    ' pressure unchanged, and with no intermediate components P3 equals the relief
                    ' inlet pressure.
                    If Not J_34 = 0 Then
                        If Not L_BRN = 0 Then
                            Call Calc_Pipe(
                                EQ_34, "P1", D_BRN, L_BRN, E_34, R_34, DQ_4, P_HDR_OUT, P_RLV_IN, Z1, Z1, PB,
                                TB, TF, SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        Else
                            P_HDR_OUT = P_RLV_IN
                        End If
                        If Not L_HDR = 0 Then
                            Call Calc_Pipe(
                                EQ_34, "P1", D_HDR, L_HDR, E_34, R_34, DQ_4 * NO_RLF, P_INT_OUT, P_HDR_OUT, Z1, Z1, PB, TB,
                                TF, SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        Else
                            P_INT_OUT = P_HDR_OUT
                        End If
                        Call Calc_Pipe(
                            EQ_34, "P1", D_34, L_34, E_34, R_34, Q_IN, P3, P_INT_OUT, Z1, Z1, PB, TB,
                            TF, SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_HDR_OUT = P_RLV_IN
                        P_INT_OUT = P_HDR_OUT
                        P3 = P_INT_OUT
                    End If

                    If P3 > PMAX Then
                        J_11 = -1
                        Exit For
                    End If

                    '************************ CALCULATE THE REGULATOR OUTLET **************************************************************

                    If Calc_Reg(
                        "P1", DC_1, CG_F, Q_IN, P_REG_IN, P3 + PATM, PATM, PB, TB, SG, TF, CPCV, 1, ICNT,
                        2, 0) = 0 Then
                        MsgBox(
                            "Error Calculating First Stage Regulator Values.",
                            vbOKOnly + vbCritical, "LantaNia Error...")

                        Calc_Fail_First = -3
                        GoTo CALC_EXIT
                    End If

                    ' P_REG_IN is turned back to a gauge value before it is compared with PMAX.
                    P_REG_IN -= PATM

                    If P_REG_IN > PMAX Then
                        J_11 = -1
                        Exit For
                    End If

                    '************************* CALCULATE THE SUPPLY OUTLET *************************************************************
                    If Not J_12 = 0 Then
                        If Calc_Pipe(
                            EQ_12, "P1", D_12, L_12, E_12, R_12, Q_IN, P_SUP_IN, P_REG_IN, Z1, Z1, PB,
                            TB, TF, SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                            MsgBox(
                                "Error Calculating First Stage Supply Piping Values.",
                                vbOKOnly + vbCritical, "LantaNia Error...")

                            Calc_Fail_First = -4
                            GoTo CALC_EXIT
                        End If
                    Else
                        ' With no supply components, the supply piping has no pressure drop, so the
                        ' computed inlet pressure is the regulator inlet value.
                        P_SUP_IN = P_REG_IN
                    End If

                    ' The search has converged when the computed inlet pressure is within P_TOL of
                    ' PMAX; Q_IN is then the failure flow, and J_11 = 1 ends the search.
                    If Math.Abs(PMAX - P_SUP_IN) < P_TOL Then
                        J_11 = 1
                        Exit For
                    End If

                    ' A computed inlet pressure above the available inlet pressure means Q_IN
                    ' overshoots.
                    If P_SUP_IN > PMAX Then
                        J_11 = -1
                        Exit For
                    End If
                    ' On the final narrow pass (J_11 = 2), only the first flow point is evaluated,
                    ' unless an overshoot has already changed J_11 to -1.
                    If J_11 = 2 Then Exit For
                End If
            Next I
            ' Only an overshoot (-1) keeps the search going; 1 (converged), 2 (final pass) or 0 (a
            ' whole pass with no overshoot and no match) ends the loop.
            Select Case J_11
                Case Is < 0
                Case Else
                    Exit Do
            End Select
            ' The next pass spans from one step below the overshooting flow up to that flow; an
            ' overshoot at the first point, or a negative start, restarts from 0. For example, an
            ' overshoot at I = 3 with DQ_2 = 100 and DQ_3 = 50 (Q_IN = 250) gives DQ_2 = 200 and
            ' Q_HI = 250, so the next step is 5.
            DQ_2 = Q_IN - DQ_3
            If DQ_2 < 0 Then
                DQ_2 = 0
            Else
                If I = 0 Then
                    DQ_2 = 0
                End If
            End If
            ' Once the step falls below Q_TOL, Q_HI is pulled down to DQ_2, so the last pass has a
            ' zero step and takes DQ_2 as the answer unless that flow overshoots.
            If DQ_3 < Q_TOL Then
                J_11 = 2
                Q_HI = Q_IN - DQ_3
            Else
                J_11 = 0
                Q_HI = Q_IN
            End If
        Loop

        ' A J_11 of 0 here means a full pass found neither an overshoot nor a match, so no failure
        ' flow is reported and nothing is displayed.
        If J_11 = 0 Then
            Calc_Fail_First = -1
        Else
            ' A relief inlet pressure below the reset pressure P_2 means the valve cannot stay
            ' open. The valve is marked as popping, its inlet is set to P_5, and the branch,
            ' header and intermediate pressures are recomputed from that value using the last
            ' per-stack flow.
            If P_RLV_IN < P_2 Then
                P_RLV_IN = P_5
                POPPING = 1
                If Not J_34 = 0 Then
                    If Not L_BRN = 0 Then
                        Call Calc_Pipe(
                            EQ_34, "P1", D_BRN, L_BRN, E_34, R_34, DQ_4, P_HDR_OUT, P_RLV_IN, Z1, Z1, PB,
                            TB, TF, SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_HDR_OUT = P_RLV_IN
                    End If
                    If Not L_HDR = 0 Then
                        Call Calc_Pipe(
                            EQ_34, "P1", D_HDR, L_HDR, E_34, R_34, DQ_4 * NO_RLF, P_INT_OUT, P_HDR_OUT, Z1, Z1, PB, TB, TF,
                            SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_INT_OUT = P_HDR_OUT
                    End If
                    Call Calc_Pipe(
                        EQ_34, "P1", D_34, L_34, E_34, R_34, Q_IN, P3, P_INT_OUT, Z1, Z1, PB, TB, TF,
                        SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P_HDR_OUT = P_RLV_IN
                    P_INT_OUT = P_HDR_OUT
                    P3 = P_INT_OUT
                End If
            End If

            '           CALCULATE THE FIRST STAGE MAXIMUM POSSIBLE RELIEF CAPACITY (DQ_MAX)
            Call Calc_Max_RV(
                DP_3, PATM, DC_3, DC_5, P_5, DP_MIN, DQ_MAX, P_STK_OUT, TF, SG, CPCV, ZF, EQ_56, D_56,
                L_56, E_56, R_56, Z1)
            DQ_MAX = DQ_MAX * NO_RLF

            '                CALCULATE THE FIRST STAGE MAXIMUM POSSIBLE REGULATOR CAPACITY (DQ_REGMAX)
            Call Calc_Max_Reg(
                PMAX, P_2, PATM, DC_1, CG_F, DQ_REGMAX, TF, PB, TB, SG, MU, CPCV, ZF, EQ_12, D_12,
                L_12, E_12, R_12, Z1)

            '                 CALCULATE THE FIRST STAGE SUPPLY, INTERMEDIATE & STACK VELOCITIES          *

            VEL_LIMIT = Calc_Velocity_Limit(CPCV, TF, SG, 1, 0)
            VELUS = UNIT_LST_VELUS.Text
            VEL_FACT = Calc_Fact("VELUS", VELUS, 0)

            '                                          SUPPLY VELOCITY         
            If Not D_12 = 0 Then
                ' The supply velocity uses the regulator inlet pressure P_REG_IN, the pressure at
                ' the downstream end of the supply run.
                VEL_CALC1 = Calc_Velocity(
                    Q_IN, D_12, PB, P_REG_IN + PATM, TF, TB, ZF, ZB, 0)
            Else
                VEL_CALC1 = 0
            End If

            '                                INTERMEDIATE VELOCITY         
            If Not D_34 = 0 Then
                VEL_CALC2 = Calc_Velocity(
                    Q_IN, D_34, PB, P_INT_OUT + PATM, TF, TB, ZF, ZB, 0)
            Else
                VEL_CALC2 = 0
            End If

            '                         CALCULATE THE HEADER & BRANCH VELOCITIES AND FIND THE MAXIMUM VALUE

            If Not D_HDR = 0 Then
                VEL_CALC4 = Calc_Velocity(DQ_4 * NO_RLF, D_HDR, PB, P_HDR_OUT + PATM, TF, TB, ZF, ZB, 0)
            End If
            If VEL_CALC4 > VEL_CALC2 Then VEL_CALC2 = VEL_CALC4

            If Not D_BRN = 0 Then
                VEL_CALC4 = Calc_Velocity(DQ_4, D_BRN, PB, P_RLV_IN + PATM, TF, TB, ZF, ZB, 0)
            End If
            If VEL_CALC4 > VEL_CALC2 Then VEL_CALC2 = VEL_CALC4

            '                                             STACK VELOCITY         

            If Not D_56 = 0 Then
                ' The stack velocity uses the per-stack flow at the stack outlet pressure.
                VEL_CALC3 = Calc_Velocity(DQ_4, D_56, PB, P_STK_OUT + PATM, TF, TB, ZF, ZB, 0)
            Else
                VEL_CALC3 = 0
            End If

            ' The leading spaces separate the number from the unit in the labels that append these
            ' strings directly.
            PUS_0 = " " & PUS_0
            PUS_6 = " " & PUS_6
            VELUS = " " & VELUS

            '                        DISPLAY THE FIRST STAGE SUPPLY OUTPUT ON THE SCREEN      *
            DAT_INP_SUP1.Text = Format(PMAX / PFACT_0, DEC(10).FORMAT_STR) & PUS_0
            DAT_OUTP_SUP1.Text = Format(P_REG_IN / PFACT_0, DEC(10).FORMAT_STR) & PUS_0
            DAT_Q_SUP1.Text = Format(Q_IN / Q_FACT, DEC(6).FORMAT_STR) & " " & QUS
            DAT_MAXVEL_SUP1.ForeColor = Set_VB_Color(
                Set_Calc_Color(VEL_CALC1, VEL_LIMIT, 0))
            DAT_MAXVEL_SUP1.Text = Format(VEL_CALC1 / VEL_FACT, DEC(14).FORMAT_STR)

            '                         DISPLAY THE FIRST STAGE REGULATOR & INTERMEDIATE PRESSURES ON THE SCREEN*
            DAT_INP_REG1.Text = DAT_OUTP_SUP1.Text
            DAT_OUTP_REG1.Text = Format(P3 / PFACT_3, DEC(10).FORMAT_STR) & " " & PUS_3
            DAT_Q_REG1.Text = DAT_Q_SUP1.Text
            DAT_INP_INT1.Text = DAT_OUTP_REG1.Text
            DAT_OUTP_INT1.Text = Format(P_INT_OUT / PFACT_3, DEC(10).FORMAT_STR) & " " & PUS_3
            DAT_Q_INT1.Text = DAT_Q_SUP1.Text
            DAT_MAXVEL_INT1.ForeColor = Set_VB_Color(
                Set_Calc_Color(VEL_CALC2, VEL_LIMIT, 0))
            DAT_MAXVEL_INT1.Text = Format(VEL_CALC2 / VEL_FACT, DEC(14).FORMAT_STR) & VELUS

            '              DISPLAY THE FIRST STAGE RELIEF VALVE PRESSURE CONDITIONS ON THE SCREEN       *
            DAT_INP_RLF1.Text = Format(P_RLV_IN / PFACT_3, DEC(10).FORMAT_STR) & " " & PUS_3
            DAT_OUTP_RLF1.Text = Format(P_6 / PFACT_6, DEC(10).FORMAT_STR) & PUS_6
            DAT_Q_RLF1.Text = Format(DQ_4 / Q_FACT, DEC(6).FORMAT_STR) & " " & QUS

            '************************** DISPLAY THE RELIEF VALVE OPERATING STATUS ON THE SCREEN      *

            Dim STR As String

            If POPPING Then
                STR = "Popping - "
                STR &= "The Full Open Inlet Pressure To The Relief Valve Is Less Than The Set Pressure Minus The Reset Pressure."
                STR &= "The Valve Will Cycle Open And Closed."

            Else
                STR = "Continuously Open - "
                STR &= "The Full Open Inlet Pressure To The Relief Valve Is Greater Than The Set Pressure Minus The Reset Pressure."
                STR &= "The Valve Will Remain Open."

            End If
            ' This warns when the differential across the relief valve (its inlet pressure less
            ' the stack inlet pressure) is below DP_MIN; with DP_MIN at 0 the warning needs a
            ' negative differential.
            If P_RLV_IN - P_6 < DP_MIN Then
                STR &= " *** The Flowing Differential Across The Relief Valve Is Less Than The Specified Minimum - The Valve May Not Fully Open."
            End If
            DAT_OP_RLF1.Text = STR
            DAT_INP_STK1.Text = DAT_OUTP_RLF1.Text

            '                         DISPLAY THE FIRST STAGE OUTLET VENT PRESSURES ON THE SCREEN                   *
            DAT_OUTP_STK1.Text = Format(P_STK_OUT / PFACT_6, DEC(10).FORMAT_STR) & PUS_6
            DAT_Q_STK1.Text = DAT_Q_RLF1.Text
            DAT_MAXVEL_STK1.ForeColor = Set_VB_Color(
                Set_Calc_Color(VEL_CALC3, VEL_LIMIT, 0))
            DAT_MAXVEL_STK1.Text = Format(VEL_CALC3 / VEL_FACT, DEC(14).FORMAT_STR) & VELUS

            '                         DISPLAY THE FIRST STAGE REGULATOR CAPACITY ON THE SCREEN           *
            DAT_REG1.Text = Format(DQ_REGMAX / Q_FACT, DEC(6).FORMAT_STR) & " " & QUS

            '                         DISPLAY THE FIRST STAGE RELIEF VALVE CAPACITY ON THE SCREEN                      *
            DAT_RLFV1.ForeColor = Set_VB_Color(
                Set_Calc_Color(CSng(DQ_REGMAX), CSng(DQ_MAX), 0))
            DAT_RLFV1.Text = Format(DQ_MAX / Q_FACT, DEC(6).FORMAT_STR) & " " & QUS

            '                         DISPLAY THE UPSTREAM PRESSURES AT SUPPLY STAGE 1 ON THE SCREEN
            UP_P = CVal(DAT_UP_SUP1.Text)
            MAX_P = CVal(DAT_MAXP_SUP1.Text)
            DAT_UP1_MAXC.ForeColor = Set_VB_Color(
                Set_MAOP_Color(UP_P, MAX_P, 0, REGCODE))
            DAT_UP1_MAXC.Text = Format(MAX_P, DEC(10).FORMAT_STR) & PUS_0
            DAT_UP1_MAXA.Text = Format(CVal(DAT_UP_SUP1.Text), DEC(10).FORMAT_STR) & PUS_0
            DAT_UP1_MAOP.ForeColor = DAT_UP1_MAXC.ForeColor
            If UP_P > 0 Then
                DAT_UP1_MAOP.Text = Format(MAX_P / UP_P * 100, DEC(35).FORMAT_STR)
            Else
                ' A zero or negative upstream value would make the division meaningless, so a
                ' filler string is shown instead.
                DAT_UP1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If

            '                         DISPLAY THE INTERMEDIATE PRESSURES ON THE SCREEN
            UP_P = CVal(DAT_INT1.Text)
            MAX_P = P3 / PFACT_3
            DAT_INT1_MAXC.ForeColor = Set_VB_Color(
                Set_MAOP_Color(UP_P, MAX_P, 1, REGCODE))
            DAT_INT1_MAXC.Text = Format(MAX_P, DEC(10).FORMAT_STR) & PUS_0
            DAT_INT1_MAXA.Text = Format(UP_P, DEC(10).FORMAT_STR) & PUS_0
            DAT_INT1_MAOP.ForeColor = DAT_INT1_MAXC.ForeColor
            If UP_P > 0 Then
                DAT_INT1_MAOP.Text = Format(MAX_P / UP_P * 100, DEC(35).FORMAT_STR)
            Else
                DAT_INT1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If

            '                         DISPLAY THE UPSTREAM PRESSURES AT SUPPLY STAGE 2 ON THE SCREEN
            UP_P = CVal(DAT_UP_SUP2.Text)
            MAX_P = P_INT_OUT / PFACT_3
            DAT_UP2_MAXC.ForeColor = Set_VB_Color(
                Set_MAOP_Color(UP_P, MAX_P, 1, REGCODE))
            DAT_UP2_MAXC.Text = Format(MAX_P, DEC(10).FORMAT_STR) & PUS_0
            DAT_UP2_MAXA.Text = Format(UP_P, DEC(10).FORMAT_STR) & PUS_0
            DAT_UP2_MAOP.ForeColor = DAT_UP2_MAXC.ForeColor
            If UP_P > 0 Then
                DAT_UP2_MAOP.Text = Format(MAX_P / UP_P * 100, DEC(35).FORMAT_STR)
            Else
                DAT_UP2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If

            ' The mode decides what P3 returns to the caller: the regulator set pressure for
            ' DIRECT, the simulated regulator outlet for RESTRICT, and the intermediate outlet
            ' P_INT_OUT for STACK.
            Select Case Get_List_Itemdata(LST_MODE)
                '                         SET THE RETURNED PRESSURE FOR THE SELECTED MODE            *
                Case EN_MODE.DIRECT
                    P3 = P_1
                Case EN_MODE.RESTRICT
                Case EN_MODE.STACK
                    P3 = P_INT_OUT
            End Select

        End If

' This is the shared exit: it clears the wait state set before the search, and the return value is
' whatever the path above left.
CALC_EXIT:
        FNCT_APP.Set_App_Wait(False)
        On Error GoTo 0
        Exit Function

        '      ERROR PROCESSING ON THE FIRST STAGE SUPPLY & INTERMEDIATE REGULATOR CALCULATIONS *

CALC_ERROR:
        FNCT_APP.Set_App_Wait(False)
        MsgBox(
            "Calculation Error - Check Data Values & Dimensional Units.", vbOKOnly + vbCritical,
            "LantaNia Error...")

        Calc_Fail_First = -9

        Resume CALC_EXIT

    End Function

End Class
