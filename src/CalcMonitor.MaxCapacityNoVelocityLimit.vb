Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Searches for the largest outlet flow the station can pass and returns a status code. The
    ''' code is 1 when a flow was found and negative when input data, a component calculation or a
    ''' pressure-drop rule fails. Pressures, temperatures, flow constants and velocities go back
    ''' through the ByRef arguments. UP_MONITOR picks the mode: 0 holds SET_P2 at P6, 1 holds SET_P1
    ''' at P6, and 2 solves each regulator on its own and keeps the smaller flow. Each search
    ''' narrows a flow bracket in tenths until its step falls under Q_TOL.
    ''' </summary>
    Public Function Calc_Max_No_Vel(ByRef UP_MONITOR As Short, ByRef P1 As Single, ByRef SET_P1 As Single, ByRef SET_P2 As Single, ByRef P2 As Single, ByRef P3 As Single, ByRef P4 As Single, ByRef P5 As Single, ByRef P6 As Single, ByRef P7 As Single, ByRef Q_OUT As Double, ByRef Q_OUT_CK As Double, ByRef DP_UP As Single, ByRef DP_DN As Single, ByRef CG_UP As Single, ByRef CG_DN As Single, ByRef MODE_UP As Short, ByRef MODE_DN As Short, ByRef VEL_12 As Single, ByRef VEL_34 As Single, ByRef VEL_56 As Single, ByRef VEL_67 As Single, ByRef VEL_UP As Single, ByRef VEL_DN As Single, ByRef TF12 As Single, ByRef TF34 As Single, ByRef TF56 As Single, ByRef ALLOW_EMPTY As Short, ByRef UP_MIN_DP As Short, ByRef FAILED As Short, ByRef pb As Single, ByRef tb As Single, ByRef sg As Single, ByRef mu As Single, ByRef cpcv As Single, ByRef patm_method As Short) As Short

        '*******************************************************************************
        '*  PURPOSE: Calculates Pressure Drops And Velocities When Solving For Max Flow *
        '*                                                                             *
        '*    INPUTS:                                                                  *
        '*                                                                             *
        '*           UP_MONITOR = The Upstream Regulator Model                         *
        '*           P1 = The Set Downstream Pressure                                  *
        '*           SET_P1 = The Step Set Pressure                                    *
        '*           SET_P2 = The Set Down Stream To CG                                *
        '*                                                                             *
        '*        FROM CALCS SETUP:                                                    *
        '*                                                                             *
        '*        FROM THE UPSTREAM REGULATOR:                                         *
        '*           EQ_C = The Equation Being Used                                    *
        '*           CG = The Flow Constant Or Loss Factor                             *
        '*                                                                             *
        '*        FROM THE INTERNAL REGULATOR                                          *
        '*           EQ_C = The Equation Being Used                                    *
        '*           CG = The Flow Constant Or Loss Factor                             *
        '*                                                                             *
        '*        FROM THE DOWNSTREAM REGULATOR:                                       *
        '*           EQ_C = The Equation Being Used                                    *
        '*           CG = The Flow Constant Or Loss Factor                             *
        '*                                                                             *
        '*        FROM THE OUTLET PIPE                                                 *
        '*           EQ_C = The Equation Being Used                                    *
        '*           CG = The Flow Constant Or Loss Factor                             *
        '*                                                                             *
        '*   OUTPUTS:                                                                  *
        '*       Q_OUT  = The Flow Rate                                                *
        '*       DP_UP = The Minimum Allowed Upstream Pressure Drop                    *
        '*       DP_DN = The Minimum Allowed Downstream Pressure Drop                  *
        '*       CG_UP = The Flow Constant Or Loss Factor                              *
        '*       CG_DN = The Flow Constant Or Less  Factor                             *
        '*       MODE_UP = 1 If The Flow Equation Was Used Or 0 If The Loss Equation   *
        '*                   Was Used For The Upstream Regulator                       *
        '*       MODE_DN = 1 If The Flow Equation Was Used Or 0 If The Loss Equation   *
        '*                 Was Used For The Downstream Regulator                       *
        '*       VEL_12 = The Velocity In Ft/S In The Set Up To First Fitting          *
        '*       VEL_34 = The Velocity In Ft/S In The First Fitting To Regulator       *
        '*       VEL_56 = The Velocity In Ft/S In The Regulator To The Outlet Fitting  *
        '*       VEL_67 = The Velocity In Ft/S In The Outlet Fitting To End            *
        '*       VEL_UP = The Velocity In Ft/S In 1/2 Of The Upstream Regulator        *
        '*       VEL_DN = The Velocity In Ft/S In 1/2 Of The Downstream Regulator      *
        '*       TF12 = The Flowing Temperature Between P1  And P2                     *
        '*       TF34 = The Flowing Temperature Between P3 And P4                      * 
        '*       TF56 = The Flowing Temperature Between P5 And P6                      *
        '*       ALLOW_EMPTY = Zero Pressure Drops Allowed                             *
        '*       FAILED = One If A Solution Failed To Converge                         *
        '*******************************************************************************

        Const QU As Short = 0
        ' These are the three values UP_MON can take. Any other value matches no search branch,
        ' leaves KK at zero and ends with code -2.
        Const QD As Short = 1
        Const UNKNOW As Short = 2
        Dim QDOWN As Double, QUPP As Double, I As Short, J As Short
        Dim D1 As Single, DN As Single, DELQ As Double
        Dim SET_P As Single, ZB As Single
        Dim p5mod As Single
        ' SON_DN holds the sonic velocity last computed and V_DN the trial velocity compared with
        ' it. Some pipe checks reuse a SON_DN computed for an earlier section.
        Dim SON_DN, V_DN As Single
        ' KK is 0 while the bracket is still being narrowed. It becomes 2 once the bracket is
        ' narrower than Q_TOL, which triggers one final pass and then leaves the search loop.
        Dim KK As Short
        Dim DP_SUM As Single, DP_SUM_UP As Single
        Dim QOUT_UP As Double, QOUT_DN As Double
        Dim EQ_SUPPLY As Short, EQ_INTER As Short, EQ_OUTLET As Short
        Dim SUPPLY_PIPE_ID As Single, SUPPLY_PIPE_LENGTH As Single, SUPPLY_ROUGH As Single, SUPPLY_EFF As Single, ELEV As Single, EFF_FACT As Single
        Dim INTER_PIPE_ID As Single, INTER_PIPE_LENGTH As Single, INTER_PIPE_ROUGH As Single, INTER_EFF As Single
        Dim OUTLET_PIPE_ID As Single, OUTLET_PIPE_LENGTH As Single, OUTLET_PIPE_ROUGH As Single, OUTLET_EFF As Single
        Dim OUT_PIPE_ID As Single, OUT_PIPE_LENGTH As Single, OUT_ROUGH As Single
        Dim REG_NUM12 As Short, REG_NUM3 As Short

        ' The status starts at 1, meaning success, unless a later step overwrites it. Each
        ' data-gathering call below assigns it too, and any result other than 1 ends the
        ' calculation at once.
        Calc_Max_No_Vel = 1

        ' The method works on a local copy, so forcing the downstream search after a failed
        ' convergence does not change the caller's UP_MONITOR.
        Dim UP_MON As Short = UP_MONITOR
        If FAILED <> 0 Then
            UP_MON = 0 ' Must Solve For Downstream If Too Many Loops
        End If

        ' From here on, any runtime error jumps to SET_ERROR12. That handler returns -1 and still
        ' passes through the cleanup that releases the wait state.
        On Error GoTo SET_ERROR12

        ' An empty supply list means no inlet pipe is in use. Every search then takes P2 equal to
        ' P1 instead of calling Calc_Pipe.
        Dim NumFields As Short = COMP_SUPPLY.Items.Count
        ' This call fills the inlet-pipe data and also TF12, PATM, EFF_FACT and ALLOW_EMPTY, which
        ' every later stage reads.
        Calc_Max_No_Vel = Get_Supply_Data(EQ_SUPPLY, SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_ROUGH, SUPPLY_EFF, ELEV, TF12, PATM, EFF_FACT, ALLOW_EMPTY, patm_method)
        If Calc_Max_No_Vel <> 1 Then GoTo CLEAN_UP_AND_EXIT

        ' P2 Pressures
        Calc_Max_No_Vel = Get_Up_Reg(UP_MON, SET_P1, DP_UP, CG_UP, REG_NUM12, FAILED)
        If Calc_Max_No_Vel <> 1 Then
            GoTo CLEAN_UP_AND_EXIT
        End If
        ' The minimum drop is lowered by 0.0001 so that a drop exactly equal to the minimum is not
        ' rejected by the strict "< DP_UP" tests that follow.
        DP_UP = DP_UP - 0.0001
        ' An upstream regulator whose EQ_C is 9 is refused by this search, which returns -60 at
        ' once.
        If REG(REG_NUM12).EQ_C = 9 Then
            Calc_Max_No_Vel = -60
            GoTo CLEAN_UP_AND_EXIT
        End If


        ' P4 Pressures
        Dim NumFieldsI As Short = COMP_INT.Items.Count
        ' This reads the internal pipe between the two regulators into EQ_INTER, INTER_PIPE_ID,
        ' INTER_PIPE_LENGTH, INTER_PIPE_ROUGH and INTER_EFF. Those values drive every P3-to-P4 step
        ' below.
        Calc_Max_No_Vel = Get_Int_Data(EQ_INTER, INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_PIPE_ROUGH, INTER_EFF, EFF_FACT, ALLOW_EMPTY)
        If Calc_Max_No_Vel <> 1 Then
            GoTo CLEAN_UP_AND_EXIT
        End If


        ' This reads the downstream regulator's set pressure, minimum drop, flow constant and its
        ' index REG_NUM3 into REG.
        Calc_Max_No_Vel = Get_Dn_Reg(SET_P2, DP_DN, CG_DN, REG_NUM3, FAILED)
        If Calc_Max_No_Vel <> 1 Then
            GoTo CLEAN_UP_AND_EXIT
        End If

        ' Only a nonzero minimum gets the 0.0001 margin, so a zero minimum drop never turns
        ' negative.
        If DP_DN <> 0 Then DP_DN = DP_DN - 0.0001
        If REG(REG_NUM3).EQ_C = 9 Then
            Calc_Max_No_Vel = -60
            GoTo CLEAN_UP_AND_EXIT
        End If

        ' P6 Pressures
        Dim NumFieldsD As Short = COMP_DOWN.Items.Count
        ' This reads the downstream pipe, which runs from P5 to P6. The equation code EQ_OUTLET it
        ' fills is reused below for the outlet pipe as well.
        Calc_Max_No_Vel = Get_Dn_Pipe(EQ_OUTLET, OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_PIPE_ROUGH, OUTLET_EFF, EFF_FACT, ALLOW_EMPTY)
        If Calc_Max_No_Vel <> 1 Then
            GoTo CLEAN_UP_AND_EXIT
        End If

        ' P7 Pressures
        Dim NumFieldsO As Short = COMP_OUT.Items.Count
        ' This reads the outlet pipe, which runs from P6 to P7. Q_OUT is passed in here, but every
        ' search below overwrites it with its trial flows.
        Calc_Max_No_Vel = Get_Out_Pipe(EQ_OUTLET, OUT_PIPE_ID, OUT_PIPE_LENGTH, OUT_ROUGH, Q_OUT, Q_OUT_CK, ALLOW_EMPTY)
        If Calc_Max_No_Vel <> 1 Then
            GoTo CLEAN_UP_AND_EXIT
        End If

        ' A nonzero PREF(1) turns on every sonic-velocity check. With it zero, only the pressure
        ' rules limit the flow.
        Dim USE_SOS As Short = PREF(PREF_IDX_SONIC_PIPE)

        ' Gas properties are checked before any iteration, so no search starts with property
        ' values this check rejects.
        If Ck_GP_Values(GP, 1, 1, 0) = 0 Then
            Calc_Max_No_Vel = -99 ' Gas Properties Error
            GoTo CLEAN_UP_AND_EXIT
        End If


        ' Every gauge pressure below is turned into an absolute one by adding PATM. A negative
        ' value is therefore refused here, and the user is sent to the tab and field that hold it.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_Z.Focus()
            Calc_Max_No_Vel = -99
            GoTo CLEAN_UP_AND_EXIT
        End If

        ' The set pressures must be ordered to match the mode. For modes 0 and 2 the upstream set
        ' pressure may not be below the downstream one; for mode 1 it may not be above it. A
        ' violation returns -99.
        Select Case UP_MON
            Case QU, UNKNOW
                If SET_P1 < SET_P2 Then
                    MsgBox("The Upstream Set Pressure Must Be Greater Than The Downstream Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 2
                    DAT_PSET_UP.Focus()
                    Calc_Max_No_Vel = -99
                    GoTo CLEAN_UP_AND_EXIT
                End If
            Case QD
                If SET_P1 > SET_P2 Then
                    MsgBox("The Upstream Set Pressure Must Be Less Than The Downstream Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 2
                    DAT_PSET_UP.Focus()
                    Calc_Max_No_Vel = -99
                    GoTo CLEAN_UP_AND_EXIT
                End If
        End Select

        '**************** SET CONVERGENCE PARAMETERS  ********************************************************* 
        I = 0 ' Counts Outer Iterations  
        ' KK starts at zero, and only a search that narrows the bracket below Q_TOL sets it to 2.
        KK = 0
        ' ZF is not declared in this method, so it is reset to 1 here before every pipe and
        ' velocity call reads it. ZB is set the same way.
        ZF = 1

        ZB = 1

        ' The upstream regulator's D is scaled by the factor Calc_Fact returns for its DUS
        ' setting. A zero result disables the regulator velocity check and makes VEL_UP come back
        ' as -1.
        D1 = REG(REG_NUM12).D * Calc_Fact("DUS", REG(REG_NUM12).DUS, 0)
        If D1 < 0 Then D1 = 0 ' Gets rid of n/a values

        DN = REG(REG_NUM3).D * Calc_Fact("DUS", REG(REG_NUM3).DUS, 0)
        If DN < 0 Then DN = 0 ' Gets rid of n/a values

        ' The wait state is set before the long searches. Every exit path, errors included, runs
        ' through CLEAN_UP_AND_EXIT, which releases it.
        Call Set_App_Wait(-1) ' Tells Subroutine To Set State To Wait

        ' In mode 0, P6 is held at SET_P2 and the flow rises until some stage from P1 onward can
        ' no longer deliver that pressure.
        Select Case UP_MON
            Case QU ' P1 Fixed

                ' The first bracket runs from 0 to 1E+9, so the first pass tries 0, 1E+8, 2E+8 and
                ' so on up to 1E+9.
                QDOWN = 1.0E+9
                QUPP = 0.0
                SET_P = SET_P2
                P6 = SET_P ' Set So That Pressure Reg Down Drops No Pressure
                ' P5 starts equal to P6 so that the TF56 and UP_MIN_DP checks have a value before
                ' the downstream pipe has been solved even once.
                P5 = P6

                KK = 0

                While True

                    ' Eleven evenly spaced trials span the bracket. For example, QUPP = 2E+8 and
                    ' QDOWN = 3E+8 give DELQ = 1E+7 and trials from 2.0E+8 to 3.0E+8.
                    DELQ = (QDOWN - QUPP) / 10
                    DP_SUM = 0

                    I = I + 1                       ' Starts At 0 Increases By One Each Interation

                    ' Any failed check leaves the loop via Exit For, with Q_OUT at the first
                    ' failing flow. A pass with no failure ends with J = 11 and Q_OUT equal to
                    ' QUPP + 10 * DELQ.
                    For J = 0 To 10                 ' Starts At 0 End At 10

                        Q_OUT = QUPP + J * DELQ

                        ' A flow of zero or less, which occurs at J = 0 when QUPP is 0, is skipped
                        ' because there is nothing to check.
                        If Q_OUT <= 0 Then  ' No Flow Occurs
                        Else

                            If NumFields <> 0 Then
                                If SUPPLY_PIPE_ID <> 0 And SUPPLY_PIPE_LENGTH <> 0 Then
                                    ' The code reads P2 afterwards as the pressure at the far end
                                    ' of the inlet pipe, starting from P1 at the trial flow. A
                                    ' nonzero return from Calc_Pipe is reported as pipe error -5.
                                    If Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                                        Calc_Max_No_Vel = -5 ' General Pipe Calculation error
                                        GoTo CLEAN_UP_AND_EXIT
                                    End If

                                    ' The sonic velocity is taken at TF12, and the gas velocity
                                    ' comes from Q_OUT, SUPPLY_PIPE_ID and the absolute pressure
                                    ' P2 + PATM. A velocity above sonic makes this trial flow too
                                    ' high.
                                    If USE_SOS <> 0 Then

                                        SON_DN = Calc_Sonic_GPSA(cpcv, TF12, sg) ' Calculates Sonic Velocity
                                        V_DN = Calc_Velocity(Q_OUT, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If

                                Else ' Pipe Not Defined
                                    P2 = P1
                                End If
                            Else
                                P2 = P1
                            End If

                            ' For example, SET_P2 = 50 and DP_DN = 10 require P2 of at least 60.
                            ' With less, the downstream regulator could not hold its set pressure
                            ' with its minimum drop, so this flow is too high.
                            If P2 < SET_P + DP_DN Then Exit For

                            '*********************** CALCULATE PRESSURE DROPS **************************

                            If Calc_Reg("P2", REG_NUM12, CG_UP, Q_OUT, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1, MODE_UP, 0, UP_MIN_DP) < 1 Then
                                Calc_Max_No_Vel = -4 ' General Regulator Calculation error
                                GoTo CLEAN_UP_AND_EXIT
                            End If

                            ' Calc_Reg works on absolute pressures, since its inlet was passed as
                            ' P2 + PATM. Subtracting PATM returns P3 to gauge like every other
                            ' pressure here.
                            P3 = P3 - PATM

                            ' With UP_MIN_DP = 0, the outlet is lowered so the drop is at least
                            ' DP_UP: P2 = 100, P3 = 95 and DP_UP = 10 give P3 = 90. Otherwise the
                            ' drop counts from P2 to P5, which still holds the previous trial's
                            ' value, and a shortfall makes the flow too high.
                            If UP_MIN_DP = 0 Then

                                If P2 - P3 < DP_UP Then
                                    P3 = P2 - DP_UP
                                End If
                            Else
                                If P2 - P5 < DP_UP Then Exit For
                            End If

                            ' After its own drop, P3 must still cover the downstream set pressure
                            ' plus the downstream minimum drop.
                            If P3 < SET_P + DP_DN Then Exit For

                            ' ********************** TEMP DECREASES ACROSS CONTROL VALVE NOW *********************************

                            TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)  ' Calc Down Stream Temp *****

                            ' The upstream regulator's velocity uses size D1 at outlet pressure P3
                            ' and temperature TF34. The check is skipped when D1 is zero.
                            If USE_SOS <> 0 Then
                                If D1 <> 0 Then

                                    SON_DN = Calc_Sonic_GPSA(cpcv, TF34, sg) ' Calculates Sonic Velocity
                                    V_DN = Calc_Velocity(Q_OUT, D1, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)

                                    If V_DN > SON_DN Then Exit For
                                End If
                            End If

                            ' *********Find P4 If Pipe And Internal Regulator Are Defined *************************

                            If NumFieldsI <> 0 Then
                                If INTER_PIPE_ID <> 0 And INTER_PIPE_LENGTH <> 0 Then ' Solve For P4
                                    ' The internal pipe is solved from P3 to P4 at TF34. Unlike
                                    ' the inlet pipe, its return value is not tested.
                                    Call Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                    If USE_SOS <> 0 Then

                                        SON_DN = Calc_Sonic_GPSA(cpcv, TF34, sg) ' Calculates Sonic Velocity
                                        V_DN = Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If

                                Else
                                    P4 = P3
                                End If
                            Else
                                P4 = P3
                            End If

                            ' This applies the same rule as for P2 and P3, now at the downstream
                            ' regulator's inlet.
                            If P4 < SET_P + DP_DN Then Exit For

                            ' The downstream regulator's outlet goes into p5mod rather than P5. P5
                            ' is left for the pressure the downstream piping needs, and the two
                            ' are compared once that piping is solved.
                            If Calc_Reg("P2", REG_NUM3, CG_DN, Q_OUT, P4 + PATM, p5mod, PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0) < 1 Then
                                Calc_Max_No_Vel = -6 ' General Regulator Calculation error
                                GoTo CLEAN_UP_AND_EXIT
                            End If

                            p5mod = p5mod - PATM

                            ' The same cap as upstream applies: p5mod may not sit less than DP_DN
                            ' below P4. For example, P4 = 70, p5mod = 65 and DP_DN = 10 give 60.
                            If P4 - p5mod < DP_DN Then
                                p5mod = P4 - DP_DN ' Minimum Allowable P5 Pressure Drop
                            End If

                            ' Below SET_P, the downstream regulator can no longer supply the
                            ' pressure held at P6, so the flow is too high.
                            If p5mod < SET_P Then Exit For

                            ' P5 here still holds the previous trial's value, or SET_P on the
                            ' first trial, rather than p5mod.
                            TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)

                            If USE_SOS <> 0 Then

                                If DN <> 0 Then

                                    SON_DN = Calc_Sonic_GPSA(cpcv, TF56, sg) ' Calculates Sonic Velocity
                                    V_DN = Calc_Velocity(Q_OUT, DN, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)

                                    If V_DN > SON_DN Then Exit For
                                End If

                            End If

                            If NumFieldsD <> 0 Then
                                If OUTLET_PIPE_ID <> 0 And OUTLET_PIPE_LENGTH <> 0 Then

                                    ' With P6 held at SET_P, the code reads P5 afterwards as the
                                    ' inlet pressure this pipe needs to deliver P6 at the trial
                                    ' flow.
                                    Call Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                    If USE_SOS <> 0 Then

                                        ' Only the velocity is recomputed here. It is compared
                                        ' with the last SON_DN, which is the TF56 value when DN is
                                        ' nonzero and the earlier TF34 value otherwise.
                                        V_DN = Calc_Velocity(Q_OUT, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If

                                Else
                                    P5 = P6
                                End If
                            Else
                                P5 = P6
                            End If

                            ' Here the pipe needs more inlet pressure than the downstream
                            ' regulator can give, so this flow is too high.
                            If P5 > p5mod Then Exit For

                            If NumFieldsO <> 0 Then
                                If OUT_PIPE_ID <> 0 And OUT_PIPE_LENGTH <> 0 Then

                                    ' The outlet pipe is solved from P6 to P7, and an error return
                                    ' is reported as -5.
                                    If Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_OUT, P6, P7, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                                        Calc_Max_No_Vel = -5 ' General Pipe Calculation error
                                        GoTo CLEAN_UP_AND_EXIT
                                    End If

                                    If USE_SOS <> 0 Then

                                        V_DN = Calc_Velocity(Q_OUT, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If

                                Else
                                    P7 = P6
                                End If
                            Else
                                P7 = P6
                            End If

                            ' P7 below -PATM would mean a negative absolute pressure at the
                            ' outlet.
                            If P7 < -PATM Then Exit For

                            ' KK is 2 only on the final pass, which therefore stops after the
                            ' first flow carried through every stage.
                            If KK = 2 Then Exit For ' Pd Solution Is Too High

                        End If

                    Next J

                    ' The loop is left after the final pass, with Q_OUT and all pressures and
                    ' temperatures taken from that pass's last trial.
                    If KK <> 0 Then Exit While

                    ' Once the spacing is below Q_TOL, KK marks the final pass and QDOWN drops one
                    ' step while QUPP is kept. The next pass then evaluates its first nonzero
                    ' trial, which is at or below the last flow that passed, and stops there.
                    If DELQ < Q_TOL Then
                        KK = 2
                        QDOWN = Q_OUT - DELQ

                    Else

                        ' The bracket shrinks to the step around the failure: the last passing
                        ' trial becomes the lower end and the failing trial the upper end. For
                        ' example, a failure at 3E+8 with DELQ = 1E+8 gives a new bracket from
                        ' 2E+8 to 3E+8.
                        QUPP = Q_OUT - DELQ

                        If QUPP < 0 Then
                            QUPP = 0
                            QDOWN = QUPP + DELQ
                        Else

                            ' A failure at J = 0 means even QUPP failed, so the lower end falls
                            ' back to zero.
                            If J = 0 Then
                                QUPP = 0
                            End If
                            QDOWN = Q_OUT

                        End If
                    End If

                End While

            ' This runs the same bracket search as mode 0, but SET_P is SET_P1, so the upstream
            ' set pressure is what P6 holds and every limit is measured against it. After the
            ' search, P4 and P3 are rebuilt backward from P5.
            Case QD ' P3 Fixed But May Not Be Set Pressure

                KK = 0
                ' The upper end here is 9999999999, so the first pass steps by about 1E+9.
                QDOWN = 9999999999.0
                QUPP = 0
                SET_P = SET_P1
                P6 = SET_P
                P5 = P6

                While True

                    DELQ = (QDOWN - QUPP) / 10
                    DP_SUM = 0

                    I = I + 1 ' Increment The Outer Loop *************

                    For J = 0 To 10 ' Q Loop Counter *************

                        Q_OUT = QUPP + J * DELQ

                        ' Only an exact zero is skipped here, unlike the "<= 0" test in the other
                        ' searches.
                        If Q_OUT = 0 Then
                        Else

                            If NumFields <> 0 Then

                                If SUPPLY_PIPE_ID <> 0 And SUPPLY_PIPE_LENGTH <> 0 Then

                                    If Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                                        Calc_Max_No_Vel = -5 ' General Pipe Calculation error
                                        GoTo CLEAN_UP_AND_EXIT
                                    End If

                                    If USE_SOS <> 0 Then

                                        SON_DN = Calc_Sonic_GPSA(cpcv, TF12, sg) ' Calculates Sonic Velocity
                                        V_DN = Calc_Velocity(Q_OUT, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If
                                Else
                                    P2 = P1 ' No More Piping
                                End If
                            Else
                                P2 = P1
                            End If

                            If P2 < SET_P + DP_DN Then Exit For

                            ' ****************************SOLVE FOR THE UPSTREAM REGULATOR PRESSURE*************************************
                            If Calc_Reg("P2", REG_NUM12, CG_UP, Q_OUT, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1, MODE_UP, 0, 0) < 1 Then
                                Calc_Max_No_Vel = -4 ' General Regulator Calculation error
                                GoTo CLEAN_UP_AND_EXIT
                            End If

                            P3 = P3 - PATM

                            ' This is the same cap as in mode 0, but this search has no P2-to-P5
                            ' test when UP_MIN_DP is nonzero.
                            If UP_MIN_DP = 0 Then
                                If P2 - P3 < DP_UP Then
                                    P3 = P2 - DP_UP
                                End If
                            End If

                            If P3 < SET_P + DP_DN Then Exit For

                            ' ********************** TEMP DECREASES ACROSS CONTROL VALVE NOW *********************************

                            TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)

                            If USE_SOS <> 0 Then

                                If D1 <> 0 Then

                                    SON_DN = Calc_Sonic_GPSA(cpcv, TF34, sg) ' Calculates Sonic Velocity
                                    V_DN = Calc_Velocity(Q_OUT, D1, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)

                                    If V_DN > SON_DN Then Exit For
                                End If
                            End If

                            If NumFieldsI <> 0 Then
                                If INTER_PIPE_ID <> 0 And INTER_PIPE_LENGTH <> 0 Then
                                    Call Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                    If USE_SOS <> 0 Then

                                        SON_DN = Calc_Sonic_GPSA(cpcv, TF34, sg) ' Calculates Sonic Velocity
                                        V_DN = Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If

                                Else
                                    P4 = P3
                                End If
                            Else
                                P4 = P3
                            End If

                            If P4 < SET_P + DP_DN Then Exit For

                            If Calc_Reg("P2", REG_NUM3, CG_DN, Q_OUT, P4 + PATM, p5mod, PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0) < 1 Then
                                Calc_Max_No_Vel = -6 ' General Regulator Calculation error
                                GoTo CLEAN_UP_AND_EXIT
                            End If

                            p5mod = p5mod - PATM

                            ' In this mode, p5mod gets no minimum-drop cap before it is compared
                            ' with SET_P.
                            If p5mod < SET_P Then Exit For

                            TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)

                            If USE_SOS <> 0 Then

                                If DN <> 0 Then

                                    SON_DN = Calc_Sonic_GPSA(cpcv, TF56, sg) ' Calculates Sonic Velocity
                                    V_DN = Calc_Velocity(Q_OUT, DN, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)

                                    If V_DN > SON_DN Then Exit For
                                End If

                            End If

                            If NumFieldsD <> 0 Then
                                If OUTLET_PIPE_ID <> 0 And OUTLET_PIPE_LENGTH <> 0 Then

                                    Call Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                    If USE_SOS <> 0 Then

                                        V_DN = Calc_Velocity(Q_OUT, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If

                                Else
                                    P5 = P6
                                End If
                            Else
                                P5 = P6
                            End If

                            If P5 > p5mod Then Exit For

                            If NumFieldsO <> 0 Then
                                If OUT_PIPE_ID <> 0 And OUT_PIPE_LENGTH <> 0 Then

                                    If Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_OUT, P6, P7, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                                        Calc_Max_No_Vel = -5 ' General Pipe Calculation error
                                        GoTo CLEAN_UP_AND_EXIT
                                    End If

                                    If USE_SOS <> 0 Then

                                        V_DN = Calc_Velocity(Q_OUT, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If

                                Else
                                    P7 = P6
                                End If
                            Else
                                P7 = P6
                            End If

                            If P7 < -PATM Then Exit For

                            If KK = 2 Then Exit For ' Pd Solution Is Too High

                        End If
                    Next J

                    ' The bracket is narrowed and the final pass run exactly as in mode 0.
                    If KK <> 0 Then Exit While
                    If DELQ < Q_TOL Then
                        KK = 2
                        QDOWN = Q_OUT - DELQ
                    Else
                        QUPP = Q_OUT - DELQ
                        If QUPP < 0 Then
                            QUPP = 0
                            QDOWN = QUPP + DELQ
                        Else

                            If J = 0 Then
                                QUPP = 0
                            End If
                            QDOWN = Q_OUT

                        End If
                    End If
                End While

                ' From the final P5, Calc_Reg in "P1" mode gives the downstream regulator's inlet
                ' pressure, returned absolute in P4 and converted to gauge on the next line.
                Call Calc_Reg("P1", REG_NUM3, CG_DN, Q_OUT, P4, P5 + PATM, PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0)
                P4 = P4 - PATM

                If NumFieldsI <> 0 Then
                    ' The internal pipe is then solved backward from P4 to give P3. With no
                    ' internal pipe, P3 equals P4.
                    Call Calc_Pipe(EQ_INTER, "P1", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                Else
                    P3 = P4
                End If

            ' Mode 2 runs two independent searches. The first finds QOUT_UP, the most the inlet
            ' pipe and upstream regulator pass while keeping SET_P1. The second finds QOUT_DN, the
            ' most the downstream part passes from P3 = SET_P1 to P6 = SET_P2. The smaller of the
            ' two is used.
            Case UNKNOW

                QDOWN = 1.0E+9 ' Max Q
                QUPP = 0 ' Min Q
                KK = 0 ' # Of Q Loops

                While True

                    DELQ = (QDOWN - QUPP) / 10
                    DP_SUM_UP = 0

                    I = I + 1

                    For J = 0 To 10

                        QOUT_UP = QUPP + J * DELQ

                        If QOUT_UP <= 0 Then
                        Else

                            If NumFields <> 0 Then
                                If SUPPLY_PIPE_ID <> 0 And SUPPLY_PIPE_LENGTH <> 0 Then

                                    If Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, QOUT_UP, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                                        Calc_Max_No_Vel = -5 ' General Pipe Calculation error
                                        GoTo CLEAN_UP_AND_EXIT
                                    End If

                                    If USE_SOS <> 0 Then

                                        SON_DN = Calc_Sonic_GPSA(cpcv, TF12, sg) ' Calculates Sonic Velocity
                                        V_DN = Calc_Velocity(QOUT_UP, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If
                                Else
                                    P2 = P1
                                End If
                            Else
                                P2 = P1
                            End If

                            ' P2 must exceed the chosen set pressure by DP_UP: SET_P1 when
                            ' UP_MIN_DP is 0, SET_P2 when it is 1. For example, SET_P1 = 80 and
                            ' DP_UP = 5 require P2 of at least 85.
                            Select Case UP_MIN_DP

                                Case 0 'P2 Is Not Equal To The Max Up Set Pressure

                                    If P2 < SET_P1 + DP_UP Then Exit For

                                Case 1  'P2 Is Equal Up The Max Up Set Pressure

                                    If P2 < SET_P2 + DP_UP Then Exit For

                            End Select

                            ' ****************************SOLVE FOR THE UPSTREAM REGULATOR PRESSURE*************************************
                            If Calc_Reg("P2", REG_NUM12, CG_UP, QOUT_UP, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1, MODE_UP, 0, 0) < 1 Then
                                Calc_Max_No_Vel = -4 ' General Regulator Calculation error
                                GoTo CLEAN_UP_AND_EXIT
                            End If

                            P3 = P3 - PATM

                            ' The upstream regulator must still reach SET_P1 at this flow.
                            If P3 < SET_P1 Then Exit For

                            ' An output above the set pressure is held at SET_P1, so TF34 and the
                            ' regulator velocity use the regulated value.
                            If P3 > SET_P1 Then P3 = SET_P1

                            ' ********************** TEMP DECREASES ACROSS CONTROL VALVE NOW *********************************

                            TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)

                            If USE_SOS <> 0 Then

                                If D1 <> 0 Then

                                    SON_DN = Calc_Sonic_GPSA(cpcv, TF34, sg) ' Calculates Sonic Velocity
                                    V_DN = Calc_Velocity(QOUT_UP, D1, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)

                                    If V_DN > SON_DN Then Exit For
                                End If
                            End If

                            If KK = 2 Then Exit For ' Pd Solution Is Too High

                        End If
                    Next J

                    If KK <> 0 Then Exit While
                    If DELQ < Q_TOL Then
                        KK = 2
                        QDOWN = QOUT_UP - DELQ
                    Else
                        QUPP = QOUT_UP - DELQ
                        If QUPP < 0 Then
                            QUPP = 0
                            QDOWN = QUPP + DELQ
                        Else

                            If J = 0 Then
                                QUPP = 0
                            End If

                        End If
                        ' Here QDOWN is set to QOUT_UP after every narrowing, including right
                        ' after a negative QUPP has been clamped.
                        QDOWN = QOUT_UP
                    End If
                End While

                If KK = 0 Then
                    Calc_Max_No_Vel = -50 ' Error Calculation
                    GoTo CLEAN_UP_AND_EXIT
                End If

                ' P2 from the final upstream trial must exceed the same set pressure used in the
                ' loop by at least DP_UP. Otherwise the result is -54.
                Select Case UP_MIN_DP

                    Case 0

                        If P2 - SET_P1 < DP_UP Then
                            Calc_Max_No_Vel = -54
                            GoTo CLEAN_UP_AND_EXIT
                        End If

                    Case 1

                        If P2 - SET_P2 < DP_UP Then
                            Calc_Max_No_Vel = -54
                            GoTo CLEAN_UP_AND_EXIT
                        End If

                End Select

                ' For the second search, the counters and bracket are reset, P3 is pinned at
                ' SET_P1 and P6 at SET_P2. P2 keeps its value from the upstream search's final
                ' trial.
                I = 0 ' Q ITERATION # COUNTER
                KK = 0 ' AIDS IN LOOPING AND DETERMINING IF Q IS RIGHT
                QDOWN = 9999999999.0
                QUPP = 0
                P3 = SET_P1
                P6 = SET_P2
                P5 = P6

                While True

                    DELQ = (QDOWN - QUPP) / 10
                    DP_SUM = 0

                    ' TF34 depends only on P2 and P3, which stay fixed during this search, so it
                    ' is computed once per pass.
                    TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)

                    I = I + 1

                    For J = 0 To 10

                        QOUT_DN = QUPP + J * DELQ

                        If QOUT_DN <= 0 Then
                        Else

                            If NumFieldsI <> 0 Then
                                If INTER_PIPE_ID <> 0 And INTER_PIPE_LENGTH <> 0 Then
                                    Call Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, QOUT_DN, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                    If USE_SOS <> 0 Then

                                        SON_DN = Calc_Sonic_GPSA(cpcv, TF34, sg) ' Calculates Sonic Velocity
                                        V_DN = Calc_Velocity(QOUT_DN, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If
                                Else
                                    P4 = P3
                                End If
                            Else
                                P4 = P3
                            End If

                            If Calc_Reg("P2", REG_NUM3, CG_DN, QOUT_DN, P4 + PATM, p5mod, PATM, pb, tb, sg, TF34, cpcv, 1, MODE_DN, 0, 0) < 1 Then
                                Calc_Max_No_Vel = -6 ' General Regulator Calculation error
                                GoTo CLEAN_UP_AND_EXIT
                            End If

                            p5mod = p5mod - PATM

                            ' The downstream regulator must still reach SET_P2 at this flow.
                            If p5mod < SET_P2 Then Exit For

                            TF56 = TF34 + Calc_T_JT(P4, P5, PATM, PATM)

                            If USE_SOS <> 0 Then

                                If DN <> 0 Then

                                    SON_DN = Calc_Sonic_GPSA(cpcv, TF56, sg) ' Calculates Sonic Velocity
                                    V_DN = Calc_Velocity(QOUT_DN, DN, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)

                                    If V_DN > SON_DN Then Exit For
                                End If
                            End If

                            If NumFieldsD <> 0 Then
                                If OUTLET_PIPE_ID <> 0 And OUTLET_PIPE_LENGTH <> 0 Then

                                    Call Calc_Pipe(EQ_OUTLET, "P1", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, QOUT_DN, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)

                                    If USE_SOS <> 0 Then

                                        V_DN = Calc_Velocity(QOUT_DN, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If
                                Else
                                    P5 = P6
                                End If
                            Else
                                P5 = P6
                            End If

                            If P5 > p5mod Then Exit For

                            If NumFieldsO <> 0 Then
                                If OUT_PIPE_ID <> 0 And OUT_PIPE_LENGTH <> 0 Then

                                    If Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, QOUT_DN, P6, P7, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                                        Calc_Max_No_Vel = -5 ' General Pipe Calculation error
                                        GoTo CLEAN_UP_AND_EXIT
                                    End If

                                    If USE_SOS <> 0 Then

                                        V_DN = Calc_Velocity(QOUT_DN, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)

                                        If V_DN > SON_DN Then Exit For
                                    End If
                                Else
                                    P7 = P6
                                End If
                            Else
                                P7 = P6
                            End If

                            If P7 < -PATM Then Exit For

                            If KK = 2 Then Exit For ' Pd Solution Is Too High
                        End If

                    Next J

                    If KK <> 0 Then Exit While
                    If DELQ < Q_TOL Then
                        KK = 2
                        QDOWN = QOUT_DN - DELQ
                    Else
                        QUPP = QOUT_DN - DELQ
                        If QUPP < 0 Then
                            QUPP = 0
                            QDOWN = QUPP + DELQ
                        Else
                            If J = 0 Then
                                QUPP = 0
                            End If
                            QDOWN = QOUT_DN
                        End If
                    End If

                End While

                If KK = 0 Then
                    Calc_Max_No_Vel = -51
                    GoTo CLEAN_UP_AND_EXIT
                End If

                ' P4 from the final downstream trial must sit at least DP_DN above SET_P2.
                ' Otherwise the result is -53.
                If P4 - SET_P2 < DP_DN Then
                    Calc_Max_No_Vel = -53
                    GoTo CLEAN_UP_AND_EXIT
                End If

                ' When the downstream part limits the flow, only the inlet pipe is recomputed at
                ' QOUT_DN, because P3 through P6 already come from that search. Otherwise the
                ' internal and downstream pipes are recomputed at QOUT_UP from P3 = SET_P1 and the
                ' P5 left by the downstream search.
                If QOUT_DN < QOUT_UP Then
                    Q_OUT = QOUT_DN
                    If NumFields <> 0 Then
                        Call Calc_Pipe(EQ_SUPPLY, "P2", SUPPLY_PIPE_ID, SUPPLY_PIPE_LENGTH, SUPPLY_EFF, SUPPLY_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P2 = P1
                    End If
                Else
                    Q_OUT = QOUT_UP
                    If NumFieldsI <> 0 Then
                        Call Calc_Pipe(EQ_INTER, "P2", INTER_PIPE_ID, INTER_PIPE_LENGTH, INTER_EFF, INTER_PIPE_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P4 = P3
                    End If
                    If NumFieldsD <> 0 Then
                        Call Calc_Pipe(EQ_OUTLET, "P2", OUTLET_PIPE_ID, OUTLET_PIPE_LENGTH, OUTLET_EFF, OUTLET_PIPE_ROUGH, Q_OUT, P5, P6, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing)
                    Else
                        P6 = P5
                    End If
                End If
        End Select

        ' The outlet pipe is solved once more at the final Q_OUT so that P7 and the -52 check
        ' match the chosen flow.
        If KK <> 0 Then
            If NumFieldsO <> 0 Then
                If Calc_Pipe(EQ_OUTLET, "P2", OUT_PIPE_ID, OUT_PIPE_LENGTH, OUTLET_EFF, OUT_ROUGH, Q_OUT, P6, P7, ELEV, ELEV, pb, tb, TF56, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                    Calc_Max_No_Vel = -5 ' General Pipe Calculation error
                    GoTo CLEAN_UP_AND_EXIT
                End If
            Else
                P7 = P6
            End If

            ' A negative absolute outlet pressure at the final flow returns -52.
            If P7 < -PATM Then
                Calc_Max_No_Vel = -52 ' Outlet Pressure Of Bypass Must Be Positive
                GoTo CLEAN_UP_AND_EXIT
            End If
        End If

        ' The flow constant is recomputed for the regulator whose pressures the search did not
        ' hold: the downstream one in mode 0, the upstream one in mode 1. Mode 2 leaves both
        ' constants unchanged.
        If KK <> 0 Then

            Select Case UP_MON

                Case QU
                    ' Calc_Reg in "CG" mode gets both absolute pressures at the final flow, and
                    ' its result lands in CG_DN.
                    Call Calc_Reg("CG", REG_NUM3, CG_DN, Q_OUT, P4 + PATM, P5 + PATM, PATM, pb, tb, sg, TF34, cpcv, 1, 0, 0, 0)

                Case QD
                    Call Calc_Reg("CG", REG_NUM12, CG_UP, Q_OUT, P2 + PATM, P3 + PATM, PATM, pb, tb, sg, TF12, cpcv, 1, 0, 0, 0)
            End Select
        Else
            ' KK is zero here only when UP_MON matched none of the modes. Every search leaves its
            ' loop only with KK nonzero or through an error jump.
            Calc_Max_No_Vel = -2 ' ASSUME NO SOLUTION CAN BE FOUND
        End If

        'Calculate Velocities

        If SUPPLY_PIPE_ID <> 0 Then ' UPSTREAM NON REGULATOR
            ' Each pipe's velocity uses the final flow and the absolute pressure at one of its
            ' ends: P2, P4, P6 and P7 for the four pipes. A zero diameter reports 0 for that pipe.
            VEL_12 = Calc_Velocity(Q_OUT, SUPPLY_PIPE_ID, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)
        Else
            VEL_12 = 0
        End If

        If INTER_PIPE_ID <> 0 Then ' P4
            VEL_34 = Calc_Velocity(Q_OUT, INTER_PIPE_ID, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)
        Else
            VEL_34 = 0
        End If

        If OUTLET_PIPE_ID <> 0 Then ' P 6
            VEL_56 = Calc_Velocity(Q_OUT, OUTLET_PIPE_ID, pb, P6 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_56 = 0
        End If

        If OUT_PIPE_ID <> 0 Then ' Outlet Pipe
            VEL_67 = Calc_Velocity(Q_OUT, OUT_PIPE_ID, pb, P7 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_67 = 0
        End If

        ' The regulator velocities use their outlet pressures P3 and P5. A regulator whose scaled
        ' size is zero reports -1 rather than 0.
        If D1 <> 0 Then 'VELOCITY THROUGH UPSTREAM REGULATOR
            VEL_UP = Calc_Velocity(Q_OUT, D1, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
        Else
            VEL_UP = -1
        End If

        If DN <> 0 Then 'VELOCITY THROUGH DOWNSTREAM REGULATOR
            VEL_DN = Calc_Velocity(Q_OUT, DN, pb, P5 + PATM, TF56, tb, ZF, ZB, 0)
        Else
            VEL_DN = -1
        End If

        ' ********************************CHECK REAL PRESSURE DROP VALUES NOW******************************
        Select Case UP_MIN_DP

            ' The drops the solution actually left are checked against the minimums. With
            ' UP_MIN_DP = 1 the upstream drop is measured from P2 to P5, otherwise from P2 to P3.
            ' A shortfall returns -120 and skips the downstream check.
            Case 1

                If P2 - P5 < DP_UP Then
                    Calc_Max_No_Vel = -120
                    GoTo CLEAN_UP_AND_EXIT
                End If
            Case Else

                If P2 - P3 < DP_UP Then
                    Calc_Max_No_Vel = -120
                    GoTo CLEAN_UP_AND_EXIT
                End If
        End Select

        ' A short downstream drop returns -121. All pressures, temperatures and velocities have
        ' already been written to the ByRef arguments by this point.
        If P4 - P5 < DP_DN Then
            Calc_Max_No_Vel = -121
        End If

' Every exit, including early data errors and runtime errors, passes through here, so the wait
' state is always released.
CLEAN_UP_AND_EXIT:
        On Error GoTo 0
        Call Set_App_Wait(0) ' Release The Wait

        Exit Function


' The runtime-error handler returns -1 and resumes at cleanup. The outputs keep whatever had been
' computed before the error.
SET_ERROR12:
        Calc_Max_No_Vel = -1 ' See Source
        Resume CLEAN_UP_AND_EXIT

    End Function

End Class
