Option Strict Off
Option Explicit On

''' <summary>
''' Loads the saved print options with Print_IO(0) into the shared ROPT array and PRNT_NAME, shows
''' them, and writes the fields back with Print_IO(1) through Save_Data. ROPT slots used here are 0
''' font name, 1 size, 2 top, 3 bottom, 4 left, 5 right, 6 border, 7 copies, 8 margin unit, 9
''' landscape, 10 collate and 15 font style. APP_CANCEL tells the caller the outcome: only Print
''' sets it to 0 after every check passes, while Close and Cancel set -1. Print saves first, then
''' calls Set_Printer_Values, then checks the left and top margins against PRINT_DOC's hard margins.
''' </summary>
Friend Class SetPrint
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Handles both read-only font boxes and, through CMD_NAME_Click, both '?' buttons, so the font
	''' can only be changed in the shared font dialog.
	''' </summary>
	Private Sub DAT_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NAME.DoubleClick, DAT_SIZE.DoubleClick
		
		Dim FNT_STYLE As System.Drawing.FontStyle
		
		' Late-bound under Option Strict Off, so the sender must be a TextBox; it clears the
		' selection the double-click made.
		eventSender.SelectionLength = 0
		
		FNT_STYLE = 0
		'SELECT THE FONT
		On Error Resume Next
		FNT_STYLE = CInt(ROPT(15))
		CMND.FontBox.Font = New System.Drawing.Font(DAT_NAME.Text, CSng(CVal(DAT_SIZE.Text)), FNT_STYLE)
		On Error GoTo 0
		CMND.FontBox.ShowDialog()
		
		' The empty format string gives the general form, e.g. 10 becomes "10" and 10.5 becomes
		' "10.5".
		DAT_SIZE.Text = Format(CMND.FontBox.Font.Size, "")
		DAT_NAME.Text = CMND.FontBox.Font.Name
		ROPT(15) = Format(CMND.FontBox.Font.Style, "")
	End Sub
	
	
	''' <summary>
	''' The same number is passed to Place_Form on load and Save_Form on close.
	''' </summary>
	Private Const FORMNO As Short = 12
	
	'--- MODULE SCOPE VARIABLES
	Public TT As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip()
	
	'--------------------------------
	'EVENTS AND PROCEDURES START FROM HERE
	
	Private Sub SetPrint_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'PLACE FORM
		Place_Form(Me, FORMNO, 0.5F, 0.5F, 0, 0)
		
		'ENABLE HELP FACILITY
		Enable_Help_CMD((Me.Name), CMD_HELP)
		
		'SET UP TOOLTIP
		Call Set_ToolTips()
		
		'SET BACKCOLOR OF TEXT BOXES
		Set_Calc_Backcolor(DAT_NAME)
		Set_Calc_Backcolor(DAT_SIZE)
		
		'READ VALUES
		Print_IO(0)
		
		'DISPLAY VALUES
		DAT_TM.Text = Format(CVal(ROPT(2)), "0.00")
		' Margins show with two decimals, e.g. a stored "0.5" appears as "0.50".
		DAT_BM.Text = Format(CVal(ROPT(3)), "0.00")
		DAT_LM.Text = Format(CVal(ROPT(4)), "0.00")
		DAT_RM.Text = Format(CVal(ROPT(5)), "0.00")
		DAT_NAME.Text = ROPT(0)
		DAT_SIZE.Text = Format(CVal(ROPT(1)), "0.00")
		' A stored count of zero or less shows as one copy.
		If CVal(ROPT(7)) <= 0 Then
			DAT_COPY.Text = "1"
		Else
			DAT_COPY.Text = Format(CVal(ROPT(7)), "0")
		End If
		
		'REMOVE ON ERROR
		On Error Resume Next
		' A stored value that cannot be turned into a check state is skipped and leaves that box
		' as the designer set it.
		CK_BRDR.CheckState = CInt(CVal(ROPT(6)))
		CK_LAND.CheckState = CInt(CVal(ROPT(9)))
		CK_PAGE.CheckState = CInt(CVal(ROPT(10)))
		
		'PUT THE ON ERROR
		On Error GoTo 0
		
		'SET LIST BOXES
		Make_List_Printer(LST_PRNT)
		' Each list must be built before Set_List can select the saved entry in it.
		Set_List(LST_PRNT, PRNT_NAME)
		Make_List_Units(UNIT_LST_MARG, "PRINTUS", 1)
		' Selecting the unit raises SelectedIndexChanged, which copies the unit into the three
		' unit labels.
		Set_List(UNIT_LST_MARG, ROPT(8))
		
		'SET BACKCOLOR
		DAT_NAME.BackColor = Set_VB_Color(&H80FFFF)
		' Overrides both the designer colour and the earlier Set_Calc_Backcolor calls.
		DAT_SIZE.BackColor = Set_VB_Color(&H80FFFF)
		
		'SET CANCEL FLAG
		APP_CANCEL = -1
		' Focus set here may not take before the form is visible, so SetPrint_Shown sets it again.
		Me.ActiveControl = DAT_TM
		DAT_TM.Focus()
	End Sub
	
	
	Private Sub SetPrint_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Runs on every close, including Cancel and a Print that passed its checks.
		Call Save_Form(Me, FORMNO, 0, 1)
	End Sub
	
	''' <summary>
	''' Copies the text as typed without checking it; only the copy count is corrected.
	''' </summary>
	Public Sub Save_Data()
		'GATHER INFORMATION
		ROPT(0) = CStr(DAT_NAME.Text)
		ROPT(1) = CStr(DAT_SIZE.Text)
		ROPT(2) = CStr(DAT_TM.Text)
		ROPT(3) = CStr(DAT_BM.Text)
		ROPT(4) = CStr(DAT_LM.Text)
		ROPT(5) = CStr(DAT_RM.Text)
		ROPT(6) = CStr(CK_BRDR.CheckState)
		ROPT(7) = CStr(DAT_COPY.Text)
		' An empty or non-positive count is stored as "1".
		If CVal(ROPT(7)) <= 0 Then ROPT(7) = "1"
		' Calc_Fact in CMD_PRINT_Click reads this unit text to scale the margins.
		ROPT(8) = UNIT_LST_MARG.Text
		ROPT(9) = CStr(CK_LAND.CheckState)
		ROPT(10) = CStr(CK_PAGE.CheckState)
		
		'READ IN PRINTER NAME
		PRNT_NAME = CStr(LST_PRNT.Text)
		
		'SAVE VALUES
		Print_IO(1)
	End Sub
	
	''' <summary>
	''' All editable number boxes share one focus routine.
	''' </summary>
	Private Sub DAT_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_RM.GotFocus, DAT_TM.GotFocus, DAT_LM.GotFocus, DAT_COPY.GotFocus, DAT_BM.GotFocus
		Form_Got_Focus(sender)
	End Sub
	
	
	
	''' <summary>
	''' Covers the check boxes and lists as well as the text boxes.
	''' </summary>
	Private Sub DAT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_BRDR.KeyPress, CK_PAGE.KeyPress, CK_LAND.KeyPress, DAT_COPY.KeyPress, LST_PRNT.KeyPress, DAT_BM.KeyPress, DAT_LM.KeyPress, DAT_TM.KeyPress, DAT_RM.KeyPress, UNIT_LST_MARG.KeyPress
		Form_Key_Press_Clear(eventSender, eventArgs, False)
	End Sub
	
	''' <summary>
	''' Saves nothing, so ROPT keeps the values read on load.
	''' </summary>
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		
		'SET CANCEL FLAG
		APP_CANCEL = -1
		
		'CLOSE THE SHEET
		Me.Close()
	End Sub
	
	
	
	''' <summary>
	''' Order matters: input checks, hide, Save_Data, Set_Printer_Values, then the hard-margin
	''' checks, since those read PRINT_DOC after it is set up.
	''' </summary>
	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		Dim IVALUE, TVALUE As Single
		'CHECK ALL VALUES
		If CVal(DAT_BM.Text) < 0 Then
			MsgBox("Unacceptable Bottom Margin Value - Enter An Appropriate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_BM.Focus()
			Exit Sub
		End If
		
		'CHECK ALL VALUES
		If CVal(DAT_RM.Text) < 0 Then
			MsgBox("Unacceptable Right Margin Value - Enter An Appropriate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_RM.Focus()
			Exit Sub
		End If
		
		'CHECK
		If DAT_NAME.Text = "" Then
			MsgBox("Unacceptable Font Name - Select An Appropriate Name.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_NAME.Focus()
			Exit Sub
		End If
		
		If CVal(DAT_SIZE.Text) <= 0 Then
			MsgBox("Unacceptable Font Size Value - Select An Appropriate Size.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_SIZE.Focus()
			Exit Sub
		End If
		
		'CHECK
		If CVal(DAT_COPY.Text) <= 0 Then
			MsgBox("Unacceptable Copy Count Value - Enter An Appropriate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			DAT_COPY.Focus()
			Exit Sub
		End If
		
		'CHECK
		If LST_PRNT.Text = "" Then
			MsgBox("Unacceptable Printer Name - Select A Printer.", MsgBoxStyle.Critical, "LantaNia Error...")
			LST_PRNT.Focus()
			Exit Sub
		End If
		
		'HIDE FORM
		Me.Hide()
		' Lets the hidden form disappear from the screen before the slower save and printer setup
		' run.
		System.Windows.Forms.Application.DoEvents()

		'SAVE CURRENT VALUES
		Save_Data()

		'CONDITION THEM
		Set_Printer_Values()

		'CHECK MARGIN VALUES - CORRECTION: 21.06.05
		IVALUE = Calc_Fact("DUS", ROPT(8), 0)
		' HardMarginX is in hundredths of an inch, so 25 gives 0.25; with IVALUE 1 a left margin
		' of 0.20 fails and 0.30 passes.
		TVALUE = PRINT_DOC.DefaultPageSettings.HardMarginX / 100.0!
		If TVALUE > CVal(ROPT(4)) * IVALUE Then
			MsgBox("The Left Margin Is Less Than The Built-In Printer Margin - Type A Value Greater Than " & Format(TVALUE, "0.00"), MsgBoxStyle.Critical, "LantaNia Error...")
			' The settings are already saved at this point; re-showing the form only lets the user
			' correct the margin.
			Me.Show()
			DAT_LM.Focus()
			Exit Sub
		End If
		
		'CHECK
		TVALUE = PRINT_DOC.DefaultPageSettings.HardMarginY / 100.0!
		If TVALUE > CVal(ROPT(2)) * IVALUE Then
			MsgBox("The Top Margin Is Less Than The Built-In Printer Margin - Typr A Value Greater Than " & Format(TVALUE, "0.00"), MsgBoxStyle.Critical, "LantaNia Error...")
			Me.Show()
			DAT_TM.Focus()
			Exit Sub
		End If
		
		'SET CANCEL FLAG
		APP_CANCEL = 0
		Me.Close()
		System.Windows.Forms.Application.DoEvents()
	End Sub
	
	
	''' <summary>
	''' The copy count and printer name go to Print_Setup and are then written back to the box and
	''' the list.
	''' </summary>
	Private Sub CMD_SETUP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SETUP.Click
		Dim NCOPY As Short
		Dim PNAME As String = LST_PRNT.Text
		
		'SET UP THE PRINT OPTION
		NCOPY = CShort(CVal(DAT_COPY.Text))
		Print_Setup(PNAME, NCOPY)
		
		'RESET LISTS
		DAT_COPY.Text = CStr(NCOPY)
		Set_List(LST_PRNT, PNAME)
	End Sub
	
	
	
	''' <summary>
	''' Keeps the edits but sets the cancel flag, so no print follows.
	''' </summary>
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		
		'SAVE VALUES
		Save_Data()
		
		'SET CANCEL FLAG
		APP_CANCEL = -1
		
		Me.Close()
	End Sub
	
	
	''' <summary>
	''' Passes DAT_NAME as the sender so the SelectionLength line acts on a text box, not the
	''' button.
	''' </summary>
	Private Sub CMD_NAME_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NAME.Click, CMD_SIZE.Click
		Call DAT_DoubleClick(DAT_NAME, New System.EventArgs())
	End Sub
	
	Private Sub Set_ToolTips()
		' A zero in PREF(3) turns all tooltips off.
		If PREF(PREF_IDX_SHOW_TT) = 0 Then Exit Sub
		With TT
			'LISTBOX
			.SetToolTip(LST_PRNT, "Select An Item From The List")
			'TEXTBOXES
			.SetToolTip(DAT_TM, "Type A Value")
			.SetToolTip(DAT_BM, "Type A Value")
			.SetToolTip(DAT_LM, "Type A Value")
			.SetToolTip(DAT_RM, "Type A Value")
			.SetToolTip(DAT_COPY, "Type A Value")
			.SetToolTip(DAT_NAME, "Click '?' To Open The Font Screen")
			.SetToolTip(DAT_SIZE, "Click '?' To Open The Font Screen")
			'COMBOS
			.SetToolTip(UNIT_LST_MARG, "Dimensional Units - Select A Unit From The List")
			
			'BUTTONS
			.SetToolTip(CMD_SETUP, "Click To View Or Edit Printer Settings")
			.SetToolTip(CMD_CANCEL, "Click To Exit Without Saving Changes")
			.SetToolTip(CMD_CLOSE, "Click To Exit & Save Changes")
			.SetToolTip(CMD_HELP, "Click To View Help Information For This Screen")
			.SetToolTip(CMD_PRINT, "Click To Print")
			'FONT BUTTONS
			.SetToolTip(CMD_NAME, "Click To Display The Font Screen")
			.SetToolTip(CMD_SIZE, "Click To Display The Font Screen")
			'CHECK BOXES
			.SetToolTip(CK_BRDR, "Click To Select Or Unselect The Option")
			.SetToolTip(CK_LAND, "Click To Select Or Unselect The Option")
			.SetToolTip(CK_PAGE, "Click To Select Or Unselect The Option")
		End With
	End Sub
	
	
	'UPGRADE_WARNING: Event UNIT_LST_MARG.SelectedIndexChanged may fire when form is initialized.
	Private Sub UNIT_MARG_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_MARG.SelectedIndexChanged
		' The top margin has no unit label of its own, so only these three follow the chosen unit.
		UNITS_BM.Text = eventSender.text
		UNITS_LM.Text = eventSender.text
		UNITS_RM.Text = eventSender.text
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub
	
	Private Sub SetPrint_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
		DAT_TM.Focus()
	End Sub
End Class
