Option Strict Off

Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

  '****************************************************************************************************************
  Public Function Calc_Max_Vel(ByRef Q_IN As Double, ByRef Q_OUT As Double, ByRef Q_STACK As Double, ByRef Q_MAX As Double, ByRef Q_MIN As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef P3 As Single, ByRef P4 As Single, ByRef P5 As Single, ByRef P_STACK As Single, ByRef P7 As Single, ByRef REG_Q As Double, ByRef VEL12 As Single, ByRef VEL34 As Single, ByRef VEL47 As Single, ByRef VEL56 As Single, ByRef VEL_REG As Single, ByRef VEL_RV As Single, ByRef TF12 As Single, ByRef TF34 As Single, ByRef TF56 As Single, ByRef CG_REQ As Single, ByRef REG_MODE As Short, ByRef ALLOW_EMPTY As Short, ByRef pb As Single, ByRef tb As Single, ByRef sg As Single, ByRef mu As Single, ByRef cpcv As Single, ByRef patm_method As Short) As Short
    '****************************************************************************************************************
    Dim ITER As Short
    Dim IN_LEN, OUT_LEN, IN_ROUGH, OUT_ROUGH, DS_LEN, DS_ROUGH As Single
    Dim EQ_TYPE As Short
    Dim IN_DIAM, OUT_DIAM, DS_DIAM As Single
    Dim OUT_LEN_B1, OUT_DIAM_B1, OUT_LEN_B2, OUT_DIAM_B2 As Single
    Dim OUT_CG, EFF1, EFF2 As Single
    Dim IN_TYPE, DS_EQ_TYPE As Short
    Dim ITERx As Short
    Dim E_FACT, P_FACT, Q_FACT As Single
    Dim MAXxx, MINxx As Double
    Dim REG_LST_IDX As Short
    Dim P_SET, BPD_REG, REG_DIAM As Single
    Dim ITER_DONE As Short
    Dim ELEV, Z_VAL As Single
    Dim Z_UNIT As String
    Dim REG_NR As Short
    Dim IN_NC, OUT_NC, DS_NC As Short
    Dim DELTA_Q As Double
    Dim CHOKE, VEL As Single
    '------------------------------------------------------------------------------------------------
    On Error GoTo CALC_ERR

    ' Return codes are 1 for success, -99 for rejected input or a user cancel, -5 for a supply,
    ' intermediate or outlet Calc_Pipe failure, -4 for a Calc_Reg failure and -10 for a runtime error caught by
    ' CALC_ERR.
    Calc_Max_Vel = 1

    '---GET SUPPLY COMPONENT DATA----------------------------------------------
    IN_TYPE = Get_List_Itemdata(DAT_LST_EQ_SUP)
    IN_NC = COMP_SUPPLY.Items.Count
    Get_Comp_Values(COMP_SUPPLY, IN_TYPE, IN_DIAM, IN_LEN, IN_ROUGH, 0, 0, 0, 0)
    ' The one factor from UNIT_LST_EUS scales both EFF1 and EFF2.
    E_FACT = Calc_Fact("EUS", UNIT_LST_EUS.Text, 0)
    EFF1 = CVal(DAT_EFF_SUP.Text) * E_FACT
    Q_FACT = Calc_Fact("QUS", UNIT_LST_QUS.Text, 0)
    ' P_FACT from UNIT_LST_PUS1 converts both the supply pressure P1 and the set pressure P_SET,
    ' so both fields share one unit.
    P_FACT = Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0)
    P1 = CVal(DAT_PMIN_SUP.Text) * P_FACT
    Z_VAL = CVal(DAT_Z.Text)
    Z_UNIT = UNIT_LST_ZUS.Text
    ELEV = Z_VAL * Calc_Fact("LUS", Z_UNIT, 0)
    ' The temperature is converted to the "R" scale, and a result of zero or below is rejected, so
    ' it is treated as absolute.
    TF12 = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T_SUP.Text))

    If TF12 <= 0 Then
      MsgBox("Unacceptable Average Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 1
      DAT_T_SUP.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    '---LOCATE REGULATOR STATION-------------------------------------------
    REG_LST_IDX = FNCT_PROP.Find_Prop_IDX(1, DAT_LST_REG.Text)

    ' Find_Prop_IDX returns 0 when the regulator code is not found. Any other index is used into
    ' REG for the rest of the call.
    If REG_LST_IDX <> 0 Then
    Else
      MsgBox("Unacceptable Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 2
      DAT_LST_REG.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    '---CHECK REGULATOR CV OR CG---------------------------------------------------------------
    If Not REG(REG_LST_IDX).EQ_C = 9 Then
      OUT_CG = REG(REG_LST_IDX).CG_C
    Else
      ' When EQ_C is 9, a fixed 0.1 is used, so the positive-factor check below still passes.
      OUT_CG = 0.1
    End If

    'REG_STACK------------------------------------------------------------
    P_SET = CVal(DAT_PSET_REG.Text) * P_FACT
    BPD_REG = 0

    ' When PREF(11) is 0, the regulator's DP value, converted to the pressure unit, becomes the
    ' minimum drop required across the regulator. Otherwise BPD_REG stays 0, and the drop check in
    ' the search fails only when P3 exceeds P2.
    If PREF(PREF_IDX_IGNORE_DP) = 0 Then 'Override DP Criteria

      BPD_REG = REG(REG_LST_IDX).DP * Calc_Fact("PUS", REG(REG_LST_IDX).PUS, 0)
      BPD_REG = BPD_REG - 0.0001 'adjust BPD_REG slightly for calculation accuracy

    End If

    REG_NR = CShort(CVal(DAT_LST_NV.Text))
    ' A zero, negative or blank count is raised to 1.
    If REG_NR < 1 Then REG_NR = 1
    'REG_STACK------------------------------------------------------------

    '---GET INTERMEDIATE COMPONENT DATA-----------------------------------
    OUT_NC = COMP_INT.Items.Count
    EQ_TYPE = Get_List_Itemdata(DAT_LST_EQ_INT)
    Get_Comp_Values(COMP_INT, EQ_TYPE, OUT_DIAM, OUT_LEN, OUT_ROUGH, OUT_LEN_B1, OUT_DIAM_B1, OUT_LEN_B2, OUT_DIAM_B2)
    EFF2 = CVal(DAT_EFF_INT.Text) * E_FACT

    '---GET OUTLET COMPONENT DATA-----------------------------------------
    EQ_TYPE = Get_List_Itemdata(DAT_LST_EQ_INT)
    ' The outlet components are read, and the outlet pipe is later calculated, with the
    ' intermediate equation type from DAT_LST_EQ_INT.
    DS_EQ_TYPE = EQ_TYPE

    DS_NC = COMP_OUT.Items.Count
    Get_Comp_Values(COMP_OUT, DS_EQ_TYPE, DS_DIAM, DS_LEN, DS_ROUGH, 0, 0, 0, 0)
    Q_MIN = CVal(DAT_QMIN_OUT.Text) * Q_FACT
    Q_MAX = CVal(DAT_QMAX_OUT.Text) * Q_FACT

    Select Case patm_method

      Case 11

        ' Method 11 takes the Z field as a pressure rather than an elevation, converting it with
        ' the PUS factor looked up by the Z unit text.
        Me.PATM = Z_VAL * Calc_Fact("PUS", Z_UNIT, 0)

      Case Else

        PATM = Calc_Patm(ELEV, ELEV, patm_method)

    End Select

    If PATM < 0 Then
      MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      Calc_Max_Vel = -99
      DAT_Z.Focus() : GoTo CALC_EXIT
    End If

    ' A section may be empty. When ALLOW_EMPTY is nonzero no prompt is shown; otherwise any answer
    ' but Yes aborts with -99. In the search, an empty section passes its inlet pressure through
    ' unchanged.
    If IN_NC = 0 Then
      If ALLOW_EMPTY = 0 Then
        If MsgBox("No Components Are Assigned To The Supply Piping - Ignore & Continue...", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Warning...") <> MsgBoxResult.Yes Then
          TAB.SelectedIndex = 1
          COMP_SUPPLY.Focus()
          Calc_Max_Vel = -99 : GoTo CALC_EXIT
        End If
      End If
    End If

    ' Only a non-empty section must have positive IN_DIAM and IN_LEN, and the same rule is
    ' repeated for the intermediate and outlet sections.
    If IN_NC <> 0 Then
      If IN_DIAM <= 0 Or IN_LEN <= 0 Then
        MsgBox("Unacceptable Supply Components.", MsgBoxStyle.Critical, "LantaNia Error...")
        TAB.SelectedIndex = 1
        COMP_SUPPLY.Focus()
        Calc_Max_Vel = -99 : GoTo CALC_EXIT
      End If
    End If

    If OUT_NC = 0 Then
      If ALLOW_EMPTY = 0 Then
        If MsgBox("No Components Are Assigned To The Intermediate Piping - Ignore & Continue...", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Warning...") <> MsgBoxResult.Yes Then
          TAB.SelectedIndex = 3
          COMP_INT.Focus()
          Calc_Max_Vel = -99 : GoTo CALC_EXIT
        End If
      End If
    End If

    If OUT_NC <> 0 Then
      If OUT_DIAM <= 0 Or OUT_LEN <= 0 Then
        MsgBox("Unacceptable Intermediate Components.", MsgBoxStyle.Critical, "LantaNia Error...")
        TAB.SelectedIndex = 3
        COMP_INT.Focus()
        Calc_Max_Vel = -99 : GoTo CALC_EXIT
      End If
    End If

    If DS_NC = 0 Then
      If ALLOW_EMPTY = 0 Then
        If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Warning...") <> MsgBoxResult.Yes Then
          TAB.SelectedIndex = 6
          COMP_OUT.Focus()
          Calc_Max_Vel = -99 : GoTo CALC_EXIT
        End If
      End If
    End If

    If DS_NC <> 0 Then
      If DS_DIAM <= 0 Or DS_LEN <= 0 Then
        MsgBox("Unacceptable Outlet Components.", MsgBoxStyle.Critical, "LantaNia Error...")
        TAB.SelectedIndex = 6
        COMP_OUT.Focus()
        Calc_Max_Vel = -99 : GoTo CALC_EXIT
      End If
    End If

    If EFF1 <= 0 Then
      MsgBox("Unacceptable Upstream Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 1
      DAT_EFF_SUP.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    If EFF2 <= 0 Then
      MsgBox("Unacceptable Intermediate Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 3
      DAT_EFF_INT.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    '---CALCULATE PRESSURES & TEMPERATURES---------------------------------------------------------------------------------
    If P1 < -PATM Then
      ' A gauge inlet pressure below -PATM would lie below absolute zero.
      MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 1
      DAT_PMIN_SUP.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    If OUT_CG <= 0 Then
      MsgBox("Unacceptable Regulator Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 2
      DAT_LST_REG.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    If P_SET < -PATM Then
      MsgBox("Unacceptable Regulator Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 2
      DAT_PSET_REG.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    If Q_MIN < 0 Then
      MsgBox("Unacceptable Minimum Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 6
      DAT_QMIN_OUT.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    If Q_MAX < 0 Then
      MsgBox("Unacceptable Maximum Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 6
      DAT_QMAX_OUT.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    If Q_MAX < Q_MIN Then
      MsgBox("Unacceptable Minimum Or Maximum Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 6
      DAT_QMIN_OUT.Focus()
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    ' Ck_GP_Values is checked with no message shown here; a zero return aborts with -99.
    If Ck_GP_Values(GP, 1, 1, 0) = 0 Then
      Calc_Max_Vel = -99 : GoTo CALC_EXIT
    End If

    '---ATTEMPT TO GET PRESSURE LOSSES------------------------------------------------------------------------------------------------------------------------------------------
    If PATM < 0 Then
      MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      TAB.SelectedIndex = 1
      DAT_Z.Focus() : GoTo CALC_EXIT
    End If

    ITER_DONE = 0

    '---INITIAL FLOW AT MAX PRESSURE---------------------------------------------------------------------------------------------------------------

    MAXxx = 9999999999.0#
    ' The search starts from the range 0 to 9999999999 flow units and narrows it tenfold on each
    ' pass.
    MINxx = 0
    ' REG_DIAM is REG(...).D scaled by the DUS factor. It is clamped at 0, so a negative entry
    ' switches off the regulator velocity check.
    REG_DIAM = REG(REG_LST_IDX).D * Calc_Fact("DUS", REG(REG_LST_IDX).DUS, 0)
    If REG_DIAM < 0 Then REG_DIAM = 0

    Do

      ' Each pass tests 11 evenly spaced flows from MINxx to MAXxx. With the starting range,
      ' DELTA_Q is 999999999.9, so the points are 0, 999999999.9, and so on up to 9999999999.
      DELTA_Q = (MAXxx - MINxx) / 10
      ITER = ITER + 1

      For ITERx = 0 To 10
        Q_OUT = MINxx + (ITERx * DELTA_Q)
        ' A zero flow is skipped, so on passes whose lower bound is 0 the first point is never
        ' tested.
        If Q_OUT = 0 Then Continue For

        '---CALCULATE 2ND PRESSURE AS REQUIRED-------------------------------------------------------------------------------------------------------------------------------------------------------------------
        If IN_NC <> 0 Then
          If IN_DIAM <> 0 And IN_LEN <> 0 Then
            ' Calc_Pipe runs in "P2" mode from P1 at Q_OUT and leaves the supply outlet pressure
            ' in P2. A nonzero return aborts with -5.
            If Calc_Pipe(IN_TYPE, "P2", IN_DIAM, IN_LEN, EFF1, IN_ROUGH, Q_OUT, P1, P2, ELEV, ELEV, pb, tb, TF12, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
              Calc_Max_Vel = -5 : GoTo CALC_EXIT
            End If

            CHOKE = Calc_Velocity_Limit(cpcv, TF12, sg, 0, 0)
            VEL = Calc_Velocity(Q_OUT, IN_DIAM, pb, P2 + PATM, TF12, tb, ZF, ZB, 0)
            ' Any exit from the For leaves ITERx and Q_OUT at the first failing point, and the
            ' range update after the loop relies on both.
            If VEL > CHOKE Then Exit For
          Else
            P2 = P1
          End If
        Else
          P2 = P1
        End If

        '---THROTTLE THROUGH--------------------------------------------------------------------------------------------------------------------------------------------------------------------
        If Calc_Reg("P2", REG_LST_IDX, OUT_CG, Q_OUT, P2 + PATM, P3, PATM, pb, tb, sg, TF12, cpcv, 1, REG_MODE, 0, 0) < 1 Then Calc_Max_Vel = -4 : GoTo CALC_EXIT
        ' Calc_Reg receives the absolute inlet P2 + PATM and returns an absolute P3, which is
        ' turned back to gauge here so it can be compared with BPD_REG and P_SET.
        P3 = P3 - PATM

        '---IF Q_OUT IS BELOW MINIMUM ALLOWABLE FLOW THEN EXIT----------------------------------------------------------------------------------------------------------------------------
        If P2 - P3 < BPD_REG Then Exit For

        '---IF PRESSURE BELOW SET PRESSURE----------------------------------------------------------------------------------------------------------------------------------------------
        If P3 < P_SET Then Exit For


        ' Once the regulator can reach its set pressure, the downstream sections are evaluated at
        ' exactly P_SET rather than at the higher throttled value.
        P3 = P_SET


        ' TF34 adds the temperature change that Calc_T_JT gives for the drop from P2 to P3, and it
        ' is used for every section after the regulator.
        TF34 = TF12 + Calc_T_JT(P2, P3, PATM, PATM)

        ' When REG_DIAM is 0, the regulator velocity limit is not checked at all.
        If Not REG_DIAM = 0 Then
          CHOKE = Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
          VEL = Calc_Velocity(Q_OUT, REG_DIAM, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
          If VEL > CHOKE Then Exit For
        End If

        '---NOW CHECK OTHER VELOCITIES IF EXIST ALL AT MAX PRESSURE-----------------------------------------------------------------------------------------------------------------------
        If OUT_NC <> 0 Then
          If OUT_DIAM <> 0 And OUT_LEN <> 0 Then
            If Calc_Pipe(EQ_TYPE, "P2", OUT_DIAM, OUT_LEN, EFF2, OUT_ROUGH, Q_OUT, P3, P4, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
              Calc_Max_Vel = -5 : GoTo CALC_EXIT
            End If

            CHOKE = Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
            VEL = Calc_Velocity(Q_OUT, OUT_DIAM, pb, P4 + PATM, TF34, tb, ZF, ZB, 0)
            If VEL > CHOKE Then Exit For
          Else
            P4 = P3
          End If
        Else
          P4 = P3
        End If

        If DS_NC <> 0 Then
          If DS_DIAM <> 0 And DS_LEN <> 0 Then
            ' The outlet section starts from P4 and uses EQ_TYPE and EFF2, the intermediate
            ' equation type and efficiency.
            If Calc_Pipe(EQ_TYPE, "P2", DS_DIAM, DS_LEN, EFF2, DS_ROUGH, Q_OUT, P4, P7, ELEV, ELEV, pb, tb, TF34, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
              Calc_Max_Vel = -5 : GoTo CALC_EXIT
            End If

            CHOKE = Calc_Velocity_Limit(cpcv, TF34, sg, 0, 0)
            VEL = Calc_Velocity(Q_OUT, DS_DIAM, pb, P7 + PATM, TF34, tb, ZF, ZB, 0)
            If VEL > CHOKE Then Exit For
          Else
            P7 = P4
          End If
        Else
          P7 = P4
        End If

        ' The final outlet pressure must stay at or above absolute zero.
        If P7 < -PATM Then Exit For

        ' On the final pass, the first flow that passes every check ends the scan, leaving Q_OUT
        ' and P2 to P7 at that point.
        If ITER_DONE = 2 Then Exit For

      Next ITERx

      ' ITER_DONE is set only below, so the Do exits after the one extra pass that runs once
      ' DELTA_Q drops under Q_TOL.
      If ITER_DONE <> 0 Then Exit Do

      ' For example, if the first pass fails at ITERx = 3 (Q_OUT = 2999999999.7), MINxx becomes
      ' 1999999999.8, the last passing point, and MAXxx becomes 2999999999.7, so the next DELTA_Q
      ' is 99999999.99. If all 11 points pass, the For ends with ITERx = 11 and Q_OUT at the top
      ' point, so the range shrinks to its top tenth.
      If DELTA_Q < Q_TOL Then
        ITER_DONE = 2
        ' The final pass scans from MINxx up to one step below the last Q_OUT.
        MAXxx = Q_OUT - DELTA_Q
      Else
        MINxx = Q_OUT - DELTA_Q
        ' A failure less than DELTA_Q above zero would give a negative lower bound, so the range
        ' is reset to 0 through DELTA_Q.
        If MINxx < 0 Then
          MINxx = 0
          MAXxx = MINxx + DELTA_Q
        Else
          ' A failure at the first point of a pass means no point in it passed, so the lower bound
          ' restarts from 0.
          If ITERx = 0 Then MINxx = 0
          MAXxx = Q_OUT
        End If
      End If
    Loop


    ' The same flow passes through every section, so the inlet, regulator and outlet flows all
    ' equal the final Q_OUT.
    Q_IN = Q_OUT
    REG_Q = Q_OUT

    '---CALC VELOCITIES---------------------------------------------------------------------------------------------------------------------------------------------------
    If Not IN_DIAM = 0 Then
      ' These reported velocities pass 1 where the search checks passed ZB, and they use the
      ' pressures left from the last point evaluated.
      VEL12 = Calc_Velocity(Q_IN, IN_DIAM, pb, P2 + PATM, TF12, tb, ZF, 1, 0)
    Else
      VEL12 = 0
    End If


    If Not OUT_DIAM = 0 Then
      VEL34 = Calc_Velocity(Q_IN, OUT_DIAM, pb, P4 + PATM, TF34, tb, ZF, 1, 0)
    Else
      VEL34 = 0
    End If

    ' VEL56 and VEL_RV are always returned as 0 here.
    VEL56 = 0

    If Not DS_DIAM = 0 Then
      VEL47 = Calc_Velocity(Q_OUT, DS_DIAM, pb, P7 + PATM, TF34, tb, ZF, 1, 0)
    Else
      VEL47 = 0
    End If

    ' REG_DIAM is read again here without the clamp. When REG(...).D is zero, VEL_REG is set to
    ' -1 rather than 0.
    REG_DIAM = REG(REG_LST_IDX).D
    If Not REG_DIAM = 0 Then
      REG_DIAM = REG_DIAM * Calc_Fact("DUS", REG(REG_LST_IDX).DUS, 0)
      VEL_REG = Calc_Velocity(Q_OUT, REG_DIAM, pb, P3 + PATM, TF34, tb, ZF, ZB, 0)
    Else
      VEL_REG = -1
    End If

    VEL_RV = 0

CALC_EXIT:
    ' Every exit passes here, including validation failures and the error handler's Resume, so
    ' Set_App_Wait(0) runs on all paths.
    Call Set_App_Wait(0)
    On Error GoTo 0
    Exit Function

CALC_ERR:
    ' Any runtime error returns -10, and the ByRef outputs keep whatever values they had reached.
    Calc_Max_Vel = -10
    Resume CALC_EXIT

  End Function

  ''' <summary>
  ''' Maximum station capacity with no velocity limit: the Calc_Max_Vel search run with the velocity
  ''' limit at its sonic setting (VELOCITY_NORM = -1), so only sonic flow ends it. The user's limit
  ''' is put back afterwards, and the return codes are those of Calc_Max_Vel.
  ''' </summary>
  Public Function Calc_Max_No_Vel(ByRef Q_IN As Double, ByRef Q_OUT As Double, ByRef Q_STACK As Double, ByRef Q_MAX As Double, ByRef Q_MIN As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef P3 As Single, ByRef P4 As Single, ByRef P5 As Single, ByRef P_STACK As Single, ByRef P7 As Single, ByRef REG_Q As Double, ByRef VEL12 As Single, ByRef VEL34 As Single, ByRef VEL47 As Single, ByRef VEL56 As Single, ByRef VEL_REG As Single, ByRef VEL_RV As Single, ByRef TF12 As Single, ByRef TF34 As Single, ByRef TF56 As Single, ByRef CG_REQ As Single, ByRef REG_MODE As Short, ByRef ALLOW_EMPTY As Short, ByRef pb As Single, ByRef tb As Single, ByRef sg As Single, ByRef mu As Single, ByRef cpcv As Single, ByRef patm_method As Short) As Short
    Dim VEL_HOLD As Single = VELOCITY_NORM
    VELOCITY_NORM = -1
    Calc_Max_No_Vel = Calc_Max_Vel(Q_IN, Q_OUT, Q_STACK, Q_MAX, Q_MIN, P1, P2, P3, P4, P5, P_STACK, P7, REG_Q, VEL12, VEL34, VEL47, VEL56, VEL_REG, VEL_RV, TF12, TF34, TF56, CG_REQ, REG_MODE, ALLOW_EMPTY, pb, tb, sg, mu, cpcv, patm_method)
    VELOCITY_NORM = VEL_HOLD
  End Function

End Class
