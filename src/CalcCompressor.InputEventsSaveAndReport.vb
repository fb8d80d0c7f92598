Partial Friend Class CalcCompressor
    Inherits System.Windows.Forms.Form

    ' LST_METHOD item data, the METHOD_NO codes Calculate switches on: 0 theoretic isentropic
    ' (adiabatic), 1 rule of thumb (Calc_Comp_ROT), 3 theoretic polytropic.
    Private Enum CALC_METHOD_COMP As Short
        COMP_TH = 0
        COMP_RT = 1
        COMP_POLY = 3
    End Enum

    ''' <summary>
    ''' Focus handling for every input box goes to Form_Got_Focus with the box itself, so each Enter
    ''' handler on this form differs only in the control it passes.
    ''' </summary>
    Private Sub DAT_PIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PIN.Enter
        Form_Got_Focus(DAT_PIN)
    End Sub


    ''' <summary>
    ''' The result of Form_Key_Press_Clear is compared with 13, the carriage-return code, so
    ''' pressing Enter in this box runs CK_Calc; any other key is left to that helper.
    ''' </summary>
    Private Sub DAT_PIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PIN.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub


    ''' <summary>
    ''' CALC_ITEM holds the index of the value being solved for, and 2 is the discharge pressure.
    ''' When this box is the target, the result written into it must not wipe the other results, so
    ''' Clear_Form is skipped only in that case.
    ''' </summary>
    Private Sub DAT_POUT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_POUT.TextChanged
        If CALC_ITEM <> 2 Then Clear_Form()
    End Sub


    Private Sub DAT_POUT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_POUT.Enter
        Form_Got_Focus(DAT_POUT)
    End Sub


    Private Sub DAT_POUT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_POUT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub


    ''' <summary>
    ''' This is the same guard as the discharge pressure box, with index 6 for power.
    ''' </summary>
    Private Sub DAT_POWER_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_POWER.TextChanged
        If CALC_ITEM <> 6 Then Clear_Form()
    End Sub


    Private Sub DAT_POWER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_POWER.Enter
        Form_Got_Focus(DAT_POWER)
    End Sub


    Private Sub DAT_POWER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_POWER.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub


    ''' <summary>
    ''' This is the same guard with index 0 for flow rate. The indexes match those tested in
    ''' Print_Handler and Get_GC50 (0, 1, 2, 5, 6).
    ''' </summary>
    Private Sub DAT_Q_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.TextChanged
        If CALC_ITEM <> 0 Then Clear_Form()
    End Sub


    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        Form_Got_Focus(DAT_Q)
    End Sub


    Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub


    ''' <summary>
    ''' Inlet temperature is never a solve target, so every edit clears the calculated values.
    ''' </summary>
    Private Sub DAT_TIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TIN.TextChanged
        Clear_Form()
    End Sub


    Private Sub DAT_TIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TIN.Enter
        Form_Got_Focus(DAT_TIN)
    End Sub


    Private Sub DAT_TIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TIN.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Like temperature, the Z box is never solved for, so every change clears the results.
    ''' </summary>
    Private Sub DAT_Z_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.TextChanged
        Clear_Form()
    End Sub


    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(DAT_Z)
    End Sub


    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub CalcCompressor_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

    End Sub
    ''' <summary>
    ''' State is set before any control is filled. A TextChanged event fired while the unit lists,
    ''' the method list and saved values are loaded then finds FORM_LOADING set, and Clear_Form
    ''' returns early without blanking anything.
    ''' </summary>
    Private Sub CalcCompressor_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = False
        BASE_BLOCK = 1
        ZF = 1

        ' Clear_Form tests this flag. It must be set before Form_Initialize fills the boxes and
        ' reset only after that call.
        FORM_LOADING = 1
        CALC_DONE = False

        ' The starred caption marks that no current result exists, and Clear_Form restores the
        ' same text whenever an input changes. The & makes L the button's access key.
        CMD_CALC.Text = "*** Ca&lculate ***"

        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        Enable_Help_CMD(Me.Name, CMD_HELP)

        Make_List_Units(UNIT_LST_QUS, "QUS", True)
        Make_List_Units(UNIT_LST_PUS, "PUS", True)
        Make_List_Units(UNIT_LST_PUS, "PUS_ABS", False)
        Make_List_Units(UNIT_LST_TUS, "TUS", True)
        Make_List_Units(UNIT_LST_ZUS, "ZUS", True)
        Make_List_Units(UNIT_LST_EUS, "EUS", True)
        Make_List_Units(UNIT_LST_POWER, "POWER", True)
        Make_List_Units(UNIT_LST_FUEL, "FUEL", True)

        ' Each entry pairs display text with a CALC_METHOD_COMP value. Get_List_Itemdata returns
        ' that value, which Save_Data stores and Print_Handler uses to choose references, so
        ' neither depends on the order of the items.
        With LST_METHOD
            Call .Items.Clear()
            Call .Items.Add(New LISTITEM("Rule of Thumb", CALC_METHOD_COMP.COMP_RT))
            Call .Items.Add(New LISTITEM("Theoretic (Adiabatic)", CALC_METHOD_COMP.COMP_TH))
            Call .Items.Add(New LISTITEM("Theoretic (Polytropic)", CALC_METHOD_COMP.COMP_POLY))
        End With


        Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        Enable_Help_CMD(Me.Name, CMD_HELP)

        ' The three boxes coloured here are the outputs that Clear_Form blanks and Print_Handler
        ' prints under Calculated Values.
        DAT_COMPR.BackColor = Set_VB_Color(&H80FFFF)
        DAT_FUELC.BackColor = Set_VB_Color(&H80FFFF)
        DAT_TOUT.BackColor = Set_VB_Color(&H80FFFF)

        FIRST_PAINT = True
        FORM_LOADING = False

    End Sub
    ''' <summary>
    ''' CHANGED is reset on every paint, so the CHANGED = 1 that Clear_Form sets during loading does
    ''' not leave the form marked as edited once it is shown.
    ''' </summary>
    Private Sub CalcCompressor_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If FIRST_PAINT Then FIRST_PAINT = False
        CHANGED = False
    End Sub

    ''' <summary>
    ''' Inputs are written to an .ini named after the form in FRM_INI_PATH unless CANCEL_OK is set.
    ''' The form placement is saved either way.
    ''' </summary>
    Private Sub CalcCompressor_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CANCEL_OK = False Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = False
    End Sub

    ''' <summary>
    ''' The form is written to FILE in a fixed order: a version line, eleven numeric inputs, seven
    ''' unit captions, CALC_ITEM, the method value, the GP block and five report strings.
    ''' </summary>
    Public Function Save_Data(ByRef FILE As String)

' Errors are ignored, so a failed open or write never stops the form from closing; the remaining
' writes simply go on.
On Error Resume Next

		'--------------------------------------------------------------------------------
		'   Purpose: M_Save
		'    Inputs: FILE--Name of file to save form data to
		'   Outputs: None
		' Called By: Form unload
		'     Calls: Write_GP, Get_List_Itemdata()
		'--------------------------------------------------------------------------------

		Dim FN As Short
		FN = FreeFile
		FileOpen(FN, FILE, OpenMode.Output)
		PrintLine(FN, VER_NO) 'Save Version Number

		' Each value goes through CVal, so the file holds numbers rather than the
		' text shown in the boxes.
		WriteLine(FN, CVal(DAT_Q.Text))
		WriteLine(FN, CVal(DAT_PIN.Text))
		WriteLine(FN, CVal(DAT_POUT.Text))
		WriteLine(FN, CVal(DAT_TIN.Text))
		WriteLine(FN, CVal(DAT_Z.Text))
		WriteLine(FN, CVal(DAT_E.Text))
        WriteLine(FN, CVal(DAT_POWER.Text))
		WriteLine(FN, CVal(DAT_FR.Text))
        WriteLine(FN, CVal(DAT_C1.Text))
        WriteLine(FN, CVal(DAT_C2.Text))
        WriteLine(FN, CVal(DAT_C3.Text))

		PrintLine(FN, UNIT_LST_QUS.Text)
		PrintLine(FN, UNIT_LST_PUS.Text)
		PrintLine(FN, UNIT_LST_TUS.Text)
		PrintLine(FN, UNIT_LST_EUS.Text)
		PrintLine(FN, UNIT_LST_POWER.Text)
		PrintLine(FN, UNIT_LST_FUEL.Text)
		PrintLine(FN, UNIT_LST_ZUS.Text)

		' The solve target and the method are stored as their numeric values, not as captions.
		PrintLine(FN, CALC_ITEM)
		PrintLine(FN, Get_List_Itemdata(LST_METHOD))

		Write_GP(FN, GP)


		PrintLine(FN, LOCAL_TITLE)
		PrintLine(FN, LOCAL_PROJECT)
		PrintLine(FN, LOCAL_PREPARED)
		PrintLine(FN, LOCAL_REVIEWED)
		PrintLine(FN, LOCAL_NOTES)

		FileClose(FN)

On Error GoTo 0

    End Function

    ''' <summary>
    ''' CHANGED is set even while loading. During loading the method then returns before touching
    ''' the results, so values being loaded are not blanked.
    ''' </summary>
    Public Sub Clear_Form()

		CHANGED = 1

		If FORM_LOADING Then Exit Sub

        ' Only the three output boxes are blanked; an input box that received a solved value keeps
        ' its text.
        DAT_COMPR.Text = ""
        DAT_FUELC.Text = ""
        DAT_TOUT.Text = ""
		' Print_Handler reads CALC_DONE to choose between naming the solved value and printing
		' "Calculation Not Completed".
		CALC_DONE = False

		CMD_CALC.Text = "*** Ca&lculate ***"

	End Sub
	''' <summary>
	''' A single-page report is built through shared print helpers that draw at PRINT_Y on the page
	''' held in PRINT_EVENT. Each section first advances PRINT_Y by PRINT_LSPACE to leave a blank
	''' line.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		'--------------------------------------------------------------------------------
		'   Purpose: Print Event Handler
		'    Inputs: sender, e
		'   Outputs: None
		'     Calls: FNCT_PRINT.Do_Print_Msg, Do_Print_Title, Do_Print_Project,
		'            Do_Print_Filename, Do_Print_Calc_Title, Do_One_Line, Do_Print_Patm,
		'            Do_Print_Notes_Title, Do_Print_Notes, Calc_Line_Height
		'--------------------------------------------------------------------------------

		Dim RV As Short
		Dim METHOD_NO As Short
		Dim TMP_BASE_PROP_OK As BASE_PROP_OK
		Dim PRINT_PAGE As Short

		RV = 0

		APP_CANCEL = 0
		PRINT_PAGE = 1
		SKIP_DATE = False

		' The helpers take no event argument, so the page event must be stored here before
		' Calc_Line_Height or any drawing call.
		PRINT_EVENT = e

		' Any failure jumps to PRINT_ERROR_UNKNOWN. There, Retry reruns the failing statement and
		' Cancel ends the print with RV = -3.
		On Error GoTo PRINT_ERROR_UNKNOWN

		'   Set up print objects
		Call Calc_Line_Height(PRINT_EVENT)

		'   Title
		Call Do_Print_Title("Compressor Values Calculation", LOCAL_TITLE, PRINT_PAGE)

		'   Project Information
		Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_PAGE)

		'   File Name
		Call Do_Print_Filename(FILENAME, PRINT_PAGE)

		Call Do_Print_Calc_Title(False, PRINT_PAGE, "")

		'   Print the Calculation Method
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_One_Line("Calculation Method", LST_METHOD.Text, PRINT_PAGE, 0)

		'   Print Operating Data
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Operating Data...", 0, PRINT_PAGE, 0)
		Call Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, PRINT_PAGE, 0)
		Call Do_One_Line("  Suction Pressure", DAT_PIN.Text & " " & UNIT_LST_PUS.Text, PRINT_PAGE, 0)
		Call Do_One_Line("  Discharge Pressure", DAT_POUT.Text & " " & UNIT_LST_PUS.Text, PRINT_PAGE, 0)
		Call Do_One_Line("  Inlet Gas Temperature", DAT_TIN.Text & " " & UNIT_LST_TUS.Text, PRINT_PAGE, 0)

		' The Z row goes through Do_Print_Patm with GP.PATM_METHOD and the label's current
		' caption, not through Do_One_Line like the other rows.
		Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PRINT_PAGE)

		Call Do_One_Line("  Efficiency", DAT_E.Text & " " & UNIT_LST_EUS.Text, PRINT_PAGE, 0)
		Call Do_One_Line("  Power", DAT_POWER.Text & " " & UNIT_LST_POWER.Text, PRINT_PAGE, 0)
		Call Do_One_Line("  Fuel Rate", DAT_FR.Text & " " & UNIT_LST_FUEL.Text, PRINT_PAGE, 0)

		' Rows C1 to C3 print only when their labels are visible, and only C1 carries a unit.
		If LBL_C1.Visible Then Call Do_One_Line("  " & LBL_C1.Text, DAT_C1.Text & " " & UNITS_C1.Text, PRINT_PAGE, 0)
		If LBL_C2.Visible Then Call Do_One_Line("  " & LBL_C2.Text, DAT_C2.Text, PRINT_PAGE, 0)
		If LBL_C3.Visible Then Call Do_One_Line("  " & LBL_C3.Text, DAT_C3.Text, PRINT_PAGE, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

		Call Do_Print_Notes("Calculated Values...", 0, PRINT_PAGE, 0)
		Call Do_One_Line("  Compression Ratio", DAT_COMPR.Text, PRINT_PAGE, 0)
		Call Do_One_Line("  Fuel Consumption", DAT_FUELC.Text, PRINT_PAGE, 0)
        Call Do_One_Line("  Outlet Temperature", DAT_TOUT.Text, PRINT_PAGE, 0)

        '   printing of Base Gas Description Data
        With TMP_BASE_PROP_OK
            ' This flag set is built fresh for each print and passed with GP, PATM and ZF to
            ' Print_Base_Props. V, SG and HV are set to 0 and the rest to 1.
            .PB = 1
            .TB = 1
            .V = 0
            .SG = 0
            .CPCV = 1
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 1
            .Z_METHOD = 1
        End With

        Call Print_Base_Props(GP, TMP_BASE_PROP_OK, PATM, ZF, PRINT_PAGE, 1)

		Call Do_Print_Notes_Title(PRINT_PAGE)

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		' The case values match CALC_ITEM. For example, CALC_ITEM = 5 with CALC_DONE true prints
		' the efficiency sentence. A value not listed prints no sentence, and CALC_DONE false
		' replaces all of them with the not-completed line.
		If CALC_DONE Then
			'   print specific paragraph based on what was solved for
			Select Case CALC_ITEM
				Case 0
					Call Do_Print_Notes("The Flow Rate value was calculated.", 0, PRINT_PAGE, 0)
				Case 1
					Call Do_Print_Notes("The Suction Pressure value was calculated.", 0, PRINT_PAGE, 0)
				Case 2
					Call Do_Print_Notes("The Discharge Pressure value was calculated.", 0, PRINT_PAGE, 0)
				Case 5
					Call Do_Print_Notes("The Efficiency value was calculated.", 0, PRINT_PAGE, 0)
				Case 6
					Call Do_Print_Notes("The Power value was calculated.", 0, PRINT_PAGE, 0)
			End Select
		Else
			Call Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_PAGE, 0)
		End If

		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("References:", 0, PRINT_PAGE, 0)

		' References follow the method value in the list item, so adiabatic and polytropic share
		' one set. A value matching neither case prints no method reference, but the atmospheric
		' pressure and Z references always print.
		METHOD_NO = Get_List_Itemdata(LST_METHOD)
		Select Case METHOD_NO
			Case CALC_METHOD_COMP.COMP_TH, CALC_METHOD_COMP.COMP_POLY
				Call Do_Print_Notes("Calculation Method - American Gas Association, GEOP Series, Compressor Station Operations, Book T-2.; McGraw-Hill Book Company, De Laval Engineering Handbook, Third Ed, 1970.; Gulf Publishing Company, Compressors Selection And Sizing, Brown, Second Ed, 1997.", 0.1, PRINT_PAGE, 0)

				Call Do_Print_Notes("Outlet Temperature - Gulf Publishing Company, Compressors Selection And Sizing, Brown, Second Ed, 1997.", 0.1, PRINT_PAGE, 0)

			Case CALC_METHOD_COMP.COMP_RT
				Call Do_Print_Notes("Calculation Method - Gulf Publishing Company, Pipe Line Rules Of Thumb, McAllister, Fourth Ed, 1998.", 0.1, PRINT_PAGE, 0)

				Call Do_Print_Notes("Outlet Temperature - Gulf Publishing Company, Pipe Line Rules Of Thumb, McAllister, Fourth Ed, 1998.", 0.1, PRINT_PAGE, 0)

		End Select

		Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PRINT_PAGE, 0)

		Call Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PRINT_PAGE, 0)

		'   User Notes
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Calculation Notes:", 0, PRINT_PAGE, 0)
		Call Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_PAGE, 0)

		'   Last call to the Do_Print_Prgm function to print the footer
		Call Do_Print_Prgm(-PRINT_PAGE)

		'   Allow other events to occur
		Call System.Windows.Forms.Application.DoEvents()

		'   If Cancel was pressed, set RV to indicate that
		If APP_CANCEL = -1 Then
			' RV goes to Do_Print_Msg: 0 when printing finished, -2 when Cancel was pressed, and
			' -3 when an error was cancelled.
			RV = -2
		End If

PRINT_EXIT:

		' HasMorePages is false on every path, so printing always ends after this page.
		PRINT_EVENT.HasMorePages = False

        ' Normal completion and a cancelled error both reach this point, so SetPrint is closed,
        ' the wait state is cleared and Do_Print_Msg gets RV exactly once.
        SetPrint.Close()

        On Error GoTo 0

        Call Set_App_Wait(False)

        Call Do_Print_Msg(RV)

        Exit Sub

PRINT_ERROR_UNKNOWN:
        ' Retry resumes at the statement that failed, so a persistent error keeps showing this box
        ' until Cancel is chosen.
        If MsgBox("Unknown Print Error.", vbRetryCancel + vbExclamation, "LantaNia Error...") = vbCancel Then
            APP_CANCEL = -1
            RV = -3
            Resume PRINT_EXIT
        Else
            Resume
        End If

    End Sub

    ''' <summary>
    ''' A saved input file is loaded into the form: a header and skipped values, eleven numeric
    ''' inputs, unit captions, the solve target, the method, the GP block and report strings. The
    ''' results are cleared at the end because nothing loaded has been calculated.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)

        Dim N As Short
        Dim RVAL As Single
        Dim NA, NB As Short
        Dim K As Short
        Dim R As String
        Dim C As Short
        Dim OLD_LIST As String
        Dim RUNIT As String

        ' Errors are ignored for the whole read, so a failed line does not stop the later reads or
        ' the final Clear_Form.
        On Error Resume Next

        CALC_OK = False

        N = FreeFile
        FileOpen(N, DATAFILE, OpenMode.Input)

        ' R is read only to move past the first item; its value is not used.
        Input(N, R)

        ' NA and NB size two runs of integers that are read into C and discarded: NB + 1 values (0
        ' to NB), then NA - 99 values (100 to NA). For example, NB = 3 and NA = 102 skip 4 and
        ' then 3 values, and an NA below 100 skips none in the second run.
        Input(N, NA)
        Input(N, NB)
        For K = 0 To NB
            Input(N, C)
        Next

        For K = 100 To NA
            Input(N, C)
        Next
        Input(N, RVAL)
        ' The format shows up to ten decimals with no trailing zeros, so 1.5 appears as "1.5".
        ' Setting Text also fires the TextChanged handlers above.
        DAT_Q.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_PIN.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_POUT.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_TIN.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_Z.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_E.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_POWER.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_FR.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_C1.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_C2.Text = Format(RVAL, "0.##########")
        Input(N, RVAL)
        DAT_C3.Text = Format(RVAL, "0.##########")

        ' Each unit caption passes through Convert_Legacy_Units before Set_List selects it in its
        ' list.
        OLD_LIST = LineInput(N)
		OLD_LIST = Convert_Legacy_Units(OLD_LIST)
        Call Set_List(UNIT_LST_QUS, OLD_LIST)
        OLD_LIST = LineInput(N)
        OLD_LIST = Convert_Legacy_Units(OLD_LIST)
        Call Set_List(UNIT_LST_PUS, OLD_LIST)
        OLD_LIST = LineInput(N)
        OLD_LIST = Convert_Legacy_Units(OLD_LIST)
        Call Set_List(UNIT_LST_TUS, OLD_LIST)
        ' The fourth unit line is held in RUNIT and applied to the Z unit list only after the file
        ' is closed.
        OLD_LIST = LineInput(N)
		RUNIT = Convert_Legacy_Units(OLD_LIST)

		OLD_LIST = LineInput(N)
        OLD_LIST = Convert_Legacy_Units(OLD_LIST)
        Call Set_List(UNIT_LST_EUS, OLD_LIST)
        OLD_LIST = LineInput(N)
        OLD_LIST = Convert_Legacy_Units(OLD_LIST)
        Call Set_List(UNIT_LST_POWER, OLD_LIST)
        OLD_LIST = LineInput(N)
        OLD_LIST = Convert_Legacy_Units(OLD_LIST)
        Call Set_List(UNIT_LST_FUEL, OLD_LIST)

        ' Calc_Click receives the label and box for the loaded index; an index outside 0, 1, 2, 5
        ' and 6 makes no call.
        Input(N, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 1
                Call Calc_Click(CALC_LBL_PIN, DAT_PIN)
            Case 2
                Call Calc_Click(CALC_LBL_POUT, DAT_POUT)
            Case 5
                Call Calc_Click(CALC_LBL_E, DAT_E)
            Case 6
                Call Calc_Click(CALC_LBL_POWER, DAT_POWER)
        End Select

        ' K is reused here to carry the method value into Set_List_Itemdata.
        Input(N, K)
        Call Set_List_Itemdata(LST_METHOD, K)

		' Read_GP_GC60 fills GP from the open file, and Set_Patm then applies the atmospheric
		' pressure method just read.
		Call Read_GP_GC60(N, GP, 0)

		Call Set_Patm(GP.PATM_METHOD)

		LOCAL_TITLE = LineInput(N)
        LOCAL_PROJECT = LineInput(N)
        LOCAL_PREPARED = LineInput(N)
        LOCAL_REVIEWED = LineInput(N)

		' The notes are read by CalcNotes.Notes_IO from the same open file, as the last read
		' before it is closed.
		LOCAL_NOTES = CalcNotes.Notes_IO(N)

        FileClose(N)

        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, RUNIT)

        ' The loaded inputs have no result yet, so the outputs are blanked and the Calculate
        ' caption is restored.
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' A change of method goes straight to CK_Calc, the same routine that Enter triggers from the
    ''' input boxes.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        CK_Calc()
    End Sub

    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
End Class
