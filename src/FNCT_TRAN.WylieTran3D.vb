Option Strict Off
Option Explicit On

Partial Module FNCT_TRAN
	'

	'********************************************************************************
	'Wylie_Tran_3D Function
	'   If Calc_Z = 0 Then ZF = 1 is used in the Calculations
	'   If Calc_Z <> 0 Then ZF is calculated for each Segment
	'
	Function Calc_Wylie_Tran_3D(ByRef PIPE_CNT As Short, ByRef ST() As String, ByRef D() As Single, ByRef L() As Single, ByRef E() As Single, ByRef N() As Short, ByRef Z1() As Single, ByRef Z2() As Single, ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef U As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, ByRef OUT_TXT As String, ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String, ByRef LU As Single, ByRef LUS As String, ByVal DSPLY_INC As Short, ByRef PLOT_DAT() As PLOT_DATA, ByRef TIMEUS As String, ByRef EQ As Short, ByRef SS_END As Short, ByRef DAT As TextBox, ByRef IGNORED As Short) As Short

		Dim DQ As Double
		Dim DRF As Single
		Dim ROE As Single
		Dim ECS As Short
		Dim ISSF As Short
		Dim ITRM As Single
		Dim RV1 As Double
		Dim ERR_Q, ERR_P As Single

		Dim FT0 As Single = 0
		Dim DT_INC As Single = 1
		Dim L0 As Double = 0
		Dim ITNM As Short = 1
		Dim N_ITRM As Short = 50

		Dim ZF, W, MAX_ERR, TOL_DT, BETA As Single
		Dim MAX_NODE_IT As Short
		Dim IZ, JT, NM As Integer
		Dim Z() As Single
		Dim WAVE_C, CONV_ERR, CM As Single
		Dim CA(), CA_OLD() As Single
		Dim CP(), CQ() As Double
		Dim DPDX(), CS(), CR(), CU() As Single
		Dim N_INC_LAST As Short
		Dim DGX, CIU, RUF, FDTB, FDTBETA As Single
		Dim DG() As Single
		Dim V1 As Single
		Dim BX As Single
		Dim JP As Short
		Dim CQ0() As Double
		Dim DH, DQ1 As Double
		Dim DR1 As Single
		Dim HP2, DHDQ2, HP1, HQ1, DHDQ1, HQ2 As Double
		Dim I_CONV As Short
		Dim IER As Short = 0
		OUT_TXT = ""
		Dim PATM() As Single
		Dim N_NODE As Short
		Dim PX1, G As Single
		Dim N_SEG As Integer
		Dim CQX() As Double
		Dim C, DTX As Single
		Dim DQDT() As Single
		Dim ERR_CNT, ITRM_CNT As Short
		Dim ITRP As Integer
		Dim SS_TXT As String
		SS_TXT = ""
		ITRP = 0
		Dim IP_CNT, SUM_NODE_CNT, IP_INC As Integer
		Dim MS As Integer = 0
		SUM_NODE_CNT = 0
		Dim RR1, RU1, RA1, RB1, RC1 As Double
		Dim NI As Integer
		Dim DX As Single
		Dim CX(), DRDP() As Single
		Dim HG1, HG2 As Single
		Dim IZX As Short

		'Time unit conversion factor for output
		Dim t_fact1 As Single = 1.0 / Calc_Fact("TIMESUS", TIMEUS, 0)

		'Starting Wait Message...
		Call Set_App_Wait(-1)

		'=============================================================
		N_SEG = 0
		For IZ = 1 To PIPE_CNT
			N_SEG = N_SEG + N(IZ)
		Next IZ
		N_NODE = N_SEG + 1
		ReDim PATM(N_NODE)
		ReDim Z(N_NODE)
		'=============================================================

		IP_INC = CInt(N_NODE) * T_CNT * 10
		IP_CNT = IP_INC

		ReDim PLOT_DAT(IP_CNT)
		PLOT_DAT(0).T = N_NODE

		' PATM() holds the atmospheric pressure at each node's elevation from Calc_Patm. It is added
		' to the gauge inlet pressure so the solver works in absolute pressure, and subtracted
		' again whenever pressures are reported.
		PATM(1) = Calc_Patm(Z1(1), Z1(1), PATM_METHOD)
		Z(1) = Z1(1)
		PLOT_DAT(1).Z = Z(1)
		NI = 0
		' Node elevations are interpolated linearly within each pipe. Each pipe's rise (Z2 - Z1)
		' is split into N equal steps and added onto the previous node, so Z1 of later pipes is
		' never read. Example: Z1=0, Z2=30, N=3 gives DX=10 and node elevations 0, 10, 20, 30.
		For IZ = 1 To PIPE_CNT
			DX = (Z2(IZ) - Z1(IZ)) / N(IZ)
			L0 = L0 + L(IZ)
			N_INC_LAST = NI + 1
			NI = NI + N(IZ)
			For NM = N_INC_LAST To NI
				Z(NM + 1) = Z(NM) + DX
				PATM(NM + 1) = Calc_Patm(Z(NM + 1), Z(NM + 1), PATM_METHOD)
				PLOT_DAT(NM + 1).Z = Z(NM + 1)
			Next NM
		Next IZ
		'=============================================================

		'=============================================================
		PX1 = P1 + PATM(1)

		TOL_DT = 1.0
		' BETA is the pressure convergence tolerance, scaled to the inlet absolute pressure:
		' 0.0001 below 1, 0.001 below 100, otherwise 0.01. W (0.03*BETA) feeds the time-step
		' estimate further down.
		If PX1 < 1.0 Then
			BETA = 0.0001
		ElseIf PX1 < 100 Then
			BETA = 0.001
		Else
			BETA = 0.01
		End If

		W = 0.03 * BETA
		MAX_ERR = 50
		MAX_NODE_IT = 100

		' Node arrays run from 1 to N_NODE and index 0 is unused. CP/CQ are the previous and
		' current flows, CA_OLD/CA the previous and current absolute pressures, and CQ0 holds the
		' flows at the start of each sweep.
		ReDim CP(N_SEG + 1)
		ReDim CQ(N_SEG + 1)
		ReDim CQ0(N_SEG + 1)
		ReDim CA_OLD(N_SEG + 1)
		ReDim CA(N_SEG + 1)
		ReDim DG(N_SEG + 1)
		ReDim CX(N_SEG + 1)

		ReDim CQX(T_CNT)
		ReDim DQDT(T_CNT)
		C = 1.0
		' CQX is the demand at each schedule point (C is 1, so it equals Q_INC). DQDT(i) is the
		' slope from point i to point i+1 and is used to interpolate the outlet demand. Example:
		' 100 at t=0 and 160 at t=600 give DQDT(1)=0.1.
		For IZ = 1 To T_CNT
			CQX(IZ) = Q_INC(IZ) * C
			If IZ > 1 Then
				DQDT(IZ - 1) = (CQX(IZ) - CQX(IZ - 1)) / (T_INC(IZ) - T_INC(IZ - 1))
			End If
		Next IZ

		'Gravity
		G = 32.2

		'CONSTANTS Calculated from Input Data...
		CONV_ERR = 1716
		' CM combines SG, PB and TB into the factor that turns flow into pressure terms in CU and
		' DGX. Because of operator precedence, WAVE_C is the square root of ZF*CONV_ERR*TF/SG.
		CM = (SG * PB * 144.0) / (3600.0 * CONV_ERR * TB)
		ZF = 1.0
		WAVE_C = Math.Pow((ZF * CONV_ERR) / SG * TF, 0.5)

		' Node 1 is the supply end: its pressure stays at PX1, and its flow starts at the first
		' scheduled demand.
		CA(1) = PX1
		CA_OLD(1) = PX1
		CP(1) = CQX(1)
		CQ(1) = CQX(1)

		ReDim DPDX(N_SEG)
		ReDim CS(N_SEG)
		ReDim CR(N_SEG)
		ReDim CU(N_SEG)
		ReDim DRDP(N_SEG)

		'===================================================================
SS_CALC_TH:
		'Steady State Pressures along the Pipes
		'using most recent flow data available
		'===================================================================

		NI = 0
		' This pass is entered at start-up and again whenever steady state is detected. It marches
		' downstream and solves each node's pressure from the node before it, using P2 =
		' sqrt((P1^2 - CR*Q^ITRM)/CS), with every node's flow set equal to CP(1). Example: P1=500,
		' CR*Q^ITRM=10000, CS=1 gives P2 ≈ 489.9. A non-positive radicand ends the run with IER
		' -4.
		For IZ = 1 To PIPE_CNT
			N_INC_LAST = NI + 1
			NI = NI + N(IZ)
			If NI = N_NODE Then Exit For
			For NM = N_INC_LAST To NI
				' When Calc_Z is nonzero, ZF comes from the upstream node's pressure, with 1 used
				' if the result is not positive. WAVE_C follows ZF, so the last value computed
				' carries into the transient.
				If Calc_Z <> 0 Then
					ZF = Calc_ZF(Calc_Z, CA_OLD(NM), PATM(NM), PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1)
					If ZF <= 0.0 Then ZF = 1.0
					WAVE_C = Math.Pow((ZF * CONV_ERR) / SG * TF, 0.5)
				End If
				' DPDX is the elevation term 2g·dz/c². CS=exp(DPDX) scales the downstream squared
				' pressure, and DRDP=(CS-1)/DPDX averages friction over the rise. DRDP is left at
				' its limit of 1 when |DPDX| is tiny, to avoid dividing by nearly zero.
				DPDX(NM) = (2.0 * G * (Z(NM + 1) - Z(NM))) / WAVE_C ^ 2
				CS(NM) = Math.Exp(DPDX(NM))
				DRDP(NM) = 1.0
				If Math.Abs(DPDX(NM)) > 0.0001 Then
					DRDP(NM) = (CS(NM) - 1.0) / DPDX(NM)
				End If
				CX(NM) = L(IZ) / N(IZ)
				' ITRM is passed into Calc_R and then used as the exponent on flow in every
				' friction term below.
				CR(NM) = Calc_R(EQ, TB, PB, U, D(IZ), E(IZ), SG, TF, CX(NM), ITRM)
				'COEFFICIENT OF QP
				CU(NM) = WAVE_C / (0.7854 * D(IZ) ^ 2) * CM / 144
				CP(NM + 1) = CP(1)
				CQ(NM + 1) = CP(NM + 1)
				' CALCULATE AN ESTIMATED PRESSURE
				V1 = (CA_OLD(NM) ^ 2 - CR(NM) * CQ(NM) ^ ITRM) / CS(NM)
				If V1 > 0.0 Then
					CA_OLD(NM + 1) = V1 ^ 0.5
				Else
					IER = -4
					GoTo EXIT_Calc_Wylie_Tran_3D
				End If
				CA(NM + 1) = CA_OLD(NM + 1)
			Next NM
		Next IZ
		'===================================================================

		If ISSF <> 0 Then
			If Get_Is_Whole(ITRP, DSPLY_INC) <> 0 Then GoTo PRINT_HEAD
			GoTo TIME_LOOP
		End If

		'===================================================================
		'Summary REPORT Output Done Here...
		'===================================================================
		DRF = 0.007 * L0 / D(1)
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & "System Summary..." & LINEFEED
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & vbTab & "Pipe Count = " & Format$(PIPE_CNT) & LINEFEED
		SS_TXT = SS_TXT & vbTab & "Segment Count = " & Format$(N_SEG) & LINEFEED
		SS_TXT = SS_TXT & vbTab & "Node/Junction Count = " & Format$(N_NODE) & LINEFEED
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & vbTab & "Total Pipe Length = " & Format$(L0 / LU, "0.00") & " " & LUS & LINEFEED
		SS_TXT = SS_TXT & vbTab & "Time Period Count = " & Format$(T_CNT) & LINEFEED
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & vbTab & "Starting Supply/Inlet Pressure = " & Format$(P1 / PU, "0.00") & " " & PUS & LINEFEED
		SS_TXT = SS_TXT & vbTab & "Starting Demand/Outlet Flow Pressure = " & Format$(Q_INC(1) / QU, "0.000") & " " & QUS & LINEFEED
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & "Steady/Intial State Results..." & LINEFEED
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & "Time Step = 0, T = " & Format$(FT0 * t_fact1, "0.0") & " " & TIMEUS & LINEFEED
		SS_TXT = SS_TXT & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED
		' MS counts snapshots. Step 0, the steady state, is stored in PLOT_DAT as well as in the
		' summary text. When the record count reaches capacity, the buffer grows by IP_INC.
		MS = MS + 1
		For IZ = 1 To N_NODE
			SUM_NODE_CNT = SUM_NODE_CNT + 1
			If SUM_NODE_CNT = IP_CNT Then
				IP_CNT = IP_CNT + IP_INC
				ReDim Preserve PLOT_DAT(IP_CNT)
			End If
			With PLOT_DAT(SUM_NODE_CNT)
				.T = FT0
				.P = (CA(IZ) - PATM(IZ)) / PU
				.Q = CQ(IZ) / (QU * C)
				.E = Z(IZ)
				' CX is filled only for segments, so the last node's .L is zero.
				.L = CX(IZ)
			End With
			SS_TXT = SS_TXT & vbTab & "   " & Format$(IZ) & vbTab & vbTab & Format$((CA(IZ) - PATM(IZ)) / PU, "0.00") & vbTab & vbTab & Format$(CQ(IZ) / (QU * C), "0.000") & LINEFEED
		Next IZ
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & "Unsteady/Transient State Results..." & LINEFEED
		SS_TXT = SS_TXT & LINEFEED
		SS_TXT = SS_TXT & "Time Step Display Increment = " & Format$(DSPLY_INC) & LINEFEED
		GoTo TIME_LOOP

' PRINT_HEAD writes snapshot MS into the text and the plot data. It is reached when
' Get_Is_Whole(ITRP, DSPLY_INC) is nonzero, and then falls through into TIME_LOOP. Here the buffer
' grows by half instead of by IP_INC.
PRINT_HEAD:
		OUT_TXT = OUT_TXT & LINEFEED
		OUT_TXT = OUT_TXT & "Time Step = " & Format$(MS) & ", T = " & Format$(FT0 * t_fact1, "0.0") & " " & TIMEUS & LINEFEED
		OUT_TXT = OUT_TXT & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED
		MS = MS + 1
		For IZ = 1 To N_NODE
			SUM_NODE_CNT = SUM_NODE_CNT + 1
			If SUM_NODE_CNT = IP_CNT Then
				IP_CNT = CInt(IP_CNT * 1.5)
				ReDim Preserve PLOT_DAT(IP_CNT)
			End If
			With PLOT_DAT(SUM_NODE_CNT)
				.T = FT0
				.P = (CA(IZ) - PATM(IZ)) / PU
				.Q = CQ(IZ) / (QU * C)
				.E = Z(IZ)
			End With
			OUT_TXT = OUT_TXT & vbTab & "   " & Format$(IZ) & vbTab & vbTab & Format$((CA(IZ) - PATM(IZ)) / PU, "0.00") & vbTab & vbTab & Format$(CQ(IZ) / (QU * C), "0.000") & LINEFEED
		Next IZ
		'===================================================================

TIME_LOOP:
		'Start The Time Periods with Time Step Set within T_INC()
		Do While FT0 <= T_MAX
			' The time step is recomputed only when the next step would pass T_INC(ITNM).
			' Otherwise the loop goes straight to CALC_TH and reuses DT_INC. Past the last
			' schedule point it always reuses the last step.
			If ITNM > T_CNT Then GoTo CALC_TH
			If FT0 + DT_INC <= T_INC(ITNM) Then GoTo CALC_TH

			'Set Increment to next Time Period
			ITNM = ITNM + 1
			' DGX relates inlet flow to pressure, CIU compares length with wave travel over the
			' period, and RUF is the relative demand change. Floors keep FDTBETA finite. Past the
			' last period, CIU and RUF stay at 0.01.
			DGX = WAVE_C * CQX(ITNM - 1) * CM / (PX1 * 0.7854 * Math.Pow(D(1), 2))
			CIU = 0.01
			RUF = 0.01
			If Not (ITNM > T_CNT) Then
				CIU = 1.571 * L0 / (WAVE_C * (T_INC(ITNM) - T_INC(ITNM - 1)))
				RUF = Math.Abs(CQX(ITNM) - CQX(ITNM - 1)) / (CQX(ITNM - 1) + 0.01)
				If CIU < 0.01 Then CIU = 0.01
				If RUF < 0.01 Then RUF = 0.01
			End If
			If DGX < 0.001 Then DGX = 0.001
			FDTB = Math.Pow(1.0 - 2.0 * DRF * Math.Pow(DGX, 2), 0.5)
			' FDTBETA is capped at MAX_ERR (50) before it scales the wave travel time L0/WAVE_C.
			FDTBETA = Math.Pow(1.0 - Math.Pow((DRF * DGX / N_SEG), 2) / (3.0 * FDTB) + W * Math.Pow(FDTB * (1.0 + Math.Pow(DRF * DGX * CIU, 2)), 0.5) / (DGX * CIU * RUF), 0.5)
			If (FDTBETA > MAX_ERR) Then FDTBETA = MAX_ERR

			' DTX is the length of the period now starting. After the last schedule point, the
			' length of the previous period is reused.
			ECS = ITNM - 1
			If ECS < T_CNT Then
				DTX = T_INC(ECS + 1) - T_INC(ECS)
			Else
				DTX = T_INC(ECS) - T_INC(ECS - 1)
			End If

			' DT_INC is kept between DTX/100 and DTX/10, then adjusted so a whole number of steps
			' fills the period. Example: DTX=600 and an estimate of 7 give 85.7 steps; CShort
			' rounds this to 86, so DT_INC=600/86≈6.98. A count that rounds to zero becomes one
			' step.
			DT_INC = L0 * FDTBETA / WAVE_C
			If (DTX / DT_INC > 100) Then DT_INC = DTX / 100
			If (DTX / DT_INC < 10) Then DT_INC = DTX / 10
			'Whole number of Increments within the Period
			DT_INC = CShort(DTX / DT_INC)
			If DT_INC = 0.0 Then DT_INC = 1.0
			DT_INC = DTX / DT_INC

			OUT_TXT = OUT_TXT & LINEFEED
			OUT_TXT = OUT_TXT & "Time Step For Period " & Format$(ECS) & " = " & Format$(DT_INC * t_fact1, "0.0") & " " & TIMEUS & LINEFEED

			NI = 0
			' DG(IZ) is WAVE_C*DT_INC/CX for each segment, the ratio used in every node equation
			' below.
			For IZ = 1 To N_SEG
				' Calculate Beta Value
				FDTBETA = WAVE_C * DT_INC / CX(IZ)
				DG(IZ) = FDTBETA
			Next IZ
			' The flow tolerance is half the demand slope. Example: DQDT=0.1 gives 0.05. If the
			' slope is zero, it is 0.01% of the demand, or 0.001 when the demand is also zero.
			TOL_DT = Math.Abs(DQDT(ECS)) * 0.5
			If TOL_DT = 0.0 Then
				If CQX(ECS) <> 0.0 Then
					TOL_DT = CQX(ECS) * 0.0001
				Else
					TOL_DT = 0.001
				End If
			End If

CALC_TH:
			' DoEvents lets the form process a Cancel click that sets CALC_CANCEL. The run then
			' stops with IER -7.
			Application.DoEvents()

			'END THE CALCULATION IF CANCEL IS CLICKED...
			If CALC_CANCEL <> 0 Then
				IER = -7
				Exit Do
			End If

			' Increment Time by Time Step
			FT0 = FT0 + DT_INC
			ITRP = ITRP + 1
			DAT.Text = "Calculating For Time = " & Format$(FT0 * t_fact1, "0.0") & " " & TIMEUS

			ISSF = 0
			ERR_CNT = 0
			ITRM_CNT = 0
			' Each node's guess is extrapolated linearly in time as 2*current - previous, and the
			' previous value is shifted first. Example: CQ=105, CP=100 gives a guess of 110 with
			' CP=105. Nodes whose last change was within tolerance are counted for the
			' steady-state test.
			For IZ = 1 To N_NODE
				'CALCULATE THE INITIAL GUESS FOR Q
				If Math.Abs(CQ(IZ) - CP(IZ)) <= TOL_DT Then ERR_CNT = ERR_CNT + 1
				DQ = 2.0 * CQ(IZ) - CP(IZ)
				CP(IZ) = CQ(IZ)
				CQ(IZ) = DQ
				'CALCULATE THE INITIAL GUESS FOR P
				If Math.Abs(CA(IZ) - CA_OLD(IZ)) <= BETA Then ITRM_CNT = ITRM_CNT + 1
				V1 = 2.0 * CA(IZ) - CA_OLD(IZ)
				CA_OLD(IZ) = CA(IZ)
				CA(IZ) = V1
			Next IZ
			' The steady-state test runs only after the first step of a period. If every node's
			' flow and pressure are settled, the inlet flow is reset to the period's demand and
			' the profile is rebuilt in SS_CALC_TH. With SS_END nonzero and the time past the last
			' schedule point, the loop ends instead.
			If FT0 > DT_INC + T_INC(ECS) Then
				If ERR_CNT = N_NODE And ITRM_CNT = N_NODE Then
					'Steady State reached...Flag to Skip the Summary
					ISSF = 1
					CP(1) = CQX(ECS)
					CQ(1) = CP(1)
					If (FT0 > T_INC(T_CNT) And SS_END <> 0) Then Exit Do
					GoTo SS_CALC_TH
				End If
			End If
			'=======================================================================================
			For JP = 1 To MAX_NODE_IT
				If JP > 1 Then
					BX = 1.0
				Else
					BX = 0.0
				End If

				ERR_P = 0
				ERR_Q = 0
				For IZ = 1 To N_NODE
					CQ0(IZ) = CQ(IZ)
				Next IZ

				'Upstream End Flow
				I_CONV = 0
				' Inlet pressure is fixed, so Newton's method solves only the inlet flow. HP2 is
				' the residual of segment 1 and DHDQ2 its derivative in flow. If |DQ| does not
				' fall within TOL_DT in N_ITRM (50) tries, the run stops with IER -1.
				For JT = 1 To N_ITRM
					DH = CU(1) * (DG(1) * (CQ(1) - CP(2)))
					DQ1 = 0.5 * (DG(1) - 1.0 / DG(1)) * CU(1) * BX
					DR1 = CR(1) * DRDP(1) * (0.5 ^ ITRM)
					HP2 = DH * (CA(1) + CA_OLD(2)) - CA(1) ^ 2 + DR1 * (Math.Abs(CQ(1) + CQ(2)) ^ ITRM) + CS(1) * (CA_OLD(2) ^ 2) - DQ1 * (CQ(1) - CP(1) + CQ0(2) - CP(2)) * (CA(1) + CA_OLD(2))
					DHDQ2 = CU(1) * DG(1) * (CA(1) + CA_OLD(2)) + ITRM * DR1 * (Math.Abs(CQ(1) + CQ(2)) ^ (ITRM - 1)) - DQ1 * (CA(1) + CA_OLD(2))
					DQ = -HP2 / DHDQ2
					CQ(1) = CQ(1) + DQ

					If Math.Abs(DQ) <= TOL_DT Then
						I_CONV = 1
						Exit For
					End If
				Next JT
				' Not Converged
				If I_CONV = 0 Then
					IER = -1
					GoTo EXIT_Calc_Wylie_Tran_3D
				End If

				'Downstream Demand from the Time Table
				If JP = 1 Then
					If FT0 + 0.1 <= T_INC(T_CNT) Then
						CQ(N_NODE) = CQX(ECS) + DQDT(ECS) * (FT0 - T_INC(ECS))
					Else
						CQ(N_NODE) = CQX(T_CNT)
					End If
				End If
				'Downstream End Pressure
				I_CONV = 0
				' Outlet flow is known, so the last segment's equation is a quadratic RA1·P² +
				' RB1·P + RC1 = 0 in the outlet pressure. The root with +√ is taken. A negative
				' discriminant stops the run with IER -2.
				DH = CU(N_SEG) * DG(N_SEG) * (CQ(N_NODE) - CP(N_NODE - 1))
				DQ1 = 0.5 * (DG(N_SEG) - 1.0 / DG(N_SEG)) * CU(N_SEG) * BX
				RR1 = DQ1 * (CQ(N_NODE) - CP(N_NODE) + CQ0(N_NODE - 1) - CP(N_NODE - 1))
				RA1 = CS(N_SEG)
				RB1 = DH - RR1
				RC1 = DH * CA_OLD(N_NODE - 1) - CA_OLD(N_NODE - 1) ^ 2 + CR(N_SEG) * DRDP(N_SEG) * 0.5 ^ ITRM * Math.Abs(CQ(N_NODE) + CQ(N_NODE - 1)) ^ ITRM - RR1 * CA_OLD(N_NODE - 1)
				RU1 = RB1 ^ 2 - 4.0 * RA1 * RC1
				If RU1 >= 0 Then
					I_CONV = 1
					RV1 = (-RB1 + Math.Pow(RU1, 0.5)) / (2.0 * RA1)
				End If
				CA(N_NODE) = RV1

				' Not Converged
				If I_CONV = 0 Then
					IER = -2
					GoTo EXIT_Calc_Wylie_Tran_3D
				End If

				'=======================================================================================
				'Interior Nodes
				For IZ = 2 To N_NODE - 1
					HG1 = CA(IZ)
					HG2 = CQ(IZ)
					I_CONV = 0
					For JT = 1 To N_ITRM
						IZX = IZ - 1
						DH = CU(IZX) * ((DG(IZX) * (CQ(IZ) - CP(IZ - 1))))
						DQ1 = 0.5 * (DG(IZX) - 1.0 / DG(IZX)) * CU(IZX) * BX
						DR1 = CR(IZX) * DRDP(IZX) * (0.5 ^ ITRM)
						HP1 = DH * (CA(IZ) + CA_OLD(IZ - 1)) + CS(IZX) * CA(IZ) ^ 2 - CA_OLD(IZ - 1) ^ 2 + DR1 * Math.Abs(CQ(IZ) + CQ(IZ - 1)) ^ ITRM - DQ1 * (CQ(IZ) - CP(IZ) + CQ0(IZ - 1) - CP(IZ - 1)) * (CA(IZ) + CA_OLD(IZ - 1))
						HQ1 = DH + 2.0 * CS(IZX) * CA(IZ) - DQ1 * (CQ(IZ) - CP(IZ) + CQ0(IZ - 1) - CP(IZ - 1))
						DHDQ1 = CU(IZX) * DG(IZX) * (CA(IZ) + CA_OLD(IZ - 1)) + ITRM * DR1 * Math.Abs(CQ(IZ) + CQ(IZ - 1)) ^ (ITRM - 1) - DQ1 * (CA(IZ) + CA_OLD(IZ - 1))

						IZX = IZ
						DH = CU(IZX) * ((DG(IZX) * (CQ(IZ) - CP(IZ + 1))))
						DQ1 = 0.5 * (DG(IZX) - 1.0 / DG(IZX)) * CU(IZX) * BX
						DR1 = CR(IZX) * DRDP(IZX) * (0.5 ^ ITRM)
						HP2 = DH * (CA(IZ) + CA_OLD(IZ + 1)) - CA(IZ) ^ 2 + CS(IZX) * CA_OLD(IZ + 1) ^ 2 + DR1 * Math.Abs(CQ(IZ) + CQ(IZ + 1)) ^ ITRM - DQ1 * (CQ(IZ) - CP(IZ) + CQ0(IZ + 1) - CP(IZ + 1)) * (CA(IZ) + CA_OLD(IZ + 1))
						HQ2 = DH - 2.0 * CA(IZ) - DQ1 * (CQ(IZ) - CP(IZ) + CQ0(IZ + 1) - CP(IZ + 1))
						DHDQ2 = CU(IZX) * DG(IZX) * (CA(IZ) + CA_OLD(IZ + 1)) + ITRM * DR1 * Math.Abs(CQ(IZ) + CQ(IZ + 1)) ^ (ITRM - 1) - DQ1 * (CA(IZ) + CA_OLD(IZ + 1))

						V1 = (HP1 / DHDQ1 - HP2 / DHDQ2) / (HQ2 / DHDQ2 - HQ1 / DHDQ1)
						CA(IZ) = CA(IZ) + V1
						DQ = -HP2 / DHDQ2 - V1 * (HQ2 / DHDQ2)
						CQ(IZ) = CQ(IZ) + DQ

						If (Math.Abs(V1) <= BETA And Math.Abs(DQ) <= TOL_DT) Then
							I_CONV = 1
							Exit For
						End If
					Next JT
					' The largest change of any node over this sweep is tracked in ERR_P and
					' ERR_Q. The sweep loop exits once they are within BETA and TOL_DT.
					V1 = Math.Abs(HG1 - CA(IZ))
					If V1 > ERR_P Then ERR_P = V1
					V1 = Math.Abs(HG2 - CQ(IZ))
					If V1 > ERR_Q Then ERR_Q = V1
					' Not Converged
					If I_CONV = 0 Then
						IER = -3
						GoTo EXIT_Calc_Wylie_Tran_3D
					End If
				Next IZ

				'EXIT CONDITIONS ON ITERATIONS OF NODES...Q's & P's Must be <'s TOL_DT & BETA
				If ERR_Q <= TOL_DT And ERR_P <= BETA Then Exit For

			Next JP
			'=========================================================================
			'This Function Controls What Time Steps are Displayed...
			If Get_Is_Whole(ITRP, DSPLY_INC) <> 0 Then GoTo PRINT_HEAD
			'=================================================

		Loop

		'=====================================================================

EXIT_Calc_Wylie_Tran_3D:

		' Every exit path arrives here, including normal completion, convergence failures and
		' cancel, so the work arrays are always released.
		Erase PATM
		Erase Z

		'=============================================================
		Erase CP
		Erase CQ
		Erase CQ0
		Erase CA_OLD
		Erase CA
		Erase DG

		'=============================================================
		Erase CQX
		Erase DQDT

		'=============================================================
		Erase DPDX
		Erase CS
		Erase CR
		Erase CU

		'=============================================================

		PLOT_DAT(0).P = SUM_NODE_CNT
		' PLOT_DAT(0) is the header record. .T holds the node count, set earlier, and this adds
		' the record count, the snapshot count and the total length. The summary text is placed
		' before the transient steps.
		PLOT_DAT(0).Q = MS
		PLOT_DAT(0).L = L0
		OUT_TXT = SS_TXT & OUT_TXT & LINEFEED

		' IER stays 0 only if the time loop ran past T_MAX, or ended on steady state with SS_END
		' set. Any negative code marks the report as incomplete and gives the count of time steps
		' completed.
		If IER = 0 Then
			DAT.Text = "Solution Complete..."
			OUT_TXT = OUT_TXT & "Solution Complete - " & Format$(ITRP) & " Time Steps Used..." & LINEFEED
		Else
			DAT.Text = "***Solution Incomplete..."
			OUT_TXT = OUT_TXT & "***Solution Incomplete - " & Format$(ITRP) & " Time Steps Completed..." & LINEFEED
		End If
		Calc_Wylie_Tran_3D = IER

		'End Wait Message...
		Call Set_App_Wait(0)
	End Function
End Module
