#Region "Imports"

Imports System.Drawing.Printing
Imports System.IO

#End Region ' Imports

''' <summary>
''' Converts a gas volume between flowing/measured and standard/base conditions. Inputs are read
''' from the text boxes and scaled to internal units, then checked and passed to Calc_Qstd, and the
''' answer is written back in the user's chosen units. CALC_ITEM picks which of the two volumes is
''' the unknown. GP holds the base properties that choose the atmospheric-pressure and
''' compressibility methods. CALC_OK, CALC_DONE and CHANGED track whether Enter may recalculate,
''' whether the shown results are current, and whether a save prompt is due.
''' </summary>
Friend Class CalcQstd

#Region "Declarations"

#Region "Items"

	''' <summary>
	''' CALC_ITEM_Q1 equals the Tag "1" of CALC_LBL_VF, and CALC_ITEM_Q2 equals the Tag "5" of
	''' CALC_LBL_VB. Calc_Click copies the clicked label's Tag into CALC_ITEM, so a constant and its
	''' tag must change together, or Calculate reports that no item is selected.
	''' </summary>
	Const CALC_ITEM_Q1 As Short = 1
	Const CALC_ITEM_Q2 As Short = 5

#End Region ' Items

	''' <summary>
	''' Starts at 0, which matches neither constant, so Calculate refuses to run until a volume
	''' label is clicked or a file supplies the code; it is also written to and read from
	''' calculation files.
	''' </summary>
	Dim CALC_ITEM As Short    'calculated item code
	Dim CALC_FILENAME As String
	''' <summary>
	''' True from the end of Load until the first Paint; while it is set, CK_1_CheckStateChanged
	''' returns at once, so base fields are not overwritten before shared data has been applied.
	''' </summary>
	Dim FIRST_PAINT As Short
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String
	''' <summary>
	''' When nonzero, pressing Enter in an input reruns the calculation through CK_Calc; the
	''' Calculate button and the table menu set it, and opening, clearing or loading a file clears
	''' it.
	''' </summary>
	Dim CALC_OK As Short
	''' <summary>
	''' Atmospheric pressure from the last Calculate, in internal pressure units, and 0 when the
	''' flowing pressure unit is absolute; Print_Handler passes it to Print_Base_Props.
	''' </summary>
	Dim PATM As Single
	''' <summary>
	''' ZF1 is assigned only in Load, as 1.0, and is read only by Print_Handler.
	''' </summary>
	Dim ZF1 As Single
	Dim ZFB As Single
	Dim LOCAL_PROJECT As String
	Dim LOCAL_PREPARED As String
	Dim LOCAL_REVIEWED As String
	Dim CALC_DONE As Short
	''' <summary>
	''' Set by Cancel so that FormClosed skips the ini save and Deactivate stops publishing shared
	''' data.
	''' </summary>
	Dim CANCEL_OK As Short
	Dim IGNORED As Short
	Dim FRM_INI_PATH As String
	''' <summary>
	''' While nonzero, Clear_Form only marks CHANGED and leaves the result boxes and the Calculate
	''' caption alone.
	''' </summary>
	Dim FORM_LOADING As Short
	''' <summary>
	''' Set by every Clear_Form and reset by the first Paint, by opening a file and by a completed
	''' save; Close asks to save only when it is nonzero and a file name is set.
	''' </summary>
	Dim CHANGED As Short
	''' <summary>
	''' Untyped and called late-bound; it holds the CalcTable window and stays Nothing until the
	''' table menu is used, which is why every close call is wrapped in Try.
	''' </summary>
	Dim form_calc_table

	''' <summary>
	''' Base properties filled by the base-conditions dialog or by a loaded file; Calculate reads
	''' them through Get_GP_Calc_Values and Save_Data writes them with Write_GP.
	''' </summary>
	Dim GP As FNCT_PROP.BASE_PROP


	''' <summary>
	''' Slot number of this screen, used to index APPFORM and passed to Place_Form, Save_Form and
	''' the shared-form routines.
	''' </summary>
	Const FORMNO As Short = 54

	''' <summary>
	''' Written as the first line of every saved file; File_Router compares a file's first line with
	''' it to choose the reader.
	''' </summary>
	Const VER_NO As String = "GC61_QSTD"

	Const FORM_TITLE As String = "Standard Volume"
	Const FILE_EXT As String = "qst"

#End Region ' Declarations

#Region "Calculation Procedure"

	''' <summary>
	''' VERBOSE nonzero lets the input-range checks show messages, while the base-condition,
	''' atmospheric and compressibility errors always show. calc_type 1 hands the checked values to
	''' a results table; any other value solves for the unknown volume and fills the result boxes.
	''' </summary>
	Private Sub Calculate( ByRef VERBOSE As Short, ByRef calc_type As Short)

		Dim LOCAL_GP_PB As Single
		Dim LOCAL_GP_TB As Single
		Dim LOCAL_GP_SG As Single
		Dim LOCAL_GP_MU As Single
		Dim LOCAL_GP_CPCV As Single
		Dim LOCAL_GP_HV As Single
		Dim LOCAL_DENSITY As Single
		Dim LOCAL_PRP As String = ""
		Dim LOCAL_PATM_METHOD As Short
		Dim LOCAL_Z_METHOD As Short
		Dim LOCAL_CALC_ITEM As String    'calculated item code
		Dim LOCAL_PF As Single    'local flowing pressure
		Dim LOCAL_QF As Double    'local flowing volume
		Dim LOCAL_TF As Single    'local flowing temperature
		Dim LOCAL_ZF As Single    'local flowing gas compress.
		Dim LOCAL_PB As Single    'local base pressure
		Dim LOCAL_QB As Double    'local base volume
		Dim LOCAL_TB As Single    'local base temperature
		Dim LOCAL_ZB As Single    'local base gas compress.
		Dim LOCAL_Z As Single    'local elevation / atmos. pressure value
		Dim LOCAL_ELEV As Single    'local converted elevation
		Dim LOCAL_PF_CF As Single
		Dim LOCAL_QF_CF As Single
		Dim LOCAL_PF_US As String    'local pressure units
		Dim LOCAL_TF_US As String    'local temperature units
		Dim LOCAL_QF_US As String    'local volume units
		Dim LOCAL_PB_CF As Single
		Dim LOCAL_QB_CF As Single
		Dim LOCAL_PB_US As String    'local pressure units
		Dim LOCAL_TB_US As String    'local temperature units
		Dim LOCAL_QB_US As String    'local volume units

#Region "Init. Variables"

		IGNORED = 0

#End Region ' Init. Variables

#Region "Get Values"

#Region "Flowing/Measured Values"

		LOCAL_PF_US = UNIT_LST_PUS1.Text
		' Every pressure and volume is multiplied by its Calc_Fact factor, and the answer is later
		' divided by the same factor. For example, with a factor of 2, a box value of 10 becomes
		' 20 internally, and an internal answer of 40 is shown as 20.
		LOCAL_PF_CF = Calc_Fact("PUS", LOCAL_PF_US, 0)
		LOCAL_PF = CVal(DAT_PF.Text) * LOCAL_PF_CF

		LOCAL_QF_US = UNIT_LST_QUS1.Text
		LOCAL_QF_CF = Calc_Fact("VOLUS", LOCAL_QF_US, 0)
		LOCAL_QF = CVal(DAT_VF.Text) * LOCAL_QF_CF

		LOCAL_TF_US = UNIT_LST_TUS1.Text
		' Temperatures go through Calc_T to the "R" unit instead of a plain factor, and the later
		' <= 0 temperature checks test this converted value, not the typed one.
		LOCAL_TF = Calc_T(LOCAL_TF_US, "R", CVal(DAT_TF.Text))

		LOCAL_Z = CVal(DAT_Z.Text)
		Dim local_elev_us = UNIT_LST_ZUS.Text
		' LOCAL_ELEV uses the "LUS" length factor and is read only by the Calc_Patm branch below.
		LOCAL_ELEV = LOCAL_Z * Calc_Fact("LUS", local_elev_us, 0)

#End Region ' Flowing/Measured Values

#Region "Base Values"

		LOCAL_PB_US = UNIT_LST_PUS2.Text
		LOCAL_PB_CF = Calc_Fact("PUS", LOCAL_PB_US, 0)
		LOCAL_PB = CVal(DAT_PB.Text) * LOCAL_PB_CF

		LOCAL_QB_US = UNIT_LST_QUS2.Text
		LOCAL_QB_CF = Calc_Fact("VOLUS", LOCAL_QB_US, 0)
		LOCAL_QB = CVal(DAT_VB.Text) * LOCAL_QB_CF

		LOCAL_TB_US = UNIT_LST_TUS2.Text
		LOCAL_TB = Calc_T(LOCAL_TB_US, "R", CVal(DAT_TB.Text))

		' Fills the gas-property locals, including the atmospheric and compressibility method
		' codes, from GP; a negative return stops the run whatever VERBOSE is.
		If Get_GP_Calc_Values(GP, LOCAL_GP_PB, LOCAL_GP_TB, LOCAL_GP_SG, LOCAL_GP_MU, LOCAL_GP_CPCV, LOCAL_GP_HV, LOCAL_PRP, LOCAL_PATM_METHOD, LOCAL_Z_METHOD, 0) < 0 Then
			MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
			CMD_BASE.Focus()
			Exit Sub
		End If

#End Region ' Base Values

#Region "Atmos Pressure Calculation"

		' An absolute flowing-pressure unit means nothing is added for the atmosphere.
		If Pus_Is_Abs(LOCAL_PF_US) Then
			PATM = 0.0#
		Else
			' Method 11 treats DAT_Z as the atmospheric pressure itself, scaled by the "PUS"
			' factor of the unit in UNIT_LST_ZUS; Set_Patm loads pressure units into that list for
			' this method.
			If LOCAL_PATM_METHOD = 11 Then
				PATM = CSng(LOCAL_Z * Calc_Fact("PUS", local_elev_us, 0))
			Else
				' Any other method derives atmospheric pressure from the converted elevation.
				PATM = Calc_Patm(LOCAL_ELEV, LOCAL_ELEV, LOCAL_PATM_METHOD)
			End If
		End If

		If PATM < 0.0# Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If

#End Region ' Atmos Pressure Calculation

		' Gauge flowing pressure becomes absolute: 50 gauge plus an atmosphere of 14.7 gives 64.7
		' in the same internal unit. Base pressure gets no such addition, because its unit list is
		' loaded only with "PUS_ABS" units in Load.
		LOCAL_PF = LOCAL_PF + PATM
		LOCAL_PB = CSng(LOCAL_PB)

#End Region ' Get Values

#Region "Error Checking"

		' The checks run in order and the first failure ends the run. With VERBOSE 0 the run ends
		' without a message, and the result boxes keep whatever the caller left in them.
		If LOCAL_PF <= 0.0 Then
			If VERBOSE Then
				MsgBox("Unacceptable Flowing Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_PF.Focus()
			End If
			Exit Sub
		End If

		' The volume being solved for may be blank or negative, because Calc_Qstd replaces it.
		If LOCAL_QF < 0.0 And CALC_ITEM <> CALC_ITEM_Q1 Then
			If VERBOSE Then
				MsgBox("Unacceptable Flowing Volume Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_VF.Focus()
			End If
			Exit Sub
		End If

		If LOCAL_TF <= 0.0 Then
			If VERBOSE Then
				MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_TF.Focus()
			End If
			Exit Sub
		End If

		If LOCAL_PB <= 0.0 Then
			If VERBOSE Then
				MsgBox("Unacceptable Base Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_PB.Focus()
			End If
			Exit Sub
		End If

		If LOCAL_QB < 0.0 And CALC_ITEM <> CALC_ITEM_Q2 Then
			If VERBOSE Then
				MsgBox("Unacceptable Base Volume Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_VB.Focus()
			End If
			Exit Sub
		End If

		If LOCAL_TB <= 0.0 Then
			If VERBOSE Then
				MsgBox("Unacceptable Base Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
				DAT_TB.Focus()
			End If
			Exit Sub
		End If

		If PATM < 0.0# Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_Z.Focus()
		Else

			' get current calc. item

			Select Case CALC_ITEM

				Case CALC_ITEM_Q1

					' String codes "Q1"/"Q2" tell Calc_Qstd and the results table which volume is
					' the unknown.
					LOCAL_CALC_ITEM = "Q1"

				Case CALC_ITEM_Q2

					LOCAL_CALC_ITEM = "Q2"

				Case Else

					If VERBOSE Then MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
					Exit Sub

			End Select

			' Method 11 uses compressibilities typed by the user; Set_ZF shows DAT_ZF and DAT_ZB
			' only for this method.
			If LOCAL_Z_METHOD = 11 _
			Then

				LOCAL_ZF = CVal(DAT_ZF.Text)
				LOCAL_ZB = CVal(DAT_ZB.Text)

				' sanity check

				If LOCAL_ZB <= 0 Then
					MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
					DAT_ZB.Focus()
					Exit Sub
				End If

				If LOCAL_ZF <= 0 Then
					MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
					DAT_ZF.Focus()
					Exit Sub
				End If
			Else

				' Other methods compute the flowing Z from the gas properties; Calc_ZF may set
				' IGNORED, which Print_Handler reports.
				LOCAL_ZF = Calc_ZF(LOCAL_Z_METHOD, LOCAL_PF, PATM, LOCAL_GP_PB, LOCAL_GP_TB, LOCAL_GP_SG, LOCAL_TF, LOCAL_PRP, LOCAL_DENSITY, IGNORED, 0, 1)

				' A return of 0 means the method is unsupported and stops the run; a negative
				' return is replaced by 1.0 and the run continues.
				Select Case LOCAL_ZF

					Case 0

						MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
						Exit Sub

					Case Is < 0

						MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
						LOCAL_ZF = 1.0

				End Select

				' get local base z

				LOCAL_ZB = Calc_ZF(LOCAL_Z_METHOD, LOCAL_PB, PATM, LOCAL_GP_PB, LOCAL_GP_TB, LOCAL_GP_SG, LOCAL_TB, LOCAL_PRP, LOCAL_DENSITY, IGNORED, 0, 1)

				' For base Z only a negative return is handled, so a 0 return passes through to
				' Calc_Qstd unchanged.
				Select Case LOCAL_ZB
					Case Is < 0

						MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
						LOCAL_ZB = 1.0

				End Select
			End If

#End Region ' Error Checking

			' calculate answer(s)

			Select Case calc_type

				Case 1      ' table of results

					' Table mode copies the base values, both volumes, the gas properties and the
					' unit names into the calc_tbl_ globals, with calc_tbl_zf fixed at 1.0 rather
					' than the flowing Z just found; flowing pressure and temperature are not
					' copied.
					calc_tbl_qstd_p2 = LOCAL_PB
					calc_tbl_qstd_q1 = LOCAL_QF
					calc_tbl_qstd_q2 = LOCAL_QB
					calc_tbl_qstd_t2 = LOCAL_TB
					calc_tbl_z_method = LOCAL_Z_METHOD
					calc_tbl_zf = 1.0
					calc_tbl_zb = LOCAL_ZB
					calc_tbl_patm = PATM
					calc_tbl_sg = LOCAL_GP_SG
					calc_tbl_prp = LOCAL_PRP
					calc_tbl_calc_item = LOCAL_CALC_ITEM
					calc_tbl_gp = GP
					calc_tbl_qstd_qus1 = LOCAL_QF_US
					calc_tbl_qstd_qus2 = LOCAL_QB_US
					calc_table_idx = CALC_TABLE_QSTD

					' reassign the units if there is something that needs
					' to be handled as special cases

					If Pus_Is_Abs(UNIT_LST_PUS1.Text) _
					Then
						' Tells the table whether the flowing pressure unit is absolute, judged
						' from the list text rather than from PATM.
						calc_tbl_units_are_abs = True
					Else
						calc_tbl_units_are_abs = False
					End If

					' A fresh CalcTable is created on each run; the earlier one was closed by the
					' Clear_Form that starts every caller.
					form_calc_table = New CalcTable
					form_calc_table.show()

				Case Else

					' Both volumes go in, and the code then reads the solved one back from
					' LOCAL_QF or LOCAL_QB, so these locals must hold the answer after the call.
					Calc_Qstd(LOCAL_CALC_ITEM, LOCAL_PF, LOCAL_QF, LOCAL_TF, LOCAL_PB, LOCAL_QB, LOCAL_TB, LOCAL_ZF, LOCAL_ZB)

					Select Case CALC_ITEM
						Case CALC_ITEM_Q1
							' Dividing by the same factor used on input turns the internal result
							' back into the unit chosen in the list.
							DAT_VF.Text = Format(LOCAL_QF / LOCAL_QF_CF, DEC(16).FORMAT_STR)
						Case CALC_ITEM_Q2
							DAT_VB.Text = Format(LOCAL_QB / LOCAL_QB_CF, DEC(16).FORMAT_STR)
					End Select

					' Both volumes were scaled with "VOLUS" factors, so the ratio does not depend
					' on the chosen units: 100 flowing and 250 base give 2.5. With a flowing
					' volume of 0 this Double division gives infinity or NaN instead of raising an
					' error.
					DAT_CALC3.Text = Format(LOCAL_QB / LOCAL_QF, DEC(37).FORMAT_STR)
					DAT_CALC1.Text = Format(LOCAL_ZB, DEC(18).FORMAT_STR)
					DAT_CALC2.Text = Format(LOCAL_ZF, DEC(18).FORMAT_STR)

					' Print_Handler prints the "calculated" note only when this is set; Clear_Form
					' resets it.
					CALC_DONE = 1

					CMD_CALC.Text = "Ca&lculate"

			End Select
		End If

	End Sub

#End Region ' Calculation Procedure

#Region "Call Subs"

	''' <summary>
	''' Marks one volume as the unknown. Both labels and both volume boxes are first reset, so
	''' exactly one is marked afterwards, and any shown results are then cleared because the unknown
	''' has changed.
	''' </summary>
	Private Sub Calc_Click(ByRef LBL As Label, ByRef DAT As TextBox)

		Set_Font_Underline(CALC_LBL_VF, False)
		Set_Font_Underline(CALC_LBL_VB, False)

		Set_Calc_Tip_(CALC_LBL_VF, False, TT)
		Set_Calc_Tip_(CALC_LBL_VB, False, TT)

		Set_Calc(DAT_VF, False, 0, TT)
		Set_Calc(DAT_VB, 0, False, TT)

		' The label's Tag string is converted implicitly to Short, which is the link to
		' CALC_ITEM_Q1 and CALC_ITEM_Q2.
		CALC_ITEM = LBL.Tag

		Set_Font_Underline(LBL, 1)
		Set_Calc_Tip_(LBL, 1, TT)
		Set_Calc(DAT, 1, 0, TT)

		' Moves focus to the next control when the box just marked as calculated had it.
		If DAT.Focused Then Me.selectNextControl(DAT, True, True, True, True)

		Clear_Form()

	End Sub

	Private Sub CALC_LBL_VB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_VB.Click
		Calc_Click(CALC_LBL_VB, DAT_VB)
	End Sub

	Private Sub CALC_LBL_VF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_VF.Click
		Calc_Click(CALC_LBL_VF, DAT_VF)
	End Sub

	Private Sub CK_1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_BASE.CheckStateChanged

		' Skipped until the first Paint, so changing the check state during Load or an early file
		' load does not copy GP values yet.
		If FIRST_PAINT Then Exit Sub

		' Checked copies GP's base pressure, temperature and their units into the base fields,
		' with up to ten decimals, and locks those fields.
		If CK_BASE.CheckState Then
			Set_Calc(DAT_PB, 1, 0, TT)
			DAT_PB.Text = Format(GP.PB, "0.##########")
			Set_Calc(UNIT_LST_PUS2, 1, 0, TT)
			Set_List(UNIT_LST_PUS2, GP.PBUS)
			Set_Calc(DAT_TB, 1, 0, TT)
			DAT_TB.Text = Format(GP.TB, "0.##########")
			Set_Calc(UNIT_LST_TUS2, 1, 0, TT)
			Set_List(UNIT_LST_TUS2, GP.TBUS)
			DAT_PB.Enabled = False
			DAT_TB.Enabled = False
			UNIT_LST_PUS2.Enabled = False
			UNIT_LST_TUS2.Enabled = False
		Else
			' Unchecked only unlocks the fields; the copied values stay for the user to edit.
			Set_Calc(DAT_PB, False, 0, TT)
			Set_Calc(UNIT_LST_PUS2, 0, 2, TT)
			Set_Calc(DAT_TB, False, 0, TT)
			Set_Calc(UNIT_LST_TUS2, 0, 2, TT)

			DAT_PB.Enabled = True
			DAT_TB.Enabled = True
			UNIT_LST_PUS2.Enabled = True
			UNIT_LST_TUS2.Enabled = True

		End If

		Clear_Form()

	End Sub

	Private Sub CK_1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_BASE.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

		' Set_Base_Props shows the base-conditions dialog; APP_CANCEL is 0 when it was accepted.
		Set_Base_Props(0, GP)

		If APP_CANCEL = 0 Then

			' After accepting, GP is reloaded, the elevation/atmospheric input and the Z inputs
			' are reconfigured for the new methods, and the checkbox handler is rerun so locked
			' base values follow the new GP.
			Get_Base_Props(0, GP)

			Set_Patm(GP.PATM_METHOD)

			Set_ZF(GP.Z_METHOD)

			Clear_Form()

			CK_1_CheckStateChanged(CK_BASE, New System.EventArgs())

		End If

	End Sub

	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

		Clear_Form()
		' Set after Clear_Form, so that later Enter presses recalculate.
		CALC_OK = 1

		Calculate(1, 0)

	End Sub

	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		' Makes FormClosed skip the ini save of the current inputs.
		CANCEL_OK = 1
		Me.Close()
	End Sub

	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Clear_All()
	End Sub

	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

		' Asks only when the inputs came from or were saved to a named file and a change was made
		' since the file was opened or saved.
		If CALC_FILENAME <> "" And CHANGED <> 0 Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					Call Save_Data(CALC_FILENAME)
			End Select
		End If

		' Lets FormClosed save the current inputs to the screen's ini file.
		CANCEL_OK = False
		Me.Close()

	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

		Show_Help_PDF(Me.Name)

	End Sub

	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

		' open a calculation file

		If Get_File(Me, 1, CALC_FILENAME, FILE_EXT, FORM_TITLE) _
		Then
			' After a file is opened, Enter does not recalculate until Calculate is pressed.
			CALC_OK = False
			Clear_Form()
			CHANGED = False
			Me.Text = "Standard Volume - " & LCase(CALC_FILENAME) & "..."
		End If

	End Sub

	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

		SetPrint.ShowDialog()

		' APP_CANCEL is set by the print settings dialog; printing goes ahead only when it was not
		' cancelled.
		If APP_CANCEL Then Exit Sub

		Print_Calc(Me)

	End Sub

	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

		Dim VALIDATE_METHOD As Short = 1

		' File_IO returns "CANCEL" when the user backs out; otherwise CALC_FILENAME holds the
		' target path.
		If File_IO(2, FILE_EXT, CALC_FILENAME, FORM_TITLE, VALIDATE_METHOD) <> "CANCEL" Then

			Save_Data(CALC_FILENAME)

			Me.Text = "Standard Volume - " & LCase(CALC_FILENAME) & "..."

		End If

	End Sub

	Private Sub DAT_PB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PB.Enter

		Form_Got_Focus(DAT_PB)

	End Sub

	Private Sub DAT_PB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PB.KeyPress
		' All the input KeyPress handlers share this pattern: Enter calls CK_Calc, which
		' recalculates or only clears, depending on CALC_OK.
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_TB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TB.Enter
		Form_Got_Focus(DAT_TB)
	End Sub

	Private Sub DAT_TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TB.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_VB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VB.Enter
		Form_Got_Focus(DAT_VB)
	End Sub

	Private Sub DAT_VB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VB.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_ZB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZB.Enter
		Form_Got_Focus(DAT_ZB)
	End Sub

	Private Sub DAT_ZB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
		Form_Got_Focus(DAT_Z)
	End Sub

	Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_PF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PF.Enter
		Form_Got_Focus(DAT_PF)
	End Sub

	Private Sub DAT_PF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PF.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_TF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TF.Enter
		Form_Got_Focus(DAT_TF)
	End Sub

	Private Sub DAT_TF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TF.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_VF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VF.Enter
		Form_Got_Focus(DAT_VF)
	End Sub

	Private Sub DAT_VF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VF.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZF.Enter
		Form_Got_Focus(DAT_ZF)
	End Sub

	Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub
	Private Sub CalcQstd_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

		' Publishes the inputs for other screens only when sharing is enabled in PREF(2) and the
		' form is not being cancelled.
		If CANCEL_OK Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = False Then Exit Sub

		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me

		' Clears the shared block in the style of this screen before refilling it; this form
		' becomes the source.
		Clear_Share(APPFORM(FORMNO).STYLE)

		With SHARED_METER_VOLUME_DATA

			.PF = DAT_PF.Text
			.PFUS = UNIT_LST_PUS1.Text
			.QF = DAT_VF.Text
			.QFUS = UNIT_LST_QUS1.Text
			.Z = DAT_Z.Text
			.ZUS = UNIT_LST_ZUS.Text
			.PA_METHOD = GP.PATM_METHOD

			' Base values are shared only when typed by the user; when the checkbox is on they are
			' just GP's values.
			If (CK_BASE.CheckState = CheckState.Unchecked) Then
				.PB = DAT_PB.Text
				.PUS = UNIT_LST_PUS2.Text
				.TB = DAT_TB.Text
				.TUS = UNIT_LST_TUS2.Text
				.QB = DAT_VB.Text
				.QUS = UNIT_LST_QUS2.Text
			End If

		End With

	End Sub
	Private Sub CalcQstd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		CALC_OK = False
		' BASE_BLOCK stays set while this form is open; FormClosed clears it.
		BASE_BLOCK = 1
		ZF1 = 1.0#
		ZFB = 1.0#
		' Set first so that the list fills and the Form_Initialize call below trigger Clear_Form
		' without touching the UI.
		FORM_LOADING = 1
		CALC_DONE = False

		CMD_CALC.Text = "*** Ca&lculate ***"

		Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

		Enable_Help_CMD(Me.Name, CMD_HELP)

		APPFORM(FORMNO).STYLE = 6

		Make_List_Units(UNIT_LST_PUS1, "PUS", True)
		' The flowing pressure list gets the gauge units and then has the absolute units added, so
		' either kind can be picked; Pus_Is_Abs later tells them apart.
		Make_List_Units(UNIT_LST_PUS1, "PUS_ABS", False)
		Make_List_Units(UNIT_LST_QUS1, "VOLUS", True)
		Make_List_Units(UNIT_LST_TUS1, "TUS", True)
		Make_List_Units(UNIT_LST_ZUS, "LUS", True)

		' The base pressure list holds only absolute units, which is why Calculate adds no
		' atmosphere to base pressure.
		Make_List_Units(UNIT_LST_PUS2, "PUS_ABS", True)
		Make_List_Units(UNIT_LST_QUS2, "VOLUS", True)
		Make_List_Units(UNIT_LST_TUS2, "TUS", True)

		' Sets the format used for the adjustment-factor result box.
		DEC(37).FORMAT_STR = Set_DEC(3)

		Form_Initialize(Me, VER_NO, FRM_INI_PATH)

		DAT_CALC1.BackColor = Set_VB_Color(8454143)
		DAT_CALC2.BackColor = Set_VB_Color(8454143)
		DAT_CALC3.BackColor = Set_VB_Color(8454143)

		'to flag FormPaint if it is the first time
		FIRST_PAINT = True

		' Cleared last, so only later changes clear results.
		FORM_LOADING = False

	End Sub
	Private Sub CalcQstd_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

		' Shared data is applied once, on the first Paint after Load, when the controls are fully
		' set up.
		If FIRST_PAINT Then
			If PREF(PREF_IDX_SHARE_DATA) Then
				' Ck_Shared_Form decides the case: 0 does nothing, 2 hands this form to
				' Set_Shared_Form, and any other value copies the non-empty fields of
				' SHARED_METER_VOLUME_DATA.
				Select Case Ck_Shared_Form(FORMNO)

					Case SHARE_FORMNO.NONE
						' noop
					Case SHARE_FORMNO.SAME
						Set_Shared_Form(Me)
					Case Else

						With SHARED_METER_VOLUME_DATA

							If .PF <> "" Then
								DAT_PF.Text = .PF
								Set_List(UNIT_LST_PUS1, .PFUS)
							End If

							If .QF <> "" Then
								DAT_VF.Text = .QF
								Set_List(UNIT_LST_QUS1, .QFUS)
							End If

							If .Z <> "" Then
								' The atmospheric method is applied before the value, so the unit
								' list holds the right kind of units when Set_List picks .ZUS.
								GP.PATM_METHOD = .PA_METHOD
								Set_Patm(.PA_METHOD)
								DAT_Z.Text = .Z
								Set_List(UNIT_LST_ZUS, .ZUS)
							End If

							' Shared base values are applied only when the base fields are not
							' locked to GP.
							If CK_BASE.CheckState = CheckState.Unchecked Then

								If .PB <> "" Then
									DAT_PB.Text = .PB
									Set_List(UNIT_LST_PUS2, .PUS)
								End If

								If .TB <> "" Then
									DAT_TB.Text = .TB
									Set_List(UNIT_LST_TUS2, .TUS)
								End If

								If .QB <> "" Then
									DAT_VB.Text = .QB
									Set_List(UNIT_LST_QUS2, .QUS)
								End If

							End If

						End With

				End Select
			End If

			FIRST_PAINT = False

			' Changes made while loading and applying shared data are not user edits.
			CHANGED = False

		End If

	End Sub
	Private Sub CalcQstd_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		' Unless cancelled, the current inputs are written to the screen's ini file in the same
		' format as a calculation file.
		If CANCEL_OK = False Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")

		Save_Form(Me, FORMNO, 0, 1)

		BASE_BLOCK = False

		Try

			' Closes any open results table; the Try absorbs the failure when none exists.
			form_calc_table.close()

		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Writes one calculation file. The order is the header, nine numbers, seven unit names, the
	''' check state, CALC_ITEM, GP, four title lines, then notes. Get_GC60 reads back in exactly
	''' this order, so both must change together.
	''' </summary>
	Sub Save_Data(ByRef FILE As String)

		' Any I/O error closes the file and shows a message.
		On Error GoTo err_write

		Dim fn As Short = FreeFile()

		FileOpen(fn, FILE, OpenMode.Output)

		PrintLine(fn, VER_NO)
		PrintLine(fn, PRGM_VER)
		' WriteLine stores each value in the comma and quote form that Input reads back; CVal
		' turns each box's text into a number first.
		WriteLine(fn, CVal(DAT_PF.Text))
		WriteLine(fn, CVal(DAT_VF.Text))
		WriteLine(fn, CVal(DAT_TF.Text))
		WriteLine(fn, CVal(DAT_Z.Text))
		WriteLine(fn, CVal(DAT_PB.Text))
		WriteLine(fn, CVal(DAT_VB.Text))
		WriteLine(fn, CVal(DAT_TB.Text))
		WriteLine(fn, CVal(DAT_ZF.Text))
		WriteLine(fn, CVal(DAT_ZB.Text))
		PrintLine(fn, UNIT_LST_PUS1.Text)
		PrintLine(fn, UNIT_LST_QUS1.Text)
		PrintLine(fn, UNIT_LST_TUS1.Text)
		PrintLine(fn, UNIT_LST_ZUS.Text)
		PrintLine(fn, UNIT_LST_PUS2.Text)
		PrintLine(fn, UNIT_LST_QUS2.Text)
		PrintLine(fn, UNIT_LST_TUS2.Text)
		PrintLine(fn, CK_BASE.CheckState)
		PrintLine(fn, CALC_ITEM)

		' GP is written between the unit lines and the notes; readers call Read_GP_GC60 at the
		' matching point.
		Write_GP(fn, GP)

		PrintLine(fn, LOCAL_TITLE)
		PrintLine(fn, LOCAL_PROJECT)
		PrintLine(fn, LOCAL_PREPARED)
		PrintLine(fn, LOCAL_REVIEWED)
		PrintLine(fn, LOCAL_NOTES)

		FileClose(fn)
		CHANGED = False

write_done:
		On Error GoTo 0
		Exit Sub

err_write:
		Resume write_failed

write_failed:
		On Error Resume Next
		If fn <> 0 Then FileClose(fn)
		On Error GoTo 0
		MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")

	End Sub

	Sub Clear_Form()

		' Set before the FORM_LOADING test, so even load-time calls count as a change.
		CHANGED = 1

		If FORM_LOADING Then Exit Sub

		DAT_CALC3.Text = ""
		DAT_CALC1.Text = ""
		DAT_CALC2.Text = ""

		CALC_DONE = False
		' The asterisks in the button caption show that the shown results no longer match the
		' inputs.
		CMD_CALC.Text = "*** Ca&lculate ***"

		Try

			form_calc_table.close()

		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Reads the older "GC50_QSTD" layout. It skips a unit-table header and converts old unit
	''' names, then follows the same field order as Get_GC60.
	''' </summary>
	Sub Get_GC50(ByRef DATAFILE As String)

		Dim fn As Short
		Dim buff As String = ""
		Dim num As Single
		Dim N_UNITS As Short
		Dim U_SIZE As Short
		Dim CK1 As Short
		Dim LU_Z_US As String = ""

		' Any read that fails is skipped, and the affected box keeps its text or shows the last
		' value read.
		On Error Resume Next

		CALC_OK = False

		fn = FreeFile()
		FileOpen(fn, DATAFILE, OpenMode.Input)

		Input(fn, buff)
		buff = LineInput(fn)
		Input(fn, U_SIZE)
		Input(fn, N_UNITS)

		Dim I As Short

		' Skips N_UNITS + 1 entries, then entries 100 to U_SIZE. For N_UNITS 3 and U_SIZE 102 that
		' is 4 reads and then 3 more; a U_SIZE below 100 skips none.
		For I = 0 To N_UNITS
			Input(fn, buff)
		Next

		For I = 100 To U_SIZE
			Input(fn, buff)
		Next

		Input(fn, num)
		DAT_PF.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_VF.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_TF.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_Z.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_PB.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_VB.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_TB.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_ZF.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_ZB.Text = Format(num, "0.##########")
		Input(fn, buff)
		buff = Convert_Legacy_Units(buff)
		Set_List(UNIT_LST_PUS1, buff)
		Input(fn, buff)
		buff = Convert_Legacy_Units(buff)
		Set_List(UNIT_LST_QUS1, buff)

		Input(fn, buff)
		buff = Convert_Legacy_Units(buff)
		Set_List(UNIT_LST_TUS1, buff)
		' The elevation unit is held until the end, because Set_Patm rebuilds UNIT_LST_ZUS and
		' would drop an earlier selection.
		Input(fn, LU_Z_US)
		LU_Z_US = Convert_Legacy_Units(LU_Z_US)
		Input(fn, buff)
		buff = Convert_Legacy_Units(buff)
		Set_List(UNIT_LST_PUS2, buff)
		Input(fn, buff)
		buff = Convert_Legacy_Units(buff)
		Set_List(UNIT_LST_QUS2, buff)
		Input(fn, buff)
		buff = Convert_Legacy_Units(buff)
		Set_List(UNIT_LST_TUS2, buff)
		Input(fn, CK1)

		CK_BASE.CheckState = CK1
		Input(fn, CALC_ITEM)

		Select Case CALC_ITEM

			' Calc_Click restores the marked unknown from the file's CALC_ITEM.
			Case CALC_ITEM_Q1

				Calc_Click(CALC_LBL_VF, DAT_VF)

			Case CALC_ITEM_Q2

				Calc_Click(CALC_LBL_VB, DAT_VB)

		End Select

		Read_GP_GC60(fn, GP, 0)

		Set_Patm(GP.PATM_METHOD)

		' Reapplies locked base values from the GP just read; this has an effect only once the
		' first Paint has cleared FIRST_PAINT.
		If CK1 Then CK_1_CheckStateChanged(CK_BASE, New System.EventArgs())

		LOCAL_TITLE = LineInput(fn)
		LOCAL_PROJECT = LineInput(fn)
		LOCAL_PREPARED = LineInput(fn)
		LOCAL_REVIEWED = LineInput(fn)
		LOCAL_NOTES = CalcNotes.Notes_IO(fn)

		FileClose(fn)

		On Error GoTo 0
		Set_List(UNIT_LST_ZUS, LU_Z_US)

		' Calc_Click and the checkbox handler have already cleared results; this final call also
		' sets CHANGED before Set_ZF shows or hides the Z boxes.
		Clear_Form()

		Set_ZF(GP.Z_METHOD)

	End Sub

	''' <summary>
	''' Draws the report on one page from the current box text, the GP properties and the notes,
	''' through PRINT_EVENT and the shared PRINT_Y cursor. Any error offers Retry or Cancel.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

		Dim RET_VALUE As Short
		Dim PV As FNCT_PROP.BASE_PROP_OK
		Dim PRINT_BLOCK As Short

		APP_CANCEL = False

		RET_VALUE = 0
		PRINT_BLOCK = 1

		SKIP_DATE = False
		' The Do_Print routines draw through this shared event, so it must be set before any of
		' them is called.
		PRINT_EVENT = e

		On Error GoTo print_failed

		Calc_Line_Height(PRINT_EVENT)

		Do_Print_Title("Standard Volume Calculation", LOCAL_TITLE, PRINT_BLOCK)
		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_BLOCK)
		Do_Print_Filename(CALC_FILENAME, PRINT_BLOCK)

		Do_Print_Calc_Title(False, PRINT_BLOCK, "")

		PRINT_Y += PRINT_LSPACE

		Do_Print_Notes("Flowing/Measured Conditions...", 0, PRINT_BLOCK, 0)

		Do_One_Line("  Pressure", DAT_PF.Text & " " & UNIT_LST_PUS1.Text, PRINT_BLOCK, 0)
		Do_One_Line("  Temperature", DAT_TF.Text & " " & UNIT_LST_TUS1.Text, PRINT_BLOCK, 0)
		Do_One_Line("  Volume", DAT_VF.Text & " " & UNIT_LST_QUS1.Text, PRINT_BLOCK, 0)

		Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PRINT_BLOCK)

		PRINT_Y += PRINT_LSPACE

		Do_Print_Notes("Standard/Base Conditions...", 0, PRINT_BLOCK, 0)

		Do_One_Line("  Base Pressure", DAT_PB.Text & " " & UNIT_LST_PUS2.Text, PRINT_BLOCK, 0)
		Do_One_Line("  Base Temperature", DAT_TB.Text & " " & UNIT_LST_TUS2.Text, PRINT_BLOCK, 0)
		Do_One_Line("  Volume", DAT_VB.Text & " " & UNIT_LST_QUS2.Text, PRINT_BLOCK, 0)

		PRINT_Y += PRINT_LSPACE

		Do_Print_Notes("Calculated Values...", 0, PRINT_BLOCK, 0)
		Do_One_Line("  Compressibility Factor At Standard/Base Conditions", DAT_CALC1.Text, PRINT_BLOCK, 0)
		Do_One_Line("  Compressibility Factor At Flowing/Measured Conditions", DAT_CALC2.Text, PRINT_BLOCK, 0)
		Do_One_Line("  Total (P,T,Z) Volume Adjustment Factor", DAT_CALC3.Text, PRINT_BLOCK, 0)

		PV.PB = 1
		PV.TB = 1
		PV.V = 0
		PV.SG = 0
		PV.CPCV = 0
		PV.HV = 0
		PV.PRP = 1
		PV.PATM = 1
		PV.PATM_METHOD = 1
		PV.ZF = 0
		PV.Z_METHOD = 1

		' ZF1 is always 1.0 here, since only Load assigns it.
		Print_Base_Props(GP, PV, PATM, ZF1, PRINT_BLOCK, 1)

		Do_Print_Notes_Title(PRINT_BLOCK)

		PRINT_Y += PRINT_LSPACE

		If CALC_DONE Then

			Select Case CALC_ITEM

				Case CALC_ITEM_Q1

					Do_Print_Notes("The Volume value at the Flowing/Measured Conditions was calculated.", 0, PRINT_BLOCK, 0)

				Case CALC_ITEM_Q2

					Do_Print_Notes("The Volume value at the Standard/Base Pressure Conditions was calculated.", 0, PRINT_BLOCK, 0)

			End Select

			' IGNORED comes from the last Calculate, which resets it to 0 before Calc_ZF can set
			' it.
			If IGNORED Then

				PRINT_Y += PRINT_LSPACE

				Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, PRINT_BLOCK, 0)

			End If

		Else
			Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_BLOCK, 0)
		End If

		PRINT_Y += PRINT_LSPACE

		Do_Print_Notes("References:", 0, PRINT_BLOCK, 0)
		Do_Print_Notes("Calculation Method - American Gas Association, GEOP Series, Measurement, Book M-1, 1993.", 0.1, PRINT_BLOCK, 0)
		Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PRINT_BLOCK, 0)
		Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PRINT_BLOCK, 0)

		PRINT_Y += PRINT_LSPACE

		Do_Print_Notes("Calculation Notes:", 0, PRINT_BLOCK, 0)
		Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_BLOCK, 0)

		Do_Print_Prgm(-PRINT_BLOCK)

		' Lets queued events run, so a cancel can update APP_CANCEL before the result code is set.
		System.Windows.Forms.Application.DoEvents()

		If APP_CANCEL = True Then RET_VALUE = -2

GoOut:
		' Every run ends after one page.
		PRINT_EVENT.HasMorePages = False
		SetPrint.Close()
		On Error GoTo 0
		Set_App_Wait(0)

		Do_Print_Msg(RET_VALUE)

		Exit Sub

print_failed:

		' Retry runs the failing statement again with Resume; Cancel jumps to GoOut with result
		' -3.
		If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = True
			RET_VALUE = -3
			Resume GoOut
		End If

		Resume

	End Sub

	Sub Clear_All()

		CALC_OK = False
		DAT_PF.Text = ""
		DAT_VF.Text = ""
		DAT_TF.Text = ""
		DAT_Z.Text = ""
		DAT_PB.Text = ""
		DAT_VB.Text = ""
		DAT_TB.Text = ""
		' Compressibilities reset to 1 rather than blank, a valid value for the method 11 checks
		' in Calculate.
		DAT_ZF.Text = "1"
		DAT_ZB.Text = "1"
		CK_BASE.CheckState = False
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		Clear_Form()
		' The file name is cleared after Clear_Form, so Close will not later ask to save to the
		' old file.
		CALC_FILENAME = ""
		Me.Text = "Standard Volume..."

	End Sub

	''' <summary>
	''' Only method 11 shows the typed compressibility boxes; values of 0 or less are reset to 1 so
	''' Calculate's checks pass.
	''' </summary>
	Public Sub Set_ZF( ByRef Z_METHOD As Short)

		Select Case Z_METHOD

			Case 11

				LBL_ZB.Visible = True
				DAT_ZB.Visible = True
				If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"

				LBL_ZF.Visible = True
				DAT_ZF.Visible = True
				If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"

			Case Else

				LBL_ZF.Visible = False
				DAT_ZF.Visible = False

				LBL_ZB.Visible = False
				DAT_ZB.Visible = False

		End Select

	End Sub

	''' <summary>
	''' Switches the Z input between atmospheric pressure (method 11), elevation (other methods) and
	''' disabled (method 0), and rebuilds the unit list to match.
	''' </summary>
	Public Sub Set_Patm( ByRef PA_METHOD As Short)

		Dim local_elev_us As String
		Dim is_elev As Short = 0

		' Captured before Make_List_Units rebuilds the list, so the earlier selection can be
		' restored.
		local_elev_us = UNIT_LST_ZUS.Text 'this routine so frequently called that it forgets the selected item

		' Determin if the label has already been modified

		If Microsoft.VisualBasic.Left(LBL_Z.Text, 1) = "A" Then is_elev = 1

		Select Case PA_METHOD

			Case 0

				LBL_Z.Enabled = False
				DAT_Z.Enabled = False
				UNIT_LST_ZUS.Enabled = False

			Case 11

				'Label from Z changed to Atm Prests.

				LBL_Z.Text = "Atm Pressure:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True

				Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

				' is_elev is set when the label already starts with "A", so the current pressure
				' unit is kept; otherwise the list defaults to the absolute form of the flowing
				' pressure unit.
				If is_elev Then
					Set_List(UNIT_LST_ZUS, local_elev_us)
				Else
					Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS1.Text))
				End If

			Case Else

				LBL_Z.Text = "Elevation:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)

				' Restores the captured unit if it exists in the rebuilt list.
				Set_List(UNIT_LST_ZUS, local_elev_us)

		End Select

	End Sub

	Sub CK_Calc()
		' Enter recalculates only after an explicit calculation; otherwise it only invalidates
		' results.
		If CALC_OK Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs)
		Else
			Clear_Form()
		End If
	End Sub

	Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
		' Every unit list change clears results, because the numbers in the boxes now mean
		' something different.
		Clear_Form()
	End Sub

	Private Sub UNIT_LST_PUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub UNIT_LST_PUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged
		Clear_Form()
	End Sub

	Private Sub UNIT_LST_PUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub UNIT_LST_TUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS1.SelectedIndexChanged
		Clear_Form()
	End Sub

	Private Sub UNIT_LST_TUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub UNIT_LST_TUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS2.SelectedIndexChanged
		Clear_Form()
	End Sub

	Private Sub UNIT_LST_TUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub UNIT_LST_QUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS1.SelectedIndexChanged
		Clear_Form()
	End Sub

	Private Sub UNIT_LST_QUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub UNIT_LST_QUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS2.SelectedIndexChanged
		Clear_Form()
	End Sub

	Private Sub UNIT_LST_QUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

	Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
		Clear_Form()
	End Sub

	Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
	End Sub

#End Region ' Call Subs

#Region "GC60 File Routines"
	''' <summary>
	''' Reads files written by Save_Data, in the same field order. Unlike Get_GC50 it skips no
	''' unit-table header and converts no unit names. verno only chooses the Read_GP_GC60 mode.
	''' </summary>
	Sub Get_GC60(ByRef DATAFILE As String, verno As Short)

		'
		' load calculation data from gc60 file
		'

		Dim fn As Short
		Dim buff As String = ""
		Dim num As Single
		Dim CK1 As Short
		Dim LU_Z_US As String = ""

		On Error Resume Next

		CALC_OK = False

		fn = FreeFile()
		FileOpen(fn, DATAFILE, OpenMode.Input)

		Input(fn, buff)
		buff = LineInput(fn)  ' gc version number

		Input(fn, num)
		DAT_PF.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_VF.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_TF.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_Z.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_PB.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_VB.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_TB.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_ZF.Text = Format(num, "0.##########")
		Input(fn, num)
		DAT_ZB.Text = Format(num, "0.##########")
		Input(fn, buff)
		Set_List(UNIT_LST_PUS1, buff)
		Input(fn, buff)
		Set_List(UNIT_LST_QUS1, buff)

		Input(fn, buff)
		Set_List(UNIT_LST_TUS1, buff)
		Input(fn, LU_Z_US)
		Input(fn, buff)
		Set_List(UNIT_LST_PUS2, buff)
		Input(fn, buff)
		Set_List(UNIT_LST_QUS2, buff)
		Input(fn, buff)
		Set_List(UNIT_LST_TUS2, buff)
		Input(fn, CK1)

		CK_BASE.CheckState = CK1
		Input(fn, CALC_ITEM)

		Select Case CALC_ITEM

			Case CALC_ITEM_Q1

				Calc_Click(CALC_LBL_VF, DAT_VF)

			Case CALC_ITEM_Q2

				Calc_Click(CALC_LBL_VB, DAT_VB)

		End Select

		' Files from version 61 read GP with mode 1, and version 60 files with mode 0.
		If verno > 60 Then
			Read_GP_GC60( fn, GP, 1)
		Else
			Read_GP_GC60(fn, GP, 0)
		End If

		Set_Patm(GP.PATM_METHOD)

		If CK1 Then CK_1_CheckStateChanged(CK_BASE, New System.EventArgs())

		LOCAL_TITLE = LineInput(fn)
		LOCAL_PROJECT = LineInput(fn)
		LOCAL_PREPARED = LineInput(fn)
		LOCAL_REVIEWED = LineInput(fn)
		LOCAL_NOTES = CalcNotes.Notes_IO(fn)

		FileClose(fn)

		On Error GoTo 0

		' The elevation unit is applied only after Set_Patm has rebuilt the list for the file's
		' method.
		Set_List(UNIT_LST_ZUS, LU_Z_US)

		Clear_Form()

		Set_ZF(GP.Z_METHOD)

	End Sub
#End Region ' GC60 File Routines

#Region "Reserved"

	' reserved to bypass missing form menu item click events for now...

	Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
		' The small button opens the menu with the table and duplicate actions.
		Show_Context_Menu(CON_MEN, sender)
	End Sub


	Private Sub MENU_CALC_TABLE_Click(sender As Object, e As EventArgs) Handles MENU_CALC_TABLE.Click

		Clear_Form()
		CALC_OK = 1

		' The same path as the Calculate button, but calc_type 1 sends the checked values to a new
		' results table instead of solving.
		Calculate(1, 1) '  1,1 --> results table config.

	End Sub

	''' <summary>
	''' Returns 1 when a reader loaded the file, 0 when ver_str is "CANCEL", and -1 for any other
	''' header.
	''' </summary>
	Function File_Router(filename As String, ver_str As String) As Short

		' route supported open data file requests to appropriate method

		File_Router = 0

		Select Case ver_str

			Case VER_NO

				Get_GC60(filename, 61)
				File_Router = 1

			Case "GC60_QSTD"

				Get_GC60(filename, 60)
				File_Router = 1

			Case "GC50_QSTD"

				Get_GC50(filename)
				File_Router = 1

			Case "CANCEL"

				' noop

			Case Else

				' unknown file type

				File_Router = -1
		End Select

	End Function


	Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
		' The new instance's constructor makes it a child of LantaNia before Open_Duplicate_Form
		' receives it.
		Dim NF As New CalcQstd
		Open_Duplicate_Form(Me, NF)
	End Sub

#End Region

End Class
