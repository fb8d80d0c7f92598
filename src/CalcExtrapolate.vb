Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Holds one calculation window. Calculate reads the ten input boxes and takes the mode from the
''' item data of LST_METHOD: 0 for X, 1 for Y and 2 for both. It rejects inputs that would not
''' extrapolate beyond X2 or Y2, then writes formatted results into the read-only result boxes.
''' CALC_OK, CALC_DONE and CHANGED are shared state: Clear_Form blanks results and marks them stale,
''' CMD_CALC_Click sets CALC_OK so later Enter keys and mode changes recalculate through CK_Calc,
''' and Print_Handler reads CALC_DONE to choose its notes. Save_Data writes a line-ordered file that
''' Get_GC60 reads back field for field, Get_GC50 reads an older layout, and File_Router picks
''' between them by version tag.
''' </summary>
Friend Class CalcExtrapolate
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Empty means no calculation file is attached; CMD_CLOSE_Click only offers to save when it is
	''' set, and Clear_All empties it.
	''' </summary>
	Private FILENAME As String ' Current Filename
	Private FIRST_PAINT As Short
	
	Private LOCAL_NOTES As String ' Master Calc Notes - Shared Between Programs
	Private LOCAL_TITLE As String ' CalcSheet Title - Shared Between Programs
	
	''' <summary>
	''' Nonzero after Calculate is requested, and cleared by Load, a file read or Clear_All; while
	''' set, CK_Calc reruns the calculation instead of only clearing results.
	''' </summary>
	Private CALC_OK As Short
	
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	''' <summary>
	''' Set at the end of a successful Calculate and reset by Clear_Form, so it is true only while
	''' the shown results belong to the current run; Print_Handler uses it to choose between result
	''' notes and the not-completed line.
	''' </summary>
	Private CALC_DONE As Short
	
	''' <summary>
	''' Set by CMD_CANCEL_Click and cleared by CMD_CLOSE_Click; FormClosed skips writing the ini
	''' file when it is set.
	''' </summary>
	Private CANCEL_OK As Short
	
	
	Private FRM_INI_PATH As String
	
	''' <summary>
	''' True for the span of the Load handler, so Clear_Form leaves the controls alone while the
	''' form is still being built.
	''' </summary>
	Private FORM_LOADING As Short
	''' <summary>
	''' Raised by every Clear_Form call; lowered by the first Paint, an open and a save.
	''' CMD_CLOSE_Click reads it to decide whether to ask about saving.
	''' </summary>
	Private CHANGED As Short
	
	''' <summary>
	''' Written as the first line of every saved file and matched in File_Router to send the file to
	''' Get_GC60; a file whose tag matches neither case falls to the -1 result.
	''' </summary>
	Const VER_NO As String = "GC60_XTR"
	''' <summary>
	''' Identifies this window to Place_Form in Load and Save_Form in FormClosed.
	''' </summary>
	Const FORMNO As Short = 65
	Const FORM_TITLE As String = "Value Extrapolation"
	Const FILE_EXT As String = "xtr"
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		' Every instance, including duplicates from MENU_OPEN_DUP, becomes a child of the main
		' LantaNia window, which is also shown here.
		Me.MdiParent = My.Forms.LantaNia
		My.Forms.LantaNia.Show()
	End Sub
	
	'+---------------+
	'| CALCULATIONS |
	'+---------------+
	Private Sub Calculate(ByRef VERBOSE As Short)
		
		' This performs the calculation action.
		
		Dim DCASE As Short
		Dim X1, X2, Y1, Y2 As Double
		Dim X, Y As Double
		Dim X1Y1, X2Y1, X1Y2, X2Y2 As Double
		' XYCALC1 to XYCALC4 hold the values on the four edges of the grid (X on row Y1, X on row
		' Y2, column X1 at Y, column X2 at Y), and XYCALC5 holds the value at X, Y.
		Dim XYCALC1, XYCALC2, XYCALC3, XYCALC4, XYCALC5 As Double
		
		' Extract Values From The Data & Calculations & Convert Null To 0
		X1 = FNCT_CVAL.CVal(DAT_X1.Text)
		X2 = FNCT_CVAL.CVal(DAT_X2.Text)
		Y1 = FNCT_CVAL.CVal(DAT_Y1.Text)
		Y2 = FNCT_CVAL.CVal(DAT_Y2.Text)
		X = FNCT_CVAL.CVal(DAT_X.Text)
		Y = FNCT_CVAL.CVal(DAT_Y.Text)
		' The four corner values are the known data at each X, Y pair; X mode uses only the Y1 row
		' and Y mode only the X1 column.
		X1Y1 = FNCT_CVAL.CVal(DAT_X1Y1.Text)
		X2Y1 = FNCT_CVAL.CVal(DAT_X2Y1.Text)
		X1Y2 = FNCT_CVAL.CVal(DAT_X1Y2.Text)
		X2Y2 = FNCT_CVAL.CVal(DAT_X2Y2.Text)
		
		' Check Calculation Action & Data
		DCASE = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
		' This first Select only validates and exits without touching results, which
		' CMD_CALC_Click has already blanked, so a rejected input leaves CALC_DONE false and the
		' starred button caption in place.
		Select Case DCASE
			Case 0 ' -----------------------------------------------
				' X CASES - X1=X2
				If X1 = X2 Then ' Cannot Extrapolate X Value
					' VERBOSE decides only whether the message and focus move happen; the exit
					' happens either way.
					If VERBOSE Then
						MsgBox("Unacceptable X1 Or X2 Value - The Values Cannot Be Equal.", MsgBoxStyle.Critical, "LantaNia Error...")
						DAT_X1.Focus()
					End If
					Exit Sub
				ElseIf X1 < X2 Then ' X1 Values are Less Than X2 Values
					' X must lie strictly beyond X2 on the far side from X1, so the point is
					' extrapolated and not interpolated: with X1 = 1 and X2 = 2, X = 3 passes
					' while X = 2 or 1.5 is rejected.
					If X <= X2 Then
						If VERBOSE Then
							MsgBox("Unacceptable X Value - X Must Be Greater Than X2.", MsgBoxStyle.Critical, "LantaNia Error...")
							DAT_X.Focus()
						End If
						Exit Sub
					End If
				Else ' X1 Values are Greater Than X2 Values
					' Mirror rule for a falling axis: with X1 = 5 and X2 = 2, X must be below 2,
					' so X = 1 passes and X = 2 is rejected.
					If X >= X2 Then
						If VERBOSE Then
							MsgBox("Unacceptable X Value - X Must Be Less Than X2.", MsgBoxStyle.Critical, "LantaNia Error...")
							DAT_X.Focus()
						End If
						Exit Sub
					End If
				End If
				
			Case 1 ' -----------------------------------------------
				' Y CASES - Y1=Y2
				If Y1 = Y2 Then ' Cannot Extrapolate Y Value
					If VERBOSE Then
						MsgBox("Unacceptable Y1 Or Y2 Value - The Values Cannot Be Equal.", MsgBoxStyle.Critical, "LantaNia Error...")
						DAT_Y1.Focus()
					End If
					Exit Sub
				Else
					' Same rule as the X axis, applied to Y1, Y2 and Y.
					If Y1 < Y2 Then ' Y1 Values are Less Than Y2 Values
						If Y <= Y2 Then
							If VERBOSE Then
								MsgBox("Unacceptable Y Value - Y Must Be Greater Than Y2.", MsgBoxStyle.Critical, "LantaNia Error...")
								DAT_Y.Focus()
							End If
							Exit Sub
						End If
					Else ' Y1 Values are Greater Than Y2 Values
						If Y >= Y2 Then
							If VERBOSE Then
								MsgBox("Unacceptable Y Value - Y Must Be Less Than Y2.", MsgBoxStyle.Critical, "LantaNia Error...")
								DAT_Y.Focus()
							End If
							Exit Sub
						End If
					End If
				End If
				
			' Both axes must pass, in this order: equal X1 and X2, then equal Y1 and Y2, then the
			' beyond-X2 and beyond-Y2 rules; the first failure ends the method.
			Case 2 ' -----------------------------------------------
				' X & Y CASES - X1=X2 / Y1=Y2
				If X1 = X2 Then ' Cannot Extrapolate X Value
					If VERBOSE Then
						MsgBox("Unacceptable X1 Or X2 Value - The Values Cannot Be Equal.", MsgBoxStyle.Critical, "LantaNia Error...")
						DAT_X1.Focus()
					End If
					Exit Sub
				End If
				
				If Y1 = Y2 Then ' Cannot Extrapolate Y Value
					If VERBOSE Then
						MsgBox("Unacceptable Y1 Or Y2 Value - The Values Cannot Be Equal.", MsgBoxStyle.Critical, "LantaNia Error...")
						DAT_Y1.Focus()
					End If
					Exit Sub
				Else
					' The x Values Can be Extrapolated
					' For The X Values....
					If X1 < X2 Then ' X1 Values are Less Than X2 Values
						If X <= X2 Then
							If VERBOSE Then
								MsgBox("Unacceptable X Value - X Must Be Greater Than X2.", MsgBoxStyle.Critical, "LantaNia Error...")
								DAT_X.Focus()
							End If
							Exit Sub
						End If
					Else ' X1 Values are Greater Than X2 Values
						If X >= X2 Then
							If VERBOSE Then
								MsgBox("Unacceptable X Value - X Must Be Less Than X2.", MsgBoxStyle.Critical, "LantaNia Error...")
								DAT_X.Focus()
							End If
							Exit Sub
						End If
					End If
					' For The Y Values....
					If Y1 < Y2 Then ' Y1 Values are Less Than Y2 Values
						If Y <= Y2 Then
							If VERBOSE Then
								MsgBox("Unacceptable Y Value - Y Must Be Greater Than Y2.", MsgBoxStyle.Critical, "LantaNia Error...")
								DAT_Y.Focus()
							End If
							Exit Sub
						End If
					Else ' Y1 Values are Greater Than Y2 Values
						If Y >= Y2 Then
							If VERBOSE Then
								MsgBox("Unacceptable Y Value - Y Must Be Less Than Y2.", MsgBoxStyle.Critical, "LantaNia Error...")
								DAT_Y.Focus()
							End If
							Exit Sub
						End If
					End If
				End If
				
		End Select
		
		' Calculate Results
		
		Select Case DCASE
			
			' Straight-line extrapolation along X on the Y1 row: with X1 = 1, X2 = 2, X1Y1 = 10,
			' X2Y1 = 20 and X = 3, the line through both points gives 30.
			Case 0 ' -----------------------------------------------
				' X CASES - Calculate X
				XYCALC1 = FNCT_CALC.Calc_Interpolate(X, X1, X2, X1Y1, X2Y1)
				
			' Runs along Y on the X1 column, passing Y, Y1, Y2 and the values at (X1, Y1) and (X1,
			' Y2); X2Y1 and X2Y2 are not used.
			Case 1 ' -----------------------------------------------
				' Y CASES - Calculate Y
				XYCALC3 = FNCT_CALC.Calc_Interpolate(Y, Y1, Y2, X1Y1, X1Y2)
				
			' Fills each edge first, then runs along X between the two values at Y. With X1 = 1,
			' X2 = 2, X = 3, Y1 = 1, Y2 = 2, Y = 3 and corners 10, 20, 30, 40 for X1Y1, X2Y1,
			' X1Y2, X2Y2, this gives XYCALC3 = 50, XYCALC4 = 60 and XYCALC5 = 70, the same as
			' extrapolating XYCALC1 = 30 and XYCALC2 = 50 along Y.
			Case 2 ' -----------------------------------------------
				' X & Y CASES - Calculate SUB x-y1, x-y2, x1-y, x2-y
				XYCALC1 = FNCT_CALC.Calc_Interpolate(X, X1, X2, X1Y1, X2Y1)
				XYCALC2 = FNCT_CALC.Calc_Interpolate(X, X1, X2, X1Y2, X2Y2)
				XYCALC3 = FNCT_CALC.Calc_Interpolate(Y, Y1, Y2, X1Y1, X1Y2)
				XYCALC4 = FNCT_CALC.Calc_Interpolate(Y, Y1, Y2, X2Y1, X2Y2)
				' The xy value will turn out the same because these are straight line interpolation calculations
				XYCALC5 = FNCT_CALC.Calc_Interpolate(X, X1, X2, XYCALC3, XYCALC4)
				
		End Select
		
		' Display The Results
		Select Case DCASE
			' All results use the same FNCT_DEC.DEC(7) format string; only the boxes the mode
			' fills are written, and the others stay blank from Clear_Form.
			Case 0
				DAT_XY1.Text = Format(XYCALC1, FNCT_DEC.DEC(7).FORMAT_STR)
			Case 1
				DAT_X1Y.Text = Format(XYCALC3, FNCT_DEC.DEC(7).FORMAT_STR)
			Case 2
				' In both-axis mode DAT_XY1 and DAT_XY2 hold X on rows Y1 and Y2, DAT_X1Y and
				' DAT_X2Y hold columns X1 and X2 at Y, and DAT_XY holds X, Y; Print_Handler labels
				' them the same way.
				DAT_XY1.Text = Format(XYCALC1, FNCT_DEC.DEC(7).FORMAT_STR)
				DAT_XY2.Text = Format(XYCALC2, FNCT_DEC.DEC(7).FORMAT_STR)
				DAT_X1Y.Text = Format(XYCALC3, FNCT_DEC.DEC(7).FORMAT_STR)
				DAT_X2Y.Text = Format(XYCALC4, FNCT_DEC.DEC(7).FORMAT_STR)
				DAT_XY.Text = Format(XYCALC5, FNCT_DEC.DEC(7).FORMAT_STR)
		End Select
		
		' Marking the run done and dropping the asterisks from the caption are the only signs that
		' results are current; Clear_Form undoes both.
		CALC_DONE = FNCT_GLOBAL.TRUE_
		CMD_CALC.Text = "Ca&lculate"
		
	End Sub
	
	

	''' <summary>
	''' Also reached from CK_Calc with a dummy sender; results are blanked first, so a failed
	''' validation never leaves older results on screen.
	''' </summary>
	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		
		Dim VERBOSE As Short
		
		Clear_Form()
		
		' From here on, Enter keys and method changes recalculate through CK_Calc until Load, a
		' file read or Clear_All turns this off.
		CALC_OK = FNCT_GLOBAL.TRUE_
		VERBOSE = FNCT_GLOBAL.TRUE_
		
		Call Calculate(VERBOSE)
		
	End Sub

	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		
		Clear_All()
		
	End Sub

	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		
		Dim Result As MsgBoxResult
		
		' The prompt appears only for a named file with unsaved changes; an untitled calculation
		' closes without asking, and its state still goes to the ini file in FormClosed.
		If FILENAME <> "" And CHANGED <> 0 Then
			Result = MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
			' Cancel keeps the window open; No closes without writing the named file.
			If Result = MsgBoxResult.Cancel Then
				Exit Sub
			ElseIf Result = MsgBoxResult.Yes Then 
				Save_Data(FILENAME)
			End If
		End If
		
		' Cleared so that FormClosed writes the ini file.
		CANCEL_OK = FNCT_GLOBAL.FALSE_
		
		Me.Close()
		
	End Sub
	
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		
		' FormClosed sees this flag and skips the ini save.
		CANCEL_OK = FNCT_GLOBAL.TRUE_
		
		Me.Close()
		
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		
		
		Call FNCT_HELP.Show_Help_PDF(Me.Name)

	End Sub

	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		
		' The notes editor receives the same five strings that Save_Data writes after the numbers
		' and that Print_Handler puts on the sheet.
		Call FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
		
	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		
		' When the helper reports a loaded file, automatic recalculation is switched off until
		' Calculate is pressed, and stale results are blanked.
		If FNCT_FILE.Get_File(Me, FNCT_GLOBAL.TRUE_, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = FNCT_GLOBAL.FALSE_
			Clear_Form()
			CHANGED = FNCT_GLOBAL.FALSE_
			Me.Text = "Value Extrapolation - " & LCase(FILENAME) & "..."
		End If
		
	End Sub

	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		
		' The print settings dialog signals a user cancel through FNCT_GLOBAL.APP_CANCEL, which is
		' checked before any printing starts.
		Call SetPrint.ShowDialog()
		If FNCT_GLOBAL.APP_CANCEL Then Exit Sub
		' Print The Data To The Printer
		Call FNCT_PRINT.Print_Calc(Me)
		
	End Sub

	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		
		Dim TEMPSTR As String
		
		' File_IO returns the literal CANCEL when the user backs out; any other result saves to
		' FILENAME as it stands after the call.
		TEMPSTR = FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, FNCT_GLOBAL.TRUE_)
		
		If TEMPSTR <> "CANCEL" Then
			Save_Data(FILENAME)
			Me.Text = "Value Extrapolation - " & LCase(FILENAME) & "..."
		End If
		
	End Sub

	Private Sub DAT_X_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X.Enter
		
		' Every input box has an identical Enter handler that passes the box to Form_Got_Focus.
		Call FNCT_FORMS.Form_Got_Focus(DAT_X)
		
	End Sub

	Private Sub DAT_X_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X.KeyPress
		
		' Form_Key_Press_Clear returns the key code, and 13 is Enter, which routes through CK_Calc
		' to recalculate or only clear results; every input box and the method list share this
		' pattern.
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_X1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X1.Enter
		
		Call FNCT_FORMS.Form_Got_Focus(DAT_X1)
		
	End Sub

	Private Sub DAT_X1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X1.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_X1Y1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X1Y1.Enter
		
		Call FNCT_FORMS.Form_Got_Focus(DAT_X1Y1)
		
	End Sub

	Private Sub DAT_X1Y1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X1Y1.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_X1Y2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X1Y2.Enter
		
		Call FNCT_FORMS.Form_Got_Focus(DAT_X1Y2)
		
	End Sub

	Private Sub DAT_X1Y2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X1Y2.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_X2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X2.Enter
		
		Call FNCT_FORMS.Form_Got_Focus(DAT_X2)
		
	End Sub

	Private Sub DAT_X2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X2.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_X2Y1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X2Y1.Enter
		
		Call FNCT_FORMS.Form_Got_Focus(DAT_X2Y1)
		
	End Sub

	Private Sub DAT_X2Y1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X2Y1.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_X2Y2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X2Y2.Enter
		
		Call FNCT_FORMS.Form_Got_Focus(DAT_X2Y2)
		
	End Sub

	Private Sub DAT_X2Y2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X2Y2.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_Y_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Y.Enter
		
		Call FNCT_FORMS.Form_Got_Focus(DAT_Y)
		
	End Sub

	Private Sub DAT_Y_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Y.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_Y1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Y1.Enter
		 
		Call FNCT_FORMS.Form_Got_Focus(DAT_Y1)
		
	End Sub

	Private Sub DAT_Y1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Y1.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub DAT_Y2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Y2.Enter
		
		Call FNCT_FORMS.Form_Got_Focus(DAT_Y2)
		
	End Sub

	Private Sub DAT_Y2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Y2.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	Private Sub CalcExtrapolate_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		If CANCEL_OK Then Exit Sub
		If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

	End Sub


	Private Sub CalcExtrapolate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' Starts with automatic recalculation off, so nothing is calculated until the user asks.
		CALC_OK = 0
		' BASE_BLOCK stays set while this window is open and is cleared again at the end of
		' FormClosed.
		FNCT_GLOBAL.BASE_BLOCK = FNCT_GLOBAL.TRUE_

		' Display Instructions
		FORM_LOADING = FNCT_GLOBAL.TRUE_
		' Results start as stale, with the starred caption that a successful Calculate removes.
		CALC_DONE = FNCT_GLOBAL.FALSE_
		CMD_CALC.Text = "*** Ca&lculate ***"

		Call FNCT_FORMS.Place_Form(Me, FORMNO, 0.5!, 0.5!, FNCT_GLOBAL.TRUE_, 0)

		' Initialize The Form For Help
		Call FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

		' ** Form Specific Events
		With LST_METHOD
			.Items.Clear()
			' Item data 0, 1 and 2 are the DCASE values that Calculate, Print_Handler and
			' LST_METHOD_SelectedIndexChanged switch on. Save_Data stores the caption text, which
			' the readers hand back to Set_List, so both the numbers and the captions must stay in
			' step with saved files.
			.Items.Add(New FNCT_LIST.LISTITEM("Single Value Extrapolation - Calculate X Value", 0))
			.Items.Add(New FNCT_LIST.LISTITEM("Single Value Extrapolation - Calculate Y Value", 1))
			.Items.Add(New FNCT_LIST.LISTITEM("Double Value Extrapolation - Calculate X & Y Values", 2))
		End With

		'' Initialize Form Details
		Call FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)

		' The five result boxes get one shared background color here, replacing the yellow set in
		' the designer.
		DAT_X1Y.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
		DAT_X2Y.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
		DAT_XY.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
		DAT_XY1.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
		DAT_XY2.BackColor = FNCT_COLOR.Set_VB_Color(8454143)

		FIRST_PAINT = True

		' Clear_Form works normally from here on; any call made earlier in Load only raised
		' CHANGED.
		FORM_LOADING = FNCT_GLOBAL.FALSE_

	End Sub

	Private Sub CalcExtrapolate_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		
		If FIRST_PAINT Then
			FIRST_PAINT = FNCT_GLOBAL.FALSE_
			' Method Doesn't Change Form
			CHANGED = FNCT_GLOBAL.FALSE_
		End If
		
	End Sub

	Private Sub CalcExtrapolate_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		
		Dim INI_FILE_PATH As String
		
		' Unless the window was cancelled, the current values and notes go to FRM_INI_PATH plus
		' the form name plus .ini, which is CalcExtrapolate.ini under the designer name, in the
		' same layout as a calculation file.
		If CANCEL_OK = FNCT_GLOBAL.FALSE_ Then
			' Save Any Updated Information
			INI_FILE_PATH = FRM_INI_PATH & Me.Name & ".ini"
			Save_Data(INI_FILE_PATH)
		End If
		
		' Window placement is saved whether or not the window was cancelled.
		Call FNCT_FORMS.Save_Form(Me, FORMNO, FNCT_GLOBAL.FALSE_, FNCT_GLOBAL.TRUE_)
		
		FNCT_GLOBAL.BASE_BLOCK = FNCT_GLOBAL.FALSE_
		
	End Sub
	
	'+----------------------+
	'| I/O INITIALIZE PROC |
	'+----------------------+
	Sub Save_Data(ByRef FILE As String)
		
		' This saves the current form details to a data file.
		
		Dim INUM As Short
		
		' Any error jumps to EH, which resumes at EH_CLOSE to close the file and show a message, then returns.
		On Error GoTo EH
		
		' FreeFile supplies an unused file number so this handle does not clash with other open
		' files.
		INUM = FreeFile
		FileOpen(INUM, FILE, OpenMode.Output)
		
		' Line one is the version tag that File_Router matches, and line two is the program
		' version, which both readers skip.
		PrintLine(INUM, VER_NO) '  Save File & Version Information
		PrintLine(INUM, FNCT_GLOBAL.PRGM_VER)
		
		' Save The Numeric Values Rather Than The Form Strings.
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_X1.Text)) '  X1
		' The order X1, X2, X, Y1, X1Y1, X2Y1, Y2, X1Y2, X2Y2, Y is read back one for one by
		' Get_GC60 and Get_GC50, so moving any line here misreads every saved file; WriteLine
		' stores each number in the delimited form that Input parses.
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_X2.Text)) '  X2
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_X.Text)) '  X
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_Y1.Text)) '  Y1
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_X1Y1.Text)) '  X1Y1
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_X2Y1.Text)) '  X2Y1
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_Y2.Text)) '  Y2
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_X1Y2.Text)) '  X1Y2
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_X2Y2.Text)) '  X2Y2
		WriteLine(INUM, FNCT_CVAL.CVal(DAT_Y.Text)) '  Y
		' The method is stored as caption text, not as an index, so reloading depends on the
		' captions added in Load.
		PrintLine(INUM, LST_METHOD.Text) '  Selected List Item
		
		' Save Notes
		PrintLine(INUM, LOCAL_TITLE)
		' The notes block follows in a fixed order: title, project, prepared, reviewed, then the
		' free-text notes, which the readers take last through CalcNotes.Notes_IO.
		PrintLine(INUM, LOCAL_PROJECT)
		PrintLine(INUM, LOCAL_PREPARED)
		PrintLine(INUM, LOCAL_REVIEWED)
		PrintLine(INUM, LOCAL_NOTES)
		
		FileClose(INUM)
		CHANGED = FNCT_GLOBAL.FALSE_
		
EH_EXIT: 
		On Error GoTo 0
		Exit Sub
		
EH: 
		Resume EH_CLOSE
EH_CLOSE: 
		On Error Resume Next
		FileClose(INUM)
		MsgBox("Unable To Save Calculation File - " & FILE, MsgBoxStyle.Critical, "LantaNia Error...")
		GoTo EH_EXIT
		
	End Sub
	
	'+------------------+
	'| GENERAL ROUTINES |
	'+------------------+
	
	Sub Clear_Form()
		
		' Reset Results On A Form
		
		CHANGED = FNCT_GLOBAL.TRUE_
		
		' CHANGED is raised before this check, so during loading a call marks the sheet changed
		' while touching no controls.
		If FORM_LOADING = FNCT_GLOBAL.TRUE_ Then Exit Sub
		
		' Only the five result boxes are blanked; inputs, notes and FILENAME survive, which is why
		' this runs before every recalculation.
		DAT_XY1.Text = ""
		DAT_XY2.Text = ""
		DAT_X1Y.Text = ""
		DAT_X2Y.Text = ""
		DAT_XY.Text = ""
		CALC_DONE = FNCT_GLOBAL.FALSE_
		CMD_CALC.Text = "*** Ca&lculate ***"
		
	End Sub

	''' <summary>
	''' Draws the whole sheet on one page from the text currently in the boxes, not from
	''' recalculated numbers, so it prints exactly what is shown; blank lines are made by adding
	''' PRINT_LSPACE to PRINT_Y.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim PERROR As Short
		Dim DCASE As Short
		
		' PERROR ends as this FALSE value on success, -2 after a user cancel or -3 after an
		' abandoned print error, and Do_Print_Msg reports it.
		FNCT_GLOBAL.APP_CANCEL = FNCT_GLOBAL.FALSE_
		PERROR = FNCT_GLOBAL.FALSE_
		
		FNCT_PRINT.SKIP_DATE = FNCT_GLOBAL.FALSE_
		' Stored so that the shared print helpers draw on this page.
		FNCT_PRINT.PRINT_EVENT = e
		
		' From here on, every failure goes to ERROR1.
		On Error GoTo ERROR1
		Call FNCT_PRINT.Calc_Line_Height(FNCT_PRINT.PRINT_EVENT)
		
		' Print COVER INFORMATION
		
		' If The User Has Requested The Cover Page Of Information Print It
		' Else Print A Standard Upper Portion Of The Sheet
		Call FNCT_PRINT.Do_Print_Title("Value Extrapolation Calculation", LOCAL_TITLE, FNCT_GLOBAL.TRUE_)
		
		Call FNCT_PRINT.Do_Print_Project(FNCT_GLOBAL.TRUE_, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, FNCT_GLOBAL.TRUE_)
		
		Call FNCT_PRINT.Do_Print_Filename(FILENAME, FNCT_GLOBAL.TRUE_)
		
		Call FNCT_PRINT.Do_Print_Calc_Title(FNCT_GLOBAL.FALSE_, FNCT_GLOBAL.TRUE_, "")
		
		' Skip A Print Line
		FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		
		' Determine the Mode
		DCASE = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
		
		' Uses the same DCASE values as Calculate; the single modes print one row or column as
		' label and value pairs.
		Select Case DCASE
			
			Case 0 ' -----------------------------------------------
				' X CASES
				' Print The Method & The X1, X2, & X Values
				Call FNCT_PRINT.Do_One_Line("Extrapolation Style", "Single X Value Extrapolation", FNCT_GLOBAL.TRUE_, False)
				FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
				Call FNCT_PRINT.Do_Print_Notes("Data Values...", 0, FNCT_GLOBAL.TRUE_, 0)
				' Do a Two Line For Each Data Value
				Call FNCT_PRINT.Do_Two_Line("  X1", DAT_X1.Text, "Value @ X1", DAT_X1Y1.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Two_Line("  X2", DAT_X2.Text, "Value @ X2", DAT_X2Y1.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Two_Line("  X", DAT_X.Text, "Value @ X", DAT_XY1.Text, FNCT_GLOBAL.TRUE_)
				
			Case 1 ' -----------------------------------------------
				' Y CASES
				' Print The Method & The Y1, Y2, & Y Values
				Call FNCT_PRINT.Do_One_Line("Extrapolation Style", "Single Y Value Extrapolation", FNCT_GLOBAL.TRUE_, False)
				FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
				Call FNCT_PRINT.Do_Print_Notes("Data Values...", 0, FNCT_GLOBAL.TRUE_, 0)
				' Do a Two Line For Each Data Value
				Call FNCT_PRINT.Do_Two_Line("  Y1", DAT_Y1.Text, "Value @ Y1", DAT_X1Y1.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Two_Line("  Y2", DAT_Y2.Text, "Value @ Y2", DAT_X1Y2.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Two_Line("  Y", DAT_Y.Text, "Value @ Y", DAT_X1Y.Text, FNCT_GLOBAL.TRUE_)
				
			Case 2 ' -----------------------------------------------
				' X & Y CASES
				' Print The Method & The X & Y Values
				Call FNCT_PRINT.Do_One_Line("Extrapolation Style", "Double X-Y Value Extrapolation", FNCT_GLOBAL.TRUE_, False)
				FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
				' Do a Three Line For Each Data Value
				Call FNCT_PRINT.Do_Print_Notes("Data Values...", 0, FNCT_GLOBAL.TRUE_, 0)
				' Nine rows, one block for each of Y1, Y2 and Y with X1, X2 and X in each; the Y1
				' and Y2 blocks mix entered data with the extrapolated DAT_XY1 and DAT_XY2, and
				' the Y block is all results.
				Call FNCT_PRINT.Do_Three_Line("  X1", DAT_X1.Text, "Y1", DAT_Y1.Text, "Value @ X1, Y1", DAT_X1Y1.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Three_Line("  X2", DAT_X2.Text, "Y1", DAT_Y1.Text, "Value @ X2, Y1", DAT_X2Y1.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Three_Line("  X", DAT_X.Text, "Y1", DAT_Y1.Text, "Value @ X, Y1", DAT_XY1.Text, FNCT_GLOBAL.TRUE_)
				FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
				Call FNCT_PRINT.Do_Three_Line("  X1", DAT_X1.Text, "Y2", DAT_Y2.Text, "Value @ X1, Y2", DAT_X1Y2.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Three_Line("  X2", DAT_X2.Text, "Y2", DAT_Y2.Text, "Value @ X2, Y2", DAT_X2Y2.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Three_Line("  X", DAT_X.Text, "Y2", DAT_Y2.Text, "Value @ X, Y2", DAT_XY2.Text, FNCT_GLOBAL.TRUE_)
				FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
				Call FNCT_PRINT.Do_Three_Line("  X1", DAT_X1.Text, "Y", DAT_Y.Text, "Value @ X1, Y", DAT_X1Y.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Three_Line("  X2", DAT_X2.Text, "Y", DAT_Y.Text, "Value @ X2, Y", DAT_X2Y.Text, FNCT_GLOBAL.TRUE_)
				Call FNCT_PRINT.Do_Three_Line("  X", DAT_X.Text, "Y", DAT_Y.Text, "Value @ X, Y", DAT_XY.Text, FNCT_GLOBAL.TRUE_)
	
		End Select
		
		' PRINT CALC NOTES
		' If The User Wants The Calc Notes Then Print Them Up To The First Blank Line
		' Make Sure There Is Enough Room at the Bottom of the Sheet to Print.
		Call FNCT_PRINT.Do_Print_Notes_Title(FNCT_GLOBAL.TRUE_)
		FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		
		' CALC_DONE is false whenever Clear_Form ran after the last successful Calculate, as after
		' a file load or a failed validation, so such a sheet prints the not-completed line
		' instead of result notes.
		If CALC_DONE Then
			Select Case DCASE
				Case 0 ' - - - - - - - - - - - - - - - - - - - - - - - 
					Call FNCT_PRINT.Do_Print_Notes("The value at X was calculated.", 0, FNCT_GLOBAL.TRUE_, 0)
				Case 1 ' - - - - - - - - - - - - - - - - - - - - - - - 
					Call FNCT_PRINT.Do_Print_Notes("The value at Y was calculated.", 0, FNCT_GLOBAL.TRUE_, 0)
				Case 2 ' - - - - - - - - - - - - - - - - - - - - - - - 
					Call FNCT_PRINT.Do_Print_Notes("The value at X-Y and the values at X1-Y, X2-Y, X-Y2 were calculated.", 0, FNCT_GLOBAL.TRUE_, 0)
			End Select
			' - - - - - - - - - - - - - - - - - - - - - - - - - - - - -
			FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
			Call FNCT_PRINT.Do_Print_Notes("Comments:", 0, FNCT_GLOBAL.TRUE_, 0)
			Call FNCT_PRINT.Do_Print_Notes("These calculations are only valid for data where linear extrapolation is applicable and appropriate.", 0.1!, FNCT_GLOBAL.TRUE_, 0)
		Else
			Call FNCT_PRINT.Do_Print_Notes("*** Calculation Not Completed ***", 0, FNCT_GLOBAL.TRUE_, 0)
		End If

		' Print List Of References
		FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		Call FNCT_PRINT.Do_Print_Notes("References:", 0, FNCT_GLOBAL.TRUE_, 0)
		Call FNCT_PRINT.Do_Print_Notes("Calculation Method - Derived. See the Calculation Reference for documentation.", 0.1!, FNCT_GLOBAL.TRUE_, 0)
		
		' ALWAYS PRINT THE CALCULATION NOTES (CARRY OVER)...
		FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		' The project notes print on every sheet, whether or not the calculation finished.
		Call FNCT_PRINT.Do_Print_Notes("Calculation Notes:", 0, FNCT_GLOBAL.TRUE_, 0)
		Call FNCT_PRINT.Do_Print_Notes(LOCAL_NOTES, 0.1!, FNCT_GLOBAL.TRUE_, 0)
		
		' Print The Program Version Information and close the printout.
		Call FNCT_PRINT.Do_Print_Prgm((FNCT_GLOBAL.TRUE_ * -1))
		
		' Request The Last Page & Exit
		Application.DoEvents()
		' DoEvents lets a pending cancel set APP_CANCEL before the page is finished, and that case
		' is reported as -2.
		If FNCT_GLOBAL.APP_CANCEL = True Then
			PERROR = -2
		End If
		
PRINT_DONE: 
		
		' This page is always the last one.
		FNCT_PRINT.PRINT_EVENT.HasMorePages = False
		Call SetPrint.Close()
		
		On Error GoTo 0
		
		Call FNCT_APP.Set_App_Wait(FNCT_GLOBAL.FALSE_)
		
		Call FNCT_PRINT.Do_Print_Msg(PERROR)
		
		Exit Sub
		
ERROR1: 
		' Choosing Cancel flags the cancel, records -3 and jumps to PRINT_DONE to finish the page
		' and report.
		If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
			FNCT_GLOBAL.APP_CANCEL = True
			PERROR = -3
			Resume PRINT_DONE
		End If
		' Choosing Retry lands here, and Resume with no label runs the failing statement again.
		Resume
		
	End Sub
	
	''' <summary>
	''' Reads the older layout: the same ten values, caption and notes as Get_GC60, plus a block of
	''' global entries after the version lines and a window placement number after the caption, all
	''' read and thrown away.
	''' </summary>
	Sub Get_GC50(ByRef DATAFILE As String)
		
		' This routine reads values saved for the version noted into the form.
		Dim TDATA As Single
		Dim INUM As Short
		Dim TEMPSTR As String
		Dim I As Short
		Dim LCTR As Short
		Dim COUNTVAL As Short
		Dim GAUGEVAL As Short
		
		TEMPSTR = ""
		' Errors are ignored for the whole read, so a short or damaged file raises no message and
		' reading carries on with the next statement.
		On Error Resume Next
		' Automatic recalculation stays off after a load, as CMD_OPEN_Click also ensures.
		CALC_OK = FNCT_GLOBAL.FALSE_
		
		INUM = FreeFile
		FileOpen(INUM, DATAFILE, OpenMode.Input)
		
		' The version tag and the program version line are read and discarded.
		Input(INUM, TEMPSTR)
		' VERSION INFORMATION
		TEMPSTR = LineInput(INUM)
		
		' EXTRACT GLOBAL VALUES
		Input(INUM, COUNTVAL)
		' Number Of Global Values
		Input(INUM, GAUGEVAL) ' Number Of Gauge Values
		' Skips GAUGEVAL + 1 gauge entries and then COUNTVAL - 99 calculation entries: GAUGEVAL =
		' 3 and COUNTVAL = 102 skip four and then three fields, and a COUNTVAL below 100 skips
		' none.
		For LCTR = 0 To GAUGEVAL
			' Gauge Values
			Input(INUM, TEMPSTR)
		Next LCTR
		For LCTR = 100 To COUNTVAL
			' Calculation ID Values
			Input(INUM, TEMPSTR)
		Next LCTR
		
		' Extract the Data From The Form's Data File..
		Input(INUM, TDATA)
		' Each value is shown with up to ten decimals and no trailing zeros, so 2.5 shows as 2.5.
		DAT_X1.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X2.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_Y1.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X1Y1.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X2Y1.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_Y2.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X1Y2.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X2Y2.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_Y.Text = Format(TDATA, "0.##########")
		Input(INUM, TEMPSTR) ' SELECTED LIST ITEM
		' Set_List receives the caption written by Save_Data; the next read takes the old window
		' placement number, which is discarded.
		FNCT_LIST.Set_List(LST_METHOD, TEMPSTR)
		' LIST ITEM TITLE IN FORM
		Input(INUM, I) ' WINDOW PLACEMENT MODE
		
		' EXTRACT LOCAL VALUES
		LOCAL_TITLE = LineInput(INUM)
		LOCAL_PROJECT = LineInput(INUM)
		LOCAL_PREPARED = LineInput(INUM)
		LOCAL_REVIEWED = LineInput(INUM)
		' The notes are read last through CalcNotes.Notes_IO, after the four single-line fields.
		LOCAL_NOTES = CalcNotes.Notes_IO(INUM)
		FileClose(INUM)
		
		On Error GoTo 0
		
		' Results are blanked and marked stale, since the loaded inputs have not been calculated.
		Call Clear_Form()
		
	End Sub

	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
		
		Dim DCASE As Long
		
		DCASE = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
		' Enables exactly the boxes that the chosen mode reads or fills in Calculate, then lets
		' CK_Calc recalculate or clear.
		Select Case DCASE
			
			' X mode uses X1, X2 and X with the Y1 row values X1Y1 and X2Y1, and fills DAT_XY1.
			Case 0 ' X1
				DAT_X1.Enabled = True
				DAT_X2.Enabled = True
				DAT_X.Enabled = True
				
				DAT_X1Y1.Enabled = True
				DAT_X2Y1.Enabled = True
				DAT_XY1.Enabled = True
				
				LBL_X1.Enabled = True
				LBL_X.Enabled = True
				LBL_X2.Enabled = True
				
				DAT_Y1.Enabled = False
				DAT_Y2.Enabled = False
				DAT_X1Y2.Enabled = False
				DAT_X2Y2.Enabled = False
				DAT_Y.Enabled = False
				DAT_XY2.Enabled = False
				DAT_X1Y.Enabled = False
				DAT_X2Y.Enabled = False
				DAT_XY.Enabled = False
				
				LBL_Y1.Enabled = True
				LBL_Y.Enabled = True
				LBL_Y2.Enabled = True
				
			' Y mode uses Y1, Y2 and Y with the X1 column values X1Y1 and X1Y2, and fills DAT_X1Y.
			Case 1 ' Y
				DAT_Y1.Enabled = True
				DAT_Y2.Enabled = True
				DAT_Y.Enabled = True
				
				DAT_X1Y1.Enabled = True
				DAT_X1Y2.Enabled = True
				DAT_X1Y.Enabled = True
				
				LBL_Y1.Enabled = True
				LBL_Y.Enabled = True
				LBL_Y2.Enabled = True
				
				DAT_X1.Enabled = False
				DAT_X2.Enabled = False
				DAT_X.Enabled = False
				DAT_X2Y1.Enabled = False
				DAT_X2Y2.Enabled = False
				DAT_XY1.Enabled = False
				DAT_XY2.Enabled = False
				DAT_X2Y.Enabled = False
				DAT_XY.Enabled = False
				
				LBL_X1.Enabled = True
				LBL_X.Enabled = True
				LBL_X2.Enabled = True
				
			Case 2 ' X/Y
				DAT_X1.Enabled = True
				DAT_X2.Enabled = True
				DAT_X.Enabled = True
				DAT_Y1.Enabled = True
				DAT_Y2.Enabled = True
				DAT_Y.Enabled = True
				
				DAT_X1Y1.Enabled = True
				DAT_X1Y2.Enabled = True
				DAT_X1Y.Enabled = True
				DAT_X2Y1.Enabled = True
				DAT_X2Y2.Enabled = True
				DAT_X2Y.Enabled = True
				DAT_XY1.Enabled = True
				DAT_XY2.Enabled = True
				DAT_XY.Enabled = True
				
				LBL_X1.Enabled = True
				LBL_X2.Enabled = True
				LBL_X.Enabled = True
				LBL_Y1.Enabled = True
				LBL_Y2.Enabled = True
				LBL_Y.Enabled = True
		End Select
		
		' Switching mode after a calculation reruns it for the new mode, messages included; before
		' any calculation it only clears results.
		CK_Calc()
		
	End Sub
	
	Public Sub Clear_All()

		' Turns off automatic recalculation until the next Calculate.
		CALC_OK = FNCT_GLOBAL.FALSE_

		DAT_X1.Text = ""
		DAT_X2.Text = ""
		DAT_X.Text = ""
		DAT_Y1.Text = ""
		DAT_X1Y1.Text = ""
		DAT_X2Y1.Text = ""
		DAT_Y2.Text = ""
		DAT_X1Y2.Text = ""
		DAT_X2Y2.Text = ""
		DAT_Y.Text = ""

		' Project notes are cleared as well, so they do not carry into the next calculation.
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""

		Clear_Form()

		' Clear The Data File Location & the Main Form Display
		FILENAME = ""
		' With FILENAME empty, CMD_CLOSE_Click no longer prompts to save.
		Me.Text = "Value Extrapolation..."

	End Sub
	
	''' <summary>
	''' Shared path for Enter keys and method changes: once CALC_OK is set it reruns the full
	''' Calculate through CMD_CALC_Click, messages included; otherwise it only blanks the results.
	''' </summary>
	Sub CK_Calc()
		If CALC_OK Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			Clear_Form()
		End If
	End Sub
	
	Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
		
		If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, FNCT_GLOBAL.TRUE_) = 13 Then CK_Calc()
		
	End Sub

	''' <summary>
	''' Reads the layout that Save_Data writes, in the same order, and leaves the form with blank,
	''' stale results.
	''' </summary>
	Sub Get_GC60(ByRef DATAFILE As String)
		
		' This routine reads values saved for the version noted into the form.
		Dim TDATA As Double
		Dim INUM As Short
		Dim TEMPSTR As String
		
		TEMPSTR = ""
		' Errors are ignored, so a short file raises no message and reading continues with the
		' next statement.
		On Error Resume Next
		CALC_OK = FNCT_GLOBAL.FALSE_
		
		INUM = FreeFile
		FileOpen(INUM, DATAFILE, OpenMode.Input)
		
		' Discards the version tag and the program version line written first by Save_Data.
		Input(INUM, TEMPSTR) ' VERSION INFORMATION
		TEMPSTR = LineInput(INUM)
		
		' Extract the Data From The Form's Data File..
		Input(INUM, TDATA)
		' Values come back in Save_Data's order and are redisplayed with up to ten decimals.
		DAT_X1.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X2.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_Y1.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X1Y1.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X2Y1.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_Y2.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X1Y2.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_X2Y2.Text = Format(TDATA, "0.##########")
		Input(INUM, TDATA)
		DAT_Y.Text = Format(TDATA, "0.##########")
		Input(INUM, TEMPSTR) ' SELECTED LIST ITEM
		
		' The stored caption selects the method.
		FNCT_LIST.Set_List(LST_METHOD, TEMPSTR)
		
		' EXTRACT LOCAL VALUES
		LOCAL_TITLE = LineInput(INUM)
		LOCAL_PROJECT = LineInput(INUM)
		LOCAL_PREPARED = LineInput(INUM)
		LOCAL_REVIEWED = LineInput(INUM)
		LOCAL_NOTES = CalcNotes.Notes_IO(INUM)
		
		FileClose(INUM)
		
		On Error GoTo 0
		
		Call Clear_Form()
		
	End Sub

	Private Sub CalcExtrapolate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

		LST_METHOD.Focus()

	End Sub

	''' <summary>
	''' Returns 1 when a reader ran, 0 for CANCEL and -1 for an unknown tag; in the last two cases
	''' the form is left untouched.
	''' </summary>
	Public Function File_Router(ByVal file_path As String, ByVal ver_str As String) As Short

		File_Router = 0

		Select Case ver_str

			' Older files go through Get_GC50, which skips the extra header and placement fields.
			Case "GC50_XTR"

				Get_GC50(file_path)
				File_Router = 1

			Case VER_NO

				Get_GC60(file_path)
				File_Router = 1

			' A CANCEL string loads nothing and keeps the result at 0.
			Case "CANCEL"

			Case Else

				File_Router = -1

		End Select

	End Function

	Private Sub CMD_CON_MEN_Click( ByVal sender As Object,  ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
		 FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
	End Sub

	''' <summary>
	''' The duplicate is a separate instance with its own FILENAME, CALC_OK and notes state.
	''' </summary>
	Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click

		' Create An instance of the calculation form.
		Dim CALC_FORM As New CalcExtrapolate

		' Duplicate the current form without filename and caller
		FNCT_FORMS.Open_Duplicate_Form(Me, CALC_FORM)

	End Sub

End Class
