Partial Friend Class CalcService
    Inherits System.Windows.Forms.Form


#Region "CALCULATIONS"

    ''' <summary>
    ''' Calc_Service's codes for a non-positive pressure (-11 downstream of the tap, -12 of the
    ''' EFV, -13 of the service line, -14 of the components) and for the load and sizing searches
    ''' (-15 the maximum flow cannot be found, -16 the flow search gives up, -17 the service line
    ''' inlet is not above its outlet).
    ''' </summary>
    Enum CalcERRs As Short
        InsufTapPDwn = -11
        InsufEfvPDwn = -12
        InsufPipePDwn = -13
        InsufCompPDwn = -14
        NoLdCalc = -15
        ErrorLdCalc = -16
        LoadOverCapacity = -17
    End Enum

    ''' <summary>
    ''' Solves for the one unknown chosen by CALC_ITEM (P1, D, L, Q or P2) from the form inputs.
    ''' It then works out the minimum severed-line flow, the equivalent length of the fittings,
    ''' and the EFV trip, reset and protected-length values, and writes every result back to the
    ''' form. A failed input check or a solver error code shows a message, moves focus to the
    ''' control concerned and jumps to CLEANUP. A runtime error goes to ErrHandler. CALC_DONE is
    ''' set to 1 only when the routine runs to its end.
    ''' </summary>
    Private Sub Calculate()

        ' ====================================================
        ' CALCULATE THE ITEM DESIRED
        ' ====================================================
        On Error GoTo ErrHandler
        ' ====================================================
        ' GET THE INPUT VALUES
        ' ====================================================
        Dim P1 As Single
        ' Holds the label that tells Calc_Service which quantity to solve for. The later input
        ' checks and the result-display Select Case also depend on it.
        Dim locDesc As String

        ' PUS - PRESSURE UNIT STRING
        Dim PUS As String = UNIT_LST_PUS.Text
        ' Pfact converts the chosen pressure unit to the internal unit. It also scales PD and
        ' converts P1, PD and the pressure drop back for display, so every pressure on the
        ' form uses UNIT_LST_PUS.
        Dim Pfact As Single = Calc_Fact("PUS", PUS, 0)

        ' SUPPLY PRESSURE
        P1 = CVal(DAT_PS.Text) * Pfact

        ' ZUS - ELEVATION UNIT STRING
        Dim LFact, Z_SUPPLY As Single
        ' The supply elevation is scaled with the length-unit table but read with the
        ' elevation unit text. Z_SUPPLY goes to Calc_Patm and is passed to Calc_Service as
        ' the elevation of both ends.
        LFact = Calc_Fact("LUS", UNIT_LST_ZUS.Text, 0)

        ' SUPPLY ELEVATION
        Z_SUPPLY = CVal(DAT_ZS.Text) * LFact

        ' GET BASE CONDITIONS AND GAS PROPERTIES
        Dim BASE_P, BASE_T, GAS_SG, GAS_VISC, GAS_K, GAS_AUX As Single
        Dim GAS_DESC As String = ""
        Dim BASE_UNIT, BASE_UNIT2 As Short
        ' Base conditions and gas properties come from GP. A negative return stops the routine
        ' here, before most inputs are read, and sends focus to the base-conditions button.
        If Get_GP_Calc_Values(GP, BASE_P, BASE_T, GAS_SG, GAS_VISC, GAS_K, GAS_AUX, GAS_DESC, BASE_UNIT, BASE_UNIT2, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' CALCULATE ATMOSPHERIC PRESSURE
        If Pus_Is_Abs(PUS) Then
            ' With an absolute pressure unit the entered values already include atmosphere, so
            ' the offset later added to P1 and PD is zero.
            P1A = 0
        Else
            ' When BASE_UNIT is 11, the offset is the elevation field converted through the
            ' pressure factor table using the elevation unit text. Otherwise it is derived
            ' from the elevation by Calc_Patm.
            If BASE_UNIT = 11 Then
                P1A = CVal(DAT_ZS.Text) * Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
            Else
                P1A = Calc_Patm(Z_SUPPLY, Z_SUPPLY, BASE_UNIT)
            End If
        End If
        ' CHECK ACCEPTABLE ATMOSPHERIC PRESSURE
        If P1A < 0 Then
            ' A negative offset from either path aborts here. The same test is repeated later
            ' together with the termination offset P2A.
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ZS.Focus()
            GoTo CLEANUP
        End If

        ' T - TEMPERATURE
        Dim T As Single = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T.Text))

        ' DUS - DIAMETER UNIT STRING
        Dim DUS As String = UNIT_LST_DUS.Text
        ' DFact is applied only when the diameter text is not found as a listed pipe size.
        Dim DFact As Single = Calc_Fact("DUS", DUS, 0)

        ' DIAMETER VALUE
        Dim D As Single
        Dim D_VAL1, WALL, ROUGH As Single
        Dim EFF As Single
        Dim X As String = DAT_LST_D.Text
        ' Find_D treats the text as a listed pipe size. On success it fills D, D_VAL1, WALL, ROUGH
        ' and EFF directly. Otherwise the text is read as a number in the chosen diameter
        ' unit, so "2" with a factor of 1 gives D = 2.
        If Find_D(X, D_VAL1, WALL, D, ROUGH, EFF, 0) = True Then
        Else
            D = CVal(X) * DFact
        End If
        ' DPIPE is the diameter used later for the velocity and severed-flow checks. In
        ' diameter mode it is replaced by the sized value D2, unless a constant-velocity
        ' run finds a negative pressure.
        Dim DPIPE As Single = D

        ' EVAL CHARACTERISTICS
        Dim EFV_FILENAME As String = ""

        ' LUS - LENGTH UNIT STRING
        Dim VUS As String = UNIT_LST_LUS.Text
        ' LengthF also converts L, the equivalent length and the protected length back for
        ' display, and VUS is appended to those texts.
        Dim LengthF As Single = Calc_Fact("LUS", VUS, 0) ' CALCULATE LENGTH FACT

        ' L - LENGTH
        Dim L As Single = CVal(DAT_L.Text) * LengthF

        ' VELUS - VELOCITY UNIT STRING
        Dim VEUS As String = UNIT_LST_VELUS.Text
        Dim VELF As Single = Calc_Fact("VELUS", VEUS, 0) ' CALCULATE VELOCITY FACT
        ' VEL
        Dim VEL As Single
        ' When CALC_ITEM_2 is nonzero, the velocity cap is set so high that it never limits
        ' sizing, and the velocity field is neither read nor checked.
        If CALC_ITEM_2 Then
            VEL = 9999999.0F
        Else
            VEL = CVal(DAT_VEL.Text) * VELF
        End If
        ' VELMAX keeps the cap because VEL is overwritten by computed velocities further down.
        Dim VELMAX As Single = VEL

        ' E - EFFICIENCY
        Dim EFVFLAG As Short
        ' Any EFF value that Find_D returned is replaced here by the efficiency entry scaled
        ' by its unit factor.
        EFF = CVal(DAT_E.Text) * Calc_Fact("EUS", UNIT_LST_EUS.Text, 0)

        ' CALCULATE VELOCITY EQUATION FITTING CONSTANT LENGTH
        Dim CONST_EQ_D, CONST_EQ_L, COMPROUGH, COMPEFF As Single

        ' GET PRESSURE DROP EQUATION
        Dim CALC_EQ As Short
        ' The pressure-drop equation index comes from the list item data. Get_Comp_Values then
        ' fills CONST_EQ_D, CONST_EQ_L and COMPROUGH from the COMP_FIT list for that equation.
        CALC_EQ = Get_List_Itemdata(DAT_LST_EQ)

        ' GET SINGLE\MULTIPLE FLOW SELECTION
        Dim Calc_Multi As Short
        ' CheckState gives 0 when unchecked. Later, Calc_Multi = 0 decides whether the sizing
        ' basis is appended to the pipe-size text.
        Calc_Multi = CK_MULTI.CheckState

        Dim MTRLINDX As Short
        MTRLINDX = Get_List_Itemdata(LST_MTRL)

        ' INITIALIZE VALUES
        CONST_EQ_L = 0

        ' IF PIPE COMPONENT INFO IN ARRAY
        Call Get_Comp_Values(COMP_FIT, CALC_EQ, CONST_EQ_D, CONST_EQ_L, COMPROUGH, 0, 0, 0, 0)

        ' Q - FLOW RATE
        Dim QUS As String = UNIT_LST_QUS.Text
        Dim Qf As Single = Calc_Fact("QUS", QUS, 0)
        ' Q is the load in every mode except flow, where Calc_Service replaces it with the
        ' solved value.
        Dim Q As Double = CVal(DAT_Q.Text) * Qf

        ' Pd - TERMINATION PRESSURE
        Dim PD As Single = CVal(DAT_PD.Text) * Pfact

        ' SETUP TERMINATION ATMOSPHERIC PRESSURE
        P2A = P1A

        ' GET TAP INFO
        Dim FTG As Long = Get_List_Itemdata(DAT_LST_TAP)
        Dim TAPEFF, TAPDIAM, TAPLNGTH, TAPROUGH As Single
        ' Item data of zero means no tap is selected. TAPDIAM and TAPLNGTH then stay 0, and the
        ' tap checks and equivalent-length term are skipped.
        If FTG Then
            Call Find_Ftg(DAT_LST_TAP.Text, TAPDIAM, TAPLNGTH, TAPROUGH, TAPEFF)
        End If
        ' GET EFV INFO
        Dim FTGI As Long = Get_List_Itemdata(DAT_LST_EFV)
        Dim EFVEFF, EFVDIAM, EFVLNGTH, EFVROUGH, EFVRESET As Single
        If FTGI Then
            ' Find_EFV also returns EFV_FILENAME, which names the .efv data file read below.
            ' With no EFV selected it stays empty.
            Call Find_EFV(DAT_LST_EFV.Text, EFVDIAM, EFVLNGTH, EFVROUGH, EFVEFF, EFV_FILENAME)
        End If

        ' GET RISER FITTING
        Dim FTGU As Long = Get_List_Itemdata(DAT_LST_RISER)
        Dim FTGDIAM, FTGLNGTH, FTGROUGH, RISEREFF As Single
        If FTGU Then
            ' The riser lookup returns a diameter and a length. A zero diameter means no riser
            ' and skips its checks and its equivalent-length term.
            Call Find_Ftg(DAT_LST_RISER.Text, FTGDIAM, FTGLNGTH, FTGROUGH, RISEREFF)
        End If

        ' GET TAP TO CHECK EQUIVALENT PIPE L
        TAPEFF = EFF
        ' Whatever efficiencies the lookups returned, all four efficiency arguments later
        ' passed to Calc_Service carry the efficiency value EFF.
        EFVEFF = EFF
        COMPEFF = EFF
        RISEREFF = EFF

        'CHECK TYPE OF CALC AND GET VALUES
        Select Case CALC_ITEM
            ' Maps the CALC_ITEM codes to solver labels: 1 to P1, 7 to D, 8 to L, 11 to Q and
            ' 12 to P2. Any other value aborts with nothing computed.
            Case 1
                locDesc = "P1"
            Case 7
                locDesc = "D"
            Case 8
                locDesc = "L"
            Case 11
                locDesc = "Q"
            Case 12
                locDesc = "P2"
            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP
        End Select

        ' CHECK VALUES NEEDED IN SINGLE CALCLATION
        ' CHECK DIAMETER
        If D <= 0 And CALC_ITEM <> 7 Then
            ' Each input check is skipped for the quantity being solved. A zero diameter is
            ' accepted only when CALC_ITEM is 7, a zero length only for 8, and so on.
            MsgBox("Unacceptable Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_D.Focus()
            GoTo CLEANUP
        End If

        ' CHECK COMPONENTS
        If CONST_EQ_D < 0 Then
            ' Negative component diameter or length from Get_Comp_Values rejects the component
            ' list. Zero values pass because they mean no components contribute.
            MsgBox("Unacceptable Fitting/Components Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            COMP_FIT.Focus()
            GoTo CLEANUP
        ElseIf CONST_EQ_L < 0 Then

            MsgBox("Unacceptable Fitting/Components Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            COMP_FIT.Focus()
            GoTo CLEANUP
        End If

        ' CHECK TAPS
        If TAPDIAM <> 0 And TAPLNGTH <= 0 Then
            ' A tap or EFV is present when its diameter is nonzero, and it then must have a
            ' positive equivalent length.
            MsgBox("Unacceptable Tap Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_TAP.Focus()
            GoTo CLEANUP
        End If
        ' CHECK EFV
        If EFVDIAM <> 0 And EFVLNGTH <= 0 Then
            MsgBox("Unacceptable EFV Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_EFV.Focus()
            GoTo CLEANUP
        End If

        ' CHECK LENGTH
        If L <= 0 And CALC_ITEM <> 8 Then
            MsgBox("Unacceptable Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_L.Focus()
            GoTo CLEANUP
        End If

        ' CHECK RISER
        If FTGDIAM <> 0 And FTGLNGTH < 0 Then
            ' For a riser, only a negative length is rejected, so a zero-length termination
            ' passes.
            MsgBox("Unacceptable Termination Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_RISER.Focus()
            GoTo CLEANUP
        End If

        ' CHECK EFFICIENCY
        If EFF <= 0 Then
            ' Efficiency must be positive in every mode, since it feeds every efficiency
            ' argument of the solver.
            MsgBox("Unacceptable Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_E.Focus()
            GoTo CLEANUP
        End If

        ' CHECK FLOW RATE
        If Q <= 0 And CALC_ITEM <> 11 Then
            MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
            GoTo CLEANUP
        End If

        'CHECK FLOWING TEMPERATURE VALUE
        If T <= 0 Then
            MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_T.Focus()
            GoTo CLEANUP
        End If


        ' CHECK GAS PROPERTY VALUES
        If Ck_GP_Values(GP, 1, 1, 0) = 0 Then Exit Sub

        ' CHECK SUPPLY PRESSURE VALUE
        If P1 <= 0 And CALC_ITEM <> 1 Then
            ' The gas-property check just above leaves directly through Exit Sub, without a
            ' message here and without passing CLEANUP.
            MsgBox("Unacceptable Supply Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PS.Focus()
            GoTo CLEANUP
        End If

        ' CHECK TERMINATION PRESSURE
        If PD <= 0 And CALC_ITEM <> 12 Then
            MsgBox("Unacceptable Termination Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PD.Focus()
            GoTo CLEANUP
        End If

        ' CHECK ATMOSPHERIC PRESSURE
        If P1A < 0 Then
            MsgBox("Unacceptable Supply Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ZS.Focus()
            GoTo CLEANUP
        ElseIf P2A < 0 Then
            MsgBox("Unacceptable Termination Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ZD.Focus()
            GoTo CLEANUP
        End If

        ' CHECK COMPLETE PRESSURE VALUES
        ' CHECK ACCEPTABLE PRESSURE VALUES
        If P1 + P1A < PD + P2A And locDesc <> "P1" AndAlso locDesc <> "P2" Then
            ' The absolute inlet must exceed the absolute outlet unless one of them is the
            ' unknown. Because P2A was copied from P1A, this reduces to comparing P1 with PD:
            ' P1 = 7 and PD = 7 gives the equal-pressure message.
            MsgBox("The Inlet Pressure Must Be Greater Than The Outlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PS.Focus()
            GoTo CLEANUP
        ElseIf P1 + P1A = PD + P2A And locDesc <> "P1" AndAlso locDesc <> "P2" Then
            MsgBox("The Inlet & Outlet Pressures Cannot Be Equal.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PS.Focus()
            GoTo CLEANUP
        End If
        ' CHECK VELOCITY VALUE
        If VEL <= 0 And CALC_ITEM_2 = 0 Then
            ' Velocity is required only outside constant-velocity mode, where VEL was read
            ' from the form.
            MsgBox("Unacceptable Velocity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_VEL.Focus()
            GoTo CLEANUP
        End If
        ' CHECK COMPONENT ARRAY
        Dim CHK_COMP As String
        Dim COMP_D As Single
        Dim ICOMP As Short
        ' Every COMP_FIT entry must give a nonzero diameter through Get_Comp_D, and one bad
        ' entry aborts. An empty list passes.
        For ICOMP = 0 To COMP_FIT.Items.Count - 1
            CHK_COMP = COMP_FIT.Items(ICOMP).ToString
            COMP_D = Get_Comp_D(CHK_COMP)
            If COMP_D = 0 Then
                MsgBox("Unacceptable Pipe Components", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_FIT.Focus()
                GoTo CLEANUP
            End If
        Next

        ' START CALCULATIONS
        Dim EQLPIPESIZE As String = ""
        Dim INT16 As Short
        Dim RESP As Single
        Dim ZB As Single
        INT16 = 0
        RESP = 0
        ' ZF and ZB start at 1 here before they are passed to the velocity, sizing and volume
        ' routines below.
        ZF = 1
        ZB = 1

        ' CALCULATE SINGLE ELEMENT
        Dim EFVRESP, EFVCONTRESP, P1CALC, P2CALC As Single
        ' Calc_Service solves for locDesc. The solved quantity is read back from the matching
        ' argument (P1, PD, Q, D or L), and P1CALC, P2CALC, EFVRESP and EFVCONTRESP are used
        ' by the later steps. A return of 0 means success. Codes -1 to -5 name the failing
        ' segment (tap, EFV, service pipe, components, riser). CalcERRs values report
        ' insufficient downstream pressure or a failed load calculation.
        Select Case Calc_Service(locDesc, P1, PD, Q, T, TAPDIAM, TAPLNGTH, TAPROUGH, TAPEFF, EFVDIAM, EFVLNGTH, EFVROUGH, EFVEFF, D, L, ROUGH, EFF, CONST_EQ_D, CONST_EQ_L, COMPROUGH, COMPEFF, FTGDIAM, FTGLNGTH, FTGROUGH, RISEREFF, Z_SUPPLY, P1A, Z_SUPPLY, P2A, CALC_EQ, EFVRESP, EFVCONTRESP, P1CALC, P2CALC, BASE_P, BASE_T, GAS_SG, GAS_VISC, GAS_K)
            ' Success falls through to the post-processing.
            Case 0
            Case -1
                MsgBox("Error Calculating Tap Pressure/Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP
            Case -2
                MsgBox("Error Calculating EFV Pressure/Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP
            Case -3
                MsgBox("Error Calculating Service Pipe Pressure/Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP
            Case -4
                MsgBox("Error Calculating Component Pressure/Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP
            Case -5
                MsgBox("Error Calculating Riser/Termination Pressure/Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP

            Case CalcERRs.InsufTapPDwn
                MsgBox("Insufficient Pressure Downstream Of The Tap.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP
            Case CalcERRs.InsufEfvPDwn
                MsgBox("Insufficient Pressure Downstream Of The EFV.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP

            Case CalcERRs.InsufPipePDwn
                MsgBox("Insufficient Pressure Downstream Of The Service Line.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP

            Case CalcERRs.InsufCompPDwn
                MsgBox("Insufficient Pressure Downstream Of The Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP

            Case CalcERRs.NoLdCalc
                MsgBox("Unable To Initialize Load Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP

            Case CalcERRs.ErrorLdCalc
                MsgBox("Error Calculating Load Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP

            Case CalcERRs.LoadOverCapacity
                MsgBox("Error Calculating Service Line Value - Excessive Load Compared To Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP

            Case Else
                MsgBox("Calculation Error.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo CLEANUP

        End Select
        ' D2, DTMP, LVAL and CALCLEN start as the input diameter and length and are passed to
        ' Calc_Pipe_Sizes in diameter mode. The severed-flow, equivalent-length and volume
        ' steps use these instead of D and L.
        Dim D2 As Single = D
        Dim DTMP As Single = D
        Dim EQPIPELDS As String
        Dim LVAL As Single = L
        Dim CALCLEN As Single = 0

        Select Case locDesc

            ' In diameter mode the pipe is first sized by pressure drop, then checked against
            ' the velocity cap.
            Case "D"
                EQPIPELDS = ""
                EQPIPELDS = "(Sized By Pressure Drop)"

                ' CALCULATE VELOCITY
                If P2CALC > -P2A Then
                    VEL = Calc_Velocity(Q, D, BASE_P, P2CALC + P2A, T, BASE_T, ZF, ZB, 0)
                Else
                    MsgBox("Unable To Calculate Velocity Value - Cannot Calculate Pipe Size.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo CLEANUP
                End If

                ' RECALCULATE PIPE DIAMETER
                If VEL > VELMAX Then
                    D = Calc_Velocity_D(Q, VELMAX, BASE_P, P2CALC + P2A, T, BASE_T, ZF, ZB)
                    EQPIPELDS = "(Sized By Velocity)"
                End If


                ' SIZE PIPE
                EQLPIPESIZE = Calc_Pipe_Sizes(CALC_EQ, D, L, EFF, ROUGH, Q, P1CALC, P2CALC, Z_SUPPLY, Z_SUPPLY, _
                       BASE_P, BASE_T, T, GAS_SG, GAS_VISC, P1A, P2A, ZF, 0, GAS_K, T, T, _
                       LengthF, VUS, VELMAX, VEUS, DEC(9).FORMAT_STR, BASE_UNIT, MTRLINDX, Calc_Multi, _
                       DTMP, D2, LVAL, CALCLEN)

                ' TEST FOR VEL CONSTANT CASE

                If CALC_ITEM_2 Then ' IF CONSTANT VELOCITY MODE IS SELECTED
                    ' In constant-velocity mode the D2 from Calc_Pipe_Sizes becomes DPIPE for
                    ' the severed-flow and velocity steps. The VEL value here is overwritten
                    ' further down.
                    If P2CALC > -P2A Then       ' CHECK NEGATIVE PRESSURE
                        DPIPE = D2 ' SAVE SERVICE LINE D
                    Else
                        VEL = 0
                        MsgBox("Unable To Calculate Velocity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    VEL = VEL / VELF
                Else
                    DPIPE = D2
                End If


                ' Single-flow runs append the basis, for example a size followed by "(Sized By
                ' Velocity)". Multi-flow runs keep the text from Calc_Pipe_Sizes unchanged.
                If Calc_Multi = 0 Then
                    EQLPIPESIZE = EQLPIPESIZE & " " & EQPIPELDS
                Else

                End If

        End Select

        ' CHECK VELOCITY FOR SERVICE LINE
        Dim SONICVEL As Single
        ' VEL_LIMIT, derived from the gas properties and temperature, is the reference later
        ' used to colour the displayed velocity.
        VEL_LIMIT = Calc_Velocity_Limit(GAS_K, T, GAS_SG, 0, 0)

        ' CALCULATE MIN SEVERED LOAD
        Dim MINLD As Double
        ' The minimum severed load comes from re-running the solver for flow with a
        ' termination gauge pressure of 0, using D2. Any nonzero return sets MINLD to -1,
        ' which is shown as "*Not Calculated*".
        If Calc_Service("Q", P1, 0, MINLD, T, TAPDIAM, TAPLNGTH, TAPROUGH, TAPEFF, EFVDIAM, EFVLNGTH, EFVROUGH, EFVEFF, D2, L, ROUGH, EFF, CONST_EQ_D, CONST_EQ_L, COMPROUGH, COMPEFF, FTGDIAM, FTGLNGTH, FTGROUGH, RISEREFF, Z_SUPPLY, P1A, Z_SUPPLY, P2A, CALC_EQ, 0, 0, 0, 0, BASE_P, BASE_T, GAS_SG, GAS_VISC, GAS_K) = 0 Then
            ' The outlet velocity is taken at P2A alone because the gauge pressure is zero. If
            ' it exceeds the sonic velocity from Calc_Sonic_GPSA, MINLD is replaced by the
            ' flow at sonic velocity through DPIPE.
            VEL = Calc_Velocity(MINLD, DPIPE, BASE_P, P2A, T, BASE_T, ZF, ZB, 0)
            SONICVEL = Calc_Sonic_GPSA(GAS_K, T, GAS_SG)
            ' CHECK MAXIMUM VELOCITY
            If VEL > SONICVEL Then
                'RECALCULATE MIN LD
                MINLD = Calc_Velocity_Q(SONICVEL, DPIPE, BASE_P, P2A, T, BASE_T, ZF, ZB)
            End If
        Else
            MINLD = -1
        End If

        ' CALCULATE EQUIVALENT PIPE LENGTH OF OTHER COMPONENTS

        Dim CALCEQPLENGTH As Single = 0
        ' Each present element's diameter and equivalent length is turned into an equivalent
        ' length of DTMP pipe for the chosen equation, and the results are summed. A tap and a
        ' riser alone give two terms; elements with zero diameter add nothing.
        If TAPDIAM <> 0 Then CALCEQPLENGTH = CALCEQPLENGTH + Equiv_Pipe_L(DTMP, TAPDIAM, TAPLNGTH, CALC_EQ)
        If EFVDIAM <> 0 Then CALCEQPLENGTH = CALCEQPLENGTH + Equiv_Pipe_L(DTMP, EFVDIAM, EFVLNGTH, CALC_EQ)
        If CONST_EQ_D <> 0 Then CALCEQPLENGTH = CALCEQPLENGTH + Equiv_Pipe_L(DTMP, CONST_EQ_D, CONST_EQ_L, CALC_EQ)
        If FTGDIAM <> 0 Then CALCEQPLENGTH = CALCEQPLENGTH + Equiv_Pipe_L(DTMP, FTGDIAM, FTGLNGTH, CALC_EQ)
        ' CALCULATE VELOCITY NECCESSARY FOR CALC_ITEM_2 = TRUE CALCULATION
        VEL = 0
        ' In constant-velocity mode the shown velocity is Q through DPIPE at P2CALC + P2A,
        ' converted with VELF. Otherwise VEL stays 0.
        If CALC_ITEM_2 Then ' IF CONSTANT VELOCITY MODE IS SELECTED
            If PD > -P2A Then       ' CHECK NEGATIVE PRESSURE
                VEL = (Calc_Velocity(Q, DPIPE, BASE_P, P2CALC + P2A, T, BASE_T, ZF, ZB, 0) / VELF)
            End If
        End If

        ' CHECK IF EFV FILE EXISTS
        Dim QMIN_EFV As Single
        Dim QMAX_EFV, MINSEV_EFV As Double
        Dim CALCULATED_EFV_Length As Single
        Dim TOT_USECOMPD, TOT_USECOMPL, TOT_USECOMPR As Single
        Dim EQV As Single
        ' The EFV data file path is PROP_PATH, then the EFV data file name, then ".efv". When
        ' File_Ck returns 0, every EFV output is set to -1, so each field shows "*Not
        ' Calculated*".
        Dim tmpEfvFile As String = PROP_PATH & EFV_FILENAME & ".efv"
        If File_Ck(tmpEfvFile, 0) = 0 Then
            QMIN_EFV = -1
            QMAX_EFV = -1
            MINSEV_EFV = -1
            EFVRESET = -1
            CALCULATED_EFV_Length = -1
        Else

            ' BEGIN EFV CALCULATIONS

            ' GET MIN CAPACITY EFV
            QMIN_EFV = Get_EFV_Val(EFV_FILENAME, "QMIN", EFVRESP, BASE_P, BASE_T)

            ' GET MAX CAPACITY EFV
            QMAX_EFV = Get_EFV_Val(EFV_FILENAME, "QMAX", EFVRESP, BASE_P, BASE_T)

            ' GET MINIMUM SEVERED LINE FLOW RATE FOR SELECTED EFV
            MINSEV_EFV = Get_EFV_Val(EFV_FILENAME, "BYPASS", EFVRESP, BASE_P, BASE_T)

            ' CALCULATE CUBIC FEET OF FREE STATE VOLUME NOMINAL SERVICE LINE
            ' REPRESENTS THE FREE STATE VOLUME IN ft3 or Sm3
            Call Get_Comp_Values(COMP_FIT, 97, TOT_USECOMPD, TOT_USECOMPL, TOT_USECOMPR, 0, 0, 0, 0)
            ' The free-state volume adds three parts. The first is the DTMP pipe over LVAL at
            ' base conditions. The second is the D2 termination pipe over CALCLEN. The third
            ' is the component volume at supply absolute pressure P1 + P1A, using the diameter
            ' and length from the Get_Comp_Values call with code 97.
            Dim VOL1, VOL2, VOL3 As Double
            VOL1 = Calc_Vol(DTMP, LVAL, BASE_P, BASE_T, 1, BASE_P, BASE_T, ZB)

            ' GET CUBIC FEET OF FREE STATE VOLUME EFV TERMINATION PIPE
            VOL2 = Calc_Vol(D2, CALCLEN, BASE_P, BASE_T, 1, BASE_P, BASE_T, ZB)

            ' GET CUBIC FEET OF FREE STATE VOLUME COMPONENTS
            VOL3 = Calc_Vol(TOT_USECOMPD, TOT_USECOMPL, P1 + P1A, T, ZF, BASE_P, BASE_T, ZB)

            ' CALCULATE TOTAL FREE STATE VOLUME
            EQV = VOL1 + VOL2 + VOL3

            ' GET EFV RESET TIME
            EFVRESET = Get_EFV_Val(EFV_FILENAME, "RESET", EFVRESP, BASE_P, BASE_T)
            ' A reset value of 0 from the file means derive it with Calc_EFV_Reset from the
            ' bypass flow MINSEV_EFV, and a zero bypass gives -2. Any other file value is
            ' multiplied by EQV after Calc_Vol_Vol converts EQV at supply absolute pressure: a
            ' converted volume of 2 and a file value of 15 give 30.
            Select Case EFVRESET


                Case Is = 0

                    If Not MINSEV_EFV = 0 Then

                        EFVRESET = Calc_EFV_Reset(MINSEV_EFV, P1, T, EQV, P1A, BASE_P, BASE_T, GAS_SG, GAS_K)

                    Else

                        EFVRESET = -2 ' INVALID VALUE

                    End If
                Case Else
                    ' CONVERT TO VOLUME AT ATM PRESSURE
                    EQV = Calc_Vol_Vol(EQV, P1 + P1A, T, ZF, BASE_P, BASE_T)
                    EFVRESET = EQV * EFVRESET
            End Select

            ' CALCULATE MAXIMUM SERVICE LENGTH TO MEET EFV SPECIFICATION
            If Not EFVDIAM = 0 Then
                ' Only when an EFV is selected does Calc_EFV_Max fill CALCULATED_EFV_Length
                ' from QMAX_EFV and the line data. A return of -1 aborts before any result is
                ' shown, and 0 continues.
                Dim ReturnVal As Short = Calc_EFV_Max(P1, QMAX_EFV, T, _
                         TAPDIAM, TAPLNGTH, TAPROUGH, TAPEFF, EFVDIAM, EFVLNGTH, EFVROUGH, EFVEFF, _
                          D2, CALCULATED_EFV_Length, ROUGH, EFF, CONST_EQ_D, CONST_EQ_L, COMPROUGH, COMPEFF, _
                              BASE_P, BASE_T, GAS_SG, GAS_VISC, GAS_K, ZF, Z_SUPPLY, P1A, Z_SUPPLY, P2A, _
                               VEL, CALC_EQ, Calc_Multi, EFVFLAG, EFVRESP, EFVCONTRESP)

                If ReturnVal = -1 Then
                    MsgBox("Error Calculating Maximum Protected Length.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo CLEANUP
                ElseIf ReturnVal = 0 Then

                End If
            End If
        End If


        ' SET RESULTS
        Select Case locDesc
            ' Results are converted back by dividing by the same factors used on input. A D of
            ' 2 with DFact 1 shows as 2 in the DEC(1) format.
            Case "D"
                DAT_LST_D.Text = Format(D / DFact, DEC(1).FORMAT_STR)
                DAT_PIPESIZE.Text = EQLPIPESIZE
            Case "L"
                DAT_L.Text = Format(L / LengthF, DEC(9).FORMAT_STR)
            Case "Q"
                DAT_Q.Text = Format(Q / Qf, DEC(6).FORMAT_STR)
            Case "P1"
                DAT_PS.Text = Format(P1 / Pfact, DEC(10).FORMAT_STR)
            Case "P2"
                ' The colour of the solved termination pressure comes from Set_Calc_Color
                ' comparing 0 with PD.
                DAT_PD.ForeColor = Set_VB_Color(Set_Calc_Color(0, PD, 1))
                DAT_PD.Text = Format(PD / Pfact, DEC(10).FORMAT_STR)
        End Select
        ' Velocity is written only when CALC_ITEM_2 equals 9. Other nonzero values still
        ' switch on the constant-velocity logic above.
        If CALC_ITEM_2 = 9 Then
            DAT_VEL.ForeColor = Set_VB_Color(Set_Calc_Color(VEL, VEL_LIMIT, 1))
            DAT_VEL.Text = Format(VEL, DEC(14).FORMAT_STR)
        End If
        ' The pressure drop is shown as P1 - PD. The atmospheric offsets cancel because P2A
        ' equals P1A.
        DAT_DP.Text = Format((P1 - PD) / Pfact, DEC(10).FORMAT_STR) & " " & PUS
        DAT_EQL.Text = Format(CALCEQPLENGTH / LengthF, DEC(9).FORMAT_STR) & " " & VUS

        ' CHECK EFV RESET TIME CALC

        DAT_QMAX_EFV.ForeColor = Set_VB_Color(WINDOW_TEXT)
        Dim EROR As String
        ' The DAT_QMAX_EFV field shows the bypass flow MINSEV_EFV. Both it and the reset field
        ' are blank whenever EFVRESET is negative, which covers a missing EFV file (-1) and a
        ' zero bypass (-2).
        If EFVRESET < 0 Then
            DAT_QMAX_EFV.Text = "*Not Calculated*"
        Else
            DAT_QMAX_EFV.Text = Format(MINSEV_EFV / Qf, DEC(6).FORMAT_STR) & " " & QUS
        End If

        DAT_RESET_EFV.ForeColor = Set_VB_Color(WINDOW_TEXT)
        If EFVRESET < 0 Then
            DAT_RESET_EFV.Text = "*Not Calculated*"
        Else
            DAT_RESET_EFV.Text = Format(EFVRESET, DEC(34).FORMAT_STR) & " Seconds"
        End If ' EFVRESET < 0
        DAT_MINTRIP.ForeColor = Set_VB_Color(WINDOW_TEXT)
        ' The trip checks run only when the file gave a positive QMIN_EFV. The two warnings
        ' are independent, so both can appear in one run, and each turns DAT_MINTRIP red.
        If QMIN_EFV > 0 Then
            If MINLD < QMIN_EFV Then
                EROR = "Warning - The Minimum Severed Flow Rate Value Is Less Than The Minimum Trip Point " & "For The Selected EFV. To Correct:" & LINEFEED & LINEFEED
                EROR = EROR & "   - Select A Smaller Capacity EFV" & LINEFEED
                EROR = EROR & "   - Select A Larger Diameter Pipe Size" & LINEFEED
                EROR = EROR & "   - Cause The Total Equivalent Service Line Length To Be Shorter" & LINEFEED
                MsgBox(EROR, MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_MINTRIP.ForeColor = Set_VB_Color(RED)
            End If
            If Q > QMIN_EFV Then
                EROR = "Warning - The Load Value Is Greater Than The Minimum Trip Point For The Selected EFV. To Correct:" & LINEFEED & LINEFEED
                EROR = EROR & "   - Select A Larger Capacity EFV" & LINEFEED
                EROR = EROR & "   - Decrease The Load Value" & LINEFEED
                MsgBox(EROR, MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_MINTRIP.ForeColor = Set_VB_Color(RED)
            End If
            DAT_MINTRIP.Text = Format((QMIN_EFV / Qf), DEC(6).FORMAT_STR) & " " & QUS
        Else
            DAT_MINTRIP.Text = "*Not Calculated*"
        End If

        ' CHECK QMAX FOR EFV
        DAT_MAXTRIP.ForeColor = Set_VB_Color(WINDOW_TEXT)
        If QMIN_EFV > 0 And QMAX_EFV > 0 Then
            ' The maximum-trip warning fires only when MINLD lies strictly between QMIN_EFV
            ' and QMAX_EFV. With QMIN 100 and QMAX 300, a MINLD of 200 warns and 350 does not.
            ' The field colour compares QMAX_EFV with MINLD in either case.
            If MINLD > QMIN_EFV Then
                If MINLD < QMAX_EFV Then
                    EROR = "Warning - The Minimum Severed Flow Rate Value Is Less Than The Maximum Trip Point " & "For The Selected EFV. To Correct:" & LINEFEED & LINEFEED
                    EROR = EROR & "   - Select A Smaller Capacity EFV" & LINEFEED
                    EROR = EROR & "   - Select A Larger Diameter Pipe Size" & LINEFEED
                    EROR = EROR & "   - Cause The Total Equivalent Service Line Length To Be Shorter" & LINEFEED
                    MsgBox(EROR, MsgBoxStyle.Critical, "LantaNia Error...")
                End If
            End If
            DAT_MAXTRIP.ForeColor = Set_VB_Color(Set_Calc_Color(QMAX_EFV, MINLD, 0))
            DAT_MAXTRIP.Text = Format((QMAX_EFV / Qf), DEC(6).FORMAT_STR) & " " & QUS
        Else
            DAT_MAXTRIP.Text = "*Not Calculated*"
        End If
        DAT_LMAX.ForeColor = Set_VB_Color(WINDOW_TEXT)
        ' The protected length appears only when it is positive. Its colour comes from
        ' comparing the service length L with it.
        If CALCULATED_EFV_Length > 0 Then
            DAT_LMAX.ForeColor = Set_VB_Color(Set_Calc_Color(L, CALCULATED_EFV_Length, 0))
            DAT_LMAX.Text = Format(CALCULATED_EFV_Length / LengthF, DEC(9).FORMAT_STR) & " " & VUS
        Else
            DAT_LMAX.Text = "*Not Calculated*"
        End If
        ' A MINLD of -1 from a failed severed-flow solve shows as not calculated.
        If MINLD < 0 Then
            DAT_QMIN_SEV.Text = "*Not Calculated*"
        Else
            DAT_QMIN_SEV.Text = Format(MINLD / Qf, DEC(6).FORMAT_STR) & " " & QUS
        End If
        ' The completion flag and the button caption are set only on success, because every
        ' failure path jumps past them.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

CLEANUP:
        ' Turns off the error handler before leaving, so the handler covers only the body of
        ' the routine.
        On Error GoTo 0
        Exit Sub
ErrHandler:
        Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        ' Resume CLEANUP clears the error state and leaves through the same exit as the
        ' validation failures.
        Resume CLEANUP


    End Sub
#End Region



End Class
