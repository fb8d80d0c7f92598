Option Strict Off
Option Explicit On
Partial Friend Class CalcPipePurge
	Inherits System.Windows.Forms.Form
	
	Function Calc_Purge_Bean_OLD(ByRef STYLE As Short, ByRef EQ As Short, ByRef D1 As Single, ByRef L1 As Single, ByRef E1 As Single, ByRef R1 As Single, ByRef TF As Single, ByRef Z1 As Single, ByRef D2 As Single, ByRef L2 As Single, ByRef E2 As Single, ByRef R2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG1 As Single, ByRef MU1 As Single, ByRef CPCV1 As Single, ByRef SG2 As Single, ByRef MU2 As Single, ByRef CPCV2 As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PO As Single, ByRef VI As Double, ByRef VF As Double, ByRef ET As Single, ByRef IGNORED As Short, ByRef STACKS As Short, ByRef DISP_EFF As Single, ByRef MARGIN_VAL As Single, ByRef SLUG_L As Single, ByRef VEL_FACT As Single, ByRef VEL_MIN As Single) As Short
		
		Dim STATUS As Short
		Dim J As Double
		Dim Volume, Q, QI As Double
		Dim VEL, P_STEP, PIN, POUT, PIN_OLD, DP, VEL_PIPE As Single
		Dim SONIC, V_WORK, L, FS, V_STRAT_PIPE As Single
		Dim D_MAX, D, D_COMP, D_SLUG As Single
		Dim UNIT_TEXT As String
		Dim IWORK As Short
		Dim i_TEMP As Short
		Dim cnt As Short
		Dim SONIC_LIMIT As Short
		Dim VEL_BELOW As Single
		Dim VEL_COMP As Double
		Dim PRES_DOWN As Single
		Dim VI_PIPE, VF_PIPE As Single
		Dim VI_STACK, VF_STACK As Single
		Dim V_PURGE, V_CRIT, V_STRAT As Single
		Dim PIN_INIT, PIN_PREV As Single
		Dim SG_LOW, MU_LOW As Single
		Dim ZF_LOC As Single
		Dim ZB_LOC As Single
		Dim RE_MIN, RE_MAX As Double
		Dim RE_TEMP As Double
		Dim QF As Double
		Dim TEMP_FACT As Single
		Dim TEXT1 As String
		
		ZB_LOC = 1
		
		' A zero stack count becomes one and is written back to the caller, so the later division
		' QI / STACKS always has a nonzero divisor.
		If (STACKS = 0) Then
			STACKS = 1
		End If
		
		POUT = PO
		DP = POUT
		
		' Style 3 seeds the inlet pressure from VEL_MIN and forces VEL_FACT to 1, so the caller's
		' VEL_FACT is overwritten.
		Select Case STYLE
			Case 3
				PIN = VEL_MIN
				VEL_FACT = 1
				PIN_INIT = DP
			Case Else
				PIN = DP
				PIN_INIT = PIN
		End Select
		
		i_TEMP = 0
		IWORK = FNCT_GLOBAL.MAX_ITS * 5
		
		' D2 is replaced by the single-pipe diameter equivalent to STACKS parallel stacks, and the
		' caller sees the new value.
		D2 = FNCT_CALC.Equiv_Pipe_D(D2, STACKS, E1, E2, EQ)
		
		System.Diagnostics.Debug.WriteLine(Str(D1) & Str(L1))
		System.Diagnostics.Debug.WriteLine(Str(D2) & Str(L2))
		
		' The combined length must be in the smaller diameter. For example, with D1 = 12 and D2 =
		' 6, L1 is restated as an equivalent length at diameter 6 and D becomes 6.
		If (D1 > D2) Then
			L1 = FNCT_CALC.Equiv_Pipe_L(D2, D1, L1, EQ)
			D = D2
		Else
			D = D1
		End If
		
		L = L1 + L2
		System.Diagnostics.Debug.WriteLine(Str(D) & Str(L))
		Call FNCT_APP.Set_App_Wait(-1)
		
		' The lower of the two gases' sonic speeds is kept as the limit.
		SONIC = FNCT_SOS.Calc_Sonic_GPSA(CPCV1, TF, SG1)
		V_WORK = FNCT_SOS.Calc_Sonic_GPSA(CPCV2, TF, SG2)
		
		If (V_WORK < SONIC) Then
			SONIC = V_WORK
		End If
		
		V_WORK = 0
		' A flame speed is computed only when a gas's SG is neither of the two listed values;
		' otherwise V_WORK stays 0 and the report shows 0.
		If (SG1 <> 1#) And (SG1 <> 0.967F) Then
			V_WORK = Calc_Flame_Speed(PRP)
		Else
			If (SG2 <> 1#) And (SG2 <> 0.967F) Then
				V_WORK = Calc_Flame_Speed(PRP)
			End If
		End If
		
		' The lighter gas's SG and viscosity are used for every Reynolds number in the results.
		If (SG1 < SG2) Then
			SG_LOW = SG1
			MU_LOW = MU1
		Else
			SG_LOW = SG2
			MU_LOW = MU2
		End If
		
		ZF_LOC = 1
		ZB_LOC = 1
		V_STRAT_PIPE = 0
		For J = 0 To COMP_SEG.Items.Count - 1
			D_COMP = FNCT_COMP.Get_Comp_D(COMP_SEG.Items.Item(J).ToString)
			V_STRAT = Calc_Strat_Vel(2, D_COMP, SG1, MU1, SG2, MU2, PB, TB)
			If (V_STRAT > V_STRAT_PIPE) Then
				V_STRAT_PIPE = V_STRAT
			End If
		Next 
		
		' Target velocities are evaluated in the widest segment, D_MAX, because for a given flow
		' and pressure its velocity is the lowest in the run.
		D_MAX = 0
		For J = 0 To COMP_SEG.Items.Count - 1
			D_COMP = FNCT_COMP.Get_Comp_D(COMP_SEG.Items.Item(J).ToString)
			If (D_COMP > D_MAX) Then
				D_MAX = D_COMP
			End If
		Next 
		
		PIN_OLD = 0
		
		' This sets the fixed target velocity per style. Styles 1, 6 and 7 get theirs inside the
		' loop, because it depends on the pressure from the previous pass.
		Select Case STYLE
			Case 0
				V_PURGE = V_STRAT_PIPE
			Case 2
				V_PURGE = 44#
			Case 3
				PIN_OLD = PIN
				If FNCT_PIPECALC.Calc_Pipe(EQ, "Q", D1, L1, E1, R2, Q, PIN_OLD, DP, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF_LOC, 0, 0, 0, 0, 0, Nothing) <> 0 Then STATUS = -7
				V_PURGE = FNCT_CALC.Calc_Velocity(Q, D_MAX, PB, (PIN_OLD + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
			Case 4
				V_PURGE = VEL_MIN
			Case 5
				V_PURGE = 3.33
		End Select
		
		' Each pass recomputes the target at the last pressure found. Styles 1, 3, 6 and 7 repeat
		' the pass while that pressure still moves by more than P_TOL.
		Do 
			P_STEP = 100
			PIN_PREV = PIN
			Select Case STYLE
				Case 1, 6, 7
					Select Case STYLE
						Case 1
							RE_MIN = FNCT_PIPECALC.Calc_Re_Critical(D_MAX, R1)
						Case 6
							RE_MIN = 4000#
						Case 7
							' For a worked case, 3.7·D_MAX/R2 = 1000 gives FS = 12 and RE_MIN =
							' 10^3·1.4·12 = 16800. Any value below 4000 is raised to 4000.
							FS = 4 * FNCT_CALC.Log10(3.7 * D_MAX / R2)
							RE_MIN = ((10 ^ (FS / 4)) * 1.4 * FS)
							If (RE_MIN < 4000#) Then
								RE_MIN = 4000#
							End If
					End Select
					
					' The flow that reaches RE_MIN at base conditions is turned into a velocity at
					' the gauge pressure of the previous pass plus PATM.
					Q = FNCT_PIPECALC.Calc_Re_Q(SG1, RE_MIN, PB, MU1, D_MAX, TB)
					V_PURGE = FNCT_CALC.Calc_Velocity(Q, D_MAX, PB, (PIN_PREV + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
				Case 3
					If FNCT_PIPECALC.Calc_Pipe(EQ, "Q", D1, L1, E1, R2, Q, PIN_PREV, DP, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF_LOC, 0, 0, 0, 0, 0, Nothing) <> 0 Then STATUS = -7
					V_PURGE = FNCT_CALC.Calc_Velocity(Q, D_MAX, PB, (PIN_PREV + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
			End Select
			
			System.Diagnostics.Debug.WriteLine("D" & Str(D) & Str(L) & Str(E1))
			
			cnt = 0
			V_CRIT = V_PURGE
			V_PURGE = V_PURGE * VEL_FACT
			
			Do 
				
				' Each inner pass restarts its scan from PIN_OLD, which the previous pass may have
				' moved back by one step.
				PIN = PIN_OLD
				System.Diagnostics.Debug.WriteLine("c" & Str(cnt) & Str(PIN) & Str(P_STEP))
				cnt = cnt + 1
				
				VEL_BELOW = 0
				i_TEMP = 0
				' The scan tries up to 101 inlet pressures spaced P_STEP apart, with the outlet
				' fixed at POUT. On an overshoot it backs up one step and cuts the step by ten.
				' For example, from 0 with a step of 100, overshooting at 300 restarts the scan at
				' 200 with a step of 10.
				For J = 0 To 100
					PIN = PIN_OLD + (J * P_STEP)
					If FNCT_PIPECALC.Calc_Pipe(EQ, "Q", D, L, E1, R1, QI, PIN, POUT, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF_LOC, 0, VEL_PIPE, PRES_DOWN, 0, 0, Nothing) <> 0 Then
						STATUS = -1
					End If
					VEL_COMP = FNCT_CALC.Calc_Velocity(QI, D_MAX, PB, (PIN + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
					System.Diagnostics.Debug.WriteLine("q" & Str((QI / (PIN + PATM))) & Str(PIN))
					Select Case STYLE
						' Style 3 accepts the first point, so PIN stays at PIN_OLD and only the
						' flow is taken from it.
						Case 3
							i_TEMP = 1
							Exit For
						Case Else
							If (Math.Abs(VEL_COMP - V_PURGE) < FNCT_GLOBAL.VEL_TOL) Then
								i_TEMP = 1
								Exit For
							Else
								If (VEL_COMP > V_PURGE) Then
									PIN_OLD = PIN - P_STEP
									P_STEP = P_STEP / 10
									i_TEMP = -1
									Exit For
								Else
									' VEL_BELOW only records the last velocity that fell below
									' the target.
									VEL_BELOW = VEL_COMP
								End If
							End If
					End Select
				Next J
				
				System.Diagnostics.Debug.WriteLine(Str(i_TEMP))
				
				' Outcome 0 sets status -3 and jumps past the report. Outcome 1 may restart the
				' outer loop through L176 when the pressure has changed. Outcome -1 refines the
				' step, for at most 10 inner passes in all.
				Select Case i_TEMP
					Case 0
						STATUS = -3
						GoTo L222
					Case 1
						Select Case STYLE
							Case 1, 6, 7
								If (Math.Abs(PIN_PREV - PIN) > FNCT_GLOBAL.P_TOL) Then GoTo L176
							Case 3
								If (Math.Abs(PIN_PREV - PIN) > FNCT_GLOBAL.P_TOL) Then GoTo L176
						End Select
					Case -1
						If (cnt < 10) Then Continue Do
				End Select
				Exit Do
			Loop 
			Exit Do
L176:
		Loop 
		
		' The minima start high and the maxima start at zero, so the first segment sets both.
		VF_PIPE = 0
		VI_PIPE = 9999999
		RE_MIN = 1.0E+16
		RE_MAX = 0
		ET = 0
		
		' For each segment, the lowest velocity is taken at the inlet pressure and the highest at
		' the discharge pressure DP. Travel time is length over velocity at the average pressure,
		' summed into ET, and segments with zero velocity are skipped.
		For J = 0 To COMP_SEG.Items.Count - 1
			D = FNCT_COMP.Get_Comp_D(COMP_SEG.Items.Item(J).ToString)
			
			VEL = FNCT_CALC.Calc_Velocity(QI, D, PB, (PIN + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
			
			If (VEL < VI_PIPE) Then VI_PIPE = VEL
			
			VEL = FNCT_CALC.Calc_Velocity(QI, D, PB, (DP + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
			If (VEL > VF_PIPE) Then VF_PIPE = VEL
			
			VEL = FNCT_CALC.Calc_Velocity(QI, D, PB, FNCT_CALC.Calc_Pave(PIN + PATM, DP + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
			
			L = FNCT_COMP.Get_Comp_L(COMP_SEG.Items.Item(J).ToString)
			If (VEL <> 0) Then ET = ET + L / VEL
			
			RE_TEMP = FNCT_PIPECALC.Calc_Re(SG_LOW, QI, PB, MU_LOW, D, TB)
			If (RE_TEMP < RE_MIN) Then RE_MIN = RE_TEMP
			If (RE_TEMP > RE_MAX) Then RE_MAX = RE_TEMP
		Next 
		If (VF_PIPE > SONIC) Then
			VF_PIPE = SONIC
			SONIC_LIMIT = 1
		End If
		
		' Each stack carries QI / STACKS, but its Reynolds number is taken at the full QI. With no
		' vent entries both stack velocities are reported as 0.
		If (COMP_VENT.Items.Count <> 0) Then
			
			VI_STACK = 9999999
			VF_STACK = 0
			For J = 0 To COMP_VENT.Items.Count - 1
				
				D = FNCT_COMP.Get_Comp_D(COMP_VENT.Items.Item(J).ToString)
				VEL = FNCT_CALC.Calc_Velocity((QI / STACKS), D, PB, (DP + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
				If (VEL < VI_STACK) Then VI_STACK = VEL
				VEL = FNCT_CALC.Calc_Velocity((QI / STACKS), D, PB, (POUT + PATM), TF, TB, ZF_LOC, ZB_LOC, 0)
				If (VEL > VF_STACK) Then VF_STACK = VEL
				
				RE_TEMP = FNCT_PIPECALC.Calc_Re(SG_LOW, QI, PB, MU_LOW, D, TB)
				If (RE_TEMP < RE_MIN) Then RE_MIN = RE_TEMP
				If (RE_TEMP > RE_MAX) Then RE_MAX = RE_TEMP
				
			Next 
		Else
			VI_STACK = 0
			VF_STACK = 0
		End If
		If (VF_STACK > SONIC) Then
			VF_STACK = SONIC
			SONIC_LIMIT = SONIC_LIMIT + 2
		End If
		
		FNCT_COMP.Get_Comp_Values(COMP_SEG, 97, D1, L1, R2, 0, 0, 0, 0)
		
		' The initial-content volume uses D1 and L1 as Get_Comp_Values leaves them, at the outlet
		' pressure.
		Volume = FNCT_CALC.Calc_Vol(D1, L1, ((POUT + PATM)), TF, ZF_LOC, PB, TB, ZB_LOC)
		' For example, ET = 120 with MARGIN_VAL = 1.5 and DISP_EFF = 0.75 gives 240. Results under
		' 1 are raised to 1.
		ET = ET * MARGIN_VAL / DISP_EFF
		If (ET < 1) Then ET = 1
		D_SLUG = 0
		For J = 0 To COMP_SEG.Items.Count - 1
			D1 = FNCT_COMP.Get_Comp_D(COMP_SEG.Items.Item(J).ToString)
			If (D1 > D_SLUG) Then D_SLUG = D1
		Next 
		' The slug volume is a length SLUG_L of the widest segment at the inlet pressure.
		QF = FNCT_CALC.Calc_Vol(D_SLUG, SLUG_L, ((PIN + PATM)), TF, ZF_LOC, PB, TB, ZB_LOC)
		
		UNIT_TEXT = UNIT_LST_VOLUS.Text
		' Every block divides the internal value by the factor that Calc_Fact returns for the unit
		' chosen in its combo box.
		TEMP_FACT = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_TEXT, 0)
		TEXT1 = "  Volume Of Initial Content In The Pipe Segment = " & Format((Volume / TEMP_FACT), ".0") & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		TEXT1 = TEXT1 & "  Volume Of Purge Medium Used = " & Format(((ET * QI) / 3600 / TEMP_FACT), ".0") & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		
		UNIT_TEXT = UNIT_LST_QUS.Text
		TEMP_FACT = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_TEXT, 0)
		' Styles 3 and 4 report the flow as calculated, because it follows from an input pressure
		' or velocity; the other styles report it as a required minimum.
		If STYLE = 3 Or STYLE = 4 Then
			TEXT1 = TEXT1 & "  Calculated Flow Rate = " & Format((QI / TEMP_FACT), ("0.000")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		Else
			TEXT1 = TEXT1 & "  Required Minimum Flow Rate = " & Format((QI / TEMP_FACT), ("0.000")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		End If
		
		UNIT_TEXT = UNIT_LST_VELUS.Text
		TEMP_FACT = FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_TEXT, 0)
		Select Case STYLE
			Case 1, 7
				TEXT1 = TEXT1 & "  Minimum Velocity For Critical Reynolds Number = " & Format((V_CRIT / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
			Case 2
				TEXT1 = TEXT1 & "  Minimum Allowed Velocity = " & Format((V_CRIT / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
			Case 4
				TEXT1 = TEXT1 & "  Desired Minimum Velocity = " & Format((V_CRIT / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		End Select
		
		TEXT1 = TEXT1 & FNCT_PRINT.LINEFEED & "  Estimated Stratification Velocity = " & Format((V_STRAT_PIPE / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		TEXT1 = TEXT1 & "  Estimated Sonic Velocity = " & Format((SONIC / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		
		TEXT1 = TEXT1 & "  Minimum Pipe Velocity = " & Format((VI_PIPE / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		TEXT1 = TEXT1 & "  Maximum Pipe Velocity = " & Format((VF_PIPE / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		Select Case SONIC_LIMIT
			Case 1, 3
				TEXT1 = TEXT1 & ("*** Pipe Velocity Limited To Sonic Velocity") & FNCT_PRINT.LINEFEED
		End Select
		TEXT1 = TEXT1 & FNCT_PRINT.LINEFEED
		
		TEXT1 = TEXT1 & "  Minimum Reynolds Number = " & Format(RE_MIN, "0") & FNCT_PRINT.LINEFEED
		TEXT1 = TEXT1 & "  Maximum Reynolds Number = " & Format(RE_MAX, "0") & FNCT_PRINT.LINEFEED
		TEXT1 = TEXT1 & FNCT_PRINT.LINEFEED
		
		TEXT1 = TEXT1 & "  Estimated Flame Speed = " & Format((V_WORK / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		TEXT1 = TEXT1 & "  Minimum Stack Velocity = " & Format((VI_STACK / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		TEXT1 = TEXT1 & "  Maximum Stack Velocity = " & Format((VF_STACK / TEMP_FACT), ("0.0")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		
		If (SONIC_LIMIT > 1) Then TEXT1 = TEXT1 & ("*** Stack Velocity Limited To Sonic Velocity") & FNCT_PRINT.LINEFEED
		
		UNIT_TEXT = UNIT_LST_PUS.Text
		TEMP_FACT = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_TEXT, 0)
		TEXT1 = TEXT1 & FNCT_PRINT.LINEFEED & "  Vent Outlet Pressure = " & Format((PRES_DOWN / TEMP_FACT), ("0.00")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED
		TEXT1 = TEXT1 & FNCT_PRINT.LINEFEED
		
		UNIT_TEXT = UNIT_LST_PUS.Text
		TEMP_FACT = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_TEXT, 0)
		' The reported supply pressure is floored at 1. Style 3 omits this line because its
		' pressure was an input.
		If PIN < 1 Then
			PIN = 1
		End If
		If STYLE <> 3 Then
			TEXT1 = TEXT1 & "  Minimum Pipe Purge Supply Pressure = " & Format((PIN / TEMP_FACT), ("0.00")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		End If
		
		UNIT_TEXT = UNIT_LST_TIMEUS.Text
		TEMP_FACT = FNCT_CALCFACT.Calc_Fact("TIMESUS", UNIT_TEXT, 0)
		
		TEXT1 = TEXT1 & "  Minimum Purge Time = " & Format((ET / TEMP_FACT), ("0.00")) & " " & UNIT_TEXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		
		' A Single tested as a condition is true when nonzero, so the slug line appears only when
		' SLUG_L is set.
		If (SLUG_L) Then
			UNIT_TEXT = UNIT_LST_VOLUS.Text
			TEMP_FACT = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_TEXT, 0)
			TEXT1 = TEXT1 & "  Required Inert Slug Volume = " & Format((QF / TEMP_FACT), (".0")) & " " & UNIT_TEXT
		End If
		
		
		DAT_CALC.Text = TEXT1
		
		Select Case SONIC_LIMIT
			Case 1
				STATUS = -4
			Case 2
				STATUS = -5
			Case 3
				STATUS = -6
		End Select
' The -3 failure also lands here, so the wait state set before the sonic calculation is always
' cleared.
L222: 
		Call FNCT_APP.Set_App_Wait(0)
		Calc_Purge_Bean_OLD = STATUS
	End Function
End Class
