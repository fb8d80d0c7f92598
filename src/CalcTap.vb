Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcTap
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Solves for the item chosen by CALC_ITEM (0 diameter, 1 flow rate, 3 pressure drop, 6 shape
	''' factor) and fills the result boxes. Each input is read from its text box and multiplied by
	''' the factor for its selected unit. The base gas properties come from GP, and the inlet and
	''' outlet absolute pressures are formed from the inputs. Eq_Bean then solves the tap, and
	''' Calc_Velocity and Calc_Pipe give the velocity and equivalent length. Outputs are divided by
	''' the same unit factors before display. CALC_DONE is set only at the very end, so any early
	''' exit leaves the form marked as not calculated.
	''' </summary>
	Private Sub Calculate()

		Dim PIPE_OD, PIPE_WALL, PIPE_ID, PIPE_ROUGH As Single
		Dim TAP_FLOW_REGIME As Short
		Dim TAP_FLOW_RESULT As Single
		Dim PB, TB, SG, MU, CPCV, HV As Single
		Dim PA_METHOD, Z_METHOD As Short
		Dim CODE As String = ""
		Dim DUS_FACT, QFACT, P1FACT, EFACT, TAP_D As Single
		Dim QACT As Double
		Dim DP, PRF, P1_ABS, P2_ABS As Single
		Dim TUS, DUS, QUS, PUS, ZUS, EUS, VELUS As String
		Dim TAP_Z, ZA, TF As Single
		Dim SHAPE_FACT As Single
		Dim PRP As String = ""
		Dim TAP_VEL As Single
		Dim PIPE_LEN As Single

		' IGNORED is reset on every run; Calc_ZF receives it, and Print_Handler prints a warning
		' line when it is nonzero.
		IGNORED = 0
		' Any runtime error from here on jumps to L3, which shows a generic message and leaves
		' through L2 without setting CALC_DONE.
		On Error GoTo L3

		DUS = UNIT_LST_DUS.Text
		DUS_FACT = Calc_Fact("DUS", DUS, 0)
		' The typed value is multiplied by its unit factor and divided by the same DUS_FACT when
		' written back, so a diameter of 2 with a factor of 0.5 becomes 1 internally and shows as
		' 2 again.
		TAP_D = CVal(DAT_D.Text) * DUS_FACT

		QUS = UNIT_LST_QUS.Text
		QFACT = Calc_Fact("QUS", QUS, 0)
		QACT = CVal(DAT_Q.Text) * QFACT

		PUS = UNIT_LST_PUS.Text
		P1FACT = Calc_Fact("PUS", PUS, 0)
		PRF = CVal(DAT_P.Text) * P1FACT
		' Pressure drop has no unit list of its own; it shares the line pressure unit and factor,
		' which is why UNITS_P mirrors UNIT_LST_PUS.
		DP = CVal(DAT_DP.Text) * P1FACT

        ZUS = UNIT_LST_ZUS.Text
        TAP_Z = CVal(DAT_Z.Text)
		' TAP_Z keeps the raw typed number because the atmospheric-pressure branch below converts
		' it with a pressure factor instead of a length factor.
		ZA = TAP_Z * Calc_Fact("LUS", ZUS, 0)

        TUS = UNIT_LST_TUS.Text
		' Temperature is converted by Calc_T into "R" rather than by a multiplying factor.
		TF = Calc_T(TUS, "R", CVal(DAT_T.Text))

        EUS = UNIT_LST_EUS.Text
		EFACT = Calc_Fact("EUS", EUS, 0)
		SHAPE_FACT = CVal(DAT_SHAPE.Text) * EFACT

		' A negative return means GP could not supply the gas values, so the user is sent to the
		' Base Conditions button.
		If Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP, PA_METHOD, Z_METHOD, 0) < 0 Then
			MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			CMD_BASE.Focus()
			Exit Sub
		End If

		' With an absolute pressure unit the typed line pressure already includes the atmosphere,
		' so PATM is zero and PRF is used as is.
		If Pus_Is_Abs(PUS) <> 0 Then
			PATM = 0
		ElseIf PA_METHOD = 11 Then
			PATM = TAP_Z * Calc_Fact("PUS", ZUS, 0)
        Else
            ' All other methods derive the atmosphere from the converted elevation ZA.
            PATM = Calc_Patm(ZA, ZA, PA_METHOD)
        End If

		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If

		' Inlet absolute pressure is line pressure plus atmosphere, and outlet is inlet less the
		' drop; for example PRF 50, PATM 14.7 and DP 5 give P1_ABS 64.7 and P2_ABS 59.7.
		P1_ABS = PRF + PATM
		P2_ABS = P1_ABS - DP

		' Each check is skipped for the item being solved, since its box may be blank or zero;
		' line pressure and temperature are always checked because they are never solved for.
		If TAP_D <= 0 And CALC_ITEM <> 0 Then
			MsgBox("Unacceptable Tap Diameter Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_D.Focus()
			Exit Sub
		End If

		If QACT <= 0 And CALC_ITEM <> 1 Then
			MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_Q.Focus()
			Exit Sub
		End If

		If PRF <= 0 Then
			MsgBox("Unacceptable Line Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_P.Focus()
			Exit Sub
		End If

		If DP <= 0 And CALC_ITEM <> 3 Then
			MsgBox("Unacceptable Pressure Drop Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_DP.Focus()
			Exit Sub
		End If

		If TF <= 0 Then
			MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_T.Focus()
			Exit Sub
		End If

		If SHAPE_FACT <= 0 And CALC_ITEM <> 6 Then
			MsgBox("Unacceptable Shape Factor Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_SHAPE.Focus()
			Exit Sub
		End If

		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If

		' Compressibility is evaluated at the inlet absolute pressure and the flowing temperature.
		ZF = Calc_ZF(Z_METHOD, P1_ABS, PATM, PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1)

		' Zero means the method chosen in base conditions is not handled here, and the run stops;
		' a negative value is a failed evaluation, replaced with 1 so the run can go on.
		If ZF = 0 Then
			MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			Exit Sub
		ElseIf ZF < 0 Then
			MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			ZF = 1
		End If


		' Maps CALC_ITEM to the code Eq_Bean expects; item 3 is solved as the outlet pressure P2,
		' not as the drop itself.
		Select Case CALC_ITEM
			Case 0 : CODE = "D"
			Case 1 : CODE = "Q"
			Case 3 : CODE = "P2"
			Case 6 : CODE = "E"
		End Select

		TAP_FLOW_RESULT = Eq_Bean(CODE, QACT, TAP_D, P1_ABS, P2_ABS, TB, PB, TF, SG, CPCV, SHAPE_FACT)

		' A result of 1 marks critical flow and 0 sub-critical; -1 means the flow rate is above
		' the critical value, and the jump to L2 skips every output.
		Select Case TAP_FLOW_RESULT
			Case 0 : TAP_FLOW_REGIME = 0
			Case 1 : TAP_FLOW_REGIME = 1
			Case -1 : MsgBox("Error Calculating Pressure Drop - Flow Rate Exceeds Critical Flow Rate Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...") : DAT_Q.Focus() : GoTo L2
		End Select

		VELUS = UNIT_LST_VELUS.Text
		' A zero diameter skips the velocity call and reports 0.
		If TAP_D <> 0 Then
			' The velocity uses the outlet pressure P2_ABS, and Calc_Sonic_GPSA supplies a sonic
			' value from CPCV, TF and SG as the last argument.
			TAP_VEL = Calc_Velocity(QACT, TAP_D, PB, P2_ABS, TF, TB, ZF, 1, Calc_Sonic_GPSA(CPCV, TF, SG))
		Else
			TAP_VEL = 0
		End If

		' PIPE_LEN starts at zero because Calc_Pipe is asked to solve for "L" into it.
		PIPE_LEN = 0
		' A size code that Find_D cannot resolve, or a nonzero Calc_Pipe return, only shows a
		' message; the regime, velocity and solved item are still written, and CALC_DONE is still
		' set.
		If Find_D(LST_SIZE.Text, PIPE_OD, PIPE_WALL, PIPE_ID, PIPE_ROUGH, 0, 0) = False Then
			MsgBox("Error Calculating Equivalent Length.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
		ElseIf Calc_Pipe(CShort(Get_List_Itemdata(LST_FLOWEQ)), "L", PIPE_ID, PIPE_LEN, SHAPE_FACT, PIPE_ROUGH, QACT, P1_ABS, P2_ABS, ZA, ZA, PB, TB, TF, SG, MU, CPCV, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
			MsgBox("Error Calculating Equivalent Length.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
		Else
			' The length is converted out of internal units with the factor of UNIT_LST_LUS, not
			' the elevation unit.
			DAT_L.Text = VB.Format(PIPE_LEN / Calc_Fact("LUS", UNIT_LST_LUS.Text, 0), Dec(9).FORMAT_STR)
		End If

		Select Case TAP_FLOW_REGIME
			Case 0 : DAT_FLOW.Text = "Sub-Critical / Non-Choked"
			Case 1 : DAT_FLOW.Text = "Critical / Choked"
		End Select

		' Set_Calc_Color compares TAP_VEL with VEL_LIMIT to choose the velocity text colour.
		VEL_LIMIT = Calc_Velocity_Limit(CPCV, TF, SG, 0, 0)
		DAT_VEL.ForeColor = Set_VB_Color(Set_Calc_Color(TAP_VEL, VEL_LIMIT, 0))
		DAT_VEL.Text = VB.Format(TAP_VEL / Calc_Fact("VELUS", VELUS, 0), Dec(14).FORMAT_STR)

		' Only the solved item's box is overwritten, each divided back by the unit factor read at
		' the start.
		Select Case CALC_ITEM

			Case 0 : DAT_D.Text = VB.Format(TAP_D / DUS_FACT, Dec(1).FORMAT_STR)
			Case 1 : DAT_Q.Text = VB.Format(QACT / QFACT, Dec(6).FORMAT_STR)
			' The drop is worked out again from the two absolute pressures after the solve, and
			' its colour comes from Set_Calc_Color applied to P2_ABS.
			Case 3 : DP = P1_ABS - P2_ABS : DAT_DP.ForeColor = Set_VB_Color(Set_Calc_Color(0, P2_ABS, 0)) : DAT_DP.Text = VB.Format(DP / P1FACT, Dec(10).FORMAT_STR)
			Case 6 : DAT_SHAPE.Text = VB.Format(SHAPE_FACT / EFACT, Dec(2).FORMAT_STR)
		End Select

		' Marks the result as current; Clear_Form undoes both the flag and the button caption
		' whenever an input changes.
		CALC_DONE = 1 : CMD_CALC.Text = "Ca&lculate"

L2:     On Error GoTo 0
		Exit Sub

' Set_App_Wait(0) runs before the message box, and Resume L2 clears the handler and leaves.
L3:     Set_App_Wait(CShort(0))
		MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
        Resume L2

    End Sub

	''' <summary>
	''' Publishes this form's inputs to SHARED_PIPE_DATA when the form loses focus, so another form
	''' can prefill from them on its first paint. Nothing is shared after Cancel or when PREF(2) is
	''' off.
	''' </summary>
	Private Sub CalcTap_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

		If CANCEL_OK Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = False Then Exit Sub

		SHARED_FORMNO = FORMNO
		SHARED_FORM = CType(Me, System.Windows.Forms.Form)

		' Clear_Share is given this form's STYLE from APPFORM(FORMNO), which CalcTap_Load set to 1.
		Clear_Share(APPFORM(FORMNO).STYLE)

		' Only raw text and unit names are shared, not converted values; diameter, pressure drop
		' and shape factor are left out.
		With SHARED_PIPE_DATA
			.CODE = LST_SIZE.Text
			.DUS = UNIT_LST_DUS.Text
			.EQ = CShort(Get_List_Itemdata(LST_FLOWEQ))
			.Q = DAT_Q.Text
			.QUS = UNIT_LST_QUS.Text
			.P1 = DAT_P.Text
			.PUS = UNIT_LST_PUS.Text
			.Z1 = DAT_Z.Text
			.ZUS = UNIT_LST_ZUS.Text
			.PA_METHOD = GP.PATM_METHOD
			.T1 = DAT_T.Text
			.TUS = UNIT_LST_TUS.Text
			.VELUS = UNIT_LST_VELUS.Text
			.LUS = UNIT_LST_LUS.Text
		End With

	End Sub

	''' <summary>
	''' Lists are filled while FORM_LOADING is set, so the SelectedIndexChanged handlers that call
	''' Clear_Form return early after only setting CHANGED.
	''' </summary>
	Private Sub CalcTap_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		CALC_OK = False
		' ZF starts at 1, the same value Calculate falls back to when compressibility fails.
		BASE_BLOCK = 1 : ZF = 1 : FORM_LOADING = 1 : CALC_DONE = False
		' The starred caption shows that no current result exists; a successful Calculate restores
		' the plain caption.
		CMD_CALC.Text = "*** Ca&lculate ***"

		Place_Form(Me, FORMNO, 0.5, 0.5, 1, False)

		Enable_Help_CMD(Me.Name, CMD_HELP)
		APPFORM(FORMNO).STYLE = 1


		Make_List_Units(UNIT_LST_DUS, "DUS", True)
		Make_List_Units(UNIT_LST_QUS, "QUS", True)
		Make_List_Units(UNIT_LST_PUS, "PUS", True)
		' UNIT_LST_PUS is filled from both the PUS and PUS_ABS groups, so the chosen unit may be
		' absolute, which Calculate tests with Pus_Is_Abs.
		Make_List_Units(UNIT_LST_PUS, "PUS_ABS", False)
		' The Z unit list starts with length units; Set_Patm swaps it to absolute pressure units
		' when method 11 is active.
		Make_List_Units(UNIT_LST_ZUS, "LUS", True)
		Make_List_Units(UNIT_LST_TUS, "TUS", True)
		Make_List_Units(UNIT_LST_EUS, "EUS", True)

		Make_List("EQ", LST_FLOWEQ, CShort(-1))
		Make_List_Prop(LST_SIZE, "PIPE", CShort(-1))
		Make_List_Units(UNIT_LST_VELUS, "VELUS", True)
		Make_List_Units(UNIT_LST_LUS, "LUS", True)

		Form_Initialize(Me, VER_NO, FRM_INI_PATH)

		DAT_FLOW.BackColor = Set_VB_Color(8454143)
		DAT_L.BackColor = Set_VB_Color(8454143)
		DAT_VEL.BackColor = Set_VB_Color(8454143)

		' FIRST_PAINT lets CalcTap_Paint run its prefill exactly once.
		FIRST_PAINT = True : FORM_LOADING = False

	End Sub

    ''' <summary>
    ''' On the first paint only, and only when PREF(2) is on, fills the inputs from SHARED_PIPE_DATA
    ''' according to Ck_Shared_Form(FORMNO). A result of 0 leaves the form alone, 2 hands it to
    ''' Set_Shared_Form, and any other value copies the shared fields.
    ''' </summary>
    Private Sub CalcTap_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

		With SHARED_PIPE_DATA
            If FIRST_PAINT = True Then

                If PREF(PREF_IDX_SHARE_DATA) <> 0 Then

                    Select Case Ck_Shared_Form(FORMNO)

                        Case SHARE_FORMNO.NONE
                        Case SHARE_FORMNO.SAME : Set_Shared_Form(Me)
                        Case Else
                            Set_List(LST_SIZE, .CODE)
                            Set_List(UNIT_LST_DUS, .DUS)
                            ' An EQ of zero counts as unset and leaves the flow equation list
                            ' unchanged.
                            If .EQ Then
                                Set_List_Itemdata(LST_FLOWEQ, .EQ)
                            End If
                            If .Q <> "" Then DAT_Q.Text = .Q
                            Set_List(UNIT_LST_QUS, .QUS)

                            ' Empty shared strings are skipped so they never blank an existing
                            ' value, and each unit is applied only when its value is present.
                            If .P1 <> "" Then
                                DAT_P.Text = .P1
                                Set_List(UNIT_LST_PUS, .PUS)
                            End If

                            If .Z1 <> "" Then
                                ' Set_Patm runs before the elevation unit is set because it
                                ' rebuilds UNIT_LST_ZUS for the shared method; a unit set first
                                ' would be lost.
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .T1 <> "" Then
                                DAT_T.Text = .T1
                                Set_List(UNIT_LST_TUS, .TUS)
                            End If

                            If .VELUS <> "" Then
                                Set_List(UNIT_LST_VELUS, .VELUS)
                            End If

                            If .LUS <> "" Then
                                Set_List(UNIT_LST_LUS, .LUS)
                            End If
                    End Select
                End If
                FIRST_PAINT = False
                CHANGED = False
            End If
        End With

	End Sub

	''' <summary>
	''' Unless the form was cancelled, the inputs are written to an .ini named after the form in
	''' FRM_INI_PATH, in the same layout as a saved calculation file; window placement is saved
	''' either way.
	''' </summary>
	Private Sub CalcTap_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim FILE As String

		If CANCEL_OK = False Then
			FILE = FRM_INI_PATH & Me.Name & ".ini"
			Save_Data(FILE)
		End If
		Save_Form(Me, FORMNO, 0, 1)
		' Releases the BASE_BLOCK set in CalcTap_Load.
		BASE_BLOCK = 0
	End Sub


	''' <summary>
	''' Writes a calculation file in the layout Get_GC60 reads back: the version tag, PRGM_VER,
	''' seven numeric inputs, eight unit names, the flow equation item data, pipe size, CALC_ITEM,
	''' the base properties and five note fields. Any change to this order needs the same change in
	''' Get_GC60.
	''' </summary>
	Public Sub Save_Data(ByRef FILE As String)

		Dim FNO As Short

		' A failed open or write closes the file and shows a message.
		On Error GoTo SAVE_ERR

		FNO = FreeFile()
		FileOpen(FNO, FILE, OpenMode.Output)

		PrintLine(FNO, VER_NO)
		PrintLine(FNO, PRGM_VER)
		' Numbers pass through CVal and WriteLine so that Input can read them back; unit names use
		' PrintLine.
		WriteLine(FNO, CVal(DAT_D.Text))
		WriteLine(FNO, CVal(DAT_Q.Text))
		WriteLine(FNO, CVal(DAT_P.Text))
		WriteLine(FNO, CVal(DAT_DP.Text))
		WriteLine(FNO, CVal(DAT_Z.Text))
		WriteLine(FNO, CVal(DAT_T.Text))
		WriteLine(FNO, CVal(DAT_SHAPE.Text))
		PrintLine(FNO, UNIT_LST_DUS.Text)
		PrintLine(FNO, UNIT_LST_QUS.Text)
		PrintLine(FNO, UNIT_LST_PUS.Text)
		PrintLine(FNO, UNIT_LST_TUS.Text)
		PrintLine(FNO, UNIT_LST_EUS.Text)
		' The elevation unit is written sixth among the units, after EUS; Get_GC60 holds that slot
		' in TEMPSTR.
		PrintLine(FNO, UNIT_LST_ZUS.Text)
		PrintLine(FNO, UNIT_LST_VELUS.Text)
		PrintLine(FNO, UNIT_LST_LUS.Text)
		PrintLine(FNO, Get_List_Itemdata(LST_FLOWEQ))
		PrintLine(FNO, LST_SIZE.Text)
		PrintLine(FNO, CALC_ITEM)
		Write_GP(FNO, GP)

		PrintLine(FNO, LOCAL_TITLE)
		PrintLine(FNO, LOCAL_PROJECT)
		PrintLine(FNO, LOCAL_PREPARED)
		PrintLine(FNO, LOCAL_REVIEWED)
		PrintLine(FNO, LOCAL_NOTES)

		FileClose(FNO)
		CHANGED = False

		On Error GoTo 0
		Exit Sub

SAVE_ERR:
		FileClose(FNO)
		MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

	End Sub


	''' <summary>
	''' Invalidates the current result after any input change. CHANGED is set even while loading,
	''' but the results and caption are touched only once FORM_LOADING is clear.
	''' </summary>
	Public Sub Clear_Form()


		CHANGED = 1
		If FORM_LOADING <> 0 Then Exit Sub
		DAT_FLOW.Text = "" : DAT_L.Text = "" : DAT_VEL.Text = ""
		CALC_DONE = False : CMD_CALC.Text = "*** Ca&lculate ***"

	End Sub

	''' <summary>
	''' Reads the older GC50 and GC51 layouts. After the two header lines it reads two counts, SU
	''' and SL, then discards SL+1 entries and SU-99 entries. For example, SL 2 and SU 101 skip
	''' three and two entries, and an SU below 100 skips none. Unit names go through
	''' Convert_Legacy_Units.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)

		Dim i, FNO, SL, SU As Short
		Dim SINGLE_VAL, PIPE_EQ As Single
		Dim TSTR As String = ""
		Dim RTSTR As String

		' Read errors are ignored, so a short or damaged file leaves the remaining fields as they
		' were.
		On Error Resume Next
		CALC_OK = False
		FNO = FreeFile()
		FileOpen(FNO, DATAFILE, OpenMode.Input)

		Input(FNO, TSTR)
		TSTR = LineInput(FNO)

		Input(FNO, SU)
		Input(FNO, SL)

		For i = 0 To SL
			Input(FNO, TSTR)
		Next

		For i = 100 To SU
			Input(FNO, TSTR)
		Next

		Input(FNO, SINGLE_VAL)
		DAT_D.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_Q.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_P.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_DP.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_Z.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_T.Text = VB.Format(SINGLE_VAL, "0.##########")
		Input(FNO, SINGLE_VAL)
		DAT_SHAPE.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, TSTR) : TSTR = Convert_Legacy_Units(TSTR)
		Set_List(UNIT_LST_DUS, TSTR)
		Input(FNO, TSTR) : TSTR = Convert_Legacy_Units(TSTR)
		Set_List(UNIT_LST_QUS, TSTR)
		Input(FNO, TSTR) : TSTR = Convert_Legacy_Units(TSTR)
		Set_List(UNIT_LST_PUS, TSTR)

		' In this layout the elevation unit comes right after the pressure unit; it is held in
		' RTSTR until Set_Patm has rebuilt the Z unit list.
		Input(FNO, TSTR) : RTSTR = Convert_Legacy_Units(TSTR)

		Input(FNO, TSTR) : TSTR = Convert_Legacy_Units(TSTR)
		Set_List(UNIT_LST_TUS, TSTR)

		Input(FNO, TSTR) : TSTR = Convert_Legacy_Units(TSTR)
		Set_List(UNIT_LST_EUS, TSTR)
		Input(FNO, TSTR) : TSTR = Convert_Legacy_Units(TSTR)
		Set_List(UNIT_LST_VELUS, TSTR)
		Input(FNO, TSTR) : TSTR = Convert_Legacy_Units(TSTR)
		Set_List(UNIT_LST_LUS, TSTR)


		' A nonzero VERNO (GC51) means the flow equation is stored as a number; otherwise its text
		' is mapped with Map_PipeEq_Str.
		If VERNO Then
			Input(FNO, SINGLE_VAL) : PIPE_EQ = SINGLE_VAL
		Else
			Input(FNO, TSTR) : PIPE_EQ = Map_PipeEq_Str(TSTR)
		End If
		Set_List_Itemdata(LST_FLOWEQ, CShort(PIPE_EQ))

		Input(FNO, TSTR) : Set_List(LST_SIZE, TSTR)

		' Calc_Click is replayed to mark the saved calculated item; it sets CALC_ITEM again from
		' the label Tag and also clears the results.
		Input(FNO, CALC_ITEM)
		Select Case CALC_ITEM
			Case 0 : Calc_Click(CALC_LBL_D, DAT_D)
			Case 1 : Calc_Click(CALC_LBL_Q, DAT_Q)
			Case 3 : Calc_Click(CALC_LBL_DP, DAT_DP)
			Case 6 : Calc_Click(CALC_LBL_SHAPE, DAT_SHAPE)
		End Select

		Read_GP_GC60(FNO, GP, 0)
		Set_Patm(GP.PATM_METHOD)

		LOCAL_TITLE = LineInput(FNO)
		LOCAL_PROJECT = LineInput(FNO)
		LOCAL_PREPARED = LineInput(FNO)
		LOCAL_REVIEWED = LineInput(FNO)
		LOCAL_NOTES = CalcNotes.Notes_IO(FNO)

		FileClose(FNO)
		On Error GoTo 0

		' Applied after FileClose and Set_Patm so the rebuilt list holds the matching unit.
		Set_List(UNIT_LST_ZUS, RTSTR)


	End Sub


	''' <summary>
	''' Draws the whole report on one page: inputs, calculated values, equivalent pipe, base
	''' properties, calculation status, references and notes. PRINT_Y moves down by PRINT_LSPACE to
	''' leave a blank line between sections.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim LOCAL_BASE As BASE_PROP_OK
        Dim PRT_ERROR As Short
        Dim PRT_FLAG As Short


		APP_CANCEL = 0
		PRT_ERROR = 0
		PRT_FLAG = 1
		SKIP_DATE = False

		PRINT_EVENT = e
        On Error GoTo PRINT_ERR

        Calc_Line_Height(PRINT_EVENT)
		Do_Print_Title("Pipe Tap Values Calculation", LOCAL_TITLE, PRT_FLAG)
		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRT_FLAG)
		Do_Print_Filename(FILENAME, PRT_FLAG)
		Do_Print_Calc_Title(0, PRT_FLAG, "")

		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Tap Data...", 0, PRT_FLAG, CInt(False))
		Do_One_Line("  Tap Diameter", DAT_D.Text & " " & UNIT_LST_DUS.Text, PRT_FLAG, CInt(False))
        Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, PRT_FLAG, CInt(False))
        Do_One_Line("  Main Line Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, PRT_FLAG, CInt(False))
        Do_One_Line("  Pressure Drop", DAT_DP.Text & " " & UNIT_LST_PUS.Text, PRT_FLAG, CInt(False))
        ' The Z line goes through Do_Print_Patm with the current LBL_Z text, so it prints as an
        ' elevation or an atmospheric pressure to match the method.
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PRT_FLAG)
        Do_One_Line("  Flowing Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, PRT_FLAG, CInt(False))
        Do_One_Line("  Shape Factor (Flow Efficiency)", DAT_SHAPE.Text & " " & UNIT_LST_EUS.Text, PRT_FLAG, CInt(False))

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculated Values...", 0, PRT_FLAG, CInt(False))
        Do_One_Line("  Flow Mode", DAT_FLOW.Text, PRT_FLAG, CInt(False))
        Do_One_Line("  Tap Velocity", DAT_VEL.Text & " " & UNIT_LST_VELUS.Text, PRT_FLAG, CInt(False))

		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Equivalent Pipe...", 0, PRT_FLAG, CInt(False))
		Do_One_Line("  Pipe Flow Equation", LST_FLOWEQ.Text, PRT_FLAG, CInt(False))
        Do_One_Line("  Pipe Size", LST_SIZE.Text, PRT_FLAG, CInt(False))
        Do_One_Line("  Pipe Length", DAT_L.Text & " " & UNIT_LST_LUS.Text, PRT_FLAG, CInt(False))

		' These flags are passed with GP to Print_Base_Props; V and HV are the only ones set to 0.
		LOCAL_BASE.PB = 1 : LOCAL_BASE.TB = 1 : LOCAL_BASE.V = 0
		LOCAL_BASE.SG = 1 : LOCAL_BASE.CPCV = 1 : LOCAL_BASE.HV = 0 : LOCAL_BASE.PRP = 1
		LOCAL_BASE.PATM = 1 : LOCAL_BASE.PATM_METHOD = 1 : LOCAL_BASE.ZF = 1 : LOCAL_BASE.Z_METHOD = 1

		Print_Base_Props(GP, LOCAL_BASE, PATM, ZF, PRT_FLAG, 1)
		Do_Print_Notes_Title(PRT_FLAG)

		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' The status note follows CALC_DONE, so printing after any input change reports the
		' calculation as not completed.
		If CALC_DONE Then
			Select Case CALC_ITEM
				Case 0 : Do_Print_Notes("The Tap Diameter value was calculated.", 0, PRT_FLAG, CInt(False))
				Case 1 : Do_Print_Notes("The Flow Rate value was calculated.", 0, PRT_FLAG, CInt(False))
				Case 3 : Do_Print_Notes("The Pressure Drop value was calculated.", 0, PRT_FLAG, CInt(False))
				Case 6 : Do_Print_Notes("The Shape Factor (Flow Efficiency) value was calculated.", 0, PRT_FLAG, CInt(False))
			End Select
			' The IGNORED note is printed only after a completed calculation.
			If IGNORED Then PRINT_Y = PRINT_Y + PRINT_LSPACE : Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, PRT_FLAG, CInt(False))
		Else : Do_Print_Notes("*** Calculation Not Completed ***", 0, PRT_FLAG, CInt(False))
		End If

		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("References:", 0, PRT_FLAG, CInt(False))
		Do_Print_Notes("Tap Calculation - Derived From American Gas Association, Report No 3, Orifice Metering of Natrual Gas, 3rd Ed, 1992.", 0.1, PRT_FLAG, CInt(False))
		Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PRT_FLAG, CInt(False))
        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PRT_FLAG, CInt(False))
        Do_Print_Notes("Pipe Flow Equation - " & Get_Pipe_Eq_Ref(CShort(Get_List_Itemdata(LST_FLOWEQ))), 0.1, PRT_FLAG, CInt(False))


		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Calculation Notes:", 0, PRT_FLAG, CInt(False))
		Do_Print_Notes(LOCAL_NOTES, 0.1, PRT_FLAG, CInt(False))

        Do_Print_Prgm(-PRT_FLAG)
        System.Windows.Forms.Application.DoEvents()
        ' A cancel raised during DoEvents is reported through Do_Print_Msg as code -2.
        If APP_CANCEL = True Then PRT_ERROR = -2

PRINT_EXIT:

    ' HasMorePages is always False, so the report never continues onto a second page.
    PRINT_EVENT.HasMorePages = False
    SetPrint.Close()
    On Error GoTo 0
    Set_App_Wait(CShort(False))
    Do_Print_Msg(PRT_ERROR)
    Exit Sub

PRINT_ERR:
    ' Cancel sets APP_CANCEL and code -3 and leaves through PRINT_EXIT; Retry falls through to
    ' Resume, which reruns the statement that failed.
    If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then APP_CANCEL = True : PRT_ERROR = -3 : Resume PRINT_EXIT
    Resume

End Sub


	''' <summary>
	''' Blanks every input and note, clears the results, and drops the file name and title suffix;
	''' unit selections, pipe choices and base properties stay as they are.
	''' </summary>
	Public Sub Clear_All()


		CALC_OK = False
		DAT_D.Text = "" : DAT_DP.Text = "" : DAT_P.Text = "" : DAT_Q.Text = "" : DAT_SHAPE.Text = "" : DAT_T.Text = "" : DAT_Z.Text = ""
		LOCAL_TITLE = "" : LOCAL_PROJECT = "" : LOCAL_PREPARED = "" : LOCAL_REVIEWED = "" : LOCAL_NOTES = ""
		Clear_Form()

		FILENAME = ""
		Me.Text = "Pipe Tap Values..."

	End Sub
	''' <summary>
	''' Reconfigures the Z input for the atmospheric pressure method. Method 0 disables it, method
	''' 11 turns it into an atmospheric pressure with absolute pressure units, and any other method
	''' makes it an elevation with ZUS units. The previous unit text is captured first because
	''' Make_List_Units replaces the list.
	''' </summary>
	Public Sub Set_Patm(ByRef PA_METHOD As Short)

		Dim TSTR As String
		Dim PREV_VAL As Short
		TSTR = UNIT_LST_ZUS.Text

		PREV_VAL = 0
		' A label starting with "A" means the field was already in atmospheric-pressure mode, so
		' its unit is kept; otherwise Set_Pus_Abs supplies the absolute form of the line pressure
		' unit.
		If Microsoft.VisualBasic.Left(LBL_Z.Text, 1) = "A" Then PREV_VAL = 1


		Select Case PA_METHOD
			' Method 0 leaves the label and units unchanged and only disables the controls.
			Case 0
				LBL_Z.Enabled = False : DAT_Z.Enabled = False : UNIT_LST_ZUS.Enabled = False
			Case 11
				LBL_Z.Text = "Atm Pressure:"
				LBL_Z.Enabled = True : DAT_Z.Enabled = True : UNIT_LST_ZUS.Enabled = True
				Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
				If PREV_VAL Then
					Set_List(UNIT_LST_ZUS, TSTR)
				Else : Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
				End If

			Case Else
				LBL_Z.Text = "Elevation:"
				LBL_Z.Enabled = True : DAT_Z.Enabled = True : UNIT_LST_ZUS.Enabled = True
				Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
				Set_List(UNIT_LST_ZUS, TSTR)
		End Select


	End Sub


	''' <summary>
	''' Enter in an input reruns the calculation only if Calculate has been pressed since the last
	''' load, open or clear; otherwise it just invalidates the result.
	''' </summary>
	Public Sub CK_Calc()
		If CALC_OK <> 0 Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else : Clear_Form()
		End If
	End Sub


	''' <summary>
	''' Reads the GC60 and GC61 layouts written by Save_Data. The verno value of 60 or 61 comes from
	''' File_Router and only chooses the flag passed to Read_GP_GC60. Errors are suppressed
	''' throughout, as in Get_GC50.
	''' </summary>
	Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

		Dim SINGLE_VAL, PIPE_EQ As Single
		Dim FNO As Short
		Dim TSTR As String = ""
		Dim TEMPSTR As String = ""

		On Error GoTo LOAD_ERR
		CALC_OK = False

		FNO = FreeFile()
		FileOpen(FNO, DATAFILE, OpenMode.Input)

		Input(FNO, TSTR)
		TSTR = LineInput(FNO)

		Input(FNO, SINGLE_VAL)
		DAT_D.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_Q.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_P.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_DP.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_Z.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, SINGLE_VAL)
		DAT_T.Text = VB.Format(SINGLE_VAL, "0.##########")
		Input(FNO, SINGLE_VAL)
		DAT_SHAPE.Text = VB.Format(SINGLE_VAL, "0.##########")

		Input(FNO, TSTR)
		Set_List(UNIT_LST_DUS, TSTR)
		Input(FNO, TSTR)
		Set_List(UNIT_LST_QUS, TSTR)
		Input(FNO, TSTR)
		Set_List(UNIT_LST_PUS, TSTR)

		Input(FNO, TSTR)
		Set_List(UNIT_LST_TUS, TSTR)
		Input(FNO, TSTR)
		Set_List(UNIT_LST_EUS, TSTR)
		' The sixth unit slot is the elevation unit, held in TEMPSTR until Set_Patm has rebuilt
		' UNIT_LST_ZUS.
		Input(FNO, TEMPSTR)
		Input(FNO, TSTR)
		Set_List(UNIT_LST_VELUS, TSTR)
		Input(FNO, TSTR)
		Set_List(UNIT_LST_LUS, TSTR)

		Input(FNO, SINGLE_VAL) : PIPE_EQ = SINGLE_VAL
		Set_List_Itemdata(LST_FLOWEQ, CShort(PIPE_EQ))
		Input(FNO, TSTR) : Set_List(LST_SIZE, TSTR)

		Input(FNO, CALC_ITEM)

		Select Case CALC_ITEM
			Case 0 : Calc_Click(CALC_LBL_D, DAT_D)
			Case 1 : Calc_Click(CALC_LBL_Q, DAT_Q)
			Case 3 : Calc_Click(CALC_LBL_DP, DAT_DP)
			Case 6 : Calc_Click(CALC_LBL_SHAPE, DAT_SHAPE)
		End Select

        ' GC61 files pass 1 to Read_GP_GC60, and GC60 files pass 0.
        If verno > 60 Then
			Read_GP_GC60(FNO, GP, 1)
		Else
			Read_GP_GC60(FNO, GP, 0)
		End If

        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(FNO)
        LOCAL_PROJECT = LineInput(FNO)
        LOCAL_PREPARED = LineInput(FNO)
        LOCAL_REVIEWED = LineInput(FNO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FNO)

        FileClose(FNO)
        On Error GoTo 0

        ' Done last so the unit matches the list Set_Patm built for the loaded method.
        Set_List(UNIT_LST_ZUS, TEMPSTR)
        Exit Sub
LOAD_ERR:
        FileClose(FNO)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub


    ''' <summary>
    ''' Makes the field of LBL the calculated item. All four labels and boxes are reset first so
    ''' exactly one is marked. CALC_ITEM then comes from LBL.Tag, which the designer sets to 0, 1, 3
    ''' and 6 to match the Select Case blocks in Calculate.
    ''' </summary>
    Public Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As Object)

		Set_Font_Underline(CALC_LBL_D, False)
		Set_Font_Underline(CALC_LBL_DP, False)
        Set_Font_Underline(CALC_LBL_Q, False)
        Set_Font_Underline(CALC_LBL_SHAPE, False)

		Set_Calc_Tip_(CALC_LBL_D, False, TT)
		Set_Calc_Tip_(CALC_LBL_DP, False, TT)
		Set_Calc_Tip_(CALC_LBL_Q, False, TT)
		Set_Calc_Tip_(CALC_LBL_SHAPE, False, TT)

		Set_Calc(DAT_D, False, False, TT)
		Set_Calc(DAT_DP, False, False, TT)
		Set_Calc(DAT_Q, False, False, TT)
		Set_Calc(DAT_SHAPE, False, False, TT)

		CALC_ITEM = CShort(LBL.Tag)
		Set_Font_Underline(LBL, 1)
		Set_Calc_Tip_(LBL, 1, TT)
		Set_Calc(DAT, 1, False, TT)
		' Focus moves on if the newly marked box has it.
		If DAT.Focused = True Then Me.SelectNextControl(DAT, True, True, True, True)

		' The old result no longer applies once the unknown changes.
		Clear_Form()

    End Sub


    ''' <summary>
    ''' Clear_Form runs first so a failed calculation leaves the starred caption and no stale
    ''' results; CALC_OK then lets Enter recalculate.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

		Clear_Form()
		CALC_OK = 1
		Calculate()

	End Sub


	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

		' CANCEL_OK makes FormClosed skip the .ini save and Deactivate skip sharing.
		CANCEL_OK = 1
		Me.Close()

	End Sub


	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Clear_All()
	End Sub

	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' The prompt appears only when a file is open and CHANGED is set; Yes saves to that file,
        ' No closes without saving to it, and Cancel keeps the form open.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "LantaNia Message...")

                Case MsgBoxResult.Yes : Save_Data(FILENAME)
                Case MsgBoxResult.Cancel : Exit Sub

            End Select

        End If

        ' Clearing CANCEL_OK means FormClosed still writes the .ini.
        CANCEL_OK = False
        Me.Close()

    End Sub


    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Me.Name)
    End Sub


    Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click
        Dim PCODE As String
        Dim PIPEIDX As Short

        PCODE = LST_SIZE.Text
        ' Get_Pipe_Idx returns -1 for a size code with no device data.
        PIPEIDX = Get_Pipe_Idx(PCODE)

		If PIPEIDX <> -1 Then
			Show_Device(CShort(False), 0, PIPEIDX, "", "", "", "", "")
        Else : MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub


	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

		' On success the title shows the lower-cased file name, and CALC_OK is cleared so Enter
		' will not recalculate until Calculate is pressed.
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = False : Clear_Form()
			CHANGED = False
			Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
		End If
	End Sub

    Private Sub CMD_SEL_PIPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_PIPE.Click
        ' The current code goes in through PIPE_SELECT_LAST_CODE, and the dialog's choice is read
        ' back from it unless APP_CANCEL is set.
        PIPE_SELECT_LAST_CODE = LST_SIZE.Text : SelectPipe.ShowDialog()
		If APP_CANCEL = False Then Set_List(LST_SIZE, PIPE_SELECT_LAST_CODE)

	End Sub


    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        SetPrint.ShowDialog()

        ' A cancelled setup dialog stops here; Print_Handler closes SetPrint when it finishes.
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

		' File_IO returns "CANCEL" when no file was chosen; otherwise the data is saved to
		' FILENAME and the title updated.
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
			Save_Data(FILENAME) : Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
		End If

	End Sub


    Private Sub DAT_D_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_D.Enter
        Form_Got_Focus(sender)
    End Sub
    Private Sub DAT_DP_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_DP.Enter
        Form_Got_Focus(sender)
    End Sub
    Private Sub DAT_P_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_P.Enter
        Form_Got_Focus(sender)
    End Sub
    Private Sub DAT_Q_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_Q.Enter
        Form_Got_Focus(sender)
    End Sub
    Private Sub DAT_SHAPE_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_SHAPE.Enter
        Form_Got_Focus(sender)
    End Sub
    Private Sub DAT_T_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_T.Enter
        Form_Got_Focus(sender)
    End Sub
    Private Sub DAT_Z_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_D_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_D.KeyPress
        ' Form_Key_Press_Clear handles each keystroke, and when it reports Enter, CK_Calc decides
        ' whether to recalculate.
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_DP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DP.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_P_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_Q_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_SHAPE_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SHAPE.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_T_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_Z_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub

    Private Sub LST_FLOWEQ_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_FLOWEQ.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub LST_FLOWEQ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_FLOWEQ.SelectedIndexChanged
        ' Any change here invalidates the equivalent length and other results.
        Clear_Form()
    End Sub
    Private Sub LST_SIZE_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_SIZE.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub LST_SIZE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_SIZE.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_EUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_LUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_QUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_VELUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        ' Every unit change invalidates the result because the shown values were converted with
        ' the previous factors.
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_EUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_EUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_LUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        ' Keeps the pressure drop's unit label in step, since the drop uses the line pressure
        ' unit.
        UNITS_P.Text = UNIT_LST_PUS.Text
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_VELUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Set_Base_Props edits GP, and a cancel changes nothing. After acceptance GP is read back, the
    ''' Z field is rebuilt for the possibly new atmospheric method, and the result is cleared.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BASE.Click

        Set_Base_Props(CShort(False), GP)
        If APP_CANCEL Then Exit Sub

        Get_Base_Props(CShort(False), GP)
        Set_Patm(GP.PATM_METHOD)
        Clear_Form()

    End Sub

    Private Sub CALC_LBL_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_D.Click
        Calc_Click(CType(sender, Label), DAT_D)
    End Sub
    Private Sub CALC_LBL_DP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_DP.Click
        Calc_Click(CType(sender, Label), DAT_DP)
    End Sub
    Private Sub CALC_LBL_Q_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_Q.Click
        Calc_Click(CType(sender, Label), DAT_Q)
    End Sub
    Private Sub CALC_LBL_SHAPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_SHAPE.Click
        Calc_Click(CType(sender, Label), DAT_SHAPE)
    End Sub


    Private Sub CalcTap_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' When DAT_D is read-only, initial focus goes to the flow rate box instead.
        If DAT_D.ReadOnly = True Then DAT_Q.Focus() Else DAT_D.Focus()
    End Sub

    ''' <summary>
    ''' Routes a file to its reader by version tag: this form's own tag and "GC60_TAP" go to
    ''' Get_GC60, while "GC51_TAP" and "GC50_TAP" go to Get_GC50. Returns 1 when read, 0 for
    ''' "CANCEL" and -1 for an unknown tag.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        Dim rst As Short = 0

        Select Case ver_str

            Case VER_NO : Get_GC60(filename, 61) : rst = 1
            Case "GC60_TAP" : Get_GC60(filename, 60) : rst = 1
            Case "GC51_TAP" : Get_GC50(filename, 1) : rst = 1
            Case "GC50_TAP" : Get_GC50(filename, CShort(False)) : rst = 1
            Case "CANCEL"
            Case Else : rst = -1

        End Select

        Return rst

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' The new form's constructor makes it an MDI child of LantaNia, and Open_Duplicate_Form
        ' receives both forms.
        Dim my_form As New CalcTap
        Open_Duplicate_Form(Me, my_form)
    End Sub

    ''' <summary>
    ''' Tag written first by Save_Data and matched first in File_Router.
    ''' </summary>
    Const VER_NO As String = "GC61_TAP"
    ''' <summary>
    ''' This form's number for APPFORM, Place_Form, Save_Form and the shared data.
    ''' </summary>
    Const FORMNO As Short = 53
	Const FORM_TITLE As String = "Pipe Tap Values"
	Const FILE_EXT As String = "tap"

	''' <summary>
	''' Holds 0, 1, 3 or 6, set from the Tag of the chosen label by Calc_Click.
	''' </summary>
	Dim CALC_ITEM As Short
	Dim DETAIL As String
	Dim FILENAME As String
	Dim FIRST_PAINT As Short
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String
	''' <summary>
	''' Nonzero once Calculate has been pressed; it gates Enter-key recalculation in CK_Calc.
	''' </summary>
	Private CALC_OK As Short
	Dim GP As BASE_PROP
	''' <summary>
	''' Atmospheric pressure from the last run, added to PRF; also printed with the base properties.
	''' </summary>
	Dim PATM As Single
	''' <summary>
	''' Flowing compressibility from the last run, 1 until one succeeds or when evaluation fails.
	''' </summary>
	Dim ZF As Single
    Dim VEL_LIMIT As Single
    Dim LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED As String
    ''' <summary>
    ''' Set only at the end of a successful Calculate and cleared by Clear_Form; Print_Handler uses
    ''' it for the status note.
    ''' </summary>
    Dim CALC_DONE As Short
    Private CANCEL_OK As Short
    Dim ROE As Single
    Dim ROESTP As Single
    ''' <summary>
    ''' FORM_LOADING stops Clear_Form from touching results during CalcTap_Load.
    ''' </summary>
    Private IGNORED, FORM_LOADING As Short
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' Set by Clear_Form on any input change; reset on first paint, open and save; read by
    ''' CMD_CLOSE_Click.
    ''' </summary>
    Private CHANGED As Short

End Class
