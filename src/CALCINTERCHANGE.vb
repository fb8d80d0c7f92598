Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Friend Class CalcInterchange
    Inherits System.Windows.Forms.Form
	
	Dim CALC_DONE As Short
	
	Dim CANCEL_OK As Short
    Dim FORM_LOADING As Short
    Dim CHANGED As Short
    Dim FIRST_PAINT As Short
    Dim CALC_OK As Short
    Dim LOAD_OK As Short
	
	Dim ROE As Single
	Dim PATM As Single
	Dim ZF As Single
	
	Dim FILENAME As String
	Dim FRM_INI_PATH As String
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String
	Dim LOCAL_PROJECT As String
	Dim LOCAL_PREPARED As String
	Dim LOCAL_REVIEWED As String
	Dim IGNORE_SUBSTITUTE_GAS As Long
	
	Const VER_NO As String = "GC60_CHG"
	
	Const FORMNO As Short = 113
	Const FORM_TITLE As String = "Interchangeability"
	Const FILE_EXT As String = "xch"
	
	''' <summary>
	''' Computes every result from the four entry boxes, two unit lists and the substitute list,
	''' writes them to DAT_CALC and sets CALC_DONE; any failed check or AGA-36 error exits early, so
	''' DAT_CALC stays as CMD_CALC_Click's Clear_Form left it, empty with CALC_DONE 0.
	''' </summary>
	Private Sub Calculate()
		
		Dim CKNOY_A, CKNOE_A As Double
		Dim H_TDIV, H_PDIV, H_BDIV As Double
		Dim G_PRPA, G_FPRPA, G_YPRPA, G_HPRPA, G_APRPA, G_HBTU As Double
		Dim HV_A_FACT, HV_S_FACT As Double
		
		Dim D_PDIV, D_BDIV As Double
        Dim p_pdiv, p_bdiv As String
		Dim SG_A_UNIT As String
		Dim SG_S_UNIT As String
		Dim SG_A_CVAL, SG_S_CVAL As Decimal 
		Dim HV_A_mjmCal As Double
		Dim HV_S_mjmCal As Double
		
        Dim AR As Short
        Dim WOBIDX_ADJ As Double
		Dim WOBIDX_SUB As Double
		Dim KNOY_SUB As Double
		
		Dim KNOYDIF As Double
		Dim USUB As Double
		
		Dim CALC_NOTES As String
		
		AR = 0
		CALC_NOTES = ""

         ' Only the substitute list is read here: -1 (the "Ignore" entry) skips every substitute
         ' check and result, 99 keeps the Wobbe, Knoy and flow comparisons but skips AGA-36, and
         ' any other value runs everything.
         IGNORE_SUBSTITUTE_GAS = FNCT_LIST.Get_List_Itemdata(LST_PRP_S)

        ' Decimal keeps the typed gravity as converted by CVal; zero or negative is rejected
        ' below.
        SG_A_CVAL = FNCT_CVAL.CVal(DAT_SG_A.Text)
        SG_S_CVAL = FNCT_CVAL.CVal(DAT_SG_S.Text)

        ' Despite its name, SG_A_UNIT holds the heating-value unit text, so the Wobbe index is
        ' labelled in that unit.
        SG_A_UNIT = UNIT_LST_HVUS_A.Text
        ' The factor converts the typed heating value into the common unit held in the *_mjmCal
        ' variables, so the two gases can be compared even with different units.
        HV_A_FACT = FNCT_CALCFACT.Calc_Fact("HVUS", SG_A_UNIT, 0)
        HV_A_mjmCal = FNCT_CVAL.CVal(DAT_HV_A.Text) * HV_A_FACT

        SG_S_UNIT = UNIT_LST_HVUS_S.Text
        HV_S_FACT = FNCT_CALCFACT.Calc_Fact("HVUS", SG_S_UNIT, 0)
        HV_S_mjmCal = FNCT_CVAL.CVal(DAT_HV_S.Text) * HV_S_FACT

        If SG_A_CVAL <= 0.0# Then
            VB.Interaction.MsgBox("Unacceptable Adjustment Gas Specific Gravity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Call DAT_SG_A.Focus()
            Exit Sub
        End If

        If HV_A_mjmCal <= 0.0# Then
            VB.Interaction.MsgBox("Unacceptable Adjustment Gas Heating Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Call DAT_HV_A.Focus()
            Exit Sub
        End If
				
        ' The substitute checks are skipped only for the "Ignore" entry, whose disabled boxes may
        ' still hold stale or empty text.
        If SG_S_CVAL <= 0.0# And IGNORE_SUBSTITUTE_GAS <> -1 Then
            VB.Interaction.MsgBox("Unacceptable Substitute Gas Specific Gravity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Call DAT_SG_S.Focus()
            Exit Sub
        End If

        If HV_S_mjmCal <= 0.0# And IGNORE_SUBSTITUTE_GAS <> -1 Then
            VB.Interaction.MsgBox("Unacceptable Substitute Gas Heating Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Call DAT_HV_S.Focus()
            Exit Sub
        End If
		
        ' Wobbe index = HV / sqrt(SG) in the common unit; H_PDIV divides the factor back out so
        ' the display is in the user's unit. Example: HV 1000, SG 0.64 gives 1000f / 0.8 = 1250f,
        ' shown as 1250 whatever f is.
        H_BDIV = HV_A_mjmCal / System.Math.Sqrt(SG_A_CVAL)
        H_PDIV = H_BDIV / HV_A_FACT
		CKNOY_A = FNCT_INTERCHANGE.Calc_Knoy_Factor_XH0202(HV_A_mjmCal, SG_A_CVAL)
		If IGNORE_SUBSTITUTE_GAS <> -1 Then
            D_BDIV = HV_S_mjmCal / System.Math.Sqrt(SG_S_CVAL)
            D_PDIV = D_BDIV / HV_S_FACT
            ' The percent difference uses both values in the common unit, so unit choice cancels.
            ' Example: 1250 vs 1200 gives 100 * 50 / 1250 = 4.00%; positive means the substitute
            ' has the lower Wobbe index.
            H_TDIV = 100.0# * (H_BDIV - D_BDIV) / H_BDIV
			CKNOE_A = FNCT_INTERCHANGE.Calc_Knoy_Factor_XH0202(HV_S_mjmCal, SG_S_CVAL)
			KNOYDIF = 100.0# * (CKNOY_A - CKNOE_A) / CKNOY_A
			
            ' Flow change factor = sqrt(SG_A / SG_S). Example: 0.64 and 0.81 give sqrt(0.790123) =
            ' 0.888889.
            USUB = System.Math.Sqrt(SG_A_CVAL / SG_S_CVAL)

            If IGNORE_SUBSTITUTE_GAS <> 99 Then
                ' Only the negative-result checks below depend on AR; the values left in the eight
                ' variables after HV_S_mjmCal are printed in the order listed in the notes below.
                AR = FNCT_INTERCHANGE.Calc_AGA_36_02(LST_PRP_A.Text, LST_PRP_S.Text, SG_A_CVAL, SG_S_CVAL, HV_A_mjmCal, HV_S_mjmCal, G_PRPA, G_FPRPA, G_YPRPA, G_HPRPA, G_APRPA, WOBIDX_ADJ, WOBIDX_SUB, KNOY_SUB, G_HBTU)

                If AR < 0 Then
                    ' -100 and -101 only move focus to the offending properties list with no
                    ' message; every other negative shows a generic error. All negatives abort
                    ' without results.
                    If AR = -100 Then
                        Call LST_PRP_A.Focus()
                    ElseIf AR = -101 Then
                        Call LST_PRP_S.Focus()
                    Else
                        VB.Interaction.MsgBox("Error Calculating AGA-36 Interchangeability Indices.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    Exit Sub
                End If
            Else
                VB.Interaction.MsgBox("The AGA-36 Interchangeability Indices Have Not Been Calculated - A Gas Properties File Is Required.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            End If
        End If
		
        ' Results are built as one CRLF text block; DAT_CALC shows it and Print_Handler prints it
        ' verbatim, so its layout is the report layout.
        p_bdiv = Format(H_PDIV, FNCT_DEC.DEC(8).FORMAT_STR)
        CALC_NOTES = "  Adjustment Gas..." & vbCrLf & "    Wobbe Index = " & p_bdiv & " " & SG_A_UNIT
        CALC_NOTES = CALC_NOTES & vbCrLf & "    Knoy Factor = " & Format(CKNOY_A, FNCT_DEC.DEC(8).FORMAT_STR) & " Btu/cf"
        If IGNORE_SUBSTITUTE_GAS <> -1 Then
            p_pdiv = Format(D_PDIV, FNCT_DEC.DEC(8).FORMAT_STR)
            CALC_NOTES = CALC_NOTES & vbCrLf & vbCrLf & "  Substitute Gas..." & vbCrLf & "    Wobbe Index = " & p_pdiv & " " & SG_S_UNIT
            CALC_NOTES = CALC_NOTES & vbCrLf & "    Knoy Factor = " & Format(CKNOE_A, FNCT_DEC.DEC(8).FORMAT_STR) & " Btu/cf"
            CALC_NOTES = CALC_NOTES & vbCrLf & vbCrLf & "  Comparisons... " & vbCrLf & "    Wobbe Index Percent Difference = " & Format(H_TDIV, "0.00") & "%"
            CALC_NOTES = CALC_NOTES & vbCrLf & "    Knoy Factor Percent Difference = " & Format(KNOYDIF, "0.00") & "%"
            CALC_NOTES = CALC_NOTES & vbCrLf & "    Flow Rate Change Factor = " & Format(USUB, FNCT_DEC.DEC(12).FORMAT_STR)
            If IGNORE_SUBSTITUTE_GAS <> 99 Then
                CALC_NOTES = CALC_NOTES & vbCrLf & vbCrLf & "    AGA Lifting Index (I_L) = " & Format(G_PRPA, "0.00000000")
                CALC_NOTES = CALC_NOTES & vbCrLf & "    AGA Flash-Back Index (I_F) = " & Format(G_FPRPA, "0.00000000")
                CALC_NOTES = CALC_NOTES & vbCrLf & "    AGA Yellow Tip Index (I_Y) = " & Format(G_YPRPA, "0.00000000") & vbCrLf
                CALC_NOTES = CALC_NOTES & vbCrLf & "    Weaver Index (J_H) = " & Format(G_HPRPA, "0.00000000")
                CALC_NOTES = CALC_NOTES & vbCrLf & "    Weaver Primary Air Index (J_A) = " & Format(G_APRPA, "0.00000000")
                ' WOBIDX_ADJ, WOBIDX_SUB and KNOY_SUB are reported as the Weaver lifting,
                ' flash-back and yellow tip indices, not as Wobbe or Knoy values.
                CALC_NOTES = CALC_NOTES & vbCrLf & "    Weaver Lifting Index (J_L) = " & Format(WOBIDX_ADJ, "0.00000000")
                CALC_NOTES = CALC_NOTES & vbCrLf & "    Weaver Flash-Back Index (J_F) = " & Format(WOBIDX_SUB, "0.00000000")
                CALC_NOTES = CALC_NOTES & vbCrLf & "    Weaver Yellow Tip Index (J_Y) = " & Format(KNOY_SUB, "0.00000000")
                CALC_NOTES = CALC_NOTES & vbCrLf & "    Weaver CO Index (J_I) = " & Format(G_HBTU, "0.00000000")
            End If
        End If

        DAT_CALC.Text = CALC_NOTES
        ' CALC_DONE tells Print_Handler to include the results; removing the asterisks from the
        ' button caption marks the results as current.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
	End Sub
	
    ''' <summary>
    ''' Clearing first means a failed calculation never leaves old results showing; CALC_OK = 1 lets
    ''' Enter in any input recalculate through CK_Calc from now on.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		Call Clear_Form()
        CALC_OK = 1
		Call Calculate()
	End Sub
	
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		' CANCEL_OK = 1 makes FormClosed skip writing the ini state file.
		CANCEL_OK = 1
		Me.Close()
	End Sub
	
	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Call Clear_All()
	End Sub
	
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		
		Dim ANS As Short
		
		' The prompt appears only when the form has a file name and CHANGED is nonzero; CHANGED is
		' set by Clear_Form and reset on the first Paint, after a save and after opening a file.
		If FILENAME <> "" And CHANGED Then
			ANS = VB.Interaction.MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "LantaNia Message...")
			' A Cancel answer keeps the form open.
			If ANS = MsgBoxResult.Cancel Then Exit Sub
			If ANS = MsgBoxResult.Yes Then Call Save_Data(FILENAME)
		End If
		
		' CANCEL_OK = 0 makes FormClosed save the current inputs to the ini state file.
		CANCEL_OK = 0
		Me.Close()
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Me.Name)
	End Sub
	
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Call FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub
	
	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		
		' Only a True result resets CALC_OK and the title; Enter then only clears results until
		' Calculate is clicked again.
		If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = 0
			Call Clear_Form()
			CHANGED = 0
			Me.Text = "Interchangeability - " & VB.LCase(FILENAME) & "..."
		End If
		
	End Sub
	
	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        ' The print settings dialog sets APP_CANCEL when the user backs out, and printing is
        ' skipped.
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub

        Call FNCT_PRINT.Print_Calc(Me)
		
	End Sub
	
	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		
		' File_IO returns "CANCEL" when the user abandons the save dialog; otherwise FILENAME
		' names the target used below.
		If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub
		Call Save_Data(FILENAME)
		Me.Text = "Interchangeability - " & VB.LCase(FILENAME) & "..."
		
	End Sub
	
    Private Sub DAT_HV_Enter_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HV_A.Enter
        Call FNCT_FORMS.Form_Got_Focus(DAT_HV_A)
    End Sub
	
    Private Sub DAT_HV_Enter_2(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HV_S.Enter
        Call FNCT_FORMS.Form_Got_Focus(DAT_HV_S)
    End Sub

    Private Sub DAT_HV_KeyPress_1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HV_A.KeyPress
        ' Form_Key_Press_Clear returns the key pressed; Enter runs CK_Calc, so it recalculates
        ' only after Calculate has been clicked.
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then
            Call CK_Calc()
        End If
    End Sub

    Private Sub DAT_HV_KeyPress_2(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HV_S.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then
            Call CK_Calc()
        End If
    End Sub
	
    Private Sub DAT_SG_Enter_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SG_A.Enter
        Call FNCT_FORMS.Form_Got_Focus(DAT_SG_A)
    End Sub

    Private Sub DAT_SG_Enter_2(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SG_S.Enter
        Call FNCT_FORMS.Form_Got_Focus(DAT_SG_S)
    End Sub

    Private Sub DAT_SG_KeyPress_1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SG_A.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then
            Call CK_Calc()
        End If
    End Sub

    Private Sub DAT_SG_KeyPress_2(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SG_S.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then
            Call CK_Calc()
        End If
    End Sub

    Private Sub CalcWobbe_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = False Then Exit Sub
    End Sub

    ''' <summary>
    ''' FORM_LOADING stays 1 while the lists are built, so SelectedIndexChanged events fired by list
    ''' filling call Clear_Form without touching results or the button caption.
    ''' </summary>
    Private Sub CalcWobbe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = 0
        BASE_BLOCK = 1
        ZF = 1.0!

        FORM_LOADING = 1
        CALC_DONE = 0

        ' The asterisks mark results as missing or stale until Calculate succeeds.
        CMD_CALC.Text = "*** Ca&lculate ***"

        Call Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)
        Call FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 9

        Call FNCT_LIST.Make_List_Units(UNIT_LST_HVUS_A, "HVUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_HVUS_S, "HVUS", -1)

        Call Make_List("GP", LST_PRP_A, -1)
        ' The substitute list always starts with the "Ignore" entry carrying item data -1, which
        ' Calculate, Print_Handler and LST_PRP_SelectedIndexChanged test for.
        LST_PRP_S.Items.Clear()

        Call LST_PRP_S.Items.Add(New FNCT_LIST.LISTITEM("Ignore - Use Adjustment Gas Only", -1))
        Call Make_List("GP", LST_PRP_S, 0)

        With DEC(48)
            .FORMAT_STR = Set_Dec(0)
        End With

        ' FRM_INI_PATH is used again by FormClosed to build the ini file path.
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        DAT_CALC.BackColor = FNCT_COLOR.Set_VB_Color(8454143)

        FIRST_PAINT = -1
        FORM_LOADING = 0

    End Sub

    Private Sub CalcWobbe_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' CHANGED returns to 0 only on the first repaint, after Load has restored the inputs.
        If FIRST_PAINT Then
            CHANGED = 0
            FIRST_PAINT = 0
        End If
    End Sub

    Private Sub CalcWobbe_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The ini file is written with the same layout as a saved calculation, through Save_Data.
        If CANCEL_OK = 0 Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)

        ' BASE_BLOCK goes back to 0 here after being set to 1 in Load.
        BASE_BLOCK = 0

    End Sub
	
	''' <summary>
	''' Writes one calculation in the order Get_GC60 reads it: two version lines, four numbers, two
	''' unit names, two list texts, then the four notes header fields and the notes. Both methods
	''' must change together.
	''' </summary>
	Sub Save_Data(ByRef FILE As String)
		
        Dim ofile As Short
		
		' Any I/O error stops the save, closes the file and shows a message.
		On Error GoTo SAVE_ERROR
		
		ofile = FreeFile
		FileOpen(ofile, FILE, OpenMode.Output)
        ' VER_NO on the first line is what File_Router matches to choose Get_GC60 as the reader.
        Call PrintLine(ofile, VER_NO)
        Call PrintLine(ofile, PRGM_VER)
        ' WriteLine writes the numbers in the delimited form that Input in Get_GC60 reads back;
        ' empty or invalid text is stored as whatever CVal returns.
        Call WriteLine(ofile, FNCT_CVAL.CVal(DAT_HV_A.Text))
        Call WriteLine(ofile, FNCT_CVAL.CVal(DAT_SG_A.Text))
        Call WriteLine(ofile, FNCT_CVAL.CVal(DAT_HV_S.Text))
        Call WriteLine(ofile, FNCT_CVAL.CVal(DAT_SG_S.Text))
        Call PrintLine(ofile, UNIT_LST_HVUS_A.Text)
        Call PrintLine(ofile, UNIT_LST_HVUS_S.Text)
        Call PrintLine(ofile, LST_PRP_A.Text)
        Call PrintLine(ofile, LST_PRP_S.Text)
		Call PrintLine(ofile, LOCAL_TITLE)
        Call PrintLine(ofile, LOCAL_PROJECT)
        Call PrintLine(ofile, LOCAL_PREPARED)
        Call PrintLine(ofile, LOCAL_REVIEWED)
        Call PrintLine(ofile, LOCAL_NOTES)
		FileClose(ofile)
		
		On Error GoTo 0
		CHANGED = 0
		Exit Sub
		
SAVE_ERROR:
		Resume SAVE_FAIL
SAVE_FAIL:
		On Error Resume Next
		FileClose(ofile)
		On Error GoTo 0
		VB.Interaction.MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
		
	End Sub
	
	''' <summary>
	''' Marks the form as changed and, outside loading, throws away shown results so they cannot be
	''' printed or saved against edited inputs.
	''' </summary>
	Sub Clear_Form()
		
		CHANGED = 1
		If FORM_LOADING <> 0 Then Exit Sub
		DAT_CALC.Text = ""
		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
		
	End Sub
	
    ''' <summary>
    ''' Draws the whole report on one page: headers, both gases' inputs, the result text when
    ''' CALC_DONE is set, references and notes; HasMorePages is always set False at EXIT_SUB.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        APP_CANCEL = 0

        Dim NOTES As String
        Dim PRINT_TITLE As String
        Dim PRINT_PROJECT As Short, ERROR_MSG As Short

        Dim TEMP_SHORT As Short

        ERROR_MSG = 0
        TEMP_SHORT = 1
        SKIP_DATE = 0
        PRINT_EVENT = e

        ' When Do_Print_Vars fails, drawing is skipped and ERROR_MSG -1 goes to Do_Print_Msg.
        If Not Do_Print_Vars() Then
            ERROR_MSG = -1
            GoTo EXIT_SUB
        End If

        On Error GoTo PRINT_ERROR

        Call FNCT_PRINT.Calc_Line_Height(PRINT_EVENT)

        PRINT_TITLE = "Interchangeability Calculation"

        ' TEMP_SHORT is passed to every Do_* call below and, negated, to Do_Print_Prgm.
        Call Do_Print_Title(PRINT_TITLE, LOCAL_TITLE, TEMP_SHORT)
        PRINT_PROJECT = 1

        Call Do_Print_Project(PRINT_PROJECT, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, TEMP_SHORT)
        Call Do_Print_Filename(FILENAME, TEMP_SHORT)
        Call Do_Print_Calc_Title(0, TEMP_SHORT, "")

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Adjustment Gas Values...", 0.0#, TEMP_SHORT, 0)

        Call Do_One_Line("  " & LBL_PRP_A.Text, LST_PRP_A.Text, TEMP_SHORT, 0)
        Call Do_One_Line("  " & LBL_SG_A.Text, DAT_SG_A.Text, TEMP_SHORT, 0)
        Call Do_One_Line("  " & LBL_HV_A.Text, DAT_HV_A.Text & " " & UNIT_LST_HVUS_A.Text, TEMP_SHORT, 0)

        ' IGNORE_SUBSTITUTE_GAS keeps the substitute list item data read last, by a change of that
        ' list or by Calculate, so it decides whether the substitute block prints.
        If IGNORE_SUBSTITUTE_GAS <> -1 Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Substitute Gas Values...", 0.0#, TEMP_SHORT, 0)
            Call Do_One_Line("  " & LBL_PRP_S.Text, LST_PRP_S.Text, TEMP_SHORT, 0)
            Call Do_One_Line("  " & LBL_SG_S.Text, DAT_SG_S.Text, TEMP_SHORT, 0)
            Call Do_One_Line("  " & LBL_HV_S.Text, DAT_HV_S.Text & " " & UNIT_LST_HVUS_S.Text, TEMP_SHORT, 0)
        End If

        If CALC_DONE Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            NOTES = DAT_CALC.Text
            Call Do_Print_Notes("Calculated Values...", 0.0#, TEMP_SHORT, 0)
            Call Do_Print_Notes(NOTES, 0.0#, TEMP_SHORT, 0)
        End If

        Call Do_Print_Notes_Title(TEMP_SHORT)

        If CALC_DONE = False Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0.0#, TEMP_SHORT, 0)
        Else
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Comments:", 0.0#, TEMP_SHORT, 0)

            Call Do_Print_Notes("These values are only valid within the constraints of the specified calculation method.", 0.1, TEMP_SHORT, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0.0#, TEMP_SHORT, 0)
        Call Do_Print_Notes("Wobbe Index - Industrial Press, Gas Engineers Handbook, 1965.", 0.1, TEMP_SHORT, 0)
        Call Do_Print_Notes("Knoy Factor - American Gas Association, Catalog No XH0202, Interchangeability - What It Means, February 2002.", 0.1, TEMP_SHORT, 0)
        Call Do_Print_Notes("Other Indices - American Gas Association, Report No 36, Interchangeability of Other Fuel Gases with Natural Gases, January 2002.", 0.1, TEMP_SHORT, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0.0#, TEMP_SHORT, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, TEMP_SHORT, 0)

        Call Do_Print_Prgm(-TEMP_SHORT)

        ' DoEvents lets a pending cancel set APP_CANCEL before the result is reported; -2 reports
        ' a cancelled print.
        Call Application.DoEvents()
        If APP_CANCEL = True Then
            ERROR_MSG = -2
        End If

' Every path ends here: the page is closed, SetPrint is closed, the wait state is cleared and
' Do_Print_Msg reports ERROR_MSG.
EXIT_SUB:

        PRINT_EVENT.HasMorePages = False

        Call SetPrint.Close()

        On Error GoTo 0

        Call Set_App_Wait(False)
        Call Do_Print_Msg(ERROR_MSG)

        Exit Sub

PRINT_ERROR:

        ' Only a Cancel answer stops printing with ERROR_MSG -3; any other answer falls through to
        ' Resume, which retries the statement that failed.
        If VB.Interaction.MsgBox("Unknown Print Error.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            ERROR_MSG = -3
            Resume EXIT_SUB
        End If

        Resume

    End Sub
	
	''' <summary>
	''' Resets inputs, both properties lists, the notes fields and the file name, so a later Close
	''' has no file to prompt about.
	''' </summary>
	Sub Clear_All()
		
        CALC_OK = 0

        DAT_HV_A.Text = ""
        DAT_SG_A.Text = ""
        DAT_HV_S.Text = ""
        DAT_SG_S.Text = ""

        ' Selecting "None" fires SelectedIndexChanged, which enables or fills the boxes according
        ' to that entry's item data.
        Call Set_List(LST_PRP_A, "None")
        Call Set_List(LST_PRP_S, "None")

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

		Call Clear_Form()
		
		FILENAME = ""
        Me.Text = "Interchangeability..."
	End Sub
	
	''' <summary>
	''' Enter in an input recalculates only once Calculate has been clicked since the last load,
	''' open or clear; otherwise it just invalidates results.
	''' </summary>
	Sub CK_Calc()
		
        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
	End Sub
	
    Private Sub LST_PRP_SelectedIndexChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_PRP_A.SelectedIndexChanged
        Call LST_PRP_SelectedIndexChanged(DAT_SG_A, DAT_HV_A, UNIT_LST_HVUS_A, LST_PRP_A)
    End Sub

    ''' <summary>
    ''' Shared by both gas groups: reads the chosen list's item data and either disables entry (-1),
    ''' enables manual entry (99), or fills gravity, heating value and unit from the gas properties
    ''' file and locks them.
    ''' </summary>
    Private Sub LST_PRP_SelectedIndexChanged(ByVal DAT_SG As System.Windows.Forms.TextBox, ByVal DAT_HV As System.Windows.Forms.TextBox, ByVal UNIT_LST_HVUS As System.Windows.Forms.ComboBox, ByVal LST_PRP As System.Windows.Forms.ComboBox)

        Dim MOLE_PER(23) As Single
        Dim HV As Single
        Dim SG As Single
        Dim ISO_SG, ISO_HV As Single

        Dim FILE_UNITS, FILE_LOC As String

        Dim typ As Short
        Dim ITEM_DATA As Long
        Dim GP_FILE As String
        Dim ISO_HV_UNITS As String

        typ = 0
        FILE_UNITS = ""
        ISO_HV_UNITS = ""
        FILE_LOC = ""

        ' Only the substitute list updates the field; the adjustment list's item data is used
        ' locally.
        ITEM_DATA = FNCT_LIST.Get_List_Itemdata(LST_PRP)
        If LST_PRP Is LST_PRP_S Then IGNORE_SUBSTITUTE_GAS = ITEM_DATA

        GP_FILE = LST_PRP.Text

        Select Case ITEM_DATA
            Case -1
                ' For "Ignore" the old text is left in the disabled boxes; Calculate skips them.
                DAT_SG.Enabled = False
                DAT_HV.Enabled = False
                UNIT_LST_HVUS.Enabled = False

            Case 99
                DAT_SG.Enabled = True
                DAT_HV.Enabled = True
                UNIT_LST_HVUS.Enabled = True

            Case Else
                ' Get_GP returning 0 means the file could not be read; the boxes are emptied and
                ' left in their current enabled state, so Calculate rejects the empty values.
                If FNCT_GP.Get_GP(0, GP_FILE, MOLE_PER, HV, ISO_HV_UNITS, ISO_HV, FILE_UNITS, ISO_SG, typ, SG, 1) = 0 Then
                    VB.Interaction.MsgBox("Error Reading Gas Properties File " & GP_FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_SG.Text = ""
                    DAT_HV.Text = ""
                    UNIT_LST_HVUS.Text = ""
                Else
                    ' Gravity shows with DEC(12) and heating value with DEC(8), the same formats
                    ' Get_GC60 uses, and the boxes are locked so file values are not edited by
                    ' hand.
                    DAT_SG.Text = Format(ISO_SG, FNCT_DEC.DEC(12).FORMAT_STR)
                    DAT_HV.Text = Format(HV, FNCT_DEC.DEC(8).FORMAT_STR)
                    Call Set_List(UNIT_LST_HVUS, ISO_HV_UNITS)

                    DAT_SG.Enabled = False
                    DAT_HV.Enabled = False
                    UNIT_LST_HVUS.Enabled = False
                End If
        End Select

        ' DoEvents lets the filled and disabled boxes repaint before Clear_Form drops old results.
        Call System.Windows.Forms.Application.DoEvents()

        Call Clear_Form()
    End Sub

    Private Sub LST_PRP_SelectedIndexChanged_2(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_PRP_S.SelectedIndexChanged
        Call LST_PRP_SelectedIndexChanged(DAT_SG_S, DAT_HV_S, UNIT_LST_HVUS_S, LST_PRP_S)
    End Sub

    Private Sub UNIT_LST_HVUS_SelectedIndexChanged_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_HVUS_A.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_HVUS_SelectedIndexChanged_2(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_HVUS_S.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_HVUS_KeyPress_1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_HVUS_A.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_HVUS_KeyPress_2(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_HVUS_S.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then
            Call CK_Calc()
        End If

    End Sub

    ''' <summary>
    ''' Reads a file written by Save_Data, field by field in the same order, and ends with
    ''' Clear_Form so loaded inputs show no results.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String)
        Dim ifile As Short, save_ver As String
        Dim TEMP_SINGLE As Single

        save_ver = ""
        ' A missing, short or malformed file stops the load with a message and clears the form;
        ' File_Router then reports nothing loaded.
        LOAD_OK = 0
        On Error GoTo LOAD_ERROR

        CALC_OK = False
        ifile = FreeFile()
        Call FileOpen(ifile, DATAFILE, OpenMode.Input)

        ' Input consumes the VER_NO line and LineInput the program version line; neither is
        ' checked here because File_Router already matched the version.
        Call Input(ifile, save_ver)
        save_ver = LineInput(ifile)

        ' Numbers come back as Single and are reformatted, so digits beyond Single precision are
        ' lost on reload.
        Call Input(ifile, TEMP_SINGLE)
        DAT_HV_A.Text = Format(TEMP_SINGLE, FNCT_DEC.DEC(8).FORMAT_STR)

        Call Input(ifile, TEMP_SINGLE)
        DAT_SG_A.Text = Format(TEMP_SINGLE, FNCT_DEC.DEC(12).FORMAT_STR)

        Call Input(ifile, TEMP_SINGLE)
        DAT_HV_S.Text = Format(TEMP_SINGLE, FNCT_DEC.DEC(8).FORMAT_STR)

        Call Input(ifile, TEMP_SINGLE)
        DAT_SG_S.Text = Format(TEMP_SINGLE, FNCT_DEC.DEC(12).FORMAT_STR)

        save_ver = LineInput(ifile)
        Call FNCT_LIST.Set_List(UNIT_LST_HVUS_A, save_ver)
        save_ver = LineInput(ifile)
        Call FNCT_LIST.Set_List(UNIT_LST_HVUS_S, save_ver)

        save_ver = LineInput(ifile)
        ' If restoring a list changes its selection, LST_PRP_SelectedIndexChanged runs and refills
        ' the boxes from that gas properties file, overriding the numbers just loaded.
        Call FNCT_LIST.Set_List(LST_PRP_A, save_ver)
        save_ver = LineInput(ifile)
        Call FNCT_LIST.Set_List(LST_PRP_S, save_ver)

        LOCAL_TITLE = LineInput(ifile)
        LOCAL_PROJECT = LineInput(ifile)
        LOCAL_PREPARED = LineInput(ifile)
        LOCAL_REVIEWED = LineInput(ifile)

        ' LOCAL_NOTES is the last field written by Save_Data and is read back through
        ' CalcNotes.Notes_IO.
        LOCAL_NOTES = CalcNotes.Notes_IO(ifile)

        FileClose(ifile)

        On Error GoTo 0
        Call Clear_Form()
        LOAD_OK = 1
        Exit Sub

LOAD_ERROR:
        Resume LOAD_FAIL
LOAD_FAIL:
        On Error Resume Next
        FileClose(ifile)
        On Error GoTo 0
        VB.Interaction.MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        Call Clear_All()
    End Sub
	
    Private Sub LST_PRP_A_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_PRP_A.KeyPress, LST_PRP_S.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            Call CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Chooses the reader by the version string taken from a file's first line; only VER_NO loads,
    ''' any other string gives -1 and loads nothing.
    ''' </summary>
    Function File_Router(ByVal file_name As String, ByVal ver_str As String) As Short
        ' * Return Values
        '  0 = Cancel Button Hit Or File Read Error
        '  1 = Loaded Data
        ' -1 = No File Version Match
        '------------------------
        Dim TEMP_SHORT As Short

        TEMP_SHORT = 0

        Select Case ver_str

            Case VER_NO
                Call Get_GC60(file_name)
                If LOAD_OK Then TEMP_SHORT = 1

            Case "CANCEL"
                Exit Function

            Case Else
                TEMP_SHORT = -1

        End Select

        File_Router = TEMP_SHORT

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' The new form's constructor makes it an MDI child of LantaNia, like this one;
        ' Open_Duplicate_Form gets both this form and the new form.
        Dim TEMP_FORM As New CalcInterchange

        Call FNCT_FORMS.Open_Duplicate_Form(Me, TEMP_FORM)

    End Sub

End Class
