Option Strict Off
Option Explicit On
Partial Friend Class CalcExternal
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Opens the shared value picker for the modulus field. The current unit text and style 10 go
	''' in through the SET_SELECT_ globals, and a chosen value comes back through SET_SELECT_VAL.
	''' </summary>
	Private Sub CMD_MOE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_MOE.Click
		SET_SELECT_UNIT = UNITS_MOE.Text
		SET_SELECT_STYLE = 10
		' The picker's unit list is disabled, so only a value is returned here. The unit box on
		' this form is left as it was, unlike the SMYS picker below.
		SelectData.UNIT_LST.Enabled = False
		SelectData.ShowDialog()
		' APP_CANCEL is set by the dialog. Zero means the user accepted, and only then is the
		' field overwritten and CK_Calc run.
		If APP_CANCEL = 0 Then
			DAT_MOE.Text = SET_SELECT_VAL
			CK_Calc()
		End If
	End Sub
	
	Private Sub CMD_NEXT1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT1.Click
		TB.SelectedIndex = 1
	End Sub
	
	Private Sub CMD_NEXT2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT2.Click
		TB.SelectedIndex = 2
	End Sub
	
	Private Sub CMD_NEXT3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT3.Click
		' The last tab's Next button sends the user back to the first tab, so the three Next
		' buttons cycle 1, 2, 0.
		TB.SelectedIndex = 0
	End Sub
	
	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub
	
	Private Sub CMD_NSM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NSM.Click
		SET_PPI_PUS = UNITS_NSM.Text
		' The current modulus text is converted with CVal and sent with its unit text to the
		' picker through the SET_PPI_ globals, which the dialog reads and writes back.
		SET_PPI_MODULUS = CVal(DAT_NSM.Text)
		SelectNativeModulus.ShowDialog()
		If APP_CANCEL = 0 Then
			' The picked modulus is written with up to ten decimals and no trailing zeros, so
			' 1234.5 shows as "1234.5". No CK_Calc follows; the recalculation waits for Enter or
			' another trigger.
			DAT_NSM.Text = Format(SET_PPI_MODULUS, "0.##########")
		End If
	End Sub
	
	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' Get_File returns True only when a file was read. CALC_OK is then reset to 0, the same
		' reset done on load and on a method change, before the title shows the lower-cased file
		' name.
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = 0
			Clear_Form()
			CHANGED = False
			Me.Text = "External Loading - " & LCase(FILENAME) & "..."
		End If
	End Sub
	
	Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click
		Dim X00 As Short
		Dim TMP_MSG, TMP_COLOR1, TMP_COLOR2, TMP_COLOR3, TMP_COLOR4 As String
		Dim X0, X1 As Short
		
		' Get_Pipe_Idx returns -1 when the typed size/type code is not in the pipe table. Only a
		' found index goes to Show_Device; anything else gets the warning box.
		X0 = Get_Pipe_Idx(DAT_LST_OD.Text)
		If X0 <> -1 Then
			X1 = 0
			X00 = 0
			TMP_MSG = ""
			TMP_COLOR1 = ""
			TMP_COLOR2 = ""
			TMP_COLOR3 = ""
			TMP_COLOR4 = ""
			' Every argument except the table index is a zero or an empty string.
			Show_Device(X1, X00, X0, TMP_MSG, TMP_COLOR1, TMP_COLOR2, TMP_COLOR3, TMP_COLOR4)
		Else
			MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
		End If
	End Sub
	
	
	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		SetPrint.ShowDialog()
		' A non-zero APP_CANCEL from the print setup dialog stops the print, so Print_Calc only
		' runs after the user confirms.
		If APP_CANCEL <> 0 Then Exit Sub
		
		Print_Calc(Me)
	End Sub
	
	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' File_IO returns the string "CANCEL" when the user backs out. Any other result saves to
		' FILENAME and updates the caption the same way an open does.
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
			Save_Data(FILENAME)
			Me.Text = "External Loading - " & LCase(FILENAME) & "..."
		End If
	End Sub
	
	Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
		' The current code seeds the pipe selector. After OK, the selector's choice is read back
		' from the same global and selected in the code list; no calculation is run here.
		PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
		SelectPipe.ShowDialog()
		If APP_CANCEL = 0 Then
			Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)
		End If
	End Sub
	
	Private Sub CMD_SMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SMYS.Click
		SET_SELECT_VAL = DAT_SMYS.Text
		SET_SELECT_UNIT = UNIT_LST_SMYS.Text
		' The picker style depends on the method's item data, not its list position. Item data 0
		' (GPTC) and 1 (API railway) use style 2, and every other method, including API roadway at
		' 5, uses style 7.
		Select Case Get_List_Itemdata(LST_METHOD)
			Case 0, 1
				SET_SELECT_STYLE = 2
			Case Else
				SET_SELECT_STYLE = 7
		End Select
		SelectData.ShowDialog()
		If APP_CANCEL = 0 Then
			DAT_SMYS.Text = SET_SELECT_VAL
			' Unlike the modulus picker, this dialog can return a new unit, so the SMYS unit list
			' is synced to it before recalculating.
			Set_List(UNIT_LST_SMYS, SET_SELECT_UNIT)
			CK_Calc()
		End If
	End Sub
	
	''' <summary>
	''' Every input box follows the same pattern: a text change calls Clear_Form, entering the box
	''' calls Form_Got_Focus, and Enter in the box calls CK_Calc.
	''' </summary>
	Private Sub DAT_AREA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_AREA.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_AREA_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_AREA.Enter
		Form_Got_Focus(DAT_AREA)
	End Sub
	
	Private Sub DAT_AREA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_AREA.KeyPress
		' Form_Key_Press_Clear handles the key press and returns a key code. 13 is the
		' carriage-return code, so only Enter starts a calculation.
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_COMBINE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_COMBINE.Enter
		Form_Got_Focus(DAT_COMBINE)
	End Sub
	
	Private Sub DAT_COMBINE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_COMBINE.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_CYS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CYS.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_CYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CYS.Enter
		Form_Got_Focus(DAT_CYS)
	End Sub
	
	Private Sub DAT_CYS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_CYS.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_DEPTH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DEPTH.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_DEPTH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DEPTH.Enter
		Form_Got_Focus(DAT_DEPTH)
	End Sub
	
	Private Sub DAT_DEPTH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DEPTH.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_DIST_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DIST.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_DIST_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DIST.Enter
		Form_Got_Focus(DAT_DIST)
	End Sub
	
	Private Sub DAT_DIST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DIST.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_FILL1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_FILL1.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_FILL1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_FILL1.Enter
		Form_Got_Focus(DAT_FILL1)
	End Sub
	
	Private Sub DAT_FILL1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_FILL1.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_FILL2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_FILL2.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_FILL2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_FILL2.Enter
		Form_Got_Focus(DAT_FILL2)
	End Sub
	
	Private Sub DAT_FILL2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_FILL2.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_LOAD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LOAD.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_LOAD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LOAD.Enter
		Form_Got_Focus(DAT_LOAD)
	End Sub
	
	Private Sub DAT_LOAD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LOAD.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	
	Private Sub DAT_LST_FACT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Clear_Form()
	End Sub
	
	''' <summary>
	''' For drop-down lists, picking an item calculates at once through CK_Calc, while typed text in
	''' a list only calls Clear_Form.
	''' </summary>
	Private Sub DAT_LST_FACT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_FACT.SelectedIndexChanged
		CK_Calc()
	End Sub
	
	Private Sub DAT_LST_FACT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_FACT.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	''' <summary>
	''' Typing into the fill list calls Clear_Form, and choosing an entry calls CK_Calc. Both events
	''' can fire for one change.
	''' </summary>
	Private Sub DAT_LST_FILL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_FILL.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_LST_FILL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_FILL.SelectedIndexChanged
		CK_Calc()
	End Sub
	
	Private Sub DAT_LST_FILL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_FILL.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_LST_GRADE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_GRADE.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_LST_GRADE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_GRADE.SelectedIndexChanged
		CK_Calc()
	End Sub
	
	Private Sub DAT_LST_GRADE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_GRADE.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_LST_IMP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_IMPACT.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_LST_IMP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_IMPACT.SelectedIndexChanged
		CK_Calc()
	End Sub
	
	Private Sub DAT_LST_IMP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_IMPACT.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_LST_OD_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim POD As Single
		Dim PWALL, PBORE, PROUGH, PEFF, PYIELD As Single
		
		Clear_Form()
		If Find_D(DAT_LST_OD.Text, POD, PWALL, PBORE, PROUGH, PEFF, PYIELD) Then
			DAT_THICK.Text = Format(PWALL / Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), DEC(1).FORMAT_STR)
			Set_Calc(DAT_THICK, 1, 0, TT)
		Else
			Set_Calc(DAT_THICK, 0, 0, TT)
		End If
	End Sub
	
	Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
		' Set_Calc is called for the thickness box on every key press in the code list, before the
		' Enter check. So it runs even for keys that do not start a calculation.
		Set_Calc(DAT_THICK, 0, 0, TT)
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_LST_SPEC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_SPEC.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_LST_SPEC_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_SPEC.SelectedIndexChanged
		CK_Calc()
	End Sub
	
	Private Sub DAT_LST_SPEC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_SPEC.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_MOE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MOE.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_MOE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MOE.Enter
		Form_Got_Focus(DAT_MOE)
	End Sub
	
	Private Sub DAT_MOE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MOE.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_NSM_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NSM.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_NSM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NSM.Enter
		Form_Got_Focus(DAT_NSM)
	End Sub
	
	Private Sub DAT_NSM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_NSM.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_P_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
		Form_Got_Focus(DAT_P)
	End Sub
	
	Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	
	Private Sub DAT_PSMYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PSMYS.Enter
		Form_Got_Focus(DAT_PSMYS)
	End Sub
	
	Private Sub DAT_PSMYS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PSMYS.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_SMYS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SMYS.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_SMYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SMYS.Enter
		Form_Got_Focus(DAT_SMYS)
	End Sub
	
	Private Sub DAT_SMYS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SMYS.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_THICK_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
		Form_Got_Focus(DAT_THICK)
	End Sub
	
	Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_WATER_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_WATER.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_WATER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_WATER.Enter
		Form_Got_Focus(DAT_WATER)
	End Sub
	
	Private Sub DAT_WATER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_WATER.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub DAT_WIDTH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_WIDTH.TextChanged
		Clear_Form()
	End Sub
	
	Private Sub DAT_WIDTH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_WIDTH.Enter
		Form_Got_Focus(DAT_WIDTH)
	End Sub
	
	Private Sub DAT_WIDTH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_WIDTH.KeyPress
		Select Case Form_Key_Press_Clear(Me, eventArgs, True)
			Case 13
				CK_Calc()
		End Select
	End Sub
	
	Private Sub CalcExternal_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		' A non-zero CANCEL_OK skips sharing; the close handler tests the same flag before saving
		' its ini file.
		If CANCEL_OK <> 0 Then Exit Sub
		' When PREF(2) is on, leaving this form publishes its pipe data as form 7 so other
		' calculators can pick it up on their first paint.
		If PREF(PREF_IDX_SHARE_DATA) Then
			SHARED_FORMNO = FORMNO
			SHARED_FORM = Me
			' Clear_Share is passed this form's STYLE, set to 1 in Load, before the pipe fields
			' are filled.
			Clear_Share(APPFORM(FORMNO).STYLE)
			With SHARED_PIPE_DATA
				.CODE = DAT_LST_OD.Text
				.THICK = DAT_THICK.Text
				.DUS = UNIT_LST_DUS.Text
				.P1 = DAT_P.Text
				.PUS = UNIT_LST_PUS.Text
				' SMYS and its unit are shared only while the SMYS label contains "SMYS". The
				' match is case-sensitive here, because the label text can change with the method
				' setup.
				If InStr(1, LBL_SMYS.Text, "SMYS") Then
					.SMYS = DAT_SMYS.Text
					.SUS = UNIT_LST_SMYS.Text
				End If
			End With
		End If
	End Sub
	
	''' <summary>
	''' Sets up the form once. Order matters: the unit lists must exist before the grid headers read
	''' UNIT_LST_PUS.Text, and Form_Initialize runs last, while FORM_LOADING is still 1.
	''' </summary>
	Private Sub CalcExternal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim X1 As Integer
		
		CALC_OK = 0
		' FORM_LOADING stays 1 for the whole setup and is cleared only at the end.
		FORM_LOADING = 1
		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
		
		Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)
		Enable_Help_CMD(Me.Name, CMD_HELP)
		
		' This form is slot 7 in APPFORM. The same number goes to Place_Form, Save_Form,
		' SHARED_FORMNO and Ck_Shared_Form.
		APPFORM(FORMNO).STYLE = 1
		'SET CUSTOM DECIMAL FORMATTING
		DEC(33).FORMAT_STR = Set_Dec(0)
		DEC(32).FORMAT_STR = Set_Dec(3)
		
		Make_List_Prop(DAT_LST_OD, "PIPE", -1)
		
		Make_List_Units(UNIT_LST_DUS, "DUS", -1)
		Make_List_Units(UNIT_LST_PUS, "PUS", -1)
		Make_List_Units(UNIT_LST_SMYS, "PUS", -1)
		Make_List_Units(UNIT_LST_WIDTH, "DUS", -1)
		Make_List_Units(UNIT_LST_DEPTH, "DUS", -1)
		Make_List_Units(UNIT_LST_LOAD, "WTUS", -1)
		Make_List_Units(UNIT_LST_AREA, "AUS", -1)
		
		' The list order does not match the item data. CALC_METHOD and the SMYS picker use the
		' item data, so the API railway entry first in the list is method 1, and GPTC, third in
		' the list, is method 0.
		With LST_METHOD
			.Items.Add(New LISTITEM("American Petroleum Institute Recommended Practice 1102 - Railway", 1))
			.Items.Add(New LISTITEM("American Petroleum Institute Recommended Practice 1102 - Roadway", 5))
			.Items.Add(New LISTITEM("Gas Piping Technology Committee Z380.1 Appendix G-192-15", 0))
			.Items.Add(New LISTITEM("Plastics Pipe Institute - Railway", 4))
			.Items.Add(New LISTITEM("Plastics Pipe Institute - Roadway, Method B (Highway/High Pressure Tire Load)", 2))
			.Items.Add(New LISTITEM("Plastics Pipe Institute - Roadway, Method T (Flotation Tire Or Track Load)", 3))
			.Items.Add(New LISTITEM("Plastics Pipe Institute - Static Load", 6))
		End With
		
		With GRD
			.ColumnCount = 3
			
			.Columns(0).Name = "Value Type"
			' Both value columns take their unit from the pressure unit list as it stands at load
			' time.
			.Columns(1).Name = "Value, " & UNIT_LST_PUS.Text
			.Columns(2).Name = "Limit Value, " & UNIT_LST_PUS.Text
			
			.DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
			.DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
			.SelectionMode = DataGridViewSelectionMode.FullRowSelect
			.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
			.RowHeadersVisible = False
			
			' Each column's sort mode is set to Programmatic, so clicking a header does not
			' reorder rows.
			For X1 = 0 To .Columns.Count - 1
				.Columns(X1).SortMode = DataGridViewColumnSortMode.Programmatic
			Next X1
			
		End With
		
		' Form_Initialize gets the version number and ini path; the close handler writes the ini
		' file under the same path and the form name.
		Form_Initialize(Me, VER_NO, FRM_INI_PATH)
		
		' FIRST_PAINT makes the Paint handler read shared pipe data once, after the form is built
		' and shown.
		FIRST_PAINT = True
		FORM_LOADING = 0
	End Sub
	
	Private Sub CalcExternal_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		Dim TPOD, TPWALL, TPBORE, TPROUGH As Single
		
		If FIRST_PAINT Then
			
			If PREF(PREF_IDX_SHARE_DATA) Then
				
				' Ck_Shared_Form(FORMNO) classes the shared data: 0 means nothing is shared, and 2
				' means this form published it, so Set_Shared_Form restores it. Any other value
				' means another calculator published it, and its fields are copied in.
				Select Case Ck_Shared_Form(FORMNO)
					Case SHARE_FORMNO.NONE '-- not set
					Case SHARE_FORMNO.SAME '-- same form
						Set_Shared_Form(Me)
					Case Else '-- different form
						With SHARED_PIPE_DATA
							If MakeStr(.CODE) <> "" Then
								' If the shared code is not in the pipe table, the code and its
								' own thickness text are kept as typed.
								If Get_Pipe_Idx(.CODE) < 0 Then
									DAT_LST_OD.Text = .CODE
									If .THICK <> "" Then DAT_THICK.Text = .THICK
								Else
									DAT_LST_OD.Text = .CODE
									' If the code is in the table, the thickness comes from the
									' Find_D lookup and the shared THICK value is ignored.
									Find_D(.CODE, TPOD, TPWALL, TPBORE, TPROUGH, 0, 0)
									DAT_THICK.Text = Format(TPWALL / Calc_Fact("DUS", .DUS, 0), DEC(1).FORMAT_STR)
								End If
								If .DUS <> "" Then
									Set_List(UNIT_LST_DUS, .DUS)
									Set_List(UNIT_LST_WIDTH, .DUS)
								End If
								' Calling the unit list handler directly applies the new DUS unit
								' right away, as a user change would.
								UNIT_LST_DUS_SelectedIndexChanged(UNIT_LST_DUS, New System.EventArgs())
							End If
							' Pressure P1 is copied only when a visible pressure label contains
							' "MAX". The label is upper-cased first, so "Max" also matches; a
							' minimum-pressure label leaves DAT_P alone.
							If LBL_PMIN.Visible Then
								If InStr(1, UCase(LBL_PMIN.Text), "MAX") Then
									If .P1 <> "" Then DAT_P.Text = .P1
								End If
							End If
							If CALC_LBL_PMAX.Visible Then
								If InStr(1, UCase(CALC_LBL_PMAX.Text), "MAX") Then
									If .P1 <> "" Then DAT_P.Text = .P1
								End If
							End If
							If .PUS <> "" Then
								Set_List(UNIT_LST_PUS, .PUS)
							End If
							' The SMYS check matches the one in Deactivate, so SMYS only flows
							' between forms whose labels show SMYS.
							If InStr(1, LBL_SMYS.Text, "SMYS") Then
								If .SMYS <> "" Then
									DAT_SMYS.Text = .SMYS
									Set_List(UNIT_LST_SMYS, .SUS)
								End If
							End If
						End With
				End Select
			End If '-- PREF(2)
			
			' Clearing FIRST_PAINT stops later repaints from overwriting the user's edits with
			' shared data.
			FIRST_PAINT = 0
			
			CHANGED = False
		End If
		
	End Sub
	
	Private Sub CalcExternal_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim TMP_INI_FILE As String
		
		' Inputs are saved to the form-named ini file only when CANCEL_OK is 0. Save_Form then
		' records the form with slot 7 and the current tab either way.
		If CANCEL_OK = 0 Then
			TMP_INI_FILE = FRM_INI_PATH & Me.Name & ".ini"
			Save_Data(TMP_INI_FILE)
		End If
		
		Save_Form(Me, FORMNO, TB.SelectedIndex, 1)
		
	End Sub
	
	Private Sub Calc_Click_OLD(ByRef Index As Short)
		
	End Sub
	
	''' <summary>
	''' Rebuilds the form for the chosen method. Methods 2, 3, 4 and 6 share Setup_PPI, so picking
	''' "Plastics Pipe Institute - Static Load" (item data 6) and the railway PPI entry (4) run the
	''' same setup.
	''' </summary>
	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
		CALC_OK = 0
		' CALC_METHOD holds the item data from the list, not the list position.
		CALC_METHOD = Get_List_Itemdata(LST_METHOD)
		' Set_PPI_Static(False) is called for every method, before the method-specific setup.
		Set_PPI_Static(False)
		Select Case CALC_METHOD
			Case 0 'GPTC
				Setup_GPTC()
			Case 1 'RAILWAY
				Setup_API_Railway()
			Case 2, 3, 4, 6 'PPI
				Setup_PPI()
			Case 5 'ROADWAY
				Setup_API_Roadway()
		End Select
		' Clear_Form runs after the setup, so it sees the layout the new method has just set.
		Clear_Form()
	End Sub
End Class
