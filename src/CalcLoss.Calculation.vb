Option Explicit On
Imports LantaNia.FNCT_GLOBAL
Imports LantaNia.FNCT_CALC
Imports LantaNia.FNCT_DEC
Imports LantaNia.FNCT_PROP

Partial Friend Class CalcLoss
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Reads the form inputs and converts them to internal units. It checks each value in turn; on
	''' the first bad one it shows a message, selects that value's tab and box, and stops. For a
	''' puncture it then searches for the break gauge pressure at which the orifice outflow matches
	''' what the supply lines deliver. Finally it writes the flows, pressures, lost volume and its
	''' cost to the result boxes.
	''' </summary>
	Private Sub Calculate()
		
		
Dim DIMD1 As Single
Dim RELEFF2, DIAM2, LEN2, ROUGH2 As Single
Dim DEP_Q2max As Double

Dim P1_IN As Single

Dim UVOL As Single
Dim IBRK As Short

Dim DUR_HR, DUR_MIN, DUR_TIME As Single
Dim DIMD As Single
Dim PATM_CONV1 As Single
Dim ZBREAK_SI As Single
Dim DEP_SPD As Single
Dim DEP_Q As Double

Dim P2_IN As Single
Dim PSI As Single

Dim IFAULT As Short

Dim EQ_COMP As Short
Dim EQ_GAS As Short
Dim IPATM As Short
Dim PB, TB, SG, MU, CPCV, HV As Single

Dim DIAM1, LEN1, RELEFF, ROUGH1 As Single
Dim T1, T2 As Single
Dim UFACT, QFACT As Single
Dim Q1_SI, Q2_SI, QSTOTAL As Double
Dim ICNT As Short

Dim I As Short
Dim AA, Q_CALC, PBREAKTEMP As Single

Dim NCONV As Single
Dim QTOL As Short

Dim POUT_out1 As Single
Dim POUT_out2 As Single
Dim put_str As String
Dim NITER As Short

Dim P_STEP As Single
Dim ZF As Single

Dim shape_cor As Single
Dim DEP_SPD2 As Single

Dim TAVE As Single
Dim Z1_CONV, Z2_CONV As Single
Dim LOSTVOL As Double
Dim EQD_TEXT As String
Dim PTZ As Single
Dim RED_DIMD As Short

Dim user_area As String = ""
Dim PRP_FILE As String = ""

	' Any runtime error, such as a failed conversion, jumps to ERR_HANDLER, which restores the
	' cursor and shows one general message.
	On Error GoTo ERR_HANDLER
	
	
	' These must start at zero because a severed break never sets them. IBRK stays 0 unless a
	' puncture shape is chosen, and every later "IBRK <> 0" test uses that to pick the puncture
	' path.
	DIAM1 = 0
	DIAM2 = 0
	DIMD = 0
	IBRK = 0
	RED_DIMD = 0
	POUT_out1 = 0
	POUT_out2 = 0
	
	'Calculate Combined Time To Break In Hours For Volume Loss
	DUR_HR = CVal(DAT_HR.Text)
	' Minutes become fractional hours so that DUR_TIME is in hours; e.g. 2 h and 30 min give 2 +
	' 30/60 = 2.5.
	DUR_MIN = CVal(DAT_MIN.Text) / 60
	DUR_TIME = DUR_HR + DUR_MIN
	
	PATM_CONV1 = Calc_Fact("PUS", (UNIT_LST_PUS.Text), 0)
	PTZ = Calc_Fact("LUS", (UNIT_LST_ZUS.Text), 0)
	' The break elevation in internal length units. It sets the break atmospheric pressure P3A and
	' is passed to Calc_Pipe as the downstream elevation.
	ZBREAK_SI = CVal(DAT_ZBREAK.Text) * PTZ
	
	' Get_GP_Calc_Values fills PB, TB, SG, MU, CPCV, HV, IPATM and EQ_GAS by reference. A
	' negative return stops the run before any further input is read.
	If Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP_FILE, IPATM, EQ_GAS, 0) < 0 Then
		MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
		CMD_BASE.Focus()
		Exit Sub
	End If
	
	' When IPATM is 11, the elevation box value is converted with the pressure factor. Otherwise
	' Calc_Patm derives the atmospheric pressure from the break elevation.
	If IPATM = 11 Then
		P3A = CVal(DAT_ZBREAK.Text) * Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
	Else
		P3A = Calc_Patm(ZBREAK_SI, ZBREAK_SI, IPATM)
	End If
	
	If P3A < 0 Then
		MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		DAT_ZBREAK.Focus()
		Exit Sub
	End If
	
	'Check Cross Sectional Area Of Puncture & Calculate Puncture Diameter
	If OPT_PUNCTURE.Checked = True Then
		' Every shape is reduced to an equivalent circular diameter DIMD in internal units, and
		' IBRK records the shape (1 circle, 2 rectangle, 3 irregular). UFACT is kept so that the
		' diameter can be shown again in the user's units at the end.
		If OPT_CIRCLE.Checked = True Then
			user_area = UNIT_LST_DUS.Text
			UFACT = Calc_Fact("DUS", user_area, 0)
			DIMD1 = UFACT
			DIMD = CVal(DAT_D.Text) * DIMD1
			IBRK = 1
		ElseIf OPT_RECT.Checked = True Then 
			user_area = UNIT_LST_LUS.Text
			UFACT = Calc_Fact("DUS", user_area, 0)
			' Two lengths are multiplied, so the area factor is the square of the length factor.
			DIMD1 = UFACT ^ 2
			DIMD = CVal(DAT_DIMX.Text) * CVal(DAT_DIMY.Text) * DIMD1
			' This is the diameter of the circle with the same area, d = (4A/π)^0.5; e.g. a 2 × 3
			' rectangle (area 6) gives (24/3.14159)^0.5 ≈ 2.76 in the same length unit.
			DIMD = (4 * DIMD / 3.141592654) ^ 0.5
			IBRK = 2
		ElseIf OPT_IRREG.Checked = True Then 

			DIMD1 = Calc_Fact("AUS", (UNIT_LST_AUS.Text), 0)
			user_area = FNCT_CALCFACT.Get_DUS_AUS((UNIT_LST_AUS.Text))

			' The square root of the area factor is a length factor, so DIMD / UFACT at the output
			' gives a length in the unit returned by Get_DUS_AUS.
			UFACT = DIMD1 ^ 0.5
			DIMD = CVal(DAT_AREA.Text) * DIMD1
			DIMD = (4 * DIMD / 3.141592654) ^ 0.5
			IBRK = 3
		End If
		' Zero gauge pressure is the lower bound AA of the break-pressure search.
		PBREAKTEMP = 0
		shape_cor = CVal(DAT_SHAPEFACT.Text)
	Else
		PBREAKTEMP = 0
	End If
	
	' Dividing the unit cost by the volume factor gives a cost per internal volume unit, which
	' later multiplies LOSTVOL.
	UVOL = CVal(DAT_UNITVAL.Text) / Calc_Fact("VOLUS", (UNIT_LST_VOLUS1.Text), HV)
	
	'Convert Relative Efficiency Value To Internal Units
	RELEFF = CVal(DAT_E.Text) * Calc_Fact("EUS", (UNIT_LST_EUS.Text), 0)
	
	'Read Supply 1 Component Number (1) Id Data From Combo Boxes
	EQ_COMP = Get_List_Itemdata(LST_EQ)
	' Supply 1 diameter, length and roughness come from the component chosen in COMP_1. The same
	' EQ_COMP flow equation is used for both supplies.
	Call Get_Comp_Values(COMP_1, EQ_COMP, DIAM1, LEN1, ROUGH1, 0, 0, 0, 0)
	
	put_str = UNIT_LST_QUS2.Text
	NCONV = Calc_Fact("QUS", put_str, 0)
	
	P1_IN = CVal(DAT_P1.Text) * PATM_CONV1

	'Convert Inlet Temperature Value To Absolute Temperature
	T1 = Calc_T((UNIT_LST_TUS.Text), "R", CVal(DAT_T1.Text))
	' T2 defaults to the supply 1 temperature, so TAVE equals T1 when there is only one supply.
	T2 = T1

	Z1_CONV = CVal(DAT_Z1.Text) * PTZ
	
	QFACT = Calc_Fact("QUS", (UNIT_LST_QUS1.Text), 0)
	DEP_Q = CVal(DAT_QLIM1.Text) * QFACT
	' A limit of 0 means no cap, because the flow limits are applied only when they are nonzero.
	If CK_QLIM1.CheckState = CheckState.Unchecked Then DEP_Q = 0
	
	'Read Supply 2 Component Number (1) Id Data From Combo Boxes
	ICNT = 0
	' ICNT is -1 when a second supply feeds the break and 0 otherwise. Skipping leaves DIAM2,
	' P2_IN and DEP_Q2max at 0, so the supply 2 terms drop out of later checks and sums.
	If CK_2WAY.CheckState = CheckState.Unchecked Then GoTo RDLINESP
	ICNT = -1
	Call Get_Comp_Values(COMP_2, EQ_COMP, DIAM2, LEN2, ROUGH2, 0, 0, 0, 0)
	
	' Supply 2 reuses the supply 1 pipe efficiency.
	RELEFF2 = RELEFF
	
	P2_IN = CVal(DAT_P2.Text) * PATM_CONV1

	'Convert Inlet Temperature Value To Absolute Temperature
	T2 = Calc_T((UNIT_LST_TUS.Text), "R", CVal(DAT_T2.Text))

	Z2_CONV = CVal(DAT_Z2.Text) * PTZ

	DEP_Q2max = CVal(DAT_QLIM2.Text) * QFACT
	If CK_QLIM2.CheckState = CheckState.Unchecked Then DEP_Q2max = 0
	
RDLINESP: 
	
	If IPATM = 11 Then
		P1A = CVal(DAT_Z1.Text) * Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
	Else
		P1A = Calc_Patm(Z1_CONV, Z1_CONV, IPATM)
	End If
	
	If P1A < 0 Then
		MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		DAT_Z1.Focus()
		Exit Sub
	End If
	
	If IPATM = 11 Then
		P2A = CVal(DAT_Z2.Text) * Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0)
	Else
		P2A = Calc_Patm(Z2_CONV, Z2_CONV, IPATM)
	End If
	
	If P2A < 0 Then
		MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		DAT_Z2.Focus()
		Exit Sub
	End If
	' The mean of the two absolute inlet temperatures, passed to Eq_Bean for the orifice flow.
	TAVE = (T1 + T2) * 0.5
	
	'Check For No Damage Area Value
	If DIMD <= 0 And IBRK <> 0 Then
		MsgBox("Unacceptable Puncture Size.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 0
		If CBool(DAT_D.Enabled) = True Then DAT_D.Focus()
		If CBool(DAT_DIMX.Enabled) = True Then DAT_DIMX.Focus()
		If CBool(DAT_AREA.Enabled) = True Then DAT_AREA.Focus()
		Exit Sub
	End If

	If RELEFF <= 0 Then
		MsgBox("Unacceptable Pipe Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 1
		DAT_E.Focus()
		Exit Sub
	End If
	
	If DIAM1 <= 0 Then
		MsgBox("Unacceptable Supply 1 Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 1
		COMP_1.Focus()
		Exit Sub
	End If
	If LEN1 <= 0 Then
		MsgBox("Unacceptable Supply 1 Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 1
		COMP_1.Focus()
		Exit Sub
	End If
	
	' Inlet gauge pressure may be negative, but not below -P1A, so the absolute pressure cannot
	' drop below zero.
	If P1_IN < - P1A Then
		MsgBox("Unacceptable Supply 1 Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 1
		DAT_P1.Focus()
		Exit Sub
	End If
	If T1 <= 0 Then
		MsgBox("Unacceptable Supply 1 Inlet Temperature.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 1
		DAT_T1.Focus()
		Exit Sub
	End If
	If DEP_Q < 0 Then
		MsgBox("Unacceptable Maximum Flow Rate For Supply 1.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 1
		DAT_QLIM1.Focus()
		Exit Sub
	End If

	If IBRK <> 0 Then
		' This is a warning only: OK continues with the puncture, and Cancel returns to the damage
		' input.
		If (DIMD / DIAM1) > 0.75 Then
			If MsgBox("The Puncture Diameter Compared To The Equivalent Supply 1 Pipe Diameter Is Large (Ratio Greater Than 0.75) - Consider Using The Completely Severed Damage Option.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, "LantaNia Warning...") = MsgBoxResult.Cancel Then
				TAB.SelectedIndex = 0
				OPT_PUNCTURE.Focus()
				Exit Sub
			End If
		End If
	End If
	
	If IBRK <> 0 And shape_cor <= 0 Then
		MsgBox("Unacceptable Shape Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 0
		DAT_SHAPEFACT.Focus()
		Exit Sub
	End If
	
	If ICNT <> 0 Then
		If DIAM2 <= 0 Then
			MsgBox("Unacceptable Supply 2 Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TAB.SelectedIndex = 2
			COMP_2.Focus()
			Exit Sub
		End If
		
		If LEN2 <= 0 Then
			MsgBox("Unacceptable Supply 2 Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TAB.SelectedIndex = 2
			COMP_2.Focus()
			Exit Sub
		End If
		
		If P2_IN < - P2A Then
			MsgBox("Unacceptable Supply 2 Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
			TAB.SelectedIndex = 2
			DAT_P2.Focus()
			Exit Sub
		End If
		If T2 <= 0 Then
			MsgBox("Unacceptable Supply 2 Temperature.", MsgBoxStyle.Critical, "LantaNia Error...")
			TAB.SelectedIndex = 2
			DAT_T2.Focus()
			Exit Sub
		End If
		If DEP_Q2max < 0 Then
			MsgBox("Unacceptable Maximum Flow Rate For Supply 2.", MsgBoxStyle.Critical, "LantaNia Error...")
			TAB.SelectedIndex = 2
			DAT_QLIM2.Focus()
			Exit Sub
		End If
		If IBRK <> 0 And shape_cor <= 0 Then
			MsgBox("Unacceptable Shape Factor.", MsgBoxStyle.Critical, "LantaNia Error...")
			TAB.SelectedIndex = 0
			DAT_SHAPEFACT.Focus()
			Exit Sub
		End If
		
		If IBRK <> 0 Then
			If (DIMD / DIAM2) > 0.75 Then
				If MsgBox("The Puncture Diameter Compared To The Equivalent Supply 2 Pipe Diameter Is Large (Ratio Greater Than 0.75) - Consider Using The Completely Severed Damage Option.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, "LantaNia Warning...") = MsgBoxResult.Cancel Then
					TAB.SelectedIndex = 0
					OPT_PUNCTURE.Focus()
					Exit Sub
				End If
			End If
		End If
	End If
	
	If DUR_HR < 0 Then
		MsgBox("Unacceptable Duration Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 0
		DAT_HR.Focus()
		Exit Sub
	End If
	
	If DUR_MIN < 0 Then
		MsgBox("Unacceptable Duration Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 0
		DAT_MIN.Focus()
		Exit Sub
	End If
	
	' Each part may be zero, but their sum must be positive, so 0 h 0 min is rejected.
	If DUR_TIME <= 0 Then
		MsgBox("Unacceptable Duration Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 0
		DAT_HR.Focus()
		Exit Sub
	End If
	
	' A return of 0 ends the run with no message from this method.
	If Ck_GP_Values(GP, 1, 1, 0) = 0 Then Exit Sub
	
	If P1A < 0 Then
		MsgBox("Unacceptable Supply 1 Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 1
		DAT_Z1.Focus()
		Exit Sub
	End If
	
	If P2A < 0 Then
		MsgBox("Unacceptable Supply 2 Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 2
		DAT_Z2.Focus()
		Exit Sub
	End If
	If P3A < 0 Then
		MsgBox("Unacceptable Break Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 0
		DAT_ZBREAK.Focus()
		Exit Sub
	End If
	If UVOL < 0 Then
		MsgBox("Invalid Unit Cost Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		TAB.SelectedIndex = 0
		DAT_UNITVAL.Focus()
		Exit Sub
	End If
	
	If OPT_PUNCTURE.Checked = True Then
		' Squared diameters compare areas (each scaled by π/4). E.g. DIAM1 = 10, no supply 2 and
		' DIMD = 12 gives 144 > 100, so DIMD becomes 10. With two 10 supplies the cap is 200^0.5 ≈
		' 14.14. RED_DIMD marks the reduction for the output note.
		If DIMD ^ 2 > DIAM1 ^ 2 + DIAM2 ^ 2 Then
			If MsgBox("Unacceptable Puncture Size. The Area Of The Puncture Must Be Less Than The Combined Area Of The Supply Piping - Automatically Reduce & Continue...", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Warning...") <> MsgBoxResult.Yes Then
				TAB.SelectedIndex = 0
				If CBool(DAT_D.Enabled) = True Then DAT_D.Focus()
				If CBool(DAT_DIMX.Enabled) = True Then DAT_DIMX.Focus()
				If CBool(DAT_AREA.Enabled) = True Then DAT_AREA.Focus()
				Exit Sub
			End If
			DIMD = (DIAM1 ^ 2 + DIAM2 ^ 2) ^ 0.5
			RED_DIMD = -1
		End If
	End If

	ZF = 1
	' NITER counts restarts of the narrowing search, capped at 100.
	NITER = 0
	' The upper search bound is the higher of the supply inlet gauge pressures.
	If ICNT <> 0 Then
		If P2_IN > P1_IN Then
			PSI = P2_IN
		Else
			PSI = P1_IN
		End If
	Else
		PSI = P1_IN
	End If
	
	AA = PBREAKTEMP
	
	QTOL = 0
	
	'Set Mouse Pointer To Wait
	Call Set_App_Wait(-1)
	
	' Puncture: scan trial break pressures for a balance between the orifice flow and the supply
	' flow. Severed: the break stays at gauge 0, and the pipe flows are computed once.
	If IBRK <> 0 Then
CALCAGAIN: 
		NITER = NITER + 1
		
		' The interval [AA, PSI] is split into ten steps and tested from the low end; e.g. AA = 0
		' and PSI = 100 test 0, 10, …, 100.
		P_STEP = (PSI - AA) / 10
		
		For I = 0 To 10
			PBREAKTEMP = AA + (I * P_STEP)

			' With "Q", Eq_Bean returns in QSTOTAL the flow through the opening from the absolute
			' break pressure PBREAKTEMP + P3A to atmosphere P3A.
			Eq_Bean("Q", QSTOTAL, DIMD, PBREAKTEMP + P3A, P3A, TB, PB, TAVE, SG, CPCV, shape_cor)

			' A supply whose inlet pressure is not above the trial break pressure adds no flow.
			If P1_IN > PBREAKTEMP Then
				'Calc Pipe Flow At Current Pressure
				IFAULT = Calc_Pipe(EQ_COMP, "Q", DIAM1, LEN1, RELEFF, ROUGH1, Q1_SI, P1_IN, PBREAKTEMP, Z1_CONV, ZBREAK_SI, PB, TB, T1, SG, MU, CPCV, P1A, P3A, ZF, 0, DEP_SPD, POUT_out1, 0, 0, Nothing)
				If IFAULT <> 0 Then
					Call Set_App_Wait(0)
					MsgBox("Unacceptable Pipe Flow Equation.", MsgBoxStyle.Critical, "LantaNia Error...")
					TAB.SelectedIndex = 1
					LST_EQ.Focus()
					Exit Sub
				End If
			Else
				Q1_SI = 0
			End If
			
			If DEP_Q <> 0 Then
				If Q1_SI > DEP_Q Then Q1_SI = DEP_Q
			End If
			If P2_IN > PBREAKTEMP Then
				If ICNT <> 0 Then
					Call Calc_Pipe(EQ_COMP, "Q", DIAM2, LEN2, RELEFF2, ROUGH2, Q2_SI, P2_IN, PBREAKTEMP, Z2_CONV, ZBREAK_SI, PB, TB, T2, SG, MU, CPCV, P2A, P3A, ZF, 0, DEP_SPD2, POUT_out2, 0, 0, Nothing)
				Else
					Q2_SI = 0
				End If
			Else
				Q2_SI = 0
			End If
			
			If DEP_Q2max <> 0 Then
				If Q2_SI > DEP_Q2max Then Q2_SI = DEP_Q2max
			End If
			
			Q_CALC = Q1_SI + Q2_SI

			' Q_TOL and P_TOL are shared tolerances. The search succeeds on an absolute mismatch
			' below Q_TOL, or on a mismatch within 1% while the step is below 1% of P_TOL.
			If Math.Abs(Q_CALC - QSTOTAL) < Q_TOL Then
				QTOL = -1
				Exit For
			End If

			If QSTOTAL > 0 Then
				If Math.Abs(Q_CALC - QSTOTAL) / QSTOTAL <= 0.01 Then
					If P_STEP < P_TOL * 0.01 Then
						QTOL = -1
						Exit For
					End If
				End If
			End If
			
			' The first trial where the supply falls below the orifice flow brackets the balance
			' within the last step. The range becomes [PBREAKTEMP - P_STEP, PBREAKTEMP] and the
			' scan restarts with a step ten times finer; e.g. a crossing at 30 in 0..100 gives
			' 20..30 in steps of 1. After 100 restarts the scan just runs on to its end.
			If Q1_SI + Q2_SI < QSTOTAL Then
				If NITER < 100 Then
					AA = PBREAKTEMP - P_STEP
					PSI = PBREAKTEMP
					GoTo CALCAGAIN
				End If
			End If
		Next I
		
		' The reported total is the supply flow at the final trial. If no trial met a tolerance,
		' QTOL is still 0 and the error message replaces the results.
		QSTOTAL = Q1_SI + Q2_SI
	Else
		IFAULT = Calc_Pipe(EQ_COMP, "Q", DIAM1, LEN1, RELEFF, ROUGH1, Q1_SI, P1_IN, PBREAKTEMP, Z1_CONV, ZBREAK_SI, PB, TB, T1, SG, MU, CPCV, P1A, P3A, ZF, 0, DEP_SPD, POUT_out1, 0, 0, Nothing)
		If IFAULT <> 0 Then
			Call Set_App_Wait(0)
			MsgBox("Unacceptable Pipe Flow Equation.", MsgBoxStyle.Critical, "LantaNia Error...")
			TAB.SelectedIndex = 1
			LST_EQ.Focus()
			Exit Sub
		End If
		
		If DEP_Q <> 0 Then
			If Q1_SI > DEP_Q Then Q1_SI = DEP_Q
		End If
		If ICNT <> 0 Then
			Call Calc_Pipe(EQ_COMP, "Q", DIAM2, LEN2, RELEFF2, ROUGH2, Q2_SI, P2_IN, PBREAKTEMP, Z2_CONV, ZBREAK_SI, PB, TB, T2, SG, MU, CPCV, P2A, P3A, ZF, 0, DEP_SPD2, POUT_out2, 0, 0, Nothing)
		Else
			Q2_SI = 0
		End If
		If DEP_Q2max <> 0 Then
			If Q2_SI > DEP_Q2max Then Q2_SI = DEP_Q2max
		End If
		
		QSTOTAL = Q1_SI + Q2_SI
		QTOL = -1
	End If
	
	'Set Pointer To Normal
	Call Set_App_Wait(0)
	
	' QTOL is set to -1 by convergence or by the severed path, so 0 here means the search ended
	' without a balance.
	If QTOL = 0 Then GoTo Print

	DAT_Q1.Text = Format(Q1_SI / NCONV, DEC(6).FORMAT_STR)
	If ICNT <> 0 Then
		DAT_Q2.Text = Format(Q2_SI / NCONV, DEC(6).FORMAT_STR) & " " & UNIT_LST_QUS2.Text
	Else
		DAT_Q2.Text = ""
	End If
	
	If OPT_PUNCTURE.Checked = True Then GoTo SCK_ZB
	
	' For a severed break only, nonzero pressures returned by Calc_Pipe set the reported break
	' pressure. With two supplies, Calc_Pave combines the absolute values, and P3A is then
	' subtracted to give gauge pressure again.
	If POUT_out1 <> 0 Or POUT_out2 <> 0 Then
		If ICNT <> 0 Then
			PBREAKTEMP = Calc_Pave((POUT_out1 + P3A), (POUT_out2 + P3A)) - P3A
		Else
			PBREAKTEMP = POUT_out1
		End If
	End If
	
SCK_ZB: 
	DAT_PBREAK.Text = Format(PBREAKTEMP / PATM_CONV1, DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS.Text
	
	' Total flow times DUR_TIME in hours; e.g. a total of 400 over 2.5 h gives 1000 internal units
	' before conversion to the display unit.
	LOSTVOL = QSTOTAL * DUR_TIME
	DAT_LOSTVOL.Text = Format(LOSTVOL / Calc_Fact("VOLUS", (UNIT_LST_VOLUS2.Text), 0), DEC(16).FORMAT_STR)
	
	DAT_POUT1.Text = Format(POUT_out1 / PATM_CONV1, DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS.Text
	DAT_POUT2.Text = Format(POUT_out2 / PATM_CONV1, DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS.Text

	If OPT_PUNCTURE.Checked = True Then
		' The equivalent diameter goes back to the user's length unit through UFACT, with a note
		' when it was capped to the combined supply diameter.
		EQD_TEXT = Format(DIMD / UFACT, DEC(1).FORMAT_STR) & " " & user_area
		If RED_DIMD <> 0 Then EQD_TEXT = EQD_TEXT & " ***Reduced To Combined Supply Pipe Diameter"
		DAT_EQD.Text = EQD_TEXT
	End If
	
	' Cost is the lost volume times the per-internal-unit cost found in UVOL.
	DAT_VALUE.Text = Format(LOSTVOL * UVOL, DEC(36).FORMAT_STR) & " " & UNIT_LST_COSTUS.Text
	
	GoTo L_EXIT
	
Print: 
	
	MsgBox("Error Calculating Gas Loss.", MsgBoxStyle.Critical, "LantaNia Error...")

	DAT_Q1.Text = ""
	DAT_Q2.Text = ""
	DAT_PBREAK.Text = ""
	DAT_LOSTVOL.Text = ""
	DAT_POUT1.Text = ""
	DAT_POUT2.Text = ""
	DAT_EQD.Text = ""
	DAT_VALUE.Text = ""
	
L_EXIT: 
	
	' The CALC_DONE flag is set after both results and a failed search, but never after a
	' validation exit or a runtime error.
	CALC_DONE = 1
	CMD_CALC.Text = "Ca&lculate"
	
L_END: 
	
	On Error GoTo 0
	Exit Sub
	
' Errors can occur after the wait cursor was set, so it is cleared here. Resuming at L_END skips
' the CALC_DONE update.
ERR_HANDLER: 
	
	Call Set_App_Wait(0)
	
	MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
	Resume L_END
	
	
End Sub
End Class
