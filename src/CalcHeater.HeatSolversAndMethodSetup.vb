Partial Friend Class CalcHeater
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Version tag that File_Router compares against a saved file's version string; a match
    ''' loads the file as version 61.
    ''' </summary>
    Private Const VER_NO As String = "GC61_LH"

    ''' <summary>
    ''' Solves one of heater duty, base flow or efficiency from the others using a constant
    ''' specific heat, picked by CALC_VAR ("HEAT_RATE", "Q" or "E"). Results come back through
    ''' the ByRef parameters, so ZB, ZF and T_OUT are also overwritten for the caller. A return
    ''' of -1 means the absolute inlet pressure was not positive.
    ''' </summary>
    Public Function Calc_Heat_With_CP(ByRef CALC_VAR As String, ByRef QB As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef T1 As Single, ByRef T2 As Single, ByRef E As Single, ByRef HEAT_RATE As Double, ByRef CP As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef JT As Single, ByRef T_OUT As Single, ByRef PATM As Single, ByRef PRP As String, ByRef z_method As String) As Short
        Dim MASSRATE As Double
        Dim WC As Double
        Dim DENS_1 As Single
        Dim P1A, P2A As Single
        Dim R1 As Single
        ' Entered pressures are gauge values, so PATM is added to make them absolute; for
        ' example, 500 plus 14.7 gives 514.7.
        P1A = P1 + PATM
        P2A = P2 + PATM
        ' The base factor is evaluated at base pressure PB and temperature TB; a negative
        ' result signals a failure and skips the whole calculation.
        ZB = FNCT_ZF.Calc_ZF(z_method, PB, PATM, PB, TB, SG, TB, PRP, DENS_1, 1, 0, 1)
        If ZB < 0 Then
            MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Calc_Heat_With_CP = -2
        Else

            ' For these compressibility methods the base factor is forced to 1, whatever
            ' Calc_ZF returned.
            Select Case z_method
                Case "4", "5", "6", "7"
                    ZB = 1
            End Select

            ' The flowing factor uses the inlet state (P1, T1), because the flow conversion
            ' below is taken at inlet conditions.
            ZF = FNCT_ZF.Calc_ZF(z_method, P1, PATM, PB, TB, SG, T1, PRP, DENS_1, 1, 0, 1)

            ' A zero factor means the chosen method is unsupported, and a negative one means
            ' an error; both leave the function without computing a result.
            Select Case ZF
                Case 0 'OPTION NOT VALID FOR THIS METHOD
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    Calc_Heat_With_CP = -2
                    Exit Function
                Case Is < 0
                    MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    Calc_Heat_With_CP = -2
                    Exit Function
                Case Is = 1
                    ' Density is recomputed here only when ZF is exactly 1; any other positive
                    ' factor leaves DENS_1 as it stands after the Calc_ZF call.
                    DENS_1 = FNCT_CALC.Calc_Density(P1A, P1A, SG, T1, ZF)
            End Select

            Select Case CALC_VAR
                Case "P1", "P2"

                Case Else
                    ' Guards the division below, because a non-positive absolute inlet
                    ' pressure would make the pressure ratio meaningless.
                    If P1A > 0 Then
                        R1 = P2A / P1A
                    Else
                        Calc_Heat_With_CP = -1
                        Exit Function
                    End If
            End Select
            ' Outlet temperature the heater must reach, which is the downstream temperature
            ' plus the cooling caused by the pressure drop; with JT 0.007, P1 1000, P2 500 and
            ' T2 520, T_OUT is 0.007 × 500 + 520 = 523.5.
            T_OUT = JT * (P1 - P2) + T2
            Select Case CALC_VAR
                Case "HEAT_RATE"

                    ' Converts base volumetric flow to actual volume at inlet conditions with
                    ' the real-gas law; for example, QB 1000 × (14.7/514.7) × 1 × 0.9 gives
                    ' about 25.7.
                    WC = QB * (PB / P1A) * (T1 / TB) * (ZF / ZB)
                    MASSRATE = WC * DENS_1

                    ' Duty is mass rate times specific heat times the temperature rise,
                    ' divided by efficiency; 100 × 0.5 × 50 / 0.8 gives 3125.
                    HEAT_RATE = (MASSRATE * CP * (T_OUT - T1)) / E
                Case "Q"

                    ' Exact inverse of the HEAT_RATE branch: the mass rate is recovered from
                    ' duty, turned into actual volume, and then taken back to base conditions.
                    MASSRATE = ((E * HEAT_RATE) / (CP * (T_OUT - T1)))
                    WC = MASSRATE / DENS_1
                    QB = WC * (P1A / PB) * (TB / T1) * (ZB / ZF)
                Case "E"

                    WC = QB * (PB / P1A) * (T1 / TB) * (ZF / ZB)
                    MASSRATE = WC * DENS_1

                    E = MASSRATE * CP * (T_OUT - T1) / HEAT_RATE
            End Select

        End If
    End Function

    ''' <summary>
    ''' Resets every input and result, the report fields and the file name, returning the screen
    ''' to a new, unsaved calculation.
    ''' </summary>
    Public Sub Clear_All()

        CALC_OK = 0

        DAT_Q.Text = ""
        DAT_PIN.Text = ""
        DAT_POUT.Text = ""
        DAT_TIN.Text = ""
        DAT_TOUT.Text = ""
        DAT_Z.Text = ""
        DAT_HTR.Text = ""
        DAT_E.Text = ""
        DAT_HIN.Text = ""
        DAT_HOUT.Text = ""
        DAT_JT.Text = ""


        ' Setting the method index raises LST_METHOD_SelectedIndexChanged when the index
        ' actually changes, which rebuilds the enthalpy fields for that method.
        LST_METHOD.SelectedIndex = 1

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Call Clear_Form()

        FILENAME = ""
        Me.Text = "Line Heater Values..."

    End Sub

    ''' <summary>
    ''' Switches the third pressure input between disabled (0), atmospheric pressure (11) and
    ''' elevation (any other value), rebuilding its unit list while trying to keep the unit the
    ''' user had.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim OLDUNIT As String
        Dim L_INIT As Short
        OLDUNIT = UNIT_LST_ZUS.Text
        L_INIT = 0
        ' A label starting with "A" shows the box already held atmospheric pressure, so its
        ' previous unit is still valid in the absolute-pressure list.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then

            L_INIT = 1

        End If

        Select Case PA_METHOD

            Case 0

                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False

            Case 11

                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True

                Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

                If L_INIT <> 0 Then

                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, OLDUNIT)
                Else

                    ' Coming from elevation mode, the old unit does not fit the pressure list,
                    ' so Set_Pus_Abs picks an absolute unit from whatever text the rebuilt
                    ' list shows.
                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_ZUS.Text))
                End If

            Case Else

                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True

                Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' In elevation mode the previously shown unit is restored as it was, with no
                ' pressure-mode check.
                Call FNCT_LIST.Set_List(UNIT_LST_ZUS, OLDUNIT)


        End Select

    End Sub


    'added 6/9/03
    Public Sub CK_Calc()
        'if calc_ok = 1 then simulate calc btn click and do calc, else clear form on update
        If CALC_OK <> 0 Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub

    ''' <summary>
    ''' Each of the three result labels selects its own value as the unknown, through
    ''' Calc_Click.
    ''' </summary>
    Private Sub CALC_LBL_E_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_E.Click
        Call Calc_Click(CALC_LBL_E, DAT_E)
    End Sub

    Private Sub CALC_LBL_HRTG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_HTR.Click
        Call Calc_Click(CALC_LBL_HTR, DAT_HTR)
    End Sub

    Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
        Call Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub

    ''' <summary>
    ''' Maps the selected method's item data to a layout code (0 → 1, 2 → 2, anything else → 0),
    ''' then shows or hides the enthalpy, specific-heat and JT inputs to match.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged

        Dim L_COUNT As Short
        Dim OLDUNIT As String
        Dim SPEC_ENTHALPY As Short
        OLDUNIT = UNIT_LST_HUS.Text
        Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)

            Case 0 'SPECIFIC HEAT

                SPEC_ENTHALPY = 1

            Case 2 'SPECIFIC HEAT USING ENTROPY AS HEAT
                SPEC_ENTHALPY = 2
            Case Else

                SPEC_ENTHALPY = 0

        End Select

        Select Case SPEC_ENTHALPY

            Case 1

                LBL_HIN.Visible = True
                LBL_HIN.Text = "Enthalpy In:"
                DAT_HIN.Visible = True

                ' With layout 1 the enthalpies and JT coefficient are flagged with 1, the same
                ' flag Calc_Click gives the chosen output box.
                Call FNCT_LIST.Make_List_Units(UNIT_LST_HUS, "ENTHALPY", -1)
                UNIT_LST_HUS.Visible = True

                LBL_HOUT.Visible = True
                DAT_HOUT.Visible = True
                UNITS_HUS.Visible = True
                LBL_JT.Visible = True
                DAT_JT.Visible = True
                UNIT_LST_JTUS.Visible = True

                Call FNCT_FORMS.Set_Calc(DAT_HIN, 1, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_HOUT, 1, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_JT, 1, 0, TT)

            Case 2

                LBL_HIN.Visible = True
                ' Layout 2 reuses the inlet enthalpy box to hold a single specific heat, so
                ' the outlet enthalpy box and its unit label are hidden.
                LBL_HIN.Text = "Specific Heat:"
                DAT_HIN.Visible = True

                Call FNCT_LIST.Make_List_Units(UNIT_LST_HUS, "ENTROPY", -1)
                UNIT_LST_HUS.Visible = True

                LBL_HOUT.Visible = False
                DAT_HOUT.Visible = False
                UNITS_HUS.Visible = False
                LBL_JT.Visible = True
                DAT_JT.Visible = True
                UNIT_LST_JTUS.Visible = True

                Call FNCT_FORMS.Set_Calc(DAT_HIN, 0, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_JT, 0, 0, TT)
            Case 0

                LBL_HIN.Visible = True
                LBL_HIN.Text = "Enthalpy In:"
                DAT_HIN.Visible = True

                Call FNCT_LIST.Make_List_Units(UNIT_LST_HUS, "ENTHALPY", -1)
                UNIT_LST_HUS.Visible = True

                LBL_HOUT.Visible = True
                DAT_HOUT.Visible = True
                UNITS_HUS.Visible = True
                LBL_JT.Visible = True
                DAT_JT.Visible = True
                UNIT_LST_JTUS.Visible = True

                ' Layout 0 shows the same fields as layout 1 but flags them 0, the flag
                ' Calc_Click gives to boxes that are not the chosen output.
                Call FNCT_FORMS.Set_Calc(DAT_HIN, 0, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_HOUT, 0, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_JT, 0, 0, TT)
        End Select


        ' Rebuilding the list loses the selection, so the old unit is put back; a negative
        ' count means it is not in the new list, and the first entry is used instead.
        L_COUNT = FNCT_LIST.Set_List(UNIT_LST_HUS, OLDUNIT)

        If L_COUNT < 0 Then UNIT_LST_HUS.SelectedIndex = 0

        ' A method change invalidates any previous result, so the next Enter clears the
        ' results instead of recalculating.
        CALC_OK = 0
    End Sub
    'added 6/9/03
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then

            Call CK_Calc()

        End If
    End Sub
    'added 6/9/03
    Private Sub UNIT_LST_HUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_HUS.SelectedIndexChanged
        ' The fixed unit label beside the outlet enthalpy copies the list's unit, so both
        ' enthalpies are read in the same unit.
        UNITS_HUS.Text = UNIT_LST_HUS.Text
        Call Clear_Form()
    End Sub
    'added 6/9/03
    Private Sub UNIT_LST_HUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then

            Call CK_Calc()

        End If
    End Sub
    'added 6/9/03
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged

        ' Mirrors the selected pressure unit onto the second pressure's label, so both
        ' pressures share one unit, and clears stale results.
        UNITS_PUS.Text = UNIT_LST_PUS.Text
        Call Clear_Form()
    End Sub
    'added 6/9/03
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then
            Call CK_Calc()
        End If
    End Sub
    'added 6/9/03
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged

        ' Mirrors the temperature unit onto the second temperature's label in the same way,
        ' and clears stale results.
        UNITS_TUS.Text = UNIT_LST_TUS.Text
        Call Clear_Form()
    End Sub
    'added 6/9/03
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then

            Call CK_Calc()

        End If
    End Sub

    ''' <summary>
    ''' Makes the given label and text box the unknown: all three outputs are first reset to
    ''' plain inputs, and then only the chosen pair is underlined, tipped and flagged as
    ''' calculated.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)

        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_E, 0)
        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_HTR, 0)
        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_Q, 0)

        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_E, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_HTR, 0, TT)

        Call FNCT_FORMS.Set_Calc(DAT_Q, 0, 0, TT)
        Call FNCT_FORMS.Set_Calc(DAT_E, 0, 0, TT)
        Call FNCT_FORMS.Set_Calc(DAT_HTR, 0, 0, TT)


        ' The label's Tag identifies which quantity is solved; late binding on the Object
        ' parameter reads it and converts it to Short.
        CALC_ITEM = LBL.Tag

        Call FNCT_FORMS.Set_Font_Underline(LBL, 1)
        Call FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)

        Call FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
        ' Focus is moved off a box that has just become a calculated output, so the user does
        ' not keep typing into it.
        If DAT.Focused Then
            SelectNextControl(DAT, True, True, True, True)
        End If

        Call Clear_Form()


    End Sub
    Private Sub CalcHeater_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        LST_METHOD.Focus()

    End Sub

    ''' <summary>
    ''' A single handler serves every unit list: Enter either recalculates or clears, depending
    ''' on CALC_OK, through CK_Calc.
    ''' </summary>
    Private Sub UNIT_LST_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UNIT_LST_JTUS.KeyPress, UNIT_LST_HUS.KeyPress, UNIT_LST_EUS.KeyPress, UNIT_LST_ZUS.KeyPress, UNIT_LST_PUS.KeyPress, UNIT_LST_QUS.KeyPress, UNIT_LST_HTUS.KeyPress, UNIT_LST_TUS.KeyPress, UNIT_LST_FUELUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then

            Call CK_Calc()

        End If
    End Sub

    ''' <summary>
    ''' Any change to these unit lists only clears results, because they have no paired label to
    ''' update.
    ''' </summary>
    Private Sub UNIT_LST_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_JTUS.SelectedIndexChanged, UNIT_LST_EUS.SelectedIndexChanged, UNIT_LST_ZUS.SelectedIndexChanged, UNIT_LST_QUS.SelectedIndexChanged, UNIT_LST_HTUS.SelectedIndexChanged, UNIT_LST_FUELUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    ''' <summary>
    ''' Enthalpy-based version of Calc_Heat_With_CP: it loads the gas composition, finds
    ''' enthalpies at the outlet state (P2, T2) and then at the inlet state (P1, T1), and takes
    ''' the JT coefficient from the thermodynamic routine instead of the entered value. It
    ''' returns -1 on a property-file failure or a non-positive inlet pressure, and message
    ''' boxes appear only when verbose is nonzero.
    ''' </summary>
    Public Function Calc_Heat_Calc_Enthalpy(ByRef calc_var As String, ByRef qb As Double, ByRef p1 As Single, ByRef p2 As Single, ByRef t1 As Single, ByRef t2 As Single, ByRef e As Single, ByRef heat_rate As Double, ByRef h1 As Single, ByRef h2 As Single, ByRef cp As Single, ByRef pb As Single, ByRef tb As Single, ByRef hv As Single, ByRef sg As Single, ByRef cpcv As Single, ByRef zf As Single, ByRef zb As Single, ByRef jt As Single, ByRef t_out As Single, ByRef patm As Single, ByRef prp As String, ByRef z_method As String, ByRef verbose As Short) As Short

        Dim MASSRATE As Double

        Dim WC As Double
        Dim DENS_1 As Single

        Dim ENTH_1 As Single
        Dim ENTH_2 As Single
        Dim PROP_1 As Single
        Dim PROP_2 As Single
        Dim PROP_3 As Single
        Dim JT_CALC As Single
        Dim ERR_MESS As String
        Dim REF_MESS As String
        Dim LTEST As Short
        Dim CREF As Single
        Dim PCOMP(23) As Single
        Dim P1A, P2A As Single
        Dim RATIO As Single
        Dim R1 As Short

        ERR_MESS = ""
        REF_MESS = ""

        LTEST = 0

        ' Get_GP returning 0 means the named gas property set could not be read, so no
        ' composition is available for the enthalpy routine.
        If FNCT_GP.Get_GP(0, prp, PCOMP, hv, ERR_MESS, CREF, REF_MESS, sg, 0, cpcv, 1) = 0 Then
            If (verbose) Then MsgBox("Error Reading Gas Properties File " & prp & ".", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Calc_Heat_Calc_Enthalpy = -1
            Exit Function
        End If

        ' Component percentages become fractions, index 0 (air, counted as nitrogen) included.
        For R1 = 0 To 23
            PCOMP(R1) = PCOMP(R1) / 100.0
        Next

        P1A = p1 + patm
        P2A = p2 + patm

        Select Case calc_var
            Case "P1", "P2"

            Case Else
                If P1A > 0 Then
                    RATIO = P2A / P1A
                Else
                    Calc_Heat_Calc_Enthalpy = -1
                    Exit Function
                End If

        End Select

        ' The outlet state is evaluated first, at T2; the later inlet block overwrites zb, zf
        ' and DENS_1, so those values must not be relied on between the two blocks.
        zb = FNCT_ZF.Calc_ZF(z_method, pb, patm, pb, tb, sg, tb, prp, DENS_1, 1, 0, 1)
        If zb < 0 Then
            MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Calc_Heat_Calc_Enthalpy = -2
            Exit Function

        End If

        Select Case z_method

            Case "4", "5", "6", "7"
                zb = 1

        End Select

        zf = FNCT_ZF.Calc_ZF(z_method, p2, patm, pb, tb, sg, t2, prp, DENS_1, 1, 0, 1)
        'temp set of z input as p2
        Select Case zf
            Case 0 ' OPTION NOT VALID FOR THIS METHOD
                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                Calc_Heat_Calc_Enthalpy = -2
                Exit Function
            Case Is < 0
                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                Calc_Heat_Calc_Enthalpy = -2
                Exit Function
            Case Is = 1
                'CALCULATE DENSITY **DO NOT REVERT P,L,V UNITS
                DENS_1 = FNCT_CALC.Calc_Density(P2A, P2A, sg, t2, zf)

        End Select

        LTEST = 1

        ' Returns the outlet enthalpy in ENTH_2 for the absolute outlet pressure; JT_CALC from
        ' this call is replaced by the inlet call below.
        Call FNCT_THERM.Calc_Therm(LTEST, 99, P2A, t2, zf, zb, DENS_1, patm, PCOMP, pb, tb, ENTH_2, PROP_1, PROP_2, PROP_3, JT_CALC, " ", " ", prp)

        ' The same divisor is applied to h1 below, so the difference h2 − h1 is taken in one
        ' consistent unit.
        h2 = ENTH_2 / 2326


        'ADDED 2/9/2017
        'DETERMINE THE COMP FACT AT P1
        zb = FNCT_ZF.Calc_ZF(z_method, pb, patm, pb, tb, sg, tb, prp, DENS_1, 1, 0, 1)

        If zb < 0 Then
            MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Calc_Heat_Calc_Enthalpy = -2
            Exit Function
        End If

        Select Case z_method

            Case "4", "5", "6", "7"
                zb = 1

        End Select

        ' Inlet-state factors are computed last on purpose: the zf, zb and DENS_1 left by this
        ' block feed the flow conversion at the end.
        zf = FNCT_ZF.Calc_ZF(z_method, p1, patm, pb, tb, sg, t1, prp, DENS_1, 1, 0, 1)

        Select Case zf

            Case 0 ' OPTION NOT VALID FOR THIS METHOD

                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                Calc_Heat_Calc_Enthalpy = -2
                Exit Function

            Case Is < 0

                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                Calc_Heat_Calc_Enthalpy = -2
                Exit Function

            Case Is = 1
                'CALCULATE DENSITY **DO NOT REVERT P,L,V UNITS
                DENS_1 = FNCT_CALC.Calc_Density(P1A, P1A, sg, t1, zf)

        End Select

        LTEST = 1

        ' The inlet call's JT_CALC is the one kept, so the JT coefficient reflects inlet
        ' conditions.
        Call FNCT_THERM.Calc_Therm(LTEST, 99, P1A, t1, zf, zb, DENS_1, patm, PCOMP, pb, tb, ENTH_1, PROP_1, PROP_2, PROP_3, JT_CALC, " ", " ", prp)

        h1 = ENTH_1 / 2326

        'END OF ADD 2/9/2017

        jt = JT_CALC * 1.8 * 0.006894757

        ' Same outlet temperature rule as the specific-heat routine, but it uses the computed
        ' jt; any JT value the caller passed in is overwritten.
        t_out = jt * (p1 - p2) + t2
        Select Case calc_var
            Case "HEAT_RATE"


                WC = qb * (pb / P1A) * (t1 / tb) * (zf / zb)
                MASSRATE = WC * DENS_1

                ' Enthalpy rise replaces the specific heat times temperature rise; for
                ' example, mass 100, h2 − h1 of 20 and e 0.8 give 2500.
                heat_rate = MASSRATE * (h2 - h1) / e
            Case "Q"

                MASSRATE = ((e * heat_rate) / (h2 - h1))
                WC = MASSRATE / DENS_1
                ' Inverse conversion from actual inlet volume back to base flow, the mirror of
                ' the HEAT_RATE branch.
                qb = WC * (P1A / pb) * (tb / t1) * (zb / zf)
            Case "E"

                WC = qb * (pb / P1A) * (t1 / tb) * (zf / zb)
                MASSRATE = WC * DENS_1
                e = MASSRATE * (h2 - h1) / heat_rate
        End Select

    End Function

    ''' <summary>
    ''' Chooses the loader for a saved file by its version string and passes the version number
    ''' to Get_GC60. It returns 1 after loading, -1 for an unknown version, and 0 when the user
    ''' cancelled.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short


        'ADDED 2/18/2021
        'ADDED ROUTER FOR GC61
        Select Case ver_str
            Case VER_NO

                Call Get_GC60(filename, 61)

            Case "GC60_LH"

                Call Get_GC60(filename, 60)

            Case "CANCEL"

                'do nothing...
                Exit Function
            Case Else
                File_Router = -1
                Exit Function

        End Select

        File_Router = 1

    End Function
    ''' <summary>
    ''' Opens the context menu next to the button that raised the click.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' A fresh instance of this screen is handed to Open_Duplicate_Form together with the
    ''' current form.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim frm_calc As CalcHeater
        frm_calc = New CalcHeater
        Call FNCT_FORMS.Open_Duplicate_Form(Me, frm_calc)
    End Sub
End Class
