Friend Class CalcPFactor
	Inherits System.Windows.Forms.Form

#Region " CODE "

	''' <summary>
	''' Which volume is the unknown: 1 solves the metered volume (DAT_V), 6 the volume at base
	''' pressure (DAT_VB). Set from the clicked label's Tag in Calc_Click and saved to and read back
	''' from calculation files.
	''' </summary>
	Dim CALC_ITEM As Short
	
	Dim FILENAME As String
	''' <summary>
	''' Load sets this to -1 and the first Paint pulls in shared data and then sets it to 0. While
	''' it is nonzero, CK_1_CheckStateChanged ignores check-state changes.
	''' </summary>
	Dim FIRST_PAINT As Short
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String
	
	''' <summary>
	''' Set to 1 only by the Calculate button. While it is 1, pressing Enter in an input calls
	''' CK_Calc, which recalculates. Clear_All and opening or loading a file reset it to 0, so Enter
	''' then only clears the result.
	''' </summary>
	Dim CALC_OK As Short
	
	''' <summary>
	''' Atmospheric pressure and compressibility factor from the last Calculate. Print_Handler
	''' prints them with the base properties. Load sets ZF to 1.
	''' </summary>
	Dim PATM, ZF As Single
	
	Dim LOCAL_PROJECT As String
	Dim LOCAL_PREPARED As String
	Dim LOCAL_REVIEWED As String
	
	''' <summary>
	''' 1 once Calculate has written a result. Clear_Form sets it back to 0. Print_Handler uses it
	''' to choose between the calculated-item note and "Calculation Not Completed".
	''' </summary>
	Dim CALC_DONE As Short
	''' <summary>
	''' 1 means Cancel closed the form, so FormClosed skips writing the ini file and Deactivate
	''' skips publishing shared data.
	''' </summary>
	Dim CANCEL_OK As Short
	
	Dim IGNORED As Short
	
	Private FRM_INI_PATH As String
	''' <summary>
	''' While 1, Clear_Form only marks the data as changed and leaves the result and button text
	''' alone.
	''' </summary>
	Dim FORM_LOADING As Short
	Dim CHANGED As Short
	
	''' <summary>
	''' Base-condition properties for this form. They are filled from the Base Conditions dialog or
	''' a saved file, written by Save_Data, and read by Calculate.
	''' </summary>
	Dim GP As FNCT_PROP.BASE_PROP
	
	''' <summary>
	''' Written as the first line of every saved file. File_Router matches it to pick the reader, so
	''' changing it stops existing files from routing to Get_GC60.
	''' </summary>
	Const VER_NO As String = "GC61_PF"
	''' <summary>
	''' Index of this form in APPFORM and in the shared-form slots used by Deactivate and Paint.
	''' </summary>
	Const FORMNO As Short = 5
	Const FORM_TITLE As String = "Fixed Pressure Measurement Factor"
	Const FILE_EXT As String = "fpm"
	
	
	''' <summary>
	''' Converts every input to standard units with Calc_Fact, adds atmospheric pressure to the
	''' meter pressure, and validates the inputs. Calc_PF then fills in the unknown volume through
	''' its ByRef arguments. The solved volume goes back to display units and the factor is base
	''' volume over metered volume. VERBOSE controls only the input-validation messages;
	''' base-condition and compressibility errors always show.
	''' </summary>
	Private Sub Calculate(ByRef VERBOSE As Short)
		
		Dim T, C_UNIT, P1_UNIT As String
		
		Dim CALC_VAR As String
		Dim PFF, VFF, ELEV_CONV, PBF, VBF As Single
		Dim PFC, VFC, ELEV, PB, VBC, ROE As Single
		Dim PBC, TB, VISC As Single
		
		Dim PRP As String
		
		Dim CPCV, SG, HV As Single
		Dim PA_METHOD, ZF_METHOD As Short
		
		PRP = ""
		
		IGNORED = 0
		
		'Convert All Values To Standard Units
		P1_UNIT = UNIT_LST_PUS1.Text
		' Each factor is kept separately (PFC, VFC, VBC) so a solved volume can be divided back
		' into the unit the user selected.
		PFC = FNCT_CALCFACT.Calc_Fact("PUS", P1_UNIT, 0)
		PFF = FNCT_CVAL.CVal(DAT_P1.Text) * PFC
		T = UNIT_LST_VUS1.Text
		VFC = FNCT_CALCFACT.Calc_Fact("VOLUS", T, 0)
		VFF = FNCT_CVAL.CVal(DAT_V.Text) * VFC
		ELEV = FNCT_CVAL.CVal(DAT_Z.Text)
		C_UNIT = UNIT_LST_ZUS.Text
		ELEV_CONV = ELEV * FNCT_CALCFACT.Calc_Fact("LUS", C_UNIT, 0)
		T = UNIT_LST_VUS2.Text
		VBC = FNCT_CALCFACT.Calc_Fact("VOLUS", T, 0)
		VBF = FNCT_CVAL.CVal(DAT_VB.Text) * VBC
		
		'Get The Calculation Properties
		If FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, SG, VISC, CPCV, HV, PRP, PA_METHOD, ZF_METHOD, 0) < 0 Then
			MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
			CMD_BASE.Focus()
			Exit Sub
		End If
		
		' When the box is checked, the base pressure comes from GP, not from DAT_PB.
		' CK_1_CheckStateChanged copies the GP value into the box for display only.
		If CK_PB.CheckState Then
			PBF = PB
		Else
			T = UNIT_LST_PUS2.Text
			PBC = FNCT_CALCFACT.Calc_Fact("PUS", T, 0)
			PBF = FNCT_CVAL.CVal(DAT_PB.Text) * PBC
			
		End If
		
		' An absolute meter-pressure unit needs no atmospheric correction. With method 11 the
		' elevation box holds an atmospheric pressure typed in its own pressure unit, which
		' Set_Patm loads. Other methods derive it from the converted elevation.
		If FNCT_CALCFACT.Pus_Is_Abs(P1_UNIT) Then
			PATM = 0
		Else
			If PA_METHOD = 11 Then
				PATM = ELEV * FNCT_CALCFACT.Calc_Fact("PUS", C_UNIT, 0)
			Else
				PATM = FNCT_PATM.Calc_Patm(ELEV_CONV, ELEV_CONV, PA_METHOD)
			End If
		End If
		
		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If
		
		' From here on PFF is absolute pressure, and that is the P1 Calc_PF uses.
		PFF = PFF + PATM
		
		If PFF <= 0 Then
			If VERBOSE Then
				MsgBox("Unacceptable Flowing Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_P1.Focus()
			End If
			Exit Sub
		End If
		
		' A zero metered volume is accepted only when that volume is the one being solved. The
		' base-volume check below follows the same rule for item 6.
		If (VFF <= 0) And (CALC_ITEM <> 1) Then
			If VERBOSE Then
				MsgBox("Unacceptable Flowing Volume Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_V.Focus()
			End If
			Exit Sub
		End If
		
		If PBF <= 0 Then
			If VERBOSE Then
				MsgBox("Unacceptable Base Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_PB.Focus()
			End If
			Exit Sub
		End If
		
		If (VBF <= 0) And (CALC_ITEM <> 6) Then
			If VERBOSE Then
				MsgBox("Unacceptable Base Volume Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_VB.Focus()
			End If
			Exit Sub
		End If
		
		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If
		
		' Method 11 is refused here. A zero return from Calc_ZF gets the same message below.
		If ZF_METHOD = 11 Then
			MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
			Exit Sub
		End If
		
		Select Case CALC_ITEM
			Case 1
				CALC_VAR = "Q1"
			Case 6
				CALC_VAR = "Q2"
			Case Else
				
				If VERBOSE Then
					MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
				End If
				
				Exit Sub
		End Select
		
		' Every argument is a base-condition value (PB and TB from GP, PATM, SG, PRP). The meter
		' pressure typed by the user does not enter the compressibility factor.
		ZF = FNCT_ZF.Calc_ZF(ZF_METHOD, PB, PATM, PB, TB, SG, TB, PRP, ROE, IGNORED, 0, 1)
		
		Select Case ZF
			Case 0
				MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
				Exit Sub
			' A negative result is reported and replaced by 1 so the calculation can still finish.
			Case Is < 0
				MsgBox("An Error Occurred Calculating The Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
				ZF = 1
		End Select
		
		' Calc_PF takes its arguments ByRef and overwrites VFF or VBF with the solved volume,
		' which is why the next block reads them back.
		Calc_PF(CALC_VAR, PFF, VFF, PBF, VBF, ZF_METHOD, ZF, PATM, SG, PRP, IGNORED)
		
		Select Case CALC_ITEM
			Case 1
				' Divides by the same factor used to convert the input. For example, with VFC of 2
				' and a solved VFF of 20, the box shows 10.
				DAT_V.Text = Format(VFF / VFC, FNCT_DEC.DEC(16).FORMAT_STR)
			Case 6
				DAT_VB.Text = Format(VBF / VBC, FNCT_DEC.DEC(16).FORMAT_STR)
		End Select
		
		' The factor is base volume over metered volume. For example, 80 over 10 gives 8. Format
		' index 45 is the one DAT_FPM_DoubleClick lets the user change.
		DAT_FPM.Text = Format(VBF / VFF, FNCT_DEC.DEC(45).FORMAT_STR)
		
		
		CALC_DONE = 1
		CMD_CALC.Text = "Ca&lculate"
		
	End Sub
	
	Private Sub CALC_LBL_VB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_VB.Click
		Calc_Click(CALC_LBL_VB, DAT_VB)
	End Sub
	
	
	Private Sub CALC_LBL_V_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_V.Click
		Calc_Click(CALC_LBL_V, DAT_V)
	End Sub
	
	
	''' <summary>
	''' Checked: shows GP's base pressure and unit, marks both as calculated and locks them.
	''' Unchecked: marks them as inputs again and unlocks them. Any change clears the result.
	''' </summary>
	Private Sub CK_1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_PB.CheckStateChanged
		If FIRST_PAINT Then Exit Sub
		
		If CK_PB.CheckState Then
			DAT_PB.Text = Format(GP.PB, "0.##########")
			FNCT_FORMS.Set_Calc(DAT_PB, 1, 0, TT)
			FNCT_FORMS.Set_Calc(UNIT_LST_PUS2, 1, 0, TT)
			FNCT_LIST.Set_List(UNIT_LST_PUS2, GP.PBUS)
			DAT_PB.Enabled = False
			UNIT_LST_PUS2.Enabled = False
		Else
			FNCT_FORMS.Set_Calc(DAT_PB, 0, 0, TT)
			FNCT_FORMS.Set_Calc(UNIT_LST_PUS2, 0, 2, TT)
			DAT_PB.Enabled = True
			UNIT_LST_PUS2.Enabled = True
		End If
		
		Clear_Form()
		
	End Sub
	
	
	Private Sub CK_1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_PB.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub
	
	
	''' <summary>
	''' Runs the shared base-conditions editor for GP. If it was not cancelled, the routine reloads
	''' GP and rebuilds the elevation row for the atmospheric method. It then re-runs the checkbox
	''' handler so a locked base pressure shows the new value.
	''' </summary>
	Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
		FNCT_BASE.Set_Base_Props(0, GP)
		
		If APP_CANCEL = 0 Then
			FNCT_BASE.Get_Base_Props(0, GP)
			Set_Patm(GP.PATM_METHOD)
			
			Clear_Form()
			CK_1_CheckStateChanged(CK_PB, New System.EventArgs())
		End If
	End Sub
	
	
	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		' Clear_Form runs first so a failed validation leaves no stale factor on screen. CALC_OK
		' is set so Enter can recalculate later.
		Clear_Form()
		CALC_OK = 1
		Calculate(1)
	End Sub
	
	
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		
		CANCEL_OK = 1
		Me.Close()
		
	End Sub
	
	
	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Clear_All()
	End Sub
	
	
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		' Asks only when the data came from or went to a named file and has changed since.
		' Answering No closes without writing that file. FormClosed still writes the ini file
		' because CANCEL_OK is 0.
		If FILENAME <> "" And CHANGED Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "LantaNia Message...")
				Case MsgBoxResult.Cancel
					
					Exit Sub
				Case MsgBoxResult.Yes
					
					Save_Data(FILENAME)
			End Select
		End If
		
		CANCEL_OK = 0
		Me.Close()
		
	End Sub
	
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		FNCT_HELP.Show_Help_PDF(Me.Name)
	End Sub
	
	
	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub
	
	
	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' After a successful open, CALC_OK is reset so Enter does not recalculate until Calculate
		' is pressed again.
		If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			
			CALC_OK = 0
			Clear_Form()
			CHANGED = 0
			Me.Text = "Fixed Pressure Measurement Factor - " & LCase(FILENAME) & "..."
			
		End If
	End Sub
	
	
	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		SetPrint.ShowDialog()
		If APP_CANCEL <> 0 Then Exit Sub
		Print_Calc(Me)
	End Sub
	
	
	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' File_IO returns "CANCEL" when the user backs out. Otherwise FILENAME holds the chosen
		' path.
		If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
			
			Save_Data(FILENAME)
			CHANGED = 0
			Me.Text = "Fixed Pressure Measurement Factor - " & LCase(FILENAME) & "..."
			
		End If
	End Sub
	
	
	Private Sub DAT_PB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PB.Enter
		Form_Got_Focus(DAT_PB)
	End Sub
	
	
	Private Sub DAT_PB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PB.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub
	
	
	Private Sub DAT_VB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VB.Enter
		FNCT_FORMS.Form_Got_Focus(DAT_VB)
	End Sub
	
	
	Private Sub DAT_VB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VB.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub
	
	
	Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
	
	Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
		
	End Sub
	
	
	Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
		Form_Got_Focus(DAT_Z)
	End Sub
	
	
	Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub
	
	
	Private Sub DAT_P1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P1.Enter
		Form_Got_Focus(DAT_P1)
	End Sub
	
	
	Private Sub DAT_P1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P1.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub
	
	
	Private Sub DAT_V_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_V.Enter
		Form_Got_Focus(DAT_V)
	End Sub
	
	
	Private Sub DAT_V_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_V.KeyPress
	End Sub
	
	
	''' <summary>
	''' Whenever the form loses focus (unless it was cancelled or PREF(2) is 0), its entries are
	''' published to SHARED_METER_VOLUME_DATA for other forms. Base pressure and base volume are
	''' shared only while they are user inputs, meaning the checkbox is unchecked.
	''' </summary>
	Private Sub CalcPFactor_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		
		If CANCEL_OK Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me
		
		Clear_Share(APPFORM(FORMNO).STYLE)
		
		With SHARED_METER_VOLUME_DATA
			.PF = DAT_P1.Text
			.PFUS = UNIT_LST_PUS1.Text
			.QF = DAT_V.Text
			.QFUS = UNIT_LST_VUS1.Text
			.Z = DAT_Z.Text
			.ZUS = UNIT_LST_ZUS.Text
			.PA_METHOD = GP.PATM_METHOD

			If CK_PB.CheckState = System.Windows.Forms.CheckState.Unchecked Then
				.PB = DAT_PB.Text
				.PUS = UNIT_LST_PUS2.Text
				.QB = DAT_VB.Text
				.QUS = UNIT_LST_VUS2.Text
			End If
		End With
		
	End Sub
	
	
	Private Sub CalcPFactor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		CALC_OK = 0
		' BASE_BLOCK is set here and cleared in FormClosed, so it brackets this form's lifetime.
		BASE_BLOCK = 1
		
		ZF = 1
		
		FORM_LOADING = 1
		CALC_DONE = 0
		
		CMD_CALC.Text = "*** Ca&lculate ***"
		
		Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

		FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

		' Style 6 is what Deactivate passes to Clear_Share when this form publishes its data.
		APPFORM(FORMNO).STYLE = 6
		
		' The meter-pressure list gets gauge and absolute units. The base-pressure list gets
		' absolute units only.
		Make_List_Units(UNIT_LST_PUS1, "PUS", -1)
		Make_List_Units(UNIT_LST_PUS1, "PUS_ABS", 0)
		Make_List_Units(UNIT_LST_VUS1, "VOLUS", -1)
		Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)
		Make_List_Units(UNIT_LST_PUS2, "PUS_ABS", -1)
		Make_List_Units(UNIT_LST_VUS2, "VOLUS", -1)

		Form_Initialize(Me, VER_NO, FRM_INI_PATH)
		
		DAT_FPM.BackColor = Set_VB_Color(8454143)
		
		' The shared-data pull and CHANGED reset are left to the first Paint, after Load has
		' finished.
		FIRST_PAINT = -1
		
		FORM_LOADING = 0
		
	End Sub
	
	
	Private Sub CalcPFactor_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

		' After the first paint, every repaint returns.
		If FIRST_PAINT = 0 Then
			Exit Sub
		End If
		If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
			' Depending on the share state, the form either pushes its own values through
			' Set_Shared_Form or fills any non-empty shared fields into its boxes. Base fields are
			' taken only when the checkbox is unchecked, which mirrors what Deactivate publishes.
			' Set_Patm runs before the elevation value so the unit list matches the shared method.
			Select Case Ck_Shared_Form(FORMNO)
				Case SHARE_FORMNO.NONE
				Case SHARE_FORMNO.SAME
					Set_Shared_Form(Me)
				Case Else
					With SHARED_METER_VOLUME_DATA
						If .PF <> "" Then
							DAT_P1.Text = .PF
							FNCT_LIST.Set_List(UNIT_LST_PUS1, .PFUS)
						End If
						If .QF <> "" Then
							DAT_V.Text = .QF
							FNCT_LIST.Set_List(UNIT_LST_VUS1, .QFUS)
						End If
						If .Z <> "" Then
							GP.PATM_METHOD = .PA_METHOD
							Set_Patm(.PA_METHOD)
							DAT_Z.Text = .Z
							FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
						End If
						If CK_PB.CheckState = System.Windows.Forms.CheckState.Unchecked Then
							If .PB <> "" Then
								DAT_PB.Text = .PB
								FNCT_LIST.Set_List(UNIT_LST_PUS2, .PUS)
							End If
							If .QB <> "" Then
								DAT_VB.Text = .QB
								FNCT_LIST.Set_List(UNIT_LST_VUS2, .QUS)
							End If
						End If
					End With
			End Select
		End If

		FIRST_PAINT = 0
		CHANGED = 0
	End Sub
	
	
	Private Sub CalcPFactor_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim FILE As String
		
		' Close saves the current inputs to this form's ini file under FRM_INI_PATH. Cancel skips
		' it. The window position is saved either way.
		If CANCEL_OK = 0 Then
			FILE = FRM_INI_PATH & Me.Name & ".ini"
			Save_Data(FILE)
		End If
		
		Save_Form(Me, FORMNO, 0, 1)
		
		BASE_BLOCK = 0
		
	End Sub
	
	
	''' <summary>
	''' Layout: version tag, program version, five values, five units, check state, calc item, the
	''' GP block, then title, project, prepared, reviewed and notes. Get_GC60 reads in this exact
	''' order, so any change must be made in both. A write error closes the file, shows a message and
	''' jumps to SAVE_EXIT.
	''' </summary>
	Public Sub Save_Data(ByRef FILE As String)
		
		Dim FILENO As Short
		
		On Error GoTo SAVE_ERROR
		
		FILENO = FreeFile()

		FileOpen(FILENO, FILE, OpenMode.Output)
		
		PrintLine(FILENO, VER_NO)
		PrintLine(FILENO, PRGM_VER)
		
		' WriteLine stores the values in the delimited form that Input reads back as Single.
		WriteLine(FILENO, FNCT_CVAL.CVal(DAT_P1.Text))
		WriteLine(FILENO, FNCT_CVAL.CVal(DAT_V.Text))
		WriteLine(FILENO, FNCT_CVAL.CVal(DAT_Z.Text))
		WriteLine(FILENO, FNCT_CVAL.CVal(DAT_PB.Text))
		WriteLine(FILENO, FNCT_CVAL.CVal(DAT_VB.Text))
		
		PrintLine(FILENO, UNIT_LST_PUS1.Text)
		PrintLine(FILENO, UNIT_LST_VUS1.Text)
		PrintLine(FILENO, UNIT_LST_PUS2.Text)
		PrintLine(FILENO, UNIT_LST_VUS2.Text)
		PrintLine(FILENO, UNIT_LST_ZUS.Text)
		
		' Unit order here is PUS1, VUS1, PUS2, VUS2, ZUS. Get_GC50 reads the elevation unit third
		' instead of last.
		PrintLine(FILENO, CK_PB.CheckState)
		PrintLine(FILENO, CALC_ITEM)
		
		FNCT_GP.Write_GP(FILENO, GP)
		
		PrintLine(FILENO, LOCAL_TITLE)
		PrintLine(FILENO, LOCAL_PROJECT)
		PrintLine(FILENO, LOCAL_PREPARED)
		PrintLine(FILENO, LOCAL_REVIEWED)
		PrintLine(FILENO, LOCAL_NOTES)
		
		FileClose(FILENO)
		
SAVE_EXIT:
		On Error GoTo 0
		Exit Sub
		
SAVE_ERROR:
		If FILENO Then FileClose(FILENO)
		MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
		Resume SAVE_EXIT
		
	End Sub
	
	
	''' <summary>
	''' Called by every input and unit change. It marks the data as changed and blanks the factor,
	''' and the starred button text signals that the shown result is out of date.
	''' </summary>
	Public Sub Clear_Form()
		
		CHANGED = 1
		
		If FORM_LOADING Then Exit Sub
		
		DAT_FPM.Text = ""
		
		
		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
		
	End Sub
	
	
	''' <summary>
	''' Reads the older saved layout. It skips a header, a block of line items and a history list,
	''' then reads the five values and five units. Units pass through Convert_Legacy_Units. On Error
	''' Resume Next means a short or damaged file leaves the remaining fields as they were.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String)
		
		Dim MISC_DATA, STR_DATA As String
		Dim TEMP_DAT As Single
		Dim J, T, TOT_LINES, TOT_HIST As Short
		Dim TEMP As Short
		
		MISC_DATA = ""
		STR_DATA = ""
		
		On Error Resume Next
		
		CALC_OK = 0
		
		J = FreeFile()

		FileOpen(J, DATAFILE, OpenMode.Input)
		
		Input(J, MISC_DATA)
		MISC_DATA = LineInput(J)
		
		'Get Calc Number Of Line Items
		Input(J, TOT_HIST)
		
		Input(J, TOT_LINES)
		' This runs TOT_LINES + 1 times. The history loop below starts at 100, so it reads
		' TOT_HIST - 99 entries and none when TOT_HIST is under 100.
		For T = 0 To TOT_LINES
			Input(J, MISC_DATA)
		Next T
		
		'Get Back History List
		For T = 100 To TOT_HIST
			Input(J, MISC_DATA)
		Next T
		
		'Get Data
		Input(J, TEMP_DAT)
		DAT_P1.Text = Format(TEMP_DAT, "0.##########")
		Input(J, TEMP_DAT)
		DAT_V.Text = Format(TEMP_DAT, "0.##########")
		Input(J, TEMP_DAT)
		DAT_Z.Text = Format(TEMP_DAT, "0.##########")
		Input(J, TEMP_DAT)
		DAT_PB.Text = Format(TEMP_DAT, "0.##########")
		Input(J, TEMP_DAT)
		DAT_VB.Text = Format(TEMP_DAT, "0.##########")
		Input(J, MISC_DATA)
		MISC_DATA = FNCT_UNITS.Convert_Legacy_Units(MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_PUS1, MISC_DATA)
		Input(J, MISC_DATA)
		MISC_DATA = FNCT_UNITS.Convert_Legacy_Units(MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_VUS1, MISC_DATA)
		' The elevation unit is held in STR_DATA and only selected after the file is closed.
		' Set_Patm rebuilds UNIT_LST_ZUS first and would otherwise replace the selection.
		Input(J, STR_DATA)
		STR_DATA = FNCT_UNITS.Convert_Legacy_Units(STR_DATA)
		Input(J, MISC_DATA)
		MISC_DATA = FNCT_UNITS.Convert_Legacy_Units(MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_PUS2, MISC_DATA)
		Input(J, MISC_DATA)
		MISC_DATA = FNCT_UNITS.Convert_Legacy_Units(MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_VUS2, MISC_DATA)
		
		Input(J, TEMP)
		CK_PB.CheckState = TEMP
		
		Input(J, CALC_ITEM)
		
		Select Case CALC_ITEM
			Case 1
				Calc_Click(CALC_LBL_V, DAT_V)
			Case 6
				Calc_Click(CALC_LBL_VB, DAT_VB)
		End Select
		
		FNCT_GP.Read_GP_GC60(J, GP, 0)
		Set_Patm(GP.PATM_METHOD)
		' Re-runs the checkbox handler so a checked box shows the base pressure from the GP just
		' read.
		If TEMP Then CK_1_CheckStateChanged(CK_PB, New System.EventArgs())
		
		LOCAL_TITLE = LineInput(J)
		LOCAL_PROJECT = LineInput(J)
		LOCAL_PREPARED = LineInput(J)
		LOCAL_REVIEWED = LineInput(J)
		LOCAL_NOTES = CalcNotes.Notes_IO(J)
		
		FileClose(J)
		
		On Error GoTo 0
		FNCT_LIST.Set_List(UNIT_LST_ZUS, STR_DATA)

		Clear_Form()
		
	End Sub
	
	
	''' <summary>
	''' Relation used: base volume = metered volume × P1 / (PB × ZF), with P1 absolute. For example,
	''' Q1 = 10, P1 = 120, PB = 15 and ZF = 1 give Q2 = 80, and solving Q1 back from Q2 = 80 gives
	''' 10. A zero or negative denominator yields 0 rather than a division.
	''' </summary>
	Public Sub Calc_PF(ByRef CALC_VAR As String, ByRef P1 As Single, ByRef Q1 As Single, ByRef PB As Single, ByRef Q2 As Single, ByRef ZF_METHOD As Short, ByRef ZF As Single, ByRef PATM As Single, ByRef SG As Single, ByRef PRP As String, ByRef IGNORED As Short)

		Select Case CALC_VAR
			Case "Q1"
				If P1 > 0 Then
					Q1 = Q2 * (PB * ZF) / P1
				Else
					Q1 = 0
				End If
			Case "Q2"
				If PB > 0 And ZF > 0 Then
					Q2 = (Q1 * P1) / (PB * ZF)
				Else
					Q2 = 0
				End If
		End Select

	End Sub

	''' <summary>
	''' Prints one page. The page holds the meter and base inputs, the factor, the selected base
	''' properties, which item was solved, references and notes. An error offers Retry, which
	''' resumes the failing statement, or Cancel, which ends with code -3. A cancel seen after
	''' DoEvents ends with -2.
	''' </summary>
	Public Sub Print_Handler(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs)
		Dim R As Short
		Dim PRT_WHAT As FNCT_PROP.BASE_PROP_OK

		APP_CANCEL = 0
		R = 0

		SKIP_DATE = 0
		PRINT_EVENT = e


		On Error GoTo PRINT_ERROR

		Calc_Line_Height(PRINT_EVENT)

		'First Print Notations
		Do_Print_Title("Fixed Pressure Measurement Factor Calculation", LOCAL_TITLE, 1)
		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, 1)
		Do_Print_Filename(FILENAME, 1)

		Do_Print_Calc_Title(0, 1, "")

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		Do_Print_Notes("Meter Conditions...", 0, 1, 0)

		Do_One_Line("  Pressure", DAT_P1.Text & " " & UNIT_LST_PUS1.Text, 1, 0)
		Do_One_Line("  Volume", DAT_V.Text & " " & UNIT_LST_VUS1.Text, 1, 0)

		Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, 1)

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		Do_Print_Notes("Base Conditions...", 0, 1, 0)

		Do_One_Line("  Base Pressure For Factor", DAT_PB.Text & " " & UNIT_LST_PUS2.Text, 1, 0)
		Do_One_Line("  Volume At Base Pressure", DAT_VB.Text & " " & UNIT_LST_VUS2.Text, 1, 0)

		PRINT_Y = PRINT_Y + PRINT_LSPACE


		Do_Print_Notes("Calculated Values...", 0, 1, 0)

		Do_One_Line("  Fixed Pressure Measurement Factor", DAT_FPM.Text, 1, 0)

		' Flags choosing which base properties Print_Base_Props lists: base pressure and
		' temperature, atmospheric pressure and its method, and compressibility and its method.
		PRT_WHAT.PB = 1
		PRT_WHAT.TB = 1
		PRT_WHAT.V = 0
		PRT_WHAT.SG = 0
		PRT_WHAT.CPCV = 0
		PRT_WHAT.HV = 0
		PRT_WHAT.PRP = 0
		PRT_WHAT.PATM = 1
		PRT_WHAT.PATM_METHOD = 1
		PRT_WHAT.ZF = 1
		PRT_WHAT.Z_METHOD = 1


		Print_Base_Props(GP, PRT_WHAT, PATM, ZF, 1, 1)

		Do_Print_Notes_Title(1)

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		If CALC_DONE Then

			Select Case CALC_ITEM
				Case 1
					Do_Print_Notes("The Metered Volume value was calculated.", 0, 1, 0)

				Case 6
					Do_Print_Notes("The Volume At Base Pressure value was calculated.", 0, 1, 0)

			End Select

			If IGNORED Then
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, 1, 0)
			End If
		Else
			Do_Print_Notes("*** Calculation Not Completed ***", 0, 1, 0)

		End If

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		Do_Print_Notes("References:", 0, 1, 0)

		Do_Print_Notes("Calculation Method - American Gas Association, GEOP Series, Measurement, Book M-1, 1993.", 0.1, 1, 0)
		Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, 1, 0)

		Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, 1, 0)

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		Do_Print_Notes("Calculation Notes:", 0, 1, 0)

		Do_Print_Notes(LOCAL_NOTES, 0.1, 1, 0)

		Do_Print_Prgm(-1)

		Application.DoEvents()


		If APP_CANCEL = -1 Then
			R = -2
			GoTo PROC_EXIT
		End If

PROC_EXIT:

		PRINT_EVENT.HasMorePages = False
		SetPrint.Close()

		On Error GoTo 0

		Set_App_Wait(False)
		Do_Print_Msg(R)

		Exit Sub


PRINT_ERROR:


		If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then

			APP_CANCEL = -1
			R = -3
			Resume PROC_EXIT

		Else : Resume

		End If


	End Sub

	''' <summary>
	''' Blanks every input, unchecks base-pressure use, clears the notes fields and forgets the file
	''' name. The base volume becomes the item to solve again.
	''' </summary>
	Public Sub Clear_All()
		
		CALC_OK = 0
		
		DAT_P1.Text = ""
		DAT_V.Text = ""
		DAT_Z.Text = ""
		DAT_PB.Text = ""
		DAT_VB.Text = ""
		
		CK_PB.CheckState = System.Windows.Forms.CheckState.Unchecked
		
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		
		Clear_Form()
		
		CALC_LBL_VB_Click(CALC_LBL_VB, New System.EventArgs())


		FILENAME = ""
		Text = "Fixed Pressure Measurement Factor..."


	End Sub

	''' <summary>
	''' Rebuilds the elevation row for an atmospheric-pressure method. Method 0 disables it. Method
	''' 11 turns it into an atmospheric-pressure entry with absolute pressure units. Any other
	''' method makes it an elevation entry. S records whether the row was already in pressure mode,
	''' which decides whether to keep the current unit or derive one from the meter-pressure unit.
	''' </summary>
	Public Sub Set_Patm(ByRef PA_METHOD As Short)
		
		Dim T As String
		
		Dim S As Short
		
		T = UNIT_LST_ZUS.Text
		
		S = 0
		
		If Strings.Left(LBL_Z.Text, 1) = "A" Then S = 1
		
		Select Case PA_METHOD
			
			Case 0
				
				LBL_Z.Enabled = False
				DAT_Z.Enabled = False
				UNIT_LST_ZUS.Enabled = False

			Case 11


				LBL_Z.Text = "Atm Pressure:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

				If S Then
					FNCT_LIST.Set_List(UNIT_LST_ZUS, T)
				Else
					FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS1.Text))
				End If

			Case Else
				LBL_Z.Text = "Elevation:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)

				FNCT_LIST.Set_List(UNIT_LST_ZUS, T)


		End Select

	End Sub

	''' <summary>
	''' Called on Enter in any input. It recalculates only after Calculate has been pressed since
	''' the last clear or open; otherwise it just invalidates the result.
	''' </summary>
	Public Sub CK_Calc()
		If CALC_OK Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			Clear_Form()
		End If
	End Sub
	
	
	''' <summary>
	''' Reads the oldest layout. The value order is P1, one skipped value, Z, V and VB, and no base
	''' pressure is read. Saved item codes 3 and 4 map to the current 1 and 6. Project, prepared and
	''' reviewed are blanked because this layout does not hold them.
	''' </summary>
	Private Sub Get_GC40(ByRef DATAFILE As String)
		
		Dim MISC_DATA As String
		Dim J, TOT_LINES As Short
		Dim TEMP As Single
		
		MISC_DATA = ""
		
		On Error Resume Next
		
		J = FreeFile()

		FileOpen(J, DATAFILE, OpenMode.Input)

		Input(J, MISC_DATA)
		
		For TOT_LINES = 0 To 6
			Input(J, MISC_DATA)
		Next TOT_LINES
		
		Input(J, TEMP)
		DAT_P1.Text = Format(TEMP, "0.##########")
		Input(J, TEMP)
		Input(J, TEMP)
		DAT_Z.Text = Format(TEMP, "0.##########")
		Input(J, TEMP)
		DAT_V.Text = Format(TEMP, "0.##########")
		Input(J, TEMP)
		DAT_VB.Text = Format(TEMP, "0.##########")
		
		Input(J, MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_PUS1, MISC_DATA)
		Input(J, MISC_DATA)
		Input(J, MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_ZUS, MISC_DATA)
		
		Input(J, MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_VUS1, MISC_DATA)
		
		Input(J, MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_VUS2, MISC_DATA)
		
		Input(J, CALC_ITEM)
		
		Select Case CALC_ITEM
			Case 3
				CALC_ITEM = 1
				Calc_Click(CALC_LBL_V, DAT_V)
			Case 4
				CALC_ITEM = 6
				Calc_Click(CALC_LBL_VB, DAT_VB)
		End Select
		
		LOCAL_TITLE = LineInput(J)
		LOCAL_NOTES = CalcNotes.Notes_IO(J)
		
		FileClose(J)
		
		On Error GoTo 0
		
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		
		Clear_Form()
		
	End Sub
	
	
	Private Sub UNIT_LST_PUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged
		Clear_Form()
	End Sub


	Private Sub UNIT_LST_PUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub


	Private Sub UNIT_LST_VUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VUS2.SelectedIndexChanged
		Clear_Form()
	End Sub


	Private Sub UNIT_LST_VUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VUS2.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub


	Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
		Clear_Form()
	End Sub


	Private Sub UNIT_LST_PUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS1.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub


	Private Sub UNIT_LST_VUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VUS1.SelectedIndexChanged
		Clear_Form()
	End Sub


	Private Sub UNIT_LST_VUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VUS1.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub

	Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
		Clear_Form()
	End Sub


	Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then CK_Calc()
	End Sub

	''' <summary>
	''' Clears the calculated marking from both volume labels and fields, then marks the chosen
	''' pair. CALC_ITEM comes from the label's Tag ("1" or "6"). If the field being made calculated
	''' has focus, focus moves to the next control.
	''' </summary>
	Private Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As System.Windows.Forms.Control)
		
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_V, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_VB, 0)

		FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_V, 0, TT)
		FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_VB, 0, TT)

		FNCT_FORMS.Set_Calc(DAT_V, 0, 0, TT)
		FNCT_FORMS.Set_Calc(DAT_VB, 0, 0, TT)
		
		CALC_ITEM = LBL.Tag
		
		FNCT_FORMS.Set_Font_Underline(LBL, 1)
		FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
		FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
		
		If DAT.Focused Then Me.SelectNextControl(DAT, True, True, True, True)
		
		Clear_Form()
		
	End Sub

	''' <summary>
	''' Reads the layout written by Save_Data. verno is 61 for the current tag and 60 for "GC60_PF"
	''' and changes only the flag passed to Read_GP_GC60. Errors are skipped field by field, and the
	''' elevation unit is applied last, after Set_Patm rebuilds its list.
	''' </summary>
	Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
		
		Dim MISC_DATA, STR_DATA As String
		Dim TEMP_DAT As Single
		Dim J As Short
		Dim TEMP As Short
		
		MISC_DATA = ""
		STR_DATA = ""
		
		On Error Resume Next
		
		CALC_OK = 0
		
		J = FreeFile()

		FileOpen(J, DATAFILE, OpenMode.Input)
		
		Input(J, MISC_DATA)
		MISC_DATA = LineInput(J)
		
		
		'Get Data
		Input(J, TEMP_DAT)
		DAT_P1.Text = Format(TEMP_DAT, "0.##########")
		Input(J, TEMP_DAT)
		DAT_V.Text = Format(TEMP_DAT, "0.##########")
		Input(J, TEMP_DAT)
		DAT_Z.Text = Format(TEMP_DAT, "0.##########")
		Input(J, TEMP_DAT)
		DAT_PB.Text = Format(TEMP_DAT, "0.##########")
		Input(J, TEMP_DAT)
		DAT_VB.Text = Format(TEMP_DAT, "0.##########")
		Input(J, MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_PUS1, MISC_DATA)
		Input(J, MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_VUS1, MISC_DATA)
		Input(J, MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_PUS2, MISC_DATA)
		Input(J, MISC_DATA)
		FNCT_LIST.Set_List(UNIT_LST_VUS2, MISC_DATA)
		Input(J, STR_DATA)
		Input(J, TEMP)
		CK_PB.CheckState = TEMP
		
		Input(J, CALC_ITEM)
		
		Select Case CALC_ITEM
			Case 1
				Calc_Click(CALC_LBL_V, DAT_V)
			Case 6
				Calc_Click(CALC_LBL_VB, DAT_VB)
		End Select
		
		If verno > 60 Then
			FNCT_GP.Read_GP_GC60(J, GP, 1)
			FNCT_GP.Read_GP(J, GP, 0)
		Else
			FNCT_GP.Read_GP_GC60(J, GP, 0)
			FNCT_GP.Read_GP(J, GP, 0)
		End If

		Set_Patm(GP.PATM_METHOD)

		If TEMP Then CK_1_CheckStateChanged(CK_PB, New System.EventArgs())

		LOCAL_TITLE = LineInput(J)
		LOCAL_PROJECT = LineInput(J)
		LOCAL_PREPARED = LineInput(J)
		LOCAL_REVIEWED = LineInput(J)
		LOCAL_NOTES = CalcNotes.Notes_IO(J)
		
		FileClose(J)
		
		On Error GoTo 0
		
		FNCT_LIST.Set_List(UNIT_LST_ZUS, STR_DATA)
		
		Clear_Form()
		
	End Sub
	
	Private Sub CalcPFactor_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
		DAT_P1.Focus()
	End Sub


	''' <summary>
	''' Dispatches on a file's version tag. It returns 1 when a reader ran, 0 for "CANCEL" and -1
	''' for an unrecognised tag.
	''' </summary>
	Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

		Select Case ver_str
			Case VER_NO         'Process File
				Get_GC60(filename, 61)
			Case "GC60_PF"
				Get_GC60(filename, 60)
			Case "GC50_PF"
				Get_GC50(filename)
			Case "CANCEL"
				Return 0
			Case Else
				Return -1
		End Select
		Return 1

	End Function
#End Region

	Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
		Show_Context_Menu(CON_MEN, sender)
	End Sub

	Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
		' The new instance's constructor makes it an MDI child of the main window before
		' Open_Duplicate_Form receives it.
		Dim frm As New CalcPFactor

		Open_Duplicate_Form(Me, frm)
	End Sub

	Private Sub DAT_FPM_DoubleClick(sender As Object, e As EventArgs) Handles DAT_FPM.DoubleClick
		' 45 is the format index used for DAT_FPM in Calculate. CK_Calc then redraws the factor
		' with the new decimals if a calculation is active.
		NEW_DEC = 45
		SetDecimals.ShowDialog()
		If APP_CANCEL = -1 Then Exit Sub
		Me.CK_Calc()
	End Sub
End Class
