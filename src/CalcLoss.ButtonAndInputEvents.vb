Option Strict Off
Option Explicit On

Partial Friend Class CalcLoss
	Inherits System.Windows.Forms.Form

	'New variables for file saving
    'Did User enter anything into the form after loading the file or after select an option
	'Global Properties
	'Program Identity Constants


	''' <summary>
	''' Goes to the last page in use: page 2 with two-way supply, otherwise page 1. This mirrors
	''' CMD_NEXT2, which wraps to page 0 when page 2 is skipped.
	''' </summary>
	Private Sub CMD_BACK1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK1.Click

		' Under Option Strict Off, Checked (1) and Indeterminate (2) both count as true and
		' Unchecked (0) counts as false. The same test is used in every CheckState branch below.
		If CK_2WAY.CheckState Then
			TAB.SelectedIndex = 2
		Else
			TAB.SelectedIndex = 1
		End If

	End Sub

	Private Sub CMD_BACK2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK2.Click

		TAB.SelectedIndex = 0

	End Sub

	Private Sub CMD_BACK3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK3.Click

		TAB.SelectedIndex = 1

	End Sub

	Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

		Dim CTRL As Short

		CTRL = 0
		' Set_Base_Props is called with CTRL 0 and GP. If the global APP_CANCEL is true
		' afterwards, the handler stops here: GP is not reread and the results stay.
		Set_Base_Props(CTRL, GP)
		If APP_CANCEL Then Exit Sub

		CTRL = 0
		' GP is reread only after a base edit that was not cancelled. Set_Patm then gets its
		' PATM_METHOD, and results are cleared because they were computed under the earlier base
		' values.
		Get_Base_Props(CTRL, GP)
		Set_Patm(GP.PATM_METHOD)
		Clear_Form()

	End Sub


	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

		' Clear_Form runs before every Calculate, just as it runs after each input change below.
		' CALC_OK is set to 1 before the run starts.
		Clear_Form()
		CALC_OK = 1
		Calculate()

	End Sub

	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

		Clear_All()

	End Sub

	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

		If FILENAME <> "" And CHANGED Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Cancel
					' Only Cancel keeps the form open; the other answers fall through to the
					' close.
					Exit Sub 'Do nothing return to previous form
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
			End Select
		End If
		' Clearing CANCEL_OK before Close means CalcLoss_Deactivate, if raised while closing,
		' still copies the settings to the shared data.
		CANCEL_OK = False
		Close()

	End Sub

	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		' Marks this close as a cancel, so CalcLoss_Deactivate returns before storing any
		' preferences.
		CANCEL_OK = 1
		Me.Close()
	End Sub

	Private Sub CMD_CMP_ADD1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CMP_ADD1.Click

		' If Comp_Add returns true, the handler returns and the results are left alone. Otherwise
		' the supply 1 mix has changed and the results are cleared. The add, insert, delete and
		' edit handlers for both lists follow this same pattern.
		If Comp_Add(COMP_1, 1, 1) Then Exit Sub
		Clear_Form()

	End Sub

	Private Sub CMD_CMP_ADD2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CMP_ADD2.Click

		If Comp_Add(COMP_2, 1, 1) Then Exit Sub
		Clear_Form()

	End Sub


	Private Sub CMD_CMP_CLR1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CMP_CLR1.Click

		' Empties the supply 1 mix and clears the results with it.
		Me.COMP_1.Items.Clear()
		Clear_Form()

	End Sub

	Private Sub CMD_CMP_CLR2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CMP_CLR2.Click

		' Same as the clear button for supply 1, but acts on COMP_2.
		Me.COMP_2.Items.Clear()
		Clear_Form()

	End Sub

	Private Sub CMD_CMP_DEL1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CMP_DEL1.Click

		If Comp_Del(COMP_1) Then Exit Sub
		Clear_Form()

	End Sub

	Private Sub CMD_CMP_DEL2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CMP_DEL2.Click

		If Comp_Del(COMP_2) Then Exit Sub
		Clear_Form()

	End Sub

	Private Sub CMD_CMP_INS1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CMP_INS1.Click

		If Comp_Insert(COMP_1, 1, 1) Then Exit Sub
		Clear_Form()

	End Sub

	Private Sub CMD_CMP_INS2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CMP_INS2.Click

		If Comp_Insert(COMP_2, 1, 1) Then Exit Sub
		Clear_Form()

	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

		' The form name selects the help document; CalcLoss_Load passes the same name to
		' Enable_Help_CMD.
		Show_Help_PDF(Me.Name)

	End Sub

	Private Sub CMD_NEXT1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT1.Click

		' First page to second page.
		TAB.SelectedIndex = 1

	End Sub

	Private Sub CMD_NEXT2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT2.Click

		' From page 1, Next goes to page 2 only with two-way supply. Otherwise it wraps to page 0,
		' skipping the disabled second supply page.
		If CK_2WAY.CheckState Then
			TAB.SelectedIndex = 2
		Else
			TAB.SelectedIndex = 0
		End If

	End Sub

	Private Sub CMD_NEXT3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT3.Click

		' The last page wraps back to page 0, closing the cycle.
		TAB.SelectedIndex = 0

	End Sub

	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

		' The notes text and the title, project, prepared and reviewed fields are all handed to
		' Show_Notes together.
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

		' When Get_File returns true, CALC_OK is reset, results are cleared and the file name is
		' put in the title in lower case. For example, FILENAME "PIPE.LOS" gives "Gas Loss From
		' Damage - pipe.los...".
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = False
			Clear_Form()
			CHANGED = 0
			Me.Text = "Gas Loss From Damage" & " - " & LCase(FILENAME) & "..."
		End If

	End Sub

	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

		' The print setup dialog is shown modally. The global APP_CANCEL then decides whether
		' Print_Calc runs at all.
		Call SetPrint.ShowDialog()
		If APP_CANCEL Then Exit Sub

		Print_Calc(Me)

	End Sub

	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

		' The result of File_IO is compared with the text "CANCEL". Any other result writes the
		' form to FILENAME and retitles the window, as opening a file does.
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
			Save_Data(FILENAME)
			Me.Text = "Gas Loss From Damage" & " - " & LCase(FILENAME) & "..."
		End If

	End Sub

	''' <summary>
	''' Shared by the double-click handlers of both component lists. Comp_Edit gets the same two
	''' arguments as Comp_Add and Comp_Insert, and a true result again skips clearing.
	''' </summary>
	Private Sub Comp_DblClick(ByRef COMP As System.Windows.Forms.ListBox)
		If Comp_Edit(COMP, 1, 1) Then Exit Sub
		Clear_Form()
	End Sub

	Private Sub CK_2WAY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_2WAY.CheckStateChanged

		' Enabling TB_SUPPLY2 makes the second supply page usable. The navigation buttons decide
		' separately whether they visit it.
		If CK_2WAY.CheckState Then
			LN_GREEN2.Visible = True 'Set the lines to green color
			LBL_SUPPLY2.Enabled = True
			TB_SUPPLY2.Enabled = True
		Else
			LN_GREEN2.Visible = False
			LBL_SUPPLY2.Enabled = False
			TB_SUPPLY2.Enabled = False
		End If

		' Switching between one-way and two-way supply changes the case being computed, so results
		' are cleared.
		Clear_Form()

	End Sub

	Private Sub CK_2WAY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_2WAY.KeyPress
		' Form_Key_Press_Clear handles the key and returns its code. 13 is the carriage return
		' sent by Enter, which runs CK_Calc. Every KeyPress handler below uses this same test.
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub CK_QLIM1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_QLIM1.CheckStateChanged

		' DAT_QLIM1 and its unit list are enabled only while the limit box is checked, so an
		' unchecked limit cannot be edited.
		If CK_QLIM1.CheckState Then
			DAT_QLIM1.Enabled = True
			UNIT_LST_QUS1.Enabled = True
		Else
			DAT_QLIM1.Enabled = False
			UNIT_LST_QUS1.Enabled = False
		End If

		Clear_Form()

	End Sub

	Private Sub CK_QLIM1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_QLIM1.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub CK_QLIM2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_QLIM2.CheckStateChanged

		' UNITS_Q is a label, so supply 2 has no unit list of its own for its flow limit.
		If CK_QLIM2.CheckState Then
			DAT_QLIM2.Enabled = True
			UNITS_Q.Enabled = True
		Else
			DAT_QLIM2.Enabled = False
			UNITS_Q.Enabled = False
		End If

		Clear_Form()

	End Sub

	Private Sub CK_QLIM2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_QLIM2.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	''' <summary>
	''' A double-click edits the selected supply 1 component through Comp_DblClick.
	''' </summary>
	Private Sub COMP_1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COMP_1.DoubleClick
		Comp_DblClick(COMP_1)
	End Sub

	Private Sub COMP_1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_1.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub COMP_2_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COMP_2.DoubleClick
		Comp_DblClick(COMP_2)
	End Sub

	Private Sub COMP_2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_2.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	''' <summary>
	''' Every TextChanged handler on an input box clears results, so the outputs shown always come
	''' after the last edit.
	''' </summary>
	Private Sub DAT_AREA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_AREA.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_AREA_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_AREA.Enter
		' The extra parentheses pass the control as a value expression. If Form_Got_Focus takes it
		' ByRef, it still cannot reassign the field. Every Enter handler below uses this form.
		Form_Got_Focus((DAT_AREA))
	End Sub

	Private Sub DAT_AREA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_AREA.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_D_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_D.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_D_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_D.Enter
		Form_Got_Focus((DAT_D))
	End Sub

	Private Sub DAT_D_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_D.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_DIMX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DIMX.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_DIMX_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DIMX.Enter
		Form_Got_Focus((DAT_DIMX))
	End Sub

	Private Sub DAT_DIMX_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DIMX.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_DIMY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DIMY.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_DIMY_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DIMY.Enter
		Form_Got_Focus((DAT_DIMY))
	End Sub

	Private Sub DAT_DIMY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DIMY.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_E.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_E_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_E.Enter
		Form_Got_Focus((DAT_E))
	End Sub

	Private Sub DAT_E_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_E.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_HR_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HR.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_HR_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HR.Enter
		Form_Got_Focus((DAT_HR))
	End Sub

	Private Sub DAT_HR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HR.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	''' <summary>
	''' Despite the DAT_ prefix, this handles the LST_EQ combo box.
	''' </summary>
	Private Sub DAT_LST_EQ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_EQ.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_MIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MIN.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_MIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MIN.Enter
		Form_Got_Focus((DAT_MIN))
	End Sub

	Private Sub DAT_MIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MIN.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_P1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P1.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_P1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P1.Enter
		Form_Got_Focus((DAT_P1))
	End Sub

	Private Sub DAT_P1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P1.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_P2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P2.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_P2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P2.Enter
		Form_Got_Focus((DAT_P2))
	End Sub

	Private Sub DAT_P2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P2.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_QLIM1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_QLIM1.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_QLIM1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_QLIM1.Enter
		Form_Got_Focus((DAT_QLIM1))
	End Sub

	Private Sub DAT_QLIM1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_QLIM1.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_QLIM2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_QLIM2.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_QLIM2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_QLIM2.Enter
		Form_Got_Focus((DAT_QLIM2))
	End Sub

	Private Sub DAT_QLIM2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_QLIM2.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_SHAPEFACT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SHAPEFACT.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_SHAPEFACT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SHAPEFACT.Enter
		Form_Got_Focus((DAT_SHAPEFACT))
	End Sub

	Private Sub DAT_SHAPEFACT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SHAPEFACT.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_T1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T1.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_T1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T1.Enter
		Form_Got_Focus((DAT_T1))
	End Sub

	Private Sub DAT_T1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T1.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_T2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T2.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_T2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T2.Enter
		Form_Got_Focus((DAT_T2))
	End Sub

	Private Sub DAT_T2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T2.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_UNITVAL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_UNITVAL.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_UNITVAL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_UNITVAL.Enter
		Form_Got_Focus((DAT_UNITVAL))
	End Sub

	Private Sub DAT_UNITVAL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_UNITVAL.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_Z1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z1.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_Z1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z1.Enter
		Form_Got_Focus((DAT_Z1))
	End Sub

	Private Sub DAT_Z1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z1.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_Z2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z2.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_Z2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z2.Enter
		Form_Got_Focus((DAT_Z2))
	End Sub

	Private Sub DAT_Z2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z2.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_ZBREAK_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZBREAK.TextChanged

		Clear_Form()

	End Sub

	Private Sub DAT_ZBREAK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZBREAK.Enter
		Form_Got_Focus((DAT_ZBREAK))
	End Sub

	Private Sub DAT_ZBREAK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZBREAK.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If (KeyAscii = 13) Then
			CK_Calc()
		End If
	End Sub

	''' <summary>
	''' Each time the form loses activation, this copies the current units, pressures, temperatures,
	''' elevations, equation and supply 1 mix into SHARED_PIPE_DATA. It skips the copy after a
	''' cancel or when PREF(2) is 0.
	''' </summary>
	Private Sub CalcLoss_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

		Dim I As Short

        'Do not save preferences if cancel out
        If CANCEL_OK Then Exit Sub

        'Save Preferences For Current Form, return on cancel (No prefences stored under abort option)
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

		' FORMNO (25) is the same form index used for APPFORM and Place_Form in CalcLoss_Load.
		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me

		' Clear_Share receives the style that CalcLoss_Load sets to 1.
		Clear_Share(APPFORM(FORMNO).STYLE)
		With SHARED_PIPE_DATA
			' The volume unit is taken from the second volume list, UNIT_LST_VOLUS2, not
			' UNIT_LST_VOLUS1.
			.VOLUS = UNIT_LST_VOLUS2.Text
            ' The shared Z1 field gets the break elevation from DAT_ZBREAK, not DAT_Z1.
            .Z1 = DAT_ZBREAK.Text
			.ZUS = UNIT_LST_ZUS.Text
			.PA_METHOD = GP.PATM_METHOD
			.P1 = DAT_P1.Text
			.P2 = DAT_P2.Text
			.PUS = UNIT_LST_PUS.Text
			.T1 = DAT_T1.Text
			.T2 = DAT_T2.Text
			.TUS = UNIT_LST_TUS.Text
			' The flow unit is taken from the supply 2 flow list, UNIT_LST_QUS2.
			.QUS = UNIT_LST_QUS2.Text
			.P_EFF = DAT_E.Text
			.EUS = UNIT_LST_EUS.Text
			' Stores the item data of the selected equation entry, not its displayed text.
			.EQ = Get_List_Itemdata(LST_EQ)
			' Slot 0 holds the count as text and slots 1 to n hold the items. For example, three
			' components give "3", then items 0, 1 and 2 in slots 1, 2 and 3. An empty list stores
			' "0" and the loop body does not run. Only the supply 1 mix is copied.
			.COMP_0(0) = Format(COMP_1.Items.Count, "")
			For I = 1 To COMP_1.Items.Count
				.COMP_0(I) = COMP_1.Items(I - 1).ToString
			Next I
		End With

	End Sub

	''' <summary>
	''' Load sets the flags first, then builds the unit lists and formats, applies colours and
	''' restores the saved tab. FORM_LOADING stays 1 until the last line.
	''' </summary>
	Private Sub CalcLoss_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		CALC_OK = False
		' The global BASE_BLOCK is set to 1 each time this form loads.
		BASE_BLOCK = 1
        ' 400 milliseconds between timer ticks.
        TMR.Interval = 400
        FORM_LOADING = 1
		CALC_DONE = False
        ' The ampersand before "l" makes Alt+L the access key; the caption shows "*** Calculate
        ' ***".
        CMD_CALC.Text = "*** Ca" & "&" & "lculate ***"

		'Place and size form
		Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

		' The form name controls the help button; CMD_HELP_Click passes the same name to
		' Show_Help_PDF.
		Enable_Help_CMD(Me.Name, CMD_HELP)

		APPFORM(FORMNO).STYLE = 1 '1 window style (No changes), 0 form style (Close on calculate)

		'Make Units List Boxes
		Make_List_Units(UNIT_LST_DUS, "DUS", True)
		' The length list is filled from the "DUS" group, like the diameter list. The elevation
		' list, UNIT_LST_ZUS, is filled from "LUS" a few lines below.
		Make_List_Units(UNIT_LST_LUS, "DUS", True)
		Make_List_Units(UNIT_LST_COSTUS, "$US", True)
		Make_List_Units(UNIT_LST_AUS, "AUS", True)
		Make_List_Units(UNIT_LST_VOLUS1, "VOLUS", True)
		' A second call fills the same volume list from the "ENERGY_VOL" group and passes False as
		' its last argument, unlike every other call here.
		Make_List_Units(UNIT_LST_VOLUS1, "ENERGY_VOL", False)
		Make_List_Units(UNIT_LST_ZUS, "LUS", True)
		Make_List_Units(UNIT_LST_EUS, "EUS", True)
		Make_List_Units(UNIT_LST_PUS, "PUS", True)
		Make_List_Units(UNIT_LST_TUS, "TUS", True)
		Make_List_Units(UNIT_LST_QUS1, "QUS", True)
		' LST_EQ is built with Make_List instead of Make_List_Units. Its item data is what
		' CalcLoss_Deactivate stores as EQ.
		Make_List("EQ", LST_EQ, True)
		Make_List_Units(UNIT_LST_VOLUS2, "VOLUS", True)
		Make_List_Units(UNIT_LST_QUS2, "QUS", True)

		'Set precision formats
		DEC(36).FORMAT_STR = Set_Dec(2)
		' DEC entries 36 and 34 both get Set_Dec(2).
		DEC(34).FORMAT_STR = Set_Dec(2)

		'Set Form Colors
		Form_Initialize(Me, VER_NO, FRM_INI_PATH)

		' The eight output boxes all get this one colour; none of them has a change handler in
		' this class.
		DAT_EQD.BackColor = Set_VB_Color(8454143)
		DAT_LOSTVOL.BackColor = Set_VB_Color(8454143)
		DAT_PBREAK.BackColor = Set_VB_Color(8454143)
		DAT_POUT1.BackColor = Set_VB_Color(8454143)
		DAT_POUT2.BackColor = Set_VB_Color(8454143)
		DAT_Q1.BackColor = Set_VB_Color(8454143)
		DAT_Q2.BackColor = Set_VB_Color(8454143)
		DAT_VALUE.BackColor = Set_VB_Color(8454143)

		'Set the tab for the form
		TAB.SelectedIndex = APPFORM(FORMNO).TAB_IDX
		' FIRST_PAINT and FORM_LOADING are changed last, after every list, colour and the restored
		' tab are in place.
		FIRST_PAINT = True
        FORM_LOADING = False

	End Sub
End Class
