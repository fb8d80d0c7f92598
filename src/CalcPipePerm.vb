Option Strict Off
Option Explicit On

''' <summary>
''' Estimates the gas lost through pipe walls from a list of pipe segments, a pressure and a
''' permeability, and runs the file, share and print life cycle for that calculation. Calculate
''' walks the segment list to sum an area term, scales it by base-condition and unit factors and
''' writes the result. Any input change calls Clear_Form to blank the result and star the Calculate
''' button, and CK_Calc recalculates on Enter only once Calculate has been clicked. Save_Data writes
''' a line-ordered text file that Get_GC60 reads back in the same order, and File_Router picks the
''' reader from the file's first line. On deactivate the inputs are pushed into SHARED_PIPE_DATA, on
''' first paint they can be pulled back in, and closing saves state to an ini file unless the window
''' was cancelled.
''' </summary>
Friend Class CalcPipePerm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Empty until a file is opened or saved; the Close button asks about saving only when this is
	''' set.
	''' </summary>
	Private FILENAME As String
	''' <summary>
	''' Nonzero until the first Paint has run, so shared data is pulled in once per window.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	''' <summary>
	''' Set to 1 by the Calculate button; while nonzero, pressing Enter in an input recalculates
	''' instead of only clearing the result.
	''' </summary>
	Private CALC_OK As Short
	Dim LOCAL_PROJECT As String
	Dim LOCAL_PREPARED As String
	Dim LOCAL_REVIEWED As String
	''' <summary>
	''' Set only after a successful calculation; the printed report adds a "not completed" note
	''' while it is 0.
	''' </summary>
	Dim CALC_DONE As Short
	''' <summary>
	''' When nonzero (Cancel button), deactivation shares nothing and closing skips the ini save.
	''' </summary>
	Dim CANCEL_OK As Short
	
	Dim FRM_INI_PATH As String
	''' <summary>
	''' Nonzero during Load, so Clear_Form calls made while the lists are filled leave the result
	''' field and button text alone.
	''' </summary>
	Dim FORM_LOADING As Short
	''' <summary>
	''' Set by Clear_Form after edits and reset by the first Paint, Open and Save; the Close button prompts
	''' to save only while it is nonzero.
	''' </summary>
	Dim CHANGED As Short

	''' <summary>
	''' Base pressure and temperature with their units; filled from the base-conditions dialog or a
	''' file, used by Calculate and written by Save_Data.
	''' </summary>
	Dim GP As FNCT_PROP.BASE_PROP
	
	''' <summary>
	''' Written as the first line of every saved file and matched by File_Router to choose the
	''' reader.
	''' </summary>
	Private Const VER_NO As String = "GC61_PRM"
	''' <summary>
	''' Window number used for placement, the shared-form slot and APPFORM indexing.
	''' </summary>
	Private Const FORMNO As Short = 67
	Private Const FORM_TITLE As String = "Pipe Permeation"
	Private Const FILE_EXT As String = "prm"
	
	''' <summary>
	''' Reads the inputs, converts them with Calc_Fact, sums an area term over the pipe items,
	''' validates, then writes the converted result to DAT_VOL. Any runtime error before validation,
	''' such as a malformed list item, lands in ERROR_HANDLER with a generic message and leaves
	''' DAT_VOL as Clear_Form left it.
	''' </summary>
	Private Sub Calculate()
		On Error GoTo ERROR_HANDLER

		Dim AREA As Double
		Dim D As Single
		Dim L As Single
		Dim P As Double
		Dim CTR As Short
		Dim WALL As Single
		Dim ENDPOS As Short
		Dim LEN_ENDPOS As Short
		Dim UNITS As String
		Dim LEN_UNITS As String
		Dim STR As String
		Dim COMP As String
		Dim PIPE_ID As Single
		Dim PIPE_D As Single
		Dim PIPE_L As Single
		Dim PIPE_R As Single
		Dim ID As Single
		Dim ROUGH As Single
        Dim P_PUS As Single
        Dim M_PUS As Single
        Dim KF As Double
		Dim TB_R As Single
        Dim PATM As Single
        Dim TB As Single

        ' Reference pressure in psi, divided out of KF below.
        PATM = 14.73 'psi
        ' Reference temperature of 73 in F, converted to R, multiplied into KF below.
        TB_R = Calc_T("F", "R", 73)

        Get_Comp_Values(COMP_SEG, 99, PIPE_D, PIPE_L, PIPE_R, 0, 0, 0, 0)


        ' Pressure and permeability in the units the conversion factors target; CVal of an empty
        ' box gives the value the validation below sees.
        P_PUS = CVal(DAT_P.Text) * Calc_Fact("PUS", UNIT_LST_PUS.Text, 0)
		M_PUS = CVal(DAT_PERM.Text) * Calc_Fact("PERMUS", UNIT_LST_PERMUS.Text, 0)

		AREA = 0

        ' Only items starting with "P" add area. For "P: ABC  L: 250 FT", ENDPOS is 7, STR becomes
        ' "ABC", LEN_ENDPOS is 15, the length text is "250" and LEN_UNITS is "FT".
        For CTR = 0 To COMP_SEG.Items.Count - 1
            UNITS = Trim(COMP_SEG.Items(CTR).ToString) ' This Gets The Pipe Components From The List
            COMP = Strings.Left(UNITS, 1) ' This Gets The First Letter Of The Pipe Description
            If COMP = "P" Then ' Current Item Is A Pipe Component
                ' When the "  L: " marker is missing, ENDPOS is 0 and Left with a length of -1
                ' raises an error, which goes to ERROR_HANDLER.
                ENDPOS = InStr(1, UNITS, "  L: ")
                STR = Strings.Left(UNITS, ENDPOS - 1) ' Get The Pipe Type Description
                STR = Mid(STR, 4) ' Get The Actual Pipe Specification Selected
                ' Find_D looks up the spec and returns D and WALL by reference; a spec it
                ' does not find adds nothing to AREA.
                If Find_D(STR, D, WALL, PIPE_ID, ROUGH, 0, 0) = True Then
                    LEN_ENDPOS = InStr(ENDPOS + 5, UNITS, " ") ' Find The First Blank Space After The Begin Of The Length Value
                    ' If no space follows the length, LEN_ENDPOS is 0, the Mid length is negative
                    ' and the error handler runs.
                    L = CVal(Mid(UNITS, ENDPOS + 5, LEN_ENDPOS - (ENDPOS + 5))) ' Value Between "L: " & First Space
                    LEN_UNITS = Mid(UNITS, LEN_ENDPOS + 1) ' Read All Data After The Space
                    L = L * Calc_Fact("LUS", LEN_UNITS, 0)
                    ' Each segment adds D times length over WALL, with the length already in
                    ' the converted length unit.
                    AREA = AREA + (D * L / WALL)
                End If
            End If
        Next

        Dim PB As Single
        ' Base pressure converted with the same PUS factor as the input pressure, and base
        ' temperature to R, before both are used in KF.
        PB = GP.PB * Calc_Fact("PUS", GP.PBUS, 0)
        TB = Calc_T(GP.TBUS, "R", GP.TB)

        ' Evaluated left to right; when the base pressure converts to 14.73 and TB equals TB_R,
        ' every factor after the constant cancels and KF equals that constant.
        KF = 1.780948216553288E-05 * PB / TB * TB_R / PATM

        ' Zero pressure and zero permeability pass and give a zero result; only negative values
        ' are rejected.
        If P_PUS < 0 Then
            MsgBox("Unacceptable Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
        End If

        If M_PUS < 0 Then
            MsgBox("Unacceptable Permeability Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PERM.Focus()
            Exit Sub
        End If

        ' An empty list or one with no recognised "P" items leaves AREA at 0 and stops here.
        If AREA <= 0 Then
            MsgBox("Unacceptable Segment Area Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            COMP_SEG.Focus()
            Exit Sub
        End If

        ' Every list item, not only "P" items, must yield a nonzero diameter from Get_Comp_D.
        For CTR = 0 To COMP_SEG.Items.Count - 1
            COMP = COMP_SEG.Items(CTR).ToString
            ID = Get_Comp_D(COMP)
            If ID = 0 Then
                MsgBox("Unacceptable Pipe Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_SEG.Focus()
                Exit Sub
            End If
        Next

        If TB <= 0 Then
            MsgBox("Unacceptable Base Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        If PB <= 0 Then
            MsgBox("Unacceptable Base Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' Result in the base units, then divided by the chosen volume factor and multiplied by the
        ' chosen time factor to express it as volume per selected time unit.
        P = AREA * KF * M_PUS * P_PUS

        P = P / Calc_Fact("VOLUS", UNIT_LST_VOLUS.Text, 0)
        P = P * Calc_Fact("TIMEUS", UNIT_LST_TIMEUS1.Text, 0)

        ' DEC(16) supplies the number format for the result.
        DAT_VOL.Text = Format(P, DEC(16).FORMAT_STR)

        CALC_DONE = 1

        ' Removes the asterisks Clear_Form adds, which show the result is stale.
        CMD_CALC.Text = "Ca&lculate"

Exit_Sub:
        On Error GoTo 0
        Exit Sub

ERROR_HANDLER:
        Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume Exit_Sub
    End Sub

    ''' <summary>
    ''' Works like Calculate but converts pressures to atmospheres by dividing by the "ATMOSPHERE"
    ''' factor. It sums a term built from pi times D squared over 576 times length over WALL
    ''' times 1000, then scales by the base-to-reference pressure ratio and by TB_RONN over the base
    ''' temperature.
    ''' </summary>
    Private Sub Calculate_rev2()
        On Error GoTo ERROR_HANDLER

		Dim PATM As Double = 14.73
        Dim AREA As Double
		Dim D As Single
		Dim L As Single
		Dim P As Double
		Dim CTR As Short
		Dim WALL As Single
		Dim ENDPOS As Short
		Dim LEN_ENDPOS As Short
		Dim UNITS As String
		Dim LEN_UNITS As String
		Dim STR As String
		Dim COMP As String
		Dim PIPE_ID As Single
		Dim PIPE_D As Single
		Dim PIPE_L As Single
		Dim PIPE_R As Single
		Dim ID As Single
		Dim ROUGH As Single
		Dim P_PSI As Single
		Dim M_PSI As Single
		Dim PB_PSI As Single
        Dim PATM_ATM As Single
        Dim TB_RONN As Single
        Dim TB As Single

		' Turns the 14.73 psi reference into atmospheres so it matches PB_PSI in the ratio below.
		PATM_ATM = PATM / Calc_Fact("PUS", "ATMOSPHERE", 0)
		TB_RONN = 519.67

		Get_Comp_Values(COMP_SEG, 99, PIPE_D, PIPE_L, PIPE_R, 0, 0, 0, 0)

		P_PSI = CVal(DAT_P.Text) * Calc_Fact("PUS", UNIT_LST_PUS.Text, 0) / Calc_Fact("PUS", "ATMOSPHERE", 0)
		M_PSI = CVal(DAT_PERM.Text) * Calc_Fact("PERMUS", UNIT_LST_PERMUS.Text, 0)

		AREA = 0

		For CTR = 0 To COMP_SEG.Items.Count - 1
			UNITS = Trim(COMP_SEG.Items(CTR).ToString) ' This Gets The Pipe Components From The List
			COMP = Strings.Left(UNITS, 1) ' This Gets The First Letter Of The Pipe Description
			If COMP = "P" Then ' Current Item Is A Pipe Component
				ENDPOS = InStr(1, UNITS, "  L: ")
				STR = Strings.Left(UNITS, ENDPOS - 1) ' Get The Pipe Type Description
				STR = Mid(STR, 4) ' Get The Actual Pipe Specification Selected
                If Find_D(STR, D, WALL, PIPE_ID, ROUGH, 0, 0) = True Then
                    LEN_ENDPOS = InStr(ENDPOS + 5, UNITS, " ") ' Find The First Blank Space After The Begin Of The Length Value
                    L = CVal(Mid(UNITS, ENDPOS + 5, LEN_ENDPOS - (ENDPOS + 5))) ' Value Between "L: " & First Space
                    LEN_UNITS = Mid(UNITS, LEN_ENDPOS + 1) ' Read All Data After The Space
                    L = L * Calc_Fact("LUS", LEN_UNITS, 0)
                    ' Each segment adds pi D²/576 times L over WALL·1000; the item text is
                    ' parsed exactly as in Calculate.
                    AREA = AREA + 3.141592654 * D ^ 2 / 576 * L / (WALL * 1000)
                End If
            End If
        Next

        PB_PSI = GP.PB * Calc_Fact("PUS", GP.PBUS, 0) / Calc_Fact("PUS", "ATMOSPHERE", 0)
        TB = Calc_T(GP.TBUS, "R", GP.TB)

        If P_PSI < 0 Then
            MsgBox("Unacceptable Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
        End If

        If M_PSI < 0 Then
            MsgBox("Unacceptable Permeability Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PERM.Focus()
            Exit Sub
        End If

        If AREA <= 0 Then
            MsgBox("Unacceptable Segment Area Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            COMP_SEG.Focus()
            Exit Sub
        End If

        For CTR = 0 To COMP_SEG.Items.Count - 1
            COMP = COMP_SEG.Items(CTR).ToString
            ID = Get_Comp_D(COMP)
            If ID = 0 Then
                MsgBox("Unacceptable Pipe Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_SEG.Focus()
                Exit Sub
            End If
        Next

        If TB <= 0 Then
            MsgBox("Unacceptable Base Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        If PB_PSI <= 0 Then
            MsgBox("Unacceptable Base Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' The two ratios scale the result from the reference conditions to the chosen base
        ' conditions; both are 1 when base pressure equals PATM_ATM and TB equals TB_RONN.
        P = AREA * M_PSI * P_PSI * (PB_PSI / PATM_ATM) * (TB_RONN / TB)

        P = P / Calc_Fact("VOLUS", UNIT_LST_VOLUS.Text, 0)
        P = P * Calc_Fact("TIMEUS", UNIT_LST_TIMEUS1.Text, 0)

        DAT_VOL.Text = Format(P, DEC(16).FORMAT_STR)

        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

Exit_Sub:
        On Error GoTo 0
        Exit Sub

ERROR_HANDLER:
		Set_App_Wait(0)
		MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
		Resume Exit_Sub
	End Sub
	
	Private Sub CMD_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD.Click
		' Comp_Add edits COMP_SEG; a return of 0 means the list changed, so the result is cleared.
		If FNCT_COMP.Comp_Add(COMP_SEG, 1, 0) = 0 Then Clear_Form()
	End Sub
	
	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		' Clears first so a failed calculation leaves the result field blank.
		Clear_Form()
		CALC_OK = 1
        Calculate()
    End Sub
	
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		CANCEL_OK = 1
		Me.Close()
	End Sub
	
	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Clear_All()
	End Sub
	
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		' Yes saves to the open file, No closes without saving it, Cancel keeps the window open.
		' In both closing cases CANCEL_OK is 0, so FormClosed still writes the ini file.
		If FILENAME <> "" And CHANGED <> 0 Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "LantaNia Message...")
				Case MsgBoxResult.Cancel : Exit Sub
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
			End Select
		End If
		CANCEL_OK = 0
		Me.Close()
	End Sub
	
	Private Sub CMD_CLR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLR.Click
		' The result is marked stale even when the list was already empty.
		COMP_SEG.Items.Clear()
		Clear_Form()
	End Sub
	
	Private Sub CMD_DEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL.Click
		If FNCT_COMP.Comp_Del(COMP_SEG) = 0 Then Clear_Form()
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub
	
	Private Sub CMD_INS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INS.Click
		If FNCT_COMP.Comp_Insert(COMP_SEG, 1, 0) = 0 Then Clear_Form()
	End Sub
	
	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub
	
	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		Dim rc As Boolean
		' Get_File works on this window with its extension and title; on success the stored
		' calculation needs a fresh Calculate click before Enter recalculates.
		rc = Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE)
		If rc = True Then
			CALC_OK = 0
			Clear_Form()
			CHANGED = 0
			Me.Text = "Pipe Permeation - " & LCase(FILENAME) & "..."
		End If
	End Sub

    Private Sub CMD_PRINT_Click(sender As Object, e As EventArgs) Handles CMD_PRINT.Click
        ' The print dialog signals a cancel through APP_CANCEL.
        SetPrint.ShowDialog()

        If APP_CANCEL <> 0 Then Exit Sub

        Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' File_IO returns "CANCEL" when the save is abandoned; otherwise Save_Data writes to
		' FILENAME and the caption shows it in lower case.
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub
		Save_Data(FILENAME)
		CHANGED = 0
		Me.Text = "Pipe Permeation - " & LCase(FILENAME) & "..."
	End Sub
	
	Private Sub CMD_SEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL.Click
		' Hands the current value and unit to the selection dialog through shared globals with
		' style 16, then reads them back only if the dialog was not cancelled.
		SET_SELECT_VAL = DAT_PERM.Text
		SET_SELECT_UNIT = UNIT_LST_PERMUS.Text
		SET_SELECT_STYLE = 16
        SelectData.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub
		DAT_PERM.Text = SET_SELECT_VAL
		Set_List(UNIT_LST_PERMUS, SET_SELECT_UNIT)
		CK_Calc()
	End Sub
	
	Private Sub COMP_SEG_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMP_SEG.DoubleClick
		' A nonzero return from Comp_Edit means nothing was changed, so the result is kept.
		If FNCT_COMP.Comp_Edit(COMP_SEG, 1, 1) <> 0 Then Exit Sub
		Clear_Form()
	End Sub
	
	Private Sub COMP_SEG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_SEG.KeyPress
		Dim KEYASC As Short
		' Form_Key_Press_Clear returns the key code; 13 is Enter.
		KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
		If KEYASC = 13 Then CK_Calc()
	End Sub
	
	Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
		Form_Got_Focus(DAT_P)
	End Sub
	
	Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
		Dim KEYASC As Short
		KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
		If KEYASC = 13 Then CK_Calc()
	End Sub
	
	Private Sub DAT_PERM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PERM.Enter
		Form_Got_Focus(DAT_PERM)
	End Sub
	
	Private Sub DAT_PERM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PERM.KeyPress
		Dim KEYASC As Short
		KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
		If KEYASC = 13 Then CK_Calc()
	End Sub
	
	''' <summary>
	''' Publishes pressure, units and the segment list for other calculators whenever this window
	''' loses focus, unless it is closing by Cancel or auto-share is off.
	''' </summary>
	Private Sub CalcPipePerm_Deactivate(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		If CANCEL_OK <> 0 Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me
		Clear_Share(APPFORM(FORMNO).STYLE)
		With SHARED_PIPE_DATA
			.P1 = DAT_P.Text
			.PUS = UNIT_LST_PUS.Text
			.VOLUS = UNIT_LST_VOLUS.Text
			Dim I As Short
			' Slot 0 holds the item count as text and slots 1 to N hold the items, so item I - 1
			' goes to slot I.
			.COMP_0(0) = Format(COMP_SEG.Items.Count, "")
			For I = 1 To COMP_SEG.Items.Count
				.COMP_0(I) = COMP_SEG.Items.Item(I - 1).ToString
			Next I
		End With
	End Sub
	
	''' <summary>
	''' Fills the unit lists and restores saved state with FORM_LOADING set, so Clear_Form calls
	''' triggered during filling only set CHANGED.
	''' </summary>
	Private Sub CalcPipePerm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CALC_OK = 0
		BASE_BLOCK = 1
		FORM_LOADING = 1
		CALC_DONE = FALSE
		CMD_CALC.Text = "*** Ca&lculate ***"
		Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
		Enable_Help_CMD(Me.Name, CMD_HELP)
		APPFORM(FORMNO).STYLE = 1
		Make_List_Units(UNIT_LST_PUS, "PUS", -1)
		Make_List_Units(UNIT_LST_PERMUS, "PERMUS", -1)
		Make_List_Units(UNIT_LST_VOLUS, "VOLUS", -1)
		Make_List_Units(UNIT_LST_TIMEUS1, "TIMEUS", -1)
		DEC(38).FORMAT_STR = Set_Dec(DEC(38).CNT)
		DEC(44).FORMAT_STR = Set_Dec(DEC(44).CNT)
		' The ini path given here is the one FormClosed writes to.
		Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        DAT_VOL.BackColor = Set_VB_Color(8454143)
        FIRST_PAINT = TRUE
		FORM_LOADING = FALSE
	End Sub
	
	Private Sub CalcPipePerm_Paint(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		If FIRST_PAINT <> 0 Then
			If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
				' A result of 0 loads nothing, 2 registers this window as the shared form, and any
				' other value copies SHARED_PIPE_DATA into the inputs.
				Select Case Ck_Shared_Form(FORMNO)
					Case SHARE_FORMNO.NONE
					Case SHARE_FORMNO.SAME: Set_Shared_Form(Me)
					Case Else
						With SHARED_PIPE_DATA
							If .P1 <> "" Then
								DAT_P.Text = .P1
								Set_List(UNIT_LST_PUS, .PUS)
							End If
							If .VOLUS <> "" Then Set_List(UNIT_LST_VOLUS, .VOLUS)
							Dim I As Single
							' The segment list is replaced only when the shared count is nonzero,
							' so an empty shared list keeps the current one.
							If Val(.COMP_0(0)) <> 0 Then
								COMP_SEG.Items.Clear()
								For I = 1 To Val(.COMP_0(0))
									COMP_SEG.Items.Add((.COMP_0(I)))
								Next I
							End If
						End With
				End Select
			End If
			FIRST_PAINT = FALSE
			CHANGED = FALSE
		End If
	End Sub
	
	Private Sub CalcPipePerm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Saves the current state next to the ini path unless the window was cancelled.
		If CANCEL_OK = FALSE Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		Save_Form(Me, FORMNO, FALSE, 1)
		BASE_BLOCK = FALSE
	End Sub
	
	''' <summary>
	''' Writes the calculation as text in the order Get_GC60 reads it: version tags, pressure and
	''' permeability, four unit lines with blank separators, list count minus one, the items, base
	''' properties, title, project, preparer, reviewer, notes. A failed write stops the save with a
	''' message.
	''' </summary>
	Sub Save_Data(ByRef FILE As String)
		Dim OUTFILE As Short
		Dim TCTR As Short
		Dim CTR As Short
		On Error GoTo SAVE_ERROR
		OUTFILE = FreeFile
		FileOpen(OUTFILE, FILE, OpenMode.Output)
		PrintLine(OUTFILE, VER_NO)
		PrintLine(OUTFILE, PRGM_VER)
		WriteLine(OUTFILE, CVal(DAT_P.Text))
		WriteLine(OUTFILE, CVal(DAT_PERM.Text))
		PrintLine(OUTFILE, UNIT_LST_PUS.Text)
		PrintLine(OUTFILE, UNIT_LST_PERMUS.Text)
		PrintLine(OUTFILE, UNIT_LST_VOLUS.Text)
		' The blank lines hold places that readers step over with an extra Input.
		PrintLine(OUTFILE, "")
		PrintLine(OUTFILE, UNIT_LST_TIMEUS1.Text)
		PrintLine(OUTFILE, "")
		' Count minus one, so an empty list writes -1 and the readers' ">= 0" test skips the item
		' loop.
		TCTR = COMP_SEG.Items.Count - 1
		PrintLine(OUTFILE, TCTR)
		For CTR = 0 To TCTR
			PrintLine(OUTFILE, (COMP_SEG.Items.Item(CTR).ToString))
		Next CTR
		Write_GP(OUTFILE, GP)
		PrintLine(OUTFILE, LOCAL_TITLE)
		PrintLine(OUTFILE, LOCAL_PROJECT)
		PrintLine(OUTFILE, LOCAL_PREPARED)
		PrintLine(OUTFILE, LOCAL_REVIEWED)
		PrintLine(OUTFILE, LOCAL_NOTES)
		FileClose(OUTFILE)
		On Error GoTo 0
		Exit Sub
SAVE_ERROR:
		MsgBox("File Save Error - Calculation Was Not Saved.", MsgBoxStyle.Critical, "LantaNia Error...")
		Resume SAVE_CLOSE
SAVE_CLOSE:
		On Error Resume Next
		FileClose(OUTFILE)
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' Called after every input change; it marks the calculation as changed, then, outside Load,
	''' blanks the result, clears CALC_DONE and stars the button text.
	''' </summary>
	Sub Clear_Form()
		CHANGED = 1
		If FORM_LOADING <> 0 Then Exit Sub
		DAT_VOL.Text = ""
		CALC_DONE = FALSE
		CMD_CALC.Text = "*** Ca&lculate ***"
	End Sub
	
	''' <summary>
	''' Reads the older "GC50_PRM" layout: after the two version lines it skips N_CTR + 1 values
	''' and, when T_CTR is 100 or more, T_CTR - 99 more before the inputs. Unit names pass through
	''' Convert_Legacy_Units and items through Get_Comp_Str_GC5; no base properties are read, so GP
	''' keeps its current values.
	''' </summary>
	Sub Get_GC50(ByRef DATAFILE As String)
		Dim DATA_IN As Short
		Dim T_CTR As Short
		Dim CTR As Short
		Dim N_CTR As Short
		Dim DUMMY_SNG As Single
		Dim LINE_INPUT As String
		Dim DUMMY_STR As String
        LINE_INPUT = ""
		DUMMY_STR = ""
		On Error Resume Next
		CALC_OK = FALSE
		DATA_IN = FreeFile
		FileOpen(DATA_IN, DATAFILE, OpenMode.Input)
		Input(DATA_IN, LINE_INPUT)
		LINE_INPUT = LineInput(DATA_IN)
		Input(DATA_IN, T_CTR)
		Input(DATA_IN, N_CTR)
		For CTR = 0 To N_CTR
			Input(DATA_IN, DUMMY_STR)
		Next CTR
		For CTR = 100 To T_CTR
			Input(DATA_IN, DUMMY_STR)
		Next CTR
		Input(DATA_IN, DUMMY_SNG)
		' Values are read as Single and shown with up to ten decimals.
		DAT_P.Text = Format(DUMMY_SNG, "0.##########")
		Input(DATA_IN, DUMMY_SNG)
		DAT_PERM.Text = Format(DUMMY_SNG, "0.##########")
		Input(DATA_IN, LINE_INPUT)
        LINE_INPUT = Convert_Legacy_Units(LINE_INPUT)
		Set_List(UNIT_LST_PUS, LINE_INPUT)
		Input(DATA_IN, LINE_INPUT)
        LINE_INPUT = Convert_Legacy_Units(LINE_INPUT)
		Set_List(UNIT_LST_PERMUS, LINE_INPUT)
		Input(DATA_IN, LINE_INPUT)
        LINE_INPUT = Convert_Legacy_Units(LINE_INPUT)
		Set_List(UNIT_LST_VOLUS, LINE_INPUT)
		' Reads and drops the blank separator line before the time unit.
		Input(DATA_IN, LINE_INPUT)
		Input(DATA_IN, LINE_INPUT)
        LINE_INPUT = Convert_Legacy_Units(LINE_INPUT)
		Set_List(UNIT_LST_TIMEUS1, LINE_INPUT)
		Input(DATA_IN, LINE_INPUT)
		COMP_SEG.Items.Clear()
		' CTR is the saved count minus one; blank item lines are skipped.
		Input(DATA_IN, CTR)
		If CTR >= 0 Then
			For N_CTR = 0 To CTR
				DUMMY_STR = LineInput(DATA_IN)
				If DUMMY_STR <> "" Then
					DUMMY_STR = Get_Comp_Str_GC5(DUMMY_STR)
					COMP_SEG.Items.Add((DUMMY_STR))
				End If
			Next N_CTR
		End If
		LOCAL_TITLE = LineInput(DATA_IN)
		LOCAL_PROJECT = LineInput(DATA_IN)
		LOCAL_PREPARED = LineInput(DATA_IN)
		LOCAL_REVIEWED = LineInput(DATA_IN)
		LOCAL_NOTES = CalcNotes.Notes_IO(DATA_IN)
		FileClose(DATA_IN)
		On Error GoTo 0
		' Marks the loaded data as changed and blanks any old result.
		Clear_Form()
	End Sub
	
	''' <summary>
	''' Draws the one-page report through shared print globals: titles, segment list, conditions,
	''' result, base pressure and temperature, notes and the method reference. The normal path falls
	''' into ERROR_HANDLER, which ends printing with HasMorePages set false.
	''' </summary>
	Public Sub Print_Handler(sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		Dim EXIT_CODE As Short
		Dim PRINT_STR As String
		Dim CTR As Short
        PRINT_STR = ""

		APP_CANCEL = 0
		EXIT_CODE = 0
        ' CTR is passed into every print helper, starting at 1.
        CTR = 1 ' Do Print Project
        SKIP_DATE = FALSE

		PRINT_EVENT = e

		On Error GoTo PrintError

		Calc_Line_Height(PRINT_EVENT)

		Do_Print_Title("Pipe Permeation Calculation", LOCAL_TITLE, CTR)

		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, CTR)

		Do_Print_Filename(FILENAME, CTR)

		Do_Print_Calc_Title(0, CTR, "")

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		Do_Print_Comp_List(COMP_SEG, "Pipe Segments...", "No Components Defined For The Pipe Segments.", 0, "", 1, CTR)

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		Do_Print_Notes("Conditions...", 0, CTR, 0)
		Do_One_Line("  Average Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, CTR, 0)
		Do_One_Line("  Average Permeability", DAT_PERM.Text & " " & UNIT_LST_PERMUS.Text, CTR, 0)

		PRINT_Y = PRINT_Y + PRINT_LSPACE

		Do_Print_Notes("Calculated Values...", 0, CTR, 0)
		Do_One_Line("  Total Lost Gas Volume", DAT_VOL.Text & " " & UNIT_LST_VOLUS.Text & " per " & UNIT_LST_TIMEUS1.Text, CTR, 0)

		Dim BASE_PROPS_OK As FNCT_PROP.BASE_PROP_OK
		' Only base pressure and temperature are flagged for printing, matching what the
		' calculation uses.
		BASE_PROPS_OK.PB = 1
		BASE_PROPS_OK.TB = 1
		BASE_PROPS_OK.V = 0
		BASE_PROPS_OK.SG = 0
		BASE_PROPS_OK.CPCV = 0
		BASE_PROPS_OK.HV = 0
		BASE_PROPS_OK.PRP = 0
		BASE_PROPS_OK.PATM = 0
		BASE_PROPS_OK.PATM_METHOD = 0
		BASE_PROPS_OK.ZF = 0
		BASE_PROPS_OK.Z_METHOD = 0
		Print_Base_Props(GP, BASE_PROPS_OK, 0, 0, CTR, 1)

		Do_Print_Notes_Title(CTR)

		If CALC_DONE = 0 Then
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("*** Calculation Not Completed ***", 0, CTR, 0)
		End If

		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("References:", 0, CTR, 0)
		PRINT_STR = "American Gas Association, Plastic Pipe Manual For Gas Service, XR 9401, 1994."
		Do_Print_Notes("Calculation Method - " & PRINT_STR, 0.1, CTR, 0)

		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Calculation Notes:", 0, CTR, 0)
		Do_Print_Notes(LOCAL_NOTES, 0.1, CTR, 0)

		Do_Print_Prgm(-(CTR))

		Application.DoEvents()

		If APP_CANCEL = TRUE Then EXIT_CODE = -2

ERROR_HANDLER:
		PRINT_EVENT.HasMorePages = FALSE
        SetPrint.Close()

		On Error GoTo 0

		Set_App_Wait(0)
		Do_Print_Msg(EXIT_CODE)

		Exit Sub
PrintError: 
		' The OR of OkCancel (1) and YesNo (4) gives 5, the Retry/Cancel set. Cancel exits through
		' the cleanup with code -3; any other answer reaches Resume, which retries the failing
		' statement.
		If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel Or MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = TRUE
			EXIT_CODE = -3
			Resume ERROR_HANDLER
		End If
		Resume
	End Sub

    ''' <summary>
    ''' Resets every input and note, forgets the file name so Close will not prompt to save, and
    ''' restores the plain caption.
    ''' </summary>
    Sub Clear_All()
		CALC_OK = FALSE
		COMP_SEG.Items.Clear()
		DAT_P.Text = ""
		DAT_PERM.Text = ""
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		Clear_Form()
		FILENAME = ""
		Me.Text = "Pipe Permeation..."
	End Sub
	
	''' <summary>
	''' Recalculates only after Calculate has been clicked at least once since load, open or clear;
	''' otherwise just marks the result stale.
	''' </summary>
	Sub CK_Calc()
		If CALC_OK <> 0 Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
			Clear_Form()
		End If
	End Sub
	
	Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Dim KEYASC As Short
		KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
		If KEYASC = 13 Then CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_PERMUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_PERMUS.SelectedIndexChanged
		Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_PERMUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PERMUS.KeyPress
		Dim KEYASC As Short
		KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
		If KEYASC = 13 Then CK_Calc()
	End Sub
	
	Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then CK_Calc()
    End Sub
    
    Private Sub UNIT_LST_TIMEUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_TIMEUS1.SelectedIndexChanged
        Clear_Form()
    End Sub
    
    Private Sub UNIT_LST_TIMEUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TIMEUS1.KeyPress
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then CK_Calc()
    End Sub
    
    Private Sub UNIT_LST_TIMEUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs)
        Clear_Form()
    End Sub
    
    Private Sub UNIT_LST_TIMEUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then CK_Calc()
    End Sub
    
    Private Sub UNIT_LST_VOLUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_VOLUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    
    Private Sub UNIT_LST_VOLUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS.KeyPress
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then CK_Calc()
    End Sub
    
    ''' <summary>
    ''' Reads the layout Save_Data writes; verno above 60 makes Read_GP_GC60 read base properties
    ''' with flag 1, otherwise 0. A short or damaged file stops the read with a message and leaves
    ''' later fields at whatever was last read.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, verno As Short)
		Dim DATA_IN As Short
		Dim T_CTR As Short
		Dim N_CTR As Short
		Dim DUMMY_SNG As Single
		Dim LINE_INPUT As String
        Dim T_LINE_INPUT As String
        LINE_INPUT = ""
        T_LINE_INPUT = ""

        On Error GoTo READ_ERROR
		CALC_OK = FALSE
		DATA_IN = FreeFile
		FileOpen(DATA_IN, DATAFILE, OpenMode.Input)
		Input(DATA_IN, LINE_INPUT)
		LINE_INPUT = LineInput(DATA_IN)
		Input(DATA_IN, DUMMY_SNG)
		DAT_P.Text = Format(DUMMY_SNG, "0.##########")
		Input(DATA_IN, DUMMY_SNG)
		DAT_PERM.Text = Format(DUMMY_SNG, "0.##########")
		Input(DATA_IN, LINE_INPUT)
		Set_List(UNIT_LST_PUS, LINE_INPUT)
		Input(DATA_IN, LINE_INPUT)
		Set_List(UNIT_LST_PERMUS, LINE_INPUT)
		Input(DATA_IN, LINE_INPUT)
		Set_List(UNIT_LST_VOLUS, LINE_INPUT)
		' Skips the blank separator before the time unit, and the next Input skips the one before
		' the count.
		Input(DATA_IN, LINE_INPUT)
		Input(DATA_IN, LINE_INPUT)
		Set_List(UNIT_LST_TIMEUS1, LINE_INPUT)
		Input(DATA_IN, LINE_INPUT)
		COMP_SEG.Items.Clear()
		Input(DATA_IN, T_CTR)
		If T_CTR >= 0 Then
			For N_CTR = 0 To T_CTR
				T_LINE_INPUT = LineInput(DATA_IN)
				If T_LINE_INPUT <> "" Then COMP_SEG.Items.Add((T_LINE_INPUT))
			Next N_CTR
        End If

        If verno > 60 Then
            Read_GP_GC60(DATA_IN, GP, 1)
        Else
            Read_GP_GC60(DATA_IN, GP, 0)
        End If

        LOCAL_TITLE = LineInput(DATA_IN)
		LOCAL_PROJECT = LineInput(DATA_IN)
		LOCAL_PREPARED = LineInput(DATA_IN)
		LOCAL_REVIEWED = LineInput(DATA_IN)
		LOCAL_NOTES = CalcNotes.Notes_IO(DATA_IN)
		FileClose(DATA_IN)
		On Error GoTo 0
		Clear_Form()
		Exit Sub
READ_ERROR:
		MsgBox("File Read Error - Calculation File Is Incomplete Or Damaged.", MsgBoxStyle.Critical, "LantaNia Error...")
		Resume READ_CLOSE
READ_CLOSE:
		On Error Resume Next
		FileClose(DATA_IN)
		On Error GoTo 0
		Clear_Form()
	End Sub
	
	Private Sub CalcPipePerm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		DAT_P.Focus()
	End Sub
	
	''' <summary>
	''' The dialog edits GP; a cancel leaves GP and the result untouched.
	''' </summary>
	Private Sub CMD_BCOND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BASE.Click
		Set_Base_Props(0, GP)
		If APP_CANCEL <> 0 Then Exit Sub
		Get_Base_Props(0, GP)
		Clear_Form()
	End Sub
	
	''' <summary>
	''' Returns 1 after loading a known layout, 0 when ver_str is "CANCEL", and -1 for an unknown
	''' first line. The current tag maps to 61 and "GC60_PRM" to 60, which decide how base
	''' properties are read.
	''' </summary>
	Function File_Router(ByVal filename As String, ver_str As String) As Short

		File_Router = 0

		Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 61)
            Case "GC60_PRM"
                Get_GC60(filename, 60)
            Case "GC50_PRM"
				Get_GC50(filename)
			Case "CANCEL"
				Exit Function
			Case Else
				File_Router = -1
				Exit Function
		End Select

        File_Router = 1
	End Function
	
	Private Sub CMD_CON_MEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
		Show_Context_Menu(CON_MEN, sender)
	End Sub
	
	''' <summary>
	''' The new instance's constructor attaches it to the main window as a child;
	''' Open_Duplicate_Form receives both windows.
	''' </summary>
	Private Sub MENU_OPEN_DUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
		Dim NEWFORM As CalcPipePerm
		NEWFORM = New CalcPipePerm
		Open_Duplicate_Form(Me, NEWFORM)
	End Sub
End Class
