Option Strict Off
Option Explicit On
Partial Friend Class CalcRegRlf2Cut
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Validates the two-stage regulator station entries, then searches for the highest total flow
    ''' at which the first regulator still holds its set pressure while the second regulator is
    ''' treated as failed open. Entries are read from the form and converted to base units in one
    ''' pass. The sizes, pressures and counts are then checked in tab order, and each rejection
    ''' shows a message, selects the offending tab and focuses the field. A stepped flow search runs
    ''' the piping chain backward from the relief stack exit to the first regulator outlet and
    ''' narrows the flow band until the pressures meet. The converged state is then written to the
    ''' result boxes with velocities, relief valve status and MAOP percentages. Return values are 0
    ''' for success or an unresolved search, -1 for rejected data, -99 when an empty-piping prompt
    ''' is declined, and -3 when a regulator calculation fails.
    ''' </summary>
    Private Function Calc_UpNorm_DnFail(ByRef ALLOW_EMPTY As Short) As Short
        'This Function Performs The Data Entry Validation & Then The Calculation
        'For A Normal First Stage Regulator And A Failed Second Stage Regulator
        Dim D_SUP1 As Single 'First Stage Supply Piping Diameter
        ' Status code returned through the regulator and relief routines; it is passed along but
        ' never tested here.
        Dim Stat_Code As Short 'Regulator/Relief Valve Error Status Id
        Dim L_SUP1 As Single 'First Stage Supply Piping Length
        Dim P_Reg1_In As Single 'First Stage Regulator Inlet Pressure
        Dim P_INT1_Out As Single 'First Stage Intermediate Piping Outlet Pressure
        Dim Q_RLF As Double 'Flow Rate Per Relief Valve
        Dim R_SUP1 As Single 'First Stage Supply Piping Roughness
        Dim D_SUP2 As Single, D_INT2 As Single, D_STK2 As Single 'Second Stage Piping Diameters
        Dim L_SUP2 As Single, L_INT2 As Single, L_STK2 As Single 'Second Stage Piping Lengths
        Dim P_Reg2_In As Single 'Second Stage Regulator Inlet Pressure
        Dim P_Reg2_Out As Single 'Second Stage Regulator Outlet Pressure
        Dim P_INT2_Out As Single 'Second Stage Intermediate Piping Outlet Pressure
        Dim P_RLF_Out As Single 'Relief Valve Outlet Pressure
        Dim R_SUP2 As Single, R_INT2 As Single, R_STK2 As Single 'Second Stage Piping Roughnesses
        Dim P_STK2_Exit As Single 'Second Stage Stack Outlet Pressure For Display
        Dim D_INT1 As Single, L_INT1 As Single, R_INT1 As Single 'First Stage Intermediate Piping Values
        Dim D_OUT As Single, L_OUT As Single, R_OUT As Single 'Outlet Piping Values
        Dim P_Down_Out As Single 'Downstream Outlet Pressure
        Dim Q_RLF_Max As Double 'Relief Valve Maximum Capacity
        Dim Pop_Flag As Short 'Relief Valve Popping Flag
        Dim P_RLF_In As Single 'Relief Valve Inlet Pressure
        Dim L_Hdr_INT2 As Single, D_Hdr_INT2 As Single 'Relief Header Piping Length & Diameter
        Dim L_Br_INT2 As Single, D_Br_INT2 As Single 'Relief Branch Piping Length & Diameter
        Dim P_Br_In As Single 'Relief Branch Piping Inlet Pressure
        Dim Vel_Tmp As Single 'Temporary Velocity Value
        Dim P_INT1_In As Single 'First Stage Intermediate Piping Inlet Pressure
        ' Any runtime error from here on jumps to L5, which reports a generic calculation error
        ' and still passes through the common exit at L3.
        On Error GoTo L5
        Dim P_Buildup As Single 'Relief Valve Build-Up Pressure
        Dim Iter_No As Short 'Flow Rate Iteration Loop Counter
        Dim MAOP_Val As Single, Calc_Val As Single 'MAOP & Calculated Pressure Values
        Dim RLF_Fact As Single 'Relief Valve Factor
        Dim Eqn_SUP1 As Short 'First Stage Supply Piping Equation
        Dim Step_No As Short 'Flow Rate Step Loop Counter
        Dim MAOP_INT2 As Single 'Second Stage Intermediate MAOP
        Dim P_STK1_Out As Single 'First Stage Stack Outlet Pressure
        Dim P_Supply As Single 'Maximum Supply Pressure
        Dim CF_Supply As Single 'Supply Pressure Conversion Factor
        Dim CF_Reg1 As Single 'First Stage Regulator Pressure Conversion Factor
        Dim CF_RLF_Prop As Single 'Relief Valve Property Pressure Conversion Factor
        Dim Units_Supply As String, Units_Reg1 As String, Units_RLF1 As String 'Pressure Units Text Values
        Dim Q_Step As Double 'Flow Rate Step
        Dim CF_Flow As Single 'Flow Rate Conversion Factor
        Dim Q_Low As Double 'Lower Flow Rate Limit
        Dim Q_Down As Double 'Minimum Downstream Flow Rate
        Dim Q_High As Double 'Upper Flow Rate Limit
        Dim Units_Flow As String 'Flow Units Text Value
        Dim Reg1_Idx As Short, Reg2_Idx As Short 'Regulator Size/Type Codes
        Dim Op_Text As String 'Relief Valve Operation Text
        Dim Units_Elev As String 'Elevation Units Text Value
        Dim Elev As Single 'Entered Elevation
        Dim CF_Eff As Single 'Efficiency Conversion Factor
        Dim Eff_SUP1 As Single 'First Stage Supply Efficiency
        Dim CF_Reg2 As Single 'Second Stage Regulator Pressure Conversion Factor
        Dim CF_RLF2 As Single 'Second Stage Relief Valve Pressure Conversion Factor
        Dim Units_Reg2 As String, Units_RLF2 As String 'Second Stage Pressure Units Text Values
        Dim Eff_INT2 As Single 'Second Stage Intermediate Efficiency
        Dim Eqn_INT2 As Short 'Second Stage Intermediate Piping Equation
        Dim Eff_STK As Single 'Stack Efficiency
        Dim Eqn_STK As Short 'Stack Piping Equation
        Dim Elev_Base As Single 'Converted Elevation
        Dim Temp_Abs As Single 'Absolute Temperature
        Dim P_Reg1_Out As Single 'First Stage Regulator Outlet Pressure
        Dim Reg1_Coef As Single 'First Stage Regulator Coefficient
        Dim Reg2_Coef As Single 'Second Stage Regulator Factor
        Dim P_Reg1_Set As Single 'First Stage Regulator Set Pressure
        Dim P_Reg2_Set As Single 'Second Stage Regulator Set Pressure
        Dim Eqn_INT1 As Short 'First Stage Intermediate Piping Equation
        Dim Eff_INT1 As Single 'First Stage Intermediate Efficiency
        Dim RLF_Count As Short 'Number Of Relief Valves
        Dim Iter_Stat As Short 'Iteration Status
        Dim Q_Trial As Double 'Test Flow Rate
        Dim RLF_Idx As Short 'Relief Valve Size/Type Code
        Dim P_RLF_Set As Single 'Relief Valve Set Pressure Plus Build-Up
        Dim P_STK2_Out As Single 'Second Stage Stack Outlet Pressure
        Dim P_RLF_Reset As Single 'Relief Valve Reseat Pressure
        Dim P_RLF_MinDP As Single 'Relief Valve Minimum Flowing Differential
        Dim ZB As Single 'Base Compressibility Factor
        Dim Vel_SUP1 As Single, Vel_INT1 As Single, Vel_STK1 As Single 'First Stage Velocities
        Dim Vel_SUP2 As Single, Vel_INT2 As Single, Vel_STK2 As Single 'Second Stage Velocities
        Dim Vel_Down As Single 'Downstream Velocity
        Dim Units_Vel As String 'Velocity Units Text Value
        Dim CF_Vel As Single 'Velocity Conversion Factor
        Dim Vel_Limit As Single 'Effective Velocity Limit
        Dim NoComps_SUP1 As Short, NoComps_INT1 As Short, NoComps_SUP2 As Short 'Component Counts
        Dim NoComps_INT2 As Short, NoComps_STK2 As Short, NoComps_OUTLET As Short 'Component Counts
        ' Starts at 0, so the success path and the path that ends the search without a result both
        ' return 0.
        Calc_UpNorm_DnFail = 0
        'Get The First Stage Supply Piping Equation & Components
        Eqn_SUP1 = Get_List_Itemdata(DAT_LST_EQN_SUP1)
        ' The item count decides later whether this pipe run is calculated or treated as a
        ' zero-loss pass-through.
        NoComps_SUP1 = COMP_SUP1.Items.Count
        ' Fills diameter, length and roughness from the component list; the four trailing zeros are
        ' used only for the second stage intermediate run, which also returns header and branch
        ' geometry.
        Get_Comp_Values(COMP_SUP1, Eqn_SUP1, D_SUP1, L_SUP1, R_SUP1, 0, 0, 0, 0)
        'Calculate The Efficiency Conversion Factor
        CF_Eff = Calc_Fact("EUS", UNIT_LST_EUS_SUP1.Text, 0)
        ' Every efficiency entry on the form is scaled by this single factor taken from the supply
        ' efficiency unit list.
        Eff_SUP1 = CVal(DAT_EFF_SUP1.Text) * CF_Eff
        'Get Flow Rate Unit & Conversion Factor
        Units_Flow = UNIT_LST_QUS.Text
        ' Flows are held in base units through the calculation and divided by this factor again
        ' only when written out.
        CF_Flow = Calc_Fact("QUS", Units_Flow, 0)
        'Get Pressure Unit & Conversion Factor
        Units_Supply = UNIT_LST_PUS_SUP1.Text
        ' Supply pressures are held in base units; output divides by the same factor so the user
        ' sees the entered unit again.
        CF_Supply = Calc_Fact("PUS", Units_Supply, 0)
        'Get Maximum Pressure
        P_Supply = CVal(DAT_MAXP_SUP1.Text) * CF_Supply
        'Get Elevation
        Elev = CVal(DAT_ELEV_SUP1.Text)
        ' Elevation text stays in its own unit here; Elev_Base is the converted value passed to
        ' the pipe and atmosphere routines.
        Units_Elev = UNIT_LST_ZUS_SUP1.Text
        Elev_Base = Elev * Calc_Fact("LUS", Units_Elev, 0)
        'Get Temperature
        Temp_Abs = Calc_T(UNIT_LST_TUS_SUP1.Text, "R", CVal(DAT_TEMP_SUP1.Text))
        'Validate Data Entries
        If Temp_Abs <= 0 Then
            ' The temperature is converted to Rankine, so a zero or negative result means the
            ' entry is at or below absolute zero.
            MsgBox("Unacceptable Average Temperature.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_SUP : DAT_TEMP_SUP1.Focus() : Calc_UpNorm_DnFail = -1
            GoTo L3
        End If
        'Get The First Stage Regulator
        Reg1_Idx = Find_Prop_IDX(1, DAT_LST_REG1.Text)
        ' Find_Prop_IDX returns 0 when the size/type text is not in regulator table 1, and the REG
        ' lookup just below needs a valid index.
        If Reg1_Idx = 0 Then
            MsgBox("Unacceptable Upstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_REG : DAT_LST_REG1.Focus() : Calc_UpNorm_DnFail = -1
            GoTo L3
        End If
        'Save The Regulator Coefficient
        Reg1_Coef = REG(Reg1_Idx).CG_C
        'Get Regulator Pressure Units
        Units_Reg1 = UNIT_LST_PUS_REG1.Text
        'Calculate Conversion Factor
        CF_Reg1 = Calc_Fact("PUS", Units_Reg1, 0)
        'Get The Regulator Set Pressure
        P_Reg1_Set = CVal(DAT_SETP_REG1.Text) * CF_Reg1
        ' Seeding the outlet with the set pressure lets the second stage set pressure check
        ' compare against it before any flow is calculated.
        P_Reg1_Out = P_Reg1_Set
        'Get The First Stage Intermediate Efficiency
        Eff_INT1 = CVal(DAT_EFF_INT1.Text) * CF_Eff
        'Get The First Stage Intermediate Piping Equation & Components
        Eqn_INT1 = Get_List_Itemdata(DAT_LST_EQN_INT1)
        NoComps_INT1 = COMP_INT1.Items.Count
        ' Intermediate runs use their own equation choice, which is also reused for the second
        ' stage supply piping below.
        Get_Comp_Values(COMP_INT1, Eqn_INT1, D_INT1, L_INT1, R_INT1, 0, 0, 0, 0)
        'Get The First Stage Relief Valve Pressure Unit
        Units_RLF1 = UNIT_LST_PUS_RLF1.Text
        'Get The First Stage Stack Outlet Pressure
        P_STK1_Out = CVal(DAT_QOUTP_STK1.Text)
        'Calculate The Atmospheric Pressure
        Select Case patm_method
            Case 11
                ' With method 11 the elevation entry is taken as the atmospheric pressure itself,
                ' scaled by the pressure factor for the text in the elevation unit list.
                PATM = Elev * Calc_Fact("PUS", Units_Elev, 0)
            Case Else
                ' Other methods derive atmospheric pressure from the converted elevation, given as
                ' both arguments.
                PATM = Calc_Patm(Elev_Base, Elev_Base, patm_method)
        End Select
        'Verify The Atmospheric Pressure
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_ELEV_SUP1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify User Has At Least Assigned Supply Components
        If NoComps_SUP1 = 0 Then
            ' A nonzero ALLOW_EMPTY skips this prompt, so an empty run is accepted silently and
            ' later passes pressure through unchanged.
            If ALLOW_EMPTY = 0 Then
                ' DefaultButton2 makes No the default, so pressing Enter cancels the calculation
                ' with -99 rather than continuing.
                If MsgBox("No Components Are Assigned To The First Stage Supply Piping - Ignore & Continue...", (MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_SUP : COMP_SUP1.Focus() : Calc_UpNorm_DnFail = -99 : GoTo L3
                End If
            End If
        End If
        'Verify Components & Efficiency
        If NoComps_SUP1 <> 0 Then
            ' These checks run only when components exist, because an empty list leaves the
            ' diameter and length at zero.
            If D_SUP1 <= 0 Or L_SUP1 <= 0 Then
                MsgBox("Unacceptable First Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_SUP : COMP_SUP1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
            End If
            If Eff_SUP1 <= 0 Then
                MsgBox("Unacceptable First Stage Supply Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_SUP : DAT_EFF_SUP1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
            End If
        End If
        'Verify User Has At Least Assigned Intermediate Components
        If NoComps_INT1 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The First Stage Intermediate Piping - Ignore & Continue...", (MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_INT : COMP_INT1.Focus() : Calc_UpNorm_DnFail = -99 : GoTo L3
                End If
            End If
        End If
        'Verify Components
        If NoComps_INT1 <> 0 Then
            If D_INT1 <= 0 Or L_INT1 <= 0 Then
                MsgBox("Unacceptable First Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_INT : COMP_INT1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
            End If
        End If
        'Verify Efficiency
        If Eff_INT1 <= 0 Then
            ' Efficiency is required even with no intermediate components, because the same value
            ' is used for the second stage supply piping.
            MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_INT : DAT_EFF_INT1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify Upstream Pressure Value
        If P_Supply < -PATM Then
            ' Pressures are gauge values, so the lowest acceptable entry is minus the atmospheric
            ' pressure, which is absolute zero.
            MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_SUP : DAT_MAXP_SUP1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify The Regulator Coefficient Value
        If Reg1_Coef <= 0 Then
            MsgBox("Unacceptable Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_REG : DAT_WFACT_REG1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify Regulator Set Pressure Value
        If P_Reg1_Set < -PATM Then
            MsgBox("Unacceptable First Stage Regulator Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_REG : DAT_SETP_REG1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify That The Set Pressure Value Is Not Greater Than The Inlet Pressure Value
        If P_Reg1_Set > P_Supply Then
            ' A regulator cannot deliver more than its inlet supplies, so a set pressure above the
            ' maximum supply pressure is rejected.
            MsgBox("First Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_REG : DAT_SETP_REG1.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Validate Gas Property Entries
        If Ck_GP_Values(GP, 1, 1, 0) = 0 Then Calc_UpNorm_DnFail = -1 : GoTo L3
        'Verify The Atmospheric Pressure
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_1ST : TB_BOTTOM1.SelectedIndex = TB_SUP : DAT_ELEV_SUP1.Focus() : GoTo L3
        End If
        'Get The Second Stage Supply Components
        NoComps_SUP2 = COMP_SUP2.Items.Count
        ' Second stage supply piping is read with the first stage intermediate equation, and it is
        ' later calculated with that equation and efficiency.
        Get_Comp_Values(COMP_SUP2, Eqn_INT1, D_SUP2, L_SUP2, R_SUP2, 0, 0, 0, 0)
        'Get The Second Stage Regulator
        Reg2_Idx = Find_Prop_IDX(1, DAT_LST_REG2.Text)
        If Reg2_Idx = 0 Then
            ' Relief and regulator errors for the second stage select tab 2 and its own lower tab
            ' strip, TB_BOTTOM2.
            MsgBox("Unacceptable Downstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_REG : DAT_LST_REG2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Save The Regulator Factor
        Reg2_Coef = REG(Reg2_Idx).CG_F
        'Get Regulator Pressure Units
        Units_Reg2 = UNIT_LST_PUS_REG2.Text
        'Calculate Conversion Factor
        CF_Reg2 = Calc_Fact("PUS", Units_Reg2, 0)
        'Get The Regulator Set Pressure
        P_Reg2_Set = CVal(DAT_SETP_REG2.Text) * CF_Reg2
        'Get The Number Of Relief Valves
        RLF_Count = CShort(CVal(DAT_LST_NO_RLF2.Text))
        'Get The Second Stage Intermediate Efficiency
        Eff_INT2 = CVal(DAT_EFF_INT2.Text) * CF_Eff
        'Get The Second Stage Intermediate Piping Equation & Components
        Eqn_INT2 = Get_List_Itemdata(DAT_LST_EQN_INT2)
        NoComps_INT2 = COMP_INT2.Items.Count
        ' Besides the main run totals, this call returns separate header and branch lengths and
        ' diameters, used to split the relief flow path.
        Get_Comp_Values(COMP_INT2, Eqn_INT2, D_INT2, L_INT2, R_INT2, L_Hdr_INT2, D_Hdr_INT2, L_Br_INT2, D_Br_INT2)
        'Get The Second Stage Intermediate MAOP
        MAOP_INT2 = CVal(DAT_INT2.Text) * CF_Reg2
        'Get The Second Stage Relief Valve
        RLF_Idx = Find_Prop_IDX(6, DAT_LST_RLF2.Text)
        If RLF_Idx = 0 Then
            ' Relief valves are looked up in property table 6; the RLF record gives the equation
            ' code, pressure unit, reseat and minimum differential values.
            MsgBox("Unacceptable Relief Valve Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_RLF : DAT_LST_RLF2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Get The Relief Valve Factor
        RLF_Fact = CVal(DAT_FACT_RLF2.Text)
        Select Case RLF(RLF_Idx).EQ
            Case 12, 13, 14, 19, 20 'Factor Is An Area
                ' For equation codes 12 to 14, 19 and 20 the entered factor is an area, so it takes
                ' an area unit conversion; other codes use it unscaled.
                RLF_Fact *= Calc_Fact("AUS", UNIT_LST_AUS_RLF2.Text, 0)
        End Select
        Units_RLF2 = UNIT_LST_PUS_RLF2.Text
        CF_RLF2 = Calc_Fact("PUS", Units_RLF2, 0)
        'Get The Relief Valve Set Pressure
        P_RLF_Set = CVal(DAT_SETP_RLF2.Text) * CF_RLF2
        'Get The Relief Valve Property Pressure Factor
        CF_RLF_Prop = Calc_Fact("PUS", RLF(RLF_Idx).PUS, 0)
        'Get The Reseat Pressure Value
        P_RLF_Reset = RLF(RLF_Idx).DP_RESET * CF_RLF_Prop
        'Calculate The Relief Valve Reseat Pressure
        P_RLF_Reset = P_RLF_Set - P_RLF_Reset
        'Get The Minimum Flowing Differential
        P_RLF_MinDP = 0
        ' When preference 11 is nonzero the minimum flowing differential stays 0, so the
        ' under-differential warning can never appear.
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then P_RLF_MinDP = RLF(RLF_Idx).DP_MIN * CF_RLF_Prop
        'Get The Relief Valve Build-Up Pressure Value
        P_Buildup = CVal(DAT_BUILD_RLF2.Text) * CF_RLF2
        ' From here P_RLF_Set is set pressure plus build-up; with set 10 and build-up 1 it is 11,
        ' which is used when the valve pops.
        P_RLF_Set += P_Buildup
        'Get The Stack Efficiency
        Eff_STK = CVal(DAT_EFF_STK1.Text) * CF_Eff
        'Get The Stack Piping Equation & Components
        Eqn_STK = Get_List_Itemdata(DAT_LST_EQN_STK1)
        NoComps_STK2 = COMP_STK2.Items.Count
        Get_Comp_Values(COMP_STK2, Eqn_STK, D_STK2, L_STK2, R_STK2, 0, 0, 0, 0)
        'Get The Stack Outlet Pressure
        P_STK2_Out = CVal(DAT_QOUTP_STK2.Text) * CF_RLF2
        'Get The Outlet Piping Components
        NoComps_OUTLET = COMP_OUTLET.Items.Count
        ' Outlet piping is calculated with the second stage intermediate equation and efficiency,
        ' so it has no equation choice of its own.
        Get_Comp_Values(COMP_OUTLET, Eqn_INT2, D_OUT, L_OUT, R_OUT, 0, 0, 0, 0)
        'Get The Minimum Downstream Flow Rate
        Q_Down = CVal(DAT_MINQ_DOWN.Text) * CF_Flow
        'Verify Stack Outlet Pressure
        If P_STK2_Out < -PATM Then
            MsgBox("Unacceptable Second Stage Stack Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_STK : DAT_QOUTP_STK2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify Number Of Reliefs
        If RLF_Count <= 0 Then
            ' The relief count divides the flow per valve in the search, so zero or a negative
            ' count is rejected before that division.
            MsgBox("Unacceptable Second Stage Relief Valve Count.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_RLF : DAT_LST_NO_RLF2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify User Has At Least Assigned Second Stage Supply Components
        If NoComps_SUP2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Supply Piping - Ignore & Continue...", (MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_SUP : COMP_SUP2.Focus() : Calc_UpNorm_DnFail = -99 : GoTo L3
                End If
            End If
        End If
        If NoComps_SUP2 <> 0 Then
            If D_SUP2 <= 0 Or L_SUP2 <= 0 Then
                MsgBox("Unacceptable Second Stage Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_SUP : COMP_SUP2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
            End If
        End If
        'Verify User Has At Least Assigned Second Stage Intermediate Components
        If NoComps_INT2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Intermediate Piping - Ignore & Continue...", (MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_INT : COMP_INT2.Focus() : Calc_UpNorm_DnFail = -99 : GoTo L3
                End If
            End If
        End If
        If NoComps_INT2 <> 0 Then
            If D_INT2 <= 0 Or L_INT2 <= 0 Then
                MsgBox("Unacceptable Second Stage Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_INT : COMP_INT2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
            End If
        End If
        'Verify Efficiency
        If Eff_INT2 <= 0 Then
            MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_INT : DAT_EFF_INT2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify User Has At Least Assigned Second Stage Stack Components
        If NoComps_STK2 = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Second Stage Stack Piping - Ignore & Continue...", (MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_STK : COMP_STK2.Focus() : Calc_UpNorm_DnFail = -99 : GoTo L3
                End If
            End If
        End If
        If NoComps_STK2 <> 0 Then
            If D_STK2 <= 0 Or L_STK2 <= 0 Then
                MsgBox("Unacceptable Second Stage Stack Components.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_STK : COMP_STK2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
            End If
        End If
        'Verify User Has At Least Assigned Outlet Components
        If NoComps_OUTLET = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", (MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2), "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_OUT : COMP_OUTLET.Focus() : Calc_UpNorm_DnFail = -99 : GoTo L3
                End If
            End If
        End If
        If NoComps_OUTLET <> 0 Then
            If D_OUT <= 0 Or L_OUT <= 0 Then
                MsgBox("Unacceptable Outlet Components.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_OUT : COMP_OUTLET.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
            End If
        End If
        'Verify The Second Stage Regulator Factor
        If Reg2_Coef <= 0 Then
            MsgBox("Unacceptable Second Stage Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_REG : DAT_LST_REG2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify The Relief Valve Set Pressure Plus Build-Up Pressure
        If P_RLF_Set < -PATM Then
            MsgBox("Unacceptable Second Stage Relief Valve Set Pressure Plus Minimum Build-Up Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_RLF : DAT_SETP_RLF2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify The Second Stage Set Pressure Is Not Greater Than The Inlet Pressure
        If P_Reg2_Set > P_Reg1_Out Then
            MsgBox("Second Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_2ND : TB_BOTTOM2.SelectedIndex = TB_REG : DAT_SETP_REG2.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Verify The Downstream Flow Value
        If Q_Down < 0 Then
            MsgBox("Unacceptable Minimum Downstream Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...") : TB_TOP.SelectedIndex = TB_OUT : DAT_MINQ_DOWN.Focus() : Calc_UpNorm_DnFail = -1 : GoTo L3
        End If
        'Set The Upper Flow Rate Limit
        Q_High = 9999999999.0#
        'Reset The Iteration Loop Counter
        Iter_No = 0
        'Set The Lower Flow Rate Limit To The Minimum Downstream Flow Rate
        Q_Low = Q_Down
        'Set The Starting Compressibility Value
        ZF = 1.0#
        ' ZB stays 1 for every velocity call, and ZF starts at 1 before the pipe routines
        ' receive it by reference.
        ZB = 1.0#
        Iter_Stat = 0
        'Enable The Wait Cursor
        Set_App_Wait(-1)
        ' Each pass tries eleven evenly spaced flows from Q_Low to Q_High; the first invalid trial
        ' sets the next band between it and the trial before it.
        Do
            'Increment The Flow Rate Iteration Loop Counter
            Iter_No += 1
            'Get The Flow Rate Step
            Q_Step = (Q_High - Q_Low) / 10
            For Step_No = 0 To 10
                'Calculate The Test Flow Rate
                Q_Trial = Q_Low + Step_No * Q_Step
                ' A zero trial flow is skipped, which happens at step 0 whenever Q_Low is 0.
                If Q_Trial > 0 Then
                    'Get The Flow Rate Per Relief Valve
                    Q_RLF = (Q_Trial - Q_Down) / RLF_Count
                    If Q_RLF < 0 Then Q_RLF = 0
                    'Get The First Stage Regulator Inlet Pressure
                    If NoComps_SUP1 <> 0 Then
                        ' Pipe calls name the unknown pressure: P2 solves the outlet from the
                        ' inlet, and P1 solves the inlet from the outlet, with both in the
                        ' argument order inlet then outlet.
                        Calc_Pipe(Eqn_SUP1, "P2", D_SUP1, L_SUP1, Eff_SUP1, R_SUP1, Q_Trial, P_Supply, P_Reg1_In, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_Reg1_In = P_Supply
                    End If
                    ' If the supply piping alone drops below the stack exit pressure, no relief
                    ' flow path can work at this flow, so the trial is marked too high.
                    If P_Reg1_In < P_STK2_Out Then Iter_Stat = -1 : Exit For
                    'Get The First Stage Regulator Outlet Pressure
                    If Calc_Reg("P2", Reg1_Idx, Reg1_Coef, Q_Trial, P_Reg1_In + PATM, P_Reg1_Out, PATM, pb, tb, sg, Temp_Abs, cpcv, 1, Stat_Code, 0, 0) = 0 Then
                        MsgBox("Error Calculating First Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...") : Calc_UpNorm_DnFail = -3 : GoTo L3
                    End If
                    P_Reg1_Out -= PATM 'Convert Back To Gage Pressures
                    'Verify The Regulator Outlet Pressure
                    If P_Reg1_Out < P_STK2_Out Then Iter_Stat = -1 : Exit For
                    ' A regulator outlet below set means the first stage can no longer hold set
                    ' pressure at this flow, which is the upper limit being searched for.
                    If P_Reg1_Out < P_Reg1_Set Then Iter_Stat = -1 : Exit For
                    ' Above set, the outlet is clamped to set because a normal regulator delivers
                    ' no more than its setting.
                    If P_Reg1_Out > P_Reg1_Set Then P_Reg1_Out = P_Reg1_Set
                    'Get The Relief Valve Outlet Pressure
                    P_STK2_Exit = P_STK2_Out
                    If NoComps_STK2 <> 0 Then
                        Calc_Pipe(Eqn_STK, "P1", D_STK2, L_STK2, Eff_STK, R_STK2, Q_RLF, P_RLF_Out, P_STK2_Out, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_RLF_Out = P_STK2_Out
                    End If
                    ' From here each backward step computes the pressure needed further upstream;
                    ' exceeding the first stage outlet means this flow cannot be carried.
                    If P_RLF_Out > P_Reg1_Out Then Iter_Stat = -1 : Exit For
                    'Get The Relief Valve Inlet Pressure
                    err_no = Calc_Relief("P1", RLF_Idx, RLF_Fact, Q_RLF, P_RLF_In, P_RLF_Out + PATM, Temp_Abs, pb, tb, PATM, sg, cpcv, ZF, Stat_Code, P_RLF_Set, verbose, ignored)
                    ' Code -2367 from the relief routine is handled like a runtime error, through
                    ' the L5 handler.
                    If err_no = -2367 Then Throw New System.InvalidOperationException()
                    Ck_Verbose(verbose)
                    P_RLF_In -= PATM 'Convert Back To Gage Pressures
                    ' Relief inlet is the pressure the failed-open second stage must deliver to
                    ' pass the relief flow through the valve.
                    If P_RLF_In > P_Reg1_Out Then Iter_Stat = -1 : Exit For
                    'Get The Second Stage Regulator Outlet Pressure
                    If NoComps_INT2 <> 0 Then
                        If L_Br_INT2 <> 0 Then
                            ' The branch carries one valve's flow back from the relief inlet; a
                            ' zero branch length passes the pressure through unchanged.
                            Calc_Pipe(Eqn_INT2, "P1", D_Br_INT2, L_Br_INT2, Eff_INT2, R_INT2, Q_RLF, P_Br_In, P_RLF_In, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        Else
                            P_Br_In = P_RLF_In
                        End If
                        If L_Hdr_INT2 <> 0 Then
                            ' The header carries all relief valves' flow, which excludes the
                            ' downstream demand.
                            Calc_Pipe(Eqn_INT2, "P1", D_Hdr_INT2, L_Hdr_INT2, Eff_INT2, R_INT2, Q_RLF * RLF_Count, P_INT2_Out, P_Br_In, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        Else
                            P_INT2_Out = P_Br_In
                        End If
                        ' The main intermediate run carries the full trial flow, relief plus
                        ' downstream, from the second regulator outlet.
                        Calc_Pipe(Eqn_INT2, "P1", D_INT2, L_INT2, Eff_INT2, R_INT2, Q_Trial, P_Reg2_Out, P_INT2_Out, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_Br_In = P_RLF_In
                        P_INT2_Out = P_Br_In
                        P_Reg2_Out = P_INT2_Out
                    End If 'NoComps_INT2<>0
                    If P_Reg2_Out > P_Reg1_Out Then Iter_Stat = -1 : Exit For
                    'Get The Second Stage Regulator Inlet Pressure
                    If Calc_Reg("P1", Reg2_Idx, Reg2_Coef, Q_Trial, P_Reg2_In, P_Reg2_Out + PATM, PATM, pb, tb, sg, Temp_Abs, cpcv, 1, Stat_Code, 0, 0) = 0 Then
                        MsgBox("Error Calculating Second Stage Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...") : Calc_UpNorm_DnFail = -3 : GoTo L3
                    End If
                    P_Reg2_In -= PATM 'Convert Back To Gage Pressures
                    If P_Reg2_In > P_Reg1_Out Then Iter_Stat = -1 : Exit For
                    'Get The Second Stage Supply Piping Inlet Pressure
                    If NoComps_SUP2 <> 0 Then
                        ' Second stage supply piping reuses the first stage intermediate equation
                        ' and efficiency.
                        Calc_Pipe(Eqn_INT1, "P1", D_SUP2, L_SUP2, Eff_INT1, R_SUP2, Q_Trial, P_INT1_Out, P_Reg2_In, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_INT1_Out = P_Reg2_In
                    End If 'NoComps_SUP2<>0
                    If P_INT1_Out > P_Reg1_Out Then Iter_Stat = -1 : Exit For
                    'Get The First Stage Intermediate Piping Inlet Pressure
                    If NoComps_INT1 <> 0 Then
                        Calc_Pipe(Eqn_INT1, "P1", D_INT1, L_INT1, Eff_INT1, R_INT1, Q_Trial, P_INT1_In, P_INT1_Out, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P_INT1_In = P_INT1_Out
                    End If 'NoComps_INT1<>0
                    'Check For Convergence With The First Stage Regulator Outlet Pressure
                    If Math.Abs(P_Reg1_Out - P_INT1_In) < P_TOL Then Iter_Stat = 1 : Exit For
                    If P_INT1_In > P_Reg1_Out Then Iter_Stat = -1 : Exit For
                    ' Status 2 is set after a band collapses below Q_TOL; the first valid trial of
                    ' the next pass is then accepted as the answer.
                    If Iter_Stat = 2 Then Exit For
                End If
            Next Step_No
            Select Case Iter_Stat
                Case 1, 2 'Converged Or Flow Step Below Tolerance
                    Exit Do
                Case Is < 0 'Invalid
                    ' The previous trial, one step below the failure, becomes the new lower bound;
                    ' for example with Q_Low 0 and step 100, a failure at 300 gives a band of 200
                    ' to 300.
                    Q_Low = Q_Trial - Q_Step
                    If Q_Low < 0 Then
                        Q_Low = 0
                    ElseIf Step_No = 0 Then
                        ' A failure at step 0 means even the lower bound failed, so the search
                        ' restarts from zero flow.
                        Q_Low = 0
                    End If
                    If Q_Step < Q_TOL Then
                        Iter_Stat = 2
                        ' Setting the upper bound to the last valid flow makes the next band zero
                        ' wide, so every trial in the next pass repeats that flow.
                        Q_High = Q_Trial - Q_Step
                    Else
                        Iter_Stat = 0
                        Q_High = Q_Trial
                    End If
                Case Else
                    ' Status 0 after a full sweep means no trial failed or converged, so the loop
                    ' ends without a result.
                    Exit Do
            End Select
        Loop
        ' An unresolved search skips all output and returns 0 with the result fields unchanged.
        If Iter_Stat = 0 Then GoTo L3
        'Check Whether The Relief Valve Pops
        If P_RLF_In < P_RLF_Reset Then
            P_RLF_In = P_RLF_Set
            Pop_Flag = 1
            If NoComps_INT2 <> 0 Then
                If L_Br_INT2 <> 0 Then
                    Calc_Pipe(Eqn_INT2, "P1", D_Br_INT2, L_Br_INT2, Eff_INT2, R_INT2, Q_RLF, P_Br_In, P_RLF_In, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P_Br_In = P_RLF_In
                End If
                If L_Hdr_INT2 <> 0 Then
                    Calc_Pipe(Eqn_INT2, "P1", D_Hdr_INT2, L_Hdr_INT2, Eff_INT2, R_INT2, Q_RLF * RLF_Count, P_INT2_Out, P_Br_In, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P_INT2_Out = P_Br_In
                End If
                ' After popping, the main intermediate run is recalculated for the relief flow
                ' plus the minimum downstream flow, giving the second regulator outlet at the
                ' popping point.
                Calc_Pipe(Eqn_INT2, "P1", D_INT2, L_INT2, Eff_INT2, R_INT2, Q_RLF * RLF_Count + Q_Down, P_Reg2_Out, P_INT2_Out, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
            Else
                P_Br_In = P_RLF_In
                P_INT2_Out = P_Br_In
                P_Reg2_Out = P_INT2_Out
            End If 'NoComps_INT2<>0
        End If
        'Get The Relief Valve Maximum Capacity
        Calc_Max_RV(MAOP_INT2, PATM, RLF_Idx, RLF_Fact, P_RLF_Set, P_RLF_MinDP, Q_RLF_Max, P_STK2_Out, Temp_Abs, sg, cpcv, ZF, Eqn_STK, D_STK2, L_STK2, Eff_STK, R_STK2, Elev_Base)
        'Get The Downstream Outlet Pressure
        If NoComps_OUTLET <> 0 Then
            ' Downstream outlet pressure is found forward from the intermediate outlet at the
            ' minimum downstream flow only, since relief flow leaves before this piping.
            Calc_Pipe(Eqn_INT2, "P2", D_OUT, L_OUT, Eff_INT2, R_OUT, Q_Down, P_INT2_Out, P_Down_Out, Elev_Base, Elev_Base, pb, tb, Temp_Abs, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
        Else
            P_Down_Out = P_INT2_Out
        End If
        'Get The Effective Velocity Limit
        Vel_Limit = Calc_Velocity_Limit(cpcv, Temp_Abs, sg, 0, 0)
        'Get The Conversion Factor
        Units_Vel = UNIT_LST_VELUS.Text
        CF_Vel = Calc_Fact("VELUS", Units_Vel, 0)
        'Get The Velocity Values
        If D_SUP1 <> 0 Then
            ' Each velocity uses the absolute pressure at the noted point and the flow through
            ' that run; runs with no diameter show zero.
            Vel_SUP1 = Calc_Velocity(Q_Trial, D_SUP1, pb, P_Reg1_In + PATM, Temp_Abs, tb, ZF, ZB, 0)
        Else
            Vel_SUP1 = 0
        End If
        If D_INT1 <> 0 Then
            Vel_INT1 = Calc_Velocity(Q_Trial, D_INT1, pb, P_INT1_Out + PATM, Temp_Abs, tb, ZF, ZB, 0)
        Else
            Vel_INT1 = 0
        End If
        ' The first stage relief stays closed in this case, so its stack velocity is zero.
        Vel_STK1 = 0
        If D_SUP2 <> 0 Then Vel_SUP2 = Calc_Velocity(Q_Trial, D_SUP2, pb, P_Reg2_In + PATM, Temp_Abs, tb, ZF, ZB, 0) Else Vel_SUP2 = 0
        If D_INT2 <> 0 Then Vel_INT2 = Calc_Velocity(Q_Trial, D_INT2, pb, P_INT2_Out + PATM, Temp_Abs, tb, ZF, ZB, 0) Else Vel_INT2 = 0
        ' Header and branch velocities are folded into the intermediate velocity, so the displayed
        ' value is the highest of the three.
        If D_Hdr_INT2 <> 0 Then Vel_Tmp = Calc_Velocity(Q_RLF * RLF_Count, D_Hdr_INT2, pb, P_Br_In + PATM, Temp_Abs, tb, ZF, ZB, 0)
        If Vel_Tmp > Vel_INT2 Then Vel_INT2 = Vel_Tmp
        If D_Br_INT2 <> 0 Then Vel_Tmp = Calc_Velocity(Q_RLF, D_Br_INT2, pb, P_RLF_In + PATM, Temp_Abs, tb, ZF, ZB, 0)
        If Vel_Tmp > Vel_INT2 Then Vel_INT2 = Vel_Tmp
        If D_STK2 <> 0 Then Vel_STK2 = Calc_Velocity(Q_RLF, D_STK2, pb, P_STK2_Out + PATM, Temp_Abs, tb, ZF, ZB, 0) Else Vel_STK2 = 0
        'Calculate The Downstream Outlet Velocity Value
        If D_OUT <> 0 Then Vel_Down = Calc_Velocity(Q_Down, D_OUT, pb, P_Down_Out + PATM, Temp_Abs, tb, ZF, ZB, 0) Else Vel_Down = 0
        'Prefix The Units Text Values
        Units_Flow = " " & Units_Flow
        Units_Supply = " " & Units_Supply
        Units_Reg1 = " " & Units_Reg1
        Units_RLF1 = " " & Units_RLF1
        Units_Vel = " " & Units_Vel
        'Write The First Stage Values To The Text Boxes
        DAT_INP_SUP1.Text = Format(P_Supply / CF_Supply, DEC(10).FORMAT_STR) & Units_Supply
        DAT_OUTP_SUP1.Text = Format(P_Reg1_In / CF_Supply, DEC(10).FORMAT_STR) & Units_Supply
        DAT_Q_SUP1.Text = Format(Q_Trial / CF_Flow, DEC(6).FORMAT_STR) & Units_Flow
        DAT_MAXVEL_SUP1.ForeColor = Set_VB_Color(Set_Calc_Color(Vel_SUP1, Vel_Limit, 0))
        DAT_MAXVEL_SUP1.Text = Format(Vel_SUP1 / CF_Vel, DEC(14).FORMAT_STR)
        DAT_INP_REG1.Text = DAT_OUTP_SUP1.Text
        DAT_OUTP_REG1.Text = Format(P_Reg1_Out / CF_Reg1, DEC(10).FORMAT_STR) & Units_Reg1
        DAT_Q_REG1.Text = DAT_Q_SUP1.Text
        DAT_INP_INT1.Text = DAT_OUTP_REG1.Text
        DAT_OUTP_INT1.Text = Format(P_INT1_Out / CF_Reg1, DEC(10).FORMAT_STR) & Units_Reg1
        DAT_Q_INT1.Text = DAT_Q_SUP1.Text
        DAT_MAXVEL_INT1.ForeColor = Set_VB_Color(Set_Calc_Color(Vel_INT1, Vel_Limit, 0))
        DAT_MAXVEL_INT1.Text = Format(Vel_INT1 / CF_Vel, DEC(14).FORMAT_STR) & Units_Vel
        DAT_INP_RLF1.Text = DAT_OUTP_INT1.Text
        ' First stage relief outlet shows the entered stack outlet text value directly, with zero
        ' flow and a closed status.
        DAT_OUTP_RLF1.Text = Format(P_STK1_Out, DEC(10).FORMAT_STR) & Units_RLF1
        DAT_Q_RLF1.Text = Format(0, DEC(6).FORMAT_STR) & Units_Flow
        Op_Text = "Continuously Closed - "
        Op_Text &= "Normal Operating Conditions. The Valve Will Remain Closed."
        DAT_OP_RLF1.Text = Op_Text
        DAT_INP_STK1.Text = DAT_OUTP_RLF1.Text
        DAT_OUTP_STK1.Text = DAT_INP_STK1.Text
        DAT_Q_STK1.Text = DAT_Q_RLF1.Text
        DAT_MAXVEL_STK1.ForeColor = Set_VB_Color(Set_Calc_Color(Vel_STK1, Vel_Limit, 0))
        DAT_MAXVEL_STK1.Text = Format(Vel_STK1 / CF_Vel, DEC(14).FORMAT_STR) & Units_Vel
        ' Total station flow is colored against the relief capacity.
        DAT_RLFV1.ForeColor = Set_VB_Color(Set_Calc_Color(Q_Trial, Q_RLF_Max, 0))
        DAT_REG1.Text = Format(Q_Trial / CF_Flow, DEC(6).FORMAT_STR) & Units_Flow
        DAT_RLFV1.Text = Format(Q_RLF_Max / CF_Flow, DEC(6).FORMAT_STR) & Units_Flow
        MAOP_Val = CVal(DAT_UP_SUP1.Text)
        Calc_Val = CVal(DAT_MAXP_SUP1.Text)
        'Print The Calculated MAOP Value Text In The Specified Color To The Specified Field
        DAT_UP1_MAXC.ForeColor = Set_VB_Color(Set_MAOP_Color(MAOP_Val, Calc_Val, 0, REGCODE))
        DAT_UP1_MAXC.Text = Format(Calc_Val, DEC(10).FORMAT_STR) & Units_Supply
        DAT_UP1_MAXA.Text = Format(CVal(DAT_UP_SUP1.Text), DEC(10).FORMAT_STR) & Units_Supply
        DAT_UP1_MAOP.ForeColor = DAT_UP1_MAXC.ForeColor
        If MAOP_Val > 0 Then
            ' Percent of MAOP is calculated over allowed; for example 45 over 60 gives 75.
            DAT_UP1_MAOP.Text = Format(Calc_Val / MAOP_Val * 100, DEC(35).FORMAT_STR)
        Else
            ' A zero or negative MAOP would divide by zero, so the percentage field is filled with
            ' a placeholder instead.
            DAT_UP1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
        MAOP_Val = CVal(DAT_INT1.Text)
        ' This value is read back from the intermediate inlet text just written, which is the
        ' first stage regulator outlet in its display unit.
        Calc_Val = CVal(DAT_INP_INT1.Text)
        'Print The Calculated MAOP Value Text In The Specified Color To The Specified Field
        DAT_INT1_MAXC.ForeColor = Set_VB_Color(Set_MAOP_Color(MAOP_Val, Calc_Val, 0, REGCODE))
        DAT_INT1_MAXC.Text = Format(Calc_Val, DEC(10).FORMAT_STR) & Units_Reg1
        DAT_INT1_MAXA.ForeColor = DAT_INT1_MAXC.ForeColor
        DAT_INT1_MAXA.Text = Format(CVal(DAT_INT1.Text), DEC(10).FORMAT_STR) & Units_Reg1
        DAT_INT1_MAOP.ForeColor = DAT_INT1_MAXA.ForeColor
        If MAOP_Val > 0 Then
            DAT_INT1_MAOP.Text = Format(Calc_Val / MAOP_Val * 100, DEC(35).FORMAT_STR)
        Else
            DAT_INT1_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
        Units_Reg2 = " " & Units_Reg2
        Units_RLF2 = " " & Units_RLF2
        'Get The Effective Velocity Limit
        Vel_Limit = Calc_Velocity_Limit(cpcv, Temp_Abs, sg, 1, 0)
        'Write The Second Stage Values To The Text Boxes
        DAT_INP_SUP2.Text = DAT_OUTP_INT1.Text
        DAT_OUTP_SUP2.Text = Format(P_Reg2_In / CF_Reg1, DEC(10).FORMAT_STR) & Units_Reg1
        DAT_Q_SUP2.Text = DAT_Q_SUP1.Text
        DAT_MAXVEL_SUP2.ForeColor = Set_VB_Color(Set_Calc_Color(Vel_SUP2, Vel_Limit, 0))
        DAT_MAXVEL_SUP2.Text = Format(Vel_SUP2 / CF_Vel, DEC(14).FORMAT_STR) & Units_Vel
        DAT_INP_REG2.Text = DAT_OUTP_SUP2.Text
        DAT_OUTP_REG2.Text = Format(P_Reg2_Out / CF_Reg2, DEC(10).FORMAT_STR) & Units_Reg2
        DAT_Q_REG2.Text = DAT_Q_SUP2.Text
        DAT_INP_INT2.Text = DAT_OUTP_REG2.Text
        DAT_OUTP_INT2.Text = Format(P_INT2_Out / CF_Reg2, DEC(10).FORMAT_STR) & Units_Reg2
        DAT_Q_INT2.Text = DAT_Q_SUP2.Text
        DAT_MAXVEL_INT2.ForeColor = Set_VB_Color(Set_Calc_Color(Vel_INT2, Vel_Limit, 0))
        DAT_MAXVEL_INT2.Text = Format(Vel_INT2 / CF_Vel, DEC(14).FORMAT_STR) & Units_Vel
        ' Relief inlet is shown in the second regulator's unit, while the relief outlet uses the
        ' relief unit list.
        DAT_INP_RLF2.Text = Format(P_RLF_In / CF_Reg2, DEC(10).FORMAT_STR) & Units_Reg2
        DAT_OUTP_RLF2.Text = Format(P_RLF_Out / CF_RLF2, DEC(10).FORMAT_STR) & Units_RLF2
        DAT_Q_RLF2.Text = Format(Q_RLF / CF_Flow, DEC(6).FORMAT_STR) & Units_Flow
        ' Pop_Flag is set only by the reseat test after the search, so the valve is reported as
        ' popping or as continuously open.
        If Pop_Flag <> 0 Then
            Op_Text = "Popping - "
            Op_Text &= "The Full Open Inlet Pressure To The Relief Valve Is Less Than The Set Pressure Minus The Reset Pressure."
            Op_Text &= "The Valve Will Cycle Open And Closed."
        Else
            Op_Text = "Continuously Open - "
            Op_Text &= "The Full Open Inlet Pressure To The Relief Valve Is Greater Than The Set Pressure Minus The Reset Pressure."
            Op_Text &= "The Valve Will Remain Open."
        End If
        ' The warning is appended when the pressure drop across the valve is below the minimum
        ' flowing differential taken from the valve table.
        If P_RLF_In - P_RLF_Out < P_RLF_MinDP Then Op_Text &= " *** The Flowing Differential Across The Relief Valve Is Less Than The Specified Minimum - The Valve May Not Fully Open."
        DAT_OP_RLF2.Text = Op_Text
        DAT_INP_STK2.Text = DAT_OUTP_RLF2.Text
        DAT_OUTP_STK2.Text = Format(P_STK2_Exit / CF_RLF2, DEC(10).FORMAT_STR) & Units_RLF2
        DAT_Q_STK2.Text = DAT_Q_RLF2.Text
        DAT_MAXVEL_STK2.ForeColor = Set_VB_Color(Set_Calc_Color(Vel_STK2, Vel_Limit, 0))
        DAT_MAXVEL_STK2.Text = Format(Vel_STK2 / CF_Vel, DEC(14).FORMAT_STR) & Units_Vel
        MAOP_Val = CVal(DAT_UP_SUP2.Text)
        Calc_Val = CVal(DAT_OUTP_INT1.Text)
        'Print The Calculated MAOP Value Text In The Specified Color To The Specified Field
        DAT_UP2_MAXC.ForeColor = Set_VB_Color(Set_MAOP_Color(MAOP_Val, Calc_Val, 0, REGCODE))
        DAT_UP2_MAXC.Text = Format(Calc_Val, DEC(10).FORMAT_STR) & Units_Reg1
        DAT_UP2_MAXA.ForeColor = DAT_UP2_MAXC.ForeColor
        DAT_UP2_MAXA.Text = Format(CVal(DAT_UP_SUP2.Text), DEC(10).FORMAT_STR) & Units_Reg1
        DAT_UP2_MAOP.ForeColor = DAT_UP2_MAXA.ForeColor
        If MAOP_Val > 0 Then
            DAT_UP2_MAOP.Text = Format(Calc_Val / MAOP_Val * 100, DEC(35).FORMAT_STR)
        Else
            DAT_UP2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
        MAOP_Val = CVal(DAT_INT2.Text)
        ' Intermediate MAOP is compared with the second regulator outlet, converted back to its
        ' display unit.
        Calc_Val = P_Reg2_Out / CF_Reg2
        'Print The Calculated MAOP Value Text In The Specified Color To The Specified Field
        DAT_INT2_MAXC.ForeColor = Set_VB_Color(Set_MAOP_Color(MAOP_Val, Calc_Val, 1, REGCODE))
        DAT_INT2_MAXC.Text = Format(Calc_Val, DEC(10).FORMAT_STR) & Units_Reg2
        DAT_INT2_MAXA.ForeColor = DAT_INT2_MAXC.ForeColor
        DAT_INT2_MAXA.Text = Format(MAOP_Val, DEC(10).FORMAT_STR) & Units_Reg2
        DAT_INT2_MAOP.ForeColor = DAT_INT2_MAXA.ForeColor
        If MAOP_Val > 0 Then
            DAT_INT2_MAOP.Text = Format(Calc_Val / MAOP_Val * 100, DEC(35).FORMAT_STR)
        Else
            DAT_INT2_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
        'Write The Downstream Values To The Text Boxes
        DAT_INP_DOWN.Text = DAT_OUTP_INT2.Text
        DAT_OUTP_DOWN.Text = Format(P_Down_Out / CF_Reg2, DEC(10).FORMAT_STR) & Units_Reg2
        DAT_Q_DOWN.Text = Format(Q_Down / CF_Flow, DEC(6).FORMAT_STR) & Units_Flow
        DAT_MAXVEL_DOWN.ForeColor = Set_VB_Color(Set_Calc_Color(Vel_Down, Vel_Limit, 0))
        DAT_MAXVEL_DOWN.Text = Format(Vel_Down / CF_Vel, DEC(14).FORMAT_STR) & " " & Units_Vel
        MAOP_Val = CVal(DAT_OUTLET.Text)
        ' Outlet MAOP is compared with the relief inlet pressure rather than the downstream outlet
        ' pressure.
        Calc_Val = P_RLF_In / CF_Reg2
        'Print The Calculated MAOP Value Text In The Specified Color To The Specified Field
        DAT_OUT_MAXC.ForeColor = Set_VB_Color(Set_MAOP_Color(MAOP_Val, Calc_Val, 1, REGCODE))
        DAT_OUT_MAXC.Text = Format(Calc_Val, DEC(10).FORMAT_STR) & Units_Reg2
        DAT_OUT_MAXA.ForeColor = DAT_OUT_MAXC.ForeColor
        DAT_OUT_MAXA.Text = Format(MAOP_Val, DEC(10).FORMAT_STR) & Units_Reg2
        DAT_OUT_MAOP.ForeColor = DAT_OUT_MAXA.ForeColor
        If MAOP_Val > 0 Then
            DAT_OUT_MAOP.Text = Format(Calc_Val / MAOP_Val * 100, DEC(35).FORMAT_STR)
        Else
            DAT_OUT_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If
' Common exit for success, validation failures and the error handler; it always restores the
' cursor, even when the wait cursor was never enabled.
L3:
        'Disable The Wait Cursor
        Set_App_Wait(0)
        On Error GoTo 0
        Exit Function
L5:
        'Disable The Wait Cursor
        Set_App_Wait(0)
        'Display Error Message
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        ' CALC_ERR is set for the caller, while this function's return value keeps whatever it
        ' held when the error occurred.
        CALC_ERR = -9
        ' Resume clears the error state and continues at the common exit so the cursor is
        ' restored.
        Resume L3
    End Function
End Class
