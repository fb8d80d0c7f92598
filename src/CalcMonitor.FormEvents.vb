Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks
Partial Friend Class CalcMonitor
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Typing in CK_INCLUDE goes through the shared key helper, and only a return value of 13 (the
	''' character code the Enter key produces) starts CK_Calc, so other keys never start a
	''' calculation from here.
	''' </summary>
	Private Sub CK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_INCLUDE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			CK_Calc()
		End If
	End Sub

	''' <summary>
	''' One handler serves all four composition lists, and Comp_Edit gets the sender so it knows
	''' which list to edit. Clear_Form runs only when Comp_Edit returns 0; any other return leaves
	''' the form as it was.
	''' </summary>
	Private Sub Comp_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COMP_SUPPLY.DoubleClick, COMP_INT.DoubleClick, COMP_DOWN.DoubleClick, COMP_OUT.DoubleClick
		Dim Cancel As Short = FNCT_COMP.Comp_Edit(eventSender, 1, 1)
		If Cancel = 0 Then
			Clear_Form()
		End If
	End Sub

	''' <summary>
	''' Same Enter-to-calculate rule as the other key handlers: CK_Calc runs only when the helper
	''' returns 13.
	''' </summary>
	Private Sub Comp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_SUPPLY.KeyPress, COMP_INT.KeyPress, COMP_DOWN.KeyPress, COMP_OUT.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			CK_Calc()
		End If
	End Sub

	''' <summary>
	''' Every input field sends its Enter event here. The extra parentheses make VB pass eventSender
	''' as an evaluated expression, so even if Form_Got_Focus takes the parameter ByRef, it cannot
	''' replace the caller's variable.
	''' </summary>
	Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PREVIOUS.Enter, DAT_BY.Enter, DAT_NEXT.Enter, DAT_DATE.Enter, DAT_LOC.Enter, DAT_STA_DESC.Enter, DAT_LEGAL.Enter, DAT_DIST_ID.Enter, DAT_STA_ID.Enter, DAT_PIN_S.Enter, DAT_Z.Enter, DAT_T_S.Enter, DAT_EFF_S.Enter, DAT_PSET_UP.Enter, DAT_PMON_UP.Enter, DAT_EFF_I.Enter, DAT_PSET_DN.Enter, DAT_EFF_D.Enter, DAT_QREQ.Enter, DAT_MAOPINT.Enter, DAT_MAOPUP.Enter, DAT_MAOPDN.Enter, DAT_MAOPOUT.Enter
		FNCT_FORMS.Form_Got_Focus((eventSender))
	End Sub

	Private Sub DAT_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		
	End Sub

	''' <summary>
	''' All data-entry fields share this handler, so pressing Enter in any of them runs CK_Calc the
	''' same way the composition lists and CK_INCLUDE do.
	''' </summary>
	Private Sub DAT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PREVIOUS.KeyPress, DAT_BY.KeyPress, DAT_NEXT.KeyPress, DAT_DATE.KeyPress, DAT_LOC.KeyPress, DAT_STA_DESC.KeyPress, DAT_LEGAL.KeyPress, DAT_DIST_ID.KeyPress, DAT_STA_ID.KeyPress, DAT_PIN_S.KeyPress, DAT_Z.KeyPress, DAT_T_S.KeyPress, DAT_EFF_S.KeyPress, DAT_PSET_UP.KeyPress, DAT_PMON_UP.KeyPress, DAT_EFF_I.KeyPress, DAT_PSET_DN.KeyPress, DAT_EFF_D.KeyPress, DAT_QREQ.KeyPress, DAT_MAOPINT.KeyPress, DAT_MAOPUP.KeyPress, DAT_MAOPDN.KeyPress, DAT_MAOPOUT.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			CK_Calc()
		End If
	End Sub


	''' <summary>
	''' When the form loses activation, its current inputs are copied into SHARED_STA_DATA so other
	''' forms can pick them up. Nothing is published when CANCEL_OK is nonzero or when PREF(2) is
	''' off.
	''' </summary>
	Private Sub CalcMonitor_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		
		If CANCEL_OK <> 0 Then Return
		
		If PREF(PREF_IDX_SHARE_DATA) = False Then Return
		
		' Records FORMNO, the same index this form uses for APPFORM and Place_Form, as the source of
		' the shared data, before the shared block is cleared and refilled.
		SHARED_FORMNO = FORMNO
		
		SHARED_FORM = Me
		
		' Clear_Share runs before any field is written, using the STYLE that Load sets to 2, so
		' values from an earlier publisher don't survive beside this form's values.
		Clear_Share(APPFORM(FORMNO).STYLE)
		
		With SHARED_STA_DATA
			' Paint chooses restore branches from STA_TYPE. With 1, data published here matches
			' the "1 To 3" and "1 To 2" branches but not "2, 4", so the upstream set point and
			' regulator code are never copied into the downstream fields.
			.STA_TYPE = 1
			.E_UP = DAT_EFF_S.Text
			.EUS = UNIT_LST_EUS.Text
			.EQ_UP = DAT_LST_EQ_S.Text
			.P1_MIN = DAT_PIN_S.Text
			.PUS = UNIT_LST_PUS1.Text
			.Z1 = DAT_Z.Text
			.ZUS = UNIT_LST_ZUS.Text
			.PA_METHOD = GP.PATM_METHOD
			.T1 = DAT_T_S.Text
			.TUS = UNIT_LST_TUS.Text
			.VELUS = UNIT_LST_VELUS.Text
			
			Dim I As Short
			' Each composition array keeps its item count as text in slot 0 and the items in slots
			' 1 to count. For example, three supply items give COMP_UP(0) = "3" and COMP_UP(1) to
			' COMP_UP(3), and Paint reads the count back with Val.
			.COMP_UP(0) = Format(COMP_SUPPLY.Items.Count)
			
			For I = 1 To COMP_SUPPLY.Items.Count
				.COMP_UP(I) = COMP_SUPPLY.Items.Item(I - 1).ToString
			Next 
			
			.DEV_CODE_UP = DAT_LST_UPREG.Text
			.SET_P_UP = DAT_PSET_UP.Text
			.SET_PUS_UP = UNIT_LST_PUS2.Text
			
			.COMP_INT(0) = Format(COMP_INT.Items.Count)
			
			For I = 1 To COMP_INT.Items.Count
				.COMP_INT(I) = COMP_INT.Items.Item(I - 1).ToString
			Next 
			
			.E_INT = DAT_EFF_I.Text
			.EQ_INT = DAT_LST_EQ_I.Text
			
			.COMP_DN(0) = Format(COMP_DOWN.Items.Count)
			
			For I = 1 To COMP_DOWN.Items.Count
				.COMP_DN(I) = COMP_DOWN.Items.Item(I - 1).ToString
			Next 
			
			.COMP_OUT(0) = Format(COMP_OUT.Items.Count)
			
			For I = 1 To COMP_OUT.Items.Count
				.COMP_OUT(I) = COMP_OUT.Items.Item(I - 1).ToString
			Next 
			
			.Q_MAX = DAT_QREQ.Text
			.QUS = UNIT_LST_QUS.Text
			
			.MAOP_UP = DAT_MAOPUP.Text
			.MAOP_INT = DAT_MAOPINT.Text
			.MAOP_DN = DAT_MAOPDN.Text
			.MAOP_OUT = DAT_MAOPOUT.Text
		End With
	End Sub

	''' <summary>
	''' FORM_LOADING stays set until all the lists, grids and saved values below are in place, and
	''' is cleared near the end of Load.
	''' </summary>
	Private Sub CalcMonitor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CALC_OK = 0
		BASE_BLOCK = 1
		ZF = 1.0!
		FORM_LOADING = 1
		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
		TMR_0.Interval = 400
		TMR_1.Interval = 800
		
		' ReDim with the tab count makes upper bounds of Count, one slot more than the tabs. Only
		' indices 0 to Count - 1 get a caption and are marked not bad.
		ReDim TB_CAP(TAB.TabPages.Count)
		ReDim TB_BAD(TAB.TabPages.Count)
		
		Dim I As Short
		For I = 0 To TAB.TabPages.Count - 1
			TB_CAP(I) = TAB.TabPages.Item(I).Text
			TB_BAD(I) = False
		Next 
		
		Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)
		
		Enable_Help_CMD(Me.Name, CMD_HELP)
		
		' This STYLE is the value Deactivate later passes to Clear_Share.
		APPFORM(FORMNO).STYLE = 2
		
		Make_List_Units(UNIT_LST_EUS, "EUS", -1)
		Make_List_Units(UNIT_LST_PUS1, "PUS", -1)
		Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
		Make_List_Units(UNIT_LST_TUS, "TUS", -1)
		
		Make_List_Units(UNIT_LST_PUS2, "PUS", -1)
		Make_List_Units(UNIT_LST_PUS3, "PUS", -1)
		Make_List_Units(UNIT_LST_PUS4, "PUS", -1)
		Make_List_Units(UNIT_LST_QUS, "QUS", -1)
		Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
		
		
		Make_List("EQ", DAT_LST_EQ_S, -1)
		Make_List_Prop(DAT_LST_UPREG, "REG", -1)
		Make_List_Prop(DAT_LST_DNREG, "REG", -1)
		Make_List("EQ", DAT_LST_EQ_D, -1)
		Make_List("EQ", DAT_LST_EQ_I, -1)
		
		Make_List("REGCODE", LST_CODE, -1)
		
		' Each list entry carries an integer value (0 to 3 for modes, 0 to 1 for location, 0 to 2
		' for configuration) next to its display text.
		With LST_MODE
			.Items.Clear()
			.Items.Add((New LISTITEM("Normal - Controlling Regulator Operating Normally, Monitor Regulator Working/Monitoring", 0)))
			.Items.Add((New LISTITEM("Failed - Controlling Regulator Failed Wide Open, Monitor Regulator Controlling", 1)))
			.Items.Add((New LISTITEM("Maximum Station Capacity - No Velocity Limit", 2)))
			.Items.Add((New LISTITEM("Maximum Station Capacity - Velocity Limited", 3)))
		End With
		
		With LST_MDL
			.Items.Clear()
			.Items.Add((New LISTITEM("Intermediate", 0)))
			.Items.Add((New LISTITEM("Downstream", 1)))
		End With
		
		' Unlike LST_MODE and LST_MDL, this list is not cleared before its items are added.
		With LST_CONFIG
			.Items.Add((New LISTITEM("Upstream Passive Monitor - Downstream Control", 0)))
			.Items.Add((New LISTITEM("Downstream Passive Monitor - Upstream Control", 1)))
			.Items.Add((New LISTITEM("Upstream Working Monitor - Downstream Control", 2)))
		End With
		
		' Four DEC entries get format strings from Set_Dec with 3, 2, 0 and 2 as the arguments.
		DEC(40).FORMAT_STR = Set_Dec(3)
		DEC(35).FORMAT_STR = Set_Dec(2)
		DEC(33).FORMAT_STR = Set_Dec(0)
		DEC(41).FORMAT_STR = Set_Dec(2)
		
		Make_Grid()
		
		' Form_Initialize runs only after every unit list, selection list and the grid are built,
		' so whatever it applies to these controls finds them already populated.
		Form_Initialize(Me, VER_NO, FRM_INI_PATH)
		
		' Every field from here to the end of the colour block gets the same Set_VB_Color value.
		DAT_POUT_S.BackColor = Set_VB_Color(8454143)
		DAT_Q_S.BackColor = Set_VB_Color(8454143)
		DAT_CGRATE_UP.BackColor = Set_VB_Color(8454143)
		DAT_CGCALC_UP.BackColor = Set_VB_Color(8454143)
		DAT_RATIO_UP.BackColor = Set_VB_Color(8454143)
		DAT_PIN_UP.BackColor = Set_VB_Color(8454143)
		DAT_POUT_UP.BackColor = Set_VB_Color(8454143)
		DAT_Q_UP.BackColor = Set_VB_Color(8454143)
		DAT_PIN_I.BackColor = Set_VB_Color(8454143)
		DAT_POUT_I.BackColor = Set_VB_Color(8454143)
		DAT_Q_I.BackColor = Set_VB_Color(8454143)
		DAT_CGRATE_DN.BackColor = Set_VB_Color(8454143)
		DAT_CGCALC_DN.BackColor = Set_VB_Color(8454143)
		DAT_RATIO_DN.BackColor = Set_VB_Color(8454143)
		DAT_OPCONFIG.BackColor = Set_VB_Color(8454143)
		DAT_PIN_DN.BackColor = Set_VB_Color(8454143)
		DAT_POUT_DN.BackColor = Set_VB_Color(8454143)
		DAT_Q_DN.BackColor = Set_VB_Color(8454143)
		DAT_PIN_O.BackColor = Set_VB_Color(8454143)
		DAT_POUT_O.BackColor = Set_VB_Color(8454143)
		DAT_Q_O.BackColor = Set_VB_Color(8454143)
		DAT_MODE_UP.BackColor = Set_VB_Color(8454143)
		DAT_MODE_DN.BackColor = Set_VB_Color(8454143)
		DAT_TF_S.BackColor = Set_VB_Color(8454143)
		
		DAT_VEL_UP.BackColor = Set_VB_Color(8454143)
		DAT_MAXCAP.BackColor = Set_VB_Color(8454143)
		DAT_REQCAP.BackColor = Set_VB_Color(8454143)
		DAT_ALLOWUP.BackColor = Set_VB_Color(8454143)
		DAT_CALCUP.BackColor = Set_VB_Color(8454143)
		DAT_PMAOPUP.BackColor = Set_VB_Color(8454143)
		
		DAT_ALLOWINT.BackColor = Set_VB_Color(8454143)
		DAT_CALCINT.BackColor = Set_VB_Color(8454143)
		DAT_PMAOPINT.BackColor = Set_VB_Color(8454143)
		DAT_ALLOWDN.BackColor = Set_VB_Color(8454143)
		DAT_CALCDN.BackColor = Set_VB_Color(8454143)
		DAT_PMAOPDN.BackColor = Set_VB_Color(8454143)
		
		DAT_PIN_D.BackColor = Set_VB_Color(8454143)
		DAT_POUT_D.BackColor = Set_VB_Color(8454143)
		DAT_Q_D.BackColor = Set_VB_Color(8454143)
		DAT_VEL_S.BackColor = Set_VB_Color(8454143)
		DAT_VEL_I.BackColor = Set_VB_Color(8454143)
		DAT_VEL_D.BackColor = Set_VB_Color(8454143)
		DAT_VEL_O.BackColor = Set_VB_Color(8454143)
		DAT_T_UP.BackColor = Set_VB_Color(8454143)
		DAT_SOUND_UP.BackColor = Set_VB_Color(8454143)
		DAT_TF_I.BackColor = Set_VB_Color(8454143)
		DAT_VEL_DN.BackColor = Set_VB_Color(8454143)
		DAT_T_DN.BackColor = Set_VB_Color(8454143)
		DAT_SOUND_DN.BackColor = Set_VB_Color(8454143)
		DAT_TF_D.BackColor = Set_VB_Color(8454143)
		DAT_SOUND_D.BackColor = Set_VB_Color(8454143)
		DAT_TF_O.BackColor = Set_VB_Color(8454143)
		
		DAT_ALLOWOUT.BackColor = Set_VB_Color(8454143)
		DAT_CALCOUT.BackColor = Set_VB_Color(8454143)
		DAT_PMAOPOUT.BackColor = Set_VB_Color(8454143)
		
		' Only when STA_TEXT is 1 are five header labels renamed; any other value keeps the
		' designer captions.
		Select Case STA_TEXT
			Case 1
				LBL_DIST_ID.Text = "Crew Location:"
				LBL_DATE.Text = "Prev Rev Date:"
				LBL_NEXT.Text = "Next Rev Date:"
				LBL_LEGAL.Text = "Downstream P Zone:"
				LBL_STA_DESC.Text = "Station Type:"
		End Select
		
		' Setting FIRST_PAINT makes the first Paint run the one-time restore from shared data.
		FIRST_PAINT = True
		
		FORM_LOADING = False
		
		' The tab index comes from APPFORM(FORMNO).TAB_IDX, which FormClosed writes back through
		' Save_Form with TAB.SelectedIndex.
		TAB.SelectedIndex = APPFORM(FORMNO).TAB_IDX
	End Sub

	Private Sub CalcMonitor_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		
		' The shared-data restore runs once per load, because FIRST_PAINT is cleared at the end of
		' this block.
		If FIRST_PAINT Then
			
			If PREF(PREF_IDX_SHARE_DATA) Then
				Dim n As Single
				Dim num_recs As Single
				' A result of 0 restores nothing and 2 hands the form to Set_Shared_Form. Any
				' other value copies SHARED_STA_DATA into the controls, group by group.
				Select Case Ck_Shared_Form(FORMNO)
					Case SHARE_FORMNO.NONE
						
						
					Case SHARE_FORMNO.SAME
						Set_Shared_Form(Me)
						
					Case Else
						
						With SHARED_STA_DATA
							
							
							' Each group is copied only when its key text is non-empty, so blank
							' shared values keep what the form already holds. After a unit list is
							' set, its SelectedIndexChanged handler is called directly so the form
							' reacts as if the user had picked that unit.
							If .P1_MIN <> "" Then
								DAT_PIN_S.Text = .P1_MIN
								Set_List(UNIT_LST_PUS1, .PUS)
								UNIT_LST_PUS1_SelectedIndexChanged(UNIT_LST_PUS1, New System.EventArgs())
							End If
							
							If .Z1 <> "" Then
								' The atmospheric-pressure method is applied before the elevation
								' and its unit are filled in.
								GP.PATM_METHOD = .PA_METHOD
								Set_Patm(.PA_METHOD)
								
								DAT_Z.Text = .Z1
								Set_List(UNIT_LST_ZUS, .ZUS)
								
							End If
							
							If .T1 <> "" Then
								DAT_T_S.Text = .T1
								Set_List(UNIT_LST_TUS, .TUS)
								
							End If
							
							If .VELUS <> "" Then
								Set_List(UNIT_LST_VELUS, .VELUS)
								
							End If
							
							Select Case .STA_TYPE
								
								Case 1 To 3
									
									' Val turns a missing or non-numeric count into 0, and a count
									' of 0 leaves the existing list untouched. Otherwise the list
									' is cleared and refilled from slots 1 to count.
									If Val(.COMP_UP(0)) <> 0 Then
										COMP_SUPPLY.Items.Clear()
										num_recs = Val(.COMP_UP(0))
										For n = 1 To num_recs
											
											Call COMP_SUPPLY.Items.Add(.COMP_UP(n))
											
										Next 
										
									End If
									
									If .E_UP <> "" Then
										
										DAT_EFF_S.Text = .E_UP
										Set_List(UNIT_LST_EUS, .EUS)
										UNIT_LST_EUS_SelectedIndexChanged(UNIT_LST_EUS, New System.EventArgs())
										
									End If
									
									If .EQ_UP <> "" Then
										Set_List(DAT_LST_EQ_S, .EQ_UP)
										
									End If
							End Select
							
							If .DEV_CODE_UP <> "" Then
								Set_List(DAT_LST_UPREG, .DEV_CODE_UP)
								DAT_LST_UPREG.Text = .DEV_CODE_UP
								
							End If
							
							If .SET_P_UP <> "" Then
								DAT_PSET_UP.Text = .SET_P_UP
								Set_List(UNIT_LST_PUS2, .SET_PUS_UP)
								UNIT_LST_PUS2_SelectedIndexChanged(UNIT_LST_PUS2, New System.EventArgs())
							End If
							
							Select Case .STA_TYPE
								
								Case 1 To 2
									
									If Val(.COMP_INT(0)) <> 0 Then
										COMP_INT.Items.Clear()
										num_recs = Val(.COMP_INT(0))
										For n = 1 To num_recs
											
											Call COMP_INT.Items.Add(.COMP_INT(n))
											
										Next 
									End If
									
									If .E_INT <> "" Then
										DAT_EFF_I.Text = .E_INT
									End If
									
									If .EQ_INT <> "" Then
										Set_List(DAT_LST_EQ_I, .EQ_INT)
										
									End If
							End Select
							' For station types 2 and 4, the upstream set point and regulator code
							' also fill the downstream set-point and regulator fields.
							Select Case .STA_TYPE
								
								Case 2, 4
									
									If .SET_P_UP <> "" Then
										DAT_PSET_DN.Text = .SET_P_UP
										Set_List(UNIT_LST_PUS3, .SET_PUS_UP)
										UNIT_LST_PUS3_SelectedIndexChanged(UNIT_LST_PUS3, New System.EventArgs())
									End If
									
									If .DEV_CODE_UP <> "" Then
										Set_List(DAT_LST_DNREG, .DEV_CODE_UP)
										DAT_LST_DNREG.Text = .DEV_CODE_UP
									End If
							End Select
							
							If Val(.COMP_OUT(0)) <> 0 Then
								COMP_OUT.Items.Clear()
								num_recs = Val(.COMP_OUT(0))
								For n = 1 To num_recs
									
									Call COMP_OUT.Items.Add(.COMP_OUT(n))
									
								Next 
							End If
							
							If .Q_MAX <> "" Then
								DAT_QREQ.Text = .Q_MAX
								Set_List(UNIT_LST_QUS, .QUS)
								UNIT_LST_QUS_SelectedIndexChanged(UNIT_LST_QUS, New System.EventArgs())
							End If
							
							' Only station types 1 and 2 restore the MAOP fields, and even then
							' MAOP_DN is not copied.
							Select Case .STA_TYPE
								
								Case 1 To 2
									
									If .MAOP_UP <> "" Then
										DAT_MAOPUP.Text = .MAOP_UP
									End If
									
									If .MAOP_INT <> "" Then
										DAT_MAOPINT.Text = .MAOP_INT
									End If
									
									If .MAOP_OUT <> "" Then
										DAT_MAOPOUT.Text = .MAOP_OUT
									End If
							End Select
							
						End With
						
				End Select
				
			End If
			
			FIRST_PAINT = False
			CHANGED = False
		End If
		
		
	End Sub

		
	Private Sub CalcMonitor_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Input data is saved to the form's .ini file only when CANCEL_OK is False. Layout and the
		' selected tab are saved in either case.
		If CANCEL_OK = False Then
			Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		End If
		Save_Form(Me, FORMNO, TAB.SelectedIndex, 1)
		' Clears the BASE_BLOCK flag that Load set to 1.
		BASE_BLOCK = False
	End Sub

	''' <summary>
	''' Scrolling either grid calls Hide_Edit(1) before the grid moves on.
	''' </summary>
	Private Sub GRD_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GRD_REQS.Scroll, GRD_LIMITS.Scroll
		Hide_Edit(1)
	End Sub

	Private Sub IMG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub

	
End Class
