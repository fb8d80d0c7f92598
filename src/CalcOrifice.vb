Option Strict Off
Option Explicit On

Partial Friend Class CalcOrifice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When OPT_DOWN is checked, Calculate uses pressure-tap code 4. In every other case, including
    ''' when OPT_UP is checked or neither button is, it uses code 3.
    ''' </summary>
    Public WithEvents OPT_DOWN As System.Windows.Forms.RadioButton
    Public WithEvents OPT_UP As System.Windows.Forms.RadioButton
    Public WithEvents LBL_ZS As System.Windows.Forms.Label
    ''' <summary>
    ''' Calculate reads this field only when the compressibility method is 11, and it then requires
    ''' a value above zero.
    ''' </summary>
    Public WithEvents DAT_ZS As System.Windows.Forms.TextBox
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button

    ''' <summary>
    ''' Reads every input and converts it to working units with Calc_Fact and Calc_T, then validates
    ''' the values in a fixed order. When calc_type is 1 it copies the inputs into the calc_tbl_
    ''' globals and opens a capacity table. Otherwise it calls Calc_Orifice and writes the solved
    ''' field and both velocities back to the form.
    ''' </summary>
    Private Sub Calculate(ByRef calc_type As Short)
        Dim d, tube_od, tube_wt, tube_rough As Single
        Dim q As Double
        Dim zs, pb, rb, sg, mu, cpcv, hv As Single
        Dim patm_method, z_method As Short
        Dim prp As String
        Dim calc_items As String
        Dim d_unit, hw, units_dpt, orf_size, p_unit, pm, q_unit As Single
        Dim dr As String
        Dim d_units, pressure_drop_units, pressure_drop, uorf, uq As String
        Dim dpt_c, orf_pres_tap, calc_method As Short
        Dim tf, vel As Single
        Dim vel_units As String
        Dim p_units, z_units As String
        Dim z_value, patm_val As Single
        Dim tr_tube, tr_orf As Single
        Dim xp_orf, xp_tube As Single
        Dim xpo_units As Single

        prp = ""
        ' IGNORED is reset on every run before it is passed to Calc_Orifice.
        IGNORED = 0

        ' From here on, any runtime error jumps to calc_error, which shows one generic message.
        On Error GoTo calc_error

        d_units = "DUS"
        d_unit = FNCT_CALCFACT.Calc_Fact(d_units, (UNIT_LST_DUS.Text), 0)
        dr = DAT_LST_TUBE.Text
        ' If the tube text matches a known entry, Find_D fills d from it. Otherwise the text
        ' itself is read as a number and scaled by the selected diameter unit.
        If Not FNCT_PROP.Find_D(dr, tube_od, tube_wt, d, tube_rough, 0, 0) Then
            d = FNCT_CVAL.CVal(dr) * d_unit
        End If

        ' The orifice size uses the same d_unit as the tube, so d and orf_size are always in one
        ' unit for the ratio checks further down.
        orf_size = FNCT_CVAL.CVal(DAT_ORF.Text) * d_unit

        pressure_drop_units = "PUS"
        pressure_drop = UNIT_LST_DPUS.Text
        units_dpt = FNCT_CALCFACT.Calc_Fact(pressure_drop_units, pressure_drop, 0)
        ' The same 27.707 and units_dpt are divided back out when a solved differential is
        ' displayed, so the value round-trips through the text box.
        hw = FNCT_CVAL.CVal(DAT_DP.Text) * units_dpt * 27.707

        uorf = UNIT_LST_QUS.Text
        uq = "QUS"
        q_unit = FNCT_CALCFACT.Calc_Fact(uq, uorf, 0)
        ' When Calc_Fact returns -1 or -2, q stays 0. The flow check further down then stops the
        ' run unless flow rate is the item being solved.
        Select Case q_unit
            Case -1
            Case -2
            Case Else
                q = FNCT_CVAL.CVal(DAT_Q.Text) * q_unit
        End Select

        p_units = UNIT_LST_PUS.Text
        p_unit = FNCT_CALCFACT.Calc_Fact("PUS", p_units, 0)
        pm = FNCT_CVAL.CVal(DAT_SP.Text) * p_unit
        z_value = FNCT_CVAL.CVal(DAT_Z.Text)
        z_units = UNIT_LST_ZUS.Text
        ' DAT_Z is read once as z_value. It is scaled by the LUS factor here, and is scaled again
        ' as a pressure below when patm_method is 11.
        patm_val = z_value * FNCT_CALCFACT.Calc_Fact("LUS", z_units, 0)

        ' Besides testing the result, this call fills pb, rb, sg, mu, cpcv, hv, prp and both
        ' method codes. A negative result sends focus to the base-conditions button.
        If FNCT_GP.Get_GP_Calc_Values(GP, pb, rb, sg, mu, cpcv, hv, prp, patm_method, z_method, 0) < 0 Then
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox((calc_msg & ".."), MsgBoxStyle.Critical, "LantaNia Error...") : CMD_BASE.Focus() : Exit Sub
        End If

        If patm_method = 11 Then
            PATM = z_value * FNCT_CALCFACT.Calc_Fact("PUS", z_units, 0)
        Else
            PATM = FNCT_PATM.Calc_Patm(patm_val, patm_val, patm_method)
        End If

        ' Gauge readings become absolute by adding PATM. For example, pm 100 with PATM 14.7
        ' becomes 114.7 in the PUS base unit.
        If FNCT_CALCFACT.Pus_Is_Abs(p_units) = 0 Then pm = pm + PATM

        tf = FNCT_CALCFACT.Calc_T((UNIT_LST_TUS.Text), "R", FNCT_CVAL.CVal(DAT_TF.Text))

        ' Select Case True takes the first checked option: pipe taps give 1, corner taps give 2,
        ' and anything else gives 0.
        Select Case True
            Case OPT_PIPE.Checked : dpt_c = 1
            Case OPT_CORNER.Checked : dpt_c = 2
            Case Else : dpt_c = 0
        End Select

        If OPT_DOWN.Checked Then
            orf_pres_tap = 4
        Else
            orf_pres_tap = 3
        End If

        ' The reference temperatures and expansion coefficients feed the thermal diameter
        ' correction used for the velocities: D × (1 + x × (tf − tr)).
        tr_orf = FNCT_CALCFACT.Calc_T((UNIT_LST_TRUS.Text), "R", FNCT_CVAL.CVal(DAT_RT_ORF.Text))
        tr_tube = FNCT_CALCFACT.Calc_T((UNIT_LST_TRUS.Text), "R", FNCT_CVAL.CVal(DAT_RT_TUBE.Text))
        xpo_units = FNCT_CALCFACT.Calc_Fact("XUS", (UNIT_LST_XUS.Text), 0)
        xp_orf = FNCT_CVAL.CVal(DAT_XORF.Text) * xpo_units
        xp_tube = FNCT_CVAL.CVal(DAT_XTUBE.Text) * xpo_units

        ' Under method 11 the user supplies ZF, ZB and zs. Under other methods the module-level ZF
        ' and ZB keep whatever values they already hold.
        If z_method = 11 Then
            ZF = FNCT_CVAL.CVal(DAT_ZF.Text) : ZB = FNCT_CVAL.CVal(DAT_ZB.Text) : zs = FNCT_CVAL.CVal(DAT_ZS.Text)
            If ZB <= 0 Then MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_ZB.Focus() : Exit Sub
            If ZF <= 0 Then MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_ZF.Focus() : Exit Sub
            If zs <= 0 Then MsgBox("Unacceptable Standard Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_ZS.Focus() : Exit Sub
        End If

        calc_method = FNCT_LIST.Get_List_Itemdata(LST_METHOD)

        If calc_method < 0 Then
            MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical, "LantaNia Error...") : LST_METHOD.Focus() : Exit Sub
        End If

        ' The item being solved is exempt from its own above-zero check just below. For example,
        ' solving the orifice size (1) allows orf_size to be 0.
        Select Case CALC_ITEM
            Case 1 : calc_items = "ORF"
            Case 2 : calc_items = "DP"
            Case 3 : calc_items = "Q"
            Case Else : MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
        End Select

        If orf_size <= 0 And CALC_ITEM <> 1 Then MsgBox("Unacceptable Orifice Size Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_ORF.Focus() : Exit Sub
        If hw <= 0 And CALC_ITEM <> 2 Then MsgBox("Unacceptable Differential Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_DP.Focus() : Exit Sub
        If q <= 0# And CALC_ITEM <> 3 Then MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_Q.Focus() : Exit Sub
        If tf <= 0 Then MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_TF.Focus() : Exit Sub
        If pm <= 0 Then MsgBox("Unacceptable Static Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_SP.Focus() : Exit Sub
        If PATM < 0 Then MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_Z.Focus() : Exit Sub
        ' Reference temperatures and expansion coefficients are checked only while their fields
        ' are enabled.
        If tr_orf <= 0 And DAT_RT_ORF.Enabled = True Then MsgBox("Unacceptable Orifice Reference Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_RT_ORF.Focus() : Exit Sub
        If tr_tube <= 0 And DAT_RT_TUBE.Enabled = True Then MsgBox("Unacceptable Tube Reference Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_RT_TUBE.Focus() : Exit Sub
        If xp_tube <= 0 And DAT_XTUBE.Enabled = True Then MsgBox("Unacceptable Tube Expansion Factor.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_XTUBE.Focus() : Exit Sub
        If xp_orf <= 0 And DAT_XORF.Enabled = True Then MsgBox("Unacceptable Orifice Expansion Factor.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_XORF.Focus() : Exit Sub
        If PATM < 0 Then MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_Z.Focus() : Exit Sub

        Select Case calc_type
            Case 1
                ' Snapshot of every validated input for the CalcTable form, which starts from
                ' these globals.
                calc_tbl_calc_item = CALC_ITEM
                calc_tbl_orf_dptap = dpt_c
                calc_tbl_orf_size = orf_size
                calc_tbl_orf_d = d
                calc_tbl_orf_ignored = 0
                calc_tbl_orf_ptap = orf_pres_tap
                calc_tbl_pb = pb
                calc_tbl_tb = rb
                calc_tbl_tf = tf
                calc_tbl_sg = sg
                calc_tbl_sg_real = GP.SG_REAL
                calc_tbl_mu = mu
                calc_tbl_patm = PATM
                calc_tbl_zb = ZB
                calc_tbl_zf = ZF
                calc_tbl_orf_zs = zs
                calc_tbl_cpcv = cpcv
                calc_tbl_z_method = z_method
                calc_tbl_prp = prp
                calc_tbl_orf_tr_orf = tr_orf
                calc_tbl_orf_x_orf = xp_orf
                calc_tbl_orf_detail = DETAIL
                calc_tbl_orf_tr_tube = tr_tube
                calc_tbl_orf_x_tube = xp_tube
                calc_tbl_orf_roe = ROE
                calc_tbl_orf_roestp = ROESTP
                calc_tbl_calc_method = calc_method
                calc_tbl_calc_method_str = FNCT_APP.MakeStr(LST_METHOD.Text)
                calc_tbl_gp = GP
                calc_tbl_tbl_name = "Capacity Table For: " & dr & ", Orifice Size = " & DAT_ORF.Text & " " & UNIT_LST_DUS.Text & ", " & calc_tbl_calc_method_str
                calc_table_idx = CALC_TABLE_ORIFICE

                If FNCT_CALCFACT.Pus_Is_Abs(UNIT_LST_PUS.Text) <> 0 Then calc_tbl_units_are_abs = True Else calc_tbl_units_are_abs = False

                ' A new CalcTable is created on every request. CMD_BCOND_Click closes the most
                ' recent one.
                form_calc_table = New CalcTable
                form_calc_table.show()

            Case Else
                ' Afterwards, orf_size, hw, q and DETAIL are read back as results. Code 0
                ' continues; -1 and -2 end the run without a message; -3 also moves focus to the
                ' base-conditions button.
                Select Case FNCT_METER.Calc_Orifice(calc_method, CALC_ITEM, dpt_c, orf_size, d, IGNORED, orf_pres_tap, calc_items, hw, q, pm, pb, rb, tf, sg, GP.SG_REAL, mu, PATM, ZB, ZF, zs, cpcv, z_method, prp, tr_orf, xp_orf, DETAIL, tr_tube, xp_tube, ROE, ROESTP, 1)
                    Case 0
                    Case -1 : Exit Sub
                    Case -2 : GoTo calc_exit
                    Case -3 : CMD_BASE.Focus() : Exit Sub
                End Select

                vel_units = UNIT_LST_VELUS.Text
                ' With a zero tube size the velocity call is skipped and 0 is shown. For example,
                ' with x 0.00001, tf 560 and tr 528, d is scaled by 1.00032.
                If d <> 0 Then
                    vel = FNCT_CALC.Calc_Velocity(q, d * (1 + xp_tube * (tf - tr_tube)), pb, pm, tf, rb, ZF, 1, 0)
                Else
                    vel = 0
                End If
                ' Set_Calc_Color compares the velocity against this limit to choose the text
                ' colour.
                VEL_LIMIT = FNCT_CALC.Calc_Velocity_Limit(cpcv, tf, sg, 0, 0)

                DAT_TUBE_VEL.ForeColor = System.Drawing.ColorTranslator.FromOle(FNCT_CALC.Set_Calc_Color(vel, VEL_LIMIT, 0))
                ' Velocity is divided by the VELUS factor so it is shown in the selected unit with
                ' the DEC(14) format.
                DAT_TUBE_VEL.Text = Format(vel / FNCT_CALCFACT.Calc_Fact("VELUS", vel_units, 0), FNCT_DEC.DEC(14).FORMAT_STR)

                ' DETAIL, as left by Calc_Orifice, is shown as the other-results text.
                DAT_OTHER.Text = DETAIL
                vel_units = UNIT_LST_VELUS.Text
                If orf_size <> 0 Then
                    ' The orifice velocity uses the same formula with the orifice's own reference
                    ' temperature and coefficient.
                    vel = FNCT_CALC.Calc_Velocity(q, orf_size * (1 + xp_orf * (tf - tr_orf)), pb, pm, tf, rb, ZF, 1, 0)
                Else
                    vel = 0
                End If
                VEL_LIMIT = FNCT_CALC.Calc_Velocity_Limit(cpcv, tf, sg, 0, 0)

                DAT_ORF_VEL.ForeColor = System.Drawing.ColorTranslator.FromOle(FNCT_CALC.Set_Calc_Color(vel, VEL_LIMIT, 0))
                DAT_ORF_VEL.Text = Format(vel / FNCT_CALCFACT.Calc_Fact("VELUS", vel_units, 0), FNCT_DEC.DEC(14).FORMAT_STR)

                Select Case CALC_ITEM
                    Case 1
                        ' The solved size is shown in the same unit the user chose for the tube.
                        DAT_ORF.Text = Format(orf_size / d_unit, FNCT_DEC.DEC(1).FORMAT_STR)
                        ' These are warnings only and the result stays on screen. For example,
                        ' with method 1, dpt_c 0 and d 10, any size of 7 or more triggers the
                        ' message.
                        Select Case calc_method
                            Case 1
                                Select Case dpt_c
                                    Case 0
                                        If orf_size >= 0.7 * d Or orf_size <= 0.15 * d Then MsgBox("Flow Out-Of-Range. The Required Orifice Size Is Outside The Range Of 15 To 70 Of The Tube Size.", MsgBoxStyle.Exclamation, "LantaNia Error...")
                                    Case Else
                                        If orf_size >= 0.67 * d Or orf_size <= 0.2 * d Then MsgBox("Flow Out-Of-Range. The Required Orifice Size Is Outside The Range Of 20 To 67 Of The Tube Size.", MsgBoxStyle.Exclamation, "LantaNia Error...")
                                End Select

                            Case 2 : If orf_size >= 0.75 * d Or orf_size <= 0.1 * d Then MsgBox("Flow Out-Of-Range. The Required Orifice Size Is Outside The Range Of 10 To 75 Of The Tube Size.", MsgBoxStyle.Exclamation, "LantaNia Error...")
                        End Select

                    Case 2
                        ' Reverses the conversion applied to the differential when it was read.
                        DAT_DP.Text = Format(hw / 27.707 / units_dpt, FNCT_DEC.DEC(10).FORMAT_STR)

                    Case 3
                        ' Converts the solved flow from working units back to the selected unit.
                        DAT_Q.Text = Format((q / q_unit), FNCT_DEC.DEC(6).FORMAT_STR)
                End Select

                ' CALC_DONE marks that a result is now displayed.
                CALC_DONE = 1 : CMD_CALC.Text = "Ca&lculate"
        End Select

calc_exit:
        On Error GoTo 0
        Exit Sub

' Restores the normal wait state and reports the error. Resume calc_exit then turns error trapping
' off before leaving.
calc_error:
        Call FNCT_APP.Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume calc_exit
    End Sub

    ''' <summary>
    ''' Clears the calculated-field marking from all three labels and fields, then marks only the
    ''' chosen pair. CALC_ITEM comes from the label's Tag through implicit conversion, which Option
    ''' Strict Off allows.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Label, ByRef DAT As TextBox)
        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_ORF, 0)
        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_DP, 0)
        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_Q, 0)
        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_ORF, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_DP, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Call FNCT_FORMS.Set_Calc(DAT_ORF, 0, 0, TT)
        Call FNCT_FORMS.Set_Calc(DAT_DP, 0, 0, TT)
        Call FNCT_FORMS.Set_Calc(DAT_Q, 0, 0, TT)
        CALC_ITEM = LBL.Tag
        Call FNCT_FORMS.Set_Font_Underline(LBL, 1)
        Call FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
        Call FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
        ' If the field that will now be calculated has focus, focus moves to the next control.
        If DAT.Focused = True Then SelectNextControl(DAT, True, True, True, True)
        ' Earlier results are cleared whenever the solved item changes.
        Call Clear_Form()
        Select Case CALC_ITEM
            Case 3 : MENU_CALC_TABLE.Enabled = True
            Case Else : MENU_CALC_TABLE.Enabled = False
        End Select
    End Sub

    Private Sub CALC_LBL_DP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_DP.Click
        Call Calc_Click(CALC_LBL_DP, DAT_DP)
    End Sub

    Private Sub CALC_LBL_ORF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_ORF.Click
        Call Calc_Click(CALC_LBL_ORF, DAT_ORF)
    End Sub

    Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
        Call Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        ' APP_CANCEL of 0 means the dialog was accepted. Only then is GP reloaded and the
        ' atmospheric-pressure and compressibility controls updated to match it.
        Call FNCT_BASE.Set_Base_Props(0, GP)
        If APP_CANCEL = 0 Then
            Call FNCT_BASE.Get_Base_Props(0, GP)
            Call Set_Patm(GP.PATM_METHOD)
            Call Set_ZF(GP.Z_METHOD)
            Call Clear_Form()
        End If

        ' Any open capacity table is closed even when the dialog was cancelled. Every exception,
        ' including one raised when no table exists, is ignored.
        Try
            form_calc_table.close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Clears old results and sets CALC_OK, then runs with calc_type 0, which takes the result
        ' path rather than the table path.
        Call Clear_Form() : CALC_OK = 1 : Call Calculate(0)
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' CANCEL_OK is set before the form closes.
        CANCEL_OK = 1 : Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub
End Class
