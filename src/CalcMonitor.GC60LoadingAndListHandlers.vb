Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Partial Class CalcMonitor
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Fills the station form from a saved text file, reading every field in one fixed order that
	''' must match the file's layout exactly, and branching on verno where the layout differs. The
	''' handlers that follow keep unit labels and limit-grid unit cells in step with the unit lists.
	''' The configuration handler redraws the regulator diagram and then calls both regulator
	''' handlers, which recompute capacity ratings from LST_CONFIG and LST_MODE. Nearly every
	''' handler ends with Clear_Form, and the loader and the regulator handlers set CALC_OK to 0.
	''' </summary>
	Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
		Dim FILENO As Short, K As Short
		Dim A As Short, I As Short
		Dim NUS As String, Q1 As String
		Dim NXT As String
		NXT = ""
		Dim NUM_R As Single
		Dim FILE_TITLE As String
		FILE_TITLE = ""

		' With Resume Next, a failed read does not stop the load: the target variable keeps its
		' last value and later controls may show that earlier value; normal error handling returns
		' only after FileClose.
		On Error Resume Next
		CALC_OK = 0

		FILENO = FreeFile()
		FileOpen(FILENO, DATAFILE, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
		' Input takes the first comma-delimited field, and LineInput then drops the rest of that
		' line, so numeric reading starts on the next line.
		Input(FILENO, NXT)
		NXT = LineInput(FILENO)
		Input(FILENO, NUM_R)
		' The format shows at most ten decimals and no trailing zeros, so 2.50 shows as "2.5" and
		' 3 shows as "3".
		DAT_EFF_D.Text = Format(NUM_R, "0.##########") 'EFFICIENCY DEATING
		Input(FILENO, NUM_R)
		DAT_EFF_I.Text = Format(NUM_R, "0.##########") 'EFFICIENCY INTERMEDIATE
		Input(FILENO, NUM_R)
		DAT_EFF_S.Text = Format(NUM_R, "0.##########") 'EFFICIENCY UPSTREAM
		Input(FILENO, NUM_R)
		DAT_MAOPDN.Text = Format(NUM_R, "0.##########") 'MAOP DOWNSTREAM
		Input(FILENO, NUM_R) : DAT_MAOPINT.Text = Format(NUM_R, "0.##########") 'MAOP INTERMEDIATE
		Input(FILENO, NUM_R) : DAT_MAOPOUT.Text = Format(NUM_R, "0.##########") 'MAOP OUTLET
		Input(FILENO, NUM_R) : DAT_MAOPUP.Text = Format(NUM_R, "0.##########") 'MAOP UPSTREAM
		Input(FILENO, NUM_R) : DAT_PIN_S.Text = Format(NUM_R, "0.##########") 'INTERMEDIATE PRESSURE
		Input(FILENO, NUM_R) : DAT_PMON_UP.Text = Format(NUM_R, "0.##########") 'UPSTREAM WORKING MONITOR SET PRESS
		Input(FILENO, NUM_R) : DAT_PSET_DN.Text = Format(NUM_R, "0.##########") 'DNSTREAM CONTROLLING SET PRESS
		Input(FILENO, NUM_R) : DAT_PSET_UP.Text = Format(NUM_R, "0.##########") 'UPSTREAM MONITOR SET PRESS
		Input(FILENO, NUM_R) : DAT_QREQ.Text = Format(NUM_R, "0.##########") 'FLOW SPECIFIED
		Input(FILENO, NUM_R) : DAT_T_S.Text = Format(NUM_R, "0.##########") 'TEMPERATURE
		Input(FILENO, NUM_R) : DAT_Z.Text = Format(NUM_R, "0.##########") 'Z FACTOR
		' Text fields are read as whole lines so embedded commas survive; the previous-work-orders
		' line goes through MakeStr instead of Trim.
		NXT = LineInput(FILENO) : DAT_BY.Text = Trim(NXT) '  BY
		NXT = LineInput(FILENO) : DAT_DATE.Text = Trim(NXT) '  DATE
		NXT = LineInput(FILENO) : DAT_DIST_ID.Text = Trim(NXT) '  DISTRICT ID
		NXT = LineInput(FILENO) : DAT_LEGAL.Text = Trim(NXT) '  LEGAL
		NXT = LineInput(FILENO) : DAT_LOC.Text = Trim(NXT) '  LOCATION
		NXT = LineInput(FILENO) : DAT_NEXT.Text = Trim(NXT) '  NEXT
		NXT = LineInput(FILENO) : DAT_PREVIOUS.Text = MakeStr(NXT) '  PREVIOUS WORK ORDERS
		NXT = LineInput(FILENO) : DAT_STA_ID.Text = Trim(NXT) '  STATION ID
		NXT = LineInput(FILENO) : DAT_STA_DESC.Text = Trim(NXT) '  STATION DESCRIPTION
		Input(FILENO, NXT) : Call Set_List(UNIT_LST_EUS, NXT)
		Input(FILENO, NXT) : Call Set_List(UNIT_LST_PUS1, NXT)
		Input(FILENO, NXT) : Call Set_List(UNIT_LST_PUS2, NXT)
		Input(FILENO, NXT) : Call Set_List(UNIT_LST_PUS3, NXT)
		Input(FILENO, NXT) : Call Set_List(UNIT_LST_PUS4, NXT)
		Input(FILENO, NXT) : Call Set_List(UNIT_LST_QUS, NXT)
		Input(FILENO, NXT) : Call Set_List(UNIT_LST_TUS, NXT)
		Input(FILENO, NXT) : Call Set_List(UNIT_LST_VELUS, NXT)
		Dim TEMP_S As String
		TEMP_S = ""
		' The Z unit is held here and applied to UNIT_LST_ZUS only after the file is closed and
		' error handling is restored.
		Input(FILENO, TEMP_S)  '30
		Input(FILENO, K) : Call Set_List_Itemdata(LST_MODE, K) 'set based on current training location data  '31
		Input(FILENO, K) : Call Set_List_Itemdata(LST_CONFIG, K) '32
		' Files with verno above 60 store both regulator selections as text lines; older files
		' store an item-data number read with Input, so verno 61 reads two lines and verno 60
		' reads two integers.
		If verno > 60 Then
			NXT = LineInput(FILENO)
			Call Set_List(DAT_LST_DNREG, NXT) ' File 287
			NXT = LineInput(FILENO)
			Call Set_List(DAT_LST_UPREG, NXT) '  active configuration  'reg 286
		Else
			Input(FILENO, K) : Call Set_List_Itemdata(DAT_LST_DNREG, K) '34
			Input(FILENO, K) : Call Set_List_Itemdata(DAT_LST_UPREG, K) 'reg 286
		End If
		Input(FILENO, K) : Call Set_List_Itemdata(DAT_LST_EQ_D, K) '  activespare equipment downstream '35
		Input(FILENO, K) : Call Set_List_Itemdata(DAT_LST_EQ_I, K) '  activespare equipment intermediate '36
		Input(FILENO, K) : Call Set_List_Itemdata(DAT_LST_EQ_S, K) '  activespare equipment upstream *+1 '37
		COMP_SUPPLY.Items.Clear()
		' A is the last index, not a count: A = 2 reads three lines and any negative value reads
		' none; blank entries are still consumed, which keeps the file position aligned, but they
		' are not added.
		Input(FILENO, A) '38
		If A >= 0 Then
			For I = 0 To A
				NUS = LineInput(FILENO)
				Q1 = MakeStr(NUS)
				If Q1 <> "" Then COMP_SUPPLY.Items.Add(Q1)
			Next I
		End If

		COMP_INT.Items.Clear()
		Input(FILENO, A) 'reg 328
		If A >= 0 Then
			For I = 0 To A
				NUS = LineInput(FILENO)
				Q1 = MakeStr(NUS)
				If Q1 <> "" Then COMP_INT.Items.Add(Q1)
			Next I
		End If

		COMP_OUT.Items.Clear()
		Input(FILENO, A) 'Reg 430
		If A >= 0 Then
			For I = 0 To A
				NUS = LineInput(FILENO)
				Q1 = MakeStr(NUS)
				If Q1 <> "" Then COMP_OUT.Items.Add(Q1)
			Next I
		End If

		' The four component lists must stay in file order: supply, intermediate, outlet,
		' downstream.
		COMP_DOWN.Items.Clear()
		Input(FILENO, A) '39
		If A >= 0 Then
			For I = 0 To A
				NUS = LineInput(FILENO)
				Q1 = MakeStr(NUS)
				If Q1 <> "" Then COMP_DOWN.Items.Add(Q1)
			Next I
		End If

		Input(FILENO, K) : Call Set_List_Itemdata(LST_MDL, K) '  model '41
		Input(FILENO, K) : Call Set_List_Itemdata(LST_CODE, K) '  model '42
		' The version flag passed to Read_GP_GC60 fills GP, and Set_Patm must come after it
		' because it uses GP.PATM_METHOD.
		If verno > 60 Then
			Call Read_GP_GC60(FILENO, GP, 1)
		Else
			Call Read_GP_GC60(FILENO, GP, 0)
		End If

		Call Set_Patm(GP.PATM_METHOD)
		With GRD_REQS '129
			' Each grid row consumes three items: a factor, a spec line and a PRTG value, so the
			' file must have as many entries as the grid has rows; a zero factor is shown as a
			' blank cell.
			For I = 0 To .RowCount - 1
				Input(FILENO, NUS) : NUM_R = CVal(NUS) '(1,*)
				If NUM_R <> 0 Then
					.Rows(I).Cells("D_FACT").Value = Format(NUM_R, "0.##########")
				Else
					.Rows(I).Cells("D_FACT").Value = ""
				End If
				NUS = LineInput(FILENO)
				.Rows(I).Cells("SPEC").Value = NUS
				Input(FILENO, NUM_R) : PRTG(I) = NUM_R
			Next I
		End With

		FILE_TITLE = ""
		' The first read is thrown away, and the second becomes the check state through CShort, so
		' "1" gives Checked and "0" gives Unchecked.
		Input(FILENO, FILE_TITLE) '(1,*)
		Input(FILENO, FILE_TITLE)
		CK_INCLUDE.CheckState = CShort(FILE_TITLE)

		' Limit-grid rows 0 to 2 take columns 1 and 2 from consecutive fields, with one field
		' skipped between rows.
		Input(FILENO, FILE_TITLE)
		GRD_LIMITS.Rows(0).Cells(1).Value = FILE_TITLE
		Input(FILENO, FILE_TITLE)
		GRD_LIMITS.Rows(0).Cells(2).Value = FILE_TITLE
		Input(FILENO, FILE_TITLE) '(1,*)
		Input(FILENO, FILE_TITLE) '(2,*)
		GRD_LIMITS.Rows(1).Cells(1).Value = FILE_TITLE
		Input(FILENO, FILE_TITLE)
		GRD_LIMITS.Rows(1).Cells(2).Value = FILE_TITLE
		Input(FILENO, FILE_TITLE) '(1,*)
		Input(FILENO, FILE_TITLE) '(2,*)
		GRD_LIMITS.Rows(2).Cells(1).Value = FILE_TITLE
		Input(FILENO, FILE_TITLE)
		GRD_LIMITS.Rows(2).Cells(2).Value = FILE_TITLE
		' These six fields are read only to advance past them.
		Input(FILENO, FILE_TITLE) '(1,*)
		Input(FILENO, FILE_TITLE) '(2,*)
		Input(FILENO, FILE_TITLE) '(1,*)
		Input(FILENO, FILE_TITLE) '(2,*)
		Input(FILENO, FILE_TITLE) '(1,*)
		Input(FILENO, FILE_TITLE) '(2,*)    'P MON UP CONTROL INDIC 
		' This read is the drawing file name shown in DAT_DRAW; the next field is discarded.
		Input(FILENO, FILE_TITLE) '(1,*)
		DAT_DRAW.Text = FILE_TITLE 'File 575 NEW
		Input(FILENO, FILE_TITLE) '(2,*)
		' The four header lines and then the notes are read from the same open file, so Notes_IO
		' must run before FileClose.
		LOCAL_TITLE = LineInput(FILENO)
		LOCAL_PROJECT = LineInput(FILENO)
		LOCAL_PREPARED = LineInput(FILENO)
		LOCAL_REVIEWED = LineInput(FILENO)
		LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)

		FileClose(FILENO)
		On Error GoTo 0
		Call Set_List(UNIT_LST_ZUS, TEMP_S)

		Call Clear_Form()

	End Sub
	Private Sub UNIT_LST_EUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UNIT_LST_EUS.SelectedIndexChanged
		' The single unit choice labels both the intermediate and downstream fields.
		UNITS_E_INT.Text = UNIT_LST_EUS.Text
		UNITS_E_DNP.Text = UNIT_LST_EUS.Text
	End Sub

	Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
		UNITS_MAOP1.Text = UNIT_LST_PUS1.Text
		' Limit-grid column 4 shows units: row 1 follows PUS1, row 2 follows PUS3 and row 0
		' follows the flow units.
		GRD_LIMITS.Rows(1).Cells(4).Value = UNIT_LST_PUS1.Text
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_PUS2_SelectedIndexChanged(ByVal sender As Object,
								   ByVal e As EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged
		' PUS2 updates only its label and not the limit grid.
		UNITS_MAOP2.Text = UNIT_LST_PUS2.Text
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_PUS3_SelectedIndexChanged(ByVal sender As Object,
	  ByVal e As EventArgs) Handles UNIT_LST_PUS3.SelectedIndexChanged
		UNITS_MAOP3.Text = UNIT_LST_PUS3.Text
		' PUS3 labels two MAOP fields as well as row 2 of the limit grid.
		UNITS_MAOP4.Text = UNIT_LST_PUS3.Text
		GRD_LIMITS.Rows(2).Cells(4).Value = UNIT_LST_PUS3.Text
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
		GRD_LIMITS.Rows(0).Cells(4).Value = UNIT_LST_QUS.Text
		Call Clear_Form()
	End Sub

	Private Sub DAT_LST_UPREG_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_LST_UPREG.SelectedIndexChanged
		Dim K As Long
		Dim CF As Short

		'Find effective C Factor and display in form
		K = Get_List_Itemdata(DAT_LST_UPREG)
		' A key of 0 or less shows "*Not Found*". Otherwise the upstream regulator uses the mode
		' only when LST_CONFIG is 1, and every other configuration shows the control rating. With
		' config 1 and mode 1, CG_F is shown unless EQ_F is 9, which shows "N/A".
		If K > 0 Then
			Select Case Get_List_Itemdata(LST_CONFIG)
				Case 1
					CF = Get_List_Itemdata(LST_MODE)
				Case Else
					CF = 0
			End Select
			If CF = 1 Then 'fail optn
				If REG(K).EQ_F = 9 Then
					DAT_CGRATE_UP.Text = "N/A"
				Else
					' Ratings are formatted with the format string held in DEC(40).
					DAT_CGRATE_UP.Text = Format(REG(K).CG_F, DEC(40).FORMAT_STR)
				End If
			Else 'control optn
				If REG(K).EQ_C = 9 Then
					DAT_CGRATE_UP.Text = "N/A"
				Else
					DAT_CGRATE_UP.Text = Format(REG(K).CG_C, DEC(40).FORMAT_STR)
				End If
			End If
		Else
			DAT_CGRATE_UP.Text = "*Not Found*"
		End If
		CALC_OK = 0
		Call Clear_Form()
	End Sub

	Private Sub DAT_LST_CONFIG_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LST_CONFIG.SelectedIndexChanged
		' Every diagram image is hidden first, so only the pair chosen below is visible; the
		' supply line is reset on every call.
		IMG_UP_CTRL.Visible = False
		IMG_UP_PMON.Visible = False
		IMG_UP_CMON.Visible = False
		IMG_UP_FAIL.Visible = False
		IMG_UP_WMON.Visible = False
		IMG_DN_CTRL.Visible = False
		IMG_DN_PMON.Visible = False
		IMG_DN_CMON.Visible = False
		IMG_DN_FAIL.Visible = False
		LN_SUPPLY.BorderColor = Set_VB_Color(255)
		Dim K As Long
		K = Get_List_Itemdata(LST_CONFIG)
		' A configuration outside 0 to 2 leaves all images hidden and keeps the labels and line
		' colours unchanged.
		Select Case K
			Case 0 'downstream controlling regulator with upstream monitor regulator
				' Only configuration 2 shows the upstream working-monitor pressure field with its
				' label and units, and the sensing lines.
				DAT_PMON_UP.Visible = False
				LBL_PMON_UP.Visible = False
				UNIT_LST_PUS4.Visible = False
				DAT_OPCONFIG.Text = "Downstream Controlling Regulator With Upstream Monitor Regulator"
				LBL_UPREG.Text = "Monitor Regulator..."
				LBL_DNREG.Text = "Control Regulator..."
				LN_SNS_WK1.Visible = False
				LN_SNS_WK2.Visible = False
				Select Case Get_List_Itemdata(LST_MODE)
					Case 1 'fail optn
						IMG_UP_CMON.Visible = True
						IMG_DN_FAIL.Visible = True
						LN_INT.BorderColor = Set_VB_Color(&HFF00)
						LN_DOWN.BorderColor = Set_VB_Color(&HFF00)
						LN_OUT.BorderColor = Set_VB_Color(&HFFFF)
					Case Else 'control optn
						IMG_UP_PMON.Visible = True
						IMG_DN_CTRL.Visible = True
						LN_INT.BorderColor = Set_VB_Color(&HFF)
						LN_DOWN.BorderColor = Set_VB_Color(&HFF00)
						LN_OUT.BorderColor = Set_VB_Color(&HFF0000)
				End Select

			Case 1 'downstream monitor regulator with upstream controlling regulator
				DAT_PMON_UP.Visible = False
				LBL_PMON_UP.Visible = False
				UNIT_LST_PUS4.Visible = False
				DAT_OPCONFIG.Text = "Downstream Monitor Regulator With Upstream Controlling Regulator"
				LBL_UPREG.Text = "Control Regulator..."
				LBL_DNREG.Text = "Monitor Regulator..."
				LN_SNS_WK1.Visible = False
				LN_SNS_WK2.Visible = False
				Select Case Get_List_Itemdata(LST_MODE)
					Case 1 'fail optn
						IMG_UP_FAIL.Visible = True
						IMG_DN_CMON.Visible = True
						LN_INT.BorderColor = Set_VB_Color(255)
						LN_DOWN.BorderColor = Set_VB_Color(&HFF00)
						LN_OUT.BorderColor = Set_VB_Color(&HFFFF)
					Case Else 'control optn
						IMG_UP_CTRL.Visible = True
						IMG_DN_PMON.Visible = True
						LN_INT.BorderColor = Set_VB_Color(&HFF00)
						LN_DOWN.BorderColor = Set_VB_Color(&HFF00)
						LN_OUT.BorderColor = Set_VB_Color(&HFF0000)
				End Select

			Case 2 'upstream working monitor regulator with downstream controlling regulator
				DAT_PMON_UP.Visible = True
				LBL_PMON_UP.Visible = True
				UNIT_LST_PUS4.Visible = True
				DAT_OPCONFIG.Text = "Upstream Working Monitor Regulator With Downstream Controlling Regulator"
				LBL_UPREG.Text = "Working Monitor Regulator..."
				LBL_DNREG.Text = "Control Regulator..."
				LN_SNS_WK1.Visible = True
				LN_SNS_WK2.Visible = True
				Select Case Get_List_Itemdata(LST_MODE)
					' Mode 1 in configuration 2 shows the same images and line colours as mode 1
					' in configuration 0.
					Case 1  '04-05 'midpoint 
						IMG_UP_CMON.Visible = True
						IMG_DN_FAIL.Visible = True
						LN_INT.BorderColor = Set_VB_Color(&HFF00)
						LN_DOWN.BorderColor = Set_VB_Color(&HFF00)
						LN_OUT.BorderColor = Set_VB_Color(&HFFFF)

					Case Else 'control optn
						IMG_UP_WMON.Visible = True
						IMG_DN_CTRL.Visible = True
						LN_INT.BorderColor = Set_VB_Color(&HFF0000)
						LN_DOWN.BorderColor = Set_VB_Color(&HFF00)
						LN_OUT.BorderColor = Set_VB_Color(&HFF0000)
				End Select
		End Select


		' Both ratings depend on LST_CONFIG and LST_MODE, so they are recomputed here; each call
		' also runs Clear_Form, so one configuration change clears the form three times.
		DAT_LST_UPREG_SelectedIndexChanged(DAT_LST_UPREG, New System.EventArgs())
		DAT_LST_DNREG_SelectedIndexChanged(DAT_LST_DNREG, New System.EventArgs())

		Call Clear_Form()
	End Sub

	Private Sub DAT_LST_DNREG_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_LST_DNREG.SelectedIndexChanged
		Dim K As Long
		Dim CF As Short

		'Find effective C Factor and display in form
		K = Get_List_Itemdata(DAT_LST_DNREG)
		' This mirrors the upstream rule: the downstream regulator uses the mode unless LST_CONFIG
		' is 1. With config 0 and mode 1, the downstream regulator shows CG_F while the upstream
		' one shows CG_C.
		If K > 0 Then
			Select Case Get_List_Itemdata(LST_CONFIG)
				Case 1
					CF = 0
				Case Else
					CF = Get_List_Itemdata(LST_MODE)
			End Select
			If CF = 1 Then 'fail optn
				If REG(K).EQ_F = 9 Then
					DAT_CGRATE_DN.Text = "N/A"
				Else
					DAT_CGRATE_DN.Text = Format(REG(K).CG_F, DEC(40).FORMAT_STR)
				End If
			Else 'control optn
				If REG(K).EQ_C = 9 Then
					DAT_CGRATE_DN.Text = "N/A"
				Else
					DAT_CGRATE_DN.Text = Format(REG(K).CG_C, DEC(40).FORMAT_STR)
				End If
			End If
		Else
			DAT_CGRATE_DN.Text = "*Not Found*"
		End If
		CALC_OK = 0
		Call Clear_Form()
	End Sub

	Private Sub DAT_DRAW_DoubleClick(ByVal sender As Object,
						 ByVal e As EventArgs) Handles DAT_DRAW.DoubleClick
		Dim A_FILE As String, ICK As Short
		Dim NXT_DATA As String
		' FILE_PATH is joined to the name with no separator added, so FILE_PATH must already end
		' with one.
		A_FILE = MakeStr(DAT_DRAW.Text)
		If A_FILE <> "" Then
			NXT_DATA = FILE_PATH & A_FILE
			' A nonzero File_Ck result is the only path that launches the file; zero reports the
			' full path as not found.
			ICK = File_Ck(NXT_DATA, 0)
			If ICK <> 0 Then
				On Error Resume Next
				Dim RET As Short

				' ShellExecute returns a value of 32 or less on failure. If the call or CShort
				' raises, Resume Next leaves RET at 0, so the same error message is shown.
				RET = CShort(ShellExecute(My.Forms.LantaNia.Handle.ToInt32, "OPEN", FILE_PATH & A_FILE, "", "", 1))

				On Error GoTo 0
				If RET <= 32 Then
					MsgBox("An Error Occurred While Trying To Display The Selected Drawing File.", MsgBoxStyle.Critical, "LantaNia Error...")
				End If
			Else
				MsgBox("The Selected Drawing File (" & FILE_PATH & A_FILE & ") Could Not Be Found.", MsgBoxStyle.Critical, "LantaNia Error...")
			End If
		End If
	End Sub
End Class
