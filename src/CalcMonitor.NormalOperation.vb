Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    '=====================================================================================
    'MONITOR REGULATOR
    '=====================================================================================

    ''' <summary>
    ''' Sizes one run at flow Q_OUT: supply pipe, upstream regulator, intermediate pipe, downstream
    ''' regulator, outlet pipe and out pipe. It writes pressures P1 to P7, temperatures, velocities
    ''' and gas coefficients back through ByRef arguments. UP_MONITOR picks the layout: 0 puts the
    ''' monitor downstream, 1 puts it upstream, and 2 puts it on line with the downstream monitor.
    ''' Pressures are kept as gauge values and get PATM added only when passed to Calc_Reg or
    ''' Calc_Velocity. Returns 1 on success, -1 on a runtime error, and other negative codes naming
    ''' the check that failed.
    ''' </summary>
    Public Function Calc_Normal( _
            ByRef UP_MONITOR As Short, _
            ByRef P1 As Single, _
            ByRef SET_P1 As Single, _
            ByRef SET_P2 As Single, _
            ByRef P2 As Single, _
            ByRef P3 As Single, _
            ByRef P4 As Single, _
            ByRef P5 As Single, _
            ByRef P6 As Single, _
            ByRef P7 As Single, _
            ByRef Q_OUT As Double, _
            ByRef Q_OUT_CK As Double, _
            ByRef DP_UP As Single, _
            ByRef DP_DN As Single, _
            ByRef CG_UP As Single, _
            ByRef CG_DN As Single, _
            ByRef MODE_UP As Short, _
            ByRef MODE_DN As Short, _
            ByRef VEL_12 As Single, _
            ByRef VEL_34 As Single, _
            ByRef VEL_56 As Single, _
            ByRef VEL_67 As Single, _
            ByRef VEL_UP As Single, _
            ByRef VEL_DN As Single, _
            ByRef TF12 As Single, _
            ByRef TF34 As Single, _
            ByRef TF56 As Single, _
            ByRef ALLOW_EMPTY As Short, _
            ByRef UP_MIN_DP As Short, _
            ByRef pb As Single, _
            ByRef tb As Single, _
            ByRef sg As Single, _
            ByRef mu As Single, _
            ByRef cpcv As Single, _
            ByRef patm_method As Short _
        ) As Short
        
        ' These counts are used as truth values below: any nonzero count means that section has
        ' components and must be computed.
        Dim INLET As Short 'number of inlet component supply structures
        Dim EQ_SUPPLY As Short
        Dim EQ_INTER As Short
        Dim EQ_OUTLET As Short
        Dim UP_REG As Short 'upstream regulator index
        Dim INTER As Short 'number of intermediate components
        Dim OUTLET As Short 'number of outlet components
        Dim OUT_PIPE As Short 'number of out components
        Dim DN_REG As Short 'downstream regulator index
        Dim SUPPLY_EFF As Single 'supply pipe efficiency
        Dim SUPPLY_PIPE_ID As Single 'supply pipe ID
        Dim SUPPLY_PIPE_LENGTH As Single 'supply pipe length
        Dim SUPPLY_ROUGH As Single 'supply pipe rouughness
        Dim ELEV As Single 'elevation at both ends of every pipe
        Dim INTER_PIPE_ID As Single 'intermediate pipe ID
        Dim INTER_PIPE_LENGTH As Single 'intermediate pipe length
        Dim INTER_PIPE_ROUGH As Single 'intermediate pipe roughness
        Dim INTER_EFF As Single
        Dim OUT_PIPE_ID As Single
        Dim OUTLET_PIPE_ID As Single 'outlet pipe ID
        Dim OUTLET_PIPE_LENGTH As Single 'outlet pipe length
        Dim OUTLET_PIPE_ROUGH As Single 'outlet pipe roughness
        Dim OUTLET_EFF As Single
        Dim OUT_ROUGH As Single
        ' Holds P5 from the previous pass. The outlet loops end when P5 moves by no more than
        ' P_TOL between passes.
        Dim P_OLD As Single 'old estimate of P5
        Dim EFF_FACT As Single
        Dim VEL_ID As Short
        Dim Z_PATM As Short
        Dim OUT_PIPE_LENGTH As Single
        ' Layout 2 only: the downstream regulator outlet, which is also the ceiling for P5.
        Dim PUP As Single
        ' Layout 0 only: the inlet pressure the downstream regulator needs, worked back from P5.
        Dim PDN As Single
        ' Layout 1 only: the upstream regulator outlet for inlet P2, which is the ceiling for
        ' every pressure solved after it.
        Dim PDN_LIM As Single
        ' Regulator diameters for the velocity checks at the end: UP_REG_DIA for the upstream
        ' regulator, DN_REG_DIA for the downstream one.
        Dim UP_REG_DIA As Single
        Dim DN_REG_DIA As Single
        
        Dim cv As Single 'use for checking supply pressure calc
        Dim cvm As Single 'use for checking outlet pressure
        Dim Calc_2 As Short 'flag to determin if pipes two, three, and four should be computed
        
        Dim ZB As Single
        
        ' Starts at 1 (success). Each Get_ call below overwrites it, and any result other than 1
        ' ends the run with that code.
        Calc_Normal = 1
        ' Any runtime error jumps to the handler at the end, which sets -1 and then passes through
        ' the exit block.
        On Error GoTo Calc_Normal_Err
        
        INLET = COMP_SUPPLY.Items.Count
        Calc_Normal = Get_Supply_Data(EQ_SUPPLY, SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_ROUGH, SUPPLY_EFF, ELEV, TF12, PATM, EFF_FACT, ALLOW_EMPTY, patm_method) 'get supply component gas and pipe data
        If Calc_Normal <> 1 Then GoTo Calc_Normal_Exit 'error error
        
        'define maximum rate at set pressures
        Calc_Normal = Get_Up_Reg(UP_MONITOR, SET_P1, DP_UP, CG_UP, UP_REG, 0) 'get upstream regulator parameters
        If Calc_Normal <> 1 Then GoTo Calc_Normal_Exit 'error error
        ' Taking 0.0001 off the minimum drop lets a drop exactly equal to it pass the "less than"
        ' tests below. With DP_UP of 5, a drop of exactly 5 is no longer below 4.9999.
        DP_UP = DP_UP - 0.0001 'adjust DP_UP slightly for calcualtion accuracy
        
        ' A regulator whose EQ_C is 9 is rejected with -60 before any further data is read. The
        ' same test is repeated for the downstream regulator.
        If REG(UP_REG).EQ_C = 9 Then
            Calc_Normal = -60
            GoTo Calc_Normal_Exit
        End If
        
        INTER = COMP_INT.Items.Count
        Calc_Normal = Get_Int_Data(EQ_INTER, INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_PIPE_ROUGH, INTER_EFF, EFF_FACT, ALLOW_EMPTY) 'get intermediate component gas and pipe data
        If Calc_Normal <> 1 Then GoTo Calc_Normal_Exit 'error error
    
        Calc_Normal = Get_Dn_Reg(SET_P2, DP_DN, CG_DN, DN_REG, 0)
        If Calc_Normal <> 1 Then GoTo Calc_Normal_Exit 'error error
        DP_DN = DP_DN - 0.0001 'adjust DP_DOWN slightly for calcualtion accuracy
        
        If REG(DN_REG).EQ_C = 9 Then
            Calc_Normal = -60
            GoTo Calc_Normal_Exit
        End If
        
        OUTLET = COMP_DOWN.Items.Count
        Calc_Normal = Get_Dn_Pipe(EQ_OUTLET, OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_PIPE_ROUGH, OUTLET_EFF, EFF_FACT, ALLOW_EMPTY)
        If Calc_Normal <> 1 Then GoTo Calc_Normal_Exit 'error error
        
        OUT_PIPE = COMP_OUT.Items.Count
        ' Get_Out_Pipe fills OUT_PIPE_ID, OUT_PIPE_LENGTH and OUT_ROUGH, which are used later to
        ' size the out pipe from P6 to P7.
        Calc_Normal = Get_Out_Pipe(EQ_OUTLET, OUT_PIPE_ID, OUT_PIPE_LENGTH, OUT_ROUGH, Q_OUT, Q_OUT_CK, ALLOW_EMPTY) 'get outlet pipe
        If Calc_Normal <> 1 Then GoTo Calc_Normal_Exit 'error error
        
        Z_PATM = PREF(PREF_IDX_SONIC_PIPE)
        'verify user input exists
        If Ck_GP_Values(GP, 1, 1, 0) = 0 Then
            ' -99 marks invalid user input; the set-pressure checks below use the same code.
            Calc_Normal = -99
            GoTo Calc_Normal_Exit
        End If
        
        ' Every regulator and velocity call adds PATM to gauge pressures, so a negative value
        ' stops the run with the field focused.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_Z.Focus()
            Calc_Normal = -99
            GoTo Calc_Normal_Exit
        End If
        
        ' The required order of the set pressures depends on the layout. In layouts 0 and 2,
        ' SET_P1 must be at least SET_P2; in layout 1, it must be at most SET_P2. Equal set
        ' pressures pass in every layout, and other UP_MONITOR values are not checked.
        Select Case UP_MONITOR
            Case 0, 2
                If (SET_P1 < SET_P2) Then
                   MsgBox("The Upstream Set Pressure Must Be Greater Than The Downstream Set Pressure.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                   TAB.SelectedIndex = 2
                   DAT_PSET_UP.Focus()
                   Calc_Normal = -99
                   GoTo Calc_Normal_Exit
                End If
            Case 1
                If (SET_P1 > SET_P2) Then
                   MsgBox("The Upstream Set Pressure Must Be Less Than The Downstream Set Pressure.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                   TAB.SelectedIndex = 2
                   DAT_PSET_UP.Focus()
                   Calc_Normal = -99
                   GoTo Calc_Normal_Exit
                End If
        End Select
        
        VEL_ID = 0
        
        Calc_2 = 0
       
        ' Each run starts from a flowing compressibility of 1 rather than the value left by the
        ' previous run.
        ZF = 1 'set initial flowing compressibility factor to 1
        
        ZB = 1
        
        'calculate pipe diameters
        UP_REG_DIA = REG(UP_REG).D * Calc_Fact("DUS", REG(UP_REG).DUS, 0)
        ' Regulator size D times the DUS factor gives the diameter used for the regulator
        ' velocities at the end. A negative product is clamped to 0, and a 0 is later reported as
        ' velocity -1.
        If UP_REG_DIA < 0 Then UP_REG_DIA = 0
        DN_REG_DIA = REG(DN_REG).D * Calc_Fact("DUS", REG(DN_REG).DUS, 0)
        If DN_REG_DIA < 0 Then DN_REG_DIA = 0
        
        
        ' Paired with Set_App_Wait(0) in the exit block, which every path from here reaches,
        ' including the error handler.
        Call Set_App_Wait(-1)
        
        Select Case UP_MONITOR
            ' Monitor downstream. The chain is solved forward from P1 through the upstream
            ' regulator and the intermediate pipe. Then the outlet pressure P6 is held at SET_P2
            ' and P5 is solved back from it.
            Case 0
                
                '***** DOWNSTREAM OF MONITOR *****
                P6 = SET_P2
                ' With no supply components P2 equals P1. Otherwise, a nonzero result from
                ' Calc_Pipe aborts the run with -5.
                If INLET Then
                    'downstream pressure regulator maximum upstream pressure is determined by sizing the supply, intermediate, and outlet piping
                    If (Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)) <> 0 Then
                        Calc_Normal = -5 'error calculating pipe pressure drop
                        GoTo Calc_Normal_Exit
                    End If
                Else
                    P2 = P1
                End If
                
                'take pressure drop for snubber into account
                If (P2 < (P6 + DP_DN)) Then
                    ' The downstream regulator needs at least SET_P2 plus its minimum drop at its
                    ' inlet. For example, SET_P2 of 20 and DP_DN of 4.9999 require P2 of at least
                    ' 24.9999. The same floor is checked again after each later element (-11,
                    ' -12), so the code shows which section lost too much pressure.
                    Calc_Normal = -10 'unacceptable pressure drop across pipes
                    GoTo Calc_Normal_Exit
                End If
                
                'get pressure at outlet of snubber
                If Calc_Reg("P2", UP_REG, CG_UP, Q_OUT, (P2 + PATM), P3, PATM, pb, tb, sg, TF12, cpcv, 1, MODE_UP, 0, UP_MIN_DP) < 1 Then 'error calculating upstream regulator flow
                    ' The upstream regulator is solved from its absolute inlet pressure P2 + PATM
                    ' to give P3.
                    Calc_Normal = -4
                    GoTo Calc_Normal_Exit
                End If
                ' Calc_Reg returns an absolute pressure, so PATM is taken off. For example, P2 of
                ' 50 with PATM of 14.7 goes in as 64.7, and a returned 40.7 becomes a P3 of 26.
                P3 = P3 - PATM
                ' When UP_MIN_DP is 0, the drop across the upstream regulator is never allowed
                ' below DP_UP. With P2 of 50 and DP_UP of 4.9999, a computed P3 of 47 is lowered
                ' to 45.0001.
                If UP_MIN_DP = 0 Then
                    If (P2 - P3) < DP_UP Then P3 = (P2 - DP_UP)
                End If
                
                If (P3 < P6 + DP_DN) Then
                    Calc_Normal = -11 'unacceptable pressure drop across pipes
                    GoTo Calc_Normal_Exit
                End If
                ' The temperature after the upstream regulator is the supply temperature plus the
                ' change Calc_T_JT gives for the drop from P2 to P3. TF34 then feeds the
                ' intermediate pipe and the downstream regulator.
                TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM) 'temperature change through upstream regulator
                
                'step 2 - calculate pipe from the upsteam regulator to the downstream monitor
                If INTER Then
                    Call Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    ' With no intermediate components, the downstream regulator inlet P4 is the
                    ' upstream regulator outlet P3.
                    P4 = P3
                End If
                
                'take pressure drop for outlet into account
                If (P4 < (P6 + DP_DN)) Then
                    Calc_Normal = -12 'unacceptable pressure drop across pipes
                    GoTo Calc_Normal_Exit
                End If
                
                'step 3, calculate P5 and TF56 for downstream regulator
                P5 = P6 'default pressure at downstream of outlet pipe
                ' P5 and TF56 depend on each other, so P5 starts at P6 and is refined by repeated
                ' passes.
                P_OLD = P5 'store existing P5 value
                Do
                    ' TF56 is worked out from the latest P5, so the outlet temperature moves with
                    ' P5 on each pass.
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)
                    
                    ' With outlet components, P6 stays fixed and the pipe call updates P5. Without
                    ' them, P5 simply equals P6.
                    If OUTLET Then
                        Call Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P5 = P6
                    End If
                    
                    'take pressure drop for outlet into account
                    If (P4 - P5) < DP_DN Then
                        ' The downstream regulator inlet P4 must exceed its outlet P5 by at least
                        ' DP_DN, or the run ends with -13.
                        Calc_Normal = -13 'unacceptable pressure drop across pipes
                        GoTo Calc_Normal_Exit
                    End If
                    
                    'Calculate pressure drop across downstream monitor
                    If Calc_Reg("P1", DN_REG, CG_DN, Q_OUT, PDN, (P5 + PATM), PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0) < 1 Then 'error calculating entry regulator flow
                        ' The downstream regulator is solved from its absolute outlet P5 + PATM,
                        ' and PDN comes back absolute; it is turned back to gauge on the next
                        ' line.
                        Calc_Normal = -6
                        GoTo Calc_Normal_Exit
                    End If
                    PDN = PDN - PATM
                    
                    ' If the computed inlet gives less than the minimum drop, PDN is raised to P5
                    ' + DP_DN. For example, P5 of 20 and DP_DN of 4.9999 give a PDN of 24.9999.
                    If (PDN - P5) < DP_DN Then
                        'adjust down stream pressure because it works from the downstream and the pressure drop is not affected by velocity in pipes
                        PDN = P5 + DP_DN 'make sure that downstream pressure is acceptable for pipe sized used
                    End If
                    
                    ' The required inlet cannot exceed what the intermediate pipe delivers, so a
                    ' PDN above P4 ends the run with -14.
                    If PDN > P4 Then
                        Calc_Normal = -14
                        GoTo Calc_Normal_Exit
                    End If
                    
                    'recalculate outlet pipe temperature because DP outlet changed
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)
                    
                    ' Stops once P5 changes by no more than P_TOL between passes. There is no pass
                    ' limit, so the loop ends only when P5 settles or a check inside it fails.
                    If Math.Abs((P5 - P_OLD)) <= P_TOL Then Exit Do
                    P_OLD = P5
                Loop
                
                
            ' Monitor upstream. P6 is held at SET_P1, and the upstream regulator sets the ceiling
            ' PDN_LIM. P3, P4 and P5 are then solved backward from the outlet until they settle.
            Case 1
                
                '***** UPSTREAM OF MONITOR *****
                P6 = SET_P1
                If INLET Then
                    If (Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)) <> 0 Then
                       Calc_Normal = -5 'error calculating pipe pressure drop
                       GoTo Calc_Normal_Exit
                    End If
                Else
                    P2 = P1
                End If
                
                'take pressure drop for snubber into account
                If (P2 < P6 + DP_DN) Then
                    ' The pressure after the supply pipe must be at least P6 plus the downstream
                    ' minimum drop, or the run ends with -20.
                    Calc_Normal = -20 'unacceptable pressure drop across pipes
                    GoTo Calc_Normal_Exit
                End If
                
                ' The upstream regulator outlet for inlet P2 becomes PDN_LIM. Every pressure
                ' solved in the loop must stay at or below it (-22, -23, -24).
                If Calc_Reg("P2", UP_REG, CG_UP, Q_OUT, (P2 + PATM), PDN_LIM, PATM, pb, tb, sg, TF12, cpcv, 1, MODE_UP, 0, UP_MIN_DP) < 1 Then 'error calculating upstream regulator flow
                    Calc_Normal = -4
                    GoTo Calc_Normal_Exit
                End If
                PDN_LIM = (PDN_LIM - PATM)
                
                If (PDN_LIM < P6 + DP_DN) Then
                    Calc_Normal = -21 'unacceptable pressure drop across pipes
                    GoTo Calc_Normal_Exit
                End If
                
                ' step 2 calculate P3, P4, P5, TF34, TF56
                P3 = PDN_LIM
                ' P3 and P4 both start at PDN_LIM. cv and cvm keep each value from the previous
                ' pass for the convergence test at the bottom of the loop.
                cv = P3 'var used to verify P3 calculation
                P4 = P3
                cvm = P3 'var used to verify P4 calculation
                Do
                    TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)
                    ' Both temperatures are recomputed on each pass because P3, P4 and P5 all
                    ' change inside the loop.
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)
                    
                    If OUTLET Then
                        Call Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P5 = P6
                    End If
                    
                    If P5 > PDN_LIM Then
                        Calc_Normal = -22 'regulator cannot flow more than supply pressure
                        GoTo Calc_Normal_Exit
                    End If
                    
                    ' The downstream regulator is solved from its absolute outlet P5 + PATM. P4
                    ' comes back absolute and is turned to gauge on the next line.
                    If Calc_Reg("P1", DN_REG, CG_DN, Q_OUT, P4, (P5 + PATM), PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0) < 1 Then 'error calculating entry regulator flow
                        Calc_Normal = -6
                        GoTo Calc_Normal_Exit
                    End If
                    P4 = P4 - PATM
                    
                    ' This is the same minimum-drop rule as in layout 0: P4 is raised to P5 +
                    ' DP_DN when the regulator would take less.
                    If (P4 - P5) < DP_DN Then P4 = P5 + DP_DN 'make sure that downstream pressure is acceptable for pipe sized used
                    If P4 > PDN_LIM Then
                        Calc_Normal = -23
                        GoTo Calc_Normal_Exit
                    End If
                    
                    'recalculate outlet pipe temperature because DP outlet changed
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)
                    
                    ' With P4 now known, the intermediate pipe call updates P3. With no
                    ' intermediate components, P3 equals P4.
                    If INTER Then
                        Call Calc_Pipe(EQ_INTER, "P1", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P3 = P4
                    End If
                    
                    If P3 > PDN_LIM Then
                        Calc_Normal = -24 'regulator cannot flow more than supply pressure
                        GoTo Calc_Normal_Exit
                    End If
                    
                    ' The loop exits only after P3 stays within P_TOL of its last value and then
                    ' P4 also stays within P_TOL of its own. While P3 is still moving, cvm is left
                    ' unchanged.
                    If Math.Abs(P3 - cv) > P_TOL Then
                        cv = P3
                    Else
                        If Math.Abs(P4 - cvm) <= P_TOL Then Exit Do
                        cvm = P4
                    End If
                Loop
            
            ' On line with the downstream monitor. The upstream regulator must be able to hold
            ' SET_P1, and then P3 is fixed at SET_P1. The chain is solved forward to P4 and the
            ' downstream regulator outlet PUP, with P6 held at SET_P2.
            Case 2
                
                '***** ON LINE WITH THE DOWNSTREAM MONITOR *****
                P6 = SET_P2
                
                If INLET Then
                    If (Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)) <> 0 Then
                        Calc_Normal = -5 'error calculating pipe pressure drop
                        GoTo Calc_Normal_Exit
                    End If
                Else
                    P2 = P1
                End If
                
                'take pressure drop for snubber into account
                
                Select Case UP_MIN_DP
                    ' UP_MIN_DP chooses the floor for P2: SET_P1 + DP_UP when 0, and SET_P2 +
                    ' DP_UP when 1. With SET_P1 of 60, SET_P2 of 20 and DP_UP of 4.9999, the
                    ' floors are 64.9999 and 24.9999. Other values skip the check.
                    Case 0 'monitor can flow only over minimum inlet pressure
                        If (P2 < SET_P1 + DP_UP) Then
                            Calc_Normal = -30 'pressure regulator flow requirement exceeds pressure drop at set pressure
                            GoTo Calc_Normal_Exit
                        End If
                    Case 1 'monitor can flow only when monitor is closed regulator
                        If (P2 < SET_P2 + DP_UP) Then
                            Calc_Normal = -30 'pressure regulator flow requirement exceeds pressure drop at set pressure
                            GoTo Calc_Normal_Exit
                        End If
                End Select
                
                If Calc_Reg("P2", UP_REG, CG_UP, Q_OUT, (P2 + PATM), P3, PATM, pb, tb, sg, TF12, cpcv, 1, MODE_UP, 0, UP_MIN_DP) < 1 Then 'error calculating upstream regulator flow
                    Calc_Normal = -4
                    GoTo Calc_Normal_Exit
                End If
                P3 = (P3 - PATM)
                
                ' The regulator outlet only has to reach SET_P1, because P3 is then set to SET_P1
                ' itself. The regulator call therefore works as a capacity check, not as the
                ' source of P3.
                If P3 < SET_P1 Then
                    Calc_Normal = -31 'pressure requirment value is less than minimum inlet pressure
                    GoTo Calc_Normal_Exit
                End If
                
                P3 = SET_P1
                
                ' step 2 calculate P3, P4, P5, TF34, TF56
                TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)
               
                If INTER Then
                    'calculate pressure loss
                    Call Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P4 = P3
                End If
                
                ' The downstream regulator inlet must cover SET_P2 plus its minimum drop, or the
                ' run ends with -32.
                If P4 < SET_P2 + DP_DN Then
                    Calc_Normal = -32 'desired pressure drop in regulator exceeds downstream set pressure plus minimum pressure drop
                    GoTo Calc_Normal_Exit
                End If
                
                If Calc_Reg("P2", DN_REG, CG_DN, Q_OUT, (P4 + PATM), PUP, PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0) < 1 Then 'error calculating entry regulator flow
                   Calc_Normal = -6
                   GoTo Calc_Normal_Exit
                End If
                
                PUP = (PUP - PATM)
                
                ' The downstream regulator outlet is capped so the drop across it is at least
                ' DP_DN. For example, P4 of 30 and DP_DN of 4.9999 cap PUP at 25.0001.
                If (P4 - PUP) < DP_DN Then PUP = (P4 - DP_DN)
                
                ' P5 starts at PUP and is refined against the fixed P6. If P5 rises above PUP, the
                ' run ends with -33.
                P5 = PUP
                
                P_OLD = P5
                'calculate down stream pressure
                Do
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)
                    
                    If OUTLET Then
                        Call Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P5 = P6
                    End If
                    
                    If P5 > PUP Then
                        Calc_Normal = -33 'regulator cannot flow in reverse direction
                        GoTo Calc_Normal_Exit
                    End If
                    
                    If Math.Abs(P5 - P_OLD) <= P_TOL Then Exit Do
                    P_OLD = P5
                    
                Loop
                
        End Select
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If (OUT_PIPE) Then
            ' If there is an out pipe, it carries P6 forward to P7 at TF56, using the values
            ' Get_Out_Pipe filled.
            If (Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_OUT, P6, P7, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)) <> 0 Then
               Calc_Normal = -5 'error calculating pipe pressure drop
               GoTo Calc_Normal_Exit
            End If
        Else
            P7 = P6
        End If
        
        Calc_2 = 1
        If Calc_2 Then
            Select Case UP_MONITOR
                Case 0 'monitor is downstream of pressure regulation
                    ' With the pressures settled, Calc_Reg is run in "CG" mode for the monitor
                    ' only. In layout 0 that is the downstream regulator across P4 to P5; in
                    ' layout 1 it is the upstream regulator across P2 to P3. Layout 2 gets no
                    ' call.
                    Call Calc_Reg("CG", DN_REG, CG_DN, Q_OUT, (P4 + PATM), (P5 + PATM), PATM, pb, tb, sg, TF34, cpcv, 1, 0, 0, 0)
                Case 1 'monitor is upstream of pressure regulation
                    Call Calc_Reg("CG", UP_REG, CG_UP, Q_OUT, (P2 + PATM), (P3 + PATM), PATM, pb, tb, sg, TF12, cpcv, 1, 0, 0, 0)
            End Select
        Else
            Calc_Normal = -2
        End If
        
        ' Each velocity uses the absolute pressure at the downstream end of its section. A section
        ' whose stored value here is zero reports a velocity of 0.
        If SUPPLY_PIPE_ID = 0 Then
            VEL_12 = 0
        Else
            VEL_12 = Calc_Velocity(Q_OUT, SUPPLY_PIPE_ID, pb, (P2 + PATM), TF12, tb, ZF, ZB, 0)
        End If
        
        If (INTER_PIPE_ID = 0) Then
            VEL_34 = 0
        Else
            VEL_34 = Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, (P4 + PATM), TF34, tb, ZF, ZB, 0)
        End If
        
        If (OUTLET_PIPE_ID = 0) Then
            VEL_56 = 0
        Else
            VEL_56 = Calc_Velocity(Q_OUT, OUTLET_PIPE_ID, pb, (P6 + PATM), TF56, tb, ZF, ZB, 0)
        End If
        
        If (OUT_PIPE_ID = 0) Then
            VEL_67 = 0
        Else
            VEL_67 = Calc_Velocity(Q_OUT, OUT_PIPE_ID, pb, (P7 + PATM), TF56, tb, ZF, ZB, 0)
        End If
        
        ' A regulator whose diameter came out as zero or negative reports -1 instead of a
        ' velocity, so it cannot be mistaken for a real zero.
        If (UP_REG_DIA = 0) Then
            VEL_UP = -1
        Else
            VEL_UP = Calc_Velocity(Q_OUT, UP_REG_DIA, pb, (P3 + PATM), TF34, tb, ZF, ZB, 0)
        End If
        
        If (DN_REG_DIA = 0) Then
            VEL_DN = -1
        Else
            VEL_DN = Calc_Velocity(Q_OUT, DN_REG_DIA, pb, (P5 + PATM), TF56, tb, ZF, ZB, 0)
        End If
        
        ' Final drop check on the upstream regulator. When UP_MIN_DP is 1, the drop is measured
        ' from P2 to P5, across both regulators and the intermediate pipe; otherwise it is
        ' measured from P2 to P3. Either shortfall returns -120.
        Select Case UP_MIN_DP
            Case 1
                If P2 - P5 < DP_UP Then
                    Calc_Normal = -120
                    GoTo Calc_Normal_Exit
                End If
            Case Else
                If P2 - P3 < DP_UP Then
                    Calc_Normal = -120
                    GoTo Calc_Normal_Exit
                End If
        End Select
        
        ' A short drop across the downstream regulator sets -121 but does not jump, so all the
        ' outputs above are still filled in.
        If (P4 - P5) < DP_DN Then Calc_Normal = -121
' Every exit path, including the error handler, comes through here, so Set_App_Wait(0) runs before
' the function returns.
Calc_Normal_Exit:
        On Error GoTo 0

        Call Set_App_Wait(0)
        Exit Function
Calc_Normal_Err:
        ' Any runtime error returns -1. Resume clears the error state and sends control through
        ' the normal exit.
        Calc_Normal = -1
        Resume Calc_Normal_Exit
    End Function
    
End Class
