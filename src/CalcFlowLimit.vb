Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System
Imports System.Drawing.Printing

''' <summary>
''' Form that takes device and flow inputs, converts them to default units, solves for either
''' orifice size or flow rate, and shows the actual flow, pressure drop and plate thickness. Its
''' module-level flags coordinate loading, recalculation on Enter, closing, data sharing and saving.
''' </summary>
Friend Class CalcFlowLimit
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Which input is solved: 0 for orifice size, 1 for flow rate. It is set from the clicked
	''' label's Tag in Calc_Click and written to and read from saved files, so these two values must
	''' stay in step with the Tag strings of the two labels.
	''' </summary>
	Dim CALC_ITEM As Short
	Dim DETAIL As String
	Dim FILENAME As String
	Dim FIRST_PAINT As Short
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String
	
	''' <summary>
	''' Nonzero once Calculate has been pressed. CK_Calc then reruns the calculation when Enter is
	''' pressed in an input. Opening a file, clearing, or reading a file resets it to 0.
	''' </summary>
	Dim CALC_OK As Short
	''' <summary>
	''' Atmospheric pressure in default pressure units from the last Calculate, added to the static
	''' pressure. It stays 0 when the static pressure unit is absolute. It is also passed to
	''' Print_Base_Props.
	''' </summary>
	Dim PATM As Single
	''' <summary>
	''' Base and flowing compressibility used by the last Calculate. Both start at 1 in Load, and
	''' they are printed in place of the hidden boxes when the compressibility method is not 11.
	''' </summary>
	Dim ZB As Single
	Dim ZF As Single
	Dim VEL_LIMIT As Single
	
	
	Dim LOCAL_PROJECT As String
	Dim LOCAL_PREPARED As String
	Dim LOCAL_REVIEWED As String
	
	
	''' <summary>
	''' Set to 1 only when Calculate runs to the end. Clear_Form resets it to 0, and the printout
	''' uses it to say whether a result exists.
	''' </summary>
	Dim CALC_DONE As Short
	
	''' <summary>
	''' Set to 1 by Cancel so that FormClosed skips writing the ini state and Deactivate skips
	''' publishing shared data. Close sets it back to 0.
	''' </summary>
	Dim CANCEL_OK As Short
	Dim IGNORED As Short
	Dim ROE As Single
	Dim ROESTP As Single
	
	Dim FRM_INI_PATH As String
	''' <summary>
	''' Nonzero during Load, so that Clear_Form, which is triggered by list change events while the
	''' lists fill, only marks the form changed and leaves the results and the button caption alone.
	''' </summary>
	Dim FORM_LOADING As Short
	
    ''' <summary>
    ''' Set by every Clear_Form and reset to 0 on the first Paint and when a file is opened or
    ''' saved. Close asks about saving only when this is nonzero and a file name is set.
    ''' </summary>
    Dim CHANGED As Short
    Dim calc_msg As String = ""
	

	'GASEOUS PROPERTIES
	Dim GP As FNCT_PROP.BASE_PROP
	
	''' <summary>
	''' Version tag written as the first line of every saved file. File_Router compares the first
	''' line of a file against it and against the older tags to choose a reader.
	''' </summary>
	Const VER_NO As String = "GC61_LMT"
	''' <summary>
	''' Index of this form in APPFORM, also used as the key for form placement, saving the position
	''' and checking for shared data.
	''' </summary>
	Const FORMNO As Short = 70
	Const FORM_TITLE As String = "Flow Limiting Device Values"
	Const FILE_EXT As String = "lmt"

	''' <summary>
	''' Reads every input, converts it to default units, resolves atmospheric pressure and
	''' compressibility, validates, then calls Eq_AGA7_FlowLimit, which writes the solved value back
	''' through its ByRef arguments into ORF_D or QCD_UNITS. Each failed check shows a message,
	''' focuses the offending control and exits with the results left blank. Any runtime error jumps
	''' to Calc_Error.
	''' </summary>
	Private Sub Calculate()
		
		Dim DAT_B As Double
		Dim QCD_UNITS As Double
		Dim PSCD_UNITS As Single
		Dim PCD_UNITS_ABS As Single
		Dim DIM_FACT As Single
		Dim QUS_FACT As Single
		Dim PUS_FACT As Single
		Dim CALC_METHOD As Short
		Dim CALC_VAR As String
		Dim ORF_D As Single
		Dim ZZ As Single
		Dim NOZZLE_SIZE As Single
		Dim BNOZ_DIFF As Single
		Dim PUS_UNITS As String
		Dim LZCD As String
		Dim LZ As Single
		Dim PB As Single
		Dim TB As Single
		Dim SG As Single
		Dim GP_MU As Single
        Dim GP_CPCV As Single
		Dim GP_HV As Single
		Dim TF As Single
		Dim GP_PRP_FILE As String = ""
        Dim PA_METHOD As Short
        Dim Z_meth As Short

        IGNORED = 0

        'ERROR TRAP
        On Error GoTo Calc_Error

        'GET ORIFICE DIMENSIONAL FACTOR
        'FROM DEFAULT UNITS TO DISPLAY UNITS
        DIM_FACT = (Calc_Fact("DUS", UNIT_LST_DUS.Text, 0)) '(1## Units)
        'CONVERT TO DEFAULT UNITS
        ORF_D = ((CVal(DAT_ORF.Text)) * DIM_FACT) '(1## Units)

        'GET FLOW RATE DIMENSIONAL FACTOR
        'FROM DISPLAY UNITS TO DEFAULT UNITS
        QUS_FACT = Calc_Fact("QUS", UNIT_LST_QUS.Text, 0)
        ' A factor of -1 or -2 skips reading DAT_Q, so QCD_UNITS keeps its starting value of zero.
        Select Case QUS_FACT
            Case -1
                GoTo Skip_Q_Convert
            Case -2
                GoTo Skip_Q_Convert
        End Select
        'CONVERT TO DEFAULT UNITS
        QCD_UNITS = ((CVal(DAT_Q.Text)) * QUS_FACT)

Skip_Q_Convert:

        'GET DISPLAY UNITS TO DEFAULT UNITS (PSI ABS) FACTOR
        PUS_UNITS = UNIT_LST_PUS.Text
        ' Kept for the end, where the pressure drop is divided by it to return to display units.
        PUS_FACT = Calc_Fact("PUS", PUS_UNITS, 0)
        'CONVERT PRESSURE TO DEFAULT UNITS (PSI ABS)
        PSCD_UNITS = ((CVal(DAT_SP.Text)) * PUS_FACT)
     
        'GET DISPLAY UNITS TO DEFAULT UNITS FACTOR
        LZ = CVal(DAT_Z.Text)
        ' The same box holds an elevation or, under atmospheric pressure method 11, a pressure, so
        ' the unit text is kept for either conversion below.
        LZCD = UNIT_LST_ZUS.Text
        'CONVERT TO DEFAULT UNITS (FEET OR METERS)
        ZZ = (LZ * Calc_Fact("LUS", LZCD, 0))

        'CHECK AND GET BASE PROPERTIES
        If Get_GP_Calc_Values(GP, PB, TB, SG, GP_MU, GP_CPCV, GP_HV, GP_PRP_FILE, PA_METHOD, Z_meth, 0) < 0 Then
            ' Get_GP_Calc_Values fills the base properties and the two method codes by reference.
            ' A negative return means they cannot be used, so the base conditions button gets the
            ' focus.
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        'GET AMBIENT PRESSURE
        If Pus_Is_Abs(PUS_UNITS) Then
            ' An absolute pressure unit already includes the atmosphere, so nothing is added.
            PATM = 0
        Else
            If PA_METHOD = 11 Then
                ' Method 11 treats DAT_Z as an atmospheric pressure typed in directly, converted
                ' with the pressure factor of its own unit rather than as an elevation.
                PATM = (LZ * (Calc_Fact("PUS", LZCD, 0)))
            Else
                ' For every other method, atmospheric pressure is derived from the converted
                ' elevation by the selected method.
                PATM = Calc_Patm(ZZ, ZZ, PA_METHOD)
            End If
        End If
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        'ADD AMBIENT PRESSURE FOR ABSOLUTE PRESSURE
        PSCD_UNITS = PSCD_UNITS + PATM

        'GET DISPLAY UNITS TO DEFAULT (R) FACTOR
        'TEMPERATURE
        'CONVERT TO R
        TF = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_TF.Text))

        'GET COMPRESSIBILITY FACTOR
        If Z_meth = 11 Then '(BASE VALUES KNOWN)

            'TABLE VALUE(S) BEING USED
            ZF = CVal(DAT_ZF.Text)
            ZB = CVal(DAT_ZB.Text)

            ' With method 11 the factors the user typed are used as they are and must be positive.
            ' ZB is checked first.
            If ZB <= 0 Then
                MsgBox("Unacceptable Base Compressibility Factor Value.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_ZB.Focus()
                Exit Sub

            ElseIf ZF <= 0 Then
                MsgBox("Unacceptable Flowing Compressibility Factor Value.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_ZF.Focus()
                Exit Sub
            End If

        Else

            ' Flowing factor at the absolute static pressure and flowing temperature. A return of
            ' 0 means the method is unsupported and aborts the calculation; a negative return
            ' warns and falls back to 1.
            ZF = Calc_ZF(Z_meth, PSCD_UNITS, PATM, PB, TB, SG, TF, GP_PRP_FILE, ROE, 0, 0, 1)
            Select Case ZF
                Case 0
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo Exit_Calc
                Case Is < 0
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                    ZF = 1
            End Select

            'GET BASE COMPRESSIBILITY FACTOR
            ZB = Calc_ZF(Z_meth, PB, PATM, PB, TB, SG, TB, GP_PRP_FILE, ROE, 0, 0, 1)
            ' Base factor from the same routine, evaluated at base pressure and base temperature,
            ' with the same handling of 0 and negative returns.
            Select Case ZB
                Case 0
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo Exit_Calc
                Case Is < 0
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                    ZB = 1
            End Select
        End If

        'GET METHOD
        CALC_METHOD = Get_List_Itemdata(LST_METHOD)
        ' Returns the data of the selected item (1 for critical orifice, 0 for sonic nozzle, as
        ' loaded in Load). A negative value means nothing is selected.
        Select Case CALC_METHOD
            Case Is < 0
                MsgBox("No Calculation Method Selected.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                LST_METHOD.Focus()
                Exit Sub
        End Select

        'GET VARIABLE SELECTED
        Select Case CALC_ITEM
            ' Maps CALC_ITEM to the tag string that Eq_AGA7_FlowLimit branches on.
            Case 0
                CALC_VAR = "ORF"
            Case 1
                CALC_VAR = "Q"
            Case Else
                MsgBox("No Item Selected For Calculation.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select

        'CHECK DATA VALUES
        If ORF_D <= 0 And CALC_ITEM <> 0 Then
            ' The input being solved is not checked, so an empty orifice box is allowed when
            ' solving for orifice size, and an empty flow box when solving for flow.
            MsgBox("Unacceptable Orifice Size Value.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ORF.Focus()
            Exit Sub

        ElseIf QCD_UNITS <= 0 And CALC_ITEM <> 1 Then
            MsgBox("Unacceptable Flow Rate Value.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
            Exit Sub

        ElseIf TF <= 0 Then
            MsgBox("Unacceptable Flowing Temperature Value.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_TF.Focus()
            Exit Sub

        ElseIf PSCD_UNITS <= 0 Then
            MsgBox("Unacceptable Static Pressure Value.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_SP.Focus()
            Exit Sub

        ElseIf Ck_GP_Values(GP, 1, 1, 0) = 0 Then

            ' A return of 0 from Ck_GP_Values exits without a message here.
            Exit Sub

        ElseIf PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        'CALCULATE FLOW RATE/ORIFICE SIZE
        Eq_AGA7_FlowLimit(CALC_METHOD, CALC_VAR, ORF_D, QCD_UNITS, PSCD_UNITS, TF, PB, TB, SG, ZB, ZF)

		' Actual flow at flowing conditions is the base flow times PB/PF, TF/TB and ZF/ZB. For
		' example, 1000 base units with PB 14.73, PF 100 and equal temperatures and factors gives
		' 147.3.
		DAT_B = (QCD_UNITS * PB / PSCD_UNITS * TF / TB * ZF / ZB)

        'CALCULATE DOWNSTREAM PRESSURE 
        PCD_UNITS_ABS = PSCD_UNITS / 2
        ' Downstream pressure is half the absolute inlet pressure, but never below atmospheric.
        ' With an inlet of 20 and PATM of 14.7, the half (10) is raised to 14.7, giving a drop of
        ' 5.3. With absolute units PATM is 0, so the floor never applies.
        If PCD_UNITS_ABS < PATM Then PCD_UNITS_ABS = PATM
        BNOZ_DIFF = PSCD_UNITS - PCD_UNITS_ABS
        ' Plate thickness limit is one eighth of the orifice size in default units; a size of 1.0
        ' gives 0.125.
        NOZZLE_SIZE = (ORF_D * 0.125)

        'RESULTS
        DAT_CALC2.Text = VB.Format(BNOZ_DIFF / PUS_FACT, DEC(10).FORMAT_STR)
        ' Results go back to display units by dividing by the same factors used on input: actual
        ' flow uses the flow rate unit, the drop uses the pressure unit and the thickness uses the
        ' orifice unit. These match the unit labels set by the list handlers.
        DAT_CALC1.Text = VB.Format(DAT_B / QUS_FACT, DEC(6).FORMAT_STR)
        DAT_CALC3.Text = VB.Format(NOZZLE_SIZE / DIM_FACT, DEC(1).FORMAT_STR)

        'SHOW SOLVED VALUES
        Select Case CALC_ITEM
            Case 0
                ' Only the solved box is overwritten, so the other input keeps the user's text.
                DAT_ORF.Text = VB.Format(ORF_D / DIM_FACT, DEC(1).FORMAT_STR)
            Case 1
                DAT_Q.Text = VB.Format(QCD_UNITS / QUS_FACT, DEC(6).FORMAT_STR)
        End Select

        'SET STATUS
        CALC_DONE = 1
        ' Removes the asterisks that Clear_Form puts in the caption to flag stale results.
        CMD_CALC.Text = "Ca&lculate"


' Shared exit for normal completion, for unsupported compressibility methods and for the error
' handler.
Exit_Calc:

        On Error GoTo 0
        Exit Sub

' Restores the normal cursor before the message, then resumes at the exit so that the error trap
' is cleared.
Calc_Error:
        Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
        Resume Exit_Calc

    End Sub

    ''' <summary>
    ''' Switches the solved item. It clears the underline, tooltip and calculated style from both
    ''' candidates, then marks the given pair. CALC_ITEM takes the label's Tag, "0" for orifice or
    ''' "1" for flow, converted to Short under Option Strict Off. The file readers also call it to
    ''' restore the saved selection.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As System.Windows.Forms.TextBox)
        'SET LABELS TO NOT CALC
        Set_Font_Underline(CALC_LBL_ORF, 0)
        Set_Font_Underline(CALC_LBL_Q, 0)
        Set_Calc_Tip_(CALC_LBL_ORF, 0, TT)
        Set_Calc_Tip_(CALC_LBL_Q, 0, TT)

        'SET TEXT BOXES TO NO
        Set_Calc(DAT_ORF, 0, 0, TT)
        Set_Calc(DAT_Q, 0, 0, TT)

        'SET SELECTED ITEM TO CALC
        CALC_ITEM = LBL.Tag
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)

        ' A box that has just become calculated should not keep the focus, so the focus moves to
        ' the next tab stop.
        If DAT.Focused Then SelectNextControl(DAT, True, True, True, True)

        ' Any change of solved item invalidates the results on show.
        Clear_Form()

    End Sub

    Private Sub CALC_LBL_ORF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_ORF.Click
        Calc_Click(CALC_LBL_ORF, DAT_ORF)
    End Sub
    Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
        Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub

	''' <summary>
	''' Opens the base properties editor for GP. An APP_CANCEL of 0 means the changes were accepted;
	''' GP is then reloaded and the elevation and compressibility inputs are reconfigured for the
	''' methods, which may have changed, before the results are cleared.
	''' </summary>
	Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        Set_Base_Props(0, GP)

        If APP_CANCEL = 0 Then
            Get_Base_Props(0, GP)
            Set_Patm(GP.PATM_METHOD)
            Set_ZF(GP.Z_METHOD)
            Clear_Form()
        End If

    End Sub

	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Clearing first means a failed calculation leaves blank results and the starred caption.
        ' Setting CALC_OK turns on recalculation with the Enter key.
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
		' Asks only when the calculation belongs to a named file and Clear_Form has run since the
		' first paint or the last open.
		If FILENAME <> "" And CHANGED <> 0 Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "LantaNia Message...")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
			End Select
		End If
		CANCEL_OK = 0
		Me.Close()
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub
	
	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' Get_File returns true when a file was chosen. CALC_OK is reset so that Enter does not
        ' recalculate until Calculate is pressed, and the title shows the file name in lower case.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' The print setup dialog runs first; a nonzero APP_CANCEL after it means the user backed
        ' out.
        SetPrint.ShowDialog()

        If APP_CANCEL Then Exit Sub

        Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user abandons the save dialog. Otherwise FILENAME
        ' holds the chosen path, set by reference, before it is written.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub DAT_ORF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ORF.Enter
        Form_Got_Focus(DAT_ORF)
    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear handles the key for the form and returns its code. Code 13, Enter,
    ''' recalculates through CK_Calc. The other input boxes and lists use the same pattern.
    ''' </summary>
    Private Sub DAT_ORF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ORF.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        Form_Got_Focus(DAT_Q)
    End Sub

    Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_SP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SP.Enter
        Form_Got_Focus(DAT_SP)
    End Sub

    Private Sub DAT_SP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SP.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_TF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TF.Enter
        Form_Got_Focus(DAT_TF)
    End Sub

    Private Sub DAT_TF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TF.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_ZB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZB.Enter
        Form_Got_Focus(DAT_ZB)
    End Sub

    Private Sub DAT_ZB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZF.Enter
        Form_Got_Focus(DAT_ZF)
    End Sub

    Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' When the sharing preference is on, leaving this form publishes its raw input text and units
    ''' into SHARED_METER_DATA, keyed by FORMNO and the form itself, so another form can read them
    ''' on its first paint. This is skipped after Cancel.
    ''' </summary>
    Private Sub CalcFlowLimit_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        If CANCEL_OK Then Exit Sub

        'SAVE FORM SHARE PROPERTIES
        If PREF(PREF_IDX_SHARE_DATA) Then
            'SET SHARE FORM NUMBER
            SHARED_FORMNO = FORMNO

            'SET SHARED FORM HWND
            SHARED_FORM = Me

            'CLEAR FOR TYPE
            Clear_Share(APPFORM(FORMNO).STYLE)

            With SHARED_METER_DATA

                'ORIFICE SIZE
                .ORF = DAT_ORF.Text
                .DUS = UNIT_LST_DUS.Text

                'FLOW RATE
                .Q = DAT_Q.Text
                .QUS = UNIT_LST_QUS.Text

                'STATIC PRESSURE
                .SP = DAT_SP.Text
                .PUS = UNIT_LST_PUS.Text

                'ELEV
                .Z = DAT_Z.Text
                .ZUS = UNIT_LST_ZUS.Text
                ' The atmospheric and compressibility method codes travel with the values, because
                ' the meaning of Z and whether the ZB and ZF boxes are visible depend on them.
                .PA_METHOD = GP.PATM_METHOD
                'FLOWING TEMPERATURE
                .TF = DAT_TF.Text
                .TUS = UNIT_LST_TUS.Text

                'CHECK FOR GASEOUS PROPERTIES
                If DAT_ZF.Visible Then

                    'COMPRESSIBILITY FACTORS
                    .ZB = DAT_ZB.Text
                    .ZF = DAT_ZF.Text

                End If

                .Z_METHOD = GP.Z_METHOD

            End With

        End If

    End Sub

    ''' <summary>
    ''' Order matters here. FORM_LOADING is raised before the lists fill so that their change events
    ''' do not touch the results, and it is lowered last.
    ''' </summary>
    Private Sub CalcFlowLimit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'INIT STATUS
        CALC_OK = 0

        'SET BASE BLOCK - IF ON
        BASE_BLOCK = 1

        'DEFAULT AS QMR
        CALC_ITEM = 1

        'SET DEFAULT COMPRESSIBILITY FACTOR(S) TO 1
        ZB = 1
        ZF = 1

        'SET STATUS
        FORM_LOADING = 1
        CALC_DONE = 0
        ' The starred caption marks the results as not yet calculated.
        CMD_CALC.Text = "*** Ca&lculate ***"

        'CENTER FORM
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        'SET FORM STYLE
        Enable_Help_CMD(Me.Name, CMD_HELP)

        'SET FORM STYLE
        APPFORM(FORMNO).STYLE = 0 + 1 + 4

        'LOAD LISTS
        Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        Make_List_Units(UNIT_LST_QUS, "QUS", -1)

        'SET DEFAULT LIST UNITS
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)

        'UPDATE AND ADD ABSOLUTE
        Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        ' The elevation list starts with length units; Set_Patm may later reload it with pressure
        ' units.
        Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        Make_List_Units(UNIT_LST_TUS, "TUS", -1)

        'LOAD METHOD LIST 
        With LST_METHOD
            ' Item data 1 is critical orifice and 0 is sonic nozzle. Calculate, Eq_AGA7_FlowLimit
            ' and the visibility of the plate thickness row all branch on these values.
            .Items.Add(New LISTITEM("Critical Orifice", 1))
            .Items.Add(New LISTITEM("Sonic Nozzle", 0))

            ' Selecting the first item fires SelectedIndexChanged, which shows the plate thickness
            ' row.
            .SelectedIndex = 0

        End With

        'INIT FORM POS
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        'SET CALC COLOR
        DAT_CALC1.BackColor = Set_VB_Color(8454143)
        DAT_CALC2.BackColor = Set_VB_Color(8454143)
        DAT_CALC3.BackColor = Set_VB_Color(8454143)

        ' True (stored as -1 in the Short) makes the first Paint pull shared data once.
        FIRST_PAINT = True

        FORM_LOADING = 0


    End Sub


    ''' <summary>
    ''' Runs the shared data check only on the first paint, once the form is visible. A result of 0
    ''' from Ck_Shared_Form does nothing, 2 registers this form as the source, and any other value
    ''' fills the inputs from SHARED_METER_DATA, skipping empty fields.
    ''' </summary>
    Private Sub CalcFlowLimit_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        'CHECK FOR SHARE
        Dim SHARE_INPUT As System.Windows.Forms.Form

        If FIRST_PAINT Then

            If PREF(PREF_IDX_SHARE_DATA) Then

                Select Case Ck_Shared_Form(FORMNO)

                    Case SHARE_FORMNO.NONE

                    Case SHARE_FORMNO.SAME
                        SHARE_INPUT = Me
                        Set_Shared_Form(SHARE_INPUT)

                    Case Else

                        'SHOW SHARED DATA

                        With SHARED_METER_DATA

                            'SHARED ORIFICE
                            If .ORF <> "" Then
                                DAT_ORF.Text = .ORF
                                Set_List(UNIT_LST_DUS, .DUS)

                                'SHARED FLOW
                            End If

                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                Set_List(UNIT_LST_QUS, .QUS)
                                ' Calling the handler updates the flow unit label and clears the
                                ' results.
                                UNIT_LST_QUS_SelectedIndexChanged(UNIT_LST_QUS, New System.EventArgs())
                                'SHARED STATIC PRESSURE
                            End If

                            If .SP <> "" Then
                                DAT_SP.Text = .SP
                                Set_List(UNIT_LST_PUS, .PUS)
                                UNIT_LST_QUS_SelectedIndexChanged(UNIT_LST_QUS, New System.EventArgs())

                                'SHARED ELEV
                            End If

                            If .Z <> "" Then
                                ' Set_Patm runs before the text and unit are set, so the elevation
                                ' list holds the right family of units when Set_List runs. The
                                ' base conditions take the sharer's method with it.
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z
                                Set_List(UNIT_LST_ZUS, .ZUS)


                                'SHARED TEMPERATURE
                            End If

                            If .TF <> "" Then
                                DAT_TF.Text = .TF
                                Set_List(UNIT_LST_TUS, .TUS)

                                'SHARED COMPRESS FACTORS
                            End If

                            If .ZB <> "" Then
                                ' Set_ZF runs first so that the ZB and ZF boxes are visible under
                                ' method 11 before their values are filled.
                                Set_ZF(.Z_METHOD)
                                DAT_ZB.Text = .ZB
                                DAT_ZF.Text = .ZF

                            End If

                        End With

                End Select

            End If

            ' Cleared so that later repaints skip sharing.
            FIRST_PAINT = False

            'RESET CHANGED
            CHANGED = 0

        End If

    End Sub


    ''' <summary>
    ''' After a normal close, the current inputs go to an ini file under FRM_INI_PATH named after
    ''' the form, using the same layout as saved files. The form position is always saved and
    ''' BASE_BLOCK is released.
    ''' </summary>
    Private Sub CalcFlowLimit_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'SAVE STATUS
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")

        'SAVE FORM POSITION
        Save_Form(Me, FORMNO, 0, 1)

        'SET BLOCK TO INACTIVE
        BASE_BLOCK = 0


    End Sub

    ''' <summary>
    ''' Writes the fixed layout that Get_GC60 reads back in the same order: version tag, program
    ''' version, the seven numeric inputs, five unit names, the method item data, CALC_ITEM, the gas
    ''' properties, the title block and the notes. Any reordering here must be mirrored in the
    ''' readers. A failing write shows a message and the file is closed.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        Dim FILENUM As Short

        'ERROR TRAP
        On Error GoTo Save_Error

        FILENUM = FreeFile()

        FileOpen(FILENUM, FILE, OpenMode.Output)

        ' The first line is the tag that File_Router matches.
        PrintLine(FILENUM, VER_NO)
        PrintLine(FILENUM, PRGM_VER)

        'WRITE NATURAL GAS FILE DATA ITEMS

        WriteLine(FILENUM, CVal(DAT_ORF.Text))

        ' WriteLine stores numbers in the delimited form that Input reads back, and CVal turns
        ' blank boxes into numbers.
        WriteLine(FILENUM, CVal(DAT_Q.Text))

        WriteLine(FILENUM, CVal(DAT_SP.Text))

        WriteLine(FILENUM, CVal(DAT_Z.Text))

        WriteLine(FILENUM, CVal(DAT_TF.Text))

        WriteLine(FILENUM, CVal(DAT_ZF.Text))

        WriteLine(FILENUM, CVal(DAT_ZB.Text))

        ' PrintLine writes the unit names as bare text lines.
        PrintLine(FILENUM, UNIT_LST_DUS.Text)

        PrintLine(FILENUM, UNIT_LST_QUS.Text)

        PrintLine(FILENUM, UNIT_LST_PUS.Text)

        PrintLine(FILENUM, UNIT_LST_ZUS.Text)

        PrintLine(FILENUM, UNIT_LST_TUS.Text)

        'SAVE ITEMDATA
        PrintLine(FILENUM, Get_List_Itemdata(LST_METHOD))

        PrintLine(FILENUM, CALC_ITEM)

        ' Write_GP writes GP in its own layout, which Read_GP_GC60 reads back.
        Write_GP(FILENUM, GP)

        PrintLine(FILENUM, LOCAL_TITLE)
        PrintLine(FILENUM, LOCAL_PROJECT)
        PrintLine(FILENUM, LOCAL_PREPARED)
        PrintLine(FILENUM, LOCAL_REVIEWED)

        PrintLine(FILENUM, LOCAL_NOTES)

        FileClose(FILENUM)
        CHANGED = 0

        'CLEAR ADDL ERRORS
        On Error GoTo 0
        Exit Sub

Save_Error:
        MsgBox("Unable To Save File - Check File Path & Access.", vbOKOnly + MsgBoxStyle.Critical, "LantaNia Error...")
        Resume Save_Close

Save_Close:
        On Error Resume Next
        FileClose(FILENUM)
        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' Called by almost every input change. It marks the calculation as changed and, outside
    ''' loading, blanks the three results, clears CALC_DONE and stars the caption.
    ''' </summary>
    Public Sub Clear_Form()
        'SET CHANGED STATUS
        CHANGED = 1

        If FORM_LOADING Then Exit Sub

        DAT_CALC2.Text = ""
        DAT_CALC1.Text = ""
        DAT_CALC3.Text = ""

        'SET STATUS
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

    ''' <summary>
    ''' PrintPage handler that produces a one-page report from the current box texts rather than
    ''' from a fresh calculation, so it prints whatever results are on show. The layout moves down
    ''' through the shared PRINT_Y position.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        'RESET CANCEL
        APP_CANCEL = 0

        'CLEAR ADVISE STATUS
        Dim PRINT_STATUS As Short = 0

        'PRINT PAGE FLAG
        Dim PRINT_PG As Short = 1

        Dim ADV_STATUS As FNCT_PROP.BASE_PROP_OK

        'ALLOW PAGE RESET
        SKIP_DATE = False

        'STORE PRINT EVENT ARG 

        PRINT_EVENT = e


        'SET ERROR ROUTINE
        On Error GoTo Print_Error

        'GET LINE HEIGHT (TEXT HEIGHT)
        Calc_Line_Height(PRINT_EVENT)

        'PRINT FORMS TITLE
        Do_Print_Title("Flow Limiting Device Values Calculation", LOCAL_TITLE, PRINT_PG)

        'PRINT PROJECT
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_PG)

        'PRINT FILE NAME
        Do_Print_Filename(FILENAME, PRINT_PG)

        Do_Print_Calc_Title(0, PRINT_PG, "")

        'PRINT BODY OF REPORT

        'PRINT TYPE OF CALCULATION
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_One_Line("Device Type", LST_METHOD.Text, PRINT_PG, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Device Data & Flow Conditions...", 0, PRINT_PG, 0)

        Do_One_Line("  Orifice Size", DAT_ORF.Text & " " & UNIT_LST_DUS.Text, PRINT_PG, 0)

        Do_One_Line("  Volumetric Flow Rate (At Base Conditions)", DAT_Q.Text & " " & UNIT_LST_QUS.Text, PRINT_PG, 0)

        Do_One_Line("  Static Pressure", DAT_SP.Text & " " & UNIT_LST_PUS.Text, PRINT_PG, 0)

        Do_One_Line("  Gas Flowing Temperature", DAT_TF.Text & " " & UNIT_LST_TUS.Text, PRINT_PG, 0)

        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PRINT_PG)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' When the boxes are visible, the user's factors are printed. Otherwise the ZB and ZF kept
        ' from the last Calculate are printed, or 1 from Load.
        If DAT_ZF.Visible Then
            Do_One_Line("  Compressibility Factor (Base)", VB.Format(CVal(DAT_ZB.Text), DEC(18).FORMAT_STR), PRINT_PG, 0)

            Do_One_Line("  Compressibility Factor (Flowing)", VB.Format(CVal(DAT_ZF.Text), DEC(18).FORMAT_STR), PRINT_PG, 0)
        Else
            Do_One_Line("  Compressibility Factor (Base)", VB.Format(ZB, DEC(18).FORMAT_STR), PRINT_PG, 0)

            Do_One_Line("  Compressibility Factor (Flowing)", VB.Format(ZF, DEC(18).FORMAT_STR), PRINT_PG, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'PRINT FORMS NOTES TITLE
        Do_Print_Notes("Calculated Values...", 0, PRINT_PG, 0)

        Do_One_Line("  Actual Flow Rate (At Flowing Conditions)", DAT_CALC1.Text & " " & UNITS_CALC1.Text, PRINT_PG, 0)

        Do_One_Line("  Pressure Drop", DAT_CALC2.Text & " " & UNITS_CALC2.Text, PRINT_PG, 0)

        ' Plate thickness appears only for the critical orifice.
        If LBL_CALC3.Visible Then

            Do_One_Line("  Maximum Allowable Orifice Plate Thickness", DAT_CALC3.Text & " " & UNITS_CALC3.Text, PRINT_PG, 0)

        End If

        ' These flags choose which base property items Print_Base_Props lists.
        With ADV_STATUS

            .PB = 1
            .TB = 1
            .V = 0
            .SG = 1
            .CPCV = 0
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 0
            .Z_METHOD = 1

        End With

        'PRINT BASE REFERENCE CONDITIONS
        Print_Base_Props(GP, ADV_STATUS, PATM, 0, PRINT_PG, 1)

        'PRINT FORMS NOTES TITLE
        Do_Print_Notes_Title(PRINT_PG)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'CHECK CALC STATUS
        If CALC_DONE = 0 Then

            Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_PG, 0)

            'SHOW CALC
        Else

            ' Names the solved input from CALC_ITEM.
            Select Case CALC_ITEM

                Case 0
                    Do_Print_Notes("The Orifice Size value was calculated.", 0, PRINT_PG, 0)

                Case 1
                    Do_Print_Notes("The Flow Rate value was calculated.", 0, PRINT_PG, 0)

            End Select

        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'PREPARE AND PRINT REFERENCES
        'PRINT REFERENCES LABEL
        Do_Print_Notes("References:", 0, PRINT_PG, 0)

        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PRINT_PG, 0)

        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PRINT_PG, 0)

        Do_Print_Notes("Device Values - American Gas Association, Report No 7, Measurement of Natural Gas by Turbine Meters, 2006.", 0.1, PRINT_PG, 0)

        'PRINT NOTES LABEL
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Calculation Notes:", 0, PRINT_PG, 0)

        'PRINT NOTES HEADER
        Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_PG, 0)

        'PRINT LANTANIA VERSION
        Do_Print_Prgm(-PRINT_PG)

        'CHECK CANCEL
        'DOEVENTS
        System.Windows.Forms.Application.DoEvents()

        'SET READY TO CANCEL MSGS
        If APP_CANCEL = -1 Then PRINT_STATUS = -2

        'END SUB
Print_End:

        'SET PRINT STATUS
        PRINT_EVENT.HasMorePages = False

        'UNLOAD PRINT CANCEL FORM
        My.Forms.SetPrint.Close()

        'CLEAR ADDL ERRORS
        On Error GoTo 0

        'SHOW ARROW
        Set_App_Wait(0)

        'SHOW ALL ERROR MSGS - IF ANY
        Do_Print_Msg(PRINT_STATUS)

        Exit Sub

' Cancel stops printing and records the cancel status. Any other answer falls through to Resume,
' which runs the failing statement again.
Print_Error:

        'UNLOAD DIALOG
        Select Case MsgBox("Print Error - Check Printer and Connections & Try Again.", vbOKCancel + vbExclamation + vbYesNo, "LantaNia Error...")

            Case MsgBoxResult.Cancel
                APP_CANCEL = -1
                PRINT_STATUS = -3

                Resume Print_End

        End Select

        'RESUME ON NEXT LINE
        Resume

    End Sub


    ''' <summary>
    ''' Resets the inputs, notes and file name to a blank calculation. The compressibility boxes go
    ''' to 1 so that method 11 starts from unity. The unit and method selections are left as they
    ''' are.
    ''' </summary>
    Public Sub Clear_All()

        'INIT STATUS
        CALC_OK = 0

        'CLEAR
        DAT_ORF.Text = ""

        'CLEAR DATA ENTRY BOXES
        DAT_Q.Text = ""

        'CLEAR 
        DAT_SP.Text = ""
        DAT_Z.Text = ""
        DAT_TF.Text = ""

        'RESET BOXES TO UNITY
        DAT_ZF.Text = "1"
        DAT_ZB.Text = "1"

        'SET TITLE & NOTES
        LOCAL_TITLE = ""

        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""

        LOCAL_NOTES = ""

        'RESET CALC VALUES
        Clear_Form()

        'NO FILENAME
        FILENAME = ""
        Me.Text = FORM_TITLE & "..."

    End Sub

''' <summary>
''' Reads the older layout, which has an extra block of header counts before the data and stores
''' unit names that Convert_Legacy_Units maps to the current ones. Read errors are skipped under On
''' Error Resume Next.
''' </summary>
Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim FILENUM As Short
        Dim IGNORE As String = ""
        Dim I As Short
        Dim X As Single
        Dim ENDPT As Short
        Dim NUM_CONTRS As Short

        Dim vbUnits As String = ""

       

        'SET ERROR ROUTINE
        On Error Resume Next

        'INIT STATUS
        CALC_OK = 0

        'GET UNUSED VALUE
        FILENUM = FreeFile()

        'OPEN FILE
        FileOpen(FILENUM, DATAFILE, OpenMode.Input)

        Input(FILENUM, IGNORE)

        'SET TO TITLE/LINE
        IGNORE = LineInput(FILENUM)

        ' The skip loops are inclusive. An ENDPT of 20 reads 21 items (0 to 20), a NUM_CONTRS of
        ' 120 reads 21 items (100 to 120), and a count below 100 reads none.
        Input(FILENUM, NUM_CONTRS) '(#)
        Input(FILENUM, ENDPT) '(#)
        For I = 0 To ENDPT '(1 To 20 For Rev 4)
            Input(FILENUM, IGNORE) '(EMPTY)
        Next I

        For I = 100 To NUM_CONTRS '(120 To 200)
            Input(FILENUM, IGNORE) '(EMPTY)
        Next I

        'GET ORIFICE SIZE
        Input(FILENUM, X)
        ' The format shows up to ten decimals, without trailing zeros.
        DAT_ORF.Text = VB.Format(X, "0.##########")

        'GET FLOW RATE
        Input(FILENUM, X)
        DAT_Q.Text = VB.Format(X, "0.##########")

        'GET STATIC PRESSURE
        Input(FILENUM, X)
        DAT_SP.Text = VB.Format(X, "0.##########")

        'GET ELEVATION
        Input(FILENUM, X)
        DAT_Z.Text = VB.Format(X, "0.##########")

        'GET FLOWING TEMPERATURE
        Input(FILENUM, X)
        DAT_TF.Text = VB.Format(X, "0.##########")

        'GET COMPRESSIBILITY FACTORS
        Input(FILENUM, X)
        DAT_ZF.Text = VB.Format(X, "0.##########")

        Input(FILENUM, X)
        DAT_ZB.Text = VB.Format(X, "0.##########")

        'GET DIMENSIONAL UNITS - DIMENSIONAL
        Input(FILENUM, IGNORE)
        IGNORE = Convert_Legacy_Units(IGNORE)
        Set_List(UNIT_LST_DUS, IGNORE)

        'GET DIMENSIONAL UNITS - VOL FLOW
        Input(FILENUM, IGNORE)
        IGNORE = Convert_Legacy_Units(IGNORE)
        Set_List(UNIT_LST_QUS, IGNORE)

        'GET DIMENSIONAL UNITS - STATIC PRESSURE
        Input(FILENUM, IGNORE)
        IGNORE = Convert_Legacy_Units(IGNORE)
        Set_List(UNIT_LST_PUS, IGNORE)

        'GET DIMENSIONAL UNITS - ELEVATION
        Input(FILENUM, vbUnits)
        ' The elevation unit is held and applied last, because Set_Patm reloads UNIT_LST_ZUS and
        ' would replace an earlier selection.
        vbUnits = Convert_Legacy_Units(vbUnits)

        'GET DIMENSIONAL UNITS - FLOWING TEMP
        Input(FILENUM, IGNORE)
        IGNORE = Convert_Legacy_Units(IGNORE)
        Set_List(UNIT_LST_TUS, IGNORE)

        'GET METHOD
        Input(FILENUM, X)
        ' The method is restored by matching item data, not list position.
        Set_List_Itemdata(LST_METHOD, X)

        'GET CALC ITEM
        Input(FILENUM, CALC_ITEM)

        ' Calc_Click restyles the boxes for the saved item and also calls Clear_Form.
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_ORF, DAT_ORF)

            Case 1
                Calc_Click(CALC_LBL_Q, DAT_Q)

        End Select

        'READ GASEOUS PROPERTIES
        Read_GP_GC60(FILENUM, GP, 0)

        'SET COMPRESSIBILITY FACTOR IFF - PER GC REV 1
        Set_ZF(GP.Z_METHOD)

        'RESET PATM - PER GC REV 6
        Set_Patm(GP.PATM_METHOD)

        'READ TITLE, NOTES
        LOCAL_TITLE = LineInput(FILENUM)

        LOCAL_PROJECT = LineInput(FILENUM)
        LOCAL_PREPARED = LineInput(FILENUM)
        LOCAL_REVIEWED = LineInput(FILENUM)

        'LOAD NOTES
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM)

        'CLOSE 
        FileClose(FILENUM)

        'INIT ERRORS
        On Error GoTo 0

        ' Applied after Set_Patm, so the list already holds elevation or pressure units as the
        ' method requires.
        Set_List(UNIT_LST_ZUS, vbUnits)

    End Sub

    ''' <summary>
    ''' Method 11 means the user enters the factors. It shows both boxes and replaces blank or
    ''' non-positive values with 1 so that Calculate's positivity check passes. Other methods hide
    ''' the boxes, since Calculate computes the factors itself.
    ''' </summary>
    Public Sub Set_ZF(ByRef Z_METHOD As Short)
        Select Case Z_METHOD
            Case 11
                LBL_ZB.Visible = True
                DAT_ZB.Visible = True
                If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"
                LBL_ZF.Visible = True
                DAT_ZF.Visible = True
                If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"

            Case Else
                LBL_ZF.Visible = False
                DAT_ZF.Visible = False
                LBL_ZB.Visible = False
                DAT_ZB.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Solves for ORF or Q in place through ByRef arguments and leaves the other arguments
    ''' unchanged. It expects absolute pressures and temperatures in R. Sizing takes the square root
    ''' of the base flow corrected to flowing conditions, times SG^0.25 and the constant, then times
    ''' 1.17 for a critical orifice (method 1). The Q branch undoes these steps in reverse order.
    ''' </summary>
    Public Sub Eq_AGA7_FlowLimit(ByRef CALC_METHOD As Short, ByRef CALC_VAR As String, ByRef ORF As Single, ByRef Q As Double, ByRef PF As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef ZB As Single, ByRef ZF As Single)

        'CALCULATES FLOW TO SIZE OR SIZE TO FLOW

        Select Case CALC_VAR

            Case "ORF"
                'GIVEN FLOW RATE - CALC ORIFICE SIZE
                ORF = ((Q * PB / PF * TF / TB * ZF / ZB) ^ 0.5) * (SG ^ 0.25) * 0.00892999954521656

                'ADJUST FOR CALCULATION METHOD
                If CALC_METHOD = 1 Then
                    ' For example, a corrected flow of 10000 with SG 1 gives 100 × 0.00893 =
                    ' 0.893, and 1.045 for a critical orifice.
                    ORF = 1.17! * ORF
                End If

            Case "Q"
                'GIVEN ORIFICE SIZE - FIND FLOW RATE
                Dim TMP As Single

                ' A local copy is used, so the orifice argument passed by reference is not
                ' changed.
                TMP = ORF
                'ADJUST FOR CALCULATION METHOD
                If CALC_METHOD = 1 Then
                    ' Dividing by 1.17 first makes this branch the inverse of sizing: 1.045 / 1.17
                    ' = 0.893, and 0.893 / 0.00893 = 100, which squared gives 10000 before the
                    ' pressure, temperature and compressibility ratios are applied.
                    TMP = TMP / 1.17!
                End If

                Q = (SG ^ -0.5) * ((TMP / 0.00893!) ^ 2) * PF / PB * TB / TF * ZB / ZF
        End Select

    End Sub


    ''' <summary>
    ''' Reconfigures the elevation row for the atmospheric pressure method: 0 disables it, 11 turns
    ''' it into an atmospheric pressure entry with absolute pressure units, and anything else makes
    ''' it an elevation entry. Callers that restore a saved unit must do so after this, because the
    ''' list is reloaded.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim LZCD As String
        Dim PA_EXCL As Short

        'STORE CURRENT ZUS (INCLUDED ALL)
        LZCD = UNIT_LST_ZUS.Text

        'RESET ALL (PER GC REV 6)
        PA_EXCL = 0

        ' A label starting with "A" means the row was already in pressure mode, so the current
        ' unit is a pressure unit worth keeping. Otherwise the absolute form of the static
        ' pressure unit is picked.
        If VB.Left(LBL_Z.Text, 1) = "A" Then PA_EXCL = 1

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

                'RELOAD THE UNITS LIST WITH ABSOLUTE PRESSURE UNITS
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

                If PA_EXCL Then
                    Set_List(UNIT_LST_ZUS, LZCD)
                Else
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If

            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True

                'DEAL WITH UNITS
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)

                ' Reselects the unit text that was selected before the reload.
                Set_List(UNIT_LST_ZUS, LZCD)

        End Select

    End Sub


    ''' <summary>
    ''' Enter in any input recalculates only once Calculate has been pressed since the last open or
    ''' clear. Before that, it only clears stale results.
    ''' </summary>
    Public Sub CK_Calc()
		If CALC_OK Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
		End If
	End Sub
	
	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
		' Item data 0 (sonic nozzle) hides the plate thickness row, and 1 shows it.
		Select Case Get_List_Itemdata(LST_METHOD)
			Case 0
				LBL_CALC3.Visible = False
				DAT_CALC3.Visible = False
				UNITS_CALC3.Visible = False
			Case 1
				LBL_CALC3.Visible = True
				DAT_CALC3.Visible = True
				UNITS_CALC3.Visible = True
		End Select
		
		Clear_Form()
	End Sub

    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        ' The thickness result is shown in the orifice size unit.
        UNITS_CALC3.Text = UNIT_LST_DUS.Text
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        ' The pressure drop is shown in the static pressure unit.
        UNITS_CALC2.Text = UNIT_LST_PUS.Text
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        ' The actual flow is shown in the flow rate unit.
        UNITS_CALC1.Text = UNIT_LST_QUS.Text
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Reads the layouts tagged "GC61_LMT" and "GC60_LMT" in exactly the order Save_Data writes
    ''' them. A verno above 60 passes 1 rather than 0 to Read_GP_GC60, selecting its layout for that
    ''' version.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim FILENUM As Short
        Dim IGNORE As String = ""
        Dim X As Single
        Dim vbUnits As String

        vbUnits = ""

        'SET ERROR ROUTINE
        On Error Resume Next

        'INIT STATUS
        CALC_OK = 0

        'GET UNUSED VALUE
        FILENUM = FreeFile()

        'OPEN FILE
        FileOpen(FILENUM, DATAFILE, OpenMode.Input)

        ' Skips the version tag and the program version line.
        Input(FILENUM, IGNORE)

        'SET TO TITLE/LINE
        IGNORE = LineInput(FILENUM)

        'GET DATA ITEMS
        'GET ORIFICE SIZE
        Input(FILENUM, X)
        DAT_ORF.Text = VB.Format(X, "0.##########")

        'GET FLOW RATE
        Input(FILENUM, X)
        DAT_Q.Text = VB.Format(X, "0.##########")

        'GET STATIC PRESSURE
        Input(FILENUM, X)
        DAT_SP.Text = VB.Format(X, "0.##########")

        'GET ELEVATION/PATM
        Input(FILENUM, X)
        DAT_Z.Text = VB.Format(X, "0.##########")

        'GET FLOWING TEMPERATURE
        Input(FILENUM, X)
        DAT_TF.Text = VB.Format(X, "0.##########")

        'GET COMPRESSIBILITY FACTORS
        Input(FILENUM, X)
        DAT_ZF.Text = VB.Format(X, "0.##########")

        Input(FILENUM, X)
        DAT_ZB.Text = VB.Format(X, "0.##########")

        'GET DIMENSIONAL UNITS - DIMENSIONAL
        Input(FILENUM, IGNORE)
        ' Unit names in this layout are used as stored, without legacy conversion.
        Set_List(UNIT_LST_DUS, IGNORE)

        'GET DIMENSIONAL UNITS - VOL FLOW
        Input(FILENUM, IGNORE)
        Set_List(UNIT_LST_QUS, IGNORE)

        'GET DIMENSIONAL UNITS - STATIC PRESSURE
        Input(FILENUM, IGNORE)
        Set_List(UNIT_LST_PUS, IGNORE)

        'GET DIMENSIONAL UNITS - ELEVATION/PATM
        Input(FILENUM, vbUnits)

        'GET DIMENSIONAL UNITS - FLOWING TEMP
        Input(FILENUM, IGNORE)
        Set_List(UNIT_LST_TUS, IGNORE)

        'GET METHOD
        Input(FILENUM, X)
        Set_List_Itemdata(LST_METHOD, X)

        'GET CALC ITEM
        Input(FILENUM, CALC_ITEM)

        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_ORF, DAT_ORF)
            Case 1
                Calc_Click(CALC_LBL_Q, DAT_Q)
        End Select

        'READ GASEOUS PROPERTIES
        If verno > 60 Then
            Read_GP_GC60(FILENUM, GP, 1)
        Else
            Read_GP_GC60(FILENUM, GP, 0)
        End If

        'SET COMPRESSIBILITY FACTOR IFF - PER GC REV 1
        Set_ZF(GP.Z_METHOD)

        'RESET PATM - PER GC REV 6
        Set_Patm(GP.PATM_METHOD)

        'READ TITLE, NOTES
        LOCAL_TITLE = LineInput(FILENUM)

        LOCAL_PROJECT = LineInput(FILENUM)
        LOCAL_PREPARED = LineInput(FILENUM)
        LOCAL_REVIEWED = LineInput(FILENUM)

        'LOAD NOTES
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM)

        'CLOSE 
        FileClose(FILENUM)

        'INIT ERRORS
        On Error GoTo 0

        ' Applied last, after Set_Patm has reloaded the list, as in Get_GC50.
        Set_List(UNIT_LST_ZUS, vbUnits)

    End Sub

    Private Sub CalcFlowLimit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The first focus goes to the device type list.
        LST_METHOD.Focus()
    End Sub

    ''' <summary>
    ''' Picks the reader from the first line of a file: the current tag and "GC60_LMT" go to
    ''' Get_GC60 with 61 or 60, and "GC50_LMT" goes to Get_GC50. It returns 1 after reading, 0 for
    ''' "CANCEL", and -1 for an unknown tag, with nothing read.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        '' PURPOSE:        ROUTES FILE DATA TO PROPER READ METHOD FOR REV LEVEL


        Select Case ver_str

            Case Is = VER_NO
                Get_GC60(filename, 61)

            Case Is = "GC60_LMT"
                Get_GC60(filename, 60)

            Case Is = "GC50_LMT"
                Get_GC50(filename)

            Case Is = "CANCEL"
                'DO NOTHING
                Return 0

            Case Else
                Return -1

        End Select

        Return 1

    End Function

    Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' The new instance's constructor attaches it to the MDI parent, and both the new instance
        ' and this form are then passed to Open_Duplicate_Form.
        Dim new_form As New CalcFlowLimit
        Open_Duplicate_Form(Me, new_form)

    End Sub
End Class
