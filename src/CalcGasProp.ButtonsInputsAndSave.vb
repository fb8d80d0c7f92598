Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcGasProp
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Handles key presses on the CK_CPCV check box. It passes
	''' True as the third argument to Form_Key_Press_Clear, as CK_REAL and LST_METHOD do. The
	''' composition boxes pass False instead. The return value is ignored here, so Enter on this box
	''' never reaches CK_Calc.
	''' </summary>
	Private Sub CK_CPCV_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_CPCV.KeyPress
		FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
	End Sub

	''' <summary>
	''' Toggling CK_REAL always discards the shown results. It recalculates only when CALC_OK is
	''' set. CMD_CALC and the Yes branch of CMD_SAVE set CALC_OK; Load and a successful Open clear
	''' it. So a freshly opened file is not recalculated until the user presses Calculate once.
	''' </summary>
	Private Sub CK_REAL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_REAL.CheckStateChanged
		Clear_Form()
		' CMD_CALC_Click runs Clear_Form again, so the double clear here is harmless. The click
		' handler is reused so that toggling follows the same path as pressing the button.
		If CALC_OK Then CMD_CALC_Click(CMD_CALC, New System.EventArgs())
	End Sub

	Private Sub CK_REAL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_REAL.KeyPress
		FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
	End Sub

	''' <summary>
	''' Hands 0 and GP to the base-properties editor and reads them back afterwards. The read-back
	''' and the clearing are both skipped when the editor reports cancel through APP_CANCEL.
	''' </summary>
	Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
		Call FNCT_BASE.Set_Base_Props(0, GP)
		If APP_CANCEL Then Exit Sub
		' Clear_Form runs only after the new values are read, because results shown from the old
		' values would no longer match the inputs.
		Call FNCT_BASE.Get_Base_Props(0, GP)
		Clear_Form()
	End Sub

	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		' Old results are cleared before CALC_OK is raised. A calculation that stops early
		' therefore leaves blank fields rather than stale ones.
		Clear_Form()
		' Raising CALC_OK here is what lets later CK_REAL toggles recalculate on their own.
		CALC_OK = True
		Call Calculate(1)
	End Sub

	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		' CANCEL_OK = True tells FormClosed to skip writing the ini file, so Cancel leaves the
		' remembered inputs as they were.
		CANCEL_OK = True
		Me.Close()
	End Sub

	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		' Clear_Form runs first and Clear_All second. Each blank text assignment then fires that
		' box's TextChanged handler, so Calc_Comp_Total recomputes the total as the boxes empty.
		Clear_Form()
		Clear_All()
	End Sub

	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		' The prompt appears only when a calculation file is already named and CHANGED is set. An
		' untitled calculation closes without asking. The ini file is still written below, so its
		' inputs are kept for next time.
		If FILENAME <> "" And CHANGED <> 0 Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, MsgBoxStyle), "LantaNia Message...")
				' Cancel aborts the close entirely, and CANCEL_OK keeps its current value.
				Case MsgBoxResult.Cancel
					Exit Sub
				' Only Yes saves to the open file. No falls through and closes without touching
				' it.
				Case MsgBoxResult.Yes
					If Not Save_Data(FILENAME) Then Exit Sub
			End Select
		End If
		' CANCEL_OK = False makes FormClosed write the current inputs to the form's ini file,
		' whichever answer was given.
		CANCEL_OK = False
		Me.Close()
	End Sub

	Private Sub CMD_FORCE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_FORCE.Click
		Force_Comp()
	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		FNCT_HELP.Show_Help_PDF(Me.Name)
	End Sub

	''' <summary>
	''' The five LOCAL_ values are handed to the notes dialog. Save_Data writes the same five
	''' strings at the end of each file, so notes travel with the calculation.
	''' </summary>
	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' Loading is done inside Get_File with this form, mode 1, FILENAME, FILE_EXT and
		' FORM_TITLE. The rest of the block runs only when it returns True.
		If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			' CALC_OK is cleared so that loaded inputs are not recalculated by a CK_REAL toggle
			' until Calculate is pressed.
			CALC_OK = False
			Clear_Form()
			CHANGED = False
			' The title shows the file name in lower case. For example, Gas1.DAT becomes "Physical
			' Properties - gas1.dat...".
			Me.Text = "Physical Properties - " & LCase(FILENAME) & "..."
		End If
	End Sub

	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		' SetPrint signals a cancel through APP_CANCEL rather than through the dialog result, so
		' that flag must be checked before printing.
		Call SetPrint.ShowDialog()
		If APP_CANCEL Then Exit Sub
		Call FNCT_PRINT.Print_Calc(Me)
	End Sub

	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' CALC_DONE is set to False in Load and compared with 0 here. Under Option Strict Off,
		' False equals 0, so this branch covers a calculation that has not been done.
		If CALC_DONE = 0 Then
			Select Case MsgBox("Calculate Results Before Saving.", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, MsgBoxStyle), "LantaNia Message...")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					' CALC_OK is raised as it is in CMD_CALC, so toggles after this save also
					' recalculate.
					CALC_OK = True
					Call Calculate(1)
					' DoEvents lets pending messages run, including repainting the result boxes,
					' before Save_Data reads their text.
					Application.DoEvents()
			End Select
		End If
		' File_IO in mode 2 asks for the target file. Any return other than "CANCEL" counts as
		' confirmed, and the form-level FILENAME is what is saved to and, once written, shown in
		' the title. If the user answered No above, the result fields are saved as they stand.
		If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
			If Not Save_Data(FILENAME) Then Exit Sub
			CHANGED = False
			Me.Text = "Physical Properties - " & LCase(FILENAME) & "..."
		End If
	End Sub

	''' <summary>
	''' Every composition box recomputes the running total on each text change. This includes
	''' changes made in code, such as clearing or loading, because TextChanged fires for those too.
	''' </summary>
	Private Sub DAT_AIR_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_AIR.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_ARGON_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ARGON.TextChanged
		Call Calc_Comp_Total()
	End Sub

	''' <summary>
	''' Each composition box routes its focus event through Form_Got_Focus, passing its own control.
	''' </summary>
	Private Sub DAT_ARGON_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ARGON.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_ARGON)
	End Sub

	Private Sub DAT_ARGON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ARGON.KeyPress
		' Form_Key_Press_Clear returns the key's character code. Only 13, the Enter key, goes on
		' to CK_Calc; every other key is left to the helper alone.
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_CDIOXIDE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CDIOXIDE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_CMONOXIDE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CMONOXIDE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_DECANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DECANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_DECANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DECANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_DECANE)
	End Sub

	Private Sub DAT_DECANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DECANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_ETHANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ETHANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_ETHYLENE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ETHYLENE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_ETHYLENE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ETHYLENE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_ETHYLENE)
	End Sub

	Private Sub DAT_ETHYLENE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ETHYLENE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_ETHANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ETHANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_ETHANE)
	End Sub

	Private Sub DAT_ETHANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ETHANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_HELIUM_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HELIUM.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_HEPTANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HEPTANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_HEXANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HEXANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_HSULFIDE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HSULFIDE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_HYDROGEN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HYDROGEN.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_IPENTANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_IPENTANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_METHANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_METHANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_NBUTANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NBUTANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_NITROGEN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NITROGEN.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_NONANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NONANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_NPENTANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NPENTANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_OCTANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_OCTANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_OTHER_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_OTHER.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_OXYGEN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_OXYGEN.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_PROPANE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PROPANE.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_PROPANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PROPANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_PROPANE)
	End Sub

	Private Sub DAT_PROPANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PROPANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_HEXANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HEXANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_HEXANE)
	End Sub

	Private Sub DAT_HEXANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HEXANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_HEPTANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HEPTANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_HEPTANE)
	End Sub

	Private Sub DAT_HEPTANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HEPTANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_OCTANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_OCTANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_OCTANE)
	End Sub

	Private Sub DAT_OCTANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_OCTANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_NONANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NONANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_NONANE)
	End Sub

	Private Sub DAT_NONANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_NONANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_METHANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_METHANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_METHANE)
	End Sub

	Private Sub DAT_METHANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_METHANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_CMONOXIDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CMONOXIDE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_CMONOXIDE)
	End Sub

	Private Sub DAT_CMONOXIDE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_CMONOXIDE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_CDIOXIDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CDIOXIDE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_CDIOXIDE)
	End Sub

	Private Sub DAT_CDIOXIDE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_CDIOXIDE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_HYDROGEN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HYDROGEN.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_HYDROGEN)
	End Sub

	Private Sub DAT_HYDROGEN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HYDROGEN.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	''' <summary>
	''' The water box follows the same three-handler pattern as the hydrocarbons: the total on
	''' change, Form_Got_Focus on entry, and CK_Calc on Enter.
	''' </summary>
	Private Sub DAT_WATER_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_WATER.TextChanged
		Call Calc_Comp_Total()
	End Sub

	Private Sub DAT_WATER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_WATER.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_WATER)
	End Sub

	Private Sub DAT_WATER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_WATER.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_HSULFIDE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HSULFIDE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_HSULFIDE)
	End Sub

	Private Sub DAT_HSULFIDE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HSULFIDE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_HELIUM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HELIUM.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_HELIUM)
	End Sub

	Private Sub DAT_HELIUM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HELIUM.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	''' <summary>
	''' DAT_IBUTANE has focus and key handlers here but no TextChanged handler in this class, so
	''' edits to it do not call Calc_Comp_Total from this form.
	''' </summary>
	Private Sub DAT_IBUTANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_IBUTANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_IBUTANE)
	End Sub

	Private Sub DAT_IBUTANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_IBUTANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_IPENTANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_IPENTANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_IPENTANE)
	End Sub

	Private Sub DAT_IPENTANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_IPENTANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_NITROGEN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NITROGEN.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_NITROGEN)
	End Sub

	Private Sub DAT_NITROGEN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_NITROGEN.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_AIR_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_AIR.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_AIR)
	End Sub

	Private Sub DAT_AIR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_AIR.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_NBUTANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NBUTANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_NBUTANE)
	End Sub

	Private Sub DAT_NBUTANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_NBUTANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_NPENTANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NPENTANE.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_NPENTANE)
	End Sub

	Private Sub DAT_NPENTANE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_NPENTANE.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_OXYGEN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_OXYGEN.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_OXYGEN)
	End Sub

	Private Sub DAT_OXYGEN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_OXYGEN.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_OTHER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_OTHER.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_OTHER)
	End Sub

	''' <summary>
	''' DAT_OTHER is the last of the 24 composition inputs and is written last among them in
	''' Save_Data.
	''' </summary>
	Private Sub DAT_OTHER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_OTHER.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then Call CK_Calc()
	End Sub

	Private Sub CalcGasProp_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		If CANCEL_OK = True Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = False Then Exit Sub
	End Sub

	Private Sub CalcGasProp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' All state flags are set before any control is filled, because filling the lists and
		' restoring the form can raise change events that read these flags.
		CALC_OK = False
		' BASE_BLOCK stays True while this form is open. FormClosed resets it.
		BASE_BLOCK = True
		' FORM_LOADING brackets the whole setup and is cleared only after Form_Initialize has
		' restored the form.
		FORM_LOADING = True
		CALC_DONE = False
		CMD_CALC.Text = "*** Ca&lculate ***"
		Call FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
		Call FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
		' The two unit lists are filled before Form_Initialize runs, so it has entries to select
		' when it sets the lists.
		Call FNCT_LIST.Make_List_Units(UNIT_LST_HVUS, "HVUS", -1)
		Call FNCT_LIST.Make_List_Units(UNIT_LST_VISUS, "VUS", -1)
		With LST_METHOD
			' The entries are listed alphabetically, while their item data codes run 5, 1, 4, 2,
			' 3, 0, 6. Save_Data stores the item data code, not the list position, so reordering
			' the entries keeps saved files valid, but changing a code does not.
			Call .Items.Add(New FNCT_LIST.LISTITEM("American Gas Association Report No 8 1992", 5))
			Call .Items.Add(New FNCT_LIST.LISTITEM("Gas Processors Association 2172 1986", 1))
			Call .Items.Add(New FNCT_LIST.LISTITEM("Gas Processors Association 2172 2009", 4))
			Call .Items.Add(New FNCT_LIST.LISTITEM("Gas Processors Association 2172 2009 C6+ Method-1", 2))
			Call .Items.Add(New FNCT_LIST.LISTITEM("Gas Processors Association 2172 2009 C6+ Method-2", 3))
			Call .Items.Add(New FNCT_LIST.LISTITEM("Gas Processors Suppliers Association 1998", 0))
			Call .Items.Add(New FNCT_LIST.LISTITEM("International Standard ISO 6976 2016", 6))
		End With
		DEC(35).FORMAT_STR = FNCT_DEC.Set_Dec(2)
		' The form version and ini path are passed after all lists are built, so remembered inputs
		' are loaded into fully populated controls.
		Call FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)
		' The colour value is converted by Set_VB_Color before it is assigned to BackColor.
		DAT_TOTAL.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
		FIRST_PAINT = True
		FORM_LOADING = False
	End Sub

	Private Sub CalcGasProp_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		' FIRST_PAINT is raised at the end of Load and cleared by the first paint.
		' CHANGED is cleared on the first paint only. Edits made during loading and
		' initialization therefore never count as unsaved when CMD_CLOSE checks.
		If FIRST_PAINT = True Then
			FIRST_PAINT = False
			CHANGED = False
		End If
	End Sub

	Private Sub CalcGasProp_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Unless Cancel was pressed, the current inputs are written to the ini file named after
		' the form. For this form that is FRM_INI_PATH followed by "CalcGasProp.ini". That is the
		' file Form_Initialize is pointed at on the next load.
		If CANCEL_OK = False Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		' Save_Form runs on every close, including a cancel, so the form's placement is kept even
		' when its inputs are not.
		Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
		' Clearing BASE_BLOCK undoes the flag that Load raised.
		BASE_BLOCK = False
	End Sub

	''' <summary>
	''' The parameter shadows the form-level FILENAME, so the ini path used by FormClosed never
	''' replaces the open calculation's name. The write order below is the file format: any reader
	''' must consume the values in exactly this sequence.
	''' The result tells the caller whether the file was written.
	''' </summary>
	Public Function Save_Data(ByRef FILENAME As String) As Boolean
		Dim FNO As Short
		Call FNCT_APP.Set_App_Wait(True)
		' A failed open or write stops the save, closes the file, resets the wait state and is
		' reported.
		On Error GoTo SAVE_ERR
		' FreeFile returns a file number not currently in use, so this save cannot collide with
		' another open file.
		FNO = FreeFile
		FileOpen(FNO, FILENAME, OpenMode.Output)
		' The first two lines hold the form version and the program version as plain text, ahead
		' of any data.
		Call PrintLine(FNO, VER_NO)
		Call PrintLine(FNO, FNCT_GLOBAL.PRGM_VER)
		' The 24 component fractions follow, one per line, in the order of the form's composition
		' boxes. WriteLine writes each CVal result in Write format, so the numbers read back the
		' same regardless of how the text was typed.
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_METHANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_ETHYLENE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_ETHANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_PROPANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_IBUTANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_NBUTANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_IPENTANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_NPENTANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_HEXANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_HEPTANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_OCTANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_NONANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_DECANE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_AIR.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_WATER.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_ARGON.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_CMONOXIDE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_CDIOXIDE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_HSULFIDE.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_HELIUM.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_HYDROGEN.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_NITROGEN.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_OXYGEN.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_OTHER.Text))
		' The unit lists are saved by their displayed text, while the method below is saved by its
		' item data code.
		Call PrintLine(FNO, UNIT_LST_HVUS.Text)
		Call PrintLine(FNO, UNIT_LST_VISUS.Text)
		' This stores the code attached to the selected method, for example 6 for ISO 6976, not
		' its position in the list.
		Call PrintLine(FNO, FNCT_LIST.Get_List_Itemdata(LST_METHOD))
		' The four result values are saved from their text boxes as shown. If nothing was
		' calculated, they are whatever those boxes hold.
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_HV.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_VIS.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_SG.Text))
		Call WriteLine(FNO, FNCT_CVAL.CVal(DAT_CPCV.Text))
		' The five check states follow in the order HV, VIS, SG, CPCV, REAL, written by PrintLine
		' as plain values.
		Call PrintLine(FNO, CK_HV.CheckState)
		Call PrintLine(FNO, CK_VIS.CheckState)
		Call PrintLine(FNO, CK_SG.CheckState)
		Call PrintLine(FNO, CK_CPCV.CheckState)
		Call PrintLine(FNO, CK_REAL.CheckState)
		' Write_GP writes its own block between the check states and the notes, so its layout sits
		' in the middle of this format.
		Call FNCT_GP.Write_GP(FNO, GP)
		' The five note strings close the file and are written as plain text lines.
		Call PrintLine(FNO, LOCAL_TITLE)
		Call PrintLine(FNO, LOCAL_PROJECT)
		Call PrintLine(FNO, LOCAL_PREPARED)
		Call PrintLine(FNO, LOCAL_REVIEWED)
		Call PrintLine(FNO, LOCAL_NOTES)
		' The file is closed before the wait state is cleared, so the application stops showing
		' busy only after the data is flushed.
		FileClose(FNO)
		Call FNCT_APP.Set_App_Wait(False)
		On Error GoTo 0
		Save_Data = True
		Exit Function
SAVE_ERR:
		FileClose(FNO)
		Call FNCT_APP.Set_App_Wait(False)
		MsgBox("Error Saving Calculation File " & FILENAME & ".", MsgBoxStyle.Critical, "LantaNia Error...")
	End Function

	''' <summary>
	''' Any change of selection calls CK_Calc, including selections made in code while the form is
	''' being restored.
	''' </summary>
	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
		Call CK_Calc()
	End Sub

	Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
		' A key press in the method list always discards the shown results first, then passes True
		' to the shared key handler, as the check boxes do.
		Clear_Form()
		FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
	End Sub

End Class
