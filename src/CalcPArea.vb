#Region "Imports Statements"
Imports System.Drawing.Printing

#End Region

''' <summary>
''' One of three values (outside diameter, wall thickness, flow area) is always the calculated item,
''' chosen by clicking its red label. The other two are inputs. Any edit marks the result stale
''' through Clear_Form, and Calculate clears that mark again.
''' </summary>
Friend Class CalcPArea
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Calculated item taken from the clicked label's Tag: 0 is outside diameter, 1 is wall
	''' thickness, 2 is flow area. It is saved to files, read back by the file readers, and picks
	''' the branch in Calculate and in printing.
	''' </summary>
	Private CALC_ITEM As Short
	Private FILENAME As String
	''' <summary>
	''' True until the first Paint, so shared data from other screens is applied only once.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	''' <summary>
	''' Set to 1 only by the Calculate button. Once set, pressing Enter in an input recalculates
	''' through CK_Calc. Load, Open, Clear and the file readers reset it.
	''' </summary>
	Private CALC_OK As Short
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	''' <summary>
	''' Nonzero only after Calculate succeeds. Clear_Form resets it whenever an input changes, and
	''' printing uses it to choose between the result note and "Calculation Not Completed".
	''' </summary>
	Private CALC_DONE As Short
	''' <summary>
	''' When set, FormClosed skips writing the ini file and Deactivate skips publishing shared data.
	''' Close resets it so that its state is kept.
	''' </summary>
	Private CANCEL_OK As Short
	Private FRM_INI_PATH As String
	''' <summary>
	''' While set, Clear_Form only marks CHANGED, so filling the lists and initializing cannot reset
	''' the button text.
	''' </summary>
	Private FORM_LOADING As Short
	''' <summary>
	''' Set by every Clear_Form call and reset at the end of the first Paint, after opening and after
	''' saving. Close asks about saving only when this is nonzero and a file name is set.
	''' </summary>
	Private CHANGED As Short
	Private SAVE_FAILED As Boolean
	''' <summary>
	''' Picks Print_Handler's pipe-data layout and reference: 0 cites the Plastics Pipe Institute
	''' handbook, 1 and 2 the derived method. Nothing in this form sets it, so it stays 0.
	''' </summary>
	Private UNIT_TYPE As Short
	''' <summary>
	''' Written as the first line of every saved file. File_Router matches it to choose Get_GC60.
	''' </summary>
	Private Const VER_NO As String = "GC60_PAREA" 'Form File Version Number
	''' <summary>
	''' Used for form placement and as this screen's index in APPFORM and the shared-form checks.
	''' </summary>
	Private Const FORMNO As Short = 87
	Private Const FORM_TITLE As String = "Pipe Flow Area"
	Private Const FILE_EXT As String = "pfa"

	''' <summary>
	''' Each label click passes its own input box, so Calc_Click can highlight the pair together.
	''' </summary>
	Private Sub CALC_LBL_OD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_OD.Click
		Calc_Click(CALC_LBL_OD, DAT_LST_OD)
	End Sub

	Private Sub CALC_LBL_AREA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_AREA.Click
		Calc_Click(CALC_LBL_AREA, DAT_AREA)
	End Sub

	Private Sub CALC_LBL_THICK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_THICK.Click
		Calc_Click(CALC_LBL_THICK, DAT_THICK)
	End Sub

	''' <summary>
	''' Clear_Form runs first, so a calculation that fails validation leaves CALC_DONE false and the
	''' button showing asterisks. Setting CALC_OK lets later Enter presses recalculate
	''' automatically.
	''' </summary>
	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		Clear_Form()
		CALC_OK = 1
		Call Calculate()
	End Sub

	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		CANCEL_OK = 1
		Me.Close()
	End Sub

	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Call Clear_All()
	End Sub

	''' <summary>
	''' The prompt appears only for a named file with changes. Cancel aborts the close, Yes saves to
	''' that file, and No closes without saving it. In every case the ini state is still written on
	''' close.
	''' </summary>
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		If FILENAME <> "" And CHANGED <> 0 Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", CType(vbQuestion + vbYesNoCancel, MsgBoxStyle), "LantaNia Message...")
				'Msgbox: Save Changes To Calculation File Before Closing.
				Case MsgBoxResult.Cancel : Exit Sub
				Case MsgBoxResult.Yes
					Call Save_Data(FILENAME)
					If SAVE_FAILED Then
						MsgBox("Unable To Save Calculation File.", CType(vbExclamation + vbOKOnly, MsgBoxStyle), "LantaNia Warning...")
						Exit Sub
					End If
			End Select
		End If
		CANCEL_OK = False
		Me.Close()
	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub

	Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click
		' Get_Pipe_Idx returns -1 when the typed code is not a listed pipe, and then no device
		' data can be shown.
		Dim pipeidx As Short = Get_Pipe_Idx((DAT_LST_OD.Text))
		If pipeidx <> -1 Then
			Call Show_Device(0, 0, pipeidx, "", "", "", "", "")
		Else
			MsgBox("No Data Available For This Size/Type Code.", CType(vbExclamation + vbOKOnly, MsgBoxStyle), "LantaNia Warning...") 'Msgbox: No Data Available For This Size/Type Code."
		End If
	End Sub

	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' After a successful load, CALC_OK is cleared so Enter does not recalculate until
		' Calculate is pressed. Clear_Form marks the loaded result as stale.
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = False
			Call Clear_Form()
			CHANGED = False
			Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
		End If
	End Sub

	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' The SetPrint dialog sets APP_CANCEL when the user backs out. Otherwise Print_Calc goes
        ' on, and Print_Handler lays out the page.
        SetPrint.ShowDialog()
		If APP_CANCEL Then Exit Sub
		Call Print_Calc(Me)
	End Sub

	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' File_IO returns "CANCEL" when the user aborts, and then nothing is written and the title
		' is unchanged.
		Dim FILE As String = File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1)
		If FILE <> "CANCEL" Then
			Call Save_Data(FILENAME)
			If SAVE_FAILED Then
				MsgBox("Unable To Save Calculation File.", CType(vbExclamation + vbOKOnly, MsgBoxStyle), "LantaNia Warning...")
			Else
				CHANGED = False
				Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
			End If
		End If
	End Sub

	Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
		' The current code is handed to the selection screen through PIPE_SELECT_LAST_CODE, and
		' the chosen code is read back from it only if the user did not cancel.
		PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
        SelectPipe.ShowDialog()
		If APP_CANCEL = 0 Then Call Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)
	End Sub

	''' <summary>
	''' An index equal to the calculated item, or above 99, leaves the result valid. Any other input
	''' index marks it stale.
	''' </summary>
	Private Sub DAT_Change(ByRef Index As Short)

		'Set Change Flags...
		Select Case Index
			Case CALC_ITEM 'Do Nothing...
			Case Is > 99 'Ignore Controls Without Indexes...
			Case Else 'Change...
				Call Clear_Form()
		End Select

	End Sub

	''' <summary>
	''' When the code is a listed pipe, its catalog thickness is divided by the DUS factor so it
	''' shows in the chosen units, and the thickness box is flagged. Otherwise the flag is removed.
	''' </summary>
	Private Sub DAT_LST_OD_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

		Dim dum_pipeod As Single
		Dim pipethick As Single
		Dim pipeid As Single
		Dim dum_piperough As Single
		Dim dum_pipeeff As Single
		Dim dum_pipesmys As Single
		'
		If Find_D((DAT_LST_OD.Text), dum_pipeod, pipethick, pipeid, dum_piperough, dum_pipeeff, dum_pipesmys) Then
			DAT_THICK.Text = Format(pipethick / Calc_Fact("DUS", (UNIT_LST_DUS.Text), 0), DEC(1).FORMAT_STR)
			Call Set_Calc(DAT_THICK, 1, 0, TT)
		Else
			Call Set_Calc(DAT_THICK, 0, 0, TT)
		End If
		'
		Call Clear_Form()
		'
	End Sub

	''' <summary>
	''' Typing a custom code unflags the thickness box, since it may no longer match a listed pipe.
	''' Enter (key code 13) triggers CK_Calc.
	''' </summary>
	Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
		Call Set_Calc(DAT_THICK, 0, 0, TT)
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_AREA_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_AREA.Enter
		Form_Got_Focus((DAT_AREA))
	End Sub

	Private Sub DAT_AREA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_AREA.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub

	Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
		Form_Got_Focus((DAT_THICK))
	End Sub

	Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub

	''' <summary>
	''' Skipped when cancelling or when sharing (PREF(2)) is off. Otherwise the pipe code, thickness
	''' text and diameter units are published in SHARED_PIPE_DATA, with this form registered as
	''' SHARED_FORM, for other calculation screens to pick up.
	''' </summary>
	Private Sub CalcPArea_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		If CANCEL_OK Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = False Then Exit Sub
		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me
		Call Clear_Share(APPFORM(FORMNO).STYLE)
		With SHARED_PIPE_DATA
			.CODE = DAT_LST_OD.Text
			.THICK = DAT_THICK.Text
			.DUS = UNIT_LST_DUS.Text
		End With
	End Sub

	''' <summary>
	''' FORM_LOADING is raised before the lists are filled and the form is initialized, so events
	''' fired during loading cannot reset the calculate state. The area output format DEC(44) is
	''' fixed to three decimals here.
	''' </summary>
	Private Sub CalcPArea_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CALC_OK = False
		FORM_LOADING = 1
		CALC_DONE = False
		CMD_CALC.Text = "*** Ca&lculate ***"
		'
		'Get Form Placement...
		Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
		'
		Call Enable_Help_CMD(Me.Name, CMD_HELP)
		APPFORM(FORMNO).STYLE = 1
		'
		'Load List Boxes...
		Call Make_List_Prop(DAT_LST_OD, "PIPE", -1)
		Call Make_List_Units(UNIT_LST_DUS, "DUS", -1)
		Call Make_List_Units(UNIT_LST_AUS, "AUS", -1)
		'
		DEC(44).FORMAT_STR = Set_Dec(3)
		'
		'Initialize...
		Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)
		'
		FIRST_PAINT = True
		FORM_LOADING = False
		'
	End Sub

	''' <summary>
	''' On the first paint only, shared data may be applied. Ck_Shared_Form returning 0 does
	''' nothing, 2 hands the form to Set_Shared_Form, and any other value copies SHARED_PIPE_DATA
	''' into the inputs.
	''' </summary>
	Private Sub CalcPArea_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		'
		Dim dum_pipeod As Single
		Dim pipethick As Single
		Dim pipeid As Single
		Dim dum_piperough As Single
		'
		If FIRST_PAINT Then
			If PREF(PREF_IDX_SHARE_DATA) Then 'Check For Shared Variables...
				Select Case Ck_Shared_Form(FORMNO)
					Case SHARE_FORMNO.NONE 'Do Nothing...
					Case SHARE_FORMNO.SAME : Call Set_Shared_Form(Me)
					Case Else
						With SHARED_PIPE_DATA
							If MakeStr(.CODE) <> "" Then 'Set Pipe Data...
								' An unlisted code keeps the shared thickness text. A listed code
								' takes its thickness from Find_D instead.
								If Get_Pipe_Idx(.CODE) < 0 Then
									DAT_LST_OD.Text = .CODE
									If .THICK <> "" Then DAT_THICK.Text = .THICK
								Else
									DAT_LST_OD.Text = .CODE
									Call Find_D(.CODE, dum_pipeod, pipethick, pipeid, dum_piperough, 0, 0)
									DAT_THICK.Text = Format(pipethick / Calc_Fact("DUS", .DUS, 0), DEC(1).FORMAT_STR)
								End If
								'
								Call Set_List(UNIT_LST_DUS, .DUS)
								' The unit handler is called directly, so the thickness unit
								' label, wall box and stale state are refreshed exactly as after a
								' user selection.
								Call UNIT_LST_DUS_SelectedIndexChanged(UNIT_LST_DUS, New System.EventArgs())
								'
							End If
						End With
				End Select
			End If
			'
			FIRST_PAINT = False
			CHANGED = False
		End If
		'
	End Sub

	''' <summary>
	''' Unless Cancel was used, the current inputs and notes go to this form's ini file under
	''' FRM_INI_PATH using the Save_Data format. Form placement is always saved.
	''' </summary>
	Private Sub CalcPArea_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		'
		If Not CANCEL_OK Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		'
		Call Save_Form(Me, FORMNO, 0, 1)
		'
	End Sub

	''' <summary>
	''' All three labels and inputs are first unmarked, then only the chosen pair is marked. This
	''' keeps exactly one calculated item. For example, clicking "Wall Thickness:" (Tag "1") sets
	''' CALC_ITEM to 1.
	''' </summary>
	Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)
		'
		Call Set_Font_Underline(CALC_LBL_OD, 0)
		Call Set_Font_Underline(CALC_LBL_THICK, 0)
		Call Set_Font_Underline(CALC_LBL_AREA, 0)
		'
		Call Set_Calc_Tip_(CALC_LBL_OD, 0, TT)
		Call Set_Calc_Tip_(CALC_LBL_THICK, 0, TT)
		Call Set_Calc_Tip_(CALC_LBL_AREA, 0, TT)
		'
		Call Set_Calc(DAT_LST_OD, 0, 0, TT)
		Call Set_Calc(DAT_THICK, 0, 0, TT)
		Call Set_Calc(DAT_AREA, 0, 0, TT)
		'
		CALC_ITEM = LBL.Tag
		'
		Call Set_Font_Underline(CType(LBL, Label), 1)
		Call Set_Calc_Tip_(LBL, 1, TT)
		Call Set_Calc(DAT, 1, 0, TT)
		'
		If CALC_ITEM Then
			CMD_SEL_PIPE.Enabled = True
			CMD_INFO.Enabled = True
		Else
			CMD_SEL_PIPE.Enabled = False
			CMD_INFO.Enabled = False
		End If
		'
		Call Set_Wall_T()
		Call Clear_Form()
		'
	End Sub

	''' <summary>
	''' The field order here is the file format and must match Get_GC60: version, program version,
	''' thickness, area, code, diameter units, area units, calculated item, title, project,
	''' prepared, reviewed, notes. WriteLine fields are read back with Input, and PrintLine lines
	''' with LineInput. Write errors are recorded in SAVE_FAILED.
	''' </summary>
	Public Sub Save_Data(ByRef FILE As String)
		Dim FNO As Short
		'
		On Error Resume Next
		'
		SAVE_FAILED = False
		FNO = FreeFile()
		FileOpen(FNO, FILE, OpenMode.Output)
		PrintLine(FNO, VER_NO)
		PrintLine(FNO, PRGM_VER)
		WriteLine(FNO, CVal(DAT_THICK.Text))
		WriteLine(FNO, CVal(DAT_AREA.Text))
		WriteLine(FNO, MakeStr(DAT_LST_OD.Text))
		WriteLine(FNO, UNIT_LST_DUS.Text)
		WriteLine(FNO, UNIT_LST_AUS.Text)
		PrintLine(FNO, CALC_ITEM)
		PrintLine(FNO, LOCAL_TITLE)
		PrintLine(FNO, LOCAL_PROJECT)
		PrintLine(FNO, LOCAL_PREPARED)
		PrintLine(FNO, LOCAL_REVIEWED)
		PrintLine(FNO, LOCAL_NOTES)
		FileClose(FNO)
		If Err.Number <> 0 Then SAVE_FAILED = True
		'
		On Error GoTo 0
		'
	End Sub

	''' <summary>
	''' CHANGED is set even while loading. The stale state (asterisk button, CALC_DONE false) is
	''' applied only after loading ends.
	''' </summary>
	Public Sub Clear_Form()
		'
		CHANGED = 1
		If FORM_LOADING Then Exit Sub
		CALC_DONE = False
		CMD_CALC.Text = "*** Ca&lculate ***"
		'
	End Sub

	''' <summary>
	''' Reads the older format, which has two counts after the header. The second count read
	''' (tmpidx1) skips tmpidx1+1 entries, and the first (tmpidx2) skips entries numbered 100 to
	''' tmpidx2. For example, 101 and 2 skip 3 entries and then 2. The unit names are passed through
	''' Convert_Legacy_Units before being selected.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String)

		Dim FNO As Short
		Dim idx As Short
		Dim ghost As String
		Dim tmpdat As Single
		Dim tmpidx1, tmpidx2 As Short
		Dim dum_tmp As String
		'
		ghost = ""
		dum_tmp = ""
		'
		'Read File Data...
		On Error Resume Next
		CALC_OK = False
		FNO = FreeFile()
		FileOpen(FNO, DATAFILE, OpenMode.Input)
		Input(FNO, ghost)
		ghost = LineInput(FNO)
		Input(FNO, tmpidx2)
		Input(FNO, tmpidx1)
		For idx = 0 To tmpidx1
			Input(FNO, dum_tmp)
		Next idx
		For idx = 100 To tmpidx2
			Input(FNO, dum_tmp)
		Next idx
		Input(FNO, tmpdat)
		DAT_THICK.Text = Format(tmpdat, "0.##########")
		Input(FNO, tmpdat)
		DAT_AREA.Text = Format(tmpdat, "0.##########")
		Input(FNO, ghost)
		DAT_LST_OD.Text = ghost
		Input(FNO, ghost)
		ghost = Convert_Legacy_Units(ghost)
		Call Set_List(UNIT_LST_DUS, ghost)
		Input(FNO, ghost)
		ghost = Convert_Legacy_Units(ghost)
		Call Set_List(UNIT_LST_AUS, ghost)
		' A stored item outside 0 to 2 leaves the calculated item highlighting unchanged.
		Input(FNO, CALC_ITEM)
		Select Case CALC_ITEM
			Case 0 : Call Calc_Click(CALC_LBL_OD, DAT_LST_OD)
			Case 1 : Call Calc_Click(CALC_LBL_THICK, DAT_THICK)
			Case 2 : Call Calc_Click(CALC_LBL_AREA, DAT_AREA)
		End Select
		LOCAL_TITLE = LineInput(FNO)
		LOCAL_PROJECT = LineInput(FNO)
		LOCAL_PREPARED = LineInput(FNO)
		LOCAL_REVIEWED = LineInput(FNO)
		LOCAL_NOTES = CalcNotes.Notes_IO(FNO)

		FileClose(FNO)
		'
		On Error GoTo 0
		'
		Call Set_Wall_T()
		Call Clear_Form()
		'
	End Sub

	''' <summary>
	''' Prints one page: header, pipe data, the calculated-item note or the incomplete notice,
	''' references chosen by UNIT_TYPE, and notes. errnum collects print errors and is reported once
	''' at the end.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As PrintPageEventArgs)
		'This function handles printing of the form...
		'The event that triggers this is in the SetPrint form...
		'
		Dim errnum As Short
		Dim calcitm As String
		Dim lbl_str As String
		'
		calcitm = ""
		lbl_str = ""
		APP_CANCEL = False
		'
		errnum = 0
		SKIP_DATE = False
		PRINT_EVENT = e
		'
		On Error GoTo Err_Handler
		'
		'Calculate Line Height, Etc...
		Call Calc_Line_Height(PRINT_EVENT)
		'
		'Print The Title...
        Call Do_Print_Title("Pipe Flow Area Calculation", LOCAL_TITLE, errnum)
		'
		'Print Project, Prepared And Reviewed Info...
		Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, errnum)
		'
		'Print The Filename/Access Code...
		Call Do_Print_Filename(FILENAME, errnum)

		'
		'Print The Calculation Label...
		Call Do_Print_Calc_Title(0, errnum, "")
		'
		With PRINT_EVENT.Graphics
			'
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			'
			'Print Section Title And Notes...
			Call Do_Print_Notes("Pipe Data...", 0!, errnum)
			'
			calcitm = "  " & Get_Print_Lbl(CALC_LBL_OD.Text)
			'
			'Print Data To The Printer...
			Select Case UNIT_TYPE
				Case 0
					' When outside diameter is an input, Do_Print_Pipe prints the pipe code with
					' its catalog details. Otherwise the calculated diameter is printed as one
					' plain line.
					If CALC_ITEM Then
						Call Do_Print_Pipe(DAT_LST_OD.Text, "Pipe Size/Type Code", calcitm, UNIT_LST_DUS.Text, 0, 0, calcitm, errnum)
					Else
						Call Do_One_Line(calcitm, DAT_LST_OD.Text & " " & UNIT_LST_DUS.Text, errnum, 0)
					End If
					Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_THICK.Text), DAT_THICK.Text & " " & UNIT_LST_DUS.Text, errnum, 0)
					Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_AREA.Text), DAT_AREA.Text & " " & UNIT_LST_AUS.Text, errnum, 0)
				Case Else
					If CALC_ITEM Then
						Call Do_Print_Pipe(DAT_LST_OD.Text, "Pipe Size/Type Code", calcitm, UNIT_LST_DUS.Text, 0, 0, calcitm, errnum)
					Else
						Call Do_One_Line(calcitm, DAT_LST_OD.Text & " " & UNIT_LST_DUS.Text, errnum)
					End If
					Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_THICK.Text), DAT_THICK.Text & " " & UNIT_LST_DUS.Text, errnum)
					Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_AREA.Text), DAT_AREA.Text & " " & UNIT_LST_AUS.Text, errnum)
			End Select
			'
		End With
		'
		'Print The Final Results...
		Call Do_Print_Notes_Title(errnum)
		'
		With PRINT_EVENT.Graphics
			'
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			'
			If CALC_DONE Then
				Select Case CALC_ITEM
					Case 0 : lbl_str = Get_Print_Lbl(CALC_LBL_OD.Text)
					Case 1 : lbl_str = Get_Print_Lbl(CALC_LBL_THICK.Text)
					Case 2 : lbl_str = Get_Print_Lbl(CALC_LBL_AREA.Text)
				End Select
				Call Do_Print_Notes("The " & lbl_str & " value was calculated.", 0!, errnum)
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Call Do_Print_Notes("Comments:", 0!, errnum)
				Call Do_Print_Notes("These calculations are only valid for circular pipe.", 0.1!, errnum)
			Else
				Call Do_Print_Notes("*** Calculation Not Completed ***", 0!, errnum)
			End If
			'
		End With
		'
		'Print The References...
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("References:", 0!, errnum)
		Select Case UNIT_TYPE
			Case 0 : Call Do_Print_Notes("Plastics Pipe Institute, Handbook of Polyethylene Pipe, Second Edition, 2008.", 0.1!, errnum)
			Case 1, 2 : Call Do_Print_Notes("Derived. See the Calculation Reference for documentation.", 0.1!, errnum)
		End Select
		'
		'Print The Notes...
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Calcualtion Notes:", 0!, errnum)
		Call Do_Print_Notes(LOCAL_NOTES, 0.1!, errnum)
		'
		'Print The Program Version And Date...
		Call Do_Print_Prgm(-errnum)
		'
		Application.DoEvents()
		'
		If APP_CANCEL Then errnum = -2
		'
ExitHere:
		' The page count is fixed at one, and SetPrint is closed on both the normal path and the
		' error path.
		PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
		'
		On Error GoTo 0
		'
		Call Set_App_Wait(0)
		Call Do_Print_Msg(errnum)
		'
		Exit Sub
' Choosing Cancel stops printing with errnum -3. Any other answer resumes at the statement after
' the failing one.
Err_Handler:
		'
		If MsgBox("Unknown Print Error.", CType(vbExclamation + vbOKCancel + vbYesNo, MsgBoxStyle), "LantaNia Error...") = MsgBoxResult.Cancel Then
			'Msgbox: Unknown Print Error.
			APP_CANCEL = True
			errnum = -3
			Resume ExitHere
		End If
		'
		Resume Next
		'
	End Sub


	''' <summary>
	''' Inputs are multiplied by their unit factors into base units, and results are divided by the
	''' same factor on output. A listed code supplies the outside diameter from Find_D, and a typed
	''' number is used otherwise. The typed thickness always replaces the catalog wall, and piperi
	''' holds the inside diameter, which is outside diameter minus twice the wall.
	''' </summary>
	Private Function Calculate() As Short
		'
		Dim pipexi As Single
		Dim pipewall As Single
		Dim piperi As Single
		Dim calcarea As Single
		Dim piperough As Single
		Dim factdus As Single
		Dim factaus As Single
		'
		'Set The Pipe Data...
		factdus = Calc_Fact("DUS", (UNIT_LST_DUS.Text), 0)
		'
		If Not Find_D((DAT_LST_OD.Text), pipexi, pipewall, piperi, piperough, 0, 0) Then
			pipexi = CVal(DAT_LST_OD.Text) * factdus
		End If
		'
		pipewall = CVal(DAT_THICK.Text) * factdus
		piperi = pipexi - (2 * pipewall)
		'
		factaus = Calc_Fact("AUS", (UNIT_LST_AUS.Text), 0)
		calcarea = CVal(DAT_AREA.Text) * factaus
		'
		'Error Checking...
		If pipexi <= 0 And CALC_ITEM <> 0 Then
			MsgBox("Unacceptable Outside Diameter Value.", vbCritical, "LantaNia Error...") 'Msg: Unacceptable Outside Diameter Value.	LantaNia Error...
			DAT_LST_OD.Focus()
			Exit Function
		End If
		'
		If CALC_ITEM <> 1 Then
			If pipewall <= 0 Then
				MsgBox("Unacceptable Wall Thickness Value.", vbCritical, "LantaNia Error...") 'Msg: Unacceptable Wall Thickness Value.	LantaNia Error...
				DAT_THICK.Focus()
				Exit Function
			End If
		End If
		'
		If piperi <= 0 And CALC_ITEM = 2 Then
			MsgBox("Unacceptable Inside Diameter Value.", vbCritical, "LantaNia Error...") 'Msg: Unacceptable Inside Diameter Value.	LantaNia Error...
			DAT_LST_OD.Focus()
			Exit Function
		End If
		'
		If calcarea <= 0 And CALC_ITEM <> 2 Then
			MsgBox("Unacceptable Flow Area Value.", vbCritical, "LantaNia Error...") 'Msg: Unacceptable Flow Area Value.	LantaNia Error...
			DAT_AREA.Focus()
			Exit Function
		End If
		'
		'Get The Data...
		Select Case CALC_ITEM
			Case 0 'Compute Pipe Outside Diameter...
				' Inside diameter from area is sqrt(4A/π). With A = 3.141592654 and wall 0.5, the
				' inside diameter is 2 and the outside diameter is 3.
				piperi = (4 * calcarea / 3.141592654) ^ 0.5
				pipexi = piperi + (2 * pipewall)
			Case 1 'Compute Pipe Wall Thickness...
				piperi = (4 * calcarea / 3.141592654) ^ 0.5
				' With outside diameter 3 and area π, the inside diameter is 2 and the wall is
				' 0.5. With outside diameter 1.5, the wall would be -0.25, which is clamped to 0.
				pipewall = (pipexi - piperi) / 2
				If pipewall < 0 Then pipewall = 0
			Case 2 'Compute The Flow Area...
				' With outside diameter 3 and wall 0.5, the inside diameter is 2 and the area is
				' π·4/4 ≈ 3.1416 in base units.
				calcarea = 3.141592654 * piperi ^ 2 / 4
			Case Else 'No Item Selected...
				MsgBox("No Item Selected For Calculation.", vbCritical, "LantaNia Error...") 'Msg: No Item Selected For Calculation.	LantaNia Error...
				Exit Function
		End Select
		'
		Select Case CALC_ITEM
			Case 0 : DAT_LST_OD.Text = Format(pipexi / factdus, DEC(1).FORMAT_STR)
			Case 1 : DAT_THICK.ForeColor = Set_VB_Color(Set_Calc_Color(0, pipewall, 1)) : DAT_THICK.Text = Format(pipewall / factdus, DEC(1).FORMAT_STR)
			' The area uses the three-decimal DEC(44) format set at load, while diameters and
			' walls use DEC(1). The text color is chosen by Set_Calc_Color from the computed
			' value.
			Case 2 : DAT_AREA.ForeColor = Set_VB_Color(Set_Calc_Color(0, piperi, 1)) : DAT_AREA.Text = Format(calcarea / factaus, DEC(44).FORMAT_STR)
		End Select
		'
		CALC_DONE = 1
		CMD_CALC.Text = "Ca&lculate"
		'
	End Function

	''' <summary>
	''' After everything is reset, flow area becomes the calculated item again. The file name is
	''' dropped, so Close will not offer to save to the old file.
	''' </summary>
	Public Sub Clear_All()
		'
		CALC_OK = False
		DAT_LST_OD.Text = ""
		DAT_THICK.Text = ""
		DAT_AREA.Text = ""
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		Call Clear_Form()
		Call Calc_Click(CALC_LBL_AREA, DAT_AREA)
		FILENAME = ""
		Me.Text = FORM_TITLE & "..."
		'
	End Sub

	''' <summary>
	''' Before the first explicit calculation, Enter only marks the result stale. After it, Enter
	''' recalculates.
	''' </summary>
	Public Sub CK_Calc()
		If CALC_OK Then
			Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			Call Clear_Form()
		End If
	End Sub

	Private Sub UNIT_LST_AUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_AUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_AUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_AUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub

	Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
		' Wall thickness shares the diameter units, so its unit label follows this list.
		UNITS_THICK.Text = UNIT_LST_DUS.Text
		Call Set_Wall_T()
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
	End Sub

	''' <summary>
	''' Reads the current format in the same order Save_Data writes it. The version token and
	''' program version line are read and discarded.
	''' </summary>
	Public Sub Get_GC60(ByRef DATAFILE As String)
		'
		Dim inputfile As Short
		Dim ghost As String
		Dim tmpdat As Single
		'
		ghost = ""
		'
		'Read File Data...
		On Error Resume Next
		CALC_OK = False
		inputfile = FreeFile()
		FileOpen(inputfile, DATAFILE, OpenMode.Input)
		Input(inputfile, ghost)
		ghost = LineInput(inputfile)
		Input(inputfile, tmpdat)
		DAT_THICK.Text = Format(tmpdat, "0.##########")
		Input(inputfile, tmpdat)
		DAT_AREA.Text = Format(tmpdat, "0.##########")
		Input(inputfile, ghost)
		DAT_LST_OD.Text = ghost
		Input(inputfile, ghost)
		Call Set_List(UNIT_LST_DUS, ghost)
		Input(inputfile, ghost)
		Call Set_List(UNIT_LST_AUS, ghost)
		Input(inputfile, CALC_ITEM)
		Select Case CALC_ITEM
			Case 0 : Call Calc_Click(CALC_LBL_OD, DAT_LST_OD)
			Case 1 : Call Calc_Click(CALC_LBL_THICK, DAT_THICK)
			Case 2 : Call Calc_Click(CALC_LBL_AREA, DAT_AREA)
		End Select
		LOCAL_TITLE = LineInput(inputfile)
		LOCAL_PROJECT = LineInput(inputfile)
		LOCAL_PREPARED = LineInput(inputfile)
		LOCAL_REVIEWED = LineInput(inputfile)
		LOCAL_NOTES = CalcNotes.Notes_IO(inputfile)

		FileClose(inputfile)
		'
		On Error GoTo 0
		'
		Call Set_Wall_T()
		Call Clear_Form()
		'
	End Sub

	Private Sub CalcPArea_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
		DAT_LST_OD.Focus()
	End Sub

	''' <summary>
	''' Thickness as the calculated item is left alone. When outside diameter is calculated, the
	''' thickness box is unflagged. Otherwise Set_Dat_Lst_OD is given the code, units and thickness
	''' box to refresh.
	''' </summary>
	Public Sub Set_Wall_T()
		Select Case CALC_ITEM
			Case 1 'Do Nothing...
			Case 0
				Call Set_Calc(DAT_THICK, 0, 0, TT)
			Case Else
				Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
		End Select
	End Sub

	Private Sub DAT_LST_OD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
		Call Set_Wall_T()
		Call CK_Calc()
	End Sub

	''' <summary>
	''' Returns 1 after a known version is read, 0 for "CANCEL", and -1 for any other version
	''' string, leaving the form unchanged in the last two cases.
	''' </summary>
	Public Function File_Router(filename As String, ver_str As String) As Short
		'Given FILENAME, VER_STR Returns: 1 No Error
		'Returns -1 If Ver_Str Invalid...
		'Returns 0 If Canceled...
		'
		'Valid File Versions...
		'GC50_PAREA = Version 5.00 Released 12/09/00
		'GC60_PAREA = Version 6.01 Released 12/31/11
		File_Router = 0
		'
		Select Case ver_str
			Case "GC50_PAREA" : Get_GC50(filename)
			Case VER_NO : Get_GC60(filename)
			Case "CANCEL"
				Exit Function
			Case Else
				File_Router = -1
				Exit Function
		End Select
		'
		File_Router = 1
		'
	End Function

	Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
		Call Show_Context_Menu(CON_MEN, sender)
	End Sub

	Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
		' The new instance attaches itself to the main MDI window in its constructor, and
		' Open_Duplicate_Form receives both forms.
		Dim pipef As New CalcPArea
		Call Open_Duplicate_Form(Me, pipef)
	End Sub
End Class
