Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
''' <summary>
''' Edits one regulator capacity table. The text boxes hold the limits and base conditions, and GRD
''' holds the rows. GRD can only be changed from code, so the hidden text box DAT_GRD is moved over
''' a cell to edit it. The fields below are shared by the handlers to track the open file, the cell
''' being edited and whether there are unsaved changes.
''' </summary>
Friend Class Table_Reg
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Full path of the open table file. While it is empty, Get_File seeds it with a *.rtb pattern
	''' under PROP_PATH before calling File_IO.
	''' </summary>
	Dim CUR_FILENAME As String
    ''' <summary>
    ''' Only the Cancel button sets this to 1. FormClosed writes the settings file only while it is
    ''' 0, so Cancel leaves the saved defaults as they were.
    ''' </summary>
    Dim CANCEL_OK As Short
	''' <summary>
	''' Folder passed to Form_Initialize at load. FormClosed puts it in front of the form name plus
	''' .ini to build the settings file path.
	''' </summary>
	Dim FRM_INI_PATH As String
    ''' <summary>
    ''' Column and row of the cell under the floating editor. Place_Edit records them, and
    ''' Hide_Edit_Table and Next_Cell read them back, so they must stay valid while DAT_GRD is
    ''' visible.
    ''' </summary>
    Dim EDIT_COL As Short
    Dim EDIT_ROW As Short
	''' <summary>
	''' Nonzero means unsaved changes, and Close and Open prompt to save only while it is set.
	''' Clear_Form and most key handlers raise it; saving and the load paths lower it.
	''' </summary>
	Dim CHANGE_MADE As Short
	''' <summary>
	''' Raised to 1 while Add_Record and Move_Record copy cell values between rows, and lowered when
	''' they finish.
	''' </summary>
	Dim SKIP_CLICK As Short
	''' <summary>
	''' Set to 1 when the user continues past a pressure-limit warning during Print, and
	''' Print_Handler then adds a note about it. Reset at load and before each Open, Save and Print.
	''' </summary>
	Dim ignored As Short
	''' <summary>
	''' Holds the graph window that Close_Graph closes.
	''' </summary>
	Dim form_calc_table As CalcTable

	Private Const ip_str As String = "Inlet Pressure"
	Private Const op_str As String = "Outlet Pressure"
	Private Const q_str As String = "Capacity"
    ''' <summary>
    ''' First line of the settings file written by Save_Data_Ini. File_Router matches it to choose
    ''' the current settings reader.
    ''' </summary>
    Const VER_NO As String = "GC60_TRG"
    ''' <summary>
    ''' Index of this form in APPFORM and the key passed to Place_Form and Save_Form.
    ''' </summary>
    Const FORMNO As Short = 90
	Const FORM_TITLE As String = "Regulator Capacity Table"
	''' <summary>
	''' Extension passed to File_IO. Get_Table and Get_File also write the .rtb extension out
	''' directly.
	''' </summary>
	Const FILE_EXT As String = "rtb"

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		' The form opens as a child of the main LantaNia window, which is shown so the child has a
		' visible parent.
		Me.MdiParent = My.Forms.LantaNia
		My.Forms.LantaNia.Show()
	End Sub

	Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DROOP.Enter, DAT_GRD.Enter, DAT_POUT_MIN.Enter, DAT_POUT_MAX.Enter, DAT_SG.Enter, DAT_PIN_MIN.Enter, DAT_PIN_MAX.Enter, DAT_PB.Enter, DAT_TB.Enter, DAT_REF.Enter, DAT_PATM.Enter, DAT_NAME.Enter
		' Every data text box, the floating cell editor included, shares this one focus routine.
		FNCT_FORMS.Form_Got_Focus(eventSender)
	End Sub

	Private Sub Dat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DROOP.KeyPress, DAT_SG.KeyPress, DAT_PB.KeyPress, DAT_TB.KeyPress, DAT_REF.KeyPress, DAT_NAME.KeyPress, DAT_PATM.KeyPress
		' Any keystroke in a base-condition or description box counts as a change and closes any
		' open graph.
		CHANGE_MADE = 1
		FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
		Close_Graph()
	End Sub

	Private Sub DAT_GRD_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DAT_GRD.KeyDown
		Dim KeyCode As System.Windows.Forms.Keys = eventArgs.KeyCode
		Select Case KeyCode
			' Return is marked handled at key-down. The commit and the move to the next cell
			' happen in DAT_GRD_KeyPress.
			Case System.Windows.Forms.Keys.Return
				'
				eventArgs.Handled = True
		End Select
	End Sub

	''' <summary>
	''' The order of steps matters here. The unit lists are filled and the grid columns built before
	''' Get_Table selects units and adds rows. CHANGE_MADE is cleared last because the
	''' selection-change handlers raise it through Clear_Form while loading.
	''' </summary>
	Private Sub Table_Reg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim X As Short
		ignored = 0
		'
		BASE_BLOCK = 1
		'
		Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
		'
		Enable_Help_CMD(Me.Name, CMD_HELP)
		'
		APPFORM(FORMNO).STYLE = 2
		'
		Make_List_Units(UNIT_LST_PAUS, "PUS_ABS", True)
		Make_List_Units(UNIT_LST_PBUS, "PUS_ABS", True)
		Make_List_Units(UNIT_LST_TBUS, "TUS", True)
		Make_List_Units(UNIT_LST_PUS, "PUS", True)
		' UNIT_LST_PUS receives both the PUS and PUS_ABS unit sets; only the first of the two
		' calls passes True.
		Make_List_Units(UNIT_LST_PUS, "PUS_ABS", False)
		' Droop starts with four fraction forms, and pressure units are then added to the same
		' list. The GC.5.0 reader depends on those pressure entries when it selects the PUS text
		' here.
		With UNIT_LST_DROOP
			.Items.Clear()
			.Items.Add("Decimal")
			.Items.Add("%")
			.Items.Add("Percent")
			.Items.Add("Percent (Abs)")
		End With
		Make_List_Units(UNIT_LST_DROOP, "PUS", False)
		Make_List_Units(UNIT_LST_QUS, "QUS", True)
		'
		Make_Grid()
		' Make_Grid must already have run so that loaded rows and header updates have columns to
		' go into.
		Form_Initialize(Me, VER_NO, FRM_INI_PATH)
		'
		If TABLE_REG_FILE <> "" Then Get_Table(TABLE_REG_FILE)
		'
		CHANGE_MADE = False
	End Sub

	Private Sub Table_Reg_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Only Close, not Cancel, writes the current base conditions and units back to the
		' settings file. Saving the form placement and resetting BASE_BLOCK happen either way.
		If CANCEL_OK = 0 Then
			Save_Data_Ini(FRM_INI_PATH & Me.Name & ".ini")
		End If
		'
		Save_Form(Me, FORMNO, 0, 1)
		'
		BASE_BLOCK = 0
		'
		Close_Graph()
	End Sub

	''' <summary>
	''' ACTION 1 opens and 2 saves. File_IO returns the first line of the chosen file, and that line
	''' picks the reader; GC.5.2 files share the GC.6.0 reader. On open, an unknown version shows an
	''' error and loops back to the file dialog; for other actions it leaves the loop. "CANCEL"
	''' returns at once without touching CHANGE_MADE or the title.
	''' </summary>
	Private Sub Get_File(ByRef ACTION As Short)
		Dim FILEVER As String
		Dim X As Short
		'
		Do
			' With no current file, the dialog starts from a wildcard in PROP_PATH, and the graph
			' file name uses the same folder.
			If CUR_FILENAME = "" Then
				CUR_FILENAME = PROP_PATH & "*.rtb"
				filename_show_graph = PROP_PATH & "*.wmf"
			End If
			FILEVER = File_IO(ACTION, FILE_EXT, CUR_FILENAME, FORM_TITLE, 1)
			Select Case FILEVER
				Case "VER" & vbTab & "GC.5.0"
					Get_GC50_Tbl(CUR_FILENAME)
					Exit Do
				Case "VER" & vbTab & "GC.5.1"
					Get_GC51_Tbl(CUR_FILENAME)
					Exit Do
				Case "VER" & vbTab & "GC.5.2"
					Get_GC60_Tbl(CUR_FILENAME)
					Exit Do
				Case "VER" & vbTab & "GC.6.0"
					Get_GC60_Tbl(CUR_FILENAME)
					Exit Do
				Case "CANCEL"
					Exit Sub
				Case Else
					If ACTION = 1 Then
						MsgBox("Unsupported File Version - Contact Support For More Information.", MsgBoxStyle.Critical, "LantaNia Error...")
					Else
						Exit Do
					End If
			End Select
		Loop
		'
		Select Case ACTION
			Case 1
			Case 2
				Save_Data_Tbl(CUR_FILENAME)
				If CHANGE_MADE Then Exit Sub
		End Select
		'
		CHANGE_MADE = 0
		'
		Me.Text = FORM_TITLE & " - " & LCase(CUR_FILENAME) & "..."
	End Sub

	''' <summary>
	''' Commits any open cell edit, so the floating editor isn't left sitting over a cell that has
	''' scrolled elsewhere.
	''' </summary>
	Private Sub GRD_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Hide_Edit(1)
	End Sub

	Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DROOP.KeyPress, UNIT_LST_PBUS.KeyPress, UNIT_LST_PUS.KeyPress, UNIT_LST_TBUS.KeyPress, UNIT_LST_QUS.KeyPress
		'
		CHANGE_MADE = 1
		'
		Form_Key_Press_Clear(Me, eventArgs, True)
	End Sub

	''' <summary>
	''' Writes the settings file that Get_GC60_Ini reads. The order is: version tag, program
	''' version, the four base values as written numbers, then six unit names one per line (PAUS,
	''' PBUS, TBUS, PUS, DROOP, QUS). Limits and table rows are not stored here. Any error skips the
	''' remaining writes.
	''' </summary>
	Private Function Save_Data_Ini(ByRef FILE As String)
		Dim INT_FILE As Short
		'
		On Error GoTo EXIT_SUB
		'
		INT_FILE = FreeFile()
		FileOpen(INT_FILE, FILE, OpenMode.Output)
		PrintLine(INT_FILE, VER_NO)
		PrintLine(INT_FILE, PRGM_VER)
		' WriteLine writes values in the delimited form that Input reads back in Get_GC60_Ini. The
		' PrintLine lines are read back with LineInput.
		WriteLine(INT_FILE, CVal(DAT_PATM.Text))
		WriteLine(INT_FILE, CVal(DAT_PB.Text))
		WriteLine(INT_FILE, CVal(DAT_TB.Text))
		WriteLine(INT_FILE, CVal(DAT_SG.Text))
		PrintLine(INT_FILE, UNIT_LST_PAUS.Text)
		PrintLine(INT_FILE, UNIT_LST_PBUS.Text)
		PrintLine(INT_FILE, UNIT_LST_TBUS.Text)
		PrintLine(INT_FILE, UNIT_LST_PUS.Text)
		PrintLine(INT_FILE, UNIT_LST_DROOP.Text)
		PrintLine(INT_FILE, UNIT_LST_QUS.Text)
		FileClose(INT_FILE)
EXIT_SUB: 
		On Error GoTo 0
		'
		Clear_Form()
	End Function

	''' <summary>
	''' Despite its name it clears no fields. It marks the table changed and closes the graph, and
	''' every unit-list change handler calls it.
	''' </summary>
	Public Sub Clear_Form()
		CHANGE_MADE = 1
		Close_Graph()
	End Sub

	''' <summary>
	''' Reads a legacy settings file: version, a program line, a count N followed by N+1 skipped
	''' entries, then base pressure, temperature and gravity, then five unit lines passed through
	''' Convert_Legacy_Units. That format has no atmospheric pressure, so 14.73 Psi (Abs) is
	''' supplied. On a read error it closes the file and keeps whatever was read so far.
	''' </summary>
	Public Sub Get_GC50_Ini(ByRef datafile As String, ByRef paus As String, ByRef pbus As String, ByRef tbus As String, ByRef pus As String, ByRef droopus As String, ByRef qus As String)
		'
		Dim LINE_INT, X, PUS_LINES As Short
		Dim TMP_VAL As Single
		Dim TMP_STR As String = ""
		'
		On Error GoTo LINE_ERROR
		LINE_INT = FreeFile()
		FileOpen(LINE_INT, datafile, OpenMode.Input)
		'
		Input(LINE_INT, TMP_STR)
		TMP_STR = LineInput(LINE_INT)
		Input(LINE_INT, PUS_LINES)
		' The loop runs 0 To PUS_LINES inclusive, so a count of 3 skips four entries.
		For X = 0 To PUS_LINES
			Input(LINE_INT, TMP_STR)
		Next
		'
		Input(LINE_INT, TMP_VAL)
		' The 0.########## pattern drops trailing zeros, so 14.7300 shows as 14.73.
		DAT_PB.Text = Format(TMP_VAL, "0.##########")
		Input(LINE_INT, TMP_VAL)
		DAT_TB.Text = Format(TMP_VAL, "0.##########")
		Input(LINE_INT, TMP_VAL)
		DAT_SG.Text = Format(TMP_VAL, "0.##########")
		TMP_STR = LineInput(LINE_INT)
		'
		pbus = Convert_Legacy_Units(TMP_STR)
		'
		TMP_STR = LineInput(LINE_INT)
		'
		tbus = Convert_Legacy_Units(TMP_STR)
		'
		TMP_STR = LineInput(LINE_INT)
		'
		pus = Convert_Legacy_Units(TMP_STR)
		'
		TMP_STR = LineInput(LINE_INT)
		'
		droopus = Convert_Legacy_Units(TMP_STR)
		'
		TMP_STR = LineInput(LINE_INT)
		'
		qus = Convert_Legacy_Units(TMP_STR)
		'
		DAT_PATM.Text = "14.73"
		paus = "Psi (Abs)"
		'
LINE_ERROR: 
		On Error GoTo 0
		FileClose(LINE_INT)
		'
		CHANGE_MADE = 0
	End Sub

	''' <summary>
	''' Empties every field and all rows, forgets the file and graph names, and resets the title.
	''' Clear_Form leaves CHANGE_MADE set, so closing afterwards still prompts.
	''' </summary>
	Public Sub Clear_All()
		DAT_NAME.Text = ""
		DAT_REF.Text = ""
		DAT_PB.Text = ""
		DAT_TB.Text = ""
		DAT_SG.Text = ""
		DAT_PIN_MIN.Text = ""
		DAT_PIN_MAX.Text = ""
		DAT_POUT_MIN.Text = ""
		DAT_POUT_MAX.Text = ""
		DAT_DROOP.Text = ""
		DAT_PATM.Text = ""
		GRD.Rows.Clear()
		Clear_Form()
		CUR_FILENAME = ""
		filename_show_graph = ""
		Me.Text = FORM_TITLE & "..."
	End Sub

	''' <summary>
	''' PrintPage handler that lays the whole table out on one page through the shared print
	''' helpers, stepping PRINT_Y by PRINT_LSPACE between sections. Text fields print only when they
	''' are not empty, and all four limits use the single UNIT_LST_PUS unit. On a print error, Retry
	''' resumes at the failing statement and Cancel jumps to PRINT_EXIT with code -3.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		Dim X, I As Short
		Dim PRINT_STR1 As String
		Dim PRINT_STR2 As String
		Dim PRINT_STR3 As String
		Dim pb_str, tb_str, sg_str, patm_str As String
		Dim pin_min_str, pin_max_str, pout_min_str As String
		Dim pout_max_str, paus_str, pus_str, qus_str As String
		Dim pbus_str, tbus_str, droopus_str, format_str, tmp_str As String
		Dim print_msg As Short
		Dim LOC_PRINT As Short
		Dim FILE_TYPE As Short
		'
		APP_CANCEL = 0
		print_msg = 0
		LOC_PRINT = 1
		SKIP_DATE = 0
		'
		PRINT_EVENT = e
		'
		On Error GoTo PRINT_ERROR
		Calc_Line_Height(PRINT_EVENT)
		'
		Do_Print_Title(FORM_TITLE, "", LOC_PRINT)
		'
		Do_Print_Filename(CUR_FILENAME, LOC_PRINT)
		'
		Do_Print_Section_Title("Table Data...", LOC_PRINT, 1)
		'
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		'
		If DAT_NAME.Text <> "" Then Do_One_Line("Table Name", DAT_NAME.Text, LOC_PRINT, 0)
		If DAT_REF.Text <> "" Then Do_One_Line("Reference", DAT_REF.Text, LOC_PRINT, 0)
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		'
		Do_Print_Notes("Base Conditions...", 0, LOC_PRINT, 0)
		If DAT_PB.Text <> "" Then Do_One_Line("  Base Pressure", DAT_PB.Text & " " & UNIT_LST_PBUS.Text, LOC_PRINT, 0)
		If DAT_TB.Text <> "" Then Do_One_Line("  Base Temperature", DAT_TB.Text & " " & UNIT_LST_TBUS.Text, LOC_PRINT, 0)
		If DAT_SG.Text <> "" Then Do_One_Line("  Specific Gravity", DAT_SG.Text, LOC_PRINT, 0)
		If DAT_PATM.Text <> "" Then Do_One_Line("  Atmospheric Pressure", DAT_PATM.Text & " " & UNIT_LST_PAUS.Text, LOC_PRINT, 0)
		'
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Pressure Data...", 0, LOC_PRINT, 0)
		If DAT_PIN_MIN.Text <> "" Then Do_One_Line("  Inlet Pressure - Minimum", DAT_PIN_MIN.Text & " " & UNIT_LST_PUS.Text, LOC_PRINT, 0)
		If DAT_PIN_MAX.Text <> "" Then Do_One_Line("  Inlet Pressure - Maximum", DAT_PIN_MAX.Text & " " & UNIT_LST_PUS.Text, LOC_PRINT, 0)
		If DAT_POUT_MIN.Text <> "" Then Do_One_Line("  Outlet Pressure - Minimum", DAT_POUT_MIN.Text & " " & UNIT_LST_PUS.Text, LOC_PRINT, 0)
		If DAT_POUT_MAX.Text <> "" Then Do_One_Line("  Outlet Pressure - Maximum", DAT_POUT_MAX.Text & " " & UNIT_LST_PUS.Text, LOC_PRINT, 0)
		If DAT_DROOP.Text <> "" Then Do_One_Line("  Droop", DAT_DROOP.Text & " " & UNIT_LST_DROOP.Text & "     " & "The Outlet Pressure value will be adjusted by the Droop value during the sizing calculations.", LOC_PRINT, 0)
		'
		Do_Print_Section_Title("Capacity Values...", LOC_PRINT, 1)
		' An empty grid prints a marker line instead of the column headers.
		If GRD.Rows.Count < 1 Then
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("*** Empty Table ***", 0, LOC_PRINT, 0)
		Else
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			With GRD
				' The headers already carry the unit text added by the unit-list handlers; the
				' three spaces indent the first column.
				PRINT_STR1 = "   " & .Columns(0).HeaderText
				PRINT_STR2 = .Columns(1).HeaderText
				PRINT_STR3 = .Columns(2).HeaderText
				Do_Three_Line(PRINT_STR1, "", PRINT_STR2, "", PRINT_STR3, "", LOC_PRINT)
				For X = 0 To .RowCount - 1
					PRINT_STR1 = "   " & .Rows(X).Cells(0).Value
					PRINT_STR2 = .Rows(X).Cells(1).Value
					PRINT_STR3 = .Rows(X).Cells(2).Value
					Do_Three_Line("", PRINT_STR1, "", PRINT_STR2, "", PRINT_STR3, LOC_PRINT)
				Next
			End With
		End If
		' The ignored field is set by Check_p_Min_And_Max only when the Print button passes it in.
		If ignored Then
			Do_Print_Notes_Title(LOC_PRINT)
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, LOC_PRINT, 0)
		End If
		Do_Print_Prgm(-(LOC_PRINT))
		'
		System.Windows.Forms.Application.DoEvents()
		' DoEvents lets a pending cancel be processed; a cancel seen here gives message code -2,
		' otherwise the code stays 0.
		If APP_CANCEL = True Then print_msg = -2
PRINT_EXIT: 
		' HasMorePages is always False, so a long table is not continued onto a second page.
		PRINT_EVENT.HasMorePages = False
		SetPrint.Close()
		On Error GoTo 0
		Set_App_Wait(0)
		'
		Do_Print_Msg(print_msg)
		Exit Sub
PRINT_ERROR: 
		If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = True
			print_msg = -3
			Resume PRINT_EXIT
		Else
			Resume
		End If
	End Sub

	''' <summary>
	''' Builds the three fixed columns P_IN, P_OUT and Q. The headers end in ", " so the unit-list
	''' handlers can rebuild them with the unit added. Sorting is turned off because the graph
	''' groups neighbouring rows that share an outlet pressure, so row order matters.
	''' </summary>
	Public Sub Make_Grid()
		Dim X As Short
		Dim HEADER_STR As String
		'
		With GRD
			.DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
			.DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
			.SelectionMode = DataGridViewSelectionMode.FullRowSelect
			.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
			.RowHeadersVisible = False
			.ColumnCount = 3
			.RowCount = 0
			.Columns(0).HeaderText = ip_str & ", "
			.Columns(0).Name = "P_IN"
			.Columns(1).HeaderText = op_str & ", "
			.Columns(1).Name = "P_OUT"
			.Columns(2).HeaderText = q_str & ", "
			.Columns(2).Name = "Q"
			For Each COL As DataGridViewColumn In .Columns
				COL.SortMode = DataGridViewColumnSortMode.NotSortable
			Next
		End With
	End Sub

	''' <summary>
	''' Reads a GC.5.0 table by line position, not by key. The lines are: version, name, reference,
	''' gravity, base pressure and base temperature, the four limits, pressure unit, capacity unit,
	''' a header line, then tab-separated rows of P1, P2 and Q. A read error jumps to RECORD_ERROR,
	''' which closes the file and keeps the rows read so far.
	''' </summary>
	Public Sub Get_GC50_Tbl(ByRef DATAFILE As String)
		Dim LINE_INT As Short
		Dim LINE_STR As String = ""
		Dim OBJ_STR As String = ""
		Dim VAL_STR1 As String = ""
		Dim VAL_STR2 As String = ""
		Dim VAL_STR3 As String = ""
		Dim TMP_OBJ As Object
		'
		On Error GoTo RECORD_ERROR
		With GRD
			.Rows.Clear()
			LINE_INT = FreeFile()
			FileOpen(LINE_INT, DATAFILE, OpenMode.Input)
			' The first line is the version tag, which the caller has already checked.
			LINE_STR = LineInput(LINE_INT)
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_NAME.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_REF.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_SG.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			' The units are fixed for this version: base pressure is taken as Psi (Abs) and
			' temperature as Rankine.
			DAT_PB.Text = Format(CVal(VAL_STR1))
			Call Set_List(UNIT_LST_PBUS, "Psi (Abs)")
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_TB.Text = Format(CVal(VAL_STR1))
			Call Set_List(UNIT_LST_TBUS, "Rankine")
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PIN_MIN.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PIN_MAX.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_POUT_MIN.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_POUT_MAX.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			' The value goes into VAL_STR2 because Get_Val's first output takes the key.
			Get_Val(LINE_STR, OBJ_STR, VAL_STR2)
			VAL_STR2 = Convert_Legacy_Units(VAL_STR2)
			Call Set_List(UNIT_LST_PUS, VAL_STR2)
			' The handler is called directly so labels and headers refresh even when Set_List
			' leaves the selected index unchanged and no event fires.
			Call UNIT_LST_PUS1_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR3)
			VAL_STR3 = Convert_Legacy_Units(VAL_STR3)
			Call Set_List(UNIT_LST_QUS, VAL_STR3)
			Call UNIT_LST_QUS_SelectedIndexChanged(UNIT_LST_QUS, New System.EventArgs())
			' This layout has no droop line, so droop becomes 0 in the table's pressure unit.
			DAT_DROOP.Text = "0"
			Call Set_List(UNIT_LST_DROOP, UNIT_LST_PUS.Text)
			' Skips the P1/P2/Q header line. Rows are then read until end of file or until a
			' line's first field is empty.
			LINE_STR = LineInput(LINE_INT)
			While Not EOF(LINE_INT)
				LINE_STR = LineInput(LINE_INT)
				' With two extra outputs, "100<tab>20<tab>500" splits into OBJ_STR=100,
				' VAL_STR1=20 and VAL_STR2=500.
				Get_Val(LINE_STR, OBJ_STR, VAL_STR1, VAL_STR2)
				If OBJ_STR <> "" Then
					Call .Rows.Add()
					.Rows(.RowCount - 1).Cells(0).Value = OBJ_STR
					.Rows(.RowCount - 1).Cells(1).Value = VAL_STR1
					.Rows(.RowCount - 1).Cells(2).Value = VAL_STR2
				Else
					Exit While
				End If
			End While
			.Enabled = True
		End With
		'
		DAT_PATM.Text = "14.73"
		' Older layouts carry no atmospheric pressure, so 14.73 Psi (Abs) is supplied.
		Call Set_List(UNIT_LST_PAUS, "Psi (Abs)")
		'
RECORD_ERROR: 
		On Error GoTo 0
		FileClose(LINE_INT)
	End Sub

	''' <summary>
	''' Returns the text after the first tab, or the whole string when there is no tab:
	''' "DESC&lt;tab&gt;Main" gives "Main".
	''' </summary>
	Public Function Get_Value_Data(ByRef VALUE As String) As String
		Dim TAB_POS As Short
		'
		Get_Value_Data = VALUE
		TAB_POS = InStr(1, VALUE, vbTab)
		If TAB_POS Then
			Get_Value_Data = Mid(VALUE, TAB_POS + 1)
		End If
		Exit Function
	End Function

	''' <summary>
	''' Splits on at most two tabs. VAL_1 gets the text before the first tab, VAL_2 the text up to
	''' the second, and VAL_3 everything after, tabs included, so
	''' "a&lt;tab&gt;b&lt;tab&gt;c&lt;tab&gt;d" gives a, b and "c&lt;tab&gt;d". With no tab, VAL_1
	''' is the whole string and the other two are empty.
	''' </summary>
	Public Sub Get_Val(ByRef VALUE As String, ByRef VAL_1 As String, Optional ByRef VAL_2 As String = "", Optional ByRef VAL_3 As String = "")
		Dim LOCAL_POS As Short
		Dim LOCAL_VALUE As String
		'
		LOCAL_VALUE = VALUE
		VAL_1 = LOCAL_VALUE
		VAL_2 = ""
		VAL_3 = ""
		On Error GoTo VAL_ERROR
		LOCAL_POS = InStr(LOCAL_VALUE, vbTab)
		If LOCAL_POS Then
			VAL_1 = VB.Left(LOCAL_VALUE, LOCAL_POS - 1)
			LOCAL_VALUE = Mid(LOCAL_VALUE, LOCAL_POS + 1)
			VAL_2 = LOCAL_VALUE
			LOCAL_POS = InStr(LOCAL_VALUE, vbTab)
			If LOCAL_POS Then
				VAL_2 = VB.Left(LOCAL_VALUE, LOCAL_POS - 1)
				VAL_3 = Mid(LOCAL_VALUE, LOCAL_POS + 1)
			End If
		End If
		'
VAL_ERROR: 
		On Error GoTo 0
		Exit Sub
	End Sub

	''' <summary>
	''' Writes the GC.6.0 layout, which Get_GC60_Tbl reads back strictly by position. These lines
	''' must therefore stay in step with that reader; the keys are only labels. Atmospheric
	''' pressure, base pressure and base temperature are normalised through CVal and Format; the
	''' other fields are written as typed. A failing write closes the file, shows an error and
	''' leaves CHANGE_MADE set; otherwise CHANGE_MADE is cleared.
	''' </summary>
	Public Sub Save_Data_Tbl(ByRef DATAFILE As String)
		Dim I As Short
		Dim INT_FILE As Short
		Dim P1_STR, P2_STR, CAP_STR As String
		'
		On Error GoTo SAVE_ERROR
		With GRD
			INT_FILE = FreeFile()
			FileOpen(INT_FILE, DATAFILE, OpenMode.Output)
			PrintLine(INT_FILE, "VER" & vbTab & "GC.6.0")
			PrintLine(INT_FILE, "DESC" & vbTab & DAT_NAME.Text)
			PrintLine(INT_FILE, "REF" & vbTab & DAT_REF.Text)
			PrintLine(INT_FILE, "SG" & vbTab & DAT_SG.Text)
			PrintLine(INT_FILE, "PATM" & vbTab & Format(CVal(DAT_PATM.Text)))
			PrintLine(INT_FILE, "PAUS" & vbTab & UNIT_LST_PAUS.Text)
			PrintLine(INT_FILE, "PB" & vbTab & Format(CVal(DAT_PB.Text)))
			PrintLine(INT_FILE, "PBUS" & vbTab & UNIT_LST_PBUS.Text)
			PrintLine(INT_FILE, "TB" & vbTab & Format(CVal(DAT_TB.Text)))
			PrintLine(INT_FILE, "TBUS" & vbTab & UNIT_LST_TBUS.Text)
			PrintLine(INT_FILE, "P1_MIN" & vbTab & DAT_PIN_MIN.Text)
			PrintLine(INT_FILE, "P1_MAX" & vbTab & DAT_PIN_MAX.Text)
			PrintLine(INT_FILE, "P2_MIN" & vbTab & DAT_POUT_MIN.Text)
			PrintLine(INT_FILE, "P2_MAX" & vbTab & DAT_POUT_MAX.Text)
			PrintLine(INT_FILE, "PUS" & vbTab & UNIT_LST_PUS.Text)
			PrintLine(INT_FILE, "QUS" & vbTab & UNIT_LST_QUS.Text)
			PrintLine(INT_FILE, "DROOP" & vbTab & DAT_DROOP.Text)
			PrintLine(INT_FILE, "DRPUS" & vbTab & UNIT_LST_DROOP.Text)
			' Every reader skips this header line before reading rows.
			PrintLine(INT_FILE, "P1" & vbTab & "P2" & vbTab & "Q")
			For I = 0 To .RowCount - 1
				P1_STR = .Rows(I).Cells(0).Value
				P2_STR = .Rows(I).Cells(1).Value
				CAP_STR = .Rows(I).Cells(2).Value
				PrintLine(INT_FILE, P1_STR & vbTab & P2_STR & vbTab & CAP_STR)
			Next
		End With
		'
		FileClose(INT_FILE)
		On Error GoTo 0
		CHANGE_MADE = 0
		Exit Sub
SAVE_ERROR: 
		Resume SAVE_FAIL
SAVE_FAIL: 
		On Error Resume Next
		FileClose(INT_FILE)
		On Error GoTo 0
		CHANGE_MADE = 1
		MsgBox("Unable To Save File - Check File Path & Access.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
	End Sub

	''' <summary>
	''' Moves the hidden DAT_GRD box over the given cell and focuses it with all its text selected.
	''' It records the cell in EDIT_ROW and EDIT_COL for the later commit. A Nothing cell returns at
	''' once.
	''' </summary>
	Public Sub Place_Edit(ByRef GRD_CELL As Object)
		'
		Dim RECT_VAL As Rectangle
		Dim GRD_ROW, GRD_COL As Short
		Dim LEFT_POS As Short
		'
		If GRD_CELL Is Nothing Then Exit Sub
		'
		EDIT_ROW = GRD_CELL.RowIndex
		EDIT_COL = GRD_CELL.ColumnIndex
		RECT_VAL = GRD.GetCellDisplayRectangle(EDIT_COL, EDIT_ROW, True)
		'
		With DAT_GRD
			On Error Resume Next
			' The cell rectangle is relative to the grid. Adding GRD.Left and GRD.Top converts it
			' to the group box that holds both controls. Placement errors are ignored so the
			' editor still opens.
			.Left = RECT_VAL.Location.X + GRD.Left
			.Top = RECT_VAL.Location.Y + GRD.Top
			.Width = RECT_VAL.Width - 1
			On Error GoTo 0
			.Text = GRD_CELL.value
			.SelectionStart = 0
			' 32000 is longer than any cell text here, so the whole value is selected and typing
			' replaces it.
			.SelectionLength = 32000
			.Visible = True
			.Focus()
		End With
		'
		Exit Sub
	End Sub

	''' <summary>
	''' Acts only while the editor is visible, so it can be called at any time. A nonzero SAVE_OK
	''' writes the text back; zero throws it away.
	''' </summary>
	Public Sub Hide_Edit(ByRef SAVE_OK As Short)
		If DAT_GRD.Visible Then
			Call Hide_Edit_Table(SAVE_OK)
		End If
		On Error GoTo 0
	End Sub

	''' <summary>
	''' When SAVE_OK is set, writes the editor text, passed through MakeStr, into the cell at
	''' EDIT_ROW and EDIT_COL. It then hides the editor. CHANGE_MADE becomes 1 after a write and is
	''' left as it was after a discard.
	''' </summary>
	Public Sub Hide_Edit_Table(ByRef SAVE_OK As Short)
		Dim EDIT_CHANGED, COL_NO As Short
		Dim TMP_CELL As Object
		Dim TMP_STR As String
		EDIT_CHANGED = 0
		TMP_CELL = DAT_GRD
		On Error Resume Next
		If SAVE_OK Then
			If TMP_CELL.visible Then
				With GRD
					TMP_STR = MakeStr(TMP_CELL.Text)
					.Rows(EDIT_ROW).Cells(EDIT_COL).Value = TMP_STR
					EDIT_CHANGED = 1
				End With
			End If
			' DoEvents lets the grid repaint the new value before the caller moves on.
			System.Windows.Forms.Application.DoEvents()
		End If
		TMP_CELL.visible = False
		If EDIT_CHANGED Then CHANGE_MADE = 1
		On Error GoTo 0
	End Sub

	''' <summary>
	''' STYLE 0 adds a row after the last one; any other value inserts above the current row. The
	''' new row is filled with a copy of a neighbouring row. Errors are ignored, so with an empty
	''' grid the copy fails and the new row stays blank.
	''' </summary>
	Public Sub Add_Record(ByRef STYLE As Short)
		Dim ROW_NO, NEW_ROW As Short
		Dim COL_NO As Short
		'
		On Error Resume Next
		If STYLE Then
			NEW_ROW = GRD.CurrentRow.Index
			Call GRD.Rows.Insert(NEW_ROW, 1)
			' After the insert, the old current row sits at NEW_ROW + 1. Inserting at index 3
			' copies row 2, the row above. Inserting at index 0 copies index 1, which is the
			' former first row.
			If NEW_ROW > 0 Then
				ROW_NO = NEW_ROW - 1
			Else
				ROW_NO = 1
			End If
		Else
			' Adding at the end copies the last row: with 4 rows, ROW_NO is 3 and the new row is
			' 4.
			ROW_NO = GRD.RowCount - 1
			NEW_ROW = GRD.RowCount
			GRD.Rows.Add()
		End If
		SKIP_CLICK = 1
		With GRD
			For COL_NO = 0 To .ColumnCount - 1
				.Rows(NEW_ROW).Cells(COL_NO).Value = .Rows(ROW_NO).Cells(COL_NO).Value
			Next
		End With
		' Selecting column 0 of the new row makes it the current row for the next edit or insert.
		GRD.CurrentCell = GRD.Rows(NEW_ROW).Cells(0)
		On Error GoTo 0
		CHANGE_MADE = 1
		SKIP_CLICK = False
		Close_Graph()
	End Sub

	''' <summary>
	''' Removes the selected row, marks the table changed and closes the graph.
	''' </summary>
	Public Sub Del_Record()
		'
		On Error Resume Next
		With GRD
			If .CurrentRow.Index <> -1 Then
				.Rows.RemoveAt(.CurrentRow.Index)
			Else
				Exit Sub
			End If
		End With
		On Error GoTo 0
		'
		CHANGE_MADE = 1
		'
		Close_Graph()
	End Sub

	''' <summary>
	''' The move has two steps: select a row, click Move, then click the destination row. A
	''' selection at index 0 is refused, as is no selection. While waiting, DoEvents keeps the form
	''' responsive, and Escape in the grid sets APP_CANCEL to abandon the move.
	''' </summary>
	Public Sub Move_Record()
		Dim CURR_ROW, NEW_ROW, THIS_ROW, SAVE_ROW As Short
		Dim COL_NO As Short
		'
		With GRD
			If .CurrentRow Is Nothing Then CURR_ROW = -1 Else CURR_ROW = .CurrentRow.Index
			If Not CURR_ROW > 0 Then
				MsgBox("Select The Row To Move, Then Click The Move Icon.", MsgBoxStyle.OkOnly, "LantaNia Message...")
				Exit Sub
			End If
			Call MsgBox("Select The New Row Location.", MsgBoxStyle.OkOnly, "LantaNia Message...")
			APP_CANCEL = 0
			' Busy wait that ends when the current row changes or APP_CANCEL is set.
			Do While .CurrentRow.Index = CURR_ROW
				If APP_CANCEL Then Exit Sub
				System.Windows.Forms.Application.DoEvents()
			Loop
			If APP_CANCEL Then Exit Sub
			'
			NEW_ROW = .CurrentRow.Index
			If NEW_ROW < 0 Then Exit Sub
			' A blank row is inserted at the destination, the values are copied in, and the
			' original is removed. Moving row 4 to row 1: insert at 1, the original shifts to 5,
			' copy 5 to 1, remove 5. Moving row 1 to row 4: insert at 4, copy 1 to 4, remove 1,
			' which leaves it at 3. Either way the moved row lands just above the row picked.
			Call .Rows.Insert(NEW_ROW, 1)
			' Inserting above the original pushes it down by one.
			If NEW_ROW < CURR_ROW Then CURR_ROW = CURR_ROW + 1
			SKIP_CLICK = 1
			For COL_NO = 0 To .ColumnCount - 1
				.Rows(NEW_ROW).Cells(COL_NO).Value = .Rows(CURR_ROW).Cells(COL_NO).Value
			Next
		End With
		On Error Resume Next
		GRD.Rows.RemoveAt(CURR_ROW)
		On Error GoTo 0
		CHANGE_MADE = 1
		SKIP_CLICK = False
	End Sub

	''' <summary>
	''' Reads a GC.5.1 table. The layout is GC.5.0's plus droop value and droop unit lines after the
	''' capacity unit. Base units are still fixed to Psi (Abs) and Rankine, and atmospheric pressure
	''' still defaults.
	''' </summary>
	Public Sub Get_GC51_Tbl(ByRef DATAFILE As String)
		Dim LINE_INT As Short
		Dim LINE_STR As String = ""
		Dim OBJ_STR As String = ""
		Dim VAL_STR1 As String = ""
		Dim VAL_STR2 As String = ""
		Dim VAL_STR3 As String = ""
		Dim TMP_OBJ As Object
		'
		On Error GoTo RECORD_ERROR
		With GRD
			.Rows.Clear()
			LINE_INT = FreeFile()
			FileOpen(LINE_INT, DATAFILE, OpenMode.Input)
			LINE_STR = LineInput(LINE_INT)
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_NAME.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_REF.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_SG.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			' The whole line, key included, goes through Convert_Legacy_Units before it is split.
			LINE_STR = Convert_Legacy_Units(LINE_STR)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PB.Text = Format(CVal(VAL_STR1))
			Call Set_List(UNIT_LST_PBUS, "Psi (Abs)")
			LINE_STR = LineInput(LINE_INT)
			LINE_STR = Convert_Legacy_Units(LINE_STR)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_TB.Text = Format(CVal(VAL_STR1))
			Call Set_List(UNIT_LST_TBUS, "Rankine")
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PIN_MIN.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PIN_MAX.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_POUT_MIN.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_POUT_MAX.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR2)
			VAL_STR2 = Convert_Legacy_Units(VAL_STR2)
			Call Set_List(UNIT_LST_PUS, VAL_STR2)
			Call UNIT_LST_PUS1_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR3)
			VAL_STR3 = Convert_Legacy_Units(VAL_STR3)
			Call Set_List(UNIT_LST_QUS, VAL_STR3)
			Call UNIT_LST_QUS_SelectedIndexChanged(UNIT_LST_QUS, New System.EventArgs())
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_DROOP.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR2)
			VAL_STR2 = Convert_Legacy_Units(VAL_STR2)
			Call Set_List(UNIT_LST_DROOP, VAL_STR2)
			LINE_STR = LineInput(LINE_INT)
			While Not EOF(LINE_INT)
				LINE_STR = LineInput(LINE_INT)
				Get_Val(LINE_STR, OBJ_STR, VAL_STR1, VAL_STR2)
				If OBJ_STR <> "" Then
					Call .Rows.Add()
					.Rows(.RowCount - 1).Cells(0).Value = OBJ_STR
					.Rows(.RowCount - 1).Cells(1).Value = VAL_STR1
					.Rows(.RowCount - 1).Cells(2).Value = VAL_STR2
				Else
					Exit While
				End If
			End While
			.Enabled = True
		End With
		'
		DAT_PATM.Text = "14.73"
		Call Set_List(UNIT_LST_PAUS, "Psi (Abs)")
		'
RECORD_ERROR: 
		On Error GoTo 0
		FileClose(LINE_INT)
	End Sub

	''' <summary>
	''' Reads the layout that Save_Data_Tbl writes; GC.5.2 files use it too. Every value and unit
	''' comes from the file, with no legacy conversion. Lines are read by position, so an extra or
	''' missing line shifts every later field.
	''' </summary>
	Public Sub Get_GC60_Tbl(ByRef DATAFILE As String)
		Dim LINE_INT As Short
		Dim LINE_STR As String = ""
		Dim OBJ_STR As String = ""
		Dim VAL_STR1 As String = ""
		Dim VAL_STR2 As String = ""
		Dim VAL_STR3 As String = ""
		Dim VAL_STR4 As String = ""
		Dim TMP_OBJ As Object
		'
		On Error GoTo RECORD_ERROR
		With GRD
			.Rows.Clear()
			LINE_INT = FreeFile()
			FileOpen(LINE_INT, DATAFILE, OpenMode.Input)
			LINE_STR = LineInput(LINE_INT)
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_NAME.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_REF.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_SG.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PATM.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			Call Set_List(UNIT_LST_PAUS, VAL_STR1)
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PB.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			Call Set_List(UNIT_LST_PBUS, VAL_STR1)
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_TB.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			Call Set_List(UNIT_LST_TBUS, VAL_STR1)
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PIN_MIN.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_PIN_MAX.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_POUT_MIN.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_POUT_MAX.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR2)
			Call Set_List(UNIT_LST_PUS, VAL_STR2)
			Call UNIT_LST_PUS1_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR3)
			Call Set_List(UNIT_LST_QUS, VAL_STR3)
			Call UNIT_LST_QUS_SelectedIndexChanged(UNIT_LST_QUS, New System.EventArgs())
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR1)
			DAT_DROOP.Text = VAL_STR1
			LINE_STR = LineInput(LINE_INT)
			Get_Val(LINE_STR, OBJ_STR, VAL_STR4)
			Call Set_List(UNIT_LST_DROOP, VAL_STR4)
			LINE_STR = LineInput(LINE_INT)
			While Not EOF(LINE_INT)
				LINE_STR = LineInput(LINE_INT)
				Get_Val(LINE_STR, OBJ_STR, VAL_STR1, VAL_STR2)
				If OBJ_STR <> "" Then
					Call .Rows.Add()
					.Rows(.RowCount - 1).Cells(0).Value = OBJ_STR
					.Rows(.RowCount - 1).Cells(1).Value = VAL_STR1
					.Rows(.RowCount - 1).Cells(2).Value = VAL_STR2
				Else
					Exit While
				End If
			End While
			.Enabled = True
		End With
		'
RECORD_ERROR: 
		On Error GoTo 0
		FileClose(LINE_INT)
	End Sub

	''' <summary>
	''' Reads the settings file that Save_Data_Ini writes, in the same order. The four base numbers
	''' go straight into the text boxes. The six unit names come back through the ByRef arguments
	''' for File_Router to apply.
	''' </summary>
	Public Sub Get_GC60_Ini(ByRef datafile As String, ByRef paus As String, ByRef pbus As String, ByRef tbus As String, ByRef pus As String, ByRef droopus As String, ByRef qus As String)
		Dim LINE_INT, DROOP_LINES As Short
		Dim LINE_STR As String = ""
		Dim TMP_VAL As Single
		On Error GoTo LINE_ERROR
		LINE_INT = FreeFile()
		FileOpen(LINE_INT, datafile, OpenMode.Input)
		Input(LINE_INT, LINE_STR)
		LINE_STR = LineInput(LINE_INT)

		Input(LINE_INT, TMP_VAL)
		DAT_PATM.Text = Format(TMP_VAL, "0.##########")
		Input(LINE_INT, TMP_VAL)
		DAT_PB.Text = Format(TMP_VAL, "0.##########")
		Input(LINE_INT, TMP_VAL)
		DAT_TB.Text = Format(TMP_VAL, "0.##########")
		Input(LINE_INT, TMP_VAL)
		DAT_SG.Text = Format(TMP_VAL, "0.##########")
		paus = LineInput(LINE_INT)
		pbus = LineInput(LINE_INT)
		tbus = LineInput(LINE_INT)
		pus = LineInput(LINE_INT)
		droopus = LineInput(LINE_INT)
		qus = LineInput(LINE_INT)
LINE_ERROR: 
		On Error GoTo 0
		FileClose(LINE_INT)
		CHANGE_MADE = 0
	End Sub

    Private Sub CMD_HELP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub

	Private Sub CMD_CLOSE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_CLOSE.Click
		' Yes saves first, and the close is abandoned if the save did not complete or APP_CANCEL is True. No
		' drops the changes, and Cancel keeps the form open.
		If CHANGE_MADE Then
			Select Case MsgBox("Save Changes To The Table Values.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Yes
					Call CMD_SAVE_Click(sender, New System.EventArgs())
					If APP_CANCEL = True Or CHANGE_MADE Then Exit Sub
					CHANGE_MADE = 0
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.No
					CHANGE_MADE = 0
			End Select
		End If
		'
		Call Close_Graph()
		' CANCEL_OK 0 makes FormClosed write the settings file.
		CANCEL_OK = 0
		Me.Close()
	End Sub

	Private Sub CMD_OPEN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_OPEN.Click
		' ignored is cleared because it describes the table being replaced.
		ignored = 0
		If CHANGE_MADE Then
			Select Case MsgBox("Save Changes To The Table Values.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Yes
					Call CMD_SAVE_Click(CMD_SAVE, New System.EventArgs())
					If CHANGE_MADE Then Exit Sub
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If
		'
		Call Get_File(1)
	End Sub

	''' <summary>
	''' Non-positive cells are zeroed first, then the limits are checked against the rows; declining
	''' a warning stops the save. File_IO with type 2 lets the user pick or confirm CUR_FILENAME.
	''' The ignored argument is not passed, so the form field stays 0 after a save.
	''' </summary>
	Private Sub CMD_SAVE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_SAVE.Click
		Dim P1_MIN, P1_MAX, P2_MIN, P2_MAX As Single
		Dim FILE_TYPE As Short
		'
		Ck_Tbl_Chars()
		'
		ignored = 0
		If Check_p_Min_And_Max(P1_MIN, P1_MAX, P2_MIN, P2_MAX) < 0 Then Exit Sub
		FILE_TYPE = 2
		If File_IO(FILE_TYPE, FILE_EXT, CUR_FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
			Save_Data_Tbl(CUR_FILENAME)
			If CHANGE_MADE = 0 Then Me.Text = FORM_TITLE & " - " & LCase(CUR_FILENAME) & "..."
		End If
	End Sub

	''' <summary>
	''' Runs the same checks as Save, but passes the form's ignored field so Print_Handler can
	''' report a warning the user continued past. APP_CANCEL after the printer dialog stops the
	''' print.
	''' </summary>
	Private Sub CMD_PRINT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_PRINT.Click
		Dim P1_MIN, P1_MAX, P2_MIN, P2_MAX As Single
		'
		Ck_Tbl_Chars()
		'
		ignored = 0
		If Check_p_Min_And_Max(P1_MIN, P1_MAX, P2_MIN, P2_MAX, ignored) < 0 Then Exit Sub
		Call SetPrint.ShowDialog()
		'
		If APP_CANCEL Then Exit Sub
		'
		Call Print_Calc(Me)
	End Sub

	Private Sub CMD_CANCEL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_CANCEL.Click
		' With CANCEL_OK at 1, FormClosed skips the settings save, and unsaved table changes are
		' dropped without a prompt.
		CANCEL_OK = 1
		Me.Close()
		Exit Sub
	End Sub

	Private Sub CMD_CLEAR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_CLEAR.Click
		Clear_All()
	End Sub

	''' <summary>
	''' Each row action commits any open cell edit first, so its text reaches the right row before
	''' rows shift.
	''' </summary>
	Private Sub IMG_ADD_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IMG_ADD.Click
		Hide_Edit(1)
		Add_Record(0)
	End Sub

	Private Sub IMG_DELETE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IMG_DELETE.Click
		Hide_Edit(1)
		Del_Record()
	End Sub

	Private Sub IMG_INSERT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IMG_INSERT.Click
		Hide_Edit(1)
		Add_Record(1)
	End Sub

	Private Sub IMG_MOVE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IMG_MOVE.Click
		Hide_Edit(1)
		Move_Record()
	End Sub

	''' <summary>
	''' One pressure unit covers all four limits and both pressure columns. The inlet-minimum line
	''' has this unit list beside it, so only the other three labels copy its text.
	''' </summary>
	Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
		UNITS_PIMAX.Text = UNIT_LST_PUS.Text
		UNITS_POMIN.Text = UNIT_LST_PUS.Text
		UNITS_POMAX.Text = UNIT_LST_PUS.Text
		GRD.Columns(0).HeaderText = ip_str & ", " & UNIT_LST_PUS.Text
		GRD.Columns(1).HeaderText = op_str & ", " & UNIT_LST_PUS.Text
		Call Clear_Form()
	End Sub

	''' <summary>
	''' Load fills this list before Make_Grid runs. Errors at that point, such as a missing third
	''' column, are ignored.
	''' </summary>
	Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
		On Error Resume Next
		GRD.Columns(2).HeaderText = q_str & ", " & UNIT_LST_QUS.Text
		On Error GoTo 0
		Call Clear_Form()
	End Sub

	''' <summary>
	''' Enter commits the edit and moves the editor to the next cell; Escape hides it without
	''' writing. KeyChar codes 13 and 27 compare equal to Keys.Enter and Keys.Escape. For those two
	''' keys, the CHANGE_MADE set first stays set after Hide_Edit_Table.
	''' </summary>
	Private Sub DAT_GRD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_GRD.KeyPress
		Dim FORM_OK As Short
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		'
		CHANGE_MADE = 1
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Enter
				FORM_OK = 1
				Hide_Edit(FORM_OK)
				Call Next_Cell(GRD, EDIT_ROW, EDIT_COL)
				eventArgs.Handled = True
			Case System.Windows.Forms.Keys.Escape
				FORM_OK = False
				Hide_Edit(FORM_OK)
		End Select
		Close_Graph()
	End Sub

	''' <summary>
	''' Commits any open edit, then opens the editor on the current cell, so a single click starts
	''' editing. The table is marked changed even when nothing is typed.
	''' </summary>
	Private Sub GRD_CLICK(ByRef SAVE_OK As Short)
		Dim CELL_VAL As String
		Dim GRD_ROW, GRD_COL As Integer
		Dim GRD_CELL As Object
		'
		If Not GRD.Visible Then Exit Sub
		Hide_Edit(1)
		If GRD.CurrentCell Is Nothing Then Exit Sub
		GRD_ROW = GRD.CurrentCell.RowIndex
		GRD_COL = GRD.CurrentCell.ColumnIndex
		GRD_CELL = GRD.Rows(GRD_ROW).Cells(GRD_COL)
		CELL_VAL = GRD_CELL.Value
		Call Place_Edit(GRD_CELL)
		CHANGE_MADE = 1
	End Sub

	Private Sub GRD_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD.CellClick
		Call GRD_CLICK(1)
	End Sub

	Private Sub Table_Reg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		DAT_NAME.Focus()
	End Sub

	''' <summary>
	''' Loads a table by name from PROP_PATH; Load uses it for TABLE_REG_FILE. Only the first line
	''' is read here, to pick the version reader. A missing file or an unknown version leaves the
	''' fields unchanged without a message. CUR_FILENAME is not set on this path.
	''' </summary>
	Public Sub Get_Table(ByRef TABLE_NAME As String)
		Dim DATAFILE As String
		Dim FILEVER As String
		Dim INT_FILE As Short
		'
		DATAFILE = PROP_PATH & TABLE_NAME & ".rtb"
		filename_show_graph = PROP_PATH & TABLE_NAME & ".wmf"
		If File_Ck(DATAFILE, 0) = False Then Exit Sub
		INT_FILE = FreeFile()
		FileOpen(INT_FILE, DATAFILE, OpenMode.Input)
		FILEVER = LineInput(INT_FILE)
		FileClose(INT_FILE)
		Select Case FILEVER
			Case "VER" & vbTab & "GC.5.0"
				Call Get_GC50_Tbl(DATAFILE)
			Case "VER" & vbTab & "GC.5.1"
				Call Get_GC51_Tbl(DATAFILE)
			Case "VER" & vbTab & "GC.5.2"
				Call Get_GC60_Tbl(DATAFILE)
			Case "VER" & vbTab & "GC.6.0"
				Call Get_GC60_Tbl(DATAFILE)
			Case Else
				Exit Sub
		End Select
		'
		Me.Text = FORM_TITLE & " - " & LCase(DATAFILE) & "..."
	End Sub

	''' <summary>
	''' Enter opens the editor on the current cell. Escape sets APP_CANCEL, which is how a pending
	''' Move_Record is abandoned.
	''' </summary>
	Private Sub GRD_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles GRD.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		With GRD
			Select Case KeyAscii
				Case System.Windows.Forms.Keys.Enter
					Call Place_Edit(.CurrentCell)
					e.Handled = True
				Case System.Windows.Forms.Keys.Escape
					APP_CANCEL = 1
			End Select
		End With
	End Sub

	''' <summary>
	''' Enter is marked handled at key-down, while KeyPress opens the editor.
	''' </summary>
	Private Sub GRD_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GRD.KeyDown
		Select Case e.KeyCode
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Enter
				e.Handled = True
			Case System.Windows.Forms.Keys.Escape
		End Select
	End Sub

	''' <summary>
	''' Moves editing to the next cell, left to right then down. From the last column it goes to
	''' column 0 of the next row. If that was the last row, a copy of it is added first, so the
	''' final cell of a 3-row table creates a fourth row and edits it. The indexer takes column,
	''' then row. Any exception simply ends the call.
	''' </summary>
	Public Sub Next_Cell(ByVal GRD As DataGridView, ByVal ROW As Short, ByVal COL As Short)
		'
		Dim NEXT_ROW_EDIT, GRID_COL_MAX As Short
		Dim TMP_STR As String
		Dim TMP_OBJ As DataGridViewCell
		'
		With GRD
			Try
				If .CurrentCell.ColumnIndex = .ColumnCount - 1 Then
					If ROW = GRD.RowCount - 1 Then
						Add_Record(0)
					End If
					NEXT_ROW_EDIT = 0
					TMP_OBJ = GRD(NEXT_ROW_EDIT, ROW + 1)
				Else
					TMP_OBJ = GRD(COL + 1, ROW)
				End If
				.CurrentCell = TMP_OBJ
				Call Place_Edit(TMP_OBJ)
			Catch ex As Exception
				Exit Sub
			End Try
		End With
	End Sub

	''' <summary>
	''' Tab commits the edit before focus leaves the editor.
	''' </summary>
	Private Sub DAT_GRD_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles DAT_GRD.PreviewKeyDown
		Select Case e.KeyCode
			Case Keys.Tab
				Call Hide_Edit(1)
		End Select
	End Sub

	Private Sub UNIT_LST_PBUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UNIT_LST_PBUS.SelectedIndexChanged, UNIT_LST_PAUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_DROOP_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UNIT_LST_DROOP.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_TBUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UNIT_LST_TBUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	''' <summary>
	''' The limit fields mark the table changed but, unlike the other boxes, leave an open graph in
	''' place.
	''' </summary>
	Private Sub DAT_MAX_And_MIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_POUT_MIN.KeyPress, DAT_POUT_MAX.KeyPress, DAT_PIN_MIN.KeyPress, DAT_PIN_MAX.KeyPress
		CHANGE_MADE = 1
		Form_Key_Press_Clear(Me, e, True)
	End Sub

	''' <summary>
	''' Checks the four entered limits against the rows and returns 0 when they are accepted. The
	''' names are swapped: ROW_P1_MIN starts at 0.000001 and rises to the largest inlet value, while
	''' ROW_P1_MAX starts at 1000000 and falls to the smallest. Rows of 50, 100 and 150 give a
	''' smallest of 50 and a largest of 150, so only an entered minimum of exactly 50 and maximum of
	''' exactly 150 pass.
	''' </summary>
	Function Check_p_Min_And_Max(ByRef p1_min As Single, ByRef p1_max As Single, ByRef p2_min As Single, ByRef p2_max As Single, Optional ByRef ignored As Short = 0) As Short
		Dim I As Short
		Dim ROW_P1, ROW_P2 As Single
		Dim ROW_P1_MIN, ROW_P1_MAX As Single
		Dim ROW_P2_MIN, ROW_P2_MAX As Single
		Dim MSG As Short
		Dim INP_P1_MIN, INP_P1_MAX As Single
		Dim INP_P2_MIN, INP_P2_MAX As Single
		'
		MSG = 0
		ROW_P1_MIN = 0.000001F
		ROW_P1_MAX = 1000000
		ROW_P2_MIN = 0.000001F
		ROW_P2_MAX = 1000000
		' CVal turns the typed limits into numbers. The comparisons below use exact Single
		' equality, so 150 and 150.0001 differ.
		INP_P1_MIN = CVal(DAT_PIN_MIN.Text)
		INP_P1_MAX = CVal(DAT_PIN_MAX.Text)
		INP_P2_MIN = CVal(DAT_POUT_MIN.Text)
		INP_P2_MAX = CVal(DAT_POUT_MAX.Text)
		With GRD
			For I = 0 To .RowCount - 1
				ROW_P1 = CVal(.Rows(I).Cells(0).Value)
				If ROW_P1 > ROW_P1_MIN Then ROW_P1_MIN = ROW_P1
				If ROW_P1 < ROW_P1_MAX Then ROW_P1_MAX = ROW_P1
				ROW_P2 = CVal(.Rows(I).Cells(1).Value)
				If ROW_P2 > ROW_P2_MIN Then ROW_P2_MIN = ROW_P2
				If ROW_P2 < ROW_P2_MAX Then ROW_P2_MAX = ROW_P2
			Next
		End With
		'
		If ROW_P1_MAX <> INP_P1_MIN Then
			If MsgBox("Invalid Minimum Inlet Pressure Entered - Continue...", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "LantaNia Warning...") = MsgBoxResult.No Then
				MSG = -1
				DAT_PIN_MIN.Focus()
				GoTo CHECK_EXIT
			Else
				' The ignored parameter hides the form field, so only callers that pass the field
				' in, as Print does, see this value.
				ignored = 1
			End If
		End If
		' The largest inlet value must equal the entered maximum; the two outlet checks below
		' follow the same pattern, returning -3 and -4.
		If ROW_P1_MIN <> INP_P1_MAX Then
			If MsgBox("Invalid Maximum Inlet Pressure Entered - Continue...", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "LantaNia Warning...") = MsgBoxResult.No Then
				MSG = -2
				DAT_PIN_MAX.Focus()
				GoTo CHECK_EXIT
			Else
				ignored = 1
			End If
		End If
		If ROW_P2_MAX <> INP_P2_MIN Then
			If MsgBox("Invalid Minimum Outlet Pressure Entered - Continue...", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "LantaNia Warning...") = MsgBoxResult.No Then
				MSG = -3
				DAT_POUT_MIN.Focus()
				GoTo CHECK_EXIT
			Else
				ignored = 1
			End If
		End If
		If ROW_P2_MIN <> INP_P2_MAX Then
			If MsgBox("Invalid Maximum Outlet Pressure Entered - Continue...", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "LantaNia Warning...") = MsgBoxResult.No Then
				MSG = -4
				DAT_POUT_MAX.Focus()
				GoTo CHECK_EXIT
			Else
				ignored = 1
			End If
		End If
		' A sentinel still at its start value means no row moved it, as with an empty grid, and it
		' is reported as 0.
		If ROW_P1_MIN = 0.000001F Then ROW_P1_MIN = 0
		If ROW_P1_MAX = 1000000 Then ROW_P1_MAX = 0
		If ROW_P2_MIN = 0.000001F Then ROW_P2_MIN = 0
		If ROW_P2_MAX = 1000000 Then ROW_P2_MAX = 0
		'
		p1_min = ROW_P1_MAX
		p1_max = ROW_P1_MIN
		p2_min = ROW_P2_MAX
		p2_max = ROW_P2_MIN
CHECK_EXIT: 
		Return MSG
	End Function

	''' <summary>
	''' Copies the header line and every row as tab-separated text with LINEFEED line ends. The
	''' inner loop writes columns 0 to ColumnCount-2, each followed by a tab. When the loop ends, J
	''' equals ColumnCount-1, so the lines after it write the last column with a line end instead of
	''' a tab.
	''' </summary>
	Public Sub Save_To_Clipboard()
		Dim I, J As Short
		Dim PRINT_STR As String = ""
		'
		My.Computer.Clipboard.Clear()
		Call Set_App_Wait(True)
		With GRD
			PRINT_STR = .Columns(0).HeaderText
			PRINT_STR = PRINT_STR & vbTab & .Columns(1).HeaderText
			PRINT_STR = PRINT_STR & vbTab & .Columns(2).HeaderText & LINEFEED
			For I = 0 To .RowCount - 1
				For J = 0 To .ColumnCount - 2
					If .Columns(J).Visible Then
						PRINT_STR = PRINT_STR & .Rows(I).Cells(J).Value & vbTab
					End If
				Next
				If .Columns(J).Visible Then
					PRINT_STR = PRINT_STR & .Rows(I).Cells(J).Value & LINEFEED
				Else
					PRINT_STR = PRINT_STR & LINEFEED
				End If
			Next
		End With
		'
		My.Computer.Clipboard.SetText(PRINT_STR)
		'
		Call Set_App_Wait(0)
		'
		MsgBox("The Regulator Capacity Table Contents Have Been Copied To The Clipboard.", MsgBoxStyle.Information, "LantaNia Message...")
	End Sub

	''' <summary>
	''' Applies a settings file according to its version tag: the current tag goes to Get_GC60_Ini
	''' and GC50_TRG to Get_GC50_Ini. Returns 1 when read, 0 for "CANCEL" and -1 for an unknown tag.
	''' The six unit lists are set in every case, so on cancel or an unknown tag they receive the
	''' empty strings set above.
	''' </summary>
	Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
		'
		Dim SUB_OBJ_CH4, SUB_OBJ_PB, SUB_OBJ_TB As String
		Dim SUB_OBJ_PUS, SUB_OBJ_DROOPUS, SUB_OBJ_QUS As String
		Dim ROUTER_RESULT As Short
		'
		SUB_OBJ_CH4 = ""
		SUB_OBJ_PB = ""
		SUB_OBJ_TB = ""
		SUB_OBJ_PUS = ""
		SUB_OBJ_DROOPUS = ""
		SUB_OBJ_QUS = ""
		ROUTER_RESULT = 0
		Select Case ver_str
            Case VER_NO
                Call Get_GC60_Ini(filename, SUB_OBJ_CH4, SUB_OBJ_PB, SUB_OBJ_TB, SUB_OBJ_PUS, SUB_OBJ_DROOPUS, SUB_OBJ_QUS)
			Case "GC50_TRG"
				Call Get_GC50_Ini(filename, SUB_OBJ_CH4, SUB_OBJ_PB, SUB_OBJ_TB, SUB_OBJ_PUS, SUB_OBJ_DROOPUS, SUB_OBJ_QUS)
			Case "CANCEL"
				GoTo FILE_ROUTER_EXIT
			Case Else
				ROUTER_RESULT = -1
				GoTo FILE_ROUTER_EXIT
		End Select
		ROUTER_RESULT = 1
FILE_ROUTER_EXIT: 
		'
		Call Set_List(UNIT_LST_PAUS, SUB_OBJ_CH4)
		Call Set_List(UNIT_LST_PBUS, SUB_OBJ_PB)
		Call Set_List(UNIT_LST_TBUS, SUB_OBJ_TB)
		Call Set_List(UNIT_LST_PUS, SUB_OBJ_PUS)
		Call Set_List(UNIT_LST_DROOP, SUB_OBJ_DROOPUS)
		Call Set_List(UNIT_LST_QUS, SUB_OBJ_QUS)
		Return (ROUTER_RESULT)
	End Function

	''' <summary>
	''' Graphs capacity against inlet pressure, with one series per outlet pressure. Rows are walked
	''' in grid order, and a new series starts whenever the outlet value differs from the row
	''' before, so rows sharing an outlet pressure must be next to each other. It needs more than
	''' one row and passing limit checks, and the X range comes from the inlet limits found there.
	''' </summary>
	Private Sub MENU_CALC_GRAPH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MENU_CALC_GRAPH.Click
		Dim I, J As Integer
		Dim Y2_0, Y2_1 As Double
		Dim P_GRPH(,), P1_GRPH(), Q_GRPH(,) As Double
		Dim P1_MIN, P1_MAX, P2_MIN, P2_MAX As Single
		Dim GRAPH_X_STR, GRAPH_Y1_STR, GRAPH_Y2_STR, P_FRMT_STR, Q_FRMT_STR As String
        Dim P1_FRMT_STR As String
		Dim S, MAX_SERIES As Integer
		Dim CUR_POINT, Y2_MAX, Y2_MIN As Double
		Dim S_MKR() As Integer
		Dim S_PNT(,) As Integer
		Dim DONE As Boolean
		Dim GRAPH_FORM As ShowGraph
		GRAPH_X_STR = ip_str & ", " & UNIT_LST_PUS.Text
		GRAPH_Y1_STR = q_str & ", " & UNIT_LST_QUS.Text
		GRAPH_Y2_STR = op_str & LINEFEED & "[" & UNIT_LST_PUS.Text & "]"
		P_FRMT_STR = DEC(10).FORMAT_STR
		Q_FRMT_STR = DEC(6).FORMAT_STR
		P1_FRMT_STR = DEC(10).FORMAT_STR
		J = 0
		S = 0
		CUR_POINT = -1.0E+07
		Y2_MIN = 10000000.0#
		Y2_MAX = -1.0E+07
		'
		Call Ck_Tbl_Chars()
		If GRD.Rows.Count > 1 Then
			If Check_p_Min_And_Max(P1_MIN, P1_MAX, P2_MIN, P2_MAX) < 0 Then Exit Sub
		Else
			GoTo ERROR_POINT
		End If
		' Limits that are all zero mean there are no usable pressures, which also ends in the
		' error message.
		If P1_MIN = P1_MAX And P1_MIN = 0 Then
			GoTo ERROR_POINT
		Else
			If P1_MIN = 0 And P1_MAX = 0 And P2_MIN = 0 And P2_MAX = 0 Then GoTo ERROR_POINT
			With GRD
				' Each dimension is sized by the row count, since neither the number of series nor
				' the points in one series can exceed it. Series are numbered from 1, so index 0
				' stays unused.
				MAX_SERIES = .Rows.Count
				Try
					ReDim P1_GRPH(MAX_SERIES)
					ReDim S_MKR(MAX_SERIES)
					ReDim P_GRPH(MAX_SERIES, MAX_SERIES)
					ReDim Q_GRPH(MAX_SERIES, MAX_SERIES)
					ReDim S_PNT(MAX_SERIES, MAX_SERIES)
				Catch ex As Exception
					GoTo ERROR_POINT
				End Try
				CUR_POINT = -1.0#
				S = 0
				Y2_0 = 0.0#
				For I = 0 To .RowCount - 1
					DONE = True
					Y2_0 = CDbl(.Rows(I).Cells(1).Value)
					' Example rows (100,20,500), (150,20,700), (100,30,400): the first two form
					' series 1 for outlet 20 with two points, and the third starts series 2 for
					' outlet 30. That gives S = 2, S_MKR(1) = 2 and S_MKR(2) = 1.
					If Y2_0 <> CUR_POINT Then
						S = S + 1
						' P1_GRPH holds the outlet pressure that labels each series.
						P1_GRPH(S) = Y2_0
						CUR_POINT = Y2_0
						J = 0
					End If
					' S_PNT records the 1-based grid row of each point.
					S_PNT(S, J) = I + 1
					P_GRPH(S, J) = CDbl(.Rows(I).Cells(0).Value)
					Y2_1 = CDbl(.Rows(I).Cells(2).Value)
					Q_GRPH(S, J) = Y2_1
					' Y2_MIN and Y2_MAX track the capacity range for the Y axis.
					If Y2_1 < Y2_MIN Then Y2_MIN = Y2_1
					If Y2_1 > Y2_MAX Then Y2_MAX = Y2_1
					J = J + 1
					S_MKR(S) = J
				Next
			End With
			GRAPH_FORM = New ShowGraph()
			If DAT_NAME.Text <> "" Then
				GRAPH_FORM.Text = "Graph Of Capacity Table For: " & DAT_NAME.Text
			Else
				GRAPH_FORM.Text = "Graph Of Capacity Table Values"
			End If
			' A nonzero return from Create_Graph_XY_Series counts as failure and shows the same
			' error message as the earlier checks.
			If GRAPH_FORM.Create_Graph_XY_Series("Regulator Capacity Table Values", GRAPH_X_STR, 0, P1_MIN, P1_MAX, P_FRMT_STR, GRAPH_Y1_STR, 2, Y2_MIN, Y2_MAX, Q_FRMT_STR, GRAPH_Y2_STR, 1, P1_FRMT_STR, S, P_GRPH, Q_GRPH, P1_GRPH, S_MKR, S_PNT) <> 0 Then GoTo ERROR_POINT
			GRAPH_FORM.Show()
			Exit Sub
		End If
ERROR_POINT: 
		MsgBox("Error Creating Graph Of Values.", MsgBoxStyle.Critical, "LantaNia Error...")
		Exit Sub
	End Sub

	''' <summary>
	''' Copying needs more than one row and passing limit checks, the same rule that enables the
	''' menu item.
	''' </summary>
	Private Sub MENU_CLIPBOARD_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MENU_CLIPBOARD.Click
		Dim P1_MIN, P1_MAX, P2_MIN, P2_MAX As Single
		'
		If GRD.Rows.Count > 1 Then
			If Check_p_Min_And_Max(P1_MIN, P1_MAX, P2_MIN, P2_MAX) < 0 Then Exit Sub
		Else
			Exit Sub
		End If
		Call Save_To_Clipboard()
	End Sub

	Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
		' Both menu actions need at least two rows, matching the checks in their handlers.
		If GRD.Rows.Count > 1 Then
			MENU_CALC_GRAPH.Enabled = True
			MENU_CLIPBOARD.Enabled = True
		Else
			MENU_CALC_GRAPH.Enabled = False
			MENU_CLIPBOARD.Enabled = False
		End If
		Call Show_Context_Menu(CON_MEN, sender)
	End Sub

	''' <summary>
	''' Replaces any non-positive pressure or capacity with 0, so -5 becomes 0, and returns False if
	''' anything was replaced. The callers shown ignore the result.
	''' </summary>
	Private Function Ck_Tbl_Chars() As Boolean
		Dim I As Short
		Dim Q_VAL, P_IN_VAL, P_OUT_VAL As Double
		Dim TBL_ROWS, BAD_CHAR As Short
		'
		Ck_Tbl_Chars = True
		TBL_ROWS = GRD.Rows.Count - 1
		For I = 0 To TBL_ROWS
			P_IN_VAL = CVal(GRD.Rows(I).Cells(0).Value)
			P_OUT_VAL = CVal(GRD.Rows(I).Cells(1).Value)
			Q_VAL = CVal(GRD.Rows(I).Cells(2).Value)
			'
			If P_IN_VAL <= 0 Then
				GRD.Rows(I).Cells(0).Value = 0
				Ck_Tbl_Chars = False
			End If
			If P_OUT_VAL <= 0 Then
				GRD.Rows(I).Cells(1).Value = 0
				Ck_Tbl_Chars = False
			End If
			If Q_VAL <= 0 Then
				GRD.Rows(I).Cells(2).Value = 0
				Ck_Tbl_Chars = False
			End If
		Next
	End Function

	''' <summary>
	''' Closes the graph window held by form_calc_table. Any exception, such as there being no
	''' graph, is swallowed, so it can be called at any time.
	''' </summary>
	Private Sub Close_Graph()
		'
		Try
			form_calc_table.Graph_Form.Close()
		Catch ex As Exception

		End Try
	End Sub
End Class
