Partial Friend Class CalcPipePurge
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Searches for the supply pressure at which the flow gives the target velocity in the
	''' largest segment. It then derives velocity ranges, purge time and volumes and writes the
	''' report to DAT_CALC. Because every argument is ByRef, callers see the changes made to
	''' STACKS, D1, D2, L1, R2, VEL_FACT and ET.
	''' </summary>
	Function Calc_Purge_Bean_Vel(ByRef STYLE As Short, ByRef EQ As Short, ByRef D1 As Single, ByRef L1 As Single, ByRef E1 As Single, ByRef R1 As Single, ByRef TF As Single, ByRef Z1 As Single, ByRef D2 As Single, ByRef L2 As Single, ByRef E2 As Single, ByRef R2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG1 As Single, ByRef MU1 As Single, ByRef CPCV1 As Single, ByRef SG2 As Single, ByRef MU2 As Single, ByRef CPCV2 As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PO As Single, ByRef VI As Double, ByRef VF As Double, ByRef ET As Single, ByRef IGNORED As Short, ByRef STACKS As Short, ByRef DISP_EFF As Single, ByRef MARGIN_VAL As Single, ByRef SLUG_L As Single, ByRef VEL_FACT As Single, ByRef VEL_MIN As Single) As Short
		Dim Q_FLOW As Double
		Dim STRAT_V As Single
		Dim SONIC_LIM As Short
		Dim VEL_TARGET As Single
		Dim VEL_REQ As Single
		Dim VEL_PIPE As Single
		Dim P_OUT As Single
		Dim ERR_CODE As Short
		Dim ZF As Single
		Dim P_VENT_OUT As Single
		Dim P_START As Single
		Dim P_PURGE As Single
		Dim IDX As Double
		Dim ZB As Single
		Dim FLAME_V As Single
		Dim DIA As Single
		Dim VEL As Single
		Dim VEL_PIPE_MIN As Single
		Dim VEL_PIPE_MAX As Single
		Dim VEL_STACK_MIN As Single
		Dim VEL_STACK_MAX As Single
		Dim P_SET As Single
		Dim ITER As Short
		Dim VOL_INIT As Double
		Dim VOL_SLUG As Double
		Dim RESULT_TXT As String
		Dim UNIT_TXT As String
		Dim FACT As Single
		Dim VEL_STRAT As Single
		Dim FOUND As Short
		Dim VEL_SONIC As Single
		Dim L_PIPE As Single
		Dim D_MAX As Single
		Dim MAX_LOOP As Short
		Dim D_MAX_SEG As Single
		Dim D_SEG As Single
		Dim P_LO As Single
		Dim P_STEP As Single
		Dim VEL_CALC As Double
		Dim PIPE_ERR As Short

		ZB = 1
		' Zero stacks would make Q_FLOW / STACKS divide by zero further down, so one stack is
		' assumed, and the caller's variable changes too.
		If STACKS = 0 Then STACKS = 1
		P_VENT_OUT = PO
		P_START = P_VENT_OUT

		Select Case STYLE
			Case 3
				P_PURGE = VEL_MIN
				VEL_FACT = 1
				P_SET = P_START
			Case Else
				P_PURGE = P_START
				P_SET = P_PURGE
		End Select

		FOUND = 0
		MAX_LOOP = FNCT_GLOBAL.MAX_ITS * 5

		' The stacks are merged into one equivalent diameter. When the main pipe is wider, its
		' length is restated at that diameter, so the whole run is treated as a single pipe of
		' DIA and length L1 + L2.
		D2 = FNCT_CALC.Equiv_Pipe_D(D2, STACKS, E1, E2, EQ)
		If D1 > D2 Then
			L1 = FNCT_CALC.Equiv_Pipe_L(D2, D1, L1, EQ)
			DIA = D2
		Else
			DIA = D1
		End If
		L_PIPE = L1 + L2

		' The busy state set here is cleared at CALC_EXIT, which both the normal path and the
		' error GoTo pass through.
		FNCT_APP.Set_App_Wait(-1)

		' The lower of the two gases' sonic velocities is kept; FLAME_V is only a temporary
		' here.
		VEL_SONIC = FNCT_SOS.Calc_Sonic_GPSA(CPCV1, TF, SG1)
		FLAME_V = FNCT_SOS.Calc_Sonic_GPSA(CPCV2, TF, SG2)
		If FLAME_V < VEL_SONIC Then VEL_SONIC = FLAME_V

		FLAME_V = 0
		' Flame speed is computed only when at least one specific gravity is neither 1 nor
		' 0.967; otherwise it is reported as 0.
		If SG1 <> 1 And SG1 <> 0.967F Then
			FLAME_V = Calc_Flame_Speed(PRP)
		ElseIf SG2 <> 1 And SG2 <> 0.967F Then
			FLAME_V = Calc_Flame_Speed(PRP)
		End If

		ZF = 1
		ZB = 1

		' Keeps the highest stratification velocity found over all segments for the report.
		VEL_STRAT = 0
		For IDX = 0 To COMP_SEG.Items.Count - 1
			D_SEG = FNCT_COMP.Get_Comp_D(COMP_SEG.Items(IDX).ToString())
			STRAT_V = Calc_Strat_Vel(2, D_SEG, SG1, MU1, SG2, MU2, PB, TB)
			If STRAT_V > VEL_STRAT Then VEL_STRAT = STRAT_V
		Next

		' The largest diameter has the lowest velocity for a given flow, so the search below
		' measures the target there.
		D_MAX_SEG = 0
		For IDX = 0 To COMP_SEG.Items.Count - 1
			D_SEG = FNCT_COMP.Get_Comp_D(COMP_SEG.Items(IDX).ToString())
			If D_SEG > D_MAX_SEG Then D_MAX_SEG = D_SEG
		Next

		' Style 0 takes VEL_STRAT, the highest stratification velocity over the segments;
		' styles not listed leave VEL_TARGET at 0.
		Select Case STYLE
			Case 0
				VEL_TARGET = VEL_STRAT
			Case 2
				VEL_TARGET = 44
			Case 4
				VEL_TARGET = VEL_MIN
			Case 5
				VEL_TARGET = 3.33
		End Select
		VEL_REQ = VEL_TARGET

		' Each pass scans 11 gauge pressures from P_LO in steps of P_STEP. On the first
		' overshoot it backs up one step and divides the step by ten, e.g. an overshoot at 300
		' makes the next pass scan 200 to 300 in steps of 10. FOUND is never reset, so the -3
		' exit can only come from the first pass, when no pressure from 0 to 1000 reaches the
		' target.
		P_STEP = 100
		P_LO = 0
		Do
			ITER = ITER + 1
			For IDX = 0 To 10
				P_PURGE = P_LO + IDX * P_STEP
				' In "Q" mode Calc_Pipe returns the flow for this supply pressure; a pipe
				' error sets ERR_CODE to -1 but does not stop the search.
				PIPE_ERR = FNCT_PIPECALC.Calc_Pipe(EQ, "Q", DIA, L_PIPE, E1, R1, Q_FLOW, P_PURGE, P_VENT_OUT, Z1, Z1, PB, TB, TF, SG1, MU1, CPCV1, PATM, PATM, ZF, 0, VEL_PIPE, P_OUT, 0, 0, Nothing)
				If PIPE_ERR <> 0 Then ERR_CODE = -1
				' Adding PATM turns the gauge pressure into an absolute one for the density
				' correction.
				VEL_CALC = FNCT_CALC.Calc_Velocity(Q_FLOW, D_MAX_SEG, PB, P_PURGE + PATM, TF, TB, ZF, ZB, 0)
				If Math.Abs(VEL_CALC - VEL_TARGET) < 0.01 Then
					FOUND = 1
					Exit For
				End If
				If VEL_CALC > VEL_TARGET Then
					P_LO = P_PURGE - P_STEP
					P_STEP = P_STEP / 10
					FOUND = -1
					Exit For
				End If
			Next
			Select Case FOUND
				Case 0
					ERR_CODE = -3
					GoTo CALC_EXIT
				Case 1
					Exit Do
				Case -1
					' After ten passes the loop exits with the overshooting pressure and its
					' flow from the last pass.
					If ITER < 10 Then Continue Do
			End Select
			Exit Do
		Loop

		VEL_PIPE_MAX = 0
		' The large starting value lets the first velocity become the minimum; with no
		' segments it is reported unchanged.
		VEL_PIPE_MIN = 9999999
		ET = 0
		For IDX = 0 To COMP_SEG.Items.Count - 1
			DIA = FNCT_COMP.Get_Comp_D(COMP_SEG.Items(IDX).ToString())
			VEL = FNCT_CALC.Calc_Velocity(Q_FLOW, DIA, PB, P_PURGE + PATM, TF, TB, ZF, ZB, 0)
			If VEL < VEL_PIPE_MIN Then VEL_PIPE_MIN = VEL
			VEL = FNCT_CALC.Calc_Velocity(Q_FLOW, DIA, PB, P_START + PATM, TF, TB, ZF, ZB, 0)
			If VEL > VEL_PIPE_MAX Then VEL_PIPE_MAX = VEL
			' Travel time through each segment uses the velocity at the average of the purge
			' and start absolute pressures; zero velocities are skipped to avoid dividing by
			' zero.
			VEL = FNCT_CALC.Calc_Velocity(Q_FLOW, DIA, PB, FNCT_CALC.Calc_Pave(P_PURGE + PATM, P_START + PATM), TF, TB, ZF, ZB, 0)
			L_PIPE = FNCT_COMP.Get_Comp_L(COMP_SEG.Items(IDX).ToString())
			If VEL <> 0 Then ET = ET + L_PIPE / VEL
		Next

		If VEL_PIPE_MAX > VEL_SONIC Then
			VEL_PIPE_MAX = VEL_SONIC
			SONIC_LIM = 1
		End If

		' Flow is split evenly over the stacks; with no vent items both stack velocities are
		' reported as 0.
		If COMP_VENT.Items.Count <> 0 Then
			VEL_STACK_MIN = 9999999
			VEL_STACK_MAX = 0
			For IDX = 0 To COMP_VENT.Items.Count - 1
				DIA = FNCT_COMP.Get_Comp_D(COMP_VENT.Items(IDX).ToString())
				VEL = FNCT_CALC.Calc_Velocity(Q_FLOW / STACKS, DIA, PB, P_START + PATM, TF, TB, ZF, ZB, 0)
				If VEL < VEL_STACK_MIN Then VEL_STACK_MIN = VEL
				VEL = FNCT_CALC.Calc_Velocity(Q_FLOW / STACKS, DIA, PB, P_VENT_OUT + PATM, TF, TB, ZF, ZB, 0)
				If VEL > VEL_STACK_MAX Then VEL_STACK_MAX = VEL
			Next
		Else
			VEL_STACK_MIN = 0
			VEL_STACK_MAX = 0
		End If
		If VEL_STACK_MAX > VEL_SONIC Then
			VEL_STACK_MAX = VEL_SONIC
			SONIC_LIM = SONIC_LIM + 2
		End If

		' Overwrites D1, L1 and R2 from the segment list, then takes the initial gas volume at
		' the vent outlet absolute pressure.
		FNCT_COMP.Get_Comp_Values(COMP_SEG, 97, D1, L1, R2, 0, 0, 0, 0)
		VOL_INIT = FNCT_CALC.Calc_Vol(D1, L1, P_VENT_OUT + PATM, TF, ZF, PB, TB, ZB)

		' The margin lengthens the time and the displacement efficiency shortens its effect,
		' e.g. 120 × 1.5 / 0.75 = 240. The result is floored at 1, and DISP_EFF must be
		' nonzero.
		ET = ET * MARGIN_VAL / DISP_EFF
		If ET < 1 Then ET = 1

		D_MAX = 0
		For IDX = 0 To COMP_SEG.Items.Count - 1
			D1 = FNCT_COMP.Get_Comp_D(COMP_SEG.Items(IDX).ToString())
			If D1 > D_MAX Then D_MAX = D1
		Next
		' The slug volume is SLUG_L of the widest segment at the purge absolute pressure.
		VOL_SLUG = FNCT_CALC.Calc_Vol(D_MAX, SLUG_L, P_PURGE + PATM, TF, ZF, PB, TB, ZB)

		UNIT_TXT = UNIT_LST_VOLUS.Text
		FACT = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_TXT, 0)
		RESULT_TXT = "  Volume Of Initial Content In The Pipe Segment = " & Format(VOL_INIT / FACT, ".0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		RESULT_TXT = RESULT_TXT & "  Volume Of Purge Medium Used = " & Format(ET * Q_FLOW / 3600 / FACT, ".0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED

		UNIT_TXT = UNIT_LST_QUS.Text
		FACT = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_TXT, 0)
		' Style 3 prints no flow rate, and style 4 labels it as calculated instead of
		' required.
		Select Case STYLE
			Case 3
			Case 4
				RESULT_TXT = RESULT_TXT & "  Calculated Flow Rate = " & Format(Q_FLOW / FACT, "0.000") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
			Case Else
				RESULT_TXT = RESULT_TXT & "  Required Minimum Flow Rate = " & Format(Q_FLOW / FACT, "0.000") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		End Select

		UNIT_TXT = UNIT_LST_VELUS.Text
		FACT = FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_TXT, 0)
		Select Case STYLE
			Case 1, 7
				RESULT_TXT = RESULT_TXT & "  Minimum Velocity For Critical Reynolds Number = " & Format(VEL_REQ / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
			Case 2
				RESULT_TXT = RESULT_TXT & "  Minimum Allowed Velocity = " & Format(VEL_REQ / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
			Case 4
				RESULT_TXT = RESULT_TXT & "  Desired Minimum Velocity = " & Format(VEL_REQ / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		End Select
		RESULT_TXT = RESULT_TXT & FNCT_PRINT.LINEFEED & "  Estimated Stratification Velocity = " & Format(VEL_STRAT / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		RESULT_TXT = RESULT_TXT & "  Estimated Sonic Velocity = " & Format(VEL_SONIC / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		RESULT_TXT = RESULT_TXT & "  Minimum Pipe Velocity = " & Format(VEL_PIPE_MIN / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		RESULT_TXT = RESULT_TXT & "  Maximum Pipe Velocity = " & Format(VEL_PIPE_MAX / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		Select Case SONIC_LIM
			Case 1, 3
				RESULT_TXT = RESULT_TXT & "*** Pipe Velocity Limited To Sonic Velocity" & FNCT_PRINT.LINEFEED
		End Select
		RESULT_TXT = RESULT_TXT & FNCT_PRINT.LINEFEED
		RESULT_TXT = RESULT_TXT & "  Estimated Flame Speed = " & Format(FLAME_V / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		RESULT_TXT = RESULT_TXT & "  Minimum Stack Velocity = " & Format(VEL_STACK_MIN / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		RESULT_TXT = RESULT_TXT & "  Maximum Stack Velocity = " & Format(VEL_STACK_MAX / FACT, "0.0") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		If SONIC_LIM > 1 Then RESULT_TXT = RESULT_TXT & "*** Stack Velocity Limited To Sonic Velocity" & FNCT_PRINT.LINEFEED

		UNIT_TXT = UNIT_LST_PUS.Text
		FACT = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_TXT, 0)
		RESULT_TXT = RESULT_TXT & FNCT_PRINT.LINEFEED & "  Stack Outlet Pressure = " & Format(P_OUT / FACT, "0.00") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED
		RESULT_TXT = RESULT_TXT & FNCT_PRINT.LINEFEED

		UNIT_TXT = UNIT_LST_PUS.Text
		FACT = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_TXT, 0)
		' The reported supply pressure is floored at 1 in base units before conversion; style
		' 3 omits it.
		If P_PURGE < 1 Then P_PURGE = 1
		If STYLE <> 3 Then
			RESULT_TXT = RESULT_TXT & "  Minimum Pipe Purge Supply Pressure = " & Format(P_PURGE / FACT, "0.00") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED
		End If

		UNIT_TXT = UNIT_LST_TIMEUS.Text
		FACT = FNCT_CALCFACT.Calc_Fact("TIMESUS", UNIT_TXT, 0)
		RESULT_TXT = RESULT_TXT & "  Minimum Purge Time = " & Format(ET / FACT, "0.00") & " " & UNIT_TXT & FNCT_PRINT.LINEFEED & FNCT_PRINT.LINEFEED

		' The slug line appears only when a slug length was given.
		If SLUG_L <> 0 Then
			UNIT_TXT = UNIT_LST_VOLUS.Text
			FACT = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_TXT, 0)
			RESULT_TXT = RESULT_TXT & "  Required Inert Slug Volume = " & Format(VOL_SLUG / FACT, ".0") & " " & UNIT_TXT
		End If

		DAT_CALC.Text = RESULT_TXT

		Select Case SONIC_LIM
			Case 1
				ERR_CODE = -4
			Case 2
				ERR_CODE = -5
			Case 3
				ERR_CODE = -6
		End Select

CALC_EXIT:
		FNCT_APP.Set_App_Wait(0)
		Calc_Purge_Bean_Vel = ERR_CODE
	End Function
End Class
