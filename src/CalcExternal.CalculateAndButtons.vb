Imports Microsoft.VisualBasic.PowerPacks
Partial Friend Class CalcExternal
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Private WithEvents LN_0 As PowerPacks.LineShape
    Private WithEvents LN_1 As PowerPacks.LineShape
    Private WithEvents LN_2 As PowerPacks.LineShape
    Private WithEvents ShapeContainer3 As PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer2 As PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Public WithEvents UNITS_PPI_LEN As System.Windows.Forms.Label
    Public WithEvents DAT_PPI_WD As System.Windows.Forms.TextBox
    Public WithEvents LBL_PPI_LEN As System.Windows.Forms.Label
    Public WithEvents LBL_PPI_WD As System.Windows.Forms.Label
    Public WithEvents UNITS_PPI_WD As System.Windows.Forms.Label
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region

	''' <summary>
	''' Reads every input, converts it into internal units with a CALC_FACT factor, and rejects bad
	''' values with a message that switches to the offending tab and field. It then hands the values
	''' to the method's solver and writes the solved item back in the user's units. Last, it fills
	''' the percent box and the results grid. Each check is skipped when its value is the one being
	''' solved for.
	''' </summary>
	Private Sub Calculate()
		
		Dim TPMAX, TPMIN, D, S, FA, FB, G, FS As Single
		Dim EXCLUDE As Short
		Dim MAILS As String = ""
		Dim D2, D4, D5, D7, D8, D12, D13, D14, D16, D17, D19, D20 As Single
		Dim D9, D23 As Short
		Dim D21, PIPE_WT, D24, D25 As Single
		Dim D27, D28 As String
		Dim D29, PIPE_ID, PIPE_ROUGH As Single
		Dim MOD_C As String = ""
		
		'DOES GLOBAL COMBINED STRESS FOR ALL METHODS
		'----------------------------------------
		On Error GoTo SUB_ERR
		
		' Methods 2, 3, 4 and 6 are handled entirely by CALC_PPI_EXT, so none of the validation or
		' grid code below runs for them.
		Select Case CALC_METHOD
			Case 2, 3, 4, 6
				CALC_PPI_EXT()
				Exit Sub
		End Select
		
		D2 = FNCT_CALCFACT.CALC_FACT("DUS", (UNIT_LST_DUS.Text), 0)
		
		D27 = DAT_LST_OD.Text
		' When FIND_D reports no match, the diameter and wall thickness come from the text boxes
		' instead, both scaled by the same factor D2.
		If Not FNCT_PROP.FIND_D(D27, D, PIPE_WT, PIPE_ID, PIPE_ROUGH, 0, 0) Then
			D = CVAL(D27) * D2
			PIPE_WT = CVAL(DAT_THICK.Text) * D2
		End If
		
		D4 = FNCT_CALCFACT.CALC_FACT("PUS", (UNIT_LST_PUS.Text), 0)
		
		D16 = CVAL(DAT_P.Text) * D4
		
		D20 = FNCT_CALCFACT.CALC_FACT("LUS", (UNIT_LST_WIDTH.Text), 0)
		
		D13 = CVAL(DAT_WIDTH.Text) * D20
		
		D14 = FNCT_CALCFACT.CALC_FACT("LUS", (UNIT_LST_DEPTH.Text), 0)
		
		D7 = CVAL(DAT_DEPTH.Text) * D14
		
		D17 = CVAL(DAT_FILL2.Text) * FNCT_CALCFACT.CALC_FACT("DENSITY_WT", (UNIT_LST_FILL2.Text), 0)
		
		' Method 1 scales the load with the pressure factor, while every other method treats it as
		' a weight, so the same DAT_LOAD text gives different internal values.
		If CALC_METHOD = 1 Then
			D12 = FNCT_CALCFACT.CALC_FACT("PUS", (UNIT_LST_LOAD.Text), 0)
		Else
			D12 = FNCT_CALCFACT.CALC_FACT("WTUS", (UNIT_LST_LOAD.Text), 0)
		End If
		
		D5 = CVAL(DAT_LOAD.Text) * D12
		
		'CALCULATE COMBINED STRESS
		
		D8 = CVAL(DAT_COMBINE.Text) * D4
		
		D24 = CVAL(DAT_DIST.Text) * D14
		
		' The item data of the fill and impact selections are passed to the solvers as codes, not
		' as measured values.
		D9 = FNCT_LIST.Get_List_Itemdata(LST_FILL)
		D23 = FNCT_LIST.Get_List_Itemdata(LST_IMPACT)
		
		' CALC_ITEM picks the unknown, and the letter in MOD_C tells the solver which value to
		' solve for. For example, CALC_ITEM 7 gives "H", which also exempts depth from its check
		' below.
		Select Case CALC_ITEM
			Case 0
				MOD_C = "D"
			Case 1
				MOD_C = "T"
			Case 4
				MOD_C = "P"
			Case 6
				MOD_C = "W"
			Case 7
				MOD_C = "H"
			Case 13
				MOD_C = "L"
			Case 100
				MOD_C = "ST"
			Case Else
				MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
				Exit Sub
				
		End Select
		
		If PIPE_WT <= 0 And MOD_C <> "T" Then
			MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_THICK.Focus()
			Exit Sub
		End If
		
		'THIS IS THE CHECK TO MAKE SURE PIPELINE DEPTH IS CORRECT
		'-----------------------------------------------------
		Select Case CALC_METHOD
			' The depth floor applies only to method 1, where it depends on the road option. Other
			' methods use 0, so any positive depth passes.
			Case 1
				If OPT_ROAD.Checked = True Then
					D21 = 2.9999
				Else
					D21 = 5.9999
				End If
			Case Else
				D21 = 0
		End Select
		
		If D7 <= D21 And MOD_C <> "H" Then
			' D21 is divided by D14 so the minimum is shown in the user's depth units rather than
			' internal units.
			MsgBox("Unacceptable Depth Value - The Value Must Be Greater Than " & Format(D21 / D14, FNCT_APP.FDec(FNCT_DEC.DEC(9).CNT + 1)) & " " & MAILS & ".", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 1
			DAT_DEPTH.Focus()
			Exit Sub
		End If
		
		'CHECK PIPELINE OD FOR TOO SMALL A SIZE
		Select Case CALC_METHOD
			Case 1 ''METHOD_API_1102
				D21 = 1.9999
			Case Else
				D21 = 0
		End Select
		
		' For method 1 the diameter must be above 1.9999 and, in the next check, no more than 42.
		' Other methods only need it above 0 and no more than 99.
		If D <= D21 And MOD_C <> "D" Then
			MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_LST_OD.Focus()
			Exit Sub
		End If
		
		'CHECK PIPELINE OD FOR TOO LARGE A SIZE
		Select Case CALC_METHOD
			Case 1 '' METHOD_API_1102
				D21 = 42
			Case Else
				D21 = 99
		End Select
		
		If D > D21 And MOD_C <> "D" Then
			MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 0
			DAT_LST_OD.Focus()
			Exit Sub
		End If
		
		'CHECK TRENCH OR BORE WIDTH TOO NARROW FOR PIPE
		If D13 * 12 < D And MOD_C <> "W" Then
			MsgBox("Unacceptable Trench/Bore Width Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 1
			DAT_WIDTH.Focus()
			Exit Sub
		End If
		
		' A zero or negative combined stress is accepted only when combined stress is the unknown
		' (CALC_ITEM 100).
		If D8 <= 0 And MOD_C <> "ST" Then
			MsgBox("Unacceptable Combined Stress Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_COMBINE.Focus()
			Exit Sub
		End If
		
		' The negative-density check applies only to method 0, the one whose solver receives D17.
		If D17 < 0 And CALC_METHOD = 0 Then
			MsgBox("Unacceptable Backfill Density Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			TB.SelectedIndex = 1
			DAT_FILL2.Focus()
			Exit Sub
		End If
		
		FNCT_APP.Set_App_Wait(-1)
		
		Select Case CALC_METHOD
			Case 0 'GPTC
				' The solver returns the hoop stresses in G and S. Methods 1 and 5 share the API
				' solver below, which returns G plus the fatigue stresses FA and FB.
				FNCT_GPTC.CALC_GPTC(D, PIPE_WT, D16, D13, D7, D5, D9, D23, CShort(LST_FACT.SelectedIndex), D8, G, S, D17, MOD_C)
			Case 1, 5 'API 1102
				' CShort of a Boolean gives -1 for True and 0 for False, so EXCLUDE is -1 when the
				' bore option is checked.
				EXCLUDE = CShort(OPT_BORE.Checked)
				FNCT_API_1102.CALC_API_1102(D, PIPE_WT, D16, D13, D7, D5, D9, D23, CShort(LST_FACT.SelectedIndex), D24, D8, G, FA, FB, MOD_C, EXCLUDE, CALC_METHOD)
		End Select
		
		' Each solved value is divided by the factor it was multiplied by, so it returns to the
		' field in the units the user chose.
		Select Case CALC_ITEM
			Case 0 'OD
				DAT_LST_OD.Text = Format(D / D2, FNCT_DEC.DEC(1).FORMAT_STR)
			Case 1 'THICK
				DAT_THICK.Text = Format(PIPE_WT / D2, FNCT_DEC.DEC(1).FORMAT_STR)
			Case 4 'P
				DAT_P.Text = Format(D16 / D4, FNCT_DEC.DEC(10).FORMAT_STR)
			Case 6 'WIDTH
				DAT_WIDTH.Text = Format(D13 / D20, FNCT_DEC.DEC(9).FORMAT_STR)
			Case 7 'DEPTH
				DAT_DEPTH.Text = Format(D7 / D14, FNCT_DEC.DEC(9).FORMAT_STR)
			Case 13 'LOAD
				DAT_LOAD.Text = Format(D5 / D12, FNCT_DEC.DEC(17).FORMAT_STR)
			Case 100 'COMBINE
				DAT_COMBINE.Text = Format(D8 / D4, FNCT_DEC.DEC(10).FORMAT_STR)
			Case 2, 3, 5
		End Select
		
		'SET DESIGN FACTOR HERE - CAN IT EXCEED 72% SMYS
		
		DAT_PSMYS.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
		' D19 is the value in DAT_SMYS in internal pressure units. It is the base for the
		' percentage and for the API allowables.
		D19 = CVAL(DAT_SMYS.Text) * FNCT_CALCFACT.CALC_FACT("PUS", (UNIT_LST_SMYS.Text), 0)
		
		' D25 is the combined stress as a percent of D19. For example, D8 36000 and D19 52000 give
		' about 69.23, which stays in the default color. A zero D19 shows N/A to avoid dividing by
		' zero.
		If D19 <> 0 Then
			D25 = D8 * 100 / D19
			
			If D25 > 72 Then
				DAT_PSMYS.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.SET_CALC_COLOR(D25, 72, (0)))
			End If
			
			DAT_PSMYS.Text = Format(D25, FNCT_DEC.DEC(35).FORMAT_STR)
		Else
			DAT_PSMYS.Text = " N/A"
		End If
		
		'Method GPTC
		'---------------------
		
		With GRD
			Select Case CALC_METHOD
				Case 0 'gptc
					
					.RowCount = 2
					
					.Rows(0).Cells(0).Value = "Hoop Stress - Due To Internal Pressure"
					.Rows(0).Cells(1).Value = Format(G / D4, FNCT_DEC.DEC(33).FORMAT_STR)
					.Rows(0).Cells(2).Value = "N/A - Included In Combined Stress"
					
					.Rows(1).Cells(0).Value = "Hoop Stress - Due To External Load"
					
					If CALC_ITEM = 6 Then
						.Rows(1).Cells(1).Value = Format(S / D4, FNCT_DEC.DEC(33).FORMAT_STR)
					Else
						' The external-load share is whatever the combined stress leaves after the
						' pressure hoop stress. For example, 30000 minus 12000 shows 18000. A
						' negative remainder means the inputs are inconsistent and shows *Error*.
						' When width is solved (item 6), S from the solver is shown directly.
						FS = CVAL(DAT_COMBINE.Text) - (G / D4)
						
						If FS < 0 Then
							.Rows(1).Cells(1).Value = "*Error*"
						Else
							.Rows(1).Cells(1).Value = Format(FS, FNCT_DEC.DEC(33).FORMAT_STR)
						End If
					End If
					
					.Rows(1).Cells(2).Value = "N/A - Included In Combined Stress"
					
					'Method ALL API
					'----------------------
				Case 1, 5
					
					.RowCount = 4
					
					.Rows(0).Cells(0).Value = "Hoop Stress - Due To Internal Pressure"
					.Rows(0).Cells(1).Value = Format(G / D4, FNCT_DEC.DEC(33).FORMAT_STR)
					
					' Item data are stored as whole percentages, so a value of 72 becomes 0.72.
					TPMAX = FNCT_LIST.Get_List_Itemdata(LST_FACT) / 100
					TPMIN = FNCT_LIST.Get_List_Itemdata(LST_SPEC) / 100
					
					' The hoop stress allowable is D19 times both fractions. For example, 52000 ×
					' 0.72 × 1.0 gives 37440. The comparison is strict, so a stress equal to the
					' allowable is reported as Excessive.
					D29 = D19 * TPMAX * TPMIN 'CALC YIELD STRENGTH OF MATERIAL
					
					If G < D29 Then
						D28 = "OK"
					Else
						D28 = "Excessive"
					End If
					
					.Rows(0).Cells(2).Value = Format(D29 / D4, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & D28
					
					.Rows(1).Cells(0).Value = "Effective (Combined) Stress"
					.Rows(1).Cells(1).Value = Format(D8 / D4, FNCT_DEC.DEC(33).FORMAT_STR)
					
					' The combined stress allowable is a fixed 0.72 of D19 and does not depend on
					' the LST_FACT selection.
					D29 = D19 * 0.72
					
					If D8 < D29 Then
						D28 = "OK"
					Else
						D28 = "Excessive"
					End If
					
					.Rows(1).Cells(2).Value = Format(D29 / D4, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & D28
					
					.Rows(2).Cells(0).Value = "Fatigue Stress - Girth Weld"
					.Rows(2).Cells(1).Value = Format(FA / D4, FNCT_DEC.DEC(33).FORMAT_STR)
					
					' The girth-weld limit is 12000 scaled by TPMAX and compared with FA in
					' internal units. It is divided by D4 only for display.
					D29 = 12000 * TPMAX
					
					If FA < D29 Then
						D28 = "OK"
					Else
						D28 = "Excessive"
					End If
					
					.Rows(2).Cells(2).Value = Format(D29 / D4, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & D28
					
					.Rows(3).Cells(0).Value = "Fatigue Stress - Longitudinal Weld"
					.Rows(3).Cells(1).Value = Format(FB / D4, FNCT_DEC.DEC(33).FORMAT_STR)
					' The longitudinal-weld limit comes from the item data of the selected grade,
					' scaled by TPMAX.
					D29 = FNCT_LIST.Get_List_Itemdata(LST_GRADE)
					D29 = D29 * TPMAX
					
					If FB < D29 Then
						D28 = "OK"
					Else
						D28 = "Excessive"
					End If
					
					.Rows(3).Cells(2).Value = Format(D29 / D4, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & D28
			End Select
		End With
		
		' CALC_DONE is set only when every check and the grid fill succeed. Any early exit or
		' error leaves it unchanged.
		CALC_DONE = 1
		
		CMD_CALC.Text = "Ca&lculate"
SUB_EXIT: 
		FNCT_APP.Set_App_Wait(0)
		On Error GoTo 0
		Exit Sub
' Any runtime error in the routine ends here. Resume SUB_EXIT clears the error state and runs the
' shared exit path.
SUB_ERR: 
		FNCT_APP.Set_App_Wait(0)
		MsgBox("Calculation Error - Check Data Settings.", MsgBoxStyle.Critical, "LantaNia Error...")
		Resume SUB_EXIT
	End Sub
	''' <summary>
	''' Each label click passes the label and its paired input box to Calc_Click. The same pattern
	''' repeats for the other solvable items.
	''' </summary>
	Private Sub CALC_LBL_DEPTH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_DEPTH.Click
		Calc_Click(CALC_LBL_DEPTH, DAT_DEPTH)
	End Sub
	Private Sub CALC_LBL_LOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_LOAD.Click
		Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
	End Sub
	Private Sub CALC_LBL_OD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_OD.Click
		Calc_Click(CALC_LBL_OD, DAT_LST_OD)
	End Sub
	Private Sub CALC_LBL_PMAX_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PMAX.Click
		Calc_Click(CALC_LBL_PMAX, DAT_P)
	End Sub
	Private Sub CALC_LBL_STRESS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_STRESS.Click
		Calc_Click(CALC_LBL_STRESS, DAT_COMBINE)
	End Sub
	Private Sub CALC_LBL_THICK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_THICK.Click
		Calc_Click(CALC_LBL_THICK, DAT_THICK)
	End Sub
	Private Sub CALC_LBL_WIDTH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_WIDTH.Click
		Calc_Click(CALC_LBL_WIDTH, DAT_WIDTH)
	End Sub
	''' <summary>
	''' The back buttons move between tab pages by index. This one jumps to page 2, and the next two
	''' go to pages 0 and 1.
	''' </summary>
	Private Sub CMD_BACK1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK1.Click
		TB.SelectedIndex = 2
	End Sub
	Private Sub CMD_BACK2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK2.Click
		TB.SelectedIndex = 0
	End Sub
	Private Sub CMD_BACK3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK3.Click
		TB.SelectedIndex = 1
	End Sub
	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		
		' The form is cleared and CALC_OK is set before Calculate runs, so earlier results are
		' gone even if validation then stops the run.
		Clear_Form()
		CALC_OK = 1
		Calculate()
	End Sub
	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		
		Clear_All()
	End Sub
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		
		' The prompt appears only for a calculation that has a file name and unsaved changes. Yes
		' saves first, Cancel keeps the form open, and any other answer closes without saving.
		If FILENAME <> "" And CHANGED <> 0 Then
			
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If
		
		' CANCEL_OK is 0 for a normal close and 1 for the Cancel button, so other code can tell
		' the two apart after the form closes.
		CANCEL_OK = 0
		Close()
	End Sub
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		
		CANCEL_OK = 1
		Close()
		
		
	End Sub
	''' <summary>
	''' SelectData exchanges values through the shared SET_SELECT_UNIT, SET_SELECT_STYLE,
	''' SET_SELECT_VAL and APP_CANCEL. The unit list is disabled here, so the returned value keeps
	''' UNITS_CYS and no unit list is updated.
	''' </summary>
	Private Sub CMD_CYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CYS.Click
		
		SET_SELECT_UNIT = UNITS_CYS.Text
		SET_SELECT_STYLE = 9
		SelectData.UNIT_LST.Enabled = False
		SelectData.ShowDialog()
		
		If APP_CANCEL Then Exit Sub
		
		DAT_CYS.Text = SET_SELECT_VAL
		
		CK_CALC()
	End Sub
	''' <summary>
	''' Style 6 is the same picker used for DAT_FILL2 under method 0. Here the chosen unit is also
	''' copied back into UNIT_LST_FILL1.
	''' </summary>
	Private Sub CMD_FILL1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_FILL1.Click
		
		SET_SELECT_UNIT = UNIT_LST_FILL1.Text
		SET_SELECT_STYLE = 6
		SelectData.ShowDialog()
		
		If APP_CANCEL = False Then
			
			DAT_FILL1.Text = SET_SELECT_VAL
			
			Set_List(UNIT_LST_FILL1, SET_SELECT_UNIT)
			
			CK_CALC()
		End If
	End Sub
	Private Sub CMD_FILL2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_FILL2.Click
		
		' The item data of the selected method decides the picker. Method 0 picks a backfill
		' density, and any other method opens the modulus dialog, seeded with the depth unit, fill
		' unit and current value.
		Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)
			Case 0
				
				SET_SELECT_UNIT = UNIT_LST_FILL2.Text
				SET_SELECT_STYLE = 6
				SelectData.ShowDialog()
				
				If APP_CANCEL = False Then
					
					DAT_FILL2.Text = SET_SELECT_VAL
					
					Set_List(UNIT_LST_FILL2, SET_SELECT_UNIT)
					
					CK_CALC()
					
				End If
				
			Case Else
				
				SET_PPI_LUS = UNIT_LST_DEPTH.Text
				SET_PPI_PUS = UNIT_LST_FILL2.Text
				SET_PPI_MODULUS = CVAL(DAT_FILL2.Text)
				
				SelectBackfillModulus.ShowDialog()
				
				If APP_CANCEL = False Then
					' The modulus is written with up to ten decimals and no trailing zeros.
					DAT_FILL2.Text = Format(SET_PPI_MODULUS, "0.##########")
				End If
		End Select
	End Sub
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub
	Private Sub CMD_LOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_LOAD.Click
		
		SET_SELECT_UNIT = UNIT_LST_LOAD.Text
		' The load picker style comes from the shared SET_WHEEL_STYLE rather than a fixed number,
		' so other code decides which list appears.
		SET_SELECT_STYLE = SET_WHEEL_STYLE
		
		SelectData.ShowDialog()
		
		If APP_CANCEL Then Exit Sub
		
		DAT_LOAD.Text = SET_SELECT_VAL
		
		Set_List(UNIT_LST_LOAD, SET_SELECT_UNIT)
		
		CK_CALC()
		
	End Sub
	
End Class
