Option Strict Off
Option Explicit On

Partial Friend Class CalcTotalStress
	Inherits System.Windows.Forms.Form

	Private Sub Calculate()

		Dim METH As Short
		Dim CHK As Double
		Dim PI As Double
		Dim BEND As Double
		Dim HOOP As Double
		Dim LONGB As Double
		Dim COMP As Double
		Dim COMB As Double
		Dim SIGL As Double
		Dim SIGC As Double
		Dim THERMAL As Double
		Dim T1 As Single
		Dim DUR As Short
		Dim SMYS As Double
		Dim FACT As Single
		Dim SFACT As Single
		Dim CODE As Short

		' Any runtime error in the conversions or in Calc_B318 jumps to BAD_CALC and ends the
		' calculation with a message.
		On Error GoTo BAD_CALC

		METH = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
		If METH < 0 Then
			MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			LST_METHOD.Focus()
			Exit Sub
		End If

		' The same factor scales every stress input here and divides every result below. For
		' example, with FACT 2 an entered hoop stress of 100 becomes 200 internally, and an
		' internal result of 300 is shown as 150.
		FACT = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_SUS.Text, 0)

		'Screen Inputs To Max Values
		HOOP = FNCT_CVAL.CVal(DAT_HOOP.Text) * FACT
		' When CALC_ITEM is 1, PI is sent as -1 and the PI check below is skipped, so the value
		' shown in DAT_PI is whatever PI holds after Calc_B318.
		If CALC_ITEM = 0 Then
			PI = FNCT_CVAL.CVal(DAT_PI.Text) * FACT
		Else
			PI = -1
		End If
		THERMAL = FNCT_CVAL.CVal(DAT_THERM.Text) * FACT
		BEND = FNCT_CVAL.CVal(DAT_BEND.Text) * FACT
		COMP = FNCT_CVAL.CVal(DAT_AXIAL.Text) * FACT
		' The temperature is converted to Fahrenheit before it is passed to Calc_B318.
		T1 = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS.Text, "FAHRENHEIT", FNCT_CVAL.CVal(DAT_TOP.Text))
		DUR = FNCT_LIST.Get_List_Itemdata(LST_DUR)
		SFACT = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_SMYSUS.Text, 0)
		SMYS = FNCT_CVAL.CVal(DAT_SMYS.Text) * SFACT

		If HOOP < 0 Then
			MsgBox("Unacceptable Hoop Stress Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_HOOP.Focus()
			Exit Sub
		End If
		' Zero stresses pass these checks; only negative values are rejected.
		If PI < 0 And CALC_ITEM <> 1 Then
			MsgBox("Unacceptable Longitudinal Stress Due To Internal Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_PI.Focus()
			Exit Sub
		End If
		If BEND < 0 Then
			MsgBox("Unacceptable Stress Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_BEND.Focus()
			Exit Sub
		End If
		If COMP < 0 Then
			MsgBox("Unacceptable Stress Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_AXIAL.Focus()
			Exit Sub
		End If
		If THERMAL < 0 Then
			MsgBox("Unacceptable Stress Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_THERM.Focus()
			Exit Sub
		End If
		'    Screen Outputs To Max Values

		CHK = FNCT_CALCFACT.Calc_T("FAHRENHEIT", "RANKINE", T1)
		' A negative Rankine value means the entered temperature is below absolute zero.
		If CHK < 0 Then
			MsgBox("Unacceptable Operating Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_TOP.Focus()
			Exit Sub
		End If
		' SMYS must be strictly positive, unlike the stress inputs.
		If SMYS <= 0 Then
			MsgBox("Unacceptable SMYS Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_SMYS.Focus()
			Exit Sub
		End If
		' The duration choice is only required while its list is shown.
		If DUR < 0 And LST_DUR.Visible Then
			MsgBox("Unacceptable Load Duration Option.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			LST_DUR.Focus()
			Exit Sub
		End If

		' List item data 0 gives code 0 (restrained) and 1 gives code 1 (unrestrained). Both call
		' the same routine, which receives the code.
		Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)
			Case 0
				CODE = 0
				Calc_B318(CODE, PI, THERMAL, BEND, COMP, HOOP, T1, DUR, SMYS, LONGB, COMB, SIGL, SIGC)
			Case 1
				CODE = 1
				Calc_B318(CODE, PI, THERMAL, BEND, COMP, HOOP, T1, DUR, SMYS, LONGB, COMB, SIGL, SIGC)
		End Select

		Select Case CODE
			Case 0, 1
				' An underlined PI label marks PI as a computed value, so it is written back in
				' the user's stress units.
				If CALC_LBL_PI.Font.Underline Then
					DAT_PI.Text = Format(PI / FACT, FNCT_DEC.DEC(33).FORMAT_STR)
				End If

				' Each result's colour is chosen from the result compared with its own allowable.
				DAT_LONG.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CSng(LONGB), CSng(SIGL), 1))
				DAT_LONG.Text = Format(LONGB / FACT, FNCT_DEC.DEC(33).FORMAT_STR)

				DAT_COMB.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CSng(COMB), CSng(SIGC), 1))
				DAT_COMB.Text = Format(COMB / FACT, FNCT_DEC.DEC(33).FORMAT_STR)

				DAT_LALLOW.Text = Format(SIGL / FACT, FNCT_DEC.DEC(33).FORMAT_STR)
				DAT_CALLOW.Text = Format(SIGC / FACT, FNCT_DEC.DEC(33).FORMAT_STR)
		End Select

		' Clearing the asterisks from the caption shows that the results match the current inputs.
		CALC_DONE = 1
		CMD_CALC.Text = "Ca&lculate"

LEAVE_RTN:
		On Error GoTo 0
		Exit Sub

BAD_CALC:
		' Clears the application wait state before the message box is shown.
		FNCT_APP.Set_App_Wait(0)
		MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
		' Resume also clears the pending error before the exit path turns error trapping off.
		Resume LEAVE_RTN
	End Sub

	''' <summary>
	''' Leaving the form publishes its current hoop stress, temperature and SMYS texts with their
	''' units so other forms can pick them up. Nothing is published after a cancel or when PREF(2)
	''' turns sharing off.
	''' </summary>
	Private Sub CalcTotalStress_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

		If CANCEL_OK Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

		' FORMNO is this form's slot in APPFORM, Place_Form and Save_Form.
		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me
		Clear_Share(APPFORM(FORMNO).STYLE)
		With SHARED_PIPE_DATA
			.HOOP = DAT_HOOP.Text
			.HUS = UNIT_LST_SUS.Text
			.T1 = DAT_TOP.Text
			.TUS = UNIT_LST_TUS.Text
			.SMYS = DAT_SMYS.Text
			.SUS = UNIT_LST_SMYSUS.Text
		End With
	End Sub

	''' <summary>
	''' Runs with FORM_LOADING set so that changes raised while lists are filled do not clear
	''' results. The outputs start blank and the Calculate button starts starred.
	''' </summary>
	Private Sub CalcTotalStress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CALC_OK = 0
		FORM_LOADING = 1

		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
		Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)

		Enable_Help_CMD(Me.Name, CMD_HELP)

		APPFORM(FORMNO).STYLE = 1

		Make_List_Units(UNIT_LST_SUS, "PUS", -1)
		Make_List_Units(UNIT_LST_TUS, "TUS", -1)
		Make_List_Units(Me.UNIT_LST_SMYSUS, "PUS", -1)
		Make_List_Units(Me.UNIT_LST_MUS, "MOMENT", -1)

		With LST_METHOD
			.Items.Clear()
			.Items.Add(New FNCT_LIST.LISTITEM("ASME B31.8.833 - 2007 - Design For Longitudinal Stress, Restrained Pipe", 0))
			.Items.Add(New FNCT_LIST.LISTITEM("ASME B31.8.833 - 2007 - Design For Longitudinal Stress, Unrestrained Pipe", 1))
		End With

		' The result format must be set before Calculate formats any output with DEC(33).
		DEC(33).FORMAT_STR = Set_Dec(0)

		Form_Initialize(Me, VER_NO, FRM_INI_PATH)

		' Gives the four read-only result boxes a shared background so they stand out from the
		' inputs.
		DAT_CALLOW.BackColor = Set_VB_Color(CALC_COLOR)
		DAT_COMB.BackColor = Set_VB_Color(CALC_COLOR)
		DAT_LALLOW.BackColor = Set_VB_Color(CALC_COLOR)
		DAT_LONG.BackColor = Set_VB_Color(CALC_COLOR)

		FIRST_PAINT = True
		FORM_LOADING = False
	End Sub

	Private Sub CalcTotalStress_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		' Shared data is applied only on the first paint, after Load has built the unit lists that
		' Set_List selects from.
		If FIRST_PAINT Then
			If PREF(PREF_IDX_SHARE_DATA) Then
				With SHARED_PIPE_DATA
					' A result of 0 takes nothing and 2 hands the form to Set_Shared_Form. Any
					' other result copies each non-empty shared value together with its unit.
					Select Case Ck_Shared_Form(FORMNO)
						Case SHARE_FORMNO.NONE
						Case SHARE_FORMNO.SAME
							Set_Shared_Form(Me)
						Case Else
							If .HOOP <> "" Then
								DAT_HOOP.Text = .HOOP
								Set_List(UNIT_LST_SUS, .HUS)
								' Runs the stress unit list's change handler directly, as if the
								' user had picked the unit.
								UNIT_LST_SUS_SelectedIndexChanged(eventSender, New System.EventArgs())
							End If
							If .T1 <> "" Then
								DAT_TOP.Text = .T1
								Set_List(UNIT_LST_TUS, .TUS)
							End If
							If .SMYS <> "" Then
								DAT_SMYS.Text = .SMYS
								Set_List(Me.UNIT_LST_SMYSUS, .SUS)
							End If
					End Select
				End With
			End If
			FIRST_PAINT = False
			CHANGED = False
		End If
	End Sub

	Private Sub CalcTotalStress_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		' Inputs are saved only when the form was not cancelled, but the window layout is always
		' saved.
		If CANCEL_OK = False Then Save_Data((FRM_INI_PATH & Me.Name & ".ini"))

		Save_Form(Me, FORMNO, 0, 1)
	End Sub

	''' <summary>
	''' Writes the header, then the twelve numeric inputs, the four unit names, the duration and
	''' method item data, CALC_ITEM and the title block. Get_GC60 reads these values back in the
	''' same order, so both must change together. A failed write closes the file and shows a
	''' message.
	''' </summary>
	Public Sub Save_Data(ByRef FILE As String)
		On Error GoTo SAVE_ERR
		Dim FNO As Short

		FNO = FreeFile
		FileOpen(FNO, FILE, OpenMode.Output)
		PrintLine(FNO, VER_NO)
		PrintLine(FNO, PRGM_VER)
		' WriteLine stores each number in delimited form so that Input can read it back.
		WriteLine(FNO, CVal(DAT_THERM.Text))
		WriteLine(FNO, CVal(DAT_PI.Text))
		WriteLine(FNO, CVal(DAT_BEND.Text))
		WriteLine(FNO, CVal(DAT_AXIAL.Text))
		WriteLine(FNO, CVal(DAT_SMYS.Text))
		WriteLine(FNO, CVal(DAT_IFIN.Text))
		WriteLine(FNO, CVal(DAT_OUTPLANE.Text))
		WriteLine(FNO, CVal(DAT_INPLANE.Text))
		WriteLine(FNO, CVal(DAT_TORSION.Text))
		WriteLine(FNO, CVal(DAT_HOOP.Text))
		WriteLine(FNO, CVal(DAT_TOP.Text))
		WriteLine(FNO, CVal(DAT_IFOUT.Text))
		PrintLine(FNO, UNIT_LST_SMYSUS.Text)
		PrintLine(FNO, UNIT_LST_MUS.Text)
		PrintLine(FNO, UNIT_LST_SUS.Text)
		PrintLine(FNO, UNIT_LST_TUS.Text)
		PrintLine(FNO, Get_List_Itemdata(LST_DUR))

		PrintLine(FNO, Get_List_Itemdata(LST_METHOD))

		PrintLine(FNO, CALC_ITEM)

		PrintLine(FNO, LOCAL_TITLE)
		PrintLine(FNO, LOCAL_PROJECT)
		PrintLine(FNO, LOCAL_PREPARED)
		PrintLine(FNO, LOCAL_REVIEWED)
		PrintLine(FNO, LOCAL_NOTES)


		FileClose(FNO)
		CHANGED = False

		On Error GoTo 0
		Exit Sub

SAVE_ERR:
		FileClose(FNO)
		MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
	End Sub

	''' <summary>
	''' Called whenever an input changes. It blanks all four results and restores the starred
	''' caption so stale results are never shown next to new inputs.
	''' </summary>
	Public Sub Clear_Form()
		CHANGED = True
		If FORM_LOADING Then Exit Sub

		DAT_CALLOW.Text = ""
		DAT_COMB.Text = ""
		DAT_LALLOW.Text = ""
		DAT_LONG.Text = ""

		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
	End Sub

	''' <summary>
	''' Reads a saved data file into the form and finishes with Clear_Form, because the loaded
	''' inputs invalidate any shown results. Errors while reading are ignored.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String)
		On Error Resume Next
		Dim FNO As Short
		Dim FILECHK As String
		Dim VALUE As Single
		Dim X, MAX_PLA, START_PLA As Short
		Dim UNITS As String
		Dim METH As Short
		Dim MUNITS As String = ""
		Dim DUR As Short

		UNITS = ""
		CALC_OK = 0
		FNO = FreeFile
		FileOpen(FNO, DATAFILE, OpenMode.Input)
		Input(FNO, FILECHK)
		FILECHK = LineInput(FNO)
		' After two header lines, two counts control how much is skipped. MAX_PLA+1 entries are
		' read first, then START_PLA-99 more; for example START_PLA 101 skips two entries and 99
		' skips none.
		Input(FNO, START_PLA)
		Input(FNO, MAX_PLA)
		For X = 0 To MAX_PLA
			Input(FNO, FILECHK)
		Next X
		For X = 100 To START_PLA
			Input(FNO, FILECHK)
		Next X

		' Numbers are read as Single and shown with up to ten decimals.
		Input(FNO, VALUE)
		DAT_THERM.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_PI.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_BEND.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_AXIAL.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_SMYS.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_IFIN.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_OUTPLANE.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_INPLANE.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_TORSION.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_HOOP.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_TOP.Text = Format(VALUE, "0.##########")
		Input(FNO, VALUE)
		DAT_IFOUT.Text = Format(VALUE, "0.##########")

		Input(FNO, UNITS)
		Set_List(UNIT_LST_SMYSUS, Convert_Legacy_Units(UNITS))

		' The moment unit is held here and applied after the file is closed.
		Input(FNO, MUNITS)

		Input(FNO, UNITS)
		Set_List(UNIT_LST_SUS, Convert_Legacy_Units(UNITS))
		Input(FNO, UNITS)
		Set_List(UNIT_LST_TUS, Convert_Legacy_Units(UNITS))
		Input(FNO, DUR)
		Input(FNO, METH)
		Set_List_Itemdata(LST_METHOD, METH)
		Input(FNO, CALC_ITEM)

		' Any value below 1 makes PI a plain input. Otherwise PI becomes a calculated value with
		' an underlined label and tooltip, which Calculate relies on.
		If CALC_ITEM < 1 Then
			Set_Font_Underline(CALC_LBL_PI, 0) 'UnderScore Controls with Calc Abilities
			Set_Calc_Tip_(CALC_LBL_PI, 0, TT)
			Set_Calc(DAT_PI, 0, 0, TT)
			CALC_ITEM = 0
		Else
			Set_Font_Underline(CALC_LBL_PI, 1) 'UnderScore Controls with Calc Abilities
			Set_Calc_Tip_(CALC_LBL_PI, 1, TT)
			Set_Calc(DAT_PI, 1, 0, TT)
			CALC_ITEM = 1
		End If

		LOCAL_TITLE = LineInput(FNO)
		LOCAL_PROJECT = LineInput(FNO)
		LOCAL_PREPARED = LineInput(FNO)
		LOCAL_REVIEWED = LineInput(FNO)
		LOCAL_NOTES = CalcNotes.Notes_IO(FNO)

		FileClose(FNO)

		On Error GoTo 0
		' Selecting the duration and moment unit comes after error trapping is turned off, so
		' failures here are no longer ignored.
		Set_List_Itemdata(LST_DUR, DUR)

		MUNITS = Convert_Legacy_Units(MUNITS)
		Set_List(UNIT_LST_MUS, MUNITS)

		Clear_Form()
	End Sub
End Class
