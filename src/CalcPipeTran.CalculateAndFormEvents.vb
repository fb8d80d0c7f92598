Option Strict Off
Option Explicit On
Imports System.Math

Partial Friend Class CalcPipeTran
	Inherits System.Windows.Forms.Form
	
	'GRID VARIABLES
	
	'CALC UNITS
	
	'CALC RESULTS & VARIABLES
	
	
	'INI FILE VARIABLES
	
	'VERSION FILE CONTROL NUMBER
	
	Private WithEvents _ln_0 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents _ln_3 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button


	''' <summary>
	''' Reads the segment and outlet grids, converts everything to calculation units and runs the
	''' transient solver. It then turns the solver's return code into a message and shows the text
	''' results. A missing pipe code or atmospheric method 11 jumps straight to PROC_EXIT, so the
	''' solver is never called and the cancel button stays disabled.
	''' </summary>
	Private Sub Calculate()

		'INITIALIZE VARIABLES
		Dim RN As Single

		Dim PIPE_OD As Single
		Dim PIPE_WALL As Single
		Dim T1N As Single
		Dim P1N As Single

		Dim CN As Short

		Dim ZUS1 As Single
		Dim TIMEUS1 As Single
		Dim PUS1 As Single


		Dim N As Short
		' A Single loop counter; T1 = i - 1 turns it into the zero-based Short grid row.
		Dim i As Single

		' Holds the grid row inside the loops, then is reused for the solver's return code.
		Dim T1 As Short

		Dim QUS1 As Single
		Dim CKEND As Short

		Dim INC As Short

		Dim FT1 As Single

		Dim TL_SMAX As Single

		Dim FTSN() As Double


		IGNORED = 0

		Clear_Form()

		N = GRD_SEG.RowCount

		' Sized N so that segments occupy indices 1..N and index 0 stays unused, matching the
		' one-based loop below.
		Dim PIPESIZE(N) As String
		Dim DM(N) As Single
		Dim PIPE_ROUGH(N) As Single
		Dim SEG_LEN(N) As Single
		Dim SEG_Z_IN(N) As Single
		Dim EF(N) As Single
		Dim SEG_Z_OUT(N) As Single
		Dim SEG_INCR_CNT(N + 1) As Short

		' Drops the previous run's plot data before the solver refills it.
		ReDim PLOT_DAT(0)

		'SET UNIT VALUES
		Dim UNITFACT As Single
		' Grid column 2 is scaled by the LUS length factor, while columns 3 and 4 use the factor
		' for the ZUS units.
		UNITFACT = FNCT_CALCFACT.Calc_Fact("LUS", LUS, 0)

		ZUS1 = FNCT_CALCFACT.Calc_Fact("LUS", ZUS, 0)

		For i = 1 To N

			T1 = i - 1

			'Generate Out Put Array
			PIPESIZE(i) = GRD_SEG.Rows(T1).Cells(1).Value
			' Find_D fills DM(i) and PIPE_ROUGH(i) from the pipe table. One unknown code aborts the
			' whole run.
			If Not FNCT_PROP.Find_D(PIPESIZE(i), PIPE_OD, PIPE_WALL, DM(i), PIPE_ROUGH(i), 0, 0) Then
				MsgBox("Pipe Size/Type Code " & PIPESIZE(i) & " Not Found In The Pipe Property Table. Cannot Calculate.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
				GoTo PROC_EXIT
			End If
			SEG_LEN(i) = FNCT_CVAL.CVal(CStr(GRD_SEG.Rows(T1).Cells(2).Value)) * UNITFACT
			SEG_Z_IN(i) = FNCT_CVAL.CVal(CStr(GRD_SEG.Rows(T1).Cells(3).Value)) * ZUS1
			SEG_Z_OUT(i) = FNCT_CVAL.CVal(CStr(GRD_SEG.Rows(T1).Cells(4).Value)) * ZUS1
			' Column 5 is entered as a percent: 95 becomes 0.95, and zero or negative falls back
			' to 1.
			RN = FNCT_CVAL.CVal(CStr(GRD_SEG.Rows(T1).Cells(5).Value)) * 0.01
			If RN > 0 Then
				EF(i) = RN
			Else
				EF(i) = 1
			End If
			' Assigning to the Short array rounds implicitly, to even on a tie, so 2.5 stores 2. A
			' result of zero or less becomes 1.
			RN = FNCT_CVAL.CVal(CStr(GRD_SEG.Rows(T1).Cells(6).Value))
			If RN > 0 Then
				SEG_INCR_CNT(i) = RN
			Else
				SEG_INCR_CNT(i) = 1
			End If


		Next i

		'get segment units
		PUS = UNIT_LST_PIN.Text
		' The inlet pressure is scaled by this factor, for example entry × PUS1.
		PUS1 = FNCT_CALCFACT.Calc_Fact("PUS", PUS, 0)

		'P1N
		P1N = FNCT_CVAL.CVal(DAT_PIN.Text) * PUS1

		'T1N
		T1N = FNCT_CALCFACT.Calc_T(UNIT_LST_TEMP.Text, "R", FNCT_CVAL.CVal(DAT_TEMP.Text))

		'Z calculation method
		CN = 1

		'end indicator
		CKEND = CK_END.CheckState

		'get time units
		TIMEUS1 = FNCT_CALCFACT.Calc_Fact("TIMESUS", TIMEUS, 0)
		'get flow units
		QUS1 = FNCT_CALCFACT.Calc_Fact("QUS", QUS, 0)

		'conversion factors
		FT1 = FNCT_CVAL.CVal(DAT_TIME.Text) * TIMEUS1
		' INC is kept within 1..30000 to fit the Short range; 0 becomes 1. TL_SMAX is likewise at
		' least 1.
		RN = FNCT_CVAL.CVal(DAT_LST_TIME_INCR.Text)
		If RN > 30000 Then RN = 30000
		If RN < 0 Then RN = 0
		INC = RN
		If INC <= 0 Then INC = 1
		If INC > 30000 Then INC = 30000
		TL_SMAX = FNCT_CVAL.CVal(DAT_LST_TIME_MAX.Text)
		If TL_SMAX <= 0 Then TL_SMAX = 1

		' Outlet rows become one-based arrays: column 1 as times scaled by TIMEUS1 and column 2 as
		' flows scaled by QUS1.
		T_CNT = GRD_OUTLET.RowCount
		ReDim T_INC(T_CNT) : ReDim FTSN(T_CNT)

		'get output table values
		For i = 1 To T_CNT
			T1 = i - 1
			T_INC(i) = FNCT_CVAL.CVal(CStr(GRD_OUTLET.Rows(T1).Cells(1).Value)) * TIMEUS1
			FTSN(i) = FNCT_CVAL.CVal(CStr(GRD_OUTLET.Rows(T1).Cells(2).Value)) * QUS1

		Next i

		' Checked after the grids are parsed but before the cancel button is enabled, so a
		' rejection leaves the button state untouched.
		If GP.PATM_METHOD = 11 Then
			MsgBox("Entered Atmopsheric Pressure Values Are Not Allowed For This Calculation Routine. Select Another Atmospheric Calculation Method & Try Again.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

			GoTo PROC_EXIT
		End If

		' Cancel is enabled, and the flag cleared, only for the duration of the solver call.
		CMD_CALC_CANCEL.Enabled = True
		CALC_CANCEL = 0

		'run the calculation
		T1 = FNCT_TRAN.Calc_Wylie_Tran( _
		N, PIPESIZE, DM, SEG_LEN, EF, SEG_INCR_CNT, SEG_Z_IN, SEG_Z_OUT, P1N, T1N, FT1, TL_SMAX, _
		T_CNT, FTSN, T_INC, GP.PB, GP.TB, GP.SG, GP.V, GP.Z_METHOD, GP.PRP, GP.PATM_METHOD, OUT_TXT, _
		QUS1, QUS, PUS1, PUS, UNITFACT, LUS, ZUS1, INC, PLOT_DAT, TIMEUS, _
		CN, CKEND, DAT_STATUS, IGNORED, CALC_CANCEL)
		' 0 means success and switches from tab 0 to tab 1. Codes -1 to -8 each name the failing
		' stage, with -7 meaning the user cancelled; any other value gives a generic error.
		Select Case T1
			Case 0
				If TB.SelectedIndex = 0 Then TB.SelectedIndex = 1
			Case -1
				MsgBox("Error Calculating Inlet Flow Rate.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Case -2
				MsgBox("Error Calculating Outlet Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Case -3
				MsgBox("Error Calculating Intermediate Flow Rate & Pressure Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Case -4
				MsgBox("Error Calculating Steady State Pressure Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Case -5
				MsgBox("Error Calculating Intermediate Pressure Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Case -6
				MsgBox("Error Calculating Intermediate Flow Rate Values.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Case -7
				MsgBox("Calculation Canceled By User.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Case -8
				MsgBox("Error Calculating Inertia Factor.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Case Else
				MsgBox("Calculation Error.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
		End Select

		' Runs for every return code, so the output text is shown even after an error.
		CMD_CALC_CANCEL.Enabled = False

		'put out put table out to screen
		RTXT.Text = OUT_TXT

		CALC_DONE = 1
		NEXT_INC = 1
		LAST_INC = CInt(PLOT_DAT(0).Q)

		CMD_CALC.Text = "Ca&lculate"
		' Only a successful run plots. On tab 2 the plot is drawn from step 1; otherwise
		' Set_Play_Cmd(0) is called.
		If T1 = 0 Then 'no error
			Select Case TB.SelectedIndex
				Case 2 'results page
					'plot = pressure
					NEXT_INC = 1
					TIME_STEP = 1
					Draw_Plot()
				Case Else
					Call Set_Play_Cmd(0)
			End Select
		End If


' Reached both after a normal run and from the early aborts.
PROC_EXIT:
		Erase PIPESIZE, DM, SEG_LEN, SEG_Z_IN, SEG_Z_OUT, PIPE_ROUGH, FTSN

	End Sub
	
	
	
	''' <summary>
	''' Enter commits the edit with Hide_Edit(1) and moves on in GRD; Escape calls Hide_Edit(0).
	''' Other keys leave the handler before Handled is set, so they reach the control normally. The
	''' time list boxes also go through DAT_LST_KeyPress.
	''' </summary>
	Private Sub DAT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) _
			Handles DAT_TIME.KeyPress, DAT_STATUS.KeyPress, DAT_PIN.KeyPress, DAT_TEMP.KeyPress, _
			DAT_LST_TIME_INCR.KeyPress, DAT_LST_TIME_MAX.KeyPress, EDIT_DAT_SEG.KeyPress, EDIT_DAT_OUTLET.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case Asc(eventArgs.KeyChar)
			Case System.Windows.Forms.Keys.Return
				Dim flag As Short = 1
				Hide_Edit(flag)
				Next_Cell(GRD, EDIT_ROW, EDIT_COL)
				
			Case System.Windows.Forms.Keys.Escape
				Dim flag As Short = 0
				Hide_Edit(flag)
				
			Case Else
				Exit Sub
				
		End Select
		eventArgs.Handled = True
	End Sub

	''' <summary>
	''' For a current column of 1 or more, focus moves to the next visible column to its right in
	''' the same row. If there is none, the current cell is unchanged; column 0 matches no case. Any
	''' error, such as a bad index, is skipped by On Error Resume Next.
	''' </summary>
	Sub Next_Cell(ByVal GRD As DataGridView, ByVal ROW As Short, ByVal COL As Short)
		On Error Resume Next
		Select Case COL
			Case 1 To GRD.ColumnCount - 1
				For i As Short = COL + 1 To GRD.ColumnCount - 1
					If GRD.Columns(i).Visible = True Then
						GRD.CurrentCell = GRD(i, ROW)
						Exit For
					End If
				Next
			Case GRD.ColumnCount - 1
				If ROW < GRD.RowCount Then
					GRD.CurrentCell = GRD(1, ROW + 1)
				Else
					GRD.CurrentCell = GRD(1, 0)
				End If
		End Select
		On Error GoTo 0
	End Sub

	
	Private Sub DAT_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)

		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		
	End Sub
	
	''' <summary>
	''' Selecting everything on entry makes typing replace the value. A length past the end just
	''' selects to the end.
	''' </summary>
	Private Sub DAT_PIN_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_PIN.Enter
		DAT_PIN.SelectionStart = 0
		DAT_PIN.SelectionLength = 32000
	End Sub
	
	Private Sub DAT_TEMP_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_TEMP.Enter
		DAT_TEMP.SelectionStart = 0
		DAT_TEMP.SelectionLength = 32000
	End Sub
	
	Private Sub DAT_TIME_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_TIME.Enter
		DAT_TIME.SelectionStart = 0
		DAT_TIME.SelectionLength = 32000
	End Sub
	
	''' <summary>
	''' On leaving the window, the inlet pressure, temperature and their units are published to
	''' SHARED_PIPE_DATA, provided CANCEL_OK is 0 and PREF(2) is nonzero. Paint in another window of
	''' the same kind reads them back.
	''' </summary>
	Private Sub CalcPipeTran_Deactivate(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) _
			Handles Me.Deactivate

		If CANCEL_OK Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

		With SHARED_PIPE_DATA
			.P1 = DAT_PIN.Text
			.PUS = UNIT_LST_PIN.Text

			.T1 = DAT_TEMP.Text
			.TUS = UNIT_LST_TEMP.Text
		End With

	End Sub
	
	''' <summary>
	''' FIRST_PAINT is raised only after the lists are built, so that Paint's Set_List calls find
	''' their units. Form_Initialize sets FRM_INI_PATH, which FormClosed uses later, and GP is
	''' loaded before any calculation can run.
	''' </summary>
	Private Sub CalcPipeTran_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		CALC_OK = 0

		BASE_BLOCK = 1

		PLT_RUNNING = 0

		FIRST_PAINT = 0

		ZF = 1

		FORM_LOADING = 1

		CALC_DONE = 0

		CMD_CALC.Text = "*** Ca&lculate ***"

		' FORMNO is the index this window uses with Place_Form, APPFORM, Ck_Shared_Form and
		' Save_Form.
		Place_Form((Me), FORMNO, 0.5, 0.5, 1, 0)

		Enable_Help_CMD(Me.Name, CMD_HELP)

		APPFORM(FORMNO).STYLE = 1

		'SET UP COMBO BOXES

		Make_List_Units(UNIT_LST_PIN, "PUS", -1)

		Make_List_Units(UNIT_LST_TEMP, "TUS", -1)

		' Each item pairs display text with a numeric value.
		With DAT_LST_TIME_INCR
			.Items.Clear()
			.Items.Add(New LISTITEM("1", 1))
			.Items.Add(New LISTITEM("2", 2))
			.Items.Add(New LISTITEM("3", 3))
			.Items.Add(New LISTITEM("4", 4))
			.Items.Add(New LISTITEM("5", 5))
			.Items.Add(New LISTITEM("10", 10))
		End With

		With DAT_LST_TIME_MAX
			.Items.Clear()
			.Items.Add(New LISTITEM("1", 1))
			.Items.Add(New LISTITEM("2", 2))
			.Items.Add(New LISTITEM("3", 3))
			.Items.Add(New LISTITEM("4", 4))
			.Items.Add(New LISTITEM("5", 5))
			.Items.Add(New LISTITEM("10", 10))
			.Items.Add(New LISTITEM("100", 100))
			.Items.Add(New LISTITEM("1000", 10000))
		End With

		'PLOT TYPE

		With LST_PLOT
			.Items.Clear()
			.Items.Add(New LISTITEM("Pressure vs Time", 1))
			.Items.Add(New LISTITEM("Flow Rate vs Time", 2))
			.Items.Add(New LISTITEM("Pressure & Flow Rate vs Time", 3))
		End With

		DEC(34).FORMAT_STR = Set_Dec(2)

		'SET INI FILE INFO
		Form_Initialize(Me, VER_NO, FRM_INI_PATH)

		'get base values
		Get_Base_Props(1, GP)

		'SET COMMAND BUTTONS

		FIRST_PAINT = 1
		FORM_SAVE_OK = 1


		FORM_LOADING = 0

		Call Commands(0)

	End Sub
	
	''' <summary>
	''' The shared values are copied only on the first paint, only when PREF(2) is set, and only if
	''' Ck_Shared_Form(FORMNO) agrees. A blank shared field leaves the current entry and unit in place.
	''' </summary>
	Private Sub CalcPipeTran_Paint(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) _
			Handles Me.Paint
		If FIRST_PAINT Then
			If PREF(PREF_IDX_SHARE_DATA) Then
				If Ck_Shared_Form(FORMNO) Then
					With SHARED_PIPE_DATA
						If .P1 <> "" Then
							DAT_PIN.Text = .P1
							Set_List(UNIT_LST_PIN, .PUS)
						End If
						If .T1 <> "" Then
							DAT_TEMP.Text = .T1
							Set_List(UNIT_LST_TEMP, .TUS)
						End If
					End With
				End If
			End If

			FIRST_PAINT = 0
			CHANGED = 0
		End If


	End Sub
	
	Private Sub CalcPipeTran_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) _
			Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

		If PLT_RUNNING Then Exit Sub
		eventArgs.Cancel = Cancel

	End Sub
	
	''' <summary>
	''' The INI file is saved only when CANCEL_OK is 0, but the window layout is always saved.
	''' BASE_BLOCK, set in Load, is released here.
	''' </summary>
	Private Sub CalcPipeTran_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) _
			Handles Me.FormClosed
		If CANCEL_OK = 0 Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		Save_Form(Me, FORMNO, 0, 1)

		BASE_BLOCK = 0

	End Sub
	
	Private Sub DAT_LST_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
		CK_Calc()
	End Sub
	
	''' <summary>
	''' Enter either runs the calculation when CALC_OK is set or becomes a Tab with the key
	''' swallowed. Any other key clears the shown results.
	''' </summary>
	Private Sub DAT_LST_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) _
			Handles DAT_LST_TIME_MAX.KeyPress, DAT_LST_TIME_INCR.KeyPress
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			If CALC_OK Then
				CMD_CALC_Click(CMD_CALC, New System.EventArgs())
			Else
				KeyAscii = 0
				Send_Key("{TAB}")
			End If
		Else
			Clear_Form()
		End If

		' A zeroed key is marked handled, so the Enter replaced by Tab never reaches the combo
		' box.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
		
	End Sub
	
End Class
