Partial Class CalcCone
	Inherits System.Windows.Forms.Form

	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button

	''' <summary>
	''' Reads every input, converts each to internal units by multiplying by its Calc_Fact factor,
	''' checks the values, then either loads the capacity-table globals and opens CalcTable
	''' (calc_type 1) or runs Calc_Cone and writes the result back. CMD_CALC passes 0, which takes
	''' the Case Else path. Results are shown by dividing by the same factor, so a field reading 2
	''' with d_fact 1 goes in and comes out as 2.
	''' </summary>
	Private Sub Calculate(ByRef calc_type As Short)
		Dim cone_d, tube_d, dp As Single
		Dim q As Double
		Dim tube_od, tube_wt, tube_rough As Single
		Dim p_std, tbase, sg, mu, cpcv, gp_hv As Single
		Dim gp_patm_method, z_method As Short
		Dim j As Short
		Dim dp_fact, q_fact, d_fact, ps_fact, x_fact As Single
		Dim prp As String = ""
		Dim unit_str, pus_str As String
		Dim pcode, stype As String
		Dim vel_p, vel_t As Single
		Dim elev, patm_1 As Single
		Dim mfact_p As Single
		Dim ttube As Short
		Dim tr_cone, tr_tube, x_cone, x_tube As Single
		Dim TF As Single
		Dim xcf As Single
		Dim PS As Single
		Dim c_limt As Single
		Dim limt_str As String
		Dim lp As Short

		On Error GoTo CALC_ERR

		' The meter factor is used as typed, with no unit factor.
		xcf = FNCT_CVAL.CVal(DAT_METER.Text)

		d_fact = FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0)
		pcode = DAT_LST_TUBE.Text
		' When the tube text matches a known size/type code, Find_D supplies the diameter.
		' Otherwise the text itself is read as a number and scaled by the diameter unit factor.
		If FNCT_PROP.Find_D(pcode, tube_od, tube_wt, tube_d, tube_rough, 0, 0) Then
		Else
			tube_d = FNCT_CVAL.CVal(pcode) * d_fact
		End If
		cone_d = FNCT_CVAL.CVal(DAT_CONE.Text) * d_fact

		dp_fact = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_DPUS.Text, 0)
		dp = FNCT_CVAL.CVal(DAT_DP.Text) * dp_fact

		q_fact = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_LST_QUS.Text, 0)
		' For a q_fact of -1 or -2, q keeps its default of 0. That value then fails the flow check
		' below unless flow is the item being calculated.
		If q_fact = -1 Then
		ElseIf q_fact = -2 Then
		Else
			q = FNCT_CVAL.CVal(DAT_Q.Text) * q_fact
		End If

		pus_str = UNIT_LST_PUS.Text
		ps_fact = FNCT_CALCFACT.Calc_Fact("PUS", pus_str, 0)
		PS = FNCT_CVAL.CVal(DAT_SP.Text) * ps_fact

		elev = FNCT_CVAL.CVal(DAT_Z.Text)
		unit_str = UNIT_LST_ZUS.Text
		' patm_1 is the elevation scaled by the length-unit factor. It is passed as both arguments
		' of Calc_Patm.
		patm_1 = elev * FNCT_CALCFACT.Calc_Fact("LUS", unit_str, 0)

		' Get_GP_Calc_Values fills the base-condition locals from GP. A negative return stops the
		' calculation and moves focus to the base-conditions button.
		If FNCT_GP.Get_GP_Calc_Values(GP, p_std, tbase, sg, mu, cpcv, gp_hv, prp, gp_patm_method, z_method, 0) < 0 Then
			calc_msg = "Unable To Calculate - Check Base Conditions."
			MsgBox(calc_msg & "..", vbCritical, "LantaNia Error...")
			CMD_BASE.Focus()
			Exit Sub
		End If

		' With an absolute pressure unit, PATM is 0, so adding it to PS changes nothing. When
		' gp_patm_method is 11, the elevation field is read as a pressure instead, scaled by the
		' pressure factor of the unit shown in the elevation unit list.
		If FNCT_CALCFACT.Pus_Is_Abs(pus_str) Then
			PATM = 0
		Else
			If gp_patm_method = 11 Then
				PATM = elev * FNCT_CALCFACT.Calc_Fact("PUS", unit_str, 0)
			Else
				PATM = FNCT_PATM.Calc_Patm(patm_1, patm_1, gp_patm_method)
			End If
		End If

		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", vbCritical, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If

		' Converts static pressure from gauge to absolute. For example, 100 gauge plus a PATM of
		' 14.7 gives 114.7.
		PS = PS + PATM

		unit_str = UNIT_LST_TUS.Text
		' All temperatures go to Rankine before use, so a zero or negative result here means an
		' input at or below absolute zero.
		TF = FNCT_CALCFACT.Calc_T(unit_str, "R", FNCT_CVAL.CVal(DAT_TF.Text))

		' Only z_method 11 uses the typed compressibility factors. They are stored in the shared
		' ZB and ZF, which both the table path and Calc_Cone read.
		If z_method = 11 Then
			ZB = FNCT_CVAL.CVal(DAT_ZB.Text)
			ZF = FNCT_CVAL.CVal(DAT_ZF.Text)
			If ZB <= 0 Then
				MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_ZB.Focus()
				Exit Sub
			End If
			If ZF <= 0 Then
				MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_ZF.Focus()
				Exit Sub
			End If
		End If

		tr_cone = FNCT_CALCFACT.Calc_T(UNIT_LST_TRUS.Text, "R", FNCT_CVAL.CVal(DAT_TR_CONE.Text))
		tr_tube = FNCT_CALCFACT.Calc_T(UNIT_LST_TRUS.Text, "R", FNCT_CVAL.CVal(DAT_TR_TUBE.Text))

		unit_str = UNIT_LST_XUS.Text
		x_fact = FNCT_CALCFACT.Calc_Fact("XUS", unit_str, 0)
		x_cone = FNCT_CVAL.CVal(DAT_XCONE.Text) * x_fact
		x_tube = FNCT_CVAL.CVal(DAT_XTUBE.Text) * x_fact

		mfact_p = FNCT_CVAL.CVal(DAT_MFACTOR.Text)

		' lp is the item data of the selected calculation method. A negative value means no method
		' is chosen.
		lp = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
		If lp < 0 Then
			MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical, "LantaNia Error...")
			LST_METHOD.Focus()
			Exit Sub
		End If

		' CALC_ITEM comes from the Tag of the label picked in Calc_Click: 1 is cone diameter, 2 is
		' differential pressure, 3 is flow rate.
		Select Case CALC_ITEM
			Case CALC_ITEM_CONE : stype = "ORF"
			Case CALC_ITEM_DP : stype = "DP"
			Case CALC_ITEM_Q : stype = "Q"
			Case Else : MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
		End Select

		If tube_d <= 0 Then
			MsgBox("Unacceptable Meter Tube Size Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_LST_TUBE.Focus()
			Exit Sub
		End If
		' The item being calculated is exempt from its own input check, since its field will be
		' overwritten. The cone must also be strictly smaller than the tube bore.
		If cone_d <= 0 And CALC_ITEM <> CALC_ITEM_CONE Then
			MsgBox("Unacceptable Cone Diameter Size Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_CONE.Focus()
			Exit Sub
		End If
		If cone_d >= tube_d And CALC_ITEM <> CALC_ITEM_CONE Then
			MsgBox("Unacceptable Cone Diameter Size Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_CONE.Focus()
			Exit Sub
		End If

		If dp <= 0 And CALC_ITEM <> CALC_ITEM_DP Then
			MsgBox("Unacceptable Differential Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_DP.Focus()
			Exit Sub
		End If
		If q <= 0 And CALC_ITEM <> CALC_ITEM_Q Then
			MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_Q.Focus()
			Exit Sub
		End If
		If TF <= 0 Then
			MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_TF.Focus()
			Exit Sub
		End If
		If PS <= 0 Then
			MsgBox("Unacceptable Static Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_SP.Focus()
			Exit Sub
		End If
		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If

		' Case 1 copies every converted input into the calc_tbl_* globals before CalcTable is
		' created. The table form reads those globals, so they must be set first.
		Select Case calc_type
			Case 1
				calc_tbl_calc_item = CALC_ITEM
				calc_tbl_cone_d = tube_d
				calc_tbl_cone_orf = cone_d
				calc_tbl_tf = TF
				calc_tbl_pb = p_std
				calc_tbl_tb = tbase
				calc_tbl_sg = sg
				calc_tbl_sg_real = GP.SG_REAL
				calc_tbl_mu = mu
				calc_tbl_zb = ZB
				calc_tbl_zf = ZF
				calc_tbl_cpcv = cpcv
				calc_tbl_z_method = z_method
				calc_tbl_prp = prp
				calc_tbl_cone_tr_orf = tr_cone
				calc_tbl_cone_tr_tube = tr_tube
				calc_tbl_cone_x_orf = x_cone
				calc_tbl_cone_x_tube = x_tube
				calc_tbl_cone_cf = xcf
				calc_tbl_vel_pipe = vel_p
				calc_tbl_vel_throat = vel_t
				calc_tbl_cone_mf = mfact_p
				calc_tbl_cone_ignored = IGNORED
				calc_tbl_patm = PATM
				calc_tbl_cone_roe = ROE
				calc_tbl_cone_detail = DETAIL
				calc_tbl_gp = GP
				calc_tbl_calc_method = lp
				calc_tbl_calc_method_str = FNCT_APP.MakeStr(LST_METHOD.Text)
				' The table title uses the cone value and unit exactly as typed, not the converted
				' diameter.
				calc_tbl_tbl_name = "Capacity Table For: " & pcode & ", Cone Diameter = " & FNCT_CVAL.CVal(DAT_CONE.Text) & " " & UNIT_LST_DUS.Text & ", " & calc_tbl_calc_method_str
				calc_table_idx = CALC_TABLE_CONE
				If FNCT_CALCFACT.Pus_Is_Abs(UNIT_LST_PUS.Text) Then
					calc_tbl_units_are_abs = True
				Else
					calc_tbl_units_are_abs = False
				End If
				form_calc_table = New CalcTable
				form_calc_table.show()
			Case Else
				' The result values shown below are read back from the same variables passed here:
				' cone_d, dp or q, the two velocities and DETAIL. The final 1 and lp select the
				' calculation method.
				FNCT_METER.Calc_Cone(lp, CALC_ITEM, tube_d, cone_d, dp, q, PS, TF, p_std, tbase, sg, GP.SG_REAL, mu, ZB, ZF, cpcv, z_method, prp, tr_cone, tr_tube, x_cone, x_tube, xcf, vel_p, vel_t, mfact_p, IGNORED, PATM, ROE, DETAIL, 1)

				' The velocity limit depends on cpcv, TF and sg. Each velocity's text colour comes
				' from comparing it against that limit.
				c_limt = FNCT_CALC.Calc_Velocity_Limit(cpcv, TF, sg, 0, 0)
				limt_str = UNIT_LST_VELUS.Text
				DAT_VELTUBE.ForeColor = ColorTranslator.FromOle(FNCT_CALC.Set_Calc_Color(vel_p, c_limt, 0))
				' The velocities are divided by the chosen velocity unit factor for display and
				' formatted with the format string of DEC(14).
				DAT_VELTUBE.Text = Format(vel_p / FNCT_CALCFACT.Calc_Fact("VELUS", limt_str, 0), FNCT_DEC.DEC(14).FORMAT_STR)
				DAT_VELTHROAT.ForeColor = ColorTranslator.FromOle(FNCT_CALC.Set_Calc_Color(vel_t, c_limt, 0))
				DAT_VELTHROAT.Text = Format(vel_t / FNCT_CALCFACT.Calc_Fact("VELUS", limt_str, 0), FNCT_DEC.DEC(14).FORMAT_STR)

				DAT_OTHER.Text = DETAIL

				Select Case CALC_ITEM
					Case CALC_ITEM_CONE
						' The cone result is converted back to the display unit. Its size relative
						' to the tube bore is then checked only as a warning; the computed value
						' stays in the field.
						DAT_CONE.Text = Format(cone_d / d_fact, FNCT_DEC.DEC(1).FORMAT_STR)
						Select Case lp
							Case 1
								If ttube = 0 Then
									' For example, with a 4 inch tube the band is 0.6 to 2.8. A
									' computed cone of 3.0 raises the out-of-range message.
									If cone_d >= (0.7 * tube_d) Or cone_d <= (0.15 * tube_d) Then
										MsgBox("Flow Out-Of-Range. The Required Cone Diameter Size Is Outside The Range Of 15 To 70 Of The Meter Tube Size.", MsgBoxStyle.Exclamation, "LantaNia Error...")
									End If
								Else
									If cone_d >= (0.67 * tube_d) Or cone_d <= (0.2 * tube_d) Then
										MsgBox("Flow Out-Of-Range. The Required Cone Diameter Size Is Outside The Range Of 20 To 67 Of The Meter Tube Size.", MsgBoxStyle.Exclamation, "LantaNia Error...")
									End If
								End If
							Case 2
								If cone_d >= (0.75 * tube_d) Or cone_d <= (0.1 * tube_d) Then
									MsgBox("Flow Out-Of-Range. The Required Cone Diameter Size Is Outside The Range Of 10 To 75 Of The Meter Tube Size.", MsgBoxStyle.Exclamation, "LantaNia Error...")
								End If
						End Select
					Case CALC_ITEM_DP
						DAT_DP.Text = Format(dp / dp_fact, FNCT_DEC.DEC(10).FORMAT_STR)
					Case CALC_ITEM_Q
						DAT_Q.Text = Format(q / q_fact, FNCT_DEC.DEC(6).FORMAT_STR)
				End Select

				' CALC_DONE marks that a result is on screen.
				CALC_DONE = 1

				CMD_CALC.Text = "Ca&lculate"
		End Select
CALC_EXIT:

		On Error GoTo 0

		Exit Sub

CALC_ERR:
		' Any runtime error in Calculate lands here. The wait state is reset with 0, a generic
		' message is shown, and Resume CALC_EXIT clears the error state before leaving.
		j = 0 : FNCT_APP.Set_App_Wait(j)
		MsgBox("Calculation Error - Check Data Values & Dimensional Units.", vbCritical, "LantaNia Error...")
		Resume CALC_EXIT

	End Sub

	''' <summary>
	''' All three result labels and fields are first reset to input style. Only then is the chosen
	''' one marked, so exactly one item is ever the calculated one. LBL.Tag becomes CALC_ITEM.
	''' </summary>
	Private Sub Calc_Click(ByRef LBL As Label, ByRef DAT As Object)

		Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_CONE, 0)
		Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_DP, 0)
		Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_Q, 0)

		Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_CONE, 0, TT)
		Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_DP, 0, TT)
		Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_Q, 0, TT)

		Call FNCT_FORMS.Set_Calc(DAT_CONE, 0, 0, TT)
		Call FNCT_FORMS.Set_Calc(DAT_DP, 0, 0, TT)
		Call FNCT_FORMS.Set_Calc(DAT_Q, 0, 0, TT)

		CALC_ITEM = LBL.Tag

		Call FNCT_FORMS.Set_Font_Underline(LBL, 1)
		Call FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)

		Call FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)

		' A field that has just become a result field gives up focus to the next control.
		If DAT.Focused Then Me.SelectNextControl(DAT, True, True, True, True)

		Call Clear_Form()

		' The capacity-table menu entry is enabled only when flow rate is the calculated item.
		Select Case CALC_ITEM
			Case CALC_ITEM_Q
				MENU_CALC_TABLE.Enabled = True
			Case Else
				MENU_CALC_TABLE.Enabled = False
		End Select

	End Sub

	Private Sub CALC_LBL_CONE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_CONE.Click
		Call Calc_Click(CALC_LBL_CONE, DAT_CONE)
	End Sub

	Private Sub CALC_LBL_DP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_DP.Click
		Call Calc_Click(CALC_LBL_DP, DAT_DP)
	End Sub

	Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
		Call Calc_Click(CALC_LBL_Q, DAT_Q)
	End Sub

	''' <summary>
	''' The base-conditions dialog edits GP. When APP_CANCEL is 0, the new values are reloaded and
	''' the atmospheric-pressure display and results are reset. The compressibility inputs are
	''' refreshed either way.
	''' </summary>
	Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
		Call FNCT_BASE.Set_Base_Props(0, GP)
		If APP_CANCEL = 0 Then
			Call FNCT_BASE.Get_Base_Props(0, GP)
			Call Set_Patm(GP.PATM_METHOD)
			Call Clear_Form()
		End If
		Call Set_ZF(GP.Z_METHOD)
	End Sub

	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		' Old results are cleared before the run. CALC_OK is set to 1 before Calculate is called.
		Call Clear_Form()
		CALC_OK = 1
		Call Calculate(0)
	End Sub

	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		CANCEL_OK = 1
		Me.Close()
	End Sub

	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Call Clear_All()
	End Sub

	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		' The save prompt appears only for a calculation with a file name and unsaved changes
		' (CHANGED not 0). Cancel leaves the form open.
		If FILENAME <> "" And CHANGED <> 0 Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Cancel : Exit Sub
				Case MsgBoxResult.Yes : Save_Data(FILENAME)
			End Select
		End If
		CANCEL_OK = 0
		Me.Close()
	End Sub

	Private Sub CMD_XCONE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_XCONE.Click
		' SelectData exchanges its value, unit and style through the shared SET_SELECT_* globals.
		' The returned value and unit are applied only when the dialog was not cancelled.
		SET_SELECT_VAL = DAT_XCONE.Text
		SET_SELECT_UNIT = UNIT_LST_XUS.Text
		SET_SELECT_STYLE = 4
		SelectData.UNIT_LST.Enabled = False
		SelectData.ShowDialog()
		If APP_CANCEL = 0 Then
			DAT_XCONE.Text = SET_SELECT_VAL
			Call FNCT_LIST.Set_List(UNIT_LST_XUS, SET_SELECT_UNIT)
			Call Clear_Form()
		End If
	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Call FNCT_HELP.Show_Help_PDF(Me.Name)
	End Sub

	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Call FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' Get_File loads the file into the form. CALC_OK is reset and results are cleared, so
		' loaded results are not treated as current.
		If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = 0
			Call Clear_Form()
			CHANGED = 0
			Me.Text = "Cone Meter Values - " & LCase(FILENAME) & "..."
		End If
	End Sub

	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		SetPrint.ShowDialog()
		If APP_CANCEL = 0 Then
			Call FNCT_PRINT.Print_Calc(Me)
		End If
	End Sub

	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' File_IO returns "CANCEL" when the user backs out. Otherwise FILENAME holds the chosen
		' path used for saving and the title.
		If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
			Call Save_Data(FILENAME)
			CHANGED = 0
			Me.Text = "Cone Meter Values - " & LCase(FILENAME) & "..."
		End If
	End Sub

	Private Sub CMD_SEL_TUBE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_TUBE.Click
		' PIPE_SELECT_LAST_CODE carries the current code into SelectPipe and the chosen code back
		' out.
		PIPE_SELECT_LAST_CODE = DAT_LST_TUBE.Text

		SelectPipe.ShowDialog()

		If APP_CANCEL = 0 Then
			Call FNCT_LIST.Set_List(DAT_LST_TUBE, PIPE_SELECT_LAST_CODE)
			Call Clear_Form()
		End If
	End Sub

	Private Sub CMD_TUBE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_TUBE_INFO.Click
		Dim cp_idx As Short
		Dim X1 As Short
		Dim X2 As Short
		Dim s_str As String
		Dim pv1, pv2 As String
		Dim sv, tv As String

		' Get_Pipe_Idx gives -1 when the code has no entry in the pipe table. In that case only a
		' warning is shown.
		cp_idx = FNCT_PROP.Get_Pipe_Idx(DAT_LST_TUBE.Text)

		If cp_idx <> -1 Then
			X1 = 0 : X2 = 0 : s_str = "" : pv1 = "" : pv2 = "" : sv = "" : tv = ""
			Call FNCT_APP.Show_Device(X1, X2, cp_idx, s_str, pv1, pv2, sv, tv)
		Else
			MsgBox("No Data Available For This Size/Type Code.", vbExclamation, "LantaNia Warning...")
		End If


	End Sub

	Private Sub CMD_XTUBE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_XTUBE.Click
		SET_SELECT_VAL = DAT_XTUBE.Text
		SET_SELECT_UNIT = UNIT_LST_XUS.Text
		SET_SELECT_STYLE = 4
		SelectData.UNIT_LST.Enabled = True
		SelectData.ShowDialog()
		If APP_CANCEL = 0 Then
			DAT_XTUBE.Text = SET_SELECT_VAL
			Call FNCT_LIST.Set_List(UNIT_LST_XUS, SET_SELECT_UNIT)
			Call Clear_Form()
		End If
	End Sub

	Private Sub DAT_XCONE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_XCONE.Enter
		Call FNCT_FORMS.Form_Got_Focus(DAT_XCONE)
	End Sub

	Private Sub DAT_XCONE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_XCONE.KeyPress
		' Form_Key_Press_Clear returns 13 for the Enter key, which triggers CK_Calc straight from
		' this field.
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_CONE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CONE.Enter
		Call FNCT_FORMS.Form_Got_Focus(DAT_CONE)
	End Sub
End Class
