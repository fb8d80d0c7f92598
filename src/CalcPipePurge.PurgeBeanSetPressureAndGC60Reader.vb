Option Strict Off
Option Explicit On

Partial Friend Class CalcPipePurge
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Searches for the smallest purge flow at which gas pushed from P1 through the pipe (D1, L1)
	''' and then the vent stack (D2, L2) leaves the stack at P_STACK, then writes a report to
	''' DAT_CALC and returns the purge time in ET. It returns 0 on success, 2 when the search step
	''' fell below Q_TOL first, -1 or -2 when Calc_Pipe fails for the pipe or stack, -10 when the
	''' search cannot bracket or converge, and -4 or -5 when pipe or stack flow is choked.
	''' </summary>
	Function Calc_Purge_Bean_Set_Pressure(ByRef STYLE As Short, ByRef EQ As Short, ByRef D1 As Single, ByRef L1 As Single, ByRef E1 As Single, ByRef R1 As Single, ByRef TF As Single, ByRef Z1 As Single, ByRef D2 As Single, ByRef L2 As Single, ByRef E2 As Single, ByRef R2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG1 As Single, ByRef MU1 As Single, ByRef CPCV1 As Single, ByRef SG2 As Single, ByRef MU2 As Single, ByRef CPCV2 As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef P_STACK As Single, ByRef VI As Double, ByRef VF As Double, ByRef ET As Single, ByRef IGNORED As Short, ByRef STACKS As Short, ByRef DISP_EFF As Single, ByRef MARGIN_VAL As Single, ByRef SLUG_L As Single, ByRef VEL_FACT As Single, ByRef P1 As Single) As Short
		
		Dim VST As Single
		Dim D_SEG_MAX As Single
		Dim D_SEG_MIN As Single
		Dim D_VENT_MAX As Single
		Dim D_VENT_MIN As Single
		Dim L_COMP As Single
		Dim P2_I As Single
		Dim P2_O As Single
		Dim VEL As Single
		Dim J As Double
		Dim ITS As Short
		Dim D_COMP As Single
		Dim SONIC_VEL_PIPE As Single
		Dim SONIC_VEL_STACK As Single
		Dim RE_SEG As Double
		Dim UNIT_NAME As String
		Dim FLAME_SPEED As Single
		Dim ZB_LOC As Single
		Dim FACT As Single
		Dim Q_TRIAL As Double
		Dim Q_STEP As Double
		Dim Q_MIN As Double
		Dim Q_MAX As Double
		Dim IERR As Short
		Dim MIN_VEL As Single
		Dim MAX_VEL As Single
		Dim VEL_STACK_MIN As Single
		Dim VEL_STACK_MAX As Single
		Dim SONICPIPE As Short
		Dim SONICSTACK As Short
		Dim ERR_CODE As Short
		Dim REPORT_TXT As String
		Dim MIN_FLOW As Double
		Dim VOL_INIT As Double
		Dim VOL_SLUG As Double
		Calc_Purge_Bean_Set_Pressure = 0
		
		' A zero stack count is treated as one; the caller's variable changes too, since it is
		' passed ByRef.
		If STACKS = 0 Then STACKS = 1
		
		' The wait state set here is cleared at CALC_EXIT, so every early exit must leave through
		' that label rather than returning directly.
		Call FNCT_APP.Set_App_Wait(-1)
		
		FLAME_SPEED = 0
		' Flame speed stays 0 when both gravities are 1 or 0.967; otherwise it comes from PRP.
		If (SG1 <> 1) And (SG1 <> 0.967F) Then
			FLAME_SPEED = Calc_Flame_Speed(PRP)
		Else
			If (SG2 <> 1) And (SG2 <> 0.967F) Then FLAME_SPEED = Calc_Flame_Speed(PRP)
		End If
		
		' ZF is not declared in this function, so it is shared state, fixed at 1 for every
		' velocity, pipe and volume call below.
		ZF = 1
		
		ZB_LOC = 1
		
		'CALC Stratification Velocity
		Dim STRAT_VEL As Single
		STRAT_VEL = 0
		' D_SEG_MAX collects the largest segment diameter and D_SEG_MIN the smallest, both starting
		' from sentinels; the stratification velocity kept is the highest over all segments.
		D_SEG_MAX = 0
		D_SEG_MIN = 100000000
		For J = 0 To COMP_SEG.Items.Count() - 1
			D_COMP = FNCT_COMP.Get_Comp_D(COMP_SEG.Items(J).ToString())
			If D_COMP > D_SEG_MAX Then D_SEG_MAX = D_COMP
			If D_COMP < D_SEG_MIN Then D_SEG_MIN = D_COMP
			VST = Calc_Strat_Vel(2, D_COMP, SG1, MU1, SG2, MU2, PB, TB)
			If VST > STRAT_VEL Then STRAT_VEL = VST
		Next J
		
		' With no vent components these sentinels survive, which is why the stack velocities are
		' zeroed further down in that case.
		D_VENT_MAX = 0
		D_VENT_MIN = 100000000
		For J = 0 To COMP_VENT.Items.Count() - 1
			D_COMP = FNCT_COMP.Get_Comp_D(COMP_VENT.Items(J).ToString())
			If D_COMP > D_VENT_MAX Then D_VENT_MAX = D_COMP
			If D_COMP < D_VENT_MIN Then D_VENT_MIN = D_COMP
		Next J
		
		' PREF(1) switches on the pipe sonic-velocity limit inside the search below, PREF(12) the stack one.
		SONICPIPE = PREF(PREF_IDX_SONIC_PIPE)
		SONICSTACK = PREF(PREF_IDX_ALLOW_EMPTY)
		
		' SONIC_VEL_PIPE is the sonic speed from gas 1 properties and SONIC_VEL_STACK from gas 2;
		' both are used as limits in the search and in the choke flags.
		SONIC_VEL_PIPE = Calc_Sonic_GPSA(CPCV1, TF, SG1)
		SONIC_VEL_STACK = Calc_Sonic_GPSA(CPCV2, TF, SG2)
		
		' The search keeps an interval [Q_MIN, Q_MAX], tests 11 evenly spaced flows across it, and
		' shrinks it around the first flow that overshoots.
		ITS = 0
		Q_MAX = 999999999
		Q_MIN = 0
		Do 
			ITS = ITS + 1
			If ITS > MAX_ITS Then
				Calc_Purge_Bean_Set_Pressure = -10
				GoTo CALC_EXIT
			End If
			' Each pass tests Q_MIN plus 0 to 10 steps of a tenth of the interval; on the first
			' pass the step is 99999999.9 and the trial flows run from 0 to 999999999.
			Q_STEP = (Q_MAX - Q_MIN) * 0.1
			IERR = 0
			For J = 0 To 10
				Q_TRIAL = (Q_MIN + (CSng(J) * Q_STEP))
				
				' A zero trial flow is skipped, so IERR keeps whatever an earlier trial left in
				' it.
				If Q_TRIAL = 0 Then
				Else
					' Pipe stage: outlet pressure P2_I is solved from inlet P1 and then becomes
					' the inlet pressure of the stack stage.
					ERR_CODE = Calc_Pipe(EQ, "P2", D1, L1, E1, R1, Q_TRIAL, P1, P2_I, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF, 0, VEL, 0, 0, 0, Nothing)
					If ERR_CODE <> 0 Then
						Calc_Purge_Bean_Set_Pressure = -1
						IERR = -3
						Exit For
					End If
					
					' The highest pipe velocity is taken at the smallest segment diameter D_SEG_MIN
					' and the absolute pipe outlet pressure.
					MAX_VEL = Calc_Velocity(Q_TRIAL, D_SEG_MIN, PB, P2_I + PATM, TF, TB, ZF, ZB_LOC, 0)
					'Check that velocity does not exceed sonic velocity
					If SONICPIPE Then
						' Going above sonic speed counts as overshoot, so the next interval lies
						' below this flow.
						If MAX_VEL > SONIC_VEL_PIPE Then
							IERR = -2
							Exit For
						End If
					End If
					
					' Stack stage: P2_O is the stack outlet pressure for the same flow, compared
					' with the target P_STACK next.
					ERR_CODE = Calc_Pipe(EQ, "P2", D2, L2, E2, R2, Q_TRIAL, P2_I, P2_O, Z1, Z1, PB, TB, TF, SG2, MU2, CPCV2, PATM, PATM, ZF, 0, VEL, 0, 0, 0, Nothing)
					If ERR_CODE <> 0 Then
						Calc_Purge_Bean_Set_Pressure = -2
						IERR = -3
						Exit For
					End If
					
					' Within P_TOL of the target, this flow is the answer.
					If Math.Abs(P2_O - P_STACK) < P_TOL Then
						IERR = 1
						Exit For
					End If
					
					' An outlet pressure below the target means the flow is too high; the interval
					' closes in on the step before this one.
					If P2_O < P_STACK Then
						IERR = -1
						Exit For
					End If
					
					'Check that velocity does not exceed sonic velocity (SONIC_VEL_STACK)
					VEL_STACK_MAX = Calc_Velocity(Q_TRIAL, D_VENT_MIN, PB, P_STACK + PATM, TF, TB, ZF, ZB_LOC, 0)
					' The stack velocity at the smallest vent diameter is checked against
					' SONIC_VEL_STACK, but only when the stack sonic flag is set.
					If SONICSTACK Then
						If VEL_STACK_MAX > SONIC_VEL_STACK Then
							IERR = -2
							Exit For
						End If
					End If
				End If
			Next J 
			
			' 0 means no trial overshot, so even the largest flow leaves the outlet above target
			' and no answer exists in range; -1 and -2 fall through to narrowing the interval.
			Select Case IERR
				Case -3
					GoTo CALC_EXIT
				Case 0
					Calc_Purge_Bean_Set_Pressure = -10
					GoTo CALC_EXIT
				Case 1
					MIN_FLOW = Q_TRIAL
					Exit Do
				Case -2
				Case -1
				Case Else
					Exit Do
			End Select
			' When one step is already below Q_TOL, the overshooting flow is accepted as the
			' minimum and the result is 2.
			If Q_STEP < Q_TOL Then
				Calc_Purge_Bean_Set_Pressure = 2
				MIN_FLOW = Q_TRIAL
				IERR = 2
				Exit Do
			End If
			' The new interval spans from the last passing flow to the overshooting one: with
			' Q_MIN 0, step 100 and overshoot at J=3 (flow 300) it becomes [200, 300] with a step
			' of 10 on the next pass.
			Q_MIN = Q_TRIAL - Q_STEP
			Q_MAX = Q_TRIAL
			' A negative lower bound is clamped to zero and the upper bound set to one step; if
			' the first trial point already overshot, the lower bound restarts from zero.
			If Q_MIN < 0 Then
				Q_MIN = 0
				Q_MAX = Q_STEP
			Else
				If J = 0 Then Q_MIN = 0
			End If
		Loop 
		
		'Final Velocity Check
		MIN_VEL = Calc_Velocity(MIN_FLOW, D_SEG_MAX, PB, P1 + PATM, TF, TB, ZF, ZB_LOC, 0)
		' Pipe velocities for the report: minimum at the largest segment diameter and inlet
		' pressure, maximum at the smallest diameter and pipe outlet pressure.
		MAX_VEL = Calc_Velocity(MIN_FLOW, D_SEG_MIN, PB, P2_I + PATM, TF, TB, ZF, ZB_LOC, 0)
		
		' The stack minimum uses the largest vent diameter at P2_I and the maximum uses the
		' smallest vent diameter at P2_O.
		VEL_STACK_MIN = Calc_Velocity(MIN_FLOW, D_VENT_MAX, PB, P2_I + PATM, TF, TB, ZF, ZB_LOC, 0)
		VEL_STACK_MAX = Calc_Velocity(MIN_FLOW, D_VENT_MIN, PB, P2_O + PATM, TF, TB, ZF, ZB_LOC, 0)
		
		Dim PIPE_CHOKED, STACK_CHOKED As Short
		PIPE_CHOKED = 0
		' The choke flags use >=, while the search rejected only velocities strictly above sonic
		' speed.
		If MAX_VEL >= SONIC_VEL_PIPE Then PIPE_CHOKED = 1
		STACK_CHOKED = 0
		If VEL_STACK_MAX >= SONIC_VEL_STACK Then STACK_CHOKED = 1
		
		'Calculate possible Reynolds number in pipe
		Dim RE_MIN, RE_MAX As Double
		' Sentinels for min and max Reynolds number over all pipe segments, each taken at the
		' found minimum flow.
		RE_MIN = 10 ^ 16
		RE_MAX = 0
		
		' ET sums the residence time length/velocity over segments, with velocity at the average
		' of inlet and pipe outlet pressures; segments with zero velocity add nothing.
		ET = 0
		For J = 0 To COMP_SEG.Items.Count() - 1
			D_COMP = FNCT_COMP.Get_Comp_D(COMP_SEG.Items(J).ToString())
			VEL = Calc_Velocity(MIN_FLOW, D_COMP, PB, Calc_Pave(P1 + PATM, P2_I + PATM), TF, TB, ZF, ZB_LOC, 0)
			L_COMP = FNCT_COMP.Get_Comp_L(COMP_SEG.Items(J).ToString())
			If Not VEL = 0 Then ET = ET + L_COMP / VEL
			RE_SEG = Calc_Re(SG1, MIN_FLOW, PB, MU1, D_COMP, TB)
			If RE_SEG < RE_MIN Then RE_MIN = RE_SEG
			If RE_SEG > RE_MAX Then RE_MAX = RE_SEG
		Next J 
		' Scaled up by the margin and down by displacement efficiency, so DISP_EFF must be
		' nonzero; for example 10 time units of residence with margin 2 and efficiency 0.5 gives
		' 40, and any result under 1 is raised to 1.
		ET = ET * MARGIN_VAL / DISP_EFF
		If ET < 1 Then ET = 1
		
		' Without vent components the stack velocities would rest on the sentinel diameters, so
		' they are reported as zero.
		If COMP_VENT.Items.Count() = 0 Then
			VEL_STACK_MIN = 0
			VEL_STACK_MAX = 0
		End If
		
		' D1, L1 and R2 go to Get_Comp_Values by reference, with code 97, before D1 and L1 are
		' used for the initial-content volume.
		Call FNCT_COMP.Get_Comp_Values(COMP_SEG, 97, D1, L1, R2, 0, 0, 0, 0)
		
		' Initial content volume is taken at stack outlet pressure; slug volume uses the largest
		' segment diameter, the slug length and the inlet pressure.
		VOL_INIT = Calc_Vol(D1, L1, P_STACK + PATM, TF, ZF, PB, TB, ZB_LOC)
		VOL_SLUG = Calc_Vol(D_SEG_MAX, SLUG_L, P1 + PATM, TF, ZF, PB, TB, ZB_LOC)
		UNIT_NAME = UNIT_LST_VOLUS.Text
		' Each reported value is divided by Calc_Fact for the unit picked in the matching list.
		FACT = Calc_Fact("VOLUS", UNIT_NAME, 0)
		REPORT_TXT = "  Volume Of Initial Content In The Pipe Segment = " & Format(VOL_INIT / FACT, ".0") & " " & UNIT_NAME & LINEFEED
		' Purge volume is purge time times minimum flow divided by 3600; for example ET 360 and
		' flow 1000 give 100 before unit conversion.
		REPORT_TXT = REPORT_TXT & "  Volume Of Purge Medium Used = " & Format((ET * MIN_FLOW / 3600) / FACT, ".0") & " " & UNIT_NAME & LINEFEED
		
		UNIT_NAME = UNIT_LST_QUS.Text
		FACT = Calc_Fact("QUS", UNIT_NAME, 0)
		REPORT_TXT = REPORT_TXT & "  Calculated Minimum Flow Rate = " & Format(MIN_FLOW / FACT, "0.000") & " " & UNIT_NAME & LINEFEED
		
		UNIT_NAME = UNIT_LST_VELUS.Text
		FACT = Calc_Fact("VELUS", UNIT_NAME, 0) 'Vel
		REPORT_TXT = REPORT_TXT & "  Estimated Stratification Velocity = " & Format(STRAT_VEL / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		REPORT_TXT = REPORT_TXT & "  Estimated Sonic Velocity For Pipe Section (Based On Purge Medium) = " & Format(SONIC_VEL_PIPE / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		REPORT_TXT = REPORT_TXT & "  Estimated Sonic Velocity For Stack Section (Based On Initial Contents) = " & Format(SONIC_VEL_STACK / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		REPORT_TXT = REPORT_TXT & "  Calculated Minimum Pipe Velocity = " & Format(MIN_VEL / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		REPORT_TXT = REPORT_TXT & "  Calculated Maximum Pipe Velocity = " & Format(MAX_VEL / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		If PIPE_CHOKED Then REPORT_TXT = REPORT_TXT & "*** Pipe Flow Is Choked - Velocity Limited To Sonic Velocity" & LINEFEED
		REPORT_TXT = REPORT_TXT & "  Minimum Pipe Reynolds Number = " & Format(RE_MIN, "0") & LINEFEED
		REPORT_TXT = REPORT_TXT & "  Maximum Pipe Reynolds Number = " & Format(RE_MAX, "0") & LINEFEED
		' Flame speed is shown in the velocity unit, reusing the velocity factor still held in
		' FACT.
		REPORT_TXT = REPORT_TXT & "  Estimated Flame Speed = " & Format(FLAME_SPEED / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		REPORT_TXT = REPORT_TXT & "  Minimum Stack Velocity = " & Format(VEL_STACK_MIN / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		REPORT_TXT = REPORT_TXT & "  Maximum Stack Velocity = " & Format(VEL_STACK_MAX / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		If STACK_CHOKED Then REPORT_TXT = REPORT_TXT & "*** Stack Flow Is Choked - Velocity Limited To Sonic Velocity" & LINEFEED
		
		UNIT_NAME = UNIT_LST_PUS.Text
		FACT = Calc_Fact("PUS", UNIT_NAME, 0) 'Pres
		REPORT_TXT = REPORT_TXT & "  Vent Outlet Pressure = " & Format(P_STACK / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		REPORT_TXT = REPORT_TXT & LINEFEED
		
		UNIT_NAME = UNIT_LST_TIMEUS.Text
		FACT = Calc_Fact("TIMESUS", UNIT_NAME, 0) 'time
		REPORT_TXT = REPORT_TXT & "  Minimum Purge Time = " & Format(ET / FACT, "0.00") & " " & UNIT_NAME & LINEFEED
		
		' The slug line is added only when a slug length was given.
		If SLUG_L <> 0 Then
			UNIT_NAME = UNIT_LST_VOLUS.Text
			FACT = Calc_Fact("VOLUS", UNIT_NAME, 0)
			REPORT_TXT = REPORT_TXT & "  Required Inert Slug Volume = " & Format(VOL_SLUG / FACT, ".0") & " " & UNIT_NAME
		End If
		DAT_CALC.Text = REPORT_TXT
		
		' Choke codes replace 0 or 2; when both apply, the stack code -5 wins because it is set
		' last.
		If PIPE_CHOKED Then Calc_Purge_Bean_Set_Pressure = -4
		If STACK_CHOKED Then Calc_Purge_Bean_Set_Pressure = -5
		
CALC_EXIT:
		' Clears the wait state set at entry on every path through the function.
		Call FNCT_APP.Set_App_Wait(0)
	End Function
	
	''' <summary>
	''' Picking time mode enables the time input and disables the excess-volume input; focus moves
	''' only while the form is visible.
	''' </summary>
	Private Sub OPT_TIME_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_TIME.CheckedChanged
		If eventSender.Checked Then
			DAT_TIME.Enabled = True
			DAT_VOLEX.Enabled = False
			Call Clear_Form()
			If Me.Visible Then DAT_TIME.Focus()
			Call Clear_Form()
		End If
	End Sub
	
	''' <summary>
	''' Enter in any of these controls runs the calculation; Form_Key_Press_Clear returns 13 for
	''' that key.
	''' </summary>
	Private Sub OPT_TIME_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_TIME.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub OPT_VOLEX_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_VOLEX.CheckedChanged
		If eventSender.Checked Then
			DAT_VOLEX.Enabled = True
			DAT_TIME.Enabled = False
			Call Clear_Form()
			If Me.Visible Then DAT_VOLEX.Focus()
			Call Clear_Form()
		End If
	End Sub
	
	Private Sub OPT_VOLEX_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_VOLEX.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	''' <summary>
	''' Mirrors the chosen unit into the UNITS_VEFF label before clearing results.
	''' </summary>
	Private Sub UNIT_LST_EUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_EUS.SelectedIndexChanged
		UNITS_VEFF.Text = UNIT_LST_EUS.Text
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_EUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_LUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_LUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
		' Keeps the supply-pressure unit label in step with the pressure unit list.
		UNITS_SUPP.Text = UNIT_LST_PUS.Text
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_TIMEUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TIMEUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_TIMEUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TIMEUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_VELUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged
		' Keeps the velocity unit label in step with the velocity unit list.
		UNITS_VEL.Text = UNIT_LST_VELUS.Text
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_VELUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_VOLUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VOLUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_VOLUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub
	
	''' <summary>
	''' Loads a saved case from DATAFILE field by field in a fixed order, so this order must match
	''' the file layout exactly. Under On Error Resume Next a failed read leaves that field
	''' unchanged and loading continues.
	''' </summary>
	Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
		
		
		Dim NCOMPS As Short
		Dim RTEMP As Single
		
		Dim FH, I As Short
		Dim temp, TITLE, s As String
		TITLE = ""
		s = ""
		On Error Resume Next
		' Marks results stale until a new calculation runs.
		CALC_OK = False
		FH = FreeFile
		FileOpen(FH, DATAFILE, OpenMode.Input)
		'TYPE OF CALC
		Input(FH, TITLE)
		
		' Skips the rest of the title line so the numeric fields start on the next line.
		TITLE = LineInput(FH) 'need to get past return
		
		Input(FH, RTEMP)
		
		DAT_NUM.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_Z.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_T.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_POUT.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_PSUP.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_VEL.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_EPIPE.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_VOLEX.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_TIME.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_VSF.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_DEFF.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_SLUG.Text = Format(RTEMP, "0.##########")
		Input(FH, RTEMP)
		DAT_EVENT.Text = Format(RTEMP, "0.##########")
		
		Input(FH, temp)
		Call Set_List(UNIT_LST_TUS, temp)
		Input(FH, temp)
		Call Set_List(UNIT_LST_PUS, temp)
		Input(FH, temp)
		Call Set_List(UNIT_LST_EUS, temp)
		Input(FH, temp)
		Call Set_List(UNIT_LST_LUS, temp)
		Input(FH, temp)
		Call Set_List(UNIT_LST_VOLUS, temp)
		Input(FH, temp)
		Call Set_List(UNIT_LST_QUS, temp)
		Input(FH, temp)
		Call Set_List(UNIT_LST_VELUS, temp)
		Input(FH, temp)
		Call Set_List(UNIT_LST_TIMEUS, temp)
		' This unit is held in s and only applied to UNIT_LST_ZUS after the file is closed.
		Input(FH, s)
		Input(FH, I)
		Call Set_List_Itemdata(LST_EQ, I)
		Input(FH, temp)
		Call Set_List(LST_METHOD, temp)
		Input(FH, RTEMP)
		CK_ATMOP.CheckState = CType(RTEMP, System.Windows.Forms.CheckState)
		Input(FH, I)
		' Stored codes 0-2 pick the initial contents, 3-5 the purge medium and 7-8 the mode; any
		' other value leaves the current choice unchanged.
		Select Case I
			Case 0
				OPT_AIRI.Checked = True
			Case 1
				OPT_GASI.Checked = True
			Case 2
				OPT_NI.Checked = True
		End Select
		Input(FH, I)
		Select Case I
			Case 3
				OPT_AIRP.Checked = True
			Case 4
				OPT_GASP.Checked = True
			Case 5
				OPT_NP.Checked = True
		End Select
		Input(FH, I)
		Select Case I
			Case 7
				OPT_VOLEX.Checked = True
			Case 8
				OPT_TIME.Checked = True
		End Select
		'DELETE EXISTING SEGMENT COMPOENTS
		COMP_SEG.Items.Clear()
		' Reads NCOMPS+1 lines and drops empty ones, so an empty line does not become a component;
		' a negative count reads nothing.
		Input(FH, NCOMPS)
		If NCOMPS >= 0 Then
			Dim tempVar As Short = NCOMPS
			For I = 0 To tempVar
				temp = LineInput(FH)
				If temp <> "" Then
					COMP_SEG.Items.Add(temp)
				End If
			Next I
		End If
		'DELETE EXISTING VENT COMPOENTS
		COMP_VENT.Items.Clear()
		Input(FH, NCOMPS)
		If NCOMPS >= 0 Then
			Dim tempVar2 As Short = NCOMPS
			For I = 0 To tempVar2
				temp = LineInput(FH)
				If temp <> "" Then
					COMP_VENT.Items.Add(temp)
				End If
			Next I
		End If
		
		' Case files newer than version 60 are read with flag 1, older ones with 0.
		If verno > 60 Then
			Call Read_GP_GC60(FH, GP, 1)
		Else
			Call Read_GP_GC60(FH, GP, 0)
		End If
		
		' Applies the atmospheric pressure method just read into GP.
		Call Set_Patm(GP.PATM_METHOD)
		
		' Report header strings and notes follow the general parameters in the file.
		LOCAL_TITLE = LineInput(FH)
		LOCAL_PROJECT = LineInput(FH)
		LOCAL_PREPARED = LineInput(FH)
		LOCAL_REVIEWED = LineInput(FH)
		LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(FH)
		
		FileClose(FH)
		On Error GoTo 0
		
		' The check-state handler is called directly so that controls depending on CK_ATMOP match
		' the loaded value.
		Call CK_ATMOP_CheckStateChanged(CK_ATMOP, New System.EventArgs())
		Call Set_List(UNIT_LST_ZUS, s)
		Call Clear_Form()
	End Sub
	
	''' <summary>
	''' Puts the cursor on the method list when the form first appears.
	''' </summary>
	Private Sub CalcPipePurge_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		LST_METHOD.Focus()
	End Sub
End Class
