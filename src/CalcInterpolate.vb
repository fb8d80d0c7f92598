Partial Friend Class CalcInterpolate
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Path of the calculation file last opened or saved. It is empty for an unsaved calculation,
	''' and then Close does not offer to save.
	''' </summary>
	Private FILENAME As String
	''' <summary>
	''' Set True at the end of Load and set False by the first Paint.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	
	''' <summary>
	''' Nonzero once Calculate has been clicked. While set, pressing Enter in an input recalculates
	''' through CK_Calc. Open, Clear and either loader reset it.
	''' </summary>
	Private CALC_OK As Short
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	''' <summary>
	''' Nonzero when the result boxes hold values from a finished Calculate. Clear_Form resets it,
	''' and Print_Handler uses it to choose between the result notes and "Calculation Not
	''' Completed".
	''' </summary>
	Private CALC_DONE As Short
	''' <summary>
	''' Nonzero when the form is closing through Cancel. FormClosed then skips writing the .ini
	''' state file.
	''' </summary>
	Private CANCEL_OK As Short
	Private FRM_INI_PATH As String
	''' <summary>
	''' Set while Load runs, so that Clear_Form does not wipe results or relabel the Calculate
	''' button during setup.
	''' </summary>
	Private FORM_LOADING As Short
	''' <summary>
	''' Set by every Clear_Form call and cleared by the first Paint, an Open and a Save. Close asks
	''' about saving only while it is nonzero.
	''' </summary>
	Private CHANGED As Short
	''' <summary>
	''' Set True by Save_Data only when the file was written and closed.
	''' </summary>
	Private SAVE_OK As Short
	
	''' <summary>
	''' Written as the first line of every saved file. File_Router compares it with the tag read
	''' back to choose Get_GC60.
	''' </summary>
	Const VER_NO As String = "GC60_INT"

	''' <summary>
	''' The same value is passed to Place_Form on load and to Save_Form on close.
	''' </summary>
	Const FORMNO As Short = 64
	Const FORM_TITLE As String = "Value Interpolation"
	Const FILE_EXT As String = "ntr"

	''' <summary>
	''' Reads all ten inputs and checks the query point against its bounds for the chosen style. It
	''' then interpolates and writes only the result boxes that belong to that style. VERBOSE
	''' chooses between a message plus focus on the bad field and a silent exit. If the range check
	''' fails, CALC_DONE stays as Clear_Form left it, so the printout reports the calculation as not
	''' completed.
	''' </summary>
	Private Sub Calculate(ByRef VERBOSE As Short)
		Dim X1, X2, Y1, Y2, X, Y As Double
		Dim X1Y1, X2Y1, X1Y2, X2Y2, XY, XY2 As Double

		Dim LIST As Short
		X1 = CVal(DAT_X1.Text)
		X2 = CVal(DAT_X2.Text)
		Y1 = CVal(DAT_Y1.Text)
		Y2 = CVal(DAT_Y2.Text)
		X = CVal(DAT_X.Text)
		Y = CVal(DAT_Y.Text)

		X1Y1 = CVal(DAT_X1Y1.Text)
		X2Y1 = CVal(DAT_X2Y1.Text)
		X1Y2 = CVal(DAT_X1Y2.Text)
		X2Y2 = CVal(DAT_X2Y2.Text)

		' The item data is 0, 1 or 2, set in Load. Any other value skips every branch below, yet
		' still marks the calculation done.
		LIST = Get_List_Itemdata(LST_METHOD)

		Select Case LIST
			Case 0
				' The check expects X1 to be the lower bound. If X1 is greater than X2, every X
				' fails, because no value is both at least X1 and at most X2.
				If X < X1 Or X > X2 Then
					If VERBOSE Then
						MsgBox("Unacceptable X Value - X Must Be Between X1 And X2.", MsgBoxStyle.Critical, "LantaNia Error...")
						DAT_X.Focus()
					End If
					Exit Sub
				End If
			Case 1
				If Y < Y1 Or Y > Y2 Then
					If VERBOSE Then
						MsgBox("Unacceptable Y Value - Y Must Be Between Y1 And Y2.", MsgBoxStyle.Critical, "LantaNia Error...")
						DAT_Y.Focus()
					End If
					Exit Sub
				End If
			' Double interpolation needs both points inside their bounds. X is checked first, so
			' an X error hides any Y error until X is fixed.
			Case 2
				If X < X1 Or X > X2 Then
					If VERBOSE Then
						MsgBox("Unacceptable X Value - X Must Be Between X1 And X2.", MsgBoxStyle.Critical, "LantaNia Error...")
						DAT_X.Focus()
					End If
					Exit Sub
				End If
				If Y < Y1 Or Y > Y2 Then
					If VERBOSE Then
						MsgBox("Unacceptable Y Value - Y Must Be Between Y1 And Y2.", MsgBoxStyle.Critical, "LantaNia Error...")
						DAT_Y.Focus()
					End If
					Exit Sub
				End If
		End Select

		Dim XY22 As Double
		Dim x_int, y_int As Double

		Select Case LIST
			' Interpolates along the Y1 row between X1 and X2. Calc_Interpolate takes the point,
			' the lower and upper bounds, then the values at those bounds. For a linear result,
			' X1=10, X2=20, X=14, X1Y1=100 and X2Y1=200 give 140.
			Case 0
				x_int = Calc_Interpolate(X, X1, X2, X1Y1, X2Y1)
				
			' Interpolates down the X1 column between Y1 and Y2, so the result is the value at
			' (X1, Y).
			Case 1
				y_int = Calc_Interpolate(Y, Y1, Y2, X1Y1, X1Y2)
				
			' Bilinear interpolation in two passes. Y is interpolated first down the X1 column
			' (y_int) and down the X2 column (XY22). Then X is interpolated between those two to
			' give XY. With X1=Y1=0, X2=Y2=10, X=Y=5 and corner values 0, 10, 20, 30 (X1Y1, X2Y1,
			' X1Y2, X2Y2), y_int=10, XY22=20, XY=15, x_int=5 and XY2=25.
			Case 2
				x_int = Calc_Interpolate(X, X1, X2, X1Y1, X2Y1)
				y_int = Calc_Interpolate(Y, Y1, Y2, X1Y1, X1Y2)

				XY22 = Calc_Interpolate(Y, Y1, Y2, X2Y1, X2Y2)
				' XY2 fills the (X, Y2) box. It is shown and printed but does not feed XY.
				XY2 = Calc_Interpolate(X, X1, X2, X1Y2, X2Y2)

				XY = Calc_Interpolate(X, X1, X2, y_int, XY22)

		End Select

		' Every result uses the format string held in the shared DEC table at index 7, so all
		' result boxes share one precision.
		Select Case LIST
			Case 0
				DAT_XY1.Text = Format(x_int, DEC(7).FORMAT_STR)
				
			Case 1
				DAT_X1Y.Text = Format(y_int, DEC(7).FORMAT_STR)
				
			Case 2
				DAT_XY1.Text = Format(x_int, DEC(7).FORMAT_STR)
				DAT_X1Y.Text = Format(y_int, DEC(7).FORMAT_STR)
				DAT_XY.Text = Format(XY, DEC(7).FORMAT_STR)
				DAT_X2Y.Text = Format(XY22, DEC(7).FORMAT_STR)
				DAT_XY2.Text = Format(XY2, DEC(7).FORMAT_STR)
				
		End Select

		' Removing the asterisks from the button caption marks the results as current. Clear_Form
		' puts them back whenever the inputs or the style change.
		CALC_DONE = 1
		CMD_CALC.Text = "Ca&lculate"
	End Sub

	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		' Clear_Form runs first so that stale results do not remain if the range check rejects the
		' input.
		Clear_Form()
		CALC_OK = 1
		Calculate(1)
	End Sub

	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Clear_All()
	End Sub

	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		' The prompt appears only for a named file with changes since the first repaint. Yes saves
		' to that file. No closes without saving it, but FormClosed still writes the .ini state
		' because CANCEL_OK is False.
		If FILENAME <> "" And CHANGED Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
					If SAVE_OK = False Then
						MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
						Exit Sub
					End If
			End Select
		End If
		CANCEL_OK = False
		Me.Close()
	End Sub

	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		CANCEL_OK = 1
		Me.Close()
	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub

	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' Get_File is passed this form and FILENAME, along with the extension and title. On
		' success the Enter shortcut is disarmed until Calculate is clicked again, and the title
		' shows the file name.
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = False
			Clear_Form()
			CHANGED = False
			Me.Text = "Value Interpolation - " & LCase(FILENAME) & "..."
		End If
	End Sub

	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		' SetPrint sets APP_CANCEL when the user backs out, and then nothing is printed.
		SetPrint.ShowDialog()
		If APP_CANCEL Then Exit Sub
		Print_Calc(Me)
	End Sub

	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' File_IO returns "CANCEL" if the user abandons the dialog. Otherwise the data is written
		' to FILENAME.
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
			Save_Data(FILENAME)
			If SAVE_OK = False Then
				MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
				Exit Sub
			End If
			Me.Text = "Value Interpolation - " & LCase(FILENAME) & "..."
		End If
	End Sub

	Private Sub DAT_X_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X.Enter
		Form_Got_Focus(DAT_X)
	End Sub

	Private Sub DAT_X_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X.KeyPress
		' The helper's result is compared with 13, the carriage-return character code, so only
		' Enter triggers CK_Calc. Every input box below uses this same pattern.
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub

	Private Sub DAT_X1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X1.Enter
		Form_Got_Focus(DAT_X1)
	End Sub

	Private Sub DAT_X1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub


	Private Sub DAT_X1Y1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X1Y1.Enter
		Form_Got_Focus(DAT_X1Y1)
	End Sub

	Private Sub DAT_X1Y1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X1Y1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub

	Private Sub DAT_X1Y2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X1Y2.Enter
		Form_Got_Focus(DAT_X1Y2)
	End Sub

	Private Sub DAT_X1Y2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X1Y2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub


	Private Sub DAT_X2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X2.Enter
		Form_Got_Focus(DAT_X2)
	End Sub

	Private Sub DAT_X2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub


	Private Sub DAT_X2Y1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X2Y1.Enter
		Form_Got_Focus(DAT_X2Y1)
	End Sub

	Private Sub DAT_X2Y1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X2Y1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub


	Private Sub DAT_X2Y2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X2Y2.Enter
		Form_Got_Focus(DAT_X2Y2)
	End Sub

	Private Sub DAT_X2Y2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X2Y2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub


	Private Sub DAT_Y_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Y.Enter
		Form_Got_Focus(DAT_Y)
	End Sub

	Private Sub DAT_Y_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Y.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub

	Private Sub DAT_Y1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Y1.Enter
		Form_Got_Focus(DAT_Y1)
	End Sub

	Private Sub DAT_Y1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Y1.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub

	Private Sub DAT_Y2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Y2.Enter
		Form_Got_Focus(DAT_Y2)
	End Sub

	Private Sub DAT_Y2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Y2.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub

	Private Sub CalcInterpolate_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		If CANCEL_OK Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = False Then Exit Sub
	End Sub

	''' <summary>
	''' The order matters here. FORM_LOADING is raised before the list is filled and before
	''' Form_Initialize runs, so that any Clear_Form call made during setup only sets CHANGED. It is
	''' lowered last.
	''' </summary>
	Private Sub CalcInterpolate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CALC_OK = False
		BASE_BLOCK = 1
		FORM_LOADING = 1
		CALC_DONE = False
		' The asterisk caption marks the results as not yet calculated. Calculate restores the
		' plain caption on success.
		CMD_CALC.Text = "*** Ca&lculate ***"

		Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

		Enable_Help_CMD(Me.Name, CMD_HELP)

		' The texts of these items are saved to files and matched again by Set_List when a file is
		' loaded. Renaming an item stops older files from reselecting their style.
		With LST_METHOD
            .Items.Clear()
            .Items.Add(New LISTITEM("Single Value Interpolation - Calculate X Value", 0))
			.Items.Add(New LISTITEM("Single Value Interpolation - Calculate Y Value", 1))
			.Items.Add(New LISTITEM("Double Value Interpolation - Calculate X & Y Values", 2))
		End With

		Form_Initialize(Me, VER_NO, FRM_INI_PATH)

		' The read-only result boxes get the colour returned by Set_VB_Color, which replaces the
		' designer's Yellow.
		DAT_X1Y.BackColor = Set_VB_Color(8454143)
		DAT_X2Y.BackColor = Set_VB_Color(8454143)
		DAT_XY.BackColor = Set_VB_Color(8454143)
		DAT_XY1.BackColor = Set_VB_Color(8454143)
		DAT_XY2.BackColor = Set_VB_Color(8454143)

		FIRST_PAINT = True
		FORM_LOADING = False
	End Sub

	Private Sub CalcInterpolate_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		' Only the first paint clears CHANGED.
		If FIRST_PAINT Then
			FIRST_PAINT = False
			CHANGED = False
		End If
	End Sub

	Private Sub CalcInterpolate_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Unless the form was cancelled, the current inputs are saved to a per-form .ini file
		' under FRM_INI_PATH, named after the form. The window placement is always saved.
		If CANCEL_OK = False Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		Save_Form(Me, FORMNO, 0, 1)
		BASE_BLOCK = False
	End Sub

	''' <summary>
	''' Writes a plain text file. The first line is the VER_NO tag, the second is PRGM_VER, then the
	''' ten inputs as numbers in the fixed order X1, X, X2, Y1, X1Y1, X2Y1, Y, Y2, X1Y2, X2Y2. After
	''' those come the style text and the five note fields. Get_GC60 reads the same order, so both
	''' must change together. Any error closes the file and ends the save without a message; SAVE_OK
	''' tells the caller whether the file was written.
	''' </summary>
	Sub Save_Data(ByRef FILE As String)
		On Error GoTo ERROR_HANDLER
		SAVE_OK = False

		Dim FNO As Short
		FNO = FreeFile()
		FileOpen(FNO, FILE, OpenMode.Output)
		PrintLine(FNO, VER_NO)
		PrintLine(FNO, PRGM_VER)

		' CVal converts each box to a number, so a blank box is stored as whatever CVal returns
		' for it, not as an empty field.
		WriteLine(FNO, CVal(DAT_X1.Text))
		WriteLine(FNO, CVal(DAT_X.Text))
		WriteLine(FNO, CVal(DAT_X2.Text))
		WriteLine(FNO, CVal(DAT_Y1.Text))
		WriteLine(FNO, CVal(DAT_X1Y1.Text))
		WriteLine(FNO, CVal(DAT_X2Y1.Text))
		WriteLine(FNO, CVal(DAT_Y.Text))
		WriteLine(FNO, CVal(DAT_Y2.Text))
		WriteLine(FNO, CVal(DAT_X1Y2.Text))
		WriteLine(FNO, CVal(DAT_X2Y2.Text))

		PrintLine(FNO, LST_METHOD.Text)
		PrintLine(FNO, LOCAL_TITLE)
		PrintLine(FNO, LOCAL_PROJECT)
		PrintLine(FNO, LOCAL_PREPARED)
		PrintLine(FNO, LOCAL_REVIEWED)
		PrintLine(FNO, LOCAL_NOTES)

		FileClose(FNO)
		SAVE_OK = True
		CHANGED = False
SAVE_END:
		On Error GoTo 0
		Exit Sub
ERROR_HANDLER:
		Resume SAVE_CLOSE
SAVE_CLOSE:
		On Error Resume Next
		FileClose(FNO)
		On Error GoTo 0
	End Sub

	''' <summary>
	''' Wipes only the five computed boxes, not the inputs. It runs after any change to inputs or
	''' style, and after loading.
	''' </summary>
	Public Sub Clear_Form()
		' CHANGED is set even during loading, before the early exit.
		CHANGED = 1
		If FORM_LOADING Then Exit Sub

		DAT_XY1.Text = ""
		DAT_X1Y.Text = ""
		DAT_XY.Text = ""
		DAT_X2Y.Text = ""
		DAT_XY2.Text = ""
		CALC_DONE = False
		CMD_CALC.Text = "*** Ca&lculate ***"
	End Sub

	''' <summary>
	''' PrintPage handler that lays out one page: header, inputs for the chosen style, notes and
	''' references. The running vertical position is kept in PRINT_Y, which is advanced by
	''' PRINT_LSPACE between blocks.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		Dim RTRN As Short

		APP_CANCEL = False
		RTRN = 0

		SKIP_DATE = False
		PRINT_EVENT = e
		On Error GoTo PRINT_ERROR

		Calc_Line_Height(PRINT_EVENT)

		Do_Print_Title("Value Interpolation Calculation", LOCAL_TITLE, 1)
		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, 1)
		Do_Print_Filename(FILENAME, 1)
		Do_Print_Calc_Title(0, 1, "")

		PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Each style prints only its own rows. The double style prints a three-by-three grid of X
        ' and Y pairs with the value at each point, including the computed boxes.
        Select Case CType(Get_List_Itemdata(LST_METHOD), Integer)
            Case 0
                Do_One_Line("Interpolation Style", "Single X Value Interpolation", 1, False)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Data Values...", 0, 1, 0)
                Do_Two_Line("  X1", DAT_X1.Text, "Value @ X1", DAT_X1Y1.Text, 1)
                Do_Two_Line("  X", DAT_X.Text, "Value @ X", DAT_XY1.Text, 1)
                Do_Two_Line("  X2", DAT_X2.Text, "Value @ X2", DAT_X2Y1.Text, 1)
            Case 1
                Do_One_Line("Interpolation Style", "Single Y Value Interpolation", 1, False)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Data Values...", 0, 1, 0)
                Do_Two_Line("  Y1", DAT_Y1.Text, "Value @ Y1", DAT_X1Y1.Text, 1)
                Do_Two_Line("  Y", DAT_Y.Text, "Value @ Y", DAT_X1Y.Text, 1)
                Do_Two_Line("  Y2", DAT_Y2.Text, "Value @ Y2", DAT_X1Y2.Text, 1)
            Case 2
                Do_One_Line("Interpolation Style", "Double X-Y Value Interpolation", 1, False)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Data Values...", 0, 1, 0)
                Do_Three_Line("  X1", DAT_X1.Text, "Y1", DAT_Y1.Text, "Value @ X1, Y1", DAT_X1Y1.Text, 1)
                Do_Three_Line("  X", DAT_X.Text, "Y1", DAT_Y1.Text, "Value @ X, Y1", DAT_XY1.Text, 1)
                Do_Three_Line("  X2", DAT_X2.Text, "Y1", DAT_Y1.Text, "Value @ X2, Y1", DAT_X2Y1.Text, 1)

                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Three_Line("  X1", DAT_X1.Text, "Y", DAT_Y.Text, "Value @ X1, Y", DAT_X1Y.Text, 1)
                Do_Three_Line("  X", DAT_X.Text, "Y", DAT_Y.Text, "Value @ X, Y", DAT_XY.Text, 1)
                Do_Three_Line("  X2", DAT_X2.Text, "Y", DAT_Y.Text, "Value @ X2, Y", DAT_X2Y.Text, 1)

                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Three_Line("  X1", DAT_X1.Text, "Y2", DAT_Y2.Text, "Value @ X1, Y2", DAT_X1Y2.Text, 1)
                Do_Three_Line("  X", DAT_X.Text, "Y2", DAT_Y2.Text, "Value @ X, Y2", DAT_XY2.Text, 1)
                Do_Three_Line("  X2", DAT_X2.Text, "Y2", DAT_Y2.Text, "Value @ X2, Y2", DAT_X2Y2.Text, 1)
        End Select

        Do_Print_Notes_Title(1)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' The text describing which values were calculated appears only when CALC_DONE is set.
        If CALC_DONE Then
            Select Case CType(Get_List_Itemdata(LST_METHOD), Integer)
                Case 0
                    Do_Print_Notes("The value at X was calculated.", 0.0, 1, 0)
                Case 1
                    Do_Print_Notes("The value at Y was calculated.", 0.0, 1, 0)
                Case 2
                    Do_Print_Notes("The value at X-Y and the values at X1-Y, X2-Y, X-Y2 were calculated.", 0.0, 1, 0)
            End Select

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Comments:", 0.0, 1, 0)
            Do_Print_Notes("These calculations are only valid for data where linear interpolation is applicable and appropriate.", 0.1, 1, 0)
        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0.0, 1, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0.0, 1, 0)
        Do_Print_Notes("Calculation Method - Derived. See the Calculation Reference for documentation.", 0.1, 1, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0.0, 1, 0)
			Do_Print_Notes(LOCAL_NOTES, 0.1, 1, 0)

			Do_Print_Prgm(-1)
			' DoEvents lets the user's cancel request arrive. If it does, RTRN becomes -2 before
			' the common exit.
			Application.DoEvents()
			If APP_CANCEL = True Then
				RTRN = -2
			Else

			End If
PRINT_END:
        ' HasMorePages is always False, so the report is always a single page. The exit closes
        ' SetPrint and reports RTRN through Do_Print_Msg.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Set_App_Wait(False)
        Do_Print_Msg(RTRN)
        Exit Sub
PRINT_ERROR:
        ' Retry re-runs the statement that failed. Cancel sets RTRN to -3 and leaves through
        ' PRINT_END.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbCritical Or vbRetryCancel Or vbDefaultButton1, "LantaNia Error...") = vbCancel Then
            APP_CANCEL = True
            RTRN = -3
            Resume PRINT_END
        Else
            Resume
        End If
    End Sub

	''' <summary>
	''' Reads the older GC50_INT file layout. It skips a header of its own before reading the same
	''' ten values in the same order as Get_GC60. Errors are ignored under On Error Resume Next, so
	''' a short or damaged file leaves the remaining fields with whatever was last read into them.
	''' </summary>
	Sub Get_GC50(ByRef DATAFILE As String)
		Dim RTRN As Short
		Dim DEFAULT_STR As String
		DEFAULT_STR = ""

		On Error Resume Next
		CALC_OK = False
		RTRN = FreeFile()
		FileOpen(RTRN, DATAFILE, OpenMode.Input)
		' Reads the version tag, then reads the rest of the following line.
		Input(RTRN, DEFAULT_STR)

		DEFAULT_STR = LineInput(RTRN)

		Dim temp As Single
		Dim IN_NO As Short
		Dim INDEX As Short

		Dim DUMMY, BASE_COMPLETE As Short

		' BASE_COMPLETE and IN_NO set how many header fields to skip. There are IN_NO+1 fields,
		' then BASE_COMPLETE-99 more, and none at all when BASE_COMPLETE is below 100.
		Input(RTRN, BASE_COMPLETE)
		Input(RTRN, IN_NO)

		For INDEX = 0 To IN_NO
			Input(RTRN, DEFAULT_STR)
		Next INDEX

		For INDEX = 100 To BASE_COMPLETE
			Input(RTRN, DEFAULT_STR)
		Next INDEX

        ' Numbers are read into a Single and shown with up to ten decimal places, with no trailing
        ' zeros.
        Input(RTRN, temp)
		DAT_X1.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X2.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_Y1.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X1Y1.Text = Format(temp, "0.##########")

		Input(RTRN, temp)
		DAT_X2Y1.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_Y.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_Y2.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X1Y2.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X2Y2.Text = Format(temp, "0.##########")

		Input(RTRN, DEFAULT_STR)
		Set_List(LST_METHOD, DEFAULT_STR)
		' This layout has one extra field after the style text. It is read and discarded.
		Input(RTRN, DUMMY)
		LOCAL_TITLE = LineInput(RTRN)
		LOCAL_PROJECT = LineInput(RTRN)
		LOCAL_PREPARED = LineInput(RTRN)
		LOCAL_REVIEWED = LineInput(RTRN)
		LOCAL_NOTES = CalcNotes.Notes_IO(RTRN)
		FileClose(RTRN)
		On Error GoTo 0
		' This clears the results and sets CHANGED, so a freshly loaded file still needs
		' Calculate.
		Clear_Form()
	End Sub

	''' <summary>
	''' Enables only the inputs and result boxes used by the chosen style. The Y labels stay enabled
	''' for style 0 and the X labels for style 1. Any other item data changes nothing except the
	''' call to Clear_Form.
	''' </summary>
	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
		Dim LIST As Long
		LIST = Get_List_Itemdata(LST_METHOD)
		Select Case LIST
			Case 0
				DAT_X1.Enabled = True
				DAT_X.Enabled = True
				DAT_X2.Enabled = True
				DAT_X1Y1.Enabled = True
				DAT_X2Y1.Enabled = True
				DAT_XY1.Enabled = True
				LBL_X1.Enabled = True
				LBL_X.Enabled = True
				LBL_X2.Enabled = True
				DAT_Y1.Enabled = False
				DAT_Y.Enabled = False
				DAT_Y2.Enabled = False
				DAT_X1Y2.Enabled = False
				DAT_X2Y2.Enabled = False
				DAT_X1Y.Enabled = False
				DAT_XY.Enabled = False
				DAT_X2Y.Enabled = False
				DAT_XY2.Enabled = False
				LBL_Y1.Enabled = True
				LBL_Y.Enabled = True
				LBL_Y2.Enabled = True
			Case 1
				DAT_Y1.Enabled = True
				DAT_X1Y1.Enabled = True
				DAT_Y.Enabled = True
				DAT_Y2.Enabled = True
				DAT_X1Y2.Enabled = True
				DAT_X1Y.Enabled = True
				LBL_Y1.Enabled = True
				LBL_Y.Enabled = True
				LBL_Y2.Enabled = True
				DAT_X1.Enabled = False
				DAT_X.Enabled = False
				DAT_X2.Enabled = False
				DAT_X2Y1.Enabled = False
				DAT_X2Y2.Enabled = False
				DAT_XY1.Enabled = False
				DAT_XY.Enabled = False
				DAT_X2Y.Enabled = False
				DAT_XY2.Enabled = False
				LBL_X1.Enabled = True
				LBL_X.Enabled = True
				LBL_X2.Enabled = True
			Case 2
				DAT_Y1.Enabled = True
				DAT_X1Y1.Enabled = True
				DAT_Y.Enabled = True
				DAT_Y2.Enabled = True
				DAT_X1Y2.Enabled = True
				DAT_X1Y.Enabled = True
				LBL_Y1.Enabled = True
				LBL_Y.Enabled = True
				LBL_Y2.Enabled = True
				DAT_X1.Enabled = True
				DAT_X.Enabled = True
				DAT_X2.Enabled = True
				DAT_X2Y1.Enabled = True
				DAT_X2Y2.Enabled = True
				DAT_XY1.Enabled = True
				DAT_XY.Enabled = True
				DAT_X2Y.Enabled = True
				DAT_XY2.Enabled = True
				LBL_X1.Enabled = True
				LBL_X.Enabled = True
				LBL_X2.Enabled = True
			Case Else
		End Select
		Clear_Form()
	End Sub

	''' <summary>
	''' Resets every input, the notes and the file name, so the next Close does not prompt to save.
	''' The selected style is left unchanged.
	''' </summary>
	Public Sub Clear_All()
		CALC_OK = False
		DAT_X1.Text = ""
		DAT_X.Text = ""
		DAT_X2.Text = ""
		DAT_Y1.Text = ""
		DAT_X1Y1.Text = ""
		DAT_X2Y1.Text = ""
		DAT_Y.Text = ""
		DAT_Y2.Text = ""
		DAT_X1Y2.Text = ""
		DAT_X2Y2.Text = ""

		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""

		Clear_Form()
		
		FILENAME = ""
		Me.Text = "Value Interpolation..."
	End Sub

	''' <summary>
	''' Enter recalculates only after Calculate has been clicked once since the last load, open or
	''' clear. Otherwise it just clears the results.
	''' </summary>
	Public Sub CK_Calc()
		If CALC_OK Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			Clear_Form()
		End If
	End Sub

	Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub

	''' <summary>
	''' Reads the layout that Save_Data writes: the tag line, the program-version line, ten numbers,
	''' the style text selected by its display text, four note lines, and the notes read through
	''' CalcNotes.Notes_IO. Errors are ignored under On Error Resume Next.
	''' </summary>
	Sub Get_GC60(ByRef DATAFILE As String)
		Dim DEFAULT_STR As String
		Dim RTRN As Short
		DEFAULT_STR = ""

		On Error Resume Next
		CALC_OK = False
		RTRN = FreeFile()
		FileOpen(RTRN, DATAFILE, OpenMode.Input)
		Input(RTRN, DEFAULT_STR)

		DEFAULT_STR = LineInput(RTRN)

		Dim temp As Double
		Input(RTRN, temp)
		DAT_X1.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X2.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_Y1.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X1Y1.Text = Format(temp, "0.##########")

		Input(RTRN, temp)
		DAT_X2Y1.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_Y.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_Y2.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X1Y2.Text = Format(temp, "0.##########")
		Input(RTRN, temp)
		DAT_X2Y2.Text = Format(temp, "0.##########")

		Input(RTRN, DEFAULT_STR)
		Set_List(LST_METHOD, DEFAULT_STR)

		LOCAL_TITLE = LineInput(RTRN)
		LOCAL_PROJECT = LineInput(RTRN)
		LOCAL_PREPARED = LineInput(RTRN)
		LOCAL_REVIEWED = LineInput(RTRN)
		LOCAL_NOTES = CalcNotes.Notes_IO(RTRN)
		FileClose(RTRN)
		On Error GoTo 0
		Clear_Form()
	End Sub

	Private Sub CalcInterpolate_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
		LST_METHOD.Focus()
	End Sub

	''' <summary>
	''' Picks a loader from the version tag. It returns 1 after either loader runs, 0 for "CANCEL",
	''' and -1 for any tag it does not recognise, in which case nothing is read.
	''' </summary>
	Function File_Router(filename As String, ver_str As String) As Short
		Select Case ver_str
			Case VER_NO
				Get_GC60(filename)
			Case "GC50_INT"
				Get_GC50(filename)
			Case "CANCEL"
				Return 0
			Case Else
				Return -1
		End Select

		Return 1
	End Function

	Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
		Show_Context_Menu(CON_MEN, sender)
	End Sub

	Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
		' A new instance attaches itself as an MDI child in its constructor. Open_Duplicate_Form
		' is given both this form and the new one.
		Dim DF As CalcInterpolate = New CalcInterpolate

		Open_Duplicate_Form(Me, DF)
	End Sub

End Class
