#Region "Imported Types"
Imports VB = Microsoft.VisualBasic
#End Region

Partial Friend Class CalcUltraSonic
	Inherits System.Windows.Forms.Form
	'---------------------------------------------------------------------------------------
	' Module    : calc_ultra_sonic
	' DateTime  : 9/7/2006 11:23
	' Purpose   : Utility calculations in the main window
	'---------------------------------------------------------------------------------------
	'
	Private CALC_ITEM As Short
	''' <summary>
	''' Text shown by Ctrl+D in the KeyDown handler; nothing in this class assigns it, so it holds
	''' whatever it was given elsewhere (empty otherwise).
	''' </summary>
	Private DETAIL As String
	''' <summary>
	''' Path of the calculation file last opened or saved; empty after Clear_All. The close prompt
	''' and the printed filename line both depend on it.
	''' </summary>
	Private FILENAME As String
	''' <summary>
	''' Set to -1 at the end of Load so the first Paint pulls in shared data once, then set to 0 by
	''' that Paint.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	''' <summary>
	''' Set to 1 only by the Calculate button; while it is 1, pressing Enter in a field recalculates
	''' through CK_Calc instead of only marking the results stale. Opening, loading and clearing set
	''' it back to 0.
	''' </summary>
	Private CALC_OK As Short
	''' <summary>
	''' Atmospheric pressure from the last Calculate, in the internal pressure unit; zero when the
	''' pressure unit is absolute. The print handler reports it with the base properties.
	''' </summary>
	Private PATM As Single
	''' <summary>
	''' Flowing compressibility factor from the last Calculate; kept at form level because the
	''' report prints it.
	''' </summary>
	Private ZF As Single
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	''' <summary>
	''' 1 only after Calculate runs to its end; Clear_Form sets it to 0, so any edit makes the
	''' report print "Calculation Not Completed".
	''' </summary>
	Private CALC_DONE As Short
	''' <summary>
	''' 1 when the form is closed with Cancel; then FormClosed skips writing the .ini state and
	''' Deactivate skips publishing shared data.
	''' </summary>
	Private CANCEL_OK As Short
    ''' <summary>
    ''' Reset to 0 at the start of each Calculate and handed to Calc_ZF; the report adds an "ignored
    ''' violation" note when it is nonzero.
    ''' </summary>
    Private IGNORED As Short
    Private ROE As Single
    Private ROESTP As Single
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' 1 while Load fills the lists, so list-change handlers and CK_Calc do nothing and Clear_Form
    ''' leaves the Calculate button text alone.
    ''' </summary>
    Private FORM_LOADING As Short
    ''' <summary>
    ''' Set by every Clear_Form; cleared by the first Paint, an open and a save. CMD_CLOSE offers to
    ''' save only while it is nonzero and a file name is set.
    ''' </summary>
    Private CHANGED As Short
    Private calc_msg As String = ""
	''' <summary>
	''' Base conditions and method choices for this form (pressure/temperature base, atmospheric and
	''' compressibility methods); edited by the base dialog, written by Write_GP and read by
	''' Read_GP_GC60.
	''' </summary>
	Private GP As FNCT_PROP.BASE_PROP
	''' <summary>
	''' The four CALC_IDX values match the Tag strings of the CALC_LBL labels in the designer (P
	''' "0", Q "1", VEL "2", D "3"), because Calc_Click copies the Tag straight into CALC_ITEM.
	''' </summary>
	Private Const CALC_IDX_P As Short = 0
	Private Const CALC_IDX_Q As Short = 1
	Private Const CALC_IDX_VEL As Short = 2
	Private Const CALC_IDX_ID As Short = 3
	''' <summary>
	''' Header written as the first line of every saved file; File_Router routes this string to
	''' Get_GC60 with version 61.
	''' </summary>
	Private Const VER_NO As String = "GC61_ULTRA"
	''' <summary>
	''' Key for this form in Place_Form, Save_Form, APPFORM and the shared-data slot.
	''' </summary>
	Private Const FORMNO As Short = 104
	Private Const FORM_TITLE As String = "Ultrasonic Meter Values"
	''' <summary>
	''' Extension passed to the open and save dialogs.
	''' </summary>
	Private Const FILE_EXT As String = "usm"
	''' <summary>
	''' Solves for the item chosen in CALC_ITEM. It converts every input to internal units by
	''' multiplying by its unit factor, adds atmospheric pressure to gauge pressure, validates, gets
	''' compressibility factors and calls Bean_Ultrasonic, then divides the result by the same
	''' factor to write it back. Pressure is solved by repeating the meter call until it settles.
	''' </summary>
	Private Sub Calculate()

        Dim D As Single, PR_V1 As Single, PB As Single, TB As Single, GP_SG As Single, GP_MU As Single
        Dim GP_CPCV As Single, GP_HV As Single, CK_PATM As Short, GP_Z_METHOD As Short
        Dim E_STRING As String, D_FACT As Single, P_FACT As Single, PR_P As Single, q As Double
        Dim Q_FACT As Single, PIPE_CODE As String, T As Single, vel As Single, X As Single
        Dim ZB As Single, CK_METHOD As Short, zus As String, z As Single, P_UNIT As String
        Dim MP_OK As Double, CK_EMF As Short, VEL_FACT As Single, PRP_FILE As String = ""
        Dim t_unit As String
        ' Cleared before each run so a violation flag from an earlier run does not leak into the
        ' report.
        IGNORED = 0
        ' Any runtime error jumps to L9, which clears the wait cursor, shows one generic message
        ' and leaves through L8 without setting CALC_DONE.
        On Error GoTo L9

        ' Factor that turns the diameter box unit into the internal length; reused at the end to
        ' turn a solved diameter back into display units.
        D_FACT = FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0)
        PIPE_CODE = DAT_LST_D.Text
        ' A recognised pipe code in DAT_LST_D gives the diameter D straight from the pipe table,
        ' already in internal units, so D_FACT is not applied to it.
        If FNCT_PROP.Find_D(PIPE_CODE, 0, 0, D, 0, 0, 0) Then
            'Do Nothing
        Else
            ' Otherwise the text is taken as a number in the displayed unit; for example "10" with
            ' a D_FACT of 2 gives D = 20.
            D = FNCT_CVAL.CVal(DAT_LST_D.Text) * D_FACT
        End If
        ' The unit text is kept because Pus_Is_Abs needs it below to decide whether atmospheric
        ' pressure must be added.
        P_UNIT = UNIT_LST_PUS.Text
        ' GET THE GAUGE PRESSURE
        P_FACT = FNCT_CALCFACT.Calc_Fact("PUS", P_UNIT, 0)
        ' PR_P is still gauge (or absolute) in internal units at this point; PATM is added further
        ' down.
        PR_P = FNCT_CVAL.CVal(DAT_P.Text) * P_FACT
        Q_FACT = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_LST_QUS.Text, 0)
        ' Flow rate is kept as a Double while the other inputs are Single.
        q = FNCT_CVAL.CVal(DAT_Q.Text) * Q_FACT
        VEL_FACT = FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0)
        vel = FNCT_CVAL.CVal(DAT_VEL.Text) * VEL_FACT
        zus = UNIT_LST_ZUS.Text
        z = FNCT_CVAL.CVal(DAT_Z.Text)
        ' Elevation converted to internal length for the atmospheric-pressure calculation; z
        ' itself is kept raw for the method-11 case.
        X = z * FNCT_CALCFACT.Calc_Fact("LUS", zus, 0)
        ' Fills the base pressure and temperature, the atmospheric-pressure and Z-factor method codes
        ' CK_PATM and GP_Z_METHOD, and the property file PRP_FILE from GP. A negative return aborts
        ' before any field is validated and sends focus to the Base Conditions button.
        If FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, GP_SG, GP_MU, GP_CPCV, GP_HV, PRP_FILE, CK_PATM, GP_Z_METHOD, 0) < 0 Then
            calc_msg = "Unable To Calculate - Check Base Conditions."
            VB.MsgBox(calc_msg & "..", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If
        ' Absolute pressure units need no atmospheric correction, so PATM is 0 and PR_P stays as
        ' entered.
        If FNCT_CALCFACT.Pus_Is_Abs(P_UNIT) <> 0 Then
            PATM = 0
        Else
            ' For method 11 the Z box holds an atmospheric pressure, not an elevation (Set_Patm
            ' relabels it "Atm Pressure:"), so it is only scaled by the pressure factor of its
            ' unit.
            If CK_PATM = 11 Then
                PATM = z * FNCT_CALCFACT.Calc_Fact("PUS", zus, 0)
            Else
                PATM = FNCT_PATM.Calc_Patm(X, X, CK_PATM)
            End If
        End If
        ' A negative atmospheric pressure stops the run here; every later step, including setting
        ' CALC_DONE, sits in the Else branch.
        If PATM < 0 Then
            VB.MsgBox("Unacceptable Atmospheric Pressure Value.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
        Else
            ' Turns gauge into absolute pressure; for example, 50 entered with P_FACT = 1 and PATM =
            ' 14 gives PR_P = 64. The pressure result is written back as (PR_P − PATM) / P_FACT so
            ' the user sees gauge again.
            PR_P = PR_P + PATM
            t_unit = UNIT_LST_TUS.Text
            ' The flowing temperature is converted to "R" units; the T <= 0 check below treats
            ' zero and below as invalid on that scale.
            T = FNCT_CALCFACT.Calc_T(t_unit, "R", FNCT_CVAL.CVal(DAT_TF.Text))
            ' A negative item data value means no method row is selected.
            CK_METHOD = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
            If CK_METHOD < 0 Then
                VB.MsgBox("No Calculation Method Selected.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                LST_METHOD.Focus()
                Exit Sub
            End If
            ' Tells Bean_Ultrasonic which quantity to solve for; any other CALC_ITEM stops with a
            ' message.
            Select Case CALC_ITEM
                Case CALC_IDX_ID
                    E_STRING = "D"
                Case CALC_IDX_P
                    E_STRING = "P"
                Case CALC_IDX_Q
                    E_STRING = "Q"
                Case CALC_IDX_VEL
                    E_STRING = "VEL"
                Case Else
                    VB.MsgBox("No Item Selected For Calculation.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub
            End Select
            ' Each range check skips the item being solved, since its box holds an old or empty
            ' value that will be overwritten.
            If (D <= 0) And CALC_ITEM <> CALC_IDX_ID Then
                VB.MsgBox("Unacceptable Inside Diameter Value.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_LST_D.Focus()
                Exit Sub
            End If
            If (q <= 0#) And CALC_ITEM <> CALC_IDX_Q Then
                VB.MsgBox("Unacceptable Flow Rate Value.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Q.Focus()
                Exit Sub
            End If
            If T <= 0 Then
                VB.MsgBox("Unacceptable Flowing Temperature Value.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_TF.Focus()
                Exit Sub
            End If
            ' Zero absolute pressure passes this check; only negative values are refused.
            If (PR_P < 0) And CALC_ITEM <> CALC_IDX_P Then
                VB.MsgBox("Unacceptable Meter Pressure Value.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_P.Focus()
                Exit Sub
            End If
            ' Ck_GP_Values returns 0 to stop; no message is shown here.
            If FNCT_GP.Ck_GP_Values(GP, 1, 1, 0) = 0 Then Exit Sub
            If PATM < 0 Then
                VB.MsgBox("Unacceptable Atmospheric Pressure Value.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
            Else
                ' MP_OK holds the pressure from the previous pass; CK_EMF counts passes for the
                ' convergence cap.
                MP_OK = PR_P
                CK_EMF = 0
                ' Only the pressure case repeats: Q, VEL and D leave the loop after one meter
                ' call. ZF is recomputed on each pass from the latest PR_P.
                Do While True
                    ' When GP_Z_METHOD is 11, both factors come from the ZB and ZF boxes and must
                    ' be positive.
                    If GP_Z_METHOD = 11 Then
                        ZB = FNCT_CVAL.CVal(DAT_ZB.Text)
                        ZF = FNCT_CVAL.CVal(DAT_ZF.Text)
                        If ZB <= 0 Then
                            VB.MsgBox("Unacceptable Base Compressibility Factor Value.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                            DAT_ZB.Focus()
                            Exit Sub
                        End If
                        If ZF <= 0 Then
                            VB.MsgBox("Unacceptable Flowing Compressibility Factor Value.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                            DAT_ZF.Focus()
                            Exit Sub
                        End If
                    Else
                        ' The base factor is evaluated at PB and TB, which are passed in place of
                        ' the flowing pressure and temperature.
                        ZB = FNCT_ZF.Calc_ZF(GP_Z_METHOD, PB, PATM, PB, TB, GP_SG, TB, PRP_FILE, ROE, IGNORED, 0, 1)

                        ' A return of 0 means the chosen compressibility method is unsupported;
                        ' the run stops at L8 with CALC_DONE still 0. A negative return falls back
                        ' to 1.0 and the run continues.
                        Select Case ZB
                            Case 0
                                VB.MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                                GoTo L8
                            Case Is < 0
                                VB.MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                                ZB = 1
                        End Select

                        ' The flowing factor uses the absolute meter pressure and flowing
                        ' temperature.
                        ZF = FNCT_ZF.Calc_ZF(GP_Z_METHOD, PR_P, PATM, PB, TB, GP_SG, T, PRP_FILE, ROE, IGNORED, 0, 1)

                        Select Case ZF
                            Case Is < 0
                                VB.MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                                ZF = 1
                        End Select

                    End If

                    ' With "Actual" checked, the meter is evaluated at base pressure, temperature
                    ' and compressibility. These assignments repeat on every pass of the loop.
                    If CK_ACT.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
                        PR_P = PB
                        T = TB
                        ZF = ZB
                    End If
                    ' Method 0 ("Generic Ultrasonic Meter Flow") is the only row Load adds; any
                    ' other value stops with a message.
                    If CK_METHOD = 0 Then
                        If FNCT_METER.Bean_Ultrasonic(E_STRING, D, PR_P, q, vel, X, T, PB, TB, ZB, ZF, PR_V1) <> 0 Then
                            VB.MsgBox("Calculation Error.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                            Exit Sub
                        End If
                    Else
                        VB.MsgBox("No Calculation Method Selected.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
                        Exit Sub
                    End If
                    ' Each solved value is divided by the same unit factor used on input, so it
                    ' appears in the unit currently shown.
                    Select Case CALC_ITEM
                        Case CALC_IDX_P
                            ' Converged when the pressure changes by less than P_TOL between
                            ' passes; for example, 64.0 then 64.0004 with a tolerance of 0.001
                            ' ends the loop.
                            If Math.Abs(PR_P - MP_OK) < FNCT_GLOBAL.P_TOL Then
                                DAT_P.Text = Format((PR_P - PATM) / P_FACT, FNCT_DEC.DEC(10).FORMAT_STR)
                                Exit Do
                            Else
                                ' The cap stops after 11 meter calls (CK_EMF runs 0 to 10) with a
                                ' message.
                                If CK_EMF >= 10 Then
                                    MsgBox("Calculation Error - The Inlet Pressure Calculation Did Not Converge.", MsgBoxStyle.Critical, "LantaNia Error...")
                                    Exit Sub
                                Else
                                    MP_OK = PR_P
                                    CK_EMF = CK_EMF + 1
                                End If
                            End If
                        Case CALC_IDX_Q
                            DAT_Q.Text = Format(q / Q_FACT, FNCT_DEC.DEC(6).FORMAT_STR)
                            Exit Do
                        Case CALC_IDX_VEL
                            DAT_VEL.Text = Format(vel / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR)
                            Exit Do
                        Case CALC_IDX_ID
                            ' A solved diameter is written as a number, which replaces any pipe
                            ' code that was in the box.
                            DAT_LST_D.Text = Format(D / D_FACT, FNCT_DEC.DEC(1).FORMAT_STR)
                            Exit Do
                        Case Else
                            Exit Do
                    End Select
                Loop
                ' Restoring the plain button text removes the "***" marker that Clear_Form adds
                ' when results go stale.
                CALC_DONE = 1
                CMD_CALC.Text = "Ca&lculate"
            End If
        End If
L8:
        On Error GoTo 0
        Exit Sub
L9:
        ' The wait cursor is cleared here because an error may occur while it is set elsewhere.
        FNCT_APP.Set_App_Wait(0)
        VB.MsgBox("Calculation Error - Check Data Values & Dimensional Units.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
        Resume L8
    End Sub
	''' <summary>
	''' Marks one label and its data box as the calculated item. It first resets all four pairs, so
	''' exactly one stays marked, then makes the results stale. DAT is late-bound so both the combo
	''' box and the text boxes can be passed.
	''' </summary>
	Private Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As Object)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_D, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_P, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_Q, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_VEL, 0)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_D, 0, Me.TT)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_P, 0, Me.TT)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_Q, 0, Me.TT)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_VEL, 0, Me.TT)
        FNCT_FORMS.Set_Calc(DAT_LST_D, 0, 0, Me.TT)
        FNCT_FORMS.Set_Calc(DAT_P, 0, 0, Me.TT)
        FNCT_FORMS.Set_Calc(DAT_Q, 0, 0, Me.TT)
        FNCT_FORMS.Set_Calc(DAT_VEL, 0, 0, Me.TT)
		' The label Tag string converts to the matching CALC_IDX value.
		CALC_ITEM = LBL.Tag
		FNCT_FORMS.Set_Font_Underline(LBL, 1)
		FNCT_FORMS.Set_Calc_Tip_(LBL, 1, Me.TT)
		FNCT_FORMS.Set_Calc(DAT, 1, 0, Me.TT)
		' If the box just became the calculated one and has focus, focus moves to the next
		' control.
		If DAT.Focused Then
			Me.SelectNextControl(DAT, True, True, True, True)
		End If
		Clear_Form()
	End Sub
	Private Sub CALC_LBL_D_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_D.Click
        Calc_Click(Me.CALC_LBL_D, Me.DAT_LST_D)
	End Sub
	Private Sub CALC_LBL_P_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P.Click
        Calc_Click(Me.CALC_LBL_P, Me.DAT_P)
	End Sub
	Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
        Calc_Click(Me.CALC_LBL_Q, Me.DAT_Q)
	End Sub
	Private Sub CALC_LBL_VEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_VEL.Click
        Calc_Click(Me.CALC_LBL_VEL, Me.DAT_VEL)
	End Sub
	''' <summary>
	''' Toggling "Actual" changes which conditions are used, so existing results are marked stale.
	''' </summary>
	Private Sub CK_ACT_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_ACT.CheckStateChanged
		Clear_Form()
	End Sub
    Private Sub CK_ACT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_ACT.KeyPress
        ' Enter (key code 13) in a field recalculates through CK_Calc; what else
        ' Form_Key_Press_Clear does with the key depends on its own code.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Passes GP to the base-conditions screen and reads the edited values back only if it was not
    ''' cancelled. It then reapplies the atmospheric and compressibility layouts, because the Z
    ''' label, its unit list and the ZB/ZF boxes depend on those methods.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
		FNCT_BASE.Set_Base_Props(0, GP)
		If FNCT_GLOBAL.APP_CANCEL = 0 Then
			FNCT_BASE.Get_Base_Props(0, GP)
			Set_Patm(GP.PATM_METHOD)
			Set_ZF(GP.Z_METHOD)
			Clear_Form()
		End If
	End Sub
    ''' <summary>
    ''' Setting CALC_OK before calculating enables recalculation on Enter from then on, even if this
    ''' run fails validation.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Clear_Form()
		CALC_OK = 1
		Calculate()
	End Sub
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' Must be set before Close so FormClosed and Deactivate see the cancel.
        CANCEL_OK = 1
        Me.Close()
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Clear_All()
	End Sub
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		' Cancel keeps the form open; No closes without saving the file but still writes the .ini
		' state, since CANCEL_OK is 0.
		If FILENAME <> "" And CHANGED <> 0 Then
			Select Case VB.MsgBox("Save Changes To Calculation File Before Closing.", VB.MsgBoxStyle.YesNoCancel + VB.MsgBoxStyle.Question, "LantaNia Message...")
				Case VB.MsgBoxResult.Cancel
					Exit Sub
				Case VB.MsgBoxResult.Yes
					Save_Data(FILENAME)
            End Select
        End If
        CANCEL_OK = 0
        Me.Close()
	End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub
	Private Sub CMD_METER_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_METER_INFO.Click
		Dim ITEM_INDEX As Short
        ' Item data −1 means the meter text does not match a listed meter.
        ITEM_INDEX = FNCT_LIST.Get_List_Itemdata(DAT_LST_METER)
        If ITEM_INDEX <> -1 Then
			FNCT_APP.Show_Device(7, 0, ITEM_INDEX, "", "", "", "", "")
		Else
            VB.MsgBox("No Data Available For This Size/Type Code.", VB.MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' Get_File is given FILENAME and this form; after it returns true the results are stale
		' and CALC_OK is cleared, so Enter no longer recalculates until Calculate is pressed.
		If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click
		Dim ITEM_INDEX As Short
        ' A typed number instead of a pipe code gives −1 and the warning.
        ITEM_INDEX = FNCT_PROP.Get_Pipe_Idx(DAT_LST_D.Text)
        If ITEM_INDEX <> -1 Then
			FNCT_APP.Show_Device(2, 0, ITEM_INDEX, "", "", "", "", "")
		Else
            VB.MsgBox("No Data Available For This Size/Type Code.", VB.MsgBoxStyle.Exclamation, "LantaNia Warning...")
		End If
	End Sub
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' SetPrint is shown first; Print_Calc runs only if it was not cancelled, and Print_Handler
        ' below closes SetPrint when done.
        SetPrint.ShowDialog()
        If FNCT_GLOBAL.APP_CANCEL = 0 Then
            FNCT_PRINT.Print_Calc(Me)
        End If
    End Sub
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO may change FILENAME; the title updates only when the dialog was not cancelled.
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_SEL_METER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_METER.Click
        ' The current code and the meter style and list name are handed to the selection screen
        ' through shared globals; the chosen code comes back in MTR_SELECT_LAST_CODE.
        FNCT_GLOBAL.MTR_SELECT_LAST_CODE = DAT_LST_METER.Text
        FNCT_METER.MTR_SELECT_STYLE = 6
        FNCT_METER.MTR_SELECT_STR = "METER_U"
        SelectMeter.ShowDialog()
        If FNCT_GLOBAL.APP_CANCEL = 0 Then
            FNCT_LIST.Set_List(DAT_LST_METER, FNCT_GLOBAL.MTR_SELECT_LAST_CODE)
        End If
    End Sub
	Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
        ' Same hand-off for pipes: the last code goes out and comes back through
        ' PIPE_SELECT_LAST_CODE.
        FNCT_GLOBAL.PIPE_SELECT_LAST_CODE = DAT_LST_D.Text
        SelectPipe.ShowDialog()
        If FNCT_GLOBAL.APP_CANCEL = 0 Then
            FNCT_LIST.Set_List(DAT_LST_D, FNCT_GLOBAL.PIPE_SELECT_LAST_CODE)
        End If
    End Sub
	Private Sub DAT_LST_D_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_D.SelectedIndexChanged
		Clear_Form()
	End Sub
	Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
		FNCT_FORMS.Form_Got_Focus(Me.DAT_Z)
	End Sub
	Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_LST_D_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_D.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
	''' <summary>
	''' Picking a listed meter offers to overwrite the diameter and velocity with that meter's
	''' listed values, but never the item being solved.
	''' </summary>
	Private Sub DAT_LST_METER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_METER.SelectedIndexChanged
		Dim ITEM_INDEX As Short
		If FORM_LOADING = 0 Then
            ITEM_INDEX = FNCT_LIST.Get_List_Itemdata(DAT_LST_METER)
            ' Only item data above 0 counts here, so the first list entry and unmatched text (−1)
            ' are not offered a reset.
            If ITEM_INDEX > 0 Then
				If CALC_ITEM <> CALC_IDX_ID Then
                    If VB.MsgBox("Reset Inside Diameter To Listed Value.", VB.MsgBoxStyle.Question + VB.MsgBoxStyle.YesNo, "LantaNia Message...") = VB.MsgBoxResult.Yes Then
                        ' The listed ID is converted from the meter's own size unit to the
                        ' displayed unit; for example, ID 6 with factors 2 (listed unit) and 4
                        ' (shown unit) gives 6 × 2 / 4 = 3.
                        DAT_LST_D.Text = Format(FNCT_PROP.METER(ITEM_INDEX).ID * FNCT_CALCFACT.Calc_Fact("DUS", FNCT_PROP.METER(ITEM_INDEX).SIZEUS, 0) / FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), "")
                    End If
                End If
                If CALC_ITEM <> CALC_IDX_VEL Then
                    If VB.MsgBox("Reset Velocity To Rated Value.", VB.MsgBoxStyle.Question + VB.MsgBoxStyle.YesNo, "LantaNia Message...") = VB.MsgBoxResult.Yes Then
                        DAT_VEL.Text = Format(FNCT_PROP.METER(ITEM_INDEX).VEL_MAX * FNCT_CALCFACT.Calc_Fact("VELUS", FNCT_PROP.METER(ITEM_INDEX).VEL_US, 0) / FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0), "")
                    End If
                End If
            End If
        End If
        ' Runs even while loading, but CK_Calc does nothing while FORM_LOADING is set.
        CK_Calc()
	End Sub
    Private Sub DAT_LST_METER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_METER.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        FNCT_FORMS.Form_Got_Focus(Me.DAT_P)
    End Sub
	Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        FNCT_FORMS.Form_Got_Focus(Me.DAT_Q)
    End Sub
	Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub
	Private Sub DAT_TF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TF.Enter
		FNCT_FORMS.Form_Got_Focus(Me.DAT_TF)
    End Sub
    Private Sub DAT_TF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TF.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_VEL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VEL.Enter
        FNCT_FORMS.Form_Got_Focus(Me.DAT_VEL)
    End Sub
    Private Sub DAT_VEL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VEL.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_ZB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZB.Enter
        FNCT_FORMS.Form_Got_Focus(Me.DAT_ZB)
    End Sub
    Private Sub DAT_ZB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZF.Enter
        FNCT_FORMS.Form_Got_Focus(Me.DAT_ZF)
    End Sub
    Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' When the form loses focus, it publishes its field text and units so another screen can pick
    ''' them up, unless it is being cancelled or sharing (PREF(2)) is off.
    ''' </summary>
    Private Sub CalcUltraSonic_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Deactivate
        If CANCEL_OK <> 0 Then Exit Sub
        If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        FNCT_SHARED.SHARED_FORMNO = FORMNO
        FNCT_SHARED.SHARED_FORM = Me
        ' Clear_Share receives this form's APPFORM style, which Load sets to 5.
        FNCT_SHARED.Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)
        With FNCT_SHARED.SHARED_METER_DATA
            .TYPE = 6
            ' The diameter box text (a pipe code or a number) goes out as CODE; the meter list is
            ' not shared.
            .CODE = DAT_LST_D.Text
            .DUS = UNIT_LST_DUS.Text
            .P = DAT_P.Text
            .PUS = UNIT_LST_PUS.Text
            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .Z = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .TF = DAT_TF.Text
            .TUS = UNIT_LST_TUS.Text
            ' ZB and ZF are published only while their boxes are visible, that is, when Set_ZF was
            ' given method 11.
            If DAT_ZB.Visible = True Then

                .ZB = DAT_ZB.Text
                .ZF = DAT_ZF.Text

            End If
            ' The Z and PA methods are sent with the values so the receiver can set up its Z label
            ' and unit lists to match.
            .Z_METHOD = GP.Z_METHOD
            .VEL = DAT_VEL.Text
            .VELUS = UNIT_LST_VELUS.Text
        End With
    End Sub
    ''' <summary>
    ''' KeyPreview is on, so this sees keys from every child control.
    ''' </summary>
    Private Sub CalcUltraSonic_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above bit 16 of KeyData, so dividing by &H10000 gives 1 for Shift, 2
        ' for Ctrl and 4 for Alt. Only plain Ctrl+D shows DETAIL; Ctrl+Shift+D gives 3 and is
        ' ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 2 Then
            If KeyCode = System.Windows.Forms.Keys.D Then
                If DAT_TF.Text <> "" Then
                    VB.MsgBox(DETAIL, VB.MsgBoxStyle.Information, "Detailed Calculation Values...")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets up lists and defaults with FORM_LOADING raised, so the list-change handlers do not
    ''' prompt or recalculate during setup. The form starts solving for flow rate.
    ''' </summary>
    Private Sub CalcUltraSonic_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load
        CALC_OK = 0
        FNCT_GLOBAL.BASE_BLOCK = 1
        CALC_ITEM = CALC_IDX_Q
        ' Must come before the lists are filled; it is cleared only at the end of Load.
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Call FNCT_FORMS.Place_Form(Me, FORMNO, 1 / 2, 1 / 2, 1, 0)
        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
        FNCT_FORMS.APPFORM(FORMNO).STYLE = 5
        FNCT_LIST.Make_List_Prop(DAT_LST_D, "PIPE", -1)
        FNCT_LIST.Make_List_Prop(DAT_LST_METER, "METER_U", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' The pressure unit list also receives the absolute units, so the user can pick one and
        ' Calculate then skips the atmospheric addition.
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        ' Only one method row, with item data 0, is added; Calculate accepts only 0.
        With LST_METHOD
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Generic Ultrasonic Meter Flow", 0))
        End With
        ' Restores the saved form state; FRM_INI_PATH is later used by FormClosed to write the
        ' .ini state file.
        Call FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        ' Arms the one-time shared-data import in Paint.
        FIRST_PAINT = -1
        FORM_LOADING = 0
    End Sub
    ''' <summary>
    ''' On the first paint, sharing is on (PREF(2)) and Ck_Shared_Form reports data for this form,
    ''' so it either hands the whole form to Set_Shared_Form (case 2) or copies each non-empty
    ''' shared field with its unit. Case 0 imports nothing.
    ''' </summary>
    Private Sub CalcUltraSonic_Paint(ByVal eventSender As Object, ByVal eventArgs As PaintEventArgs) Handles Me.Paint
        If FIRST_PAINT <> 0 Then
            If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                ' Set_Patm runs before the Z value is set, and Set_ZF before ZB/ZF, because both
                ' rebuild or show the controls that receive them.
                Select Case FNCT_SHARED.Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Call FNCT_SHARED.Set_Shared_Form(Me)
                    Case Else
                        With FNCT_SHARED.SHARED_METER_DATA
                            If FNCT_APP.MakeStr(.CODE) <> "" Then
                                DAT_LST_D.Text = .CODE
                                FNCT_LIST.Set_List(UNIT_LST_DUS, .DUS)
                            End If
                            If .P <> "" Then
                                DAT_P.Text = .P
                                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            End If
                            If .Z <> "" Then
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z
                                FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .TF <> "" Then
                                DAT_TF.Text = .TF
                                FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .ZB <> "" Then
                                Set_ZF(.Z_METHOD)

                                DAT_ZB.Text = .ZB
                                DAT_ZF.Text = .ZF

                            End If
                            If .VEL <> "" Then
                                DAT_VEL.Text = .VEL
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
    ''' Unless cancelled, the current inputs are saved to this form's .ini file in the normal file
    ''' format, then the window position is saved.
    ''' </summary>
    Private Sub CalcUltraSonic_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        If CANCEL_OK = 0 Then
            Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If
        Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
        ' Lowers the flag that Load raised for the lifetime of this form.
        FNCT_GLOBAL.BASE_BLOCK = 0
    End Sub
    ''' <summary>
    ''' Writes the calculation file in a fixed order that Get_GC60 reads back line for line: header,
    ''' program version, seven numbers, six unit names, meter, diameter text, method, "Actual"
    ''' state, CALC_ITEM, GP, then the four note headings and the notes. Any reordering breaks
    ''' reading of saved files.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)
        ' A failed open or write shows a message, and the file is closed.
        On Error GoTo L9
        Dim FILE_NO As Short
        FILE_NO = VB.FreeFile
        FileOpen(FILE_NO, FILE, OpenMode.Output)
        ' Written with PrintLine so it is read back as a plain line; File_Router is given this
        ' string.
        PrintLine(FILE_NO, VER_NO)
        PrintLine(FILE_NO, FNCT_GLOBAL.PRGM_VER)
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_P.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_Q.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_VEL.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_Z.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_TF.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_ZB.Text))
        WriteLine(FILE_NO, FNCT_CVAL.CVal(DAT_ZF.Text))
        PrintLine(FILE_NO, UNIT_LST_DUS.Text)
        PrintLine(FILE_NO, UNIT_LST_PUS.Text)
        PrintLine(FILE_NO, UNIT_LST_QUS.Text)
        PrintLine(FILE_NO, UNIT_LST_VELUS.Text)
        PrintLine(FILE_NO, UNIT_LST_ZUS.Text)
        PrintLine(FILE_NO, UNIT_LST_TUS.Text)
        PrintLine(FILE_NO, DAT_LST_METER.Text)
        PrintLine(FILE_NO, DAT_LST_D.Text)
        ' The method's item data is saved, not its text, so the row is found again by
        ' Set_List_Itemdata.
        PrintLine(FILE_NO, (FNCT_LIST.Get_List_Itemdata(LST_METHOD)))
        PrintLine(FILE_NO, CShort(CK_ACT.CheckState))
        PrintLine(FILE_NO, CALC_ITEM)
        ' Base properties go between CALC_ITEM and the notes; Read_GP_GC60 must consume exactly
        ' what Write_GP writes.
        FNCT_GP.Write_GP(FILE_NO, GP)
        PrintLine(FILE_NO, LOCAL_TITLE)
        PrintLine(FILE_NO, LOCAL_PROJECT)
        PrintLine(FILE_NO, LOCAL_PREPARED)
        PrintLine(FILE_NO, LOCAL_REVIEWED)
        PrintLine(FILE_NO, LOCAL_NOTES)
        FileClose(FILE_NO)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub
L9:
        VB.MsgBox("Unable To Save Calculation File - " & FILE, VB.MsgBoxStyle.Critical, "LantaNia Error...")
        Resume L8
L8:
        On Error Resume Next
        FileClose(FILE_NO)
    End Sub
    ''' <summary>
    ''' Marks the results stale after any input change: CALC_DONE goes to 0 and the button shows
    ''' "***". CHANGED is set even during loading.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = 1

        If FORM_LOADING <> 0 Then Exit Sub
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
    ''' <summary>
    ''' PrintPage handler that lays out one page by advancing PRINT_Y: inputs, base properties,
    ''' result notes, references and user notes. It always sets HasMorePages to False, so long notes
    ''' do not flow onto a second page.
    ''' </summary>
    Public Overloads Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim RTRN As Short, ITEM_INDEX As Short, N_STRING As String = ""
        FNCT_GLOBAL.APP_CANCEL = 0
        RTRN = 0
        Dim PRINT_BASE As Short = 1
        Dim PRINT_OK As FNCT_PROP.BASE_PROP_OK
        FNCT_PRINT.SKIP_DATE = 0
        ' The print helpers read the page through this shared field, so it must be set before any
        ' drawing call.
        FNCT_PRINT.PRINT_EVENT = e

        On Error GoTo L1
        FNCT_PRINT.Calc_Line_Height(FNCT_PRINT.PRINT_EVENT)
        Call FNCT_PRINT.Do_Print_Title("Ultrasonic Meter Values Calculation", LOCAL_TITLE, PRINT_BASE)
        Call FNCT_PRINT.Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_BASE)
        Call FNCT_PRINT.Do_Print_Filename(FILENAME, PRINT_BASE)
        Call FNCT_PRINT.Do_Print_Calc_Title(0, PRINT_BASE, "")
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + (FNCT_PRINT.PRINT_LSPACE)
        Call FNCT_PRINT.Do_One_Line("Calculation Method", Me.LST_METHOD.Text, PRINT_BASE, 0)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + (FNCT_PRINT.PRINT_LSPACE)
        Call FNCT_PRINT.Do_Print_Notes("Meter Data...", 0, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_One_Line("  Meter Size/Type Code", Me.DAT_LST_METER.Text, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_One_Line("  Meter Inside Diameter", Me.DAT_LST_D.Text & " " & Me.UNIT_LST_DUS.Text, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_One_Line("  Meter Pressure", Me.DAT_P.Text & " " & Me.UNIT_LST_PUS.Text, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_One_Line("  Volumetric Flow Rate", Me.DAT_Q.Text & " " & Me.UNIT_LST_QUS.Text, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_One_Line("  Velocity", Me.DAT_VEL.Text & " " & Me.UNIT_LST_VELUS.Text, PRINT_BASE, 0)
        ' The Z label text is printed as shown, so it reads "Atm Pressure" or "Elevation" to match
        ' the atmospheric method.
        Call FNCT_PRINT.Do_Print_Patm(Me.GP.PATM_METHOD, "  " & Me.LBL_Z.Text, Me.DAT_Z.Text, Me.UNIT_LST_ZUS.Text, PRINT_BASE)
        Call FNCT_PRINT.Do_One_Line("  Gas Flowing Temperature", Me.DAT_TF.Text & " " & Me.UNIT_LST_TUS.Text, PRINT_BASE, 0)
        ' The compressibility inputs are printed only while visible, that is, under method 11.
        If Me.LBL_ZB.Visible = True Then
            FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + (FNCT_PRINT.PRINT_LSPACE)
            Call FNCT_PRINT.Do_One_Line("  Compressibility Factor (Base)", Me.DAT_ZB.Text, PRINT_BASE, 0)
            Call FNCT_PRINT.Do_One_Line("  Compressibility Factor (Flowing)", Me.DAT_ZF.Text, PRINT_BASE, 0)
        End If
        ' Flags choosing which base properties Print_Base_Props prints; 0 leaves a property out.
        With PRINT_OK
            .PB = 1
            .TB = 1
            .V = 0
            .SG = 1
            .CPCV = 0
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 1
            .Z_METHOD = 1
        End With
        ' PATM and ZF are the values kept from the last Calculate.
        Call FNCT_PRINT.Print_Base_Props(Me.GP, PRINT_OK, Me.PATM, Me.ZF, PRINT_BASE, 1)
        Call FNCT_PRINT.Do_Print_Notes_Title(PRINT_BASE)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + (FNCT_PRINT.PRINT_LSPACE)
        ' The result notes appear only after a completed run; any edit since then prints
        ' "Calculation Not Completed" instead.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case CALC_IDX_P
                    Call FNCT_PRINT.Do_Print_Notes("The Meter Pressure value was calculated.", 0, PRINT_BASE, 0)
                Case CALC_IDX_Q
                    Call FNCT_PRINT.Do_Print_Notes("The Volumetric Flow Rate value was calculated.", 0, PRINT_BASE, 0)
                Case CALC_IDX_VEL
                    Call FNCT_PRINT.Do_Print_Notes("The Velocity value was calculated.", 0, PRINT_BASE, 0)
            End Select
            If IGNORED <> 0 Then
                FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + (FNCT_PRINT.PRINT_LSPACE)
                Call FNCT_PRINT.Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, PRINT_BASE, 0)
            End If
            FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + (FNCT_PRINT.PRINT_LSPACE)
            Call FNCT_PRINT.Do_Print_Notes("Comments:", 0, PRINT_BASE, 0)
            Call FNCT_PRINT.Do_Print_Notes("These calculations are only valid for establishing the capacity of ultrasonic type velocity meters.", 0.1!, PRINT_BASE, 0)

        Else
            Call FNCT_PRINT.Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_BASE, 0)
        End If
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + (FNCT_PRINT.PRINT_LSPACE)
        Call FNCT_PRINT.Do_Print_Notes("References:", 0, PRINT_BASE, 0)

        ' A fixed reference citation is printed for method 0; any other value leaves N_STRING
        ' empty.
        ITEM_INDEX = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        Select Case ITEM_INDEX
            Case 0
                N_STRING = "American Gas Association, GEOP Series, Measurement, Book M-1, 1993." & "; " & "DMD Dresser," & " " & "The Application of Temperature and/or Pressure Correction Factors in Gas Measurement," & " " & "RM 135, 1999."
        End Select
        Call FNCT_PRINT.Do_Print_Notes("Calculation Method - " & N_STRING, 0.1!, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(Me.GP.PATM_METHOD), 0.1!, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_Print_Notes("Compressibility Factor Method - " & FNCT_REF.Get_Z_Eq_Ref(Me.GP.Z_METHOD), 0.1!, PRINT_BASE, 0)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + (FNCT_PRINT.PRINT_LSPACE)
        Call FNCT_PRINT.Do_Print_Notes("Calculation Notes:", 0, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_Print_Notes(LOCAL_NOTES, 0.1!, PRINT_BASE, 0)
        Call FNCT_PRINT.Do_Print_Prgm(-(PRINT_BASE))

        ' Lets pending events run so a cancel raised during printing (APP_CANCEL −1) is seen and
        ' reported as −2.
        Application.DoEvents()
        If FNCT_GLOBAL.APP_CANCEL = -1 Then
            RTRN = -2
        Else
        End If
' Shared exit: ends the page, closes SetPrint, clears the wait cursor and reports RTRN through
' Do_Print_Msg.
L0:
        FNCT_PRINT.PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Call FNCT_APP.Set_App_Wait(0)
        Call FNCT_PRINT.Do_Print_Msg(RTRN)
        Exit Sub
' Retry resumes the statement that failed; Cancel reports −3 and goes to L0.
L1:
        If VB.MsgBox("Print Error - Check Printer and Connections & Try Again.", VB.MsgBoxStyle.RetryCancel + VB.MsgBoxStyle.Critical + VB.MsgBoxStyle.Question, "LantaNia Error...") = VB.MsgBoxResult.Cancel Then
            FNCT_GLOBAL.APP_CANCEL = -1
            RTRN = -3
            Resume L0
        End If
        Resume
    End Sub
    ''' <summary>
    ''' Reads the oldest layout. Two count-prefixed blocks are skipped before the values, unit names
    ''' pass through Convert_Legacy_Units, and there is no "Actual" line, so the box is forced
    ''' unchecked. Errors are ignored, so a short file leaves the remaining fields as they were.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        On Error Resume Next
        Dim FILE_NO As Short
        Dim LINE_INPUT As String = ""
        Dim GET_IN As Single, SDP_LOWER As Short, SDP_UPPER As Short
        Dim ITEM_INDEX As Short, U_STRING As String = ""
        CALC_OK = 0
        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)
        Input(FILE_NO, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        ' Skip counts: SDP_UPPER + 1 items, then items 100 to SDP_LOWER; for example, SDP_LOWER
        ' 102 skips 3 more, while any value below 100 skips none.
        Input(FILE_NO, SDP_LOWER)
        Input(FILE_NO, SDP_UPPER)
        For ITEM_INDEX = 0 To SDP_UPPER
            Input(FILE_NO, LINE_INPUT)
        Next ITEM_INDEX
        For ITEM_INDEX = 100 To SDP_LOWER
            Input(FILE_NO, LINE_INPUT)
        Next ITEM_INDEX
        Input(FILE_NO, GET_IN)
        DAT_P.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_Q.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        Me.DAT_VEL.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_Z.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_TF.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_ZB.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_ZF.Text = Format(GET_IN, "0.##########")
        ' The number fields are read with Input, and the unit names with LineInput.
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_DUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_PUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_QUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, LINE_INPUT)
        ' The Z unit is held in U_STRING and applied only after Set_Patm, which rebuilds
        ' UNIT_LST_ZUS and would otherwise replace the choice.
        LINE_INPUT = LineInput(FILE_NO)
        U_STRING = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_TUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        FNCT_LIST.Set_List(DAT_LST_METER, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        DAT_LST_D.Text = LINE_INPUT
        Input(FILE_NO, ITEM_INDEX)
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, (ITEM_INDEX))
        ' Reading CALC_ITEM and then clicking the matching label redoes the underline and box
        ' marking; only the P, Q and VEL labels are handled here.
        Input(FILE_NO, CALC_ITEM)
        Select Case CALC_ITEM
            Case CALC_IDX_P
                Call CALC_LBL_P_Click(CALC_LBL_P, New System.EventArgs())
            Case CALC_IDX_Q
                Call CALC_LBL_Q_Click(CALC_LBL_Q, New System.EventArgs())
            Case CALC_IDX_VEL
                Call CALC_LBL_VEL_Click(CALC_LBL_VEL, New System.EventArgs())
        End Select
        ' Setting GP from the file comes before Set_Patm and Set_ZF, which lay out the Z and ZB/ZF
        ' controls from it.
        FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)
        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
        FileClose(FILE_NO)
        On Error GoTo 0
        FNCT_LIST.Set_List(UNIT_LST_ZUS, U_STRING)
        ' Runs after the error trap is switched off.
        CK_ACT.CheckState = System.Windows.Forms.CheckState.Unchecked
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' Empties the inputs and notes and drops the file name. The ZB and ZF boxes reset to 1 so
    ''' user-entered factors start at unity.
    ''' </summary>
    Public Sub Clear_All()
        CALC_OK = 0
        DAT_P.Text = "" : DAT_Q.Text = "" : DAT_VEL.Text = "" : DAT_Z.Text = "" : DAT_TF.Text = "" : DAT_ZB.Text = "1" : DAT_ZF.Text = "1" : DAT_LST_D.Text = ""
        LOCAL_TITLE = "" : LOCAL_PROJECT = "" : LOCAL_PREPARED = "" : LOCAL_REVIEWED = "" : LOCAL_NOTES = ""
        Call Clear_Form()
        FILENAME = ""
        Me.Text = FORM_TITLE & "..."
    End Sub
    ''' <summary>
    ''' Switches the Z field between elevation and direct atmospheric pressure (method 11), or
    ''' disables it (method 0). The unit list is rebuilt to match, and the unit shown before the
    ''' change is kept where still valid.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim O_UNIT As String = UNIT_LST_ZUS.Text
        Dim CK_CHANGE As Short = 0
        ' A label starting with "A" means the field was already in atmospheric-pressure mode, so
        ' its old unit is kept. Otherwise a default is derived from the pressure unit by
        ' Set_Pus_Abs.
        If VB.Left(LBL_Z.Text, 1) = "A" Then CK_CHANGE = 1
        Select Case PA_METHOD
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            ' In this mode only absolute pressure units are listed, matching Calculate, which
            ' scales Z with the PUS factor when CK_PATM is 11.
            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If CK_CHANGE Then
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, O_UNIT)
                Else
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            ' Elevation mode restores the ZUS list and tries to keep the previous unit.
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                FNCT_LIST.Set_List(UNIT_LST_ZUS, O_UNIT)
        End Select
    End Sub
    ''' <summary>
    ''' Enter-key and list handlers come here: recalculate if Calculate has been pressed since the
    ''' last open or clear, otherwise just mark stale. Nothing happens while loading.
    ''' </summary>
    Public Sub CK_Calc()
        If FORM_LOADING = 0 Then
            If CALC_OK Then
                Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
            Else
                Call Clear_Form()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the ZB/ZF boxes only for method 11 and sets any empty, zero or negative factor to 1,
    ''' so Calculate's positive check passes by default.
    ''' </summary>
    Public Sub Set_ZF(ByRef Z_METHOD As Short)
        Select Case Z_METHOD
            Case 11
                LBL_ZB.Visible = True
                DAT_ZB.Visible = True
                If FNCT_CVAL.CVal(DAT_ZB.Text) <= 0 Then
                    DAT_ZB.Text = "1"
                End If
                LBL_ZF.Visible = True
                DAT_ZF.Visible = True
                If FNCT_CVAL.CVal(DAT_ZF.Text) <= 0 Then
                    DAT_ZF.Text = "1"
                End If
            Case Else
                LBL_ZB.Visible = False
                DAT_ZB.Visible = False
                LBL_ZF.Visible = False
                DAT_ZF.Visible = False
        End Select
    End Sub
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Reads the middle layout: one skipped block, legacy unit names converted, and the "Actual"
    ''' state stored as a number, which is assigned to CheckState.
    ''' </summary>
    Public Sub Get_GC51(ByRef FILENAME As String)
        On Error Resume Next
        Dim FILE_NO As Short
        Dim LINE_INPUT As String = ""
        Dim GET_IN As Single
        Dim SDP_UPPER As Short, ITEM_INDEX As Short, U_STRING As String = ""
        CALC_OK = 0
        FILE_NO = FreeFile()
        FileOpen(FILE_NO, FILENAME, OpenMode.Input)
        Input(FILE_NO, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        ' SDP_UPPER + 1 items follow the count and are skipped.
        Input(FILE_NO, SDP_UPPER)
        For ITEM_INDEX = 0 To SDP_UPPER
            Input(FILE_NO, LINE_INPUT)
        Next ITEM_INDEX
        Input(FILE_NO, GET_IN)
        DAT_P.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_Q.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_VEL.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_Z.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_TF.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_ZB.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_ZF.Text = Format(GET_IN, "0.##########")
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_DUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_PUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_QUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        U_STRING = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_TUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        FNCT_LIST.Set_List(DAT_LST_METER, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        DAT_LST_D.Text = LINE_INPUT
        Input(FILE_NO, ITEM_INDEX)
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, ITEM_INDEX)
        ' ITEM_INDEX is reused to carry the saved CheckState integer.
        Input(FILE_NO, ITEM_INDEX)
        CK_ACT.CheckState = ITEM_INDEX
        Input(FILE_NO, CALC_ITEM)
        Select Case CALC_ITEM
            Case CALC_IDX_ID
                Call CALC_LBL_D_Click(CALC_LBL_D, New System.EventArgs())
            Case CALC_IDX_P
                Call CALC_LBL_P_Click(CALC_LBL_P, New System.EventArgs())
            Case CALC_IDX_Q
                Call CALC_LBL_Q_Click(CALC_LBL_Q, New System.EventArgs())
            Case CALC_IDX_VEL
                Call CALC_LBL_VEL_Click(CALC_LBL_VEL, New System.EventArgs())
        End Select
        FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)
        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
        FileClose(FILE_NO)
        On Error GoTo 0
        ' Applied last, after Set_Patm has rebuilt the Z unit list.
        FNCT_LIST.Set_List(UNIT_LST_ZUS, U_STRING)
        Call Clear_Form()
    End Sub
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' After a diameter unit change, offers to reload a listed meter's ID in the new unit. The
    ''' typed diameter is not converted otherwise, and its number stays as typed.
    ''' </summary>
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        Dim ITEM_INDEX As Short
        If FORM_LOADING = 0 Then
            ITEM_INDEX = FNCT_LIST.Get_List_Itemdata(DAT_LST_METER)
            If ITEM_INDEX > 0 Then
                If CALC_ITEM <> CALC_IDX_ID Then
                    If VB.MsgBox("Reset Inside Diameter To Listed Value.", VB.MsgBoxStyle.Question + VB.MsgBoxStyle.YesNo, "LantaNia Message...") = VB.MsgBoxResult.Yes Then
                        DAT_LST_D.Text = Format(FNCT_PROP.METER(ITEM_INDEX).ID * FNCT_CALCFACT.Calc_Fact("DUS", FNCT_PROP.METER(ITEM_INDEX).SIZEUS, 0) / FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), "")
                    End If
                End If
                Call CK_Calc()
                Exit Sub
            End If
        End If
        ' Also runs during loading; there Clear_Form sets CHANGED but leaves the button alone.
        Call Clear_Form()
    End Sub
    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub
    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Same as the diameter unit handler, for the meter's rated maximum velocity.
    ''' </summary>
    Private Sub UNIT_LST_VELUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged
        Dim ITEM_INDEX As Short
        If FORM_LOADING = 0 Then
            ITEM_INDEX = FNCT_LIST.Get_List_Itemdata(DAT_LST_METER)
            If ITEM_INDEX > 0 Then
                If CALC_ITEM <> CALC_IDX_VEL Then
                    If VB.MsgBox("Reset Velocity To Rated Value.", VB.MsgBoxStyle.Question + VB.MsgBoxStyle.YesNo, "LantaNia Message...") = VB.MsgBoxResult.Yes Then
                        DAT_VEL.Text = Format(FNCT_PROP.METER(ITEM_INDEX).VEL_MAX * FNCT_CALCFACT.Calc_Fact("VELUS", FNCT_PROP.METER(ITEM_INDEX).VEL_US, 0) / FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0), "")
                    End If
                End If
                Call CK_Calc()
                Exit Sub
            End If
        End If
        Call Clear_Form()
    End Sub
    Private Sub UNIT_LST_VELUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Reads the current layout, which matches Save_Data field for field with no skipped blocks and
    ''' no legacy unit conversion. verno tells Read_GP_GC60 whether the base-property block is in
    ''' the newer form.
    ''' </summary>
    Public Sub Get_GC60(ByRef FILENAME As String, ByVal verno As Short)
        On Error Resume Next
        Dim FILE_NO As Short
        Dim LINE_INPUT As String = ""
        Dim GET_IN As Single
        Dim ITEM_INDEX As Short, U_STRING As String = ""

        CALC_OK = 0
        FILE_NO = FreeFile()
        FileOpen(FILE_NO, FILENAME, OpenMode.Input)
        ' Skips the header and program-version lines that Save_Data writes first.
        Input(FILE_NO, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        Input(FILE_NO, GET_IN)
        DAT_P.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_Q.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_VEL.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_Z.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_TF.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_ZB.Text = Format(GET_IN, "0.##########")
        Input(FILE_NO, GET_IN)
        DAT_ZF.Text = Format(GET_IN, "0.##########")
        LINE_INPUT = LineInput(FILE_NO)
        FNCT_LIST.Set_List(UNIT_LST_DUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        FNCT_LIST.Set_List(UNIT_LST_PUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        FNCT_LIST.Set_List(UNIT_LST_QUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        ' Held back until after Set_Patm rebuilds the Z unit list.
        U_STRING = LINE_INPUT
        LINE_INPUT = LineInput(FILE_NO)
        FNCT_LIST.Set_List(UNIT_LST_TUS, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        FNCT_LIST.Set_List(DAT_LST_METER, LINE_INPUT)
        LINE_INPUT = LineInput(FILE_NO)
        DAT_LST_D.Text = LINE_INPUT
        Input(FILE_NO, ITEM_INDEX)
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, (ITEM_INDEX))
        Input(FILE_NO, ITEM_INDEX)
        CK_ACT.CheckState = ITEM_INDEX
        ' CALC_ITEM is assigned before the label click, and Calc_Click then sets it again from the
        ' label Tag.
        Input(FILE_NO, CALC_ITEM)

        Select Case CALC_ITEM
            Case CALC_IDX_ID
                Call CALC_LBL_D_Click(CALC_LBL_D, New System.EventArgs())
            Case CALC_IDX_P
                Call CALC_LBL_P_Click(CALC_LBL_P, New System.EventArgs())
            Case CALC_IDX_Q
                Call CALC_LBL_Q_Click(CALC_LBL_Q, New System.EventArgs())
            Case CALC_IDX_VEL
                Call CALC_LBL_VEL_Click(CALC_LBL_VEL, New System.EventArgs())
        End Select

        ' The "GC60_ULTRA" header arrives as 60 and the current VER_NO as 61, which selects the
        ' newer base-property reading.
        If verno > 60 Then
            FNCT_GP.Read_GP_GC60(FILE_NO, GP, 1)
        Else
            FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)
        End If

        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)
        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
        FileClose(FILE_NO)
        On Error GoTo 0
        ' Clear_Form at the end leaves results stale and CHANGED set, so a fresh load always needs
        ' a Calculate.
        Call FNCT_LIST.Set_List(UNIT_LST_ZUS, U_STRING)
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' Puts focus on the method list once the form is visible.
    ''' </summary>
    Private Sub CalcUltraSonic_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LST_METHOD.Focus()
    End Sub
    ''' <summary>
    ''' Picks the loader for a file from its header string. Returns 1 when a loader ran, 0 for
    ''' "CANCEL", and −1 for an unknown header, in which case nothing is read.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case "GC50_ULTRA"
                Call Get_GC50(filename)
            Case "GC51_ULTRA"
                Call Get_GC51(filename)
            Case "GC60_ULTRA"
                Call Get_GC60(filename, 60)
            Case VER_NO
                Call Get_GC60(filename, 61)
            ' Leaves with the 0 set on entry, so callers can tell a cancel from success.
            Case "CANCEL"
                Exit Function
            Case Else
                Return -1
        End Select
        File_Router = 1
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' Creates a new instance of this form and hands it to Open_Duplicate_Form with the current
    ''' one.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim frm_calc As New CalcUltraSonic
        FNCT_FORMS.Open_Duplicate_Form(Me, frm_calc)
    End Sub
End Class
