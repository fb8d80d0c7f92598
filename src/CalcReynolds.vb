Option Strict Off
Option Explicit On
''' <summary>
''' Runs the Reynolds number screen. The user clicks a red label to choose the unknown (diameter,
''' flow rate or Reynolds number), and Calculate reads the other inputs, converts them with unit
''' factors, adds atmospheric pressure from the base conditions, solves for the unknown and fills
''' the velocity and critical Reynolds number boxes. Every edit, unit change or base-condition
''' change goes through Clear_Form, which blanks the results and stars the Calculate button until
''' the next run. Save_Data writes the inputs to a line-ordered text file, and File_Router reads
''' them back through Get_GC60 or Get_GC50 according to the version tag; the same writer saves an
''' .ini copy on close. When sharing is on, Deactivate publishes the inputs and the first Paint
''' pulls in values shared by another screen, while Print_Handler draws a one-page report from the
''' current boxes and the base properties in GP.
''' </summary>
Friend Class CalcReynolds
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Which value is solved for, taken from the clicked label's Tag: 0 is diameter, 1 is flow rate
	''' and 5 is Reynolds number. Calculate skips the range check for the input tied to this item.
	''' </summary>
	Private CALC_ITEM As Short
	
	Private DETAIL As String
	''' <summary>
	''' Path of the open calculation file. It is empty when no file is open, and then
	''' CMD_CLOSE_Click does not ask to save.
	''' </summary>
	Private CALC_FILE As String
	''' <summary>
	''' Load sets this to -1 so that the first Paint reads shared data once; Paint then sets it to
	''' 0.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	
	''' <summary>
	''' Set by the Calculate button. While it is nonzero, pressing Enter in an input recalculates
	''' instead of only clearing results; opening, loading or clearing resets it to 0.
	''' </summary>
	Private CALC_OK As Short
	
	''' <summary>
	''' Atmospheric pressure that Calculate adds to the static pressure. It is kept as a field so
	''' the printout reports the value last used.
	''' </summary>
	Private PATM As Single
	''' <summary>
	''' Compressibility passed to the velocity routine and to the printout. Load and Calculate both
	''' set it to 1.
	''' </summary>
	Private ZF As Single
	Private VEL_LIMIT As Single
	
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
	
	''' <summary>
	''' Becomes 1 only when Calculate reaches its end without error. The printout uses it to choose
	''' between the "value was calculated" note and "Calculation Not Completed".
	''' </summary>
	Private CALC_DONE As Short
	''' <summary>
	''' Set by Cancel so that Deactivate skips sharing and FormClosed skips the .ini save. Close
	''' sets it back to 0.
	''' </summary>
	Private CANCEL_OK As Short
	
	''' <summary>
	''' Cleared at the start of each calculation; the printout adds a warning line when it is
	''' nonzero.
	''' </summary>
	Private IGNORED As Short
    Private FRM_INI_PATH As String
	
	''' <summary>
	''' Nonzero while Load runs, so the SelectedIndexChanged events fired by filling the lists only
	''' mark CHANGED inside Clear_Form.
	''' </summary>
	Private FORM_LOADING As Short
	''' <summary>
	''' Set by Clear_Form on any change; reset by the first Paint, an open and a save.
	''' CMD_CLOSE_Click offers to save only when this is nonzero and a file is open.
	''' </summary>
	Private CHANGED As Short
	
	''' <summary>
	''' Base properties for this screen. Get_GP_Calc_Values unpacks them into PB, TB, SG and the
	''' rest, Write_GP stores them in saved files and Read_GP_GC60 loads them back.
	''' </summary>
	Private GP As FNCT_PROP.BASE_PROP
	''' <summary>
	''' Written as the first line of every saved file; File_Router compares a file's first line with
	''' it to pick the reader.
	''' </summary>
	Private Const VER_NO As String = "GC61_REY"
	
	''' <summary>
	''' Screen number, passed to the placement, sharing and save calls.
	''' </summary>
	Private Const FORMNO As Short = 79
	Private Const FORM_TITLE As String = "Reynolds Number"
	''' <summary>
	''' File extension offered by the open and save dialogs.
	''' </summary>
	Private Const FILE_EXT As String = "rey"
	
	
	''' <summary>
	''' Reads every input as text, converts it to common units with Calc_Fact factors, checks the
	''' values, solves for CALC_ITEM, and writes the unknown back divided by its factor so that it
	''' shows in the unit the user picked. Every early exit leaves CALC_DONE at 0 and keeps the
	''' result boxes as Clear_Form left them. Runtime errors from bad text or overflow jump to
	''' CALC_ERR.
	''' </summary>
	Private Sub Calculate()
		
		Dim DUS_FACT As Single
		Dim DAT_D As String
		Dim ODD As Single
		Dim WALL As Single
		Dim D1 As Single
		Dim RGH As Single
		Dim C1 As Single
		Dim Q1 As Double
		Dim QUS As String
		Dim QUS_FACT As Single
		Dim PUS As String
		Dim PUS_FACT As Single
		Dim P1 As Single
		Dim ZUS As String
		Dim CONV_ELEVATION As Single
		Dim Z1 As Single
		Dim TUS As String
		Dim T1 As Single
		Dim CRITICAL As Double
		Dim VEL As Single
		Dim VEL_MAX As Single
		Dim RE As Double
		Dim PF As Single
		Dim PB As Single
		Dim TB As Single
		Dim SG As Single
		Dim MU As Single
		Dim PKF As Single
		Dim HV As Single
		Dim PATM_METHOD As Short
		Dim Z_METHOD As Short
		Dim PRP_FILE As String
		' This local shadows the DETAIL field, so the letters set in the Select Case below stay
		' inside this method.
		Dim DETAIL As String
		Dim CKVL As Short
		
		PRP_FILE = ""
		IGNORED = 0
		' ZF and C1 are fixed at 1 for the velocity calculation.
		ZF = 1
		C1 = 1
		On Error GoTo CALC_ERR
		
		' QUS holds the diameter unit here and is reused for the flow unit a few lines later.
		QUS = UNIT_LST_DUS.Text
		DUS_FACT = FNCT_CALCFACT.Calc_Fact("DUS", QUS, 0)
		
		DAT_D = DAT_LST_D.Text
		' A pipe code found in the table fills the diameter D1 and the roughness RGH from the
		' table. Any other text is read as a plain number in the chosen diameter unit.
		If FNCT_PROP.Find_D(DAT_D, ODD, WALL, D1, RGH, 0, 0) = False Then
			D1 = FNCT_CVAL.CVal(DAT_D) * DUS_FACT
		End If
		
		QUS = UNIT_LST_QUS.Text
		QUS_FACT = FNCT_CALCFACT.Calc_Fact("QUS", QUS, 0)
		Q1 = FNCT_CVAL.CVal(DAT_Q.Text) * QUS_FACT
		
		PUS = UNIT_LST_PUS.Text
		PUS_FACT = FNCT_CALCFACT.Calc_Fact("PUS", PUS, 0)
		P1 = FNCT_CVAL.CVal(DAT_P.Text) * PUS_FACT
		
		ZUS = UNIT_LST_ZUS.Text
		Z1 = FNCT_CVAL.CVal(DAT_Z.Text)
		' CONV_ELEVATION is the elevation in the common length unit. For example, an entry of 100
		' with a factor of 0.5 gives 50.
		CONV_ELEVATION = Z1 * FNCT_CALCFACT.Calc_Fact("LUS", ZUS, 0)
		
		TUS = UNIT_LST_TUS.Text
		' Temperature goes through Calc_T to the unit "R" instead of being multiplied by a factor
		' like the other inputs.
		T1 = FNCT_CALCFACT.Calc_T(TUS, "R", FNCT_CVAL.CVal(DAT_T.Text))
		
		' The Reynolds number has no unit list, so it is used exactly as typed.
		RE = FNCT_CVAL.CVal(DAT_RE.Text)
		
		' A negative return means the base conditions cannot be used, so focus is sent to the Base
		' Conditions button.
		If FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, SG, MU, PKF, HV, PRP_FILE, PATM_METHOD, Z_METHOD, 0) < 0 Then
			MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			CMD_BASE.Focus()
			Exit Sub
		End If
		
		' No atmospheric pressure is added when the pressure unit is absolute. Method 11 treats
		' DAT_Z as an atmospheric pressure typed in the UNIT_LST_ZUS unit, which Set_Patm relabels
		' for this case. Other methods derive the pressure from the converted elevation in
		' CONV_ELEVATION.
		If FNCT_CALCFACT.Pus_Is_Abs(PUS) <> 0 Then
			PATM = 0
		Else
			If PATM_METHOD = 11 Then
				PATM = Z1 * FNCT_CALCFACT.Calc_Fact("PUS", ZUS, 0)
			Else
				PATM = FNCT_PATM.Calc_Patm(CONV_ELEVATION, CONV_ELEVATION, PATM_METHOD)
			End If
		End If
		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If
		
		' PF is the absolute flowing pressure in the common pressure unit. For example, a static
		' pressure of 50 plus an atmospheric pressure of 14 gives 64.
		PF = P1 + PATM
		' Each range check is skipped for the value being solved for, because that box may be
		' empty or stale. Temperature is always checked.
		If (D1 <= 0) And (CALC_ITEM <> 0) Then
			MsgBox("Unacceptable Diameter Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_LST_D.Focus()
			Exit Sub
		End If
		
		If (Q1 <= 0) And (CALC_ITEM <> 1) Then
			MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_Q.Focus()
			Exit Sub
		End If
		
		If (PF < 0) And (CALC_ITEM <> 2) Then
			MsgBox("Unacceptable Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_P.Focus()
			Exit Sub
		End If
		
		If T1 <= 0 Then
			MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_T.Focus()
			Exit Sub
		End If
		
		If (RE <= 0) And (CALC_ITEM <> 5) Then
			MsgBox("Unacceptable Reynolds Number Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_RE.Focus()
			Exit Sub
		End If
		
		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
			DAT_Z.Focus()
			Exit Sub
		End If
		
		' Only one of D1, Q1 or RE is replaced; the other two stay as entered. All three solvers
		' take the specific gravity, the viscosity and the base pressure and temperature, not
		' the flowing conditions.
		Select Case CALC_ITEM
			Case 0
				DETAIL = "D"
				D1 = FNCT_PIPECALC.Calc_Re_D(SG, RE, PB, MU, Q1, TB)
			Case 1
				DETAIL = "Q"
				Q1 = FNCT_PIPECALC.Calc_Re_Q(SG, RE, PB, MU, D1, TB)
			Case 5
				DETAIL = "RE"
				RE = FNCT_PIPECALC.Calc_Re(SG, Q1, PB, MU, D1, TB)
		End Select
		
		' Velocity is computed after the solve, so it uses the solved diameter or flow. Besides
		' the base values, it takes the absolute flowing pressure PF and the temperature T1.
		VEL = FNCT_CALC.Calc_Velocity(Q1, D1, PB, PF, T1, TB, ZF, C1, 0)
		VEL_LIMIT = FNCT_CALC.Calc_Velocity_Limit(PKF, T1, SG, 0, 0)
		' The critical value depends only on diameter and roughness, so it follows the solved
		' diameter when CALC_ITEM is 0.
		CRITICAL = FNCT_PIPECALC.Calc_Re_Critical(D1, RGH)
		
		' Each result is divided by the factor used on input so it shows in the selected unit. The
		' Reynolds number uses format entry 42, which Load sets.
		Select Case CALC_ITEM
			Case 0
				DAT_LST_D.Text = Format(D1 / DUS_FACT, FNCT_DEC.DEC(1).FORMAT_STR)
			Case 1
				DAT_Q.Text = Format(Q1 / QUS_FACT, FNCT_DEC.DEC(6).FORMAT_STR)
			Case 5
				DAT_RE.Text = Format(RE, FNCT_DEC.DEC(42).FORMAT_STR)
		End Select
		
		' The velocity text colour comes from comparing the velocity with this limit through
		' Set_Calc_Color.
		VEL_MAX = FNCT_CALC.Calc_Velocity_Limit(PKF, T1, SG, 0, 0)
		DAT_VEL.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL, VEL_MAX, 0))
		DAT_VEL.Text = Format(VEL / FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0), FNCT_DEC.DEC(14).FORMAT_STR)
		' A zero from Calc_Re_Critical is shown as text instead of as a number.
		If CRITICAL <> 0 Then
			DAT_CRITICAL.Text = Format(CRITICAL, FNCT_DEC.DEC(42).FORMAT_STR)
		Else
			DAT_CRITICAL.Text = "Unable To Calculate"
		End If
		' Marks the run as complete and removes the asterisks that Clear_Form put on the Calculate
		' button.
		CALC_DONE = 1
		CMD_CALC.Text = "Ca&lculate"
		
CALC_EXIT:
		On Error GoTo 0
		Exit Sub
		
' Clears the application wait state, reports a general error, and leaves through CALC_EXIT so that
' error trapping is switched off before returning. CALC_DONE stays 0.
CALC_ERR: 
		CKVL = 0
		Call FNCT_APP.Set_App_Wait(CKVL)
		MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
		Resume CALC_EXIT
	End Sub

    ''' <summary>
    ''' When the screen loses focus and sharing preference PREF(2) is on, copies the current inputs
    ''' as text into SHARED_PIPE_DATA so another screen can pick them up. A screen closed with
    ''' Cancel shares nothing. THICK is left empty because this screen has no thickness input.
    ''' </summary>
    Private Sub CalcReynolds_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles MyBase.Deactivate

        If CANCEL_OK <> 0 Then
            Exit Sub
        End If

        If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        FNCT_SHARED.SHARED_FORMNO = FORMNO
        FNCT_SHARED.SHARED_FORM = Me
        FNCT_SHARED.Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)

        With FNCT_SHARED.SHARED_PIPE_DATA
            .CODE = DAT_LST_D.Text
            .THICK = ""
            .DUS = UNIT_LST_DUS.Text
            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .P1 = DAT_P.Text
            .PUS = UNIT_LST_PUS.Text
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            ' The atmospheric method comes from GP so that a receiving screen can set up its Z row
            ' before filling it, as Paint does here.
            .PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text
            .VELUS = UNIT_LST_VELUS.Text
        End With

    End Sub

    ''' <summary>
    ''' Order matters here. FORM_LOADING is raised before the lists are filled, so the change events
    ''' they fire do not clear results, and it is lowered last. FIRST_PAINT is armed for the
    ''' one-time shared-data read in Paint.
    ''' </summary>
    Private Sub CalcReynolds_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles MyBase.Load

        CALC_OK = 0
        ZF = 1
        FORM_LOADING = 1
        CALC_DONE = 0
        ' The asterisks mark the results as out of date until a calculation finishes.
        CMD_CALC.Text = "*** Ca&lculate ***"

        FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
        FNCT_FORMS.APPFORM(FORMNO).STYLE = 1


        FNCT_LIST.Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        ' The pressure list is filled from both the "PUS" and "PUS_ABS" sets, and Calculate uses
        ' Pus_Is_Abs to tell which kind was picked.
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)

        FNCT_LIST.Make_List_Prop(DAT_LST_D, "PIPE", -1)

        ' Entry 42 of the shared FNCT_DEC.DEC table formats the Reynolds and critical Reynolds
        ' numbers.
        FNCT_DEC.DEC(42).FORMAT_STR = FNCT_DEC.Set_Dec(0)

        ' FRM_INI_PATH is not assigned anywhere else in this class; FormClosed uses it to build
        ' the .ini file name.
        FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        ' Both read-only result boxes get the same background colour.
        DAT_CRITICAL.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
        DAT_VEL.BackColor = FNCT_COLOR.Set_VB_Color(8454143)

        FIRST_PAINT = -1
        FORM_LOADING = 0

    End Sub

    ''' <summary>
    ''' Runs the shared-data read on the first paint only, when sharing is on. Ck_Shared_Form for
    ''' FORMNO decides what happens: 0 does nothing, 2 registers this form with Set_Shared_Form,
    ''' and any other value copies the shared pipe data in. Empty shared fields leave the matching
    ''' input and unit alone, except the pipe code and the diameter and flow units, which are always
    ''' copied.
    ''' </summary>
    Private Sub CalcReynolds_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) _
        Handles Me.Paint


        Dim SHARE_STAT As Short

        If FIRST_PAINT <> 0 Then
            If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                SHARE_STAT = FNCT_SHARED.Ck_Shared_Form(FORMNO)
                Select Case SHARE_STAT
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        FNCT_SHARED.Set_Shared_Form(Me)
                    Case Else
                        With FNCT_SHARED.SHARED_PIPE_DATA
                            DAT_LST_D.Text = .CODE
                            FNCT_LIST.Set_List(UNIT_LST_DUS, .DUS)
                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                            End If
                            FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            If .P1 <> "" Then
                                DAT_P.Text = .P1
                                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .Z1 <> "" Then
                                ' Set_Patm rebuilds the Z unit list for the shared method first,
                                ' so the unit is chosen from the list that matches that method.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .T1 <> "" Then
                                DAT_T.Text = .T1
                                FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .VELUS <> "" Then
                                FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)
                            End If
                        End With
                End Select
            End If

            FIRST_PAINT = 0
            CHANGED = 0
        End If

    End Sub

    ''' <summary>
    ''' Unless Cancel was used, saves the inputs to an .ini file named after the form, that is
    ''' FRM_INI_PATH followed by "CalcReynolds.ini". The form position is saved in every case.
    ''' </summary>
    Private Sub CalcReynolds_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) _
        Handles Me.FormClosed

        Dim FILE As String

        If CANCEL_OK = 0 Then
            FILE = FRM_INI_PATH & Me.Name & ".ini"
            Call Save_Data(FILE)
        End If

        FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)

    End Sub


    ''' <summary>
    ''' Writes one value per line in the fixed order that Get_GC60 reads back. The order is: version
    ''' tag, the five numbers (flow, pressure, Z, temperature, Reynolds), the six unit names, the
    ''' pipe code, CALC_ITEM, the GP block, then title, project, prepared, reviewed and notes.
    ''' Errors are skipped; a failed open or write is reported once the file is closed.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        Dim FILE_NO As Short

        Dim SAVE_VER As String

        On Error Resume Next
        FILE_NO = FreeFile()

        FileOpen(FILE_NO, FILE, OpenMode.Output)

        SAVE_VER = VER_NO

        PrintLine(FILE_NO, SAVE_VER)

        ' Inputs are stored as numbers through CVal rather than as the typed text, so the user's
        ' own formatting is not kept.
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_Q.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_P.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_Z.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_T.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_RE.Text))
        PrintLine(FILE_NO, UNIT_LST_DUS.Text)
        PrintLine(FILE_NO, UNIT_LST_QUS.Text)
        PrintLine(FILE_NO, UNIT_LST_PUS.Text)
        PrintLine(FILE_NO, UNIT_LST_TUS.Text)
        ' The Z unit follows the temperature unit. Get_GC60 reads it in this position but applies
        ' it last.
        PrintLine(FILE_NO, UNIT_LST_ZUS.Text)
        PrintLine(FILE_NO, UNIT_LST_VELUS.Text)
        ' The pipe code is saved as typed, so either a table code or a plain diameter is kept.
        PrintLine(FILE_NO, DAT_LST_D.Text)
        PrintLine(FILE_NO, CALC_ITEM)
        FNCT_GP.Write_GP(FILE_NO, GP)

        PrintLine(FILE_NO, LOCAL_TITLE)
        PrintLine(FILE_NO, LOCAL_PROJECT)
        PrintLine(FILE_NO, LOCAL_PREPARED)
        PrintLine(FILE_NO, LOCAL_REVIEWED)

        PrintLine(FILE_NO, LOCAL_NOTES)

        FileClose(FILE_NO)
        If Err.Number <> 0 Then MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        CHANGED = 0

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Called after every input, unit, calculated-item or base-condition change. It marks the data
    ''' as changed and, outside Load, blanks the velocity and critical results, clears CALC_DONE and
    ''' stars the Calculate button. The solved input box keeps its old value.
    ''' </summary>
    Public Sub Clear_Form()

        CHANGED = 1
        If FORM_LOADING <> 0 Then
            Exit Sub
        End If

        DAT_CRITICAL.Text = ""
        DAT_VEL.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

    ''' <summary>
    ''' Reads the older GC50_REY layout, which has a header block to skip before the same numeric
    ''' fields that Get_GC60 reads. Unit names pass through Convert_Legacy_Units. In this layout the
    ''' fourth unit string is kept for the Z list and the fifth goes to temperature. Errors are
    ''' ignored line by line.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)

        Dim VER_STR As String
        Dim VER_SINGLE As Single
        Dim PUSTR As String

        Dim FILE_NO As Short

        Dim I As Short
        Dim SKIP_HI As Short
        Dim SKIP_LO As Short

        VER_STR = ""

        On Error Resume Next
        CALC_OK = 0

        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)

        Input(FILE_NO, VER_STR)
        ' These two counts set how many header lines are skipped. 0 To SKIP_LO reads SKIP_LO + 1
        ' lines, and 100 To SKIP_HI reads SKIP_HI - 99 lines, or none when SKIP_HI is below 100.
        ' For example, SKIP_LO = 2 and SKIP_HI = 101 skip 3 and 2 lines.
        Input(FILE_NO, SKIP_HI)
        Input(FILE_NO, SKIP_LO)
        For I = 0 To SKIP_LO
            Input(FILE_NO, VER_STR)
        Next I
        For I = 100 To SKIP_HI
            Input(FILE_NO, VER_STR)
        Next I

        Input(FILE_NO, VER_SINGLE)
        ' Numbers are shown with up to ten decimals and no trailing zeros, so 12.5 shows as
        ' "12.5".
        DAT_Q.Text = Format(VER_SINGLE, "0.##########")
        Input(FILE_NO, VER_SINGLE)
        DAT_P.Text = Format(VER_SINGLE, "0.##########")
        Input(FILE_NO, VER_SINGLE)
        DAT_Z.Text = Format(VER_SINGLE, "0.##########")
        Input(FILE_NO, VER_SINGLE)
        DAT_T.Text = Format(VER_SINGLE, "0.##########")
        Input(FILE_NO, VER_SINGLE)
        DAT_RE.Text = Format(VER_SINGLE, "0.##########")

        Input(FILE_NO, VER_STR)
        VER_STR = FNCT_UNITS.Convert_Legacy_Units(VER_STR)
        FNCT_LIST.Set_List(UNIT_LST_DUS, VER_STR)
        Input(FILE_NO, VER_STR)
        VER_STR = FNCT_UNITS.Convert_Legacy_Units(VER_STR)
        FNCT_LIST.Set_List(UNIT_LST_QUS, VER_STR)
        Input(FILE_NO, VER_STR)
        VER_STR = FNCT_UNITS.Convert_Legacy_Units(VER_STR)
        FNCT_LIST.Set_List(UNIT_LST_PUS, VER_STR)
        Input(FILE_NO, VER_STR)
        ' The unit is held in PUSTR and applied to the Z list only after Set_Patm has rebuilt that
        ' list for the loaded method.
        PUSTR = FNCT_UNITS.Convert_Legacy_Units(VER_STR)
        Input(FILE_NO, VER_STR)
        VER_STR = FNCT_UNITS.Convert_Legacy_Units(VER_STR)
        FNCT_LIST.Set_List(UNIT_LST_TUS, VER_STR)
        Input(FILE_NO, VER_STR)
        VER_STR = FNCT_UNITS.Convert_Legacy_Units(VER_STR)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, VER_STR)
        Input(FILE_NO, VER_STR)
        DAT_LST_D.Text = VER_STR
        Input(FILE_NO, CALC_ITEM)

        ' Re-marks the label and box of the solved item; Calc_Click also clears the results.
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_D, DAT_LST_D)
            Case 1
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 5
                Call Calc_Click(CALC_LBL_RE, DAT_RE)
        End Select

        ' Passes the same flag 0 that Get_GC60 uses for GC60_REY files.
        Call FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)

        Call Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)
        ' The notes are read through CalcNotes.Notes_IO from the open file before it is closed.
        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
        FileClose(FILE_NO)

        On Error GoTo 0

        FNCT_LIST.Set_List(UNIT_LST_ZUS, PUSTR)

    End Sub

    ''' <summary>
    ''' PrintPage handler that lays the whole report out on one page, moving the shared PRINT_Y
    ''' cursor down by PRINT_LSPACE between sections. It prints the text boxes as currently shown.
    ''' The status ends up in RETV and goes to Do_Print_Msg: 0 means done, -2 means cancelled during
    ''' printing, and -3 means cancelled after an error.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim RETV As Short

        Dim CALC_MODE As Short

        APP_CANCEL = 0
        RETV = 0

        CALC_MODE = 1
        FNCT_PRINT.SKIP_DATE = 0

        ' Stored in the shared PRINT_EVENT so the Do_Print helpers draw on this page.
        PRINT_EVENT = e

        On Error GoTo PRINT_ERR

        Call Calc_Line_Height(PRINT_EVENT)

        Call Do_Print_Title("Reynolds Number Calculation", LOCAL_TITLE, CALC_MODE)

        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, CALC_MODE)
        Call Do_Print_Filename(CALC_FILE, CALC_MODE)

        Call Do_Print_Calc_Title(0, CALC_MODE, "")

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Flow Data...", 0, CALC_MODE, 0)

        Call Do_Print_Pipe(DAT_LST_D.Text, "  Pipe Size/Type Code", "  Pipe Diameter", UNIT_LST_DUS.Text, 1, 1, "  Pipe Diameter", CALC_MODE)

        Call Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, CALC_MODE, 0)
        Call Do_One_Line("  Static Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, CALC_MODE, 0)

        Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, CALC_MODE)
        Call Do_One_Line("  Flowing Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, CALC_MODE, 0)
        Call Do_One_Line("  Reynolds Number", DAT_RE.Text, CALC_MODE, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0, CALC_MODE, 0)

        Call Do_One_Line("  Critical Reynolds Number", DAT_CRITICAL.Text, CALC_MODE, 0)

        ' Per-property 1/0 flags passed to Print_Base_Props together with GP, PATM and ZF.
        Dim POS_BASE As FNCT_PROP.BASE_PROP_OK

        With POS_BASE
            .PB = 1
            .TB = 1
            .V = 1
            .SG = 1
            .CPCV = 0
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 0
            .Z_METHOD = 0
        End With

        Call Print_Base_Props(GP, POS_BASE, PATM, ZF, CALC_MODE, 1)

        Call Do_Print_Notes_Title(CALC_MODE)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' The note names the solved value only after a completed calculation; otherwise the report
        ' states that it was not completed.
        If CALC_DONE <> 0 Then
            Select Case CALC_ITEM
                Case 0
                    Call Do_Print_Notes("The Pipe Diameter value was calculated.", 0, CALC_MODE, 0)
                Case 1
                    Call Do_Print_Notes("The Flow Rate value was calculated.", 0, CALC_MODE, 0)
                Case 2
                    Call Do_Print_Notes("The Static Pressure value was calculated.", 0, CALC_MODE, 0)
                Case 5
                    Call Do_Print_Notes("The Reynolds Number value was calculated.", 0, CALC_MODE, 0)
            End Select
            If IGNORED <> 0 Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, CALC_MODE, 0)
            End If
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, CALC_MODE, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("References:", 0, CALC_MODE, 0)
        Call Do_Print_Notes("Reynolds Number Calculation - American Gas Association, GEOP Series, Book D-1, 1990.", 0.1, CALC_MODE, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, CALC_MODE, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Calculation Notes:", 0, CALC_MODE, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, CALC_MODE, 0)

        Call Do_Print_Prgm(-CALC_MODE)

        ' Lets pending UI events run, so a cancel request can set APP_CANCEL before the status is
        ' decided.
        System.Windows.Forms.Application.DoEvents()
        If APP_CANCEL = -1 Then
            RETV = -2
        End If

PRINT_EXIT:

        ' Always a single page. SetPrint is closed on both the normal path and the cancelled path.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0

        Call FNCT_APP.Set_App_Wait(False)
        Call Do_Print_Msg(RETV)

        Exit Sub

        'Error handler...

PRINT_ERR:

        Dim MSG_RESP As MsgBoxResult

        ' Retry re-runs the failed statement through Resume. Cancel leaves through PRINT_EXIT with
        ' RETV set to -3.
        MSG_RESP = MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...")
        If MSG_RESP = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            RETV = -3
            Resume PRINT_EXIT
        End If
        Resume

    End Sub
    ''' <summary>
    ''' Blanks every input, the notes and headings, and the file name, and resets the window title.
    ''' The unit selections, the base conditions in GP and CALC_ITEM are kept.
    ''' </summary>
    Public Sub Clear_All()

        CALC_OK = 0

        DAT_P.Text = ""
        DAT_Q.Text = ""
        DAT_RE.Text = ""
        DAT_T.Text = ""
        DAT_Z.Text = ""
        DAT_LST_D.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Call Clear_Form()
        CALC_FILE = ""
        Me.Text = "Reynolds Number..."

    End Sub

    ''' <summary>
    ''' Sets up the Z row for the atmospheric pressure method. Method 0 disables the row, 11 turns
    ''' it into an atmospheric pressure input with absolute pressure units, and any other method
    ''' makes it an elevation input. The current unit text is saved first because rebuilding the
    ''' list replaces its items.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim UNITTXT As String

        Dim LBLI As Short

        UNITTXT = UNIT_LST_ZUS.Text

        LBLI = 0
        ' A label that starts with "A" means the row is already in atmospheric pressure mode, so
        ' its unit can be kept.
        If Microsoft.VisualBasic.Left(LBL_Z.Text, 1) = "A" Then
            LBLI = 1
        End If

        Select Case PA_METHOD

            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If LBLI <> 0 Then
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, UNITTXT)
                Else
                    ' When switching in from elevation mode, Set_Pus_Abs supplies the absolute
                    ' form of the static pressure unit.
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                FNCT_LIST.Set_List(UNIT_LST_ZUS, UNITTXT)
        End Select

    End Sub

    ''' <summary>
    ''' Action for the Enter key. It recalculates once the user has pressed Calculate (CALC_OK set);
    ''' otherwise it only clears the stale results.
    ''' </summary>
    Public Sub CK_Calc()

        If CALC_OK <> 0 Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub
    ''' <summary>
    ''' Reads files written by Save_Data, in the same order. verno is 61 for the current tag and 60
    ''' for GC60_REY, and flag 1 is passed to Read_GP_GC60 only when verno is above 60. CALC_OK is
    ''' reset so that Enter does not recalculate until Calculate is pressed.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim VER_STR As String
        Dim VER_SINGLE As Single

        Dim DATSTR As String
        Dim ZUS_STR As String

        Dim FILE_NO As Short

        VER_STR = ""
        ZUS_STR = ""

        On Error Resume Next
        CALC_OK = 0

        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)

        Input(FILE_NO, VER_STR)
        Input(FILE_NO, VER_SINGLE)
        DAT_Q.Text = Format(VER_SINGLE, "0.##########")
        Input(FILE_NO, VER_SINGLE)
        DAT_P.Text = Format(VER_SINGLE, "0.##########")
        Input(FILE_NO, VER_SINGLE)
        DAT_Z.Text = Format(VER_SINGLE, "0.##########")
        Input(FILE_NO, VER_SINGLE)
        DAT_T.Text = Format(VER_SINGLE, "0.##########")
        Input(FILE_NO, VER_SINGLE)
        DAT_RE.Text = Format(VER_SINGLE, "0.##########")

        Input(FILE_NO, DATSTR)
        FNCT_LIST.Set_List(UNIT_LST_DUS, DATSTR)
        Input(FILE_NO, DATSTR)
        FNCT_LIST.Set_List(UNIT_LST_QUS, DATSTR)
        Input(FILE_NO, DATSTR)
        FNCT_LIST.Set_List(UNIT_LST_PUS, DATSTR)
        Input(FILE_NO, DATSTR)
        FNCT_LIST.Set_List(UNIT_LST_TUS, DATSTR)
        ' The Z unit is read into ZUS_STR and applied at the end, after Set_Patm has rebuilt the Z
        ' list for the method just loaded.
        Input(FILE_NO, ZUS_STR)
        Input(FILE_NO, DATSTR)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, DATSTR)
        Input(FILE_NO, DATSTR)
        DAT_LST_D.Text = DATSTR

        Input(FILE_NO, CALC_ITEM)

        ' A CALC_ITEM value other than 0, 1 or 5 re-marks no label.
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_D, DAT_LST_D)
            Case 1
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 5
                Call Calc_Click(CALC_LBL_RE, DAT_RE)
        End Select

        If verno > 60 Then
            Call FNCT_GP.Read_GP_GC60(FILE_NO, GP, 1)
        Else
            Call FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)
        End If

        Call Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)

        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)

        FileClose(FILE_NO)
        On Error GoTo 0

        FNCT_LIST.Set_List(UNIT_LST_ZUS, ZUS_STR)

    End Sub
    ''' <summary>
    ''' Makes the label's item the unknown. It first clears the underline, tip and calculated style
    ''' from all three candidates, then reads CALC_ITEM from LBL.Tag (for example "5" for the
    ''' Reynolds number) and marks LBL and DAT. Pipe selection and device info stay enabled only
    ''' while the diameter is an input. Focus moves off DAT if it has it, and the results are
    ''' cleared.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Label, ByRef DAT As Object)

        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_D, 0)
        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_Q, 0)
        Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_RE, 0)
        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_D, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_RE, 0, TT)
        Call FNCT_FORMS.Set_Calc(DAT_LST_D, 0, 4, TT)
        Call FNCT_FORMS.Set_Calc(DAT_Q, 0, 0, TT)
        Call FNCT_FORMS.Set_Calc(DAT_RE, 0, 0, TT)
        CALC_ITEM = CShort(LBL.Tag)
        Call FNCT_FORMS.Set_Font_Underline(LBL, 1)
        Call FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
        Call FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
        If CALC_ITEM <> 0 Then
            CMD_SEL_PIPE.Enabled = True
            CMD_INFO.Enabled = True
        Else
            CMD_SEL_PIPE.Enabled = False
            CMD_INFO.Enabled = False
        End If
        If DAT.Focused Then
            Me.SelectNextControl(DAT, True, True, True, True)
        End If
        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' Opens the base conditions editor on GP and returns before reading the values back if the
    ''' editor was cancelled. Otherwise it reloads GP, reshapes the Z row for the atmospheric method
    ''' and clears the results.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CMD_BASE.Click

        Dim SYS_SIZE As Short

        SYS_SIZE = 0
        Call FNCT_BASE.Set_Base_Props(SYS_SIZE, GP)

        If APP_CANCEL <> 0 Then Exit Sub

        SYS_SIZE = 0
        Call FNCT_BASE.Get_Base_Props(SYS_SIZE, GP)

        Call Set_Patm(GP.PATM_METHOD)

        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' Clears first so that a failed calculation leaves no old results, and sets CALC_OK so that
    ''' the Enter key recalculates from then on.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_CALC.Click

        Call Clear_Form()
        CALC_OK = 1
        Call Calculate()

    End Sub

    ''' <summary>
    ''' CANCEL_OK makes FormClosed skip the .ini save and Deactivate skip sharing.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_CANCEL.Click

        CANCEL_OK = 1
        Me.Close()

    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_CLEAR.Click

        Call Clear_All()

    End Sub

    ''' <summary>
    ''' Asks to save only when a calculation file is open and CHANGED is set. Cancel keeps the
    ''' screen open, and No closes without writing the file. The .ini save in FormClosed still runs
    ''' because CANCEL_OK is 0.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_CLOSE.Click

        If (CALC_FILE <> "") And (CHANGED <> 0) Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question _
             + MsgBoxStyle.YesNoCancel, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Call Save_Data(CALC_FILE)
            End Select
        End If

        CANCEL_OK = 0
        Me.Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_HELP.Click

        Call FNCT_HELP.Show_Help_PDF(Me.Name)

    End Sub

    ''' <summary>
    ''' Looks up the typed pipe code. A result of -1 means the code is not in the pipe table, for
    ''' example when a plain diameter was typed.
    ''' </summary>
    Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_INFO.Click

        Dim DAT_D As String
        Dim ITEM As Short

        DAT_D = DAT_LST_D.Text

        ITEM = FNCT_PROP.Get_Pipe_Idx(DAT_D)

        If ITEM <> -1 Then
            Call FNCT_APP.Show_Device(0, 0, ITEM, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "LantaNia Warning...")
        End If

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_NOTE.Click

        Call FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub

    ''' <summary>
    ''' After a successful open, the results are cleared, CALC_OK is reset, and the title shows the
    ''' file name in lower case, such as "Reynolds Number - pipe1.rey..." for "Pipe1.rey".
    ''' </summary>
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_OPEN.Click

        If FNCT_FILE.Get_File(Me, 1, CALC_FILE, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Me.Text = "Reynolds Number - " & LCase(CALC_FILE) & "..."
        End If

    End Sub

    ''' <summary>
    ''' The current code goes to the selection screen through PIPE_SELECT_LAST_CODE, and the chosen
    ''' code comes back the same way. If the dialog sets APP_CANCEL, the list is left unchanged.
    ''' </summary>
    Private Sub CMD_SEL_PIPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CMD_SEL_PIPE.Click

        PIPE_SELECT_LAST_CODE = DAT_LST_D.Text
        SelectPipe.ShowDialog()

        If APP_CANCEL <> 0 Then Exit Sub

        FNCT_LIST.Set_List(DAT_LST_D, PIPE_SELECT_LAST_CODE)

    End Sub

    ''' <summary>
    ''' SetPrint collects the print settings first; Print_Calc is then given this form.
    ''' </summary>
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_PRINT.Click

        SetPrint.ShowDialog()

        If APP_CANCEL <> 0 Then Exit Sub

        Call FNCT_PRINT.Print_Calc(Me)

    End Sub

    ''' <summary>
    ''' File_IO returns "CANCEL" when the dialog is abandoned; otherwise CALC_FILE names the file to
    ''' write.
    ''' </summary>
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles CMD_SAVE.Click

        If FNCT_APP.File_IO(2, FILE_EXT, CALC_FILE, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(CALC_FILE)
            Me.Text = "Reynolds Number - " & LCase(CALC_FILE) & "..."
        End If

    End Sub

    ''' <summary>
    ''' Form_Got_Focus is applied to each input box as it gains focus.
    ''' </summary>
    Private Sub DAT_P_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles DAT_P.Enter

        Call FNCT_FORMS.Form_Got_Focus(sender)

    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear handles the key for the form and returns it, and Return runs CK_Calc.
    ''' The same pattern repeats for every input and unit list below.
    ''' </summary>
    Private Sub DAT_P_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles DAT_P.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_Q_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles DAT_Q.Enter

        Call FNCT_FORMS.Form_Got_Focus(sender)

    End Sub

    Private Sub DAT_Q_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles DAT_Q.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_RE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles DAT_RE.Enter

        Call FNCT_FORMS.Form_Got_Focus(sender)

    End Sub

    Private Sub DAT_RE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles DAT_RE.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_T_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles DAT_T.Enter

        Call FNCT_FORMS.Form_Got_Focus(sender)

    End Sub

    Private Sub DAT_T_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles DAT_T.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_Z_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles DAT_Z.Enter

        Call FNCT_FORMS.Form_Got_Focus(sender)

    End Sub

    Private Sub DAT_Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles DAT_Z.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_LST_D_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles DAT_LST_D.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles UNIT_LST_DUS.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles UNIT_LST_PUS.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles UNIT_LST_QUS.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles UNIT_LST_TUS.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_VELUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles UNIT_LST_VELUS.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles UNIT_LST_ZUS.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Return Then
            Call CK_Calc()
        End If

    End Sub

    ''' <summary>
    ''' Choosing another pipe code invalidates the shown results; the unit list handlers below do
    ''' the same for their units.
    ''' </summary>
    Private Sub DAT_LST_D_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles DAT_LST_D.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles UNIT_LST_ZUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles UNIT_LST_DUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles UNIT_LST_PUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles UNIT_LST_QUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles UNIT_LST_TUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' Each red label makes its own value the unknown.
    ''' </summary>
    Private Sub CALC_LBL_D_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CALC_LBL_D.Click

        Call Calc_Click(CALC_LBL_D, DAT_LST_D)

    End Sub

    Private Sub CALC_LBL_Q_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CALC_LBL_Q.Click

        Call Calc_Click(CALC_LBL_Q, DAT_Q)

    End Sub

    Private Sub CALC_LBL_RE_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CALC_LBL_RE.Click

        Call Calc_Click(CALC_LBL_RE, DAT_RE)

    End Sub

    ''' <summary>
    ''' Puts focus on the diameter when it is an input, otherwise on the flow rate.
    ''' </summary>
    Private Sub CalcReynolds_Shown(sender As Object, e As EventArgs) _
        Handles Me.Shown

        If CALC_ITEM <> 0 Then
            DAT_LST_D.Focus()
        Else
            DAT_Q.Focus()
        End If

    End Sub

    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        Dim I As Short

        Select Case ver_str
            Case VER_NO
                Call Get_GC60(filename, 61)
            Case "GC60_REY"
                Call Get_GC60(filename, 60)
            Case "GC50_REY"
                Call Get_GC50(filename)
            Case "CANCEL"
                GoTo MODULE_EXIT
            Case Else
                I = -1
                GoTo MODULE_EXIT
        End Select
        I = 1
MODULE_EXIT:
        Return I

    End Function

    ''' <summary>
    ''' Shows the extra-actions menu at the small image button.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) _
        Handles CMD_CON_MEN.Click

        Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)

    End Sub
    ''' <summary>
    ''' Opens a second Reynolds screen through Open_Duplicate_Form, with this screen as the source.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MENU_OPEN_DUP.Click

        Dim NEW_FORM As CalcReynolds

        NEW_FORM = New CalcReynolds

        Call FNCT_FORMS.Open_Duplicate_Form(Me, NEW_FORM)

    End Sub

End Class
