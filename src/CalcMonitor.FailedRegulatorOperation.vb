Imports VB = Microsoft.VisualBasic

Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

#Region "CALCULATION MODULE"
    ''' <summary>
    ''' Reads the inputs in a fixed order (supply pipe, upstream regulator, intermediate pipe,
    ''' downstream regulator, downstream pipe, outlet pipe), then solves P1 to P7 and fills every
    ''' ByRef result. It returns 1 on success. Otherwise it returns the negative code of the first
    ''' check that failed: -99 for bad input, -1 for a runtime error, and other values for
    ''' regulator, pipe or pressure-drop failures. P1 to P7 are gauge pressures and only become
    ''' absolute where PATM is added.
    ''' </summary>
    Public Function Calc_Fail(ByRef UP_MONITOR As Short,
                              ByRef P1 As Single,
                              ByRef SET_P1 As Single,
                              ByRef SET_P2 As Single,
                              ByRef P2 As Single,
                              ByRef P3 As Single,
                              ByRef P4 As Single,
                              ByRef P5 As Single,
                              ByRef P6 As Single,
                              ByRef P7 As Single,
                              ByRef Q_OUT As Double,
                              ByRef Q_OUT_CK As Double,
                              ByRef DP_UP As Single,
                              ByRef DP_DN As Single,
                              ByRef CG_UP As Single,
                              ByRef CG_DN As Single,
                              ByRef MODE_UP As Short,
                              ByRef MODE_DN As Short,
                              ByRef VEL_12 As Single,
                              ByRef VEL_34 As Single,
                              ByRef VEL_56 As Single,
                              ByRef VEL_67 As Single,
                              ByRef VEL_UP As Single,
                              ByRef VEL_DN As Single,
                              ByRef TF12 As Single,
                              ByRef TF34 As Single,
                              ByRef TF56 As Single,
                              ByRef ALLOW_EMPTY As Short,
                              ByRef UP_MIN_DP As Short,
                              ByRef pb As Single,
                              ByRef tb As Single,
                              ByRef sg As Single,
                              ByRef mu As Single,
                              ByRef cpcv As Single,
                              ByRef patm_method As Short) As Short

        Dim EQ_SUPPLY As Short, DN_REG As Short, UP_REG As Short, EQ_INTER As Short, EQ_OUTLET As Short, CalcErr As Short, EMP_PSV As Short
        Dim SUPPLY_PIPE_ID As Single, SUPPLY_PIPE_LENGTH As Single, SUPPLY_ROUGH As Single, EFF_FACT As Single, SUPPLY_EFF As Single, ELEV As Single
        Dim INTER_PIPE_ID As Single, INTER_PIPE_LENGTH As Single, INTER_EFF As Single, INTER_PIPE_ROUGH As Single
        Dim OUTLET_PIPE_ID As Single, OUTLET_PIPE_LENGTH As Single, OUTLET_EFF As Single, OUTLET_PIPE_ROUGH As Single
        Dim OUT_PIPE_ID As Single, OUT_PIPE_LENGTH As Single, OUT_ROUGH As Single
        ' Every step overwrites DCK_PASS, and any value other than 1 jumps to EXIT_SUB, so the
        ' first failing step decides the return code.
        Dim DCK_PASS As Short = 1

        ' A runtime error anywhere below goes through CHK_ERROR, which returns -1 and still runs
        ' EXIT_SUB, so the wait state is always cleared.
        On Error GoTo CHK_ERROR

        'Get Supply Piping Data
        Dim SPLY_CNT As Short = COMP_SUPPLY.Items.Count
        ' This step must come first, because it sets PATM and EFF_FACT, and the intermediate and
        ' downstream pipe readers take EFF_FACT.
        DCK_PASS = Get_Supply_Data(EQ_SUPPLY, SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_ROUGH, SUPPLY_EFF, ELEV, TF12, PATM, EFF_FACT, ALLOW_EMPTY, patm_method)
        If DCK_PASS <> 1 Then GoTo EXIT_SUB

        'Calculate The Regulator Settings For UP MONITOR
        DCK_PASS = Get_Up_Reg(UP_MONITOR, SET_P1, DP_UP, CG_UP, UP_REG, 0)
        If DCK_PASS <> 1 Then GoTo EXIT_SUB

        'Perturb The Settings
        DP_UP = DP_UP - 1 * 0.0001
        ' DP_UP has just been reduced by 0.0001, so a setting of 5 becomes 4.9999 and a drop of
        ' exactly 5 passes the later "< DP_UP" checks. A regulator whose EQ_C is 9 is rejected
        ' with -60.
        If REG(UP_REG).EQ_C = 9 Then
            DCK_PASS = -60
            GoTo EXIT_SUB
        End If

        'Get Intermediate Pipe Data
        Dim INT_CNT As Short = COMP_INT.Items.Count
        DCK_PASS = Get_Int_Data(EQ_INTER, INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_PIPE_ROUGH, INTER_EFF, EFF_FACT, ALLOW_EMPTY)
        If DCK_PASS <> 1 Then GoTo EXIT_SUB

        'Calculate The Regulator Settings For DOWN MONITOR
        DCK_PASS = Get_Dn_Reg(SET_P2, DP_DN, CG_DN, DN_REG, 0)
        If DCK_PASS <> 1 Then GoTo EXIT_SUB

        'Perturb The Settings
        DP_DN = DP_DN - 1 * 0.0001
        ' Same rule for the downstream regulator: DP_DN is lowered by 0.0001 and an EQ_C of 9
        ' gives -60.
        If REG(DN_REG).EQ_C = 9 Then
            DCK_PASS = -60
            GoTo EXIT_SUB
        End If

        'GET DOWNSTREAM PIPING DATA
        Dim DN_CNT As Short = COMP_DOWN.Items.Count
        DCK_PASS = Get_Dn_Pipe(EQ_OUTLET, OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_PIPE_ROUGH, OUTLET_EFF, EFF_FACT, ALLOW_EMPTY)
        If DCK_PASS <> 1 Then GoTo EXIT_SUB

        'GET OUTLET PIPING DATA
        Dim OUT_CNT As Short = COMP_OUT.Items.Count
        ' Get_Out_Pipe also sets Q_OUT, the flow in converted units that every pipe, regulator and
        ' velocity call below uses.
        DCK_PASS = Get_Out_Pipe(EQ_OUTLET, OUT_PIPE_ID, OUT_PIPE_LENGTH, OUT_ROUGH, Q_OUT, Q_OUT_CK, ALLOW_EMPTY)
        If DCK_PASS <> 1 Then GoTo EXIT_SUB

        'Collect Base Program Values And Check Values
        Dim P1_TO_TARGET As Short = PREF(PREF_IDX_SONIC_PIPE)
        DCK_PASS = Ck_GP_Values(GP, 1, 1, 0)
        If DCK_PASS = 0 Then
            DCK_PASS = -99
            GoTo EXIT_SUB
        End If
        ' PATM is checked only after all readers have run. A negative value sends the user to tab
        ' 1 and the DAT_Z box.
        If PATM < 0 Then
            VB.MsgBox("Unacceptable Atmospheric Pressure Value.", VB.MsgBoxStyle.OkOnly + VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Me.TAB.SelectedIndex = 1
            Me.DAT_Z.Focus()
            DCK_PASS = -99
            GoTo EXIT_SUB
        End If

        ' CK_P3 holds the outlet pressure from the upstream regulator, IN_P2 the inlet pressure
        ' the downstream regulator needs, and AMB_P3 the previous pass's value for the convergence
        ' test.
        Dim CK_P3, IN_P2, AMB_P3, ZB As Single
        CalcErr = 0 : EMP_PSV = 0 : ZF = 1 : ZB = 1
        ' Set_App_Wait(-1) is paired with the Set_App_Wait(0) call at EXIT_SUB, which every exit
        ' after this point reaches.
        Set_App_Wait(-1)

        ' For modes 0 and 2 the outlet is held at SET_P1 and the solution works backward from the
        ' outlet toward the supply. For mode 1 it works forward from the supply through the
        ' upstream regulator, with the outlet held at SET_P2.
        Select Case UP_MONITOR
            Case 0, 2
                ' P3 starts at the supply pressure P1 as the first guess that the loop then
                ' refines.
                P6 = SET_P1
                P3 = P1

                AMB_P3 = P3
                ' Each pass uses the current P3 to get temperatures, walks the downstream pipe
                ' from P6 back to P5, the downstream regulator back to P4 and the intermediate
                ' pipe back to P3, then carries the supply pipe forward to P2 and checks that the
                ' upstream regulator can deliver P3. The loop ends when P3 moves by no more than
                ' P_TOL between passes.
                Do
                    'Calculate Pipe Temperatures
                    TF34 = TF12 + Calc_T_JT(P1, P3, PATM, PATM)
                    TF56 = TF34 + Calc_T_JT(P3, P6, PATM, PATM)

                    'Calculate Downstream Pressure Based On Flow Rate
                    If DN_CNT <> 0 Then
                        ' The "P1" mode solves the pipe's inlet pressure P5 from its outlet P6 at
                        ' flow Q_OUT.
                        Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        'Assume That Downstream Pressure Equals Outlet Pressure - No Piping In Between
                        P5 = P6
                    End If

                    'Calculate Down Stream Regulator
                    If Calc_Reg("P1", DN_REG, CG_DN, Q_OUT, P4, P5 + PATM, PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0) < 1 Then
                        'Error Calculating - Exit The Calculation
                        DCK_PASS = -6
                        GoTo EXIT_SUB
                    End If
                    ' Calc_Reg was given absolute pressures, so the computed inlet P4 is turned
                    ' back into gauge here.
                    P4 = P4 - PATM
                    ' The inlet is never allowed below outlet plus the minimum drop. For example,
                    ' P5 = 10 and DP_DN = 4.9999 with a computed P4 of 12 gives P4 = 14.9999.
                    If (P4 - P5) < DP_DN Then P4 = P5 + DP_DN

                    'Calculate Down Stream Temperature
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)

                    'Calculate Intermediate Piping Pressure Based On Flow Rate
                    If INT_CNT <> 0 Then
                        ' Solves the intermediate pipe's inlet P3 from the P4 the downstream
                        ' regulator needs, and so produces the new estimate tested for
                        ' convergence.
                        Calc_Pipe(EQ_INTER, "P1", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        'Assume That Intermediate Pressure Equals Regulator 2 Outlet Pressure - No Piping In Between
                        P3 = P4
                    End If

                    'Verify Pressure Drop
                    Select Case UP_MIN_DP
                        ' With UP_MIN_DP = 1 the drop is measured from the supply P1 to P5. Any
                        ' other value measures it from P1 to P3, around the upstream regulator.
                        Case 1   'Check Pressure Drop Based On DP_UP Setting
                            If (P1 - P5) < DP_UP Then
                                DCK_PASS = -102
                                GoTo EXIT_SUB
                            End If
                        Case Else   'Check Pressure Drop Based On Up Stream Pipe To Have Positive Flow
                            If (P1 - P3) < DP_UP Then
                                DCK_PASS = -102
                                GoTo EXIT_SUB
                            End If
                    End Select

                    'Calculate Up Stream Supply Pressure Based On Flow Rate
                    If SPLY_CNT <> 0 Then
                        ' The "P2" mode carries the supply pressure P1 forward to the regulator
                        ' inlet P2. A nonzero (True) result is treated as failure and returns -5.
                        If Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) Then
                            DCK_PASS = -5
                            GoTo EXIT_SUB
                        End If
                    Else
                        'Assume That Up Stream Supply Pressure Equals Down/Outlet Pressure - No Piping In Between
                        P2 = P1
                    End If

                    'Verify Pressure Drop
                    Select Case UP_MIN_DP
                        ' Same two drop rules as above, now using P2 at the regulator inlet, with
                        ' code -104.
                        Case 1   'Check Pressure Drop Based On DP_UP Setting
                            If (P2 - P5) < DP_UP Then
                                DCK_PASS = -104
                                GoTo EXIT_SUB
                            End If
                        Case Else   'Check Pressure Drop Based On Up Stream Pipe To Have Positive Flow
                            If (P2 - P3) < DP_UP Then
                                DCK_PASS = -104
                                GoTo EXIT_SUB
                            End If
                    End Select

                    'Calculate Up Stream Regulator Based On Changed Up Stream Pressures
                    If Calc_Reg("P2", UP_REG, CG_UP, Q_OUT, P2 + PATM, CK_P3, PATM, pb, tb, sg, TF12, cpcv, 1, MODE_UP, 0, UP_MIN_DP) < 1 Then
                        'Error Calculating - Exit The Calculation
                        DCK_PASS = -4
                        GoTo EXIT_SUB
                    End If
                    ' The regulator's outlet for inlet P2 comes back absolute and is made gauge.
                    ' If it falls below the P3 the downstream side needs, the setup fails with
                    ' -106.
                    CK_P3 = CK_P3 - PATM
                    If CK_P3 < P3 Then
                        DCK_PASS = -106
                        GoTo EXIT_SUB
                    End If
                    ' TF34 is recomputed from P2 rather than P1 so the next pass uses the
                    ' temperature after the supply pipe.
                    TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)

                    'Check For Pressure Convergence
                    If Math.Abs(P3 - AMB_P3) <= P_TOL Then Exit Do
                    ' The new P3 becomes the reference for the next pass's convergence test.
                    AMB_P3 = P3
                Loop

            ' Here the supply side is known, so P2 and the upstream regulator outlet P3 are
            ' computed once, and only the downstream pressure P5 is iterated.
            Case 1
                P6 = SET_P2
                'Calculate Up Stream Loading Pressure
                If SPLY_CNT <> 0 Then
                    If Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        DCK_PASS = -5
                        GoTo EXIT_SUB
                    End If
                Else
                    'Assume That Up Stream Supply Pressure Equals Down/Outlet Pressure - No Piping In Between
                    P2 = P1
                End If
                ' The supply must cover the outlet setting plus the downstream minimum drop. For
                ' example, P6 = 20 and DP_DN = 4.9999 need P2 of at least 24.9999, otherwise the
                ' code returns -110.
                If P2 < (P6 + DP_DN) Then
                    DCK_PASS = -110
                    GoTo EXIT_SUB
                End If

                'Calculate Up Stream Regulator
                If Calc_Reg("P2", UP_REG, CG_UP, Q_OUT, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1, MODE_UP, 0, UP_MIN_DP) < 1 Then
                    'Error Calculating - Exit The Calculation
                    DCK_PASS = -4
                    GoTo EXIT_SUB
                End If
                ' Converts the regulator outlet from absolute to gauge before the pipe and
                ' temperature steps use it.
                P3 = P3 - PATM

                'Calculate Up Stream Temperature
                TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)

                'Calculate Intermediate Piping Pressure Based On Flow Rate
                If INT_CNT <> 0 Then
                    ' In "P2" mode the intermediate pipe is carried forward from P3 to its outlet
                    ' P4.
                    If Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        DCK_PASS = -5
                        GoTo EXIT_SUB
                    End If
                Else
                    'Assume That Intermediate Pressure Equals Regulator 2 Outlet Pressure - No Piping In Between
                    P4 = P3
                End If
                ' The pressure reaching the downstream regulator must still exceed the outlet
                ' setting by DP_DN, otherwise the code returns -112.
                If (P4 - P6) < DP_DN Then
                    DCK_PASS = -112
                    GoTo EXIT_SUB
                End If
                ' P5 starts equal to the outlet setting as the first guess for the loop below.
                P5 = P6

                'Calculate Downstream Regulator
                AMB_P3 = P5
                ' Each pass re-solves P5 from the outlet through the downstream pipe, works out
                ' the inlet the downstream regulator needs, and checks it against the available
                ' P4. The loop ends when P5 moves by no more than P_TOL.
                Do
                    'Calculate Pipe Temperatures
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)

                    'Calculate Downstream Pressure Based On Flow Rate
                    If DN_CNT <> 0 Then
                        Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        'Assume That Downstream Pressure Equals Outlet Pressure - No Piping In Between
                        P5 = P6
                    End If

                    'Calculate Regulator
                    If Calc_Reg("P1", DN_REG, CG_DN, Q_OUT, IN_P2, P5 + PATM, PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0) < 1 Then
                        'Error Calculating - Exit The Calculation
                        DCK_PASS = -6
                        GoTo EXIT_SUB
                    End If
                    ' The required inlet is made gauge and then raised to at least P5 + DP_DN,
                    ' using the same floor rule as the other branch.
                    IN_P2 = IN_P2 - PATM
                    If (IN_P2 - P5) < DP_DN Then IN_P2 = P5 + DP_DN

                    'Verify Intermediate Pressure Is Sufficient
                    If IN_P2 > P4 Then
                        ' The downstream regulator needs more inlet pressure than the intermediate
                        ' pipe delivers, so the setup fails with -113.
                        DCK_PASS = -113
                        GoTo EXIT_SUB
                    End If
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)

                    'Check For Pressure Convergence
                    If Math.Abs(P5 - AMB_P3) <= P_TOL Then Exit Do
                    ' Stores this pass's P5 for the next convergence comparison.
                    AMB_P3 = P5
                Loop

        End Select

        'Calculate Outlet Pressure Based On Flow Rate
        If OUT_CNT <> 0 Then
            ' Carries the outlet pipe forward from P6 to P7, and fails with -5 when Calc_Pipe
            ' reports an error.
            If Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_OUT, P6, P7, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) Then
                DCK_PASS = -5
                GoTo EXIT_SUB
            End If
        Else
            'Assume That Outlet Pressure Equals Inlet Pressure - No Piping In Between
            P7 = P6
        End If

        'Reset Error Check
        EMP_PSV = 1

        If EMP_PSV = 0 Then
            DCK_PASS = -2
        Else
            'Calculate Regulator With Actual Regulator Settings
            Select Case UP_MONITOR
                Case 0, 2
                    ' Calls the controlling regulator in "CG" mode with the final absolute inlet
                    ' and outlet pressures. Mode 1 uses the downstream pair, P4 and P5.
                    Calc_Reg("CG", UP_REG, CG_UP, Q_OUT, P2 + PATM, P3 + PATM, PATM, pb, tb, sg, TF12, cpcv, 1, 0, 0, 0)
                Case 1
                    Calc_Reg("CG", DN_REG, CG_DN, Q_OUT, P4 + PATM, P5 + PATM, PATM, pb, tb, sg, TF34, cpcv, 1, 0, 0, 0)
            End Select
        End If

        'Calculate Pipe Velocities
        If SUPPLY_PIPE_ID <> 0 Then
            ' Each pipe velocity uses the pressure at one fixed point (P2, P4, P6 or P7) and that
            ' section's temperature. A zero diameter, meaning no data, gives a velocity of 0.
            VEL_12 = Calc_Velocity(Q_OUT, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)
        Else
            VEL_12 = 0
        End If
        If INTER_PIPE_ID <> 0 Then
            VEL_34 = Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)
        Else
            VEL_34 = 0
        End If
        If OUTLET_PIPE_ID <> 0 Then
            VEL_56 = Calc_Velocity(Q_OUT, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_56 = 0
        End If
        If OUT_PIPE_ID <> 0 Then
            VEL_67 = Calc_Velocity(Q_OUT, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_67 = 0
        End If

        'Get Regulator Velocities
        Dim REG_D As Single = REG(UP_REG).D
        ' The regulator diameter is first scaled by the unit factor for its DUS value. A missing
        ' diameter gives -1 instead of 0, so callers can tell a regulator with no size from a pipe
        ' with no flow section.
        If REG_D <> 0 Then
            REG_D = REG_D * Calc_Fact("DUS", REG(UP_REG).DUS, 0)
            VEL_UP = Calc_Velocity(Q_OUT, REG_D, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
        Else
            VEL_UP = -1
        End If
        REG_D = REG(DN_REG).D
        If REG_D <> 0 Then
            REG_D = REG_D * Calc_Fact("DUS", REG(DN_REG).DUS, 0)
            VEL_DN = Calc_Velocity(Q_OUT, REG_D, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_DN = -1
        End If

        'Verify Pressure Drop
        Select Case UP_MIN_DP
            ' The drop checks are repeated on the final, converged pressures, returning -120 for
            ' the upstream rule and -121 for the downstream rule.
            Case 1   'Check Pressure Drop Based On DP_UP Setting
                If (P2 - P5) < DP_UP Then
                    DCK_PASS = -120
                    GoTo EXIT_SUB
                End If
            Case Else   'Check Pressure Drop Based On Up Stream Pipe To Have Positive Flow
                If (P2 - P3) < DP_UP Then
                    DCK_PASS = -120
                    GoTo EXIT_SUB
                End If
        End Select

        'Verify Pressure Drop
        If (P4 - P5) < DP_DN Then
            DCK_PASS = -121
            GoTo EXIT_SUB
        End If

' This is the single exit for success and for every failure code, so the wait state is always
' cleared before returning.
EXIT_SUB:
        On Error GoTo 0
        'Restore Mouse Pointer And Return
        Set_App_Wait(0)
        Return DCK_PASS

CHK_ERROR:
        ' Any runtime error becomes return code -1.
        DCK_PASS = -1
        Resume EXIT_SUB

    End Function

    ''' <summary>
    ''' Reads the outlet components and the required flow. It returns 1 when they are usable, -99
    ''' when the user declines to continue or a value is rejected (with the matching box focused on
    ''' tab 6), and -93 after a runtime error.
    ''' </summary>
    Public Function Get_Out_Pipe(ByRef EQ As Short,
                                 ByRef D As Single,
                                 ByRef L As Single,
                                 ByRef R As Single,
                                 ByRef Q_OUT As Double,
                                 ByRef Q_OUT_CK As Double,
                                 ByRef ALLOW_EMPTY As Short) As Short

        Get_Out_Pipe = 1
        On Error GoTo CHK_ERROR

        ' Fills D, L and R from the items in the outlet list box, for the equation code EQ the
        ' caller passes.
        Get_Comp_Values(Me.COMP_OUT, EQ, D, L, R, 0, 0, 0, 0)
        ' The typed flow is multiplied by the factor for the unit chosen in UNIT_LST_QUS. Q_OUT_CK
        ' keeps the same value.
        Q_OUT = CVal(Me.DAT_QREQ.Text) * Calc_Fact("QUS", Me.UNIT_LST_QUS.Text, 0)
        Q_OUT_CK = Q_OUT

        'Check For Components Assigned To The Outlet Piping
        If Me.COMP_OUT.Items.Count = 0 Then
            ' A nonzero ALLOW_EMPTY skips the prompt. Otherwise only an explicit Yes continues,
            ' and because No is the default button, pressing Enter stops the calculation.
            If ALLOW_EMPTY = 0 Then
                If VB.MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...",
                             VB.MsgBoxStyle.Exclamation + VB.MsgBoxStyle.YesNo + VB.MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> VB.MsgBoxResult.Yes Then
                    Me.TAB.SelectedIndex = 6
                    Me.COMP_OUT.Focus()
                    Get_Out_Pipe = -99
                    Exit Function
                End If
            End If
        Else
            'Check Values
            If D <= 0 Then
                VB.MsgBox("Unacceptable Outlet Piping Diameter Value.", VB.MsgBoxStyle.OkOnly + VB.MsgBoxStyle.Critical, "LantaNia Error...")
                Me.TAB.SelectedIndex = 6
                Me.COMP_OUT.Focus()
                Get_Out_Pipe = -99
                Exit Function
            End If
            If L <= 0 Then
                VB.MsgBox("Unacceptable Outlet Piping Length Value.", VB.MsgBoxStyle.OkOnly + VB.MsgBoxStyle.Critical, "LantaNia Error...")
                Me.TAB.SelectedIndex = 6
                Me.COMP_OUT.Focus()
                Get_Out_Pipe = -99
                Exit Function
            End If
        End If
        ' The flow is checked whether or not the list is empty, so zero or negative flow always
        ' stops the calculation.
        If Q_OUT <= 0 Then
            VB.MsgBox("Unacceptable Downstream Flow Rate Value.", VB.MsgBoxStyle.OkOnly + VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Me.TAB.SelectedIndex = 6
            Me.DAT_QREQ.Focus()
            Get_Out_Pipe = -99
            Exit Function
        End If


EXIT_SUB:
        On Error GoTo 0
        'Restore Mouse Pointer And Return
        Exit Function

CHK_ERROR:
        ' A runtime error returns -93 and clears the wait state here, because this function can
        ' also be called outside Calc_Fail.
        Get_Out_Pipe = -93
        Set_App_Wait(0)
        Resume EXIT_SUB

    End Function

#End Region
    ''' <summary>
    ''' IDX 0 stops TMR_0, zeroes its counter and hides TMR_OBJ. IDX 1 zeroes TMR_CNT(1), restores
    ''' every tab caption and clears every tab flag. Any other IDX does nothing.
    ''' </summary>
    Public Sub Reset_TMR(ByRef IDX As Short)

        'Reload Tab Controls And All Elements To Have Their Original Text
        'And Reset The Count

        Select Case IDX
            Case 0
                Me.TMR_0.Enabled = False
                TMR_CNT(IDX) = 0
                ' The late-bound Visible call on TMR_OBJ runs under Resume Next, so a failure
                ' there does not stop the reset.
                On Error Resume Next
                TMR_OBJ.Visible = False
                On Error GoTo 0
            Case 1
                TMR_CNT(IDX) = 0
                Dim I As Short
                ' TB_CAP and TB_BAD need at least as many entries as there are tab pages, or the
                ' indexing here fails.
                For I = 0 To (Me.TAB.TabPages.Count - 1)
                    Me.TAB.TabPages.Item(I).Text = TB_CAP(I)
                    TB_BAD(I) = 0
                Next
        End Select
    End Sub
    ''' <summary>
    ''' Each result box maps to one tab: the velocity boxes S, UP, I, DN, D and O set flags 1 to 6,
    ''' and any of the capacity or allowance boxes sets flag 7. Tab 0 is never flagged. Flags are
    ''' only ever set here; they stay set until Reset_TMR(1) clears them.
    ''' </summary>
    Public Sub Ck_Error()

    'This Sub Checks The Result Boxes For Values Shown In Red
    'And Starts The Timer That Flags The Tabs Holding Them
    'This Only Checks Data Boxes Not OptionButtons, CheckBoxs Or ListBoxes

    If PREF(PREF_IDX_FLASH_TAB) = 0 Then Exit Sub

    Dim CK_BAD, I, X As Short

    CK_BAD = 0
    ' ToOle returns the colour in OLE's BGR order, where 255 is pure red.
    If System.Drawing.ColorTranslator.ToOle(DAT_VEL_S.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If CK_BAD Then
        I = 1 : TB_BAD(I) = 1
    End If

    CK_BAD = 0
    If System.Drawing.ColorTranslator.ToOle(DAT_VEL_UP.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If CK_BAD Then
        I = 1 : TB_BAD(I + 1) = 1
    End If

    CK_BAD = 0
    If System.Drawing.ColorTranslator.ToOle(DAT_VEL_I.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If CK_BAD Then
        I = 1 : TB_BAD(I + 2) = 1
    End If

    CK_BAD = 0
    If System.Drawing.ColorTranslator.ToOle(DAT_VEL_DN.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If CK_BAD Then
        I = 1 : TB_BAD(I + 3) = 1
    End If

    CK_BAD = 0
    If System.Drawing.ColorTranslator.ToOle(DAT_VEL_D.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If CK_BAD Then
        I = 1 : TB_BAD(I + 4) = 1
    End If

    CK_BAD = 0
    If System.Drawing.ColorTranslator.ToOle(DAT_VEL_O.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If CK_BAD Then
        I = 1 : TB_BAD(I + 5) = 1
    End If

    ' Any one of the five capacity and allowance boxes shown in red flags tab 7.
    CK_BAD = 0
    If System.Drawing.ColorTranslator.ToOle(DAT_MAXCAP.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If System.Drawing.ColorTranslator.ToOle(DAT_REQCAP.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If System.Drawing.ColorTranslator.ToOle(DAT_ALLOWUP.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If System.Drawing.ColorTranslator.ToOle(DAT_ALLOWINT.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If System.Drawing.ColorTranslator.ToOle(DAT_ALLOWDN.ForeColor) = 255 Then
        CK_BAD = 1
    End If
    If CK_BAD Then TB_BAD(7) = 1
    ' TMR_1 starts if any tab is flagged, including flags left from earlier calls that have not
    ' yet been reset.
    For X = 0 To (Me.TAB.TabPages.Count - 1)
        If TB_BAD(X) Then
            Me.TMR_1.Enabled = True
            Exit For
        End If
    Next

    End Sub

End Class
