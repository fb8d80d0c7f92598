Partial Friend Class CalcHDD
	Inherits System.Windows.Forms.Form
	
	'UPGRADE_NOTE: DefInt A-Z statement was removed. Variables were explicitly declared as type Short. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD5B2-8AED-47FD-90B2-77CF57E697F6"'
	
	Private Sub Calculate()
		
		'********************************************************************************************
		'Subroutine To Calculate The Various Properties And Display The Results
		'
		'Called By CMD_Click
		'
		'Calls [FNCT_APP.Set_App_Wait], Calc_PPI_HDD, other internal VB6 functions,
		'VB message boxes, and forms
		'********************************************************************************************
		
		Dim D As Single
		' Most of these locals are plain working values; the unit factors convert each typed value
		' into the single unit set that Calc_PPI_HDD works in, and every displayed result is
		' divided by the same factor on the way back out.
		Dim OD As Single
		Dim DUS As Single
		Dim DAT_TEXT As String
		Dim ENT_ANG_RAD As Single, EXT_ANG_RAD As Single
		Dim MODULUS As Single
		Dim POISSON As Single
		Dim ENTRY_LENGTH_US As Single
		Dim OBST_LENGTH_US As Single
		Dim PIPE_THICK As Single
		Dim INTERVAL As Single
		Dim PIPE_DEN_US As Single
		Dim DEPTH_US As Single
		Dim SLURRY_DENSITY As Single
		Dim SLUR_COEFF As Single
		Dim SOIL_COEFF As Single
		Dim RADIUS_US As Single
		Dim DENS_UNIT_FAC As Single, RADIUS_UNIT_FAC As Single, PRES_UNIT_FAC As Single, LEN_UNIT_FAC As Single
		Dim LEN_UNIT As String
		Dim PRES_UNIT As String 'CUSTOMARY OR SI PRESSURE UNIT
		Dim WT_UNIT As String = ""
		Dim Z_UNIT_FAC As Single
		Dim area As Single
		Dim STAT_TO_TAN1 As Single, TAN2_TO_EXT As Single, TOT_LENGTH As Single
		Dim ENT_STRESS As Single, APEX_1_STRESS As Single, APEX_2_STRESS As Single, EXT_STRESS As Single
		Dim RADIUS_ENT As Single, RADIUS_EXT As Single
		Dim MAX_PUL_STRENGTH As Double
		Dim CRIT_COL_PRESS As Single, PPI_COLLAPSE_RATE As Single, COLLAPSE_PRESS As Single
		Dim ENT_PULL As Single, APEX_1_PULL As Single, APEX_2_PULL As Single, EXT_PULL As Single, ALLOW_PULL As Single
		Dim ROUGH As Single = 0
		' PTS_ARRAY, Z_ARRAY, STA_ARRAY and KEY_PTS start empty and are passed to Calc_PPI_HDD
		' with the other outputs; they are read only after that call returns 0, so they are
		' expected to come back filled.
		Dim PTS_ARRAY(-1) As Single
		Dim Z_ARRAY(-1) As Single
		Dim PTS_STA(-1) As Single
		Dim PTS_DEP(-1) As Single
		Dim STA_ARRAY(-1, -1) As Single
		' Only indexes 0 to 3 are read below, as the exit, second tangent, first tangent and entry
		' positions within PTS_ARRAY.
		Dim KEY_PTS(4) As Single
		Dim PPI_RESPONSE As Short
		Dim NUM_PTS As Integer
		Dim CRIT_YLD As Single
		Dim ANG_UNIT_FAC As Single
		Dim KEY_PT As Short
		Dim CYL_PT As Short
		Dim ARRAY_POS As Integer
		Dim GRID_ROW As Integer
		Dim TOTAL_NUM_CYL_POINTS As Single = 0
		
		
		Dim fact_type As String
		fact_type = "DUS"
		Dim val As String
		Dim maxval As Single = 0
		' DUS converts the diameter unit picked in UNIT_LST_DUS and is applied to both the typed
		' outside diameter and the wall thickness.
		DUS = FNCT_CALCFACT.Calc_Fact(fact_type, UNIT_LST_DUS.Text, 0)
		
		'SECONDARY CONVERSIONS
		'CONDUIT PROPERTIES
		Dim prev_OD As String
		prev_OD = DAT_LST_OD.Text
		' A diameter that Find_D recognises supplies OD, wall thickness, inside diameter and roughness
		' together; otherwise the typed values are used, e.g. OD 10 and wall 0.5 give D = 10 - 2 *
		' 0.5 = 9.
		If FNCT_PROP.Find_D(prev_OD, OD, PIPE_THICK, D, ROUGH, 0, 0) = False Then
			OD = CVal(prev_OD) * DUS
			PIPE_THICK = CVal(DAT_THICK.Text) * DUS
			D = OD - (2 * PIPE_THICK)
		End If
		
		' ANG_UNIT_FAC is reused further down for the force unit, so it holds the angle factor
		' only until the pull results are formatted.
		ANG_UNIT_FAC = Calc_Fact_Angle("ANGLE", UNIT_LST_ANGLEUS.Text, 0)
		ENT_ANG_RAD = CVal(DAT_ENTRY_ANGLE.Text) * ANG_UNIT_FAC
		EXT_ANG_RAD = CVal(DAT_EXIT_ANGLE.Text) * ANG_UNIT_FAC
		
		PRES_UNIT = UNIT_LST_SUS.Text
		PRES_UNIT_FAC = FNCT_CALCFACT.Calc_Fact("PUS", PRES_UNIT, 0)
		MODULUS = CVal(DAT_MODULUS.Text) * PRES_UNIT_FAC
		POISSON = CVal(DAT_POISSON.Text)
		LEN_UNIT = UNIT_LST_LUS.Text
		LEN_UNIT_FAC = FNCT_CALCFACT.Calc_Fact("LUS", LEN_UNIT, 0)
		ENTRY_LENGTH_US = CVal(DAT_ENTRY_LENGTH.Text) * LEN_UNIT_FAC
		OBST_LENGTH_US = CVal(DAT_OBST_LENGTH.Text) * LEN_UNIT_FAC
		DENS_UNIT_FAC = FNCT_CALCFACT.Calc_Fact("DENSITY_WT", UNIT_LST_DENUS.Text, 0)
		PIPE_DEN_US = CVal(DAT_PIPE_DENSITY.Text) * DENS_UNIT_FAC
		Z_UNIT_FAC = FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_ZUS.Text, 0)
		DEPTH_US = CVal(DAT_DEPTH.Text) * Z_UNIT_FAC
		INTERVAL = CVal(DAT_INTERVAL.Text) * LEN_UNIT_FAC
		' DENS_UNIT_FAC is overwritten here with the slurry density unit, which is why the pipe
		' density must already have been converted above.
		DENS_UNIT_FAC = FNCT_CALCFACT.Calc_Fact("DENSITY_WT", UNIT_LST_DENUS2.Text, 0)
		SLURRY_DENSITY = CVal(DAT_SLURRY_DENSITY.Text) * DENS_UNIT_FAC
		SLUR_COEFF = CVal(DAT_SLURRY_COEFF.Text)
		SOIL_COEFF = CVal(DAT_SOIL_COEFF.Text)
		RADIUS_UNIT_FAC = FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_RADIUS.Text, 0)
		RADIUS_US = CVal(DAT_RADIUS.Text) * RADIUS_UNIT_FAC
		
		'INITIAL ERROR CHECKS
		If PIPE_THICK <= 0 Then
			MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_THICK.Focus()
			Return
		End If
		If OD <= 0 Then
			MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_LST_OD.Focus()
			Return
		End If
		' A wall of half the OD or more leaves no inside diameter and is rejected.
		If 2 * PIPE_THICK >= OD Then
			MsgBox("Calculation Error - Wall Thickness Value Cannot Be Larger Than Outside Diameter.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			Return
		End If
		
		' The 0 to 90 degree bounds are compared against the angle after multiplying by ANG_UNIT_FAC, so
		' the upper bound is expressed in radians as PI / 2, rounded to Single like the angles so
		' that 90 degrees itself passes.
		If ENT_ANG_RAD > CSng(Math.PI / 2) Or ENT_ANG_RAD < 0 Then
			MsgBox("Unacceptable Pipe Entry Angle Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_ENTRY_ANGLE.Focus()
			Return
		End If
		If EXT_ANG_RAD > CSng(Math.PI / 2) Or EXT_ANG_RAD < 0 Then
			MsgBox("Unacceptable Pipe Exit Angle Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_EXIT_ANGLE.Focus()
			Return
		End If
		If ENTRY_LENGTH_US < 0 Then
			MsgBox("Calculation Error - Pipe Entry Length Value Should Be Positive.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_ENTRY_LENGTH.Focus()
			Return
		End If
		If PIPE_DEN_US < 0 Then
			MsgBox("Calculation Error - Pipe Material Density Value Should Be Positive.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_PIPE_DENSITY.Focus()
			Return
		End If
		' Zero passes this test; a zero or negative interval is reported later through response
		' code -3 from Calc_PPI_HDD.
		If INTERVAL < 0 Then
			MsgBox("Unacceptable Stationing Interval Values.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 1
			DAT_INTERVAL.Focus()
			Return
		End If
		If SLURRY_DENSITY < 0 Then
			MsgBox("Calculation Error - Slurry Density Value Should Be Positive.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 1
			DAT_SLURRY_DENSITY.Focus()
			Return
		End If
		If SLUR_COEFF < 0 Then
			MsgBox("Unacceptable Slurry Friction Coefficient Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 1
			DAT_SLURRY_COEFF.Focus()
			Return
		End If
		If SOIL_COEFF < 0 Then
			MsgBox("Unacceptable Soil Friction Coefficient Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 1
			DAT_SOIL_COEFF.Focus()
			Return
		End If
		
		' The wait state is switched on around the calculation and switched off again before any
		' error message, so an early return never leaves it on.
		Set_App_Wait(-1)
		
		' Only method 0 calls Calc_PPI_HDD; it takes the converted inputs first, then the
		' variables it fills: pulls, lengths, stresses, yield and collapse limits, radii, the
		' point and depth arrays, the stationing table and the key point indexes.
		Select Case CALC_METHOD
			Case 0
				'CALCULATE IN N/MM2 METHOD
				PPI_RESPONSE = Calc_PPI_HDD(OD, PIPE_THICK, ENT_ANG_RAD, EXT_ANG_RAD, PIPE_DEN_US, SLURRY_DENSITY, MODULUS, POISSON, DEPTH_US, SLUR_COEFF, SOIL_COEFF, ENT_PULL, APEX_1_PULL, APEX_2_PULL, EXT_PULL, ALLOW_PULL, ENTRY_LENGTH_US, STAT_TO_TAN1, OBST_LENGTH_US, TAN2_TO_EXT, TOT_LENGTH, ENT_STRESS, APEX_1_STRESS, APEX_2_STRESS, EXT_STRESS, CRIT_YLD, PPI_COLLAPSE_RATE, CRIT_COL_PRESS, RADIUS_ENT, RADIUS_EXT, TOTAL_NUM_CYL_POINTS, INTERVAL, PTS_ARRAY, Z_ARRAY, STA_ARRAY, KEY_PTS)
		End Select
		
		Set_App_Wait(0)
		
		'ERROR CHECK RESPONSE
		Select Case PPI_RESPONSE
			' Codes -1 to -3 stop before any grid, chart or table output; any other code falls
			' through and the results are displayed.
			Case -1
				MsgBox("Calculation Error - Maximum Allowable Stress Exceeded With Current Configuration.", MsgBoxStyle.Critical, "LantaNia Error...")
				Return
			Case -2
				MsgBox("Calculation Error - Existing Stress Exceeds The SMYS Value With Current Configuration.", MsgBoxStyle.Critical, "LantaNia Error...")
				Return
			Case -3
				MsgBox("Calculation Error - Make Sure Stationing Interval Is Not Less Than Or Equal To Zero.", MsgBoxStyle.Critical, "LantaNia Error...")
				Return
			Case 0
				'NO ERROR - PROCEED WITH GRAPHING AND DISPLAY
		End Select
		
		Set_App_Wait(-1)
		
		'GRAPH ARRAYS
		ReDim PTS_STA(2)
		ReDim PTS_DEP(2)
		PTS_STA(0) = PTS_ARRAY(0)
		PTS_STA(1) = PTS_ARRAY(UBound(PTS_ARRAY))
		PTS_DEP(0) = 0
		PTS_DEP(1) = 0
		
		'CALCULATE THE MAXIMUM PULLING STRENGTH
		ANG_UNIT_FAC = FNCT_CALCFACT.Calc_Fact("WTUS", UNIT_LST_FORCEUS.Text, 0)
		' Starting at 0 means the reported maximum is never negative; e.g. pulls of 10, 25, 30 and
		' 28 give 30.
		MAX_PUL_STRENGTH = 0
		
		If ENT_PULL > MAX_PUL_STRENGTH Then MAX_PUL_STRENGTH = ENT_PULL
		If APEX_1_PULL > MAX_PUL_STRENGTH Then MAX_PUL_STRENGTH = APEX_1_PULL
		If APEX_2_PULL > MAX_PUL_STRENGTH Then MAX_PUL_STRENGTH = APEX_2_PULL
		If EXT_PULL > MAX_PUL_STRENGTH Then MAX_PUL_STRENGTH = EXT_PULL
		
		DAT_MAXPULL.Text = Format(MAX_PUL_STRENGTH / ANG_UNIT_FAC, DEC(10).FORMAT_STR)
		DAT_PULLALLOW.Text = Format(ALLOW_PULL / ANG_UNIT_FAC, DEC(10).FORMAT_STR)
		pre_output_unit_fact = ANG_UNIT_FAC
		
		'SET UP THE UNIT STRING DEPENDING ON THE PRESSURE UNIT
		Select Case PRES_UNIT
			Case "Atmosphere", "GPa", "kPa", "Millibar", "mm-H20", "mm-Hg", "MPa", "Pascals"
				WT_UNIT = "KNEWTON"
			Case "Inches H20", "Inches Hg", "Ksi", "Osi", "Psi"
				WT_UNIT = "KIP"
			Case "Feet H20", "Psf"
				WT_UNIT = "KIP"
			Case "kg/cm2", "kg/m2"
				WT_UNIT = "KGF"
		End Select
		
		'CONVERT TO N OR LB CRITICAL COLLAPSE PRESSURE
		val = "WT/LUS"
		area = FNCT_CALCFACT.Calc_Fact(val, WT_UNIT, 0)
		COLLAPSE_PRESS = COLLAPSE_PRESS / area
		
		'THE FOLLOWING LINES ARE USED TO ADD DATA POINT TO THE MAIN RESULTS GRID.
		'ADD NEW ROWS
		GRID_ROW = 0
		GRD.Rows.Add()
		
		' Column 0 names the result, column 1 holds the computed value in the chosen unit and
		' column 2 holds the limit with OK or FAIL, or N/A for plain lengths.
		GRD.Rows(GRID_ROW).Cells(0).Value = "Total Horizontal Length"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(TOT_LENGTH / LEN_UNIT_FAC, DEC(9).FORMAT_STR) & " " & LEN_UNIT
		GRD.Rows(GRID_ROW).Cells(2).Value = "N/A"
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Horizontal Length From Entry To First Tangent"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(STAT_TO_TAN1 / LEN_UNIT_FAC, DEC(9).FORMAT_STR) & " " & LEN_UNIT
		GRD.Rows(GRID_ROW).Cells(2).Value = "N/A"
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Horizontal Length From Second Tangent To Exit"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(TAN2_TO_EXT / LEN_UNIT_FAC, DEC(9).FORMAT_STR) & " " & LEN_UNIT
		GRD.Rows(GRID_ROW).Cells(2).Value = "N/A"
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Average Entry Radius Of Curvature"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(RADIUS_ENT / RADIUS_UNIT_FAC, DEC(9).FORMAT_STR) & " " & UNIT_LST_RADIUS.Text
		' A radius fails when it is tighter than the minimum radius entered; e.g. a computed 900
		' against a limit of 1000 fails, while exactly 1000 passes.
		If RADIUS_ENT < RADIUS_US Then
			' Only failing values are coloured red; passing rows keep the grid's default colour.
			GRD.Rows(GRID_ROW).Cells(1).Style.ForeColor = Set_VB_Color(RED)
			DAT_TEXT = " - FAIL"
		Else
			DAT_TEXT = " - OK"
		End If
		GRD.Rows(GRID_ROW).Cells(2).Value = Format(RADIUS_US / RADIUS_UNIT_FAC, DEC(9).FORMAT_STR) & " " & UNIT_LST_RADIUS.Text & DAT_TEXT
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Average Exit Radius Of Curvature"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(RADIUS_EXT / RADIUS_UNIT_FAC, DEC(9).FORMAT_STR) & " " & UNIT_LST_RADIUS.Text
		If RADIUS_EXT < RADIUS_US Then
			GRD.Rows(GRID_ROW).Cells(1).Style.ForeColor = Set_VB_Color(RED)
			DAT_TEXT = " - FAIL"
		Else
			DAT_TEXT = " - OK"
		End If
		GRD.Rows(GRID_ROW).Cells(2).Value = Format(RADIUS_US / RADIUS_UNIT_FAC, DEC(9).FORMAT_STR) & " " & UNIT_LST_RADIUS.Text & DAT_TEXT
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Critical Collapse (Buckling) Pressure"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(CRIT_COL_PRESS / PRES_UNIT_FAC, DEC(10).FORMAT_STR) & " " & PRES_UNIT
		' Collapse fails when the critical collapse pressure is greater than the collapse rating
		' returned with it; equal values pass.
		If CRIT_COL_PRESS > PPI_COLLAPSE_RATE Then
			GRD.Rows(GRID_ROW).Cells(1).Style.ForeColor = Set_VB_Color(RED)
			DAT_TEXT = " - FAIL"
		Else
			DAT_TEXT = " - OK"
		End If
		GRD.Rows(GRID_ROW).Cells(2).Value = Format(PPI_COLLAPSE_RATE / PRES_UNIT_FAC, DEC(10).FORMAT_STR) & " " & PRES_UNIT & DAT_TEXT
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Stress At Point Of Entry"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(ENT_STRESS / PRES_UNIT_FAC, DEC(33).FORMAT_STR) & " " & PRES_UNIT
		' Each of the four stress points is checked against the same CRIT_YLD limit, and a stress
		' equal to the limit passes.
		If ENT_STRESS > CRIT_YLD Then
			GRD.Rows(GRID_ROW).Cells(1).Style.ForeColor = Set_VB_Color(RED)
			DAT_TEXT = " - FAIL"
		Else
			DAT_TEXT = " - OK"
		End If
		GRD.Rows(GRID_ROW).Cells(2).Value = Format(CRIT_YLD / PRES_UNIT_FAC, DEC(33).FORMAT_STR) & " " & PRES_UNIT & DAT_TEXT
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Stress At First Tangent Point"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(APEX_1_STRESS / PRES_UNIT_FAC, DEC(33).FORMAT_STR) & " " & PRES_UNIT
		If APEX_1_STRESS > CRIT_YLD Then
			GRD.Rows(GRID_ROW).Cells(1).Style.ForeColor = Set_VB_Color(RED)
			DAT_TEXT = " - FAIL"
		Else
			DAT_TEXT = " - OK"
		End If
		GRD.Rows(GRID_ROW).Cells(2).Value = Format(CRIT_YLD / PRES_UNIT_FAC, DEC(33).FORMAT_STR) & " " & PRES_UNIT & DAT_TEXT
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Stress At Second Tangent Point"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(APEX_2_STRESS / PRES_UNIT_FAC, DEC(33).FORMAT_STR) & " " & PRES_UNIT
		If APEX_2_STRESS > CRIT_YLD Then
			GRD.Rows(GRID_ROW).Cells(1).Style.ForeColor = Set_VB_Color(RED)
			DAT_TEXT = " - FAIL"
		Else
			DAT_TEXT = " - OK"
		End If
		GRD.Rows(GRID_ROW).Cells(2).Value = Format(CRIT_YLD / PRES_UNIT_FAC, DEC(33).FORMAT_STR) & " " & PRES_UNIT & DAT_TEXT
		
		GRID_ROW = GRID_ROW + 1
		GRD.Rows.Add()
		GRD.Rows(GRID_ROW).Cells(0).Value = "Stress At Point Of Exit"
		GRD.Rows(GRID_ROW).Cells(1).Value = Format(EXT_STRESS / PRES_UNIT_FAC, DEC(33).FORMAT_STR) & " " & PRES_UNIT
		If EXT_STRESS > CRIT_YLD Then
			GRD.Rows(GRID_ROW).Cells(1).Style.ForeColor = Set_VB_Color(RED)
			DAT_TEXT = " - FAIL"
		Else
			DAT_TEXT = " - OK"
		End If
		GRD.Rows(GRID_ROW).Cells(2).Value = Format(CRIT_YLD / PRES_UNIT_FAC, DEC(33).FORMAT_STR) & " " & PRES_UNIT & DAT_TEXT
		
		'GRAPHING CODE BEGINS HERE
		GRF_BORE.Visible = True
		LBL_GRF_NT_COMPUTED.Visible = False
		
		'DO PATH GRAPHING
		'SET THE AXES STUFF
		GRF_BORE.ChartAreas(0).AxisX.Title = "Horizontal Length [" & LEN_UNIT & "]"
		GRF_BORE.ChartAreas(0).AxisY.Title = "Pipe Depth [" & UNIT_LST_ZUS.Text & "]"
		
		'FIRST SERIES
		'THE MAIN PATH LINE
		For ARRAY_POS = 0 To UBound(PTS_ARRAY)
			GRF_BORE.Series(0).Points.AddXY(PTS_ARRAY(ARRAY_POS) / LEN_UNIT_FAC, Z_ARRAY(ARRAY_POS) / Z_UNIT_FAC)
		Next
		GRF_BORE.Series(0).BorderWidth = 3
		
		'SET THE INTERVAL
		GRF_BORE.ChartAreas(0).AxisX.Interval = CVal(DAT_INTERVAL.Text)
		' The axis is clamped to the first and last path stations so the plot matches the ground
		' line.
		GRF_BORE.ChartAreas(0).AxisX.Minimum = PTS_ARRAY(0) / LEN_UNIT_FAC
		GRF_BORE.ChartAreas(0).AxisX.Maximum = PTS_ARRAY(UBound(PTS_ARRAY)) / LEN_UNIT_FAC
		
		'PLOT THE KEY POINTS
		For KEY_PT = 0 To 3
			GRF_BORE.Series(1).Points.AddXY(PTS_ARRAY(KEY_PTS(KEY_PT)) / LEN_UNIT_FAC, Z_ARRAY(KEY_PTS(KEY_PT)) / Z_UNIT_FAC)
			Select Case KEY_PT
				Case 0
					GRF_BORE.Series(1).Points(KEY_PT).Label = "Point Of Exit"
					GRF_BORE.Series(1).Points(KEY_PT).LabelBackColor = Set_VB_Color(WINDOW_BACKGROUND)
				Case 1
					GRF_BORE.Series(1).Points(KEY_PT).Label = "2nd Tangent"
					GRF_BORE.Series(1).Points(KEY_PT).LabelBackColor = Set_VB_Color(WINDOW_BACKGROUND)
				Case 2
					GRF_BORE.Series(1).Points(KEY_PT).Label = "1st Tangent"
					GRF_BORE.Series(1).Points(KEY_PT).LabelBackColor = Set_VB_Color(WINDOW_BACKGROUND)
				Case 3
					GRF_BORE.Series(1).Points(KEY_PT).Label = "Point Of Entry"
					GRF_BORE.Series(1).Points(KEY_PT).LabelBackColor = Set_VB_Color(WINDOW_BACKGROUND)
			End Select
		Next
		
		'GROUND AND OBSTACLE LINES
		GRF_BORE.Series(2).Points.AddXY(PTS_STA(0) / LEN_UNIT_FAC, PTS_DEP(0) / Z_UNIT_FAC)
		GRF_BORE.Series(2).Points.AddXY(PTS_STA(1) / LEN_UNIT_FAC, PTS_DEP(1) / Z_UNIT_FAC)
		GRF_BORE.Series(2).BorderWidth = 3
		
		'NOW DO THE STATIONING TABLE
		GRD_STA.ColumnCount = 2
		GRD_STA.Columns(0).HeaderText = "Station [" & LEN_UNIT & "]"
		GRD_STA.Columns(1).HeaderText = "Depth [" & UNIT_LST_ZUS.Text & "]"
		GRD_STA.Visible = True
		LBL_LOPROF.Visible = True
		LBL_STAT_NT_COMPUTED.Visible = False
		
		Dim STR_KEY_PTS As String
		
		KEY_PT = 0 'INITIALIZE KEY PT COUNTER VARIABLE
		'THEN THE STATIONING ARRAY
		For ARRAY_POS = 1 To CInt(STA_ARRAY(0, 0))
			
			STR_KEY_PTS = ""
			
			' Labels are matched by exact equality of the station value with the key point's
			' station, and KEY_PT advances only on a match, so the key points must occur in the
			' table in KEY_PTS order: exit, second tangent, first tangent, entry.
			If STA_ARRAY(ARRAY_POS, 0) = PTS_ARRAY(KEY_PTS(KEY_PT)) Then
				
				Select Case KEY_PT
					Case 0
						STR_KEY_PTS = " Point Of Exit"
					Case 1
						STR_KEY_PTS = " Second Tangent Point"
					Case 2
						STR_KEY_PTS = " First Tangent Point"
					Case 3
						STR_KEY_PTS = " Point Of Entry"
				End Select
				
				KEY_PT = KEY_PT + 1
				
			End If
			
			' NUM_PTS starts at 0 and tracks the row just added, which assumes GRD_STA held no
			' rows before this loop.
			GRD_STA.Rows.Add()
			'THIS IS A WORKAROUND FOR A STUPID USER FORMATTING PROBLEM
			GRD_STA.Rows(NUM_PTS).Cells(0).Value = Station_Format(Format(STA_ARRAY(ARRAY_POS, 0) / LEN_UNIT_FAC, ""), 0) & STR_KEY_PTS
			' Depth is shown to three decimals in the depth unit, e.g. 12.3456 becomes 12.346.
			GRD_STA.Rows(NUM_PTS).Cells(1).Value = Format(STA_ARRAY(ARRAY_POS, 1) / Z_UNIT_FAC, "0.000")
			NUM_PTS = NUM_PTS + 1
			
		Next
		
		Set_App_Wait(0)
		
		' The copy and save menus become available only after a complete run, and CALC_DONE = 1
		' marks that results are on screen.
		MENU_COPY_GRF.Enabled = True
		MENU_SAVE_GRF.Enabled = True
		MENU_COPY_STA.Enabled = True
		CALC_DONE = 1
		CMD_CALC.Text = "Ca&lculate"
		
	End Sub
End Class
