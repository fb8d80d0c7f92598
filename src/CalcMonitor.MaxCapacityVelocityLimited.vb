Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 1 on success or a negative status: -1 runtime error, -2 no search ran (UP_MONITOR
    ''' outside 0 to 2), -4 or -6 upstream or downstream regulator calculation failed, -5 pipe
    ''' calculation failed, -52 outlet below absolute zero, -53 or -54 a set-pressure drop is short
    ''' in mode 2, -60 a regulator with EQ_C 9, -99 rejected inputs, -120 or -121 a minimum
    ''' regulator drop is missed at the final flow. Any other non-1 value comes straight from the
    ''' Get_ helpers. The found flow and its pressures, temperatures and velocities are written back
    ''' through the ByRef arguments.
    ''' </summary>
    Public Function Calc_Max_Vel(ByRef UP_MONITOR As Short, ByRef P1 As Single, ByRef SET_P1 As Single, ByRef SET_P2 As Single, ByRef P2 As Single, ByRef P3 As Single, ByRef P4 As Single, ByRef P5 As Single, ByRef P6 As Single, ByRef P7 As Single, ByRef Q_OUT As Double, ByRef Q_OUT_CK As Double, ByRef DP_UP As Single, ByRef DP_DN As Single, ByRef CG_UP As Single, ByRef CG_DN As Single, ByRef MODE_UP As Short, ByRef MODE_DN As Short, ByRef VEL_12 As Single, ByRef VEL_34 As Single, ByRef VEL_56 As Single, ByRef VEL_67 As Single, ByRef VEL_UP As Single, ByRef VEL_DN As Single, ByRef TF12 As Single, ByRef TF34 As Single, ByRef TF56 As Single, ByRef ALLOW_EMPTY As Short, ByRef UP_MIN_DP As Short, ByRef pb As Single, ByRef tb As Single, ByRef sg As Single, ByRef mu As Single, ByRef cpcv As Single, ByRef patm_method As Short) As Short
        Dim TOL As Double
        Dim ma As Double
        Dim HOLDQ As Single
        Dim Qr As Double
        Dim k As Short
        Dim itime As Short

        Dim SUPPLY_EFF, SUPPLY_ROUGH, SUPPLY_PIPE_LENGTH, SUPPLY_PIPE_ID, ELEV, EFF_FACT As Single
        Dim EQ_SUPPLY As Short
        Dim INTER_PIPE_LENGTH, INTER_PIPE_ID, INTER_EFF, INTER_PIPE_ROUGH As Single
        Dim UP_REG, EQ_INTER As Short
        Dim OUTLET_PIPE_LENGTH, OUTLET_PIPE_ID, OUTLET_PIPE_ROUGH, UP_REG_DIA, OUTLET_EFF As Single
        Dim DN_REG, EQ_OUTLET As Short
        Dim ZB, OUT_PIPE_LENGTH, OUT_PIPE_ID, DN_REG_DIA, OUT_ROUGH As Single

        Dim VelLimit As Single
        Dim VelActual As Single

        Dim holdVel12 As Single
        Dim P6_REG, SET_P As Single
        Dim Q_UP, Q_DN As Double

        Dim rt As Short


        ' The status starts at 1, and each setup helper's result is stored in it. Any value other
        ' than 1 ends the function with that value as the return code.
        Calc_Max_Vel = 1
        ' A runtime error in any step jumps to Err3, which returns -1 and still passes through
        ' Vel_Exit so the wait state is cleared.
        On Error GoTo Err3

        Dim n_up_allow, n_int_allow, n_down_allow, n_out_allow As Short

        ' Each n_*_allow holds the item count of a component list. A count of zero means that pipe
        ' section is left out, and the search carries the pressure across it unchanged.
        n_up_allow = COMP_SUPPLY.Items.Count
        Calc_Max_Vel = Get_Supply_Data(EQ_SUPPLY, SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_ROUGH, SUPPLY_EFF, ELEV, TF12, PATM, EFF_FACT, ALLOW_EMPTY, patm_method)

        If Calc_Max_Vel <> 1 Then GoTo Vel_Exit
        Calc_Max_Vel = Get_Up_Reg(UP_MONITOR, SET_P1, DP_UP, CG_UP, UP_REG, 0)
        If Calc_Max_Vel <> 1 Then GoTo Vel_Exit
        ' Taking 0.0001 off a nonzero minimum drop lets a drop exactly equal to the entered value
        ' pass the later "< DP_UP" tests despite Single rounding. A zero minimum is left at zero.
        If DP_UP <> 0# Then DP_UP = DP_UP - 0.0001
        ' A regulator whose EQ_C is 9 is refused with -60 before any flow is tried. The same test
        ' is made for the downstream regulator below.
        If FNCT_PROP.REG(UP_REG).EQ_C = 9 Then
            Calc_Max_Vel = -60
            GoTo Vel_Exit
        End If

        n_int_allow = COMP_INT.Items.Count
        Calc_Max_Vel = Get_Int_Data(EQ_INTER, INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_PIPE_ROUGH, INTER_EFF, EFF_FACT, ALLOW_EMPTY)
        If Calc_Max_Vel <> 1 Then GoTo Vel_Exit
        Calc_Max_Vel = Get_Dn_Reg(SET_P2, DP_DN, CG_DN, DN_REG, 0)
        If Calc_Max_Vel <> 1 Then GoTo Vel_Exit
        If DP_DN <> 0# Then DP_DN = DP_DN - 0.0001
        If FNCT_PROP.REG(DN_REG).EQ_C = 9 Then
            Calc_Max_Vel = -60
            GoTo Vel_Exit
        End If

        n_down_allow = COMP_DOWN.Items.Count
        Calc_Max_Vel = Get_Dn_Pipe(EQ_OUTLET, OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_PIPE_ROUGH, OUTLET_EFF, EFF_FACT, ALLOW_EMPTY)
        If Calc_Max_Vel <> 1 Then GoTo Vel_Exit

        n_out_allow = COMP_OUT.Items.Count
        Calc_Max_Vel = Get_Out_Pipe(EQ_OUTLET, OUT_PIPE_ID, OUT_PIPE_LENGTH, OUT_ROUGH, Q_OUT, Q_OUT_CK, ALLOW_EMPTY)
        If Calc_Max_Vel <> 1 Then GoTo Vel_Exit

        ' A zero result from the general-property check stops the run with -99.
        If Ck_GP_Values(GP, 1, 1, 0) = 0 Then
            Calc_Max_Vel = -99
            GoTo Vel_Exit
        End If

        ' A negative atmospheric pressure sends the user to the property tab and leaves without a
        ' search.
        If PATM < 0! Then
            MsgBox("Unacceptable Atmospheric Pressure Value.",
                   0 + MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_Z.Focus()
            Calc_Max_Vel = -99
            GoTo Vel_Exit
        End If

        ' Modes 0 and 2 need the upstream set pressure at or above the downstream one. Mode 1
        ' needs the reverse. A violation returns -99.
        Select Case UP_MONITOR
            Case 0, 2
                If SET_P1 < SET_P2 Then
                    MsgBox("The Upstream Set Pressure Must Be Greater Than The Downstream Set Pressure.",
                           0 + MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 2
                    DAT_PSET_UP.Focus()
                    Calc_Max_Vel = -99
                    GoTo Vel_Exit
                End If
            Case 1
                If SET_P1 > SET_P2 Then
                    MsgBox("The Upstream Set Pressure Must Be Less Than The Downstream Set Pressure.",
                           0 + MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 2
                    DAT_PSET_UP.Focus()
                    Calc_Max_Vel = -99
                    GoTo Vel_Exit
                End If
        End Select
        '*** end of major error checking ***

        itime = 0
        rt = 0
        ' ZF is set to 1 before the search and passed to every pipe and velocity call. ZB is
        ' likewise a fixed 1 passed to every Calc_Velocity call.
        ZF = 1.0!
        ZB = 1.0!
        ' UP_REG_DIA and DN_REG_DIA are the regulator diameters converted by the "DUS" unit factor,
        ' with negatives clamped to zero. A zero value switches off that regulator's velocity
        ' check, and the regulator velocity is then reported as -1.
        UP_REG_DIA = FNCT_PROP.REG(UP_REG).D * Calc_Fact("DUS", FNCT_PROP.REG(UP_REG).DUS, 0)

        If UP_REG_DIA < 0.0! Then UP_REG_DIA = 0.0!
        DN_REG_DIA = FNCT_PROP.REG(DN_REG).D * Calc_Fact("DUS", FNCT_PROP.REG(DN_REG).DUS, 0)
        If DN_REG_DIA < 0.0! Then DN_REG_DIA = 0.0!
        ' The wait state set here is always undone at Vel_Exit, on every exit path.
        Call Set_App_Wait(-1)

        Select Case UP_MONITOR
            ' In mode 0 one bracketed search walks the whole chain for each trial flow: supply
            ' pipe, upstream regulator, intermediate pipe, downstream regulator, downstream pipe,
            ' then outlet pipe. Any failed limit ends the sweep at that flow.
            Case 0
                ' Qr is the lower bound of the bracket and TOL the upper bound. The search starts
                ' over 0 to 1e9. The upper bound is never raised, so a line that passes every
                ' check ends near 1e9.
                TOL = 1000000000.0#
                Qr = 0.0#
                SET_P = SET_P2
                ' The downstream pressures are seeded at the controlled set pressure. P5 then
                ' carries over from one trial flow to the next.
                P6 = SET_P
                P5 = P6
                rt = 0
Adnew0:
                ' Each sweep tries 11 evenly spaced flows from Qr to TOL. For example, with a
                ' limit near 3.45e8, a step of 1e8 passes 1e8 to 3e8 and fails at 4e8, so the
                ' bracket becomes 3e8 to 4e8. A step of 1e7 then narrows it to 3.4e8 to 3.5e8.
                ma = (TOL - Qr) / 10
                HOLDQ = 0.0!
                itime = itime + 1
                For k = 0 To 10
                    Q_OUT = Qr + k * ma

                    ' Zero and negative flows are skipped rather than tested, so a sweep that
                    ' starts at 0 can never fail on its first point.
                    If Q_OUT <= 0.0# Then GoTo cont0

                    ' With no supply pipe, or no supply size or length data, the regulator inlet
                    ' pressure equals the supply pressure.
                    If n_up_allow = 0 Then P2 = P1 : GoTo jn0
                    If SUPPLY_PIPE_ID = 0.0! Or SUPPLY_PIPE_LENGTH = 0.0! Then P2 = P1 : GoTo jn0
                    If FNCT_PIPECALC.Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2,
                                               ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                        Calc_Max_Vel = -5
                        GoTo Vel_Exit
                    End If
                    VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF12, sg, 0, 0)
                    VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)
                    ' A supply-pipe velocity above the limit marks this flow as too large. Exit
                    ' For leaves k and Q_OUT at the failing point for the bracket update.
                    If VelActual > VelLimit Then Exit For
jn0:
                    ' The regulator inlet must stay at least DP_DN above the controlled set
                    ' pressure, or this flow fails.
                    If P2 < SET_P + DP_DN Then Exit For

                    ' Calc_Reg works in absolute pressure, so gauge values have PATM added and its
                    ' outlet result has PATM taken away. A result below 1 is treated as a
                    ' calculation failure and returns -4.
                    If FNCT_REG.Calc_Reg("P2", UP_REG, CG_UP, Q_OUT, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1.0!, MODE_UP, 0, UP_MIN_DP) < 1 Then
                        Calc_Max_Vel = -4
                        GoTo Vel_Exit
                    End If
                    P3 = P3 - PATM
                    ' When UP_MIN_DP is set, the required upstream drop is measured from P2 to P5
                    ' and fails the flow. Otherwise the outlet P3 is lowered so the drop P2 to P3
                    ' is at least DP_UP.
                    If UP_MIN_DP <> 0 Then
                        '*** keeps the pressure drop positive ***
                        If P2 - P5 < DP_UP Then Exit For
                    Else
                        If P2 - P3 < DP_UP Then P3 = P2 - DP_UP
                    End If
                    If P3 < SET_P + DP_DN Then Exit For
                    ' The gas temperature after the regulator is the inlet temperature plus the
                    ' change Calc_T_JT returns for the drop from P2 to P3.
                    TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)
                    If UP_REG_DIA <> 0.0! Then
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, UP_REG_DIA, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    End If

                    ' The intermediate pipe is solved at this flow from P3 to give P4. Its return
                    ' value is not checked, unlike the supply and outlet pipes.
                    If n_int_allow <> 0 Then
                        If INTER_PIPE_ID = 0.0! Or INTER_PIPE_LENGTH = 0.0! Then P4 = P3 : GoTo jn1
                        FNCT_PIPECALC.Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4,
                                                ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P4 = P3
                    End If
jn1:
                    If P4 < SET_P + DP_DN Then Exit For
                    ' The downstream regulator's achievable outlet goes to P6_REG. A failed
                    ' calculation returns -6.
                    If FNCT_REG.Calc_Reg("P2", DN_REG, CG_DN, Q_OUT, P4 + PATM, P6_REG, PATM, pb, tb, sg, TF34, cpcv, 1.0!, MODE_DN, 0, 0) < 1 Then
                        Calc_Max_Vel = -6
                        GoTo Vel_Exit
                    End If
                    P6_REG = P6_REG - PATM
                    ' This keeps at least DP_DN across the downstream regulator. The flow then
                    ' fails if that leaves the outlet below the set pressure.
                    If P4 - P6_REG < DP_DN Then P6_REG = P4 - DP_DN
                    If P6_REG < SET_P Then Exit For
                    ' P5 here is still the value left by the previous trial flow, or the seeded
                    ' set pressure on the first one, because the downstream pipe is solved after
                    ' this line.
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)
                    If DN_REG_DIA <> 0.0! Then
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF56, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, DN_REG_DIA, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    End If

                    If n_down_allow <> 0 Then
                        If OUTLET_PIPE_ID = 0.0! Or OUTLET_PIPE_LENGTH = 0.0! Then P5 = P6 : GoTo jn2
                        ' The downstream pipe is called in "P1" mode with P6 held at the set
                        ' pressure. P5 then gives the pressure this flow needs at the regulator
                        ' outlet.
                        FNCT_PIPECALC.Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6,
                                                ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P5 = P6
                    End If
jn2:
                    ' The flow fails if the downstream pipe needs more pressure at the regulator
                    ' outlet than the regulator can deliver.
                    If P5 > P6_REG Then Exit For
                    If n_out_allow <> 0 Then
                        If OUT_PIPE_ID = 0.0! Or OUT_PIPE_LENGTH = 0.0! Then P7 = P6 : GoTo jn3
                        If FNCT_PIPECALC.Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_OUT, P6, P7,
                                                   ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                            Calc_Max_Vel = -5
                            GoTo Vel_Exit
                        End If
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P7 = P6
                    End If
jn3:
                    ' Gauge pressure below -PATM means a negative absolute pressure at the outlet
                    ' end.
                    If P7 < -PATM Then Exit For 'The Test Fails So Do Not Run The Calc
                    ' On the final pass (rt = 2), the first flow that clears every check ends the
                    ' search. Its pressures and temperatures are left in the ByRef outputs.
                    If rt = 2 Then GoTo nxt0
cont0:
                Next k
                ' Once the final pass is done, whether it finished or broke out, the search is
                ' over.
                If rt <> 0 Then GoTo nxt0
                ' When the step falls below Q_TOL, the upper bound is pulled back one step to the
                ' last passing flow and one final sweep is run.
                If ma < Q_TOL Then
                    rt = 2
                    TOL = Q_OUT - ma
                Else
                    ' Otherwise the new bracket is the last passing flow to the failing one. If
                    ' every flow passed, k is 11 and Q_OUT equals TOL, so the bracket just shrinks
                    ' to its top step.
                    Qr = Q_OUT - ma
                    If Qr < 0.0# Then
                        Qr = 0.0#
                        TOL = Qr + ma
                    Else
                        ' A failure at k = 0 means no point in the bracket passed, so the lower
                        ' bound drops back to zero and the next sweep restarts from there.
                        If k = 0 Then Qr = 0.0#
                        TOL = Q_OUT
                    End If
                End If
                GoTo Adnew0
nxt0:

            Case 1
                ' Mode 1 runs the same forward walk with the upstream set pressure as the
                ' controlled value. After each forward pass it works back from P5 through the
                ' downstream regulator and intermediate pipe to recover P4 and P3.
                rt = 0
                TOL = 9999999999.0#
                Qr = 0.0#
                SET_P = SET_P1
                P6 = SET_P
                P5 = P6
Adnew1:
                ma = (TOL - Qr) / 10
                HOLDQ = 0.0!
                itime = itime + 1
                For k = 0 To 10
                    Q_OUT = Qr + k * ma
                    If Q_OUT = 0.0# Then GoTo cont1
                    If n_up_allow = 0 Then P2 = P1 : GoTo jn4
                    If SUPPLY_PIPE_ID = 0.0! Or SUPPLY_PIPE_LENGTH = 0.0! Then P2 = P1 : GoTo jn4
                    If FNCT_PIPECALC.Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2,
                                               ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                        Calc_Max_Vel = -5
                        GoTo Vel_Exit
                    End If
                    VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF12, sg, 0, 0)
                    VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)
                    If VelActual > VelLimit Then Exit For
jn4:
                    If P2 < SET_P + DP_DN Then Exit For
                    ' In mode 1 the last Calc_Reg argument is fixed at 1 instead of taking
                    ' UP_MIN_DP.
                    If FNCT_REG.Calc_Reg("P2", UP_REG, CG_UP, Q_OUT, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1.0!, MODE_UP, 0, 1) < 1 Then
                        Calc_Max_Vel = -4
                        GoTo Vel_Exit
                    End If
                    P3 = P3 - PATM
                    ' In mode 1 with UP_MIN_DP set, neither the drop test nor the P3 clamp is
                    ' applied.
                    If UP_MIN_DP <> 0 Then
                        '*** keeps the pressure drop positive ***
                    Else
                        If P2 - P3 < DP_UP Then P3 = P2 - DP_UP
                    End If
                    If P3 < SET_P + DP_DN Then Exit For
                    TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)
                    If UP_REG_DIA <> 0.0! Then
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, UP_REG_DIA, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    End If

                    If n_int_allow <> 0 Then
                        If INTER_PIPE_ID = 0.0! Or INTER_PIPE_LENGTH = 0.0! Then P4 = P3 : GoTo jn5
                        FNCT_PIPECALC.Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4,
                                                ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P4 = P3
                    End If
jn5:
                    If P4 < SET_P + DP_DN Then Exit For
                    If FNCT_REG.Calc_Reg("P2", DN_REG, CG_DN, Q_OUT, P4 + PATM, P6_REG, PATM, pb, tb, sg, TF34, cpcv, 1.0!, MODE_DN, 0, 0) < 1 Then
                        Calc_Max_Vel = -6
                        GoTo Vel_Exit
                    End If
                    P6_REG = P6_REG - PATM
                    If P6_REG < SET_P Then Exit For

                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)
                    If DN_REG_DIA <> 0.0! Then
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF56, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, DN_REG_DIA, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    End If

                    If n_down_allow <> 0 Then
                        If OUTLET_PIPE_ID = 0.0! Or OUTLET_PIPE_LENGTH = 0.0! Then P5 = P6 : GoTo jn6
                        FNCT_PIPECALC.Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6,
                                                ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P5 = P6
                    End If
jn6:
                    If P5 > P6_REG Then Exit For
                    If n_out_allow <> 0 Then
                        If OUT_PIPE_ID = 0.0! Or OUT_PIPE_LENGTH = 0.0! Then P7 = P6 : GoTo jn7
                        If FNCT_PIPECALC.Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_OUT, P6, P7,
                                                   ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                            Calc_Max_Vel = -5
                            GoTo Vel_Exit
                        End If
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P7 = P6
                    End If
jn7:
                    If P7 < -PATM Then Exit For
                    ' Calc_Reg in "P1" mode takes the absolute outlet P5 + PATM and returns the
                    ' regulator inlet in P4. PATM is then removed to give gauge pressure.
                    FNCT_REG.Calc_Reg("P1", DN_REG, CG_DN, Q_OUT, P4, P5 + PATM, PATM, pb, tb, sg, TF34, cpcv, 1.0!, MODE_DN, 0, 0)
                    P4 = P4 - PATM
                    If n_int_allow <> 0 Then
                        ' The intermediate pipe in "P1" mode recovers P3 from the back-solved P4.
                        ' The velocity checks are then repeated at those pressures.
                        FNCT_PIPECALC.Calc_Pipe(EQ_INTER, "P1", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4,
                                                ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P3 = P4
                    End If
                    If UP_REG_DIA <> 0.0! Then
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_OUT, UP_REG_DIA, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    End If
                    If rt = 2 Then GoTo nxt1
cont1:
                Next k
                If rt <> 0 Then GoTo nxt1
                If ma < Q_TOL Then
                    rt = 2
                    TOL = Q_OUT - ma
                Else
                    Qr = Q_OUT - ma
                    If Qr < 0 Then
                        Qr = 0.0#
                        TOL = Qr + ma
                    Else
                        If k = 0 Then Qr = 0.0#
                        TOL = Q_OUT
                    End If
                End If
                GoTo Adnew1
nxt1:

                ' If no positive flow was found, the flow is reported as zero and both downstream
                ' temperatures fall back to the supply temperature.
                If Q_OUT <= 0.0# Then
                    Q_OUT = 0.0#
                    TF34 = TF12
                    TF56 = TF34
                End If
                ' The back-solve is repeated at the final flow, so P4 and P3 match Q_OUT rather
                ' than the last trial point.
                FNCT_REG.Calc_Reg("P1", DN_REG, CG_DN, Q_OUT, P4, P5 + PATM, PATM, pb, tb, sg, TF34, cpcv, 1.0!, MODE_DN, 0, 0)
                P4 = P4 - PATM
                If n_int_allow <> 0 Then
                    FNCT_PIPECALC.Calc_Pipe(EQ_INTER, "P1", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4,
                                            ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P3 = P4
                End If

            ' Mode 2 runs two separate searches. Q_UP is the flow the supply pipe and upstream
            ' regulator can pass while holding SET_P1. Q_DN is the flow the rest of the station
            ' can pass starting from SET_P1. The smaller of the two is the station's flow.
            Case 2
                TOL = 1000000000.0#
                Qr = 0.0#
                rt = 0
Adnew2:
                ma = (TOL - Qr) / 10
                holdVel12 = 0.0!
                itime = itime + 1
                For k = 0 To 10
                    Q_UP = Qr + k * ma

                    If Q_UP <= 0.0# Then GoTo cont2
                    If n_up_allow = 0 Then P2 = P1 : GoTo jn8
                    If SUPPLY_PIPE_ID = 0.0! Or SUPPLY_PIPE_LENGTH = 0.0! Then P2 = P1 : GoTo jn8
                    If FNCT_PIPECALC.Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_UP, P1, P2,
                                               ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                        Calc_Max_Vel = -5
                        GoTo Vel_Exit
                    End If
                    VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF12, sg, 0, 0)
                    VelActual = FNCT_CALC.Calc_Velocity(Q_UP, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)
                    If VelActual > VelLimit Then Exit For
jn8:
                    ' UP_MIN_DP selects whether the upstream regulator's inlet margin is measured
                    ' against the upstream or the downstream set pressure.
                    Select Case UP_MIN_DP
                        Case 0
                            If P2 < SET_P1 + DP_UP Then Exit For
                        Case 1
                            If P2 < SET_P2 + DP_UP Then Exit For
                    End Select
                    If FNCT_REG.Calc_Reg("P2", UP_REG, CG_UP, Q_UP, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1.0!, MODE_UP, 0, 0) < 1 Then
                        Calc_Max_Vel = -4
                        GoTo Vel_Exit
                    End If
                    P3 = P3 - PATM
                    '*** use low const. pressure at pipeline specified by the UP_STREAM TAP ***
                    If P3 < SET_P1 Then Exit For
                    If P3 > SET_P1 Then P3 = SET_P1
                    TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)
                    If UP_REG_DIA <> 0.0! Then
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_UP, UP_REG_DIA, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    End If
                    If rt = 2 Then GoTo nxt2
cont2:
                Next k
                If rt <> 0 Then GoTo nxt2
                If ma < Q_TOL Then
                    rt = 2
                    TOL = Q_UP - ma
                Else
                    Qr = Q_UP - ma
                    If Qr < 0.0# Then
                        Qr = 0.0#
                        TOL = Qr + ma
                    Else
                        If k = 0 Then Qr = 0.0#
                    End If
                    TOL = Q_UP
                End If
                GoTo Adnew2
nxt2:
                ' No final pass means the upstream search never converged, and -50 is returned.
                ' The same test after the second search returns -51.
                If rt = 0 Then
                    Calc_Max_Vel = -50
                    GoTo Vel_Exit
                End If
                ' At the found Q_UP, the supply pressure must still exceed the chosen set pressure
                ' by DP_UP, or -54 is returned.
                Select Case UP_MIN_DP
                    Case 0
                        If P2 - SET_P1 < DP_UP Then
                            Calc_Max_Vel = -54
                            GoTo Vel_Exit
                        End If
                    Case 1
                        If P2 - SET_P2 < DP_UP Then
                            Calc_Max_Vel = -54
                            GoTo Vel_Exit
                        End If
                End Select

                ' The second search restarts the bracket and state. It begins at the upstream set
                ' pressure, with the downstream end seeded at SET_P2.
                itime = 0
                rt = 0
                TOL = 9999999999.0#
                Qr = 0.0#
                P3 = SET_P1
                P6 = SET_P2
                P5 = P6
Adnew3:
                ma = (TOL - Qr) / 10
                HOLDQ = 0.0!
                ' TF34 is worked out once per sweep from the P2 left by the upstream search,
                ' because P3 stays fixed at SET_P1 in this search.
                TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)
                itime = itime + 1
                For k = 0 To 10
                    Q_DN = Qr + k * ma
                    If Q_DN <= 0.0# Then GoTo cont3
                    If n_int_allow <> 0 Then
                        If INTER_PIPE_ID = 0.0! Or INTER_PIPE_LENGTH = 0.0! Then P4 = P3 : GoTo jn9
                        FNCT_PIPECALC.Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_DN, P3, P4,
                                                ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_DN, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P4 = P3
                    End If
jn9:
                    ' Without an intermediate pipe, the downstream regulator sees SET_P1 directly
                    ' as its inlet.
                    If FNCT_REG.Calc_Reg("P2", DN_REG, CG_DN, Q_DN, P4 + PATM, P6_REG, PATM, pb, tb, sg, TF34, cpcv, 1.0!, MODE_DN, 0, 0) < 1 Then
                        Calc_Max_Vel = -6
                        GoTo Vel_Exit
                    End If
                    P6_REG = P6_REG - PATM
                    If P6_REG < SET_P2 Then Exit For
                    TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)
                    If DN_REG_DIA <> 0.0! Then
                        VelLimit = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF56, sg, 0, 0)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_DN, DN_REG_DIA, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    End If
                    If n_down_allow <> 0 Then
                        If OUTLET_PIPE_ID = 0.0! Or OUTLET_PIPE_LENGTH = 0.0! Then P5 = P6 : GoTo jn10
                        FNCT_PIPECALC.Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_DN, P5, P6,
                                                ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                        VelActual = FNCT_CALC.Calc_Velocity(Q_DN, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P5 = P6
                    End If
jn10:
                    If P5 > P6_REG Then Exit For
                    If n_out_allow <> 0 Then
                        If OUT_PIPE_ID = 0.0! Or OUT_PIPE_LENGTH = 0.0! Then P7 = P6 : GoTo jn11
                        If FNCT_PIPECALC.Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_DN, P6, P7,
                                                   ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                            Calc_Max_Vel = -5
                            GoTo Vel_Exit
                        End If
                        VelActual = FNCT_CALC.Calc_Velocity(Q_DN, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)
                        If VelActual > VelLimit Then Exit For
                    Else
                        P7 = P6
                    End If
jn11:
                    If P7 < -PATM Then Exit For
                    If rt = 2 Then GoTo nxt3
cont3:
                Next k
                If rt <> 0 Then GoTo nxt3
                If ma < Q_TOL Then
                    rt = 2
                    TOL = Q_DN - ma
                Else
                    Qr = Q_DN - ma
                    If Qr < 0.0# Then
                        Qr = 0.0#
                        TOL = Qr + ma
                    Else
                        If k = 0 Then Qr = 0.0#
                        TOL = Q_DN
                    End If
                End If
                GoTo Adnew3
nxt3:
                If rt = 0 Then
                    Calc_Max_Vel = -51
                    GoTo Vel_Exit
                End If
                ' The downstream regulator inlet must be at least DP_DN above SET_P2 at Q_DN, or
                ' -53 is returned.
                If P4 - SET_P2 < DP_DN Then
                    Calc_Max_Vel = -53
                    GoTo Vel_Exit
                End If
                ' When the downstream side limits, the supply pipe is re-solved at the smaller
                ' flow. Otherwise the intermediate and downstream pipes are re-solved at Q_UP, so
                ' every pressure matches the reported flow.
                If Q_DN < Q_UP Then
                    Q_OUT = Q_DN
                    If n_up_allow <> 0 Then
                        FNCT_PIPECALC.Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2,
                                                ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P2 = P1
                    End If
                Else
                    Q_OUT = Q_UP
                    If n_int_allow <> 0 Then
                        FNCT_PIPECALC.Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4,
                                                ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P4 = P3
                    End If
                    If n_down_allow <> 0 Then
                        FNCT_PIPECALC.Calc_Pipe(EQ_OUTLET, "P2", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6,
                                                ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P6 = P5
                    End If
                End If


        End Select
        ' The outlet pipe is solved once more from P6 at the final flow. A negative absolute
        ' result there gives -52.
        If rt <> 0 Then
            If n_out_allow <> 0 Then
                If FNCT_PIPECALC.Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_OUT, P6, P7, ELEV,
                                           ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                    Calc_Max_Vel = -5
                    GoTo Vel_Exit
                End If
            Else
                P7 = P6
            End If
            If P7 < -PATM Then Calc_Max_Vel = -52 : GoTo Vel_Exit
        End If


        ' The final flow and absolute pressures are passed to Calc_Reg in "CG" mode. Mode 0 uses
        ' the downstream regulator and mode 1 the upstream one. Mode 2 makes no such call.
        If rt <> 0 Then
            Select Case UP_MONITOR
                Case 0
                    FNCT_REG.Calc_Reg("CG", DN_REG, CG_DN, Q_OUT, P4 + PATM, P5 + PATM, PATM, pb, tb, sg, TF34, cpcv, 1.0!, 0, 0, 0)
                Case 1
                    FNCT_REG.Calc_Reg("CG", UP_REG, CG_UP, Q_OUT, P2 + PATM, P3 + PATM, PATM, pb, tb, sg, TF12, cpcv, 1.0!, 0, 0, 0)
            End Select
        Else
            ' rt stays 0 only when UP_MONITOR matched no case. The velocities below are still
            ' filled in before the later checks.
            Calc_Max_Vel = -2
        End If


        ' Each pipe velocity is worked out at the final flow, using the pressure and temperature
        ' at the pipe's lower-pressure end as the search left them. A section with a zero size
        ' value reports 0.
        If SUPPLY_PIPE_ID <> 0.0! Then
            VEL_12 = FNCT_CALC.Calc_Velocity(Q_OUT, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)
        Else
            VEL_12 = 0.0!
        End If
        If INTER_PIPE_ID <> 0.0! Then
            VEL_34 = FNCT_CALC.Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)
        Else
            VEL_34 = 0.0!
        End If
        If OUTLET_PIPE_ID <> 0.0! Then
            VEL_56 = FNCT_CALC.Calc_Velocity(Q_OUT, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_56 = 0.0!
        End If
        If OUT_PIPE_ID <> 0.0! Then
            VEL_67 = FNCT_CALC.Calc_Velocity(Q_OUT, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_67 = 0.0!
        End If
        ' A regulator with no dimension reports -1 instead of 0, which separates "not checked"
        ' from a real velocity.
        If UP_REG_DIA <> 0.0! Then
            VEL_UP = FNCT_CALC.Calc_Velocity(Q_OUT, UP_REG_DIA, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
        Else
            VEL_UP = -1.0!
        End If
        If DN_REG_DIA <> 0.0! Then
            VEL_DN = FNCT_CALC.Calc_Velocity(Q_OUT, DN_REG_DIA, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_DN = -1.0!
        End If

        ' The minimum upstream drop is checked again at the final pressures, against P5 when
        ' UP_MIN_DP is 1 and against P3 otherwise. A miss returns -120 and replaces any earlier
        ' status.
        Select Case UP_MIN_DP
            Case 1
                If P2 - P5 < DP_UP Then
                    Calc_Max_Vel = -120
                    GoTo Vel_Exit
                End If
            Case Else
                If P2 - P3 < DP_UP Then
                    Calc_Max_Vel = -120
                    GoTo Vel_Exit
                End If
        End Select


        ' The same check for the downstream regulator sets -121, then continues straight into
        ' Vel_Exit.
        If P4 - P5 < DP_DN Then
            Calc_Max_Vel = -121
        End If


' Every exit passes through here, so error trapping is turned off and the wait state is cleared
' even on failure.
Vel_Exit:
        On Error GoTo 0
        Call Set_App_Wait(0)
        Exit Function
' Resume Vel_Exit clears the pending error before the common exit runs.
Err3:
        Calc_Max_Vel = -1
        Resume Vel_Exit

    End Function

End Class
