Friend Partial Class CalcPipeVolume
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Path of the calculation file last opened or saved; empty until then and again after
	''' Clear_All. CMD_CLOSE offers to save only when this is non-empty.
	''' </summary>
	Dim FILENAME As String
	''' <summary>
	''' Set at the end of Load and cleared on the first Paint, so shared data from other calculators
	''' is pulled in only once per form instance.
	''' </summary>
	Dim FIRST_PAINT As Short
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String

	''' <summary>
	''' Set by the Calculate button and cleared by opening a file, Clear_All and the file readers.
	''' CK_Calc checks it, so pressing Enter in a field recalculates only after the user has
	''' calculated once since the last open or clear.
	''' </summary>
	Dim CALC_OK As Short

	'--- Form Variables...
	Dim PATM As Single
	''' <summary>
	''' Compressibility factors. Load sets both to 1, Calculate overwrites them, and Print_Handler
	''' passes ZF on to the base property printout.
	''' </summary>
	Dim ZB As Single
	Dim ZF As Single

	Dim LOCAL_PROJECT As String
	Dim LOCAL_PREPARED As String
	Dim LOCAL_REVIEWED As String
	''' <summary>
	''' Turned on only at the end of a successful Calculate and cleared by Clear_Form. The printout
	''' uses it to add the "Calculation Not Completed" note.
	''' </summary>
	Dim CALC_DONE As Short
	''' <summary>
	''' Turned on by Cancel so that Deactivate does not publish shared data and FormClosed does not
	''' write the .ini state file.
	''' </summary>
	Dim CANCEL_OK As Short
	''' <summary>
	''' Reset at the start of each calculation and passed to both Calc_ZF calls. A non-zero value
	''' makes the printout note that a calculation violation was ignored.
	''' </summary>
	Dim IGNORED As Short

    ''' <summary>
    ''' Passed to Form_Initialize at load; on close the form name and ".ini" are appended to it to
    ''' build the path of the state file written by Save_Data.
    ''' </summary>
    Dim FRM_INI_PATH As String

    ''' <summary>
    ''' On only while Load runs. Filling the unit lists fires SelectedIndexChanged, and this flag
    ''' makes Clear_Form return before it blanks results or resets the button text.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Set by every Clear_Form; reset by the first Paint, an open and a save. CMD_CLOSE reads it
    ''' when deciding whether to prompt for a save.
    ''' </summary>
    Dim CHANGED As Short

    ''' <summary>
    ''' Base gas properties and method choices. They are edited through the Base Conditions dialog,
    ''' read from files, written by Write_GP and passed to the print routines.
    ''' </summary>
    Dim GP As BASE_PROP

    ''' <summary>
    ''' Written as the first line of every saved file; File_Router matches this header to pick the
    ''' reader and version number.
    ''' </summary>
    Const VER_NO = "GC62_PVL"
    ''' <summary>
    ''' Identifies this calculator in APPFORM and in the shared-data exchange between forms.
    ''' </summary>
    Const FORMNO As Short = 10
    Const FORM_TITLE As String = "Pipe Volume"
    Const FILE_EXT As String = "pvl"
    ''' <summary>
    ''' Method numbers of the base conditions that this form tests: 0 is no atmospheric
    ''' adjustment ("None") and no compressibility method (IDX_ZF_NONE); 11 is a value the user
    ''' enters, in the atmospheric pressure and the compressibility lists alike (IDX_ZF_ENTERED).
    ''' </summary>
    Enum Eqs As Short
        NO_Adjust = 0
        GP_CHOICE0 = 0
        GP_CHOICE11 = 11
    End Enum

    ''' <summary>
    ''' Reads the inputs, converts them to base units and validates them, then works out
    ''' compressibility. From these it computes three volumes and a content weight, writing them to
    ''' the read-only result boxes. Any runtime error jumps to L4, so bad text or units end in a
    ''' single message rather than a crash.
    ''' </summary>
    Private Sub Calculate()
        Dim DIAMETER, LENGTH, ROUGHNESS As Single
        Dim RHO, RHO_B As Single
        Dim PB, TB, SG, GP_MU, GP_CPCV, GP_HV As Single
        Dim PEQ, ZEQ As Short
        Dim P, DUS_OUT, T, PIPE_Z As Single
        Dim QA, QS, Q As Double
        Dim Z As Single
        Dim PUS As String, ZUS As String
        Dim CF As Single
        Dim CI As Short
        Dim MASS As Single
        Dim PRP_FILE As String = ""

        IGNORED = 0
        On Error GoTo L4
        '--- Get Data Values...
        Z = CVal(DAT_Z.Text)
        ZUS = UNIT_LST_ZUS.Text
        ' Elevation converted with the length-unit factor. This is used only when PATM is computed
        ' from elevation; in atmospheric-pressure mode the same box is converted as a pressure
        ' further down.
        PIPE_Z = Z * Calc_Fact("LUS", ZUS, 0)
        ' Collapses the segment list into one equivalent DIAMETER and LENGTH; ROUGHNESS is fetched
        ' but not used afterwards.
        Call Get_Comp_Values(COMP_SEG, 97, DIAMETER, LENGTH, ROUGHNESS, 0, 0, 0, 0)

        '--- Get The Factor To Convert From The Given Volume Units To Base Volume Units...
        DUS_OUT = Calc_Fact("VOLUS", (UNIT_LST_VOLUS.Text), 0)

        ' Kept as text because Pus_Is_Abs needs the unit name, not only its factor.
        PUS = UNIT_LST_PUS.Text
        '--- Get The Value In Base Units (ft, lbf, psi, deg F)...
        P = CVal(DAT_P.Text) * Calc_Fact("PUS", PUS, 0)
        '--- Convert The Temperature Value To Base Temperature Units (deg R)...
        T = Calc_T((UNIT_LST_TUS.Text), "R", CVal(DAT_T.Text))

        '--- Get Base Gas Properties...
        If Get_GP_Calc_Values(GP, PB, TB, SG, GP_MU, GP_CPCV, GP_HV, PRP_FILE, PEQ, ZEQ, 0) < 0 Then
            ' A negative return from Get_GP_Calc_Values means the base conditions cannot be used.
            ' Focus moves to the Base Conditions button and nothing is written.
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        Else
            ' Absolute pressure units need no atmospheric correction, so PATM is 0 and P is used
            ' as entered.
            If Pus_Is_Abs(PUS) Then
                PATM = 0
            Else
                ' In this method Set_Patm relabels the elevation box "Atm Pressure:" and fills its
                ' unit list with absolute pressure units. The value is therefore converted with
                ' the PUS factor instead of being derived from elevation.
                If PEQ = Eqs.GP_CHOICE11 Then
                    PATM = Z * Calc_Fact("PUS", ZUS, 0)
                Else
                    PATM = Calc_Patm(PIPE_Z, PIPE_Z, PEQ)
                End If
            End If
            If PATM < 0 Then
                MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
                Exit Sub
            End If
            ' Makes the pressure absolute. For example, a gauge entry of 100 psi with PATM 14.7
            ' gives P = 114.7, and only the absolute value is checked and used below.
            P = P + PATM
            ' Checks run in this order and stop at the first failure, putting focus on the control
            ' to correct; no result box is written.
            If DIAMETER <= 0 Then
                MsgBox("Unacceptable Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_SEG.Focus()
                Exit Sub
            ElseIf LENGTH <= 0.0# Then
                MsgBox("Unacceptable Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_SEG.Focus()
                Exit Sub
            ElseIf P <= 0.0# Then
                MsgBox("Unacceptable Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_P.Focus()
                Exit Sub
            ElseIf T <= 0.0# Then
                MsgBox("Unacceptable Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_T.Focus()
                Exit Sub
            ElseIf PATM < 0 Then
                MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
                Exit Sub
            End If

            'Check Pipe Con Values...
            For CI = 0 To COMP_SEG.Items.Count - 1

                ' Each segment string must yield a non-zero value from Get_Comp_D. An empty list
                ' skips this loop entirely.
                CF = Get_Comp_D(COMP_SEG.Items(CI).ToString)
                If CF = 0 Then
                    MsgBox("Unacceptable Pipe Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                    COMP_SEG.Focus()
                    Exit Sub
                End If
            Next

            ' For computed methods, ZF is taken at flowing P and T and ZB at base PB and TB. A
            ' negative result means failure and is replaced by 1 after a warning, so the
            ' calculation still finishes.
            If ZEQ <> Eqs.GP_CHOICE11 Then
                ZF = Calc_ZF(ZEQ, P, PATM, PB, TB, SG, T, PRP_FILE, RHO, IGNORED, 0, 1)
                If ZF < 0 Then
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZF = 1
                End If
                ' RHO_B is kept separate so that the base call does not overwrite the flowing RHO
                ' used for the weight.
                ZB = Calc_ZF(ZEQ, PB, PATM, PB, TB, SG, TB, PRP_FILE, RHO_B, IGNORED, 0, 1)
                If ZB < 0 Then
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZB = 1
                End If
            Else
                ' User-entered method: Set_ZF made these boxes visible, and both values must be
                ' positive or the calculation stops.
                ZB = CVal(DAT_ZB.Text)
                ZF = CVal(DAT_ZF.Text)
                If ZB <= 0 Then
                    MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_ZB.Focus()
                    Exit Sub
                End If
                If ZF <= 0 Then
                    MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_ZF.Focus()
                    Exit Sub
                End If
            End If

            '--- Continue To Perform Calculation...
            '--- Use The Pipe Equation System...
            QA = Calc_Vol(DIAMETER, LENGTH, PATM, T, ZB, PB, TB, ZB)
            ' QA uses atmospheric pressure with ZB in both compressibility slots. QS uses the
            ' absolute flowing pressure with the flowing ZF. Both are referred to base PB and TB.
            QS = Calc_Vol(DIAMETER, LENGTH, P, T, ZF, PB, TB, ZB)
            ' The flowing P and T are passed in the base slots too, with ZB in both
            ' compressibility slots. The result is what the form reports as the physical volume.
            Q = Calc_Vol(DIAMETER, LENGTH, P, T, ZB, P, T, ZB)

            ' For None, Entered and the program's own methods (NX19, GPSA, ROT) density is
            ' computed from the ideal-gas ratios and ZB/ZF. Otherwise (GERG-88 and the library)
            ' RHO keeps the value it holds after the flowing Calc_ZF call.
            Select Case ZEQ
                Case Eqs.GP_CHOICE0, IDX_ZF_AGA_NX19_STD To IDX_ZF_ROT, Eqs.GP_CHOICE11
                    RHO = Calc_Density_No_ZF(P, T, PB, TB, SG, ZF, ZB)
            End Select
            ' Weight is the physical volume Q (cf) times RHO (lbm/cf), in pounds, divided by the
            ' chosen weight unit's factor. It is formatted directly, without dividing by DUS_OUT.
            MASS = Q * RHO / Calc_Fact("WTUS", UNIT_LST_WTUS.Text, 0)

            ' Volumes are held in base units and divided by the selected unit's factor. For
            ' example, 100 base units with a factor of 0.5 shows as 200.
            DAT_EMPTYVOL.Text = Format(QA / DUS_OUT, DEC(16).FORMAT_STR)
            DAT_FULLVOL.Text = Format(QS / DUS_OUT, DEC(16).FORMAT_STR)
            DAT_PHYSVOL.Text = Format(Q / DUS_OUT, DEC(16).FORMAT_STR)
            DAT_WEIGHT.Text = Format(MASS, DEC(17).FORMAT_STR)

            Dim DUS As String
            Dim LUS As String
            DUS = UNIT_LST_DUS.Text
            LUS = UNIT_LST_LUS.Text

            ' Converts the equivalent length and diameter back into the chosen units by dividing
            ' by their factors and builds a readable sentence. A LENGTH of 1000 base units with an
            ' LUS factor of 1000 prints as 1.
            DAT_PIPE.Text =
              Format(LENGTH / Calc_Fact("LUS", LUS, 0), DEC(9).FORMAT_STR) & " " & LUS &
              " of " & Format(DIAMETER / Calc_Fact("DUS", DUS, 0), DEC(1).FORMAT_STR) & " " & DUS &
              " Diameter Pipe"
            ' Removing the asterisks from the button signals that the results match the inputs;
            ' Clear_Form puts them back.
            CALC_DONE = [ON]
            CMD_CALC.Text = "Ca&lculate"
        End If
L3:
        On Error GoTo 0
        Exit Sub
' Any runtime error lands here. It clears the wait state, reports the error and resumes at L3,
' which turns off error trapping and exits. Results written before the error stay on screen.
L4:
        Call Set_App_Wait(OFF)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume L3
    End Sub

    Private Sub CMD_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD.Click
        ' Results are blanked only when Comp_Add returns OFF; other return values leave them as
        ' they are.
        If Comp_Add(COMP_SEG, 1, 0) = OFF Then
            Call Clear_Form()
        End If
    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        ' APP_CANCEL set by the dialog means the user backed out, and GP is left untouched.
        ' Otherwise GP is reloaded and the elevation and compressibility inputs are reconfigured
        ' for the chosen methods.
        Call Set_Base_Props(OFF, GP)
        If APP_CANCEL Then Exit Sub
        Call Get_Base_Props(OFF, GP)
        Call Set_Patm(GP.PATM_METHOD)
        Call Set_ZF(GP.Z_METHOD)
        Call Clear_Form()
    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Clearing first means a failed validation leaves blank results and the asterisked button
        ' rather than stale numbers.
        Call Clear_Form()
        CALC_OK = [ON]
        Call Calculate()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' Must be set before Close so that FormClosed and Deactivate see it.
        CANCEL_OK = [ON]
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' A prompt appears only when a file is loaded and something changed. Cancel aborts the
        ' close, and so does a Yes whose save fails; otherwise Yes and No both fall through to a
        ' normal close, which also writes the .ini state.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    If Not Save_Data(FILENAME) Then Exit Sub
            End Select
        End If
        CANCEL_OK = False
        Me.Close()
    End Sub

    Private Sub CMD_CLR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLR.Click
        COMP_SEG.Items.Clear()
        Call Clear_Form()
    End Sub

    Private Sub CMD_DEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL.Click
        If Comp_Del(COMP_SEG) = OFF Then
            Call Clear_Form()
        End If
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Name)
    End Sub

    Private Sub CMD_INSERT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INSERT.Click
        If Comp_Insert(COMP_SEG, 1, 0) = OFF Then
            Call Clear_Form()
        End If
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' On success the reader has refilled the inputs. CALC_OK is cleared so Enter does not
        ' recalculate until Calculate is pressed, and the title shows the lower-cased path.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            '--- File Opened OK...
            CALC_OK = False
            Call Clear_Form()
            CHANGED = OFF
            Text = "Pipe Volume - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()
        ' A non-zero APP_CANCEL after the print setup dialog means the user cancelled, so nothing
        ' is printed.
        If APP_CANCEL <> 0 Then Exit Sub
        Call Print_Calc(Me)
    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user abandons the save dialog; otherwise FILENAME is
        ' used as the target, and the title is refreshed from it once the file is written.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            If Not Save_Data(FILENAME) Then Exit Sub
            Text = "Pipe Volume - " & LCase(FILENAME) & "..."
        End If
    End Sub

	Private Sub COMP_SEG_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMP_SEG.DoubleClick
		If Comp_Edit(sender, 1, 1) = OFF Then
			Call Clear_Form()
		End If
	End Sub

	Private Sub COMP_SEG_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_SEG.KeyPress
		' Form_Key_Press_Clear returns Keys.Return for Enter, which triggers CK_Calc. The same
		' pattern is used by every input and unit list.
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub DAT_P_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
		Form_Got_Focus(DAT_P)
	End Sub

	Private Sub DAT_P_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub DAT_T_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
		Form_Got_Focus(DAT_T)
	End Sub

	Private Sub DAT_T_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub DAT_Z_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
		Form_Got_Focus(DAT_Z)
	End Sub

	Private Sub DAT_Z_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub CalcPipeVolume_Deactivate(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		' Publishes this form's inputs for other calculators when the sharing preference PREF(2)
		' is on, unless the form is being cancelled.
		If CANCEL_OK <> 0 Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = OFF Then Exit Sub
		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me

		Dim CI As Short
		Dim X As Short
		X = [ON]
		Call Clear_Share(APPFORM(FORMNO).STYLE)
		With SHARED_PIPE_DATA
			.P1 = DAT_P.Text
			.PUS = UNIT_LST_PUS.Text
			.Z1 = DAT_Z.Text
			.ZUS = UNIT_LST_ZUS.Text
			.PA_METHOD = GP.PATM_METHOD
			.T1 = DAT_T.Text
			.TUS = UNIT_LST_TUS.Text
			.VOLUS = UNIT_LST_VOLUS.Text
			.DUS = UNIT_LST_DUS.Text
			.LUS = UNIT_LST_LUS.Text
			' Slot 0 holds the segment count as text and slots 1..n hold the segments shifted up
			' by one. Three segments give COMP_0(0) = "3" and COMP_0(1) to COMP_0(3).
			.COMP_0(0) = Format(COMP_SEG.Items.Count, "")
			For CI = 1 To COMP_SEG.Items.Count
				.COMP_0(CI) = COMP_SEG.Items(CI - 1).ToString
			Next CI
		End With
	End Sub

	Private Sub CalcPipeVolume_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'--- Initialize & Center The Form...
		CALC_OK = False
		' Turned off again in FormClosed.
		BASE_BLOCK = [ON]
		ZB = 1
		ZF = 1
		' Must be on before the unit lists are filled so their change events do not run
		' Clear_Form's full reset.
		FORM_LOADING = [ON]
		CALC_DONE = False
        CMD_CALC.Text = "*** Ca&lculate ***"
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
		Call Enable_Help_CMD(Name, CMD_HELP)

		APPFORM(FORMNO).STYLE = 1

		Call Make_List_Units(UNIT_LST_PUS, "PUS", True)
		' The pressure list receives both the PUS and PUS_ABS sets; Calculate uses Pus_Is_Abs on
		' the chosen name to decide whether to add atmospheric pressure.
		Call Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
		Call Make_List_Units(UNIT_LST_ZUS, "ZUS", True)
		Call Make_List_Units(UNIT_LST_TUS, "TUS", True)
        Call Make_List_Units(UNIT_LST_WTUS, "WTUS", True)
        Call Make_List_Units(UNIT_LST_VOLUS, "VOLUS", True)
		Call Make_List_Units(UNIT_LST_DUS, "DUS", True)
		Call Make_List_Units(UNIT_LST_LUS, "LUS", True)
        ' Runs after every unit list has been filled and receives VER_NO and FRM_INI_PATH.
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' The five result boxes get their colour from Set_VB_Color here, replacing the designer
        ' colour.
        DAT_EMPTYVOL.BackColor = Set_VB_Color(&H80FFFF)
        DAT_FULLVOL.BackColor = Set_VB_Color(&H80FFFF)
        DAT_PIPE.BackColor = Set_VB_Color(&H80FFFF)
        DAT_PHYSVOL.BackColor = Set_VB_Color(&H80FFFF)
        DAT_WEIGHT.BackColor = Set_VB_Color(&H80FFFF)

        FIRST_PAINT = True
        FORM_LOADING = OFF
	End Sub

	Private Sub CalcPipeVolume_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		Dim TMP As Single
		'--- Get Values Passed From Other Screens...
		If FIRST_PAINT Then

            ' Runs on the first paint only. SAME hands the form to Set_Shared_Form; any other
            ' match copies each non-empty shared field into the inputs.
            If PREF(PREF_IDX_SHARE_DATA) Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Call Set_Shared_Form(Me)
                    Case Else
                        With SHARED_PIPE_DATA
                            If .P1 <> "" Then
                                DAT_P.Text = .P1
                                Call Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .Z1 <> "" Then
                                ' Set_Patm rebuilds the elevation unit list, so it must run before
                                ' the saved unit is selected in that list.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                Call Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .T1 <> "" Then
                                DAT_T.Text = .T1
                                Call Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .VOLUS <> "" Then
                                Call Set_List(UNIT_LST_VOLUS, .VOLUS)
                            End If
                            If .DUS <> "" Then
                                Call Set_List(UNIT_LST_DUS, .DUS)
                            End If
                            If .LUS <> "" Then
                                Call Set_List(UNIT_LST_LUS, .LUS)
                            End If
                            ' The segment list is replaced only when the shared count is non-zero.
                            ' Val("3") makes the loop add COMP_0(1) to COMP_0(3).
                            If Val(.COMP_0(0)) <> 0 Then
                                COMP_SEG.Items.Clear()
                                For TMP = 1 To Val(.COMP_0(0))
                                    COMP_SEG.Items.Add(.COMP_0(TMP))
                                Next TMP
                            End If
                        End With
                End Select
            End If
            FIRST_PAINT = False
            CHANGED = OFF
		End If
	End Sub

	Private Sub CalcPipeVolume_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Closing by any route other than Cancel saves the current inputs to the form's .ini file.
		If CANCEL_OK = False Then
            Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		End If
		Call Save_Form(Me, FORMNO, OFF, [ON])
		BASE_BLOCK = OFF
    End Sub

    ''' <summary>
    ''' Writes the file layout that Get_GC60 reads back, so any change in order here must be
    ''' mirrored there. WriteLine gives quoted, comma-separated numbers for Input; PrintLine gives
    ''' raw lines. The result tells the caller whether the file was written.
    ''' </summary>
    Function Save_Data(ByRef FILE As String) As Boolean
        Dim FNUM As Short
        Dim CI As Short

        ' Any I/O error closes the file and is reported.
        On Error GoTo SAVE_ERR
        FNUM = FreeFile()

        FileOpen(FNUM, FILE, OpenMode.Output)
        PrintLine(FNUM, VER_NO)
        PrintLine(FNUM, PRGM_VER)

        '--- Pipe Values...
        WriteLine(FNUM, CVal(DAT_P.Text))
        WriteLine(FNUM, CVal(DAT_T.Text))
        WriteLine(FNUM, CVal(DAT_Z.Text))
        WriteLine(FNUM, CVal(DAT_ZB.Text))
        ' Numbers are written in the order P, T, Z, ZB, ZF. Get_GC60 reads them in the same order,
        ' whereas the older Get_GC50 layout used P, Z, T.
        WriteLine(FNUM, CVal(DAT_ZF.Text))

        PrintLine(FNUM, UNIT_LST_DUS.Text)
        PrintLine(FNUM, UNIT_LST_LUS.Text)
        PrintLine(FNUM, UNIT_LST_PUS.Text)
        PrintLine(FNUM, UNIT_LST_TUS.Text)
        PrintLine(FNUM, UNIT_LST_VOLUS.Text)
        ' The elevation unit comes after the volume unit and before the weight unit. Get_GC60
        ' holds it aside and applies it last.
        PrintLine(FNUM, UNIT_LST_ZUS.Text)
        PrintLine(FNUM, UNIT_LST_WTUS.Text)

        ' The stored value is the count minus one, so an empty list writes -1. The readers loop
        ' from 0 to this value and skip the loop when it is negative.
        PrintLine(FNUM, COMP_SEG.Items.Count - 1)
        For CI = 0 To COMP_SEG.Items.Count - 1
            PrintLine(FNUM, COMP_SEG.Items(CI).ToString)
        Next

        Call Write_GP(FNUM, GP)

        PrintLine(FNUM, LOCAL_TITLE)
        PrintLine(FNUM, LOCAL_PROJECT)
        PrintLine(FNUM, LOCAL_PREPARED)
        PrintLine(FNUM, LOCAL_REVIEWED)
        PrintLine(FNUM, LOCAL_NOTES)

        FileClose(FNUM)
        CHANGED = OFF
        On Error GoTo 0
        Save_Data = True
        Exit Function
SAVE_ERR:
        FileClose(FNUM)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Function

    Sub Clear_Form()
        ' The flag is set even during load, before the early return.
        CHANGED = [ON]
        If FORM_LOADING Then Exit Sub
        DAT_EMPTYVOL.Text = ""
        DAT_PIPE.Text = ""
        DAT_FULLVOL.Text = ""
        DAT_PHYSVOL.Text = ""
        DAT_WEIGHT.Text = ""
        CALC_DONE = False
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

	''' <summary>
	''' Reads the older layout headed "GC50_PVL". Pressure-device data is skipped, units and segment
	''' strings are converted with the legacy helpers, and there are no compressibility or
	''' weight-unit entries.
	''' </summary>
	Sub Get_GC50(ByRef DATAFILE As String)
		Dim FNUM As Short
		Dim CI, NDX As Short
		Dim COMP_CNT As Short
		Dim TMPSTR As String = ""
		Dim BUF As String = ""
		Dim VAL_SNG As Single
		Dim COMP_SEG_0 As Short
		Dim TI As Short
		Dim TMP As String = ""

		On Error Resume Next
		CALC_OK = False
		FNUM = FreeFile()

        FileOpen(FNUM, DATAFILE, OpenMode.Input)
        Input(FNUM, TMPSTR) 'Version Line

        ' The second line is read and discarded.
        TMPSTR = LineInput(FNUM) 'Title Line

        Input(FNUM, TI)	'Total Pressure Devices - Set Value To Zero
		Input(FNUM, COMP_SEG_0)	'Point Of Highest Elevation Change A
		' Skips COMP_SEG_0 + 1 values. The second loop runs only when TI is at least 100.
		For CI = 0 To COMP_SEG_0
			Input(FNUM, BUF)	'Temp Array For ELEV Values
		Next CI
		For CI = 100 To TI
			Input(FNUM, BUF)	'Temp Array For ELEV Values
		Next CI
        Input(FNUM, VAL_SNG) : DAT_P.Text = Format(VAL_SNG, "0.##########")
        Input(FNUM, VAL_SNG) : DAT_Z.Text = Format(VAL_SNG, "0.##########")
        Input(FNUM, VAL_SNG) : DAT_T.Text = Format(VAL_SNG, "0.##########") '"Temperature of Gas - K"

        Input(FNUM, TMPSTR) : TMPSTR = Convert_Legacy_Units(TMPSTR)
        Call Set_List(UNIT_LST_PUS, TMPSTR)
		' The elevation unit is held in TMP until after Set_Patm has rebuilt the elevation list
		' below.
		Input(FNUM, TMP)	'"Elevation Units - M"
		Input(FNUM, TMPSTR) : TMPSTR = Convert_Legacy_Units(TMPSTR)
        Call Set_List(UNIT_LST_TUS, TMPSTR)
        Input(FNUM, TMPSTR) : TMPSTR = Convert_Legacy_Units(TMPSTR)
        Call Set_List(UNIT_LST_VOLUS, TMPSTR)
        Input(FNUM, TMPSTR) : TMPSTR = Convert_Legacy_Units(TMPSTR)
        Call Set_List(UNIT_LST_DUS, TMPSTR)
        Input(FNUM, TMPSTR) : TMPSTR = Convert_Legacy_Units(TMPSTR)
        Call Set_List(UNIT_LST_LUS, TMPSTR)

		'Read Pipe Calc Props...
		COMP_SEG.Items.Clear()
		Input(FNUM, COMP_CNT)
		' A stored count of -1 means no segments; blank lines are not added.
		If COMP_CNT >= 0 Then
			For NDX = 0 To COMP_CNT
				BUF = LineInput(FNUM)
				If BUF <> "" Then COMP_SEG.Items.Add(Get_Comp_Str_GC5(BUF))
			Next NDX
		End If

		Call Read_GP_GC60(FNUM, GP, 0)
		' The elevation label, unit list and compressibility boxes must match the methods just
		' read before the saved elevation unit is selected.
		Call Set_Patm(GP.PATM_METHOD)
		Call Set_ZF(GP.Z_METHOD)

        LOCAL_TITLE = LineInput(FNUM)
        LOCAL_PROJECT = LineInput(FNUM)
        LOCAL_PREPARED = LineInput(FNUM)
        LOCAL_REVIEWED = LineInput(FNUM)
        LOCAL_NOTES = CalcNotes.Notes_IO(FNUM)

        FileClose(FNUM)
		On Error GoTo 0

		' Applied only now, after Set_Patm has rebuilt UNIT_LST_ZUS, so the saved unit can be
		' found in the list.
		TMP = Convert_Legacy_Units(TMP)
        Call Set_List(UNIT_LST_ZUS, TMP)

        Call Clear_Form()

	End Sub

	''' <summary>
	''' Page handler that lays out one report page by advancing the shared PRINT_Y cursor. It always
	''' ends with HasMorePages False, so the report is a single page.
	''' </summary>
	Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		Dim CANCEL As Short
		Dim TMPSTR As String
		Dim PROP_OK As BASE_PROP_OK
		Dim PRINT_PAGE As Short

        APP_CANCEL = OFF
		CANCEL = 0
		PRINT_PAGE = [ON]

        SKIP_DATE = OFF
        ' The event is stored in PRINT_EVENT because the Do_Print helpers draw through it.
        PRINT_EVENT = e
        On Error GoTo L1
        Call Calc_Line_Height(PRINT_EVENT)
		Call Do_Print_Title("Pipe Volume Calculation", LOCAL_TITLE, PRINT_PAGE)
        Call Do_Print_Project([ON], LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_PAGE)
        Call Do_Print_Filename(FILENAME, PRINT_PAGE)

        Call Do_Print_Calc_Title(OFF, PRINT_PAGE, "")
		PRINT_Y += PRINT_LSPACE

		Call Do_Print_Comp_List(COMP_SEG, "Pipe Segments...", "No Components Defined For The Pipe Segments.", 0, "", 1, PRINT_PAGE)
		PRINT_Y += PRINT_LSPACE

		Call Do_Print_Notes("Average Pipe Conditions...", 0, PRINT_PAGE, 0)

		Call Do_One_Line("  Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, PRINT_PAGE, 0)
		Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PRINT_PAGE)
		Call Do_One_Line("  Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, PRINT_PAGE, 0)
		' The compressibility rows are printed only when Set_ZF has made the manual-entry boxes
		' visible.
		If LBL_ZB.Visible = True Then
			PRINT_Y += PRINT_LSPACE
			Call Do_One_Line("  Compressibility Factor (Base)", (DAT_ZB.Text), PRINT_PAGE, 0)
			Call Do_One_Line("  Compressibility Factor (Flowing)", (DAT_ZF.Text), PRINT_PAGE, 0)
		End If

		PRINT_Y += PRINT_LSPACE
		Call Do_Print_Notes("Calculated Values...", 0, PRINT_PAGE, 0)

		Call Do_One_Line("  Total Empty Volume", DAT_EMPTYVOL.Text & " " & UNIT_LST_VOLUS.Text, PRINT_PAGE, 0)
		Call Do_One_Line("  Total Filled Volume", DAT_FULLVOL.Text & " " & UNIT_LST_VOLUS.Text, PRINT_PAGE, 0)
		Call Do_One_Line("  Physical Volume", DAT_PHYSVOL.Text & " " & UNITS_PHYSVOL.Text, PRINT_PAGE, 0)

		PRINT_Y += PRINT_LSPACE
		Call Do_One_Line("  Equivalent Volume Pipe (Pipe Equivalent)", (DAT_PIPE.Text), PRINT_PAGE, 0)

		' In the base property printout, HV and ZF are switched off; everything else is on.
		With PROP_OK
			.PB = [ON]
			.TB = [ON]
			.V = [ON]
			.SG = [ON]
			.CPCV = [ON]
			.HV = OFF
			.PRP = [ON]
			.PATM = [ON]
			.PATM_METHOD = [ON]
			.ZF = OFF
			.Z_METHOD = [ON]
		End With
		Call Print_Base_Props(GP, PROP_OK, PATM, ZF, PRINT_PAGE, 1)

		Call Do_Print_Notes_Title(PRINT_PAGE)
		' Errors Or Messages From Calculation...
		If CALC_DONE = False Then
			PRINT_Y += PRINT_LSPACE
			Call Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_PAGE, 0)
		ElseIf IGNORED Then
			PRINT_Y += PRINT_LSPACE
			TMPSTR = "*** At Least One Calculation Violation Was Ignored ***"
			Call Do_Print_Notes(TMPSTR, 0, PRINT_PAGE, 0)
		End If

		PRINT_Y += PRINT_LSPACE
		Call Do_Print_Notes("References:", 0, PRINT_PAGE, 0)
		Call Do_Print_Notes("Calculation Method - Gas Processors Suppliers Association, Engineering Data Book, 1998.", 0.1, PRINT_PAGE, 0)
		Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PRINT_PAGE, 0)
        Call Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PRINT_PAGE, 0)


        PRINT_Y += PRINT_LSPACE
		Call Do_Print_Notes("Calculation Notes:", 0, PRINT_PAGE, 0)
		Call Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_PAGE, 0)

		Call Do_Print_Prgm(PRINT_PAGE * -1)

		Application.DoEvents()

		' A cancel raised while DoEvents ran is passed on as -2.
		If APP_CANCEL = True Then CANCEL = -2

' The common exit for normal completion and for a cancelled error. It ends the page, closes the
' setup dialog and reports CANCEL (0, -2 or -3) through Do_Print_Msg.
L0:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()


        On Error GoTo 0
        Call Set_App_Wait(OFF)
		Call Do_Print_Msg(CANCEL)
		Exit Sub

L1:
		' Retry re-executes the failing statement via Resume; Cancel jumps to L0 with CANCEL set
		' to -3.
		If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            CANCEL = -3
			Resume L0
		End If
		Resume
	End Sub

	''' <summary>
	''' Resets inputs, notes and file name but leaves the unit selections and GP as they are. The
	''' compressibility boxes return to 1 so the manual method passes its positive-value check.
	''' </summary>
	Sub Clear_All()
		CALC_OK = OFF
		COMP_SEG.Items.Clear()
		DAT_P.Text = ""
		DAT_T.Text = ""
		DAT_Z.Text = ""
		DAT_ZB.Text = "1"
		DAT_ZF.Text = "1"
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		Call Clear_Form()
		' Cleared after Clear_Form, and the title is reset to match.
		FILENAME = ""
		Text = "Pipe Volume..."
	End Sub

	Sub Set_Patm(ByRef PA_METHOD As Short)
		Dim OLD_ZUS As String
		Dim IN_ABS As Short
		OLD_ZUS = UNIT_LST_ZUS.Text
		IN_ABS = OFF
		' Must be read before the label is overwritten. A label starting with "A" means the box is
		' already in atmospheric-pressure mode, so the old unit is a pressure unit worth keeping.
		If Strings.Left(LBL_Z.Text, 1) = "A" Then IN_ABS = [ON]
		Select Case PA_METHOD
			' The inputs are disabled but the label text stays as it was.
			Case Eqs.NO_Adjust
				LBL_Z.Enabled = False
				DAT_Z.Enabled = False
				UNIT_LST_ZUS.Enabled = False
			Case Eqs.GP_CHOICE11
				LBL_Z.Text = "Atm Pressure:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				Call Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", [ON])
                If IN_ABS Then
                    Call Set_List(UNIT_LST_ZUS, OLD_ZUS)
                Else
                    ' Coming from elevation mode, the old unit is a length. The absolute form of
                    ' the chosen pressure unit from Set_Pus_Abs is selected instead.
                    Call Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' The list is rebuilt with elevation units and the previous selection is requested
                ' again.
                Call Make_List_Units(UNIT_LST_ZUS, "ZUS", [ON])
                Call Set_List(UNIT_LST_ZUS, OLD_ZUS)
        End Select
	End Sub

	Sub CK_Calc()
		' Before a first Calculate, Enter only blanks the results.
		If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			Call Clear_Form()
		End If
	End Sub

	Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub UNIT_LST_LUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_LUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub UNIT_LST_VOLUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VOLUS.SelectedIndexChanged
		' The filled and physical volume unit labels follow the selected volume unit; the empty
		' volume sits beside the list itself.
		UNITS_FULLVOL.Text = UNIT_LST_VOLUS.Text
		UNITS_PHYSVOL.Text = UNIT_LST_VOLUS.Text
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_VOLUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

	Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub

	Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
		If Form_Key_Press_Clear((Me), eventArgs, True) = System.Windows.Forms.Keys.Return Then
			Call CK_Calc()
		End If
	End Sub

    ''' <summary>
    ''' Reads the "GC60_PVL", "GC61_PVL" and current layouts written by Save_Data. verno selects the
    ''' optional parts: the weight unit for versions above 61 and the newer GP format for versions
    ''' above 60.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim FNUM As Short
        Dim CI As Short
        Dim TMPSTR As String = ""
        Dim BUF As String
        Dim VAL_SNG As Single
        Dim COMP_SEG_0 As Short
        Dim TMP As String = ""

        On Error Resume Next
        CALC_OK = False
        FNUM = FreeFile()

        FileOpen(FNUM, DATAFILE, OpenMode.Input)
        Input(FNUM, TMPSTR) 'Version Line
        ' This second line holds PRGM_VER in files from Save_Data and is discarded.
        TMPSTR = LineInput(FNUM) 'Title Line

        Input(FNUM, VAL_SNG) : DAT_P.Text = Format(VAL_SNG, "0.##########")
        Input(FNUM, VAL_SNG) : DAT_T.Text = Format(VAL_SNG, "0.##########")
        Input(FNUM, VAL_SNG) : DAT_Z.Text = Format(VAL_SNG, "0.##########")
        Input(FNUM, VAL_SNG) : DAT_ZB.Text = Format(VAL_SNG, "0.##########")
        Input(FNUM, VAL_SNG) : DAT_ZF.Text = Format(VAL_SNG, "0.##########")

        Input(FNUM, TMPSTR) : Call Set_List(UNIT_LST_DUS, TMPSTR)
        Input(FNUM, TMPSTR) : Call Set_List(UNIT_LST_LUS, TMPSTR)
        Input(FNUM, TMPSTR) : Call Set_List(UNIT_LST_PUS, TMPSTR)
        Input(FNUM, TMPSTR) : Call Set_List(UNIT_LST_TUS, TMPSTR)
        Input(FNUM, TMPSTR) : Call Set_List(UNIT_LST_VOLUS, TMPSTR)

		' Held aside and applied after Set_Patm, as in Get_GC50.
		Input(FNUM, TMP) 'Elevation Units

        If verno > 61 Then
            Input(FNUM, TMPSTR) : Call Set_List(UNIT_LST_WTUS, TMPSTR)
        End If

        'Read Pipe Calc Props...
		COMP_SEG.Items.Clear()
		Input(FNUM, COMP_SEG_0)
		' Save_Data wrote the count minus one, so -1 leaves the list empty.
		If COMP_SEG_0 >= 0 Then
			For CI = 0 To COMP_SEG_0
				BUF = LineInput(FNUM)
				If BUF <> "" Then COMP_SEG.Items.Add(BUF)
			Next CI
		End If


        If verno > 60 Then
            Call Read_GP_GC60(FNUM, GP, 1)
        Else
            Call Read_GP_GC60(FNUM, GP, 0)
        End If

		Call Set_Patm(GP.PATM_METHOD)
		Call Set_ZF(GP.Z_METHOD)

		LOCAL_TITLE = LineInput(FNUM)
		LOCAL_PROJECT = LineInput(FNUM)
		LOCAL_PREPARED = LineInput(FNUM)
		LOCAL_REVIEWED = LineInput(FNUM)
		LOCAL_NOTES = CalcNotes.Notes_IO(FNUM)

		FileClose(FNUM)
		On Error GoTo 0

        ' Applied only now, after Set_Patm has rebuilt UNIT_LST_ZUS, so the saved unit can be
        ' found in the list.
        Call Set_List(UNIT_LST_ZUS, TMP)

        Call Clear_Form()

    End Sub

	Private Sub CalcPipeVolume_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
		DAT_P.Focus()
	End Sub

	Sub Set_ZF(ByRef Z_METHOD As Short)

		Select Case Z_METHOD
			' Manual-entry method: the base and flowing boxes are shown, and non-positive or blank
			' values are reset to 1.
			Case Eqs.GP_CHOICE11

				LBL_ZB.Visible = True
				DAT_ZB.Visible = True
				If CVal(DAT_ZB.Text) <= 0.0# Then
					DAT_ZB.Text = "1"
				End If

				LBL_ZF.Visible = True
				DAT_ZF.Visible = True
				If CVal(DAT_ZF.Text) <= 0.0# Then
					DAT_ZF.Text = "1"
				End If
			Case Else
				' For computed methods the boxes are hidden; Print_Handler checks LBL_ZB.Visible
				' to decide whether to print them.
				LBL_ZB.Visible = False
				DAT_ZB.Visible = False
				LBL_ZF.Visible = False
				DAT_ZF.Visible = False
		End Select
	End Sub

    Private Sub DAT_ZB_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress, DAT_ZF.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    Private Sub DAT_ZB_Enter(sender As Object, e As System.EventArgs) Handles DAT_ZB.Enter, DAT_ZF.Enter
        Form_Got_Focus(sender)
    End Sub

    ''' <summary>
    ''' Maps a file's header line to its reader. It returns ON when a reader ran, 0 for "CANCEL" and
    ''' -1 for an unknown header. For example, "GC61_PVL" uses the newer GP read but has no
    ''' weight-unit line.
    ''' </summary>
    Public Function File_Router(data_file As String, ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                Call Get_GC60(data_file, 62)
                File_Router = [ON]
            Case "GC61_PVL"
                Call Get_GC60(data_file, 61)
                File_Router = [ON]
            Case "GC60_PVL"
                Call Get_GC60(data_file, 60)
                File_Router = [ON]
            Case "GC50_PVL"
                Call Get_GC50(data_file)
                File_Router = [ON]
            Case "CANCEL"
            Case Else
                File_Router = -1
        End Select
    End Function

    Private Sub CMD_CON_MEN_Click(sender As System.Object, e As System.EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        ' A fresh instance of this form, handed to Open_Duplicate_Form along with this one.
        Dim NF As New CalcPipeVolume
        Call Open_Duplicate_Form(Me, NF)
    End Sub

    ''' <summary>
    ''' Density from specific gravity. A reference value VA is built from fixed constants and
    ''' converted with the "KGM/M3" density factor, then scaled by SG and the pressure, temperature
    ''' and compressibility ratios. With PF = 2×PB, TF = TB, equal Z values and SG 0.6, the result
    ''' is 1.2×VA.
    ''' </summary>
    Function Calc_Density_No_ZF(ByRef PF As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef ZFLOW As Single, ByRef ZBASE As Single) As Single
        Dim VA, MA, TA As Double
        Dim MW As Single
        MW = 0

        MA = 0.10155977061
        TA = 288.7055555555556

        VA = 28.96256 / ((0.00831451 * TA / MA) + ((-0.12527) + (0.000591 * TA) + ((-0.000000662) * TA * TA)))

        VA = VA * Calc_Fact("DENSITY", "KGM/M3", 0)

        ' Higher pressure and base temperature raise the density, while higher flowing temperature
        ' and flowing Z lower it.
        Calc_Density_No_ZF = SG * VA * (PF / PB) * (TB / TF) * (ZBASE / ZFLOW)
    End Function

    ''' <summary>
    ''' Same steps as Calculate but without the density and weight. Here both Calc_ZF calls share
    ''' one RHO variable.
    ''' </summary>
    Private Sub Calculate_REV1()
        Dim DIAMETER, LENGTH, ROUGHNESS As Single
        Dim RHO As Single
        Dim PB, TB, SG, GP_MU, GP_CPCV, GP_HV As Single
        Dim PEQ, ZEQ As Short
        Dim P, DUS_OUT, T, PIPE_Z As Single
        Dim QA, QS, Q As Double
        Dim Z As Single
        Dim PUS As String, ZUS As String
        Dim CF As Single
        Dim CI As Short
        Dim PRP_FILE As String = ""

        IGNORED = 0
        On Error GoTo L4
        '--- Get Data Values...
        Z = CVal(DAT_Z.Text)
        ZUS = UNIT_LST_ZUS.Text
        PIPE_Z = Z * Calc_Fact("LUS", ZUS, 0)
        Call Get_Comp_Values(COMP_SEG, 97, DIAMETER, LENGTH, ROUGHNESS, 0, 0, 0, 0)

        DUS_OUT = Calc_Fact("VOLUS", (UNIT_LST_VOLUS.Text), 0)

        PUS = UNIT_LST_PUS.Text
        P = CVal(DAT_P.Text) * Calc_Fact("PUS", PUS, 0)
        T = Calc_T((UNIT_LST_TUS.Text), "R", CVal(DAT_T.Text))

        If Get_GP_Calc_Values(GP, PB, TB, SG, GP_MU, GP_CPCV, GP_HV, PRP_FILE, PEQ, ZEQ, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        Else
            If Pus_Is_Abs(PUS) Then
                PATM = 0
            Else
                If PEQ = Eqs.GP_CHOICE11 Then
                    PATM = Z * Calc_Fact("PUS", ZUS, 0)
                Else
                    PATM = Calc_Patm(PIPE_Z, PIPE_Z, PEQ)
                End If
            End If
            If PATM < 0 Then
                MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
                Exit Sub
            End If
            P = P + PATM
            If DIAMETER <= 0 Then
                MsgBox("Unacceptable Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_SEG.Focus()
                Exit Sub
            ElseIf LENGTH <= 0.0# Then
                MsgBox("Unacceptable Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_SEG.Focus()
                Exit Sub
            ElseIf P <= 0.0# Then
                MsgBox("Unacceptable Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_P.Focus()
                Exit Sub
            ElseIf T <= 0.0# Then
                MsgBox("Unacceptable Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_T.Focus()
                Exit Sub
            ElseIf PATM < 0 Then
                MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
                Exit Sub
            End If

            'Check Pipe Con Values...
            For CI = 0 To COMP_SEG.Items.Count - 1
                CF = Get_Comp_D(COMP_SEG.Items(CI).ToString)
                If CF = 0 Then
                    MsgBox("Unacceptable Pipe Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                    COMP_SEG.Focus()
                    Exit Sub
                End If
            Next

            If ZEQ <> Eqs.GP_CHOICE11 Then
                ZF = Calc_ZF(ZEQ, P, PATM, PB, TB, SG, T, PRP_FILE, RHO, IGNORED, 0, 1)
                If ZF < 0 Then
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZF = 1
                End If
                ' The base call reuses RHO, which here is not read again afterwards.
                ZB = Calc_ZF(ZEQ, PB, PATM, PB, TB, SG, TB, PRP_FILE, RHO, IGNORED, 0, 1)
                If ZB < 0 Then
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZB = 1
                End If
            Else
                ZB = CVal(DAT_ZB.Text)
                ZF = CVal(DAT_ZF.Text)
                If ZB <= 0 Then
                    MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_ZB.Focus()
                    Exit Sub
                End If
                If ZF <= 0 Then
                    MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_ZF.Focus()
                    Exit Sub
                End If
            End If

            QA = Calc_Vol(DIAMETER, LENGTH, PATM, T, ZB, PB, TB, ZB)
            QS = Calc_Vol(DIAMETER, LENGTH, P, T, ZF, PB, TB, ZB)
            Q = Calc_Vol(DIAMETER, LENGTH, P, T, ZB, P, T, ZB)

            ' Only the three volumes and the pipe equivalent are written; DAT_WEIGHT is left as
            ' Clear_Form set it.
            DAT_EMPTYVOL.Text = Format(QA / DUS_OUT, DEC(16).FORMAT_STR)
            DAT_FULLVOL.Text = Format(QS / DUS_OUT, DEC(16).FORMAT_STR)
            DAT_PHYSVOL.Text = Format(Q / DUS_OUT, DEC(16).FORMAT_STR)

            Dim DUS As String
            Dim LUS As String
            DUS = UNIT_LST_DUS.Text
            LUS = UNIT_LST_LUS.Text

            DAT_PIPE.Text =
              Format(LENGTH / Calc_Fact("LUS", LUS, 0), DEC(9).FORMAT_STR) & " " & LUS &
              " of " & Format(DIAMETER / Calc_Fact("DUS", DUS, 0), DEC(1).FORMAT_STR) & " " & DUS &
              " Diameter Pipe"
            CALC_DONE = [ON]
            CMD_CALC.Text = "Ca&lculate"
        End If
L3:
        On Error GoTo 0
        Exit Sub
' Same error exit as in Calculate: clear the wait state, report the error and leave through L3.
L4:
        Call Set_App_Wait(OFF)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume L3
    End Sub
End Class
