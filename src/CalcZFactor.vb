Option Strict Off
Option Explicit On
''' <summary>
''' Computes compressibility factors, supercompressibility and densities for natural gas, using the
''' method picked in LST_METHOD, the gas properties held in GP and the entered pressure, temperature
''' and elevation or atmospheric pressure. A button, the Enter key or a table request leads to
''' Calculate, which checks inputs, adds atmospheric pressure and calls Calc_ZF twice, once at the
''' entered conditions and once at base conditions. Clear_Form blanks the outputs after any input
''' change, so shown results always match the current inputs. Files are written by Save_Data, and
''' File_Router sends each known version tag to the matching reader. Closing writes an ini file for
''' the next session; deactivation copies inputs into SHARED_GP_DATA for sibling forms.
''' </summary>
Friend Class CalcZFactor
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current calculation file path; empty means the form is not tied to a file, which disables
    ''' the save prompt on close.
    ''' </summary>
    Private FILENAME As String
	''' <summary>
	''' Nonzero until the first Paint has pulled shared inputs into the form; set to -1 at the end
	''' of Load.
	''' </summary>
	Private FIRST_PAINT As Short
	''' <summary>
	''' Version tag written as the first line of every saved file; File_Router compares it to pick
	''' the reader.
	''' </summary>
	Private Const VER_NO As String = "GC61_ZFR"
	Private Const FORMNO As Short = 9
    Private Const FORM_TITLE As String = "Compressibility Factor"
    Private Const FILE_EXT As String = "zfr"
    Private LOCAL_NOTES, LOCAL_TITLE As String
	''' <summary>
	''' Density at specified conditions, kept between calls and also handed to the table form as
	''' calc_tbl_z_roe.
	''' </summary>
	Private ROE As Single
    ''' <summary>
    ''' Set once Calculate has been requested; while zero, pressing Enter in an input only clears
    ''' results instead of recalculating.
    ''' </summary>
    Private CALC_OK As Short
	Private PATM As Single
	''' <summary>
	''' Passed to Print_Base_Props; Load sets it to 1 and this form never changes it.
	''' </summary>
	Private ZF As Single
    Private LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED As String
    ''' <summary>
    ''' Nonzero only after a full successful calculation; the printout uses it to mark results as
    ''' incomplete.
    ''' </summary>
    Private CALC_DONE As Short
    ''' <summary>
    ''' Set by Cancel so closing skips both the ini save and the export of inputs to SHARED_GP_DATA.
    ''' </summary>
    Private CANCEL_OK As Short
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' While nonzero, Clear_Form only marks the form changed, so list population during Load does
    ''' not touch outputs or controls.
    ''' </summary>
    Private FORM_LOADING As Short

	''' <summary>
	''' Set by every Clear_Form call and reset on the first Paint, an open and a save, so
	''' CMD_CLOSE_Click sees only changes made after the most recent of those.
	''' </summary>
	Private CHANGED As Short
    Private form_calc_table As CalcTable
    Private GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' calc_type 0 shows results on the form; calc_type 1 runs the same input checks, then copies
    ''' the settings into the shared calc_tbl_ values and opens CalcTable instead of calculating
    ''' here. Every failed check shows a message, moves focus to the offending control and exits
    ''' without touching the outputs.
    ''' </summary>
    Private Sub Calculate(ByRef calc_type As Short)
        Dim RHO_BASE, PB, TB, SG, VISC, CPCV, HV As Single
        Dim PATM_METH, Z_METH As Short
        Dim PAVE, PFACT As Single
        Dim PUS As String
        Dim TAVE, DFACT As Single
        Dim METHOD As Short
        Dim ZUS As String
        Dim ELEV, ELEV_FT, ZBASE, ZCALC As Single
        Dim ERR_STR As String = ""
        Dim Z_FLAG As Short = 1
        Dim IGNORED As Short = 0
        Dim Z_OPT As Short = 1
        Dim PRP As String = ""

        PUS = UNIT_LST_PUS.Text
        ' PAVE is the entered value times the factor Calc_Fact gives for the chosen pressure unit.
        PFACT = Calc_Fact("PUS", PUS, 0)
        PAVE = CVal(DAT_PAVE.Text) * PFACT
        ZUS = UNIT_LST_ZUS.Text
        ELEV = CVal(DAT_Z.Text)
        ' The elevation is converted with the length factor for its unit before being used by
        ' Calc_Patm.
        ELEV_FT = ELEV * Calc_Fact("LUS", ZUS, 0)

        ' Base pressure, base temperature, specific gravity, the properties string and both method
        ' codes all come from GP; a negative return means the base conditions cannot be used.
        If Get_GP_Calc_Values(GP, PB, TB, SG, VISC, CPCV, HV, PRP, PATM_METH, Z_METH, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BCOND.Focus()
            Exit Sub
        End If

        ' With an absolute pressure unit no atmospheric pressure is added, so PATM stays zero.
        If Pus_Is_Abs(PUS) Then
            PATM = 0
        Else
            Select Case PATM_METH
                ' Method 11 means DAT_Z holds the atmospheric pressure itself (Set_Patm labels it
                ' so), so it is scaled by the pressure factor of its unit rather than derived from
                ' an elevation.
                Case 11
                    PATM = ELEV * Calc_Fact("PUS", ZUS, 0)
                Case Else
                    PATM = Calc_Patm(ELEV_FT, ELEV_FT, PATM_METH)
            End Select
        End If

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        ' Gauge entries become absolute here: with a factor of 1 and PATM 14.7, an entry of 100
        ' becomes 114.7.
        PAVE = PAVE + PATM
        ' Temperature is converted to "R" before the positive check below, so the check is made on
        ' that scale whatever unit was entered.
        TAVE = Calc_T((UNIT_LST_TUS.Text), "R", CVal(DAT_TAVE.Text))

        METHOD = Get_List_Itemdata(LST_METHOD)
        If METHOD < 0 Then
            MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If

        ' A properties string of "NONE" leaves only methods outside these ranges usable.
        If UCase(PRP) = "NONE" Then
            Select Case METHOD
                Case 1 To 7, 10, 12 To 21
                    MsgBox("Selected Calculation Method Requires Gas Properties.", MsgBoxStyle.Critical, "LantaNia Error...")
                    LST_METHOD.Focus()
                    Exit Sub
            End Select
        End If

        If TAVE <= 0 Then
            MsgBox("Unacceptable Average Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_TAVE.Focus()
            Exit Sub
        End If

        If PAVE <= 0 Then
            MsgBox("Unacceptable Average Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PAVE.Focus()
            Exit Sub
        End If

        Select Case METHOD
            Case 1
            ' Methods 2 to 7 also need GP values that pass Ck_GP_Values; that routine returns 0
            ' when they do not.
            Case 2 To 7
                If Ck_GP_Values(GP, 1, 1, 0) = 0 Then Exit Sub
        End Select

        Select Case calc_type
            Case 1
                ' The table form reads these shared values, so they must be set before it is
                ' created; ROE is whatever the last calculation left in it.
                calc_tbl_calc_method = METHOD
                calc_tbl_patm = PATM
                calc_tbl_pb = PB
                calc_tbl_tb = TB
                calc_tbl_sg = SG
                calc_tbl_prp = PRP
                calc_tbl_z_roe = ROE
                calc_tbl_calc_method_str = LST_METHOD.Text
                calc_tbl_gp = GP
                ' calc_table_idx and calc_tbl_units_are_abs are also read by CalcTable; the latter
                ' says whether the pressure unit is absolute.
                calc_table_idx = CALC_TABLE_ZF
                If Pus_Is_Abs(UNIT_LST_PUS.Text) Then
                    calc_tbl_units_are_abs = True
                Else
                    calc_tbl_units_are_abs = False
                End If
                form_calc_table = New CalcTable
                form_calc_table.Show()
                Exit Sub
        End Select

        ZCALC = Calc_ZF(METHOD, PAVE, PATM, PB, TB, SG, TAVE, PRP, ROE, IGNORED, Z_OPT, Z_FLAG)
        ' A negative flag from the first call is reset to 0 before the same variable is passed to
        ' the base-condition call.
        If Z_FLAG < 0 Then Z_FLAG = 0

        Select Case ZCALC
            ' A result of exactly 0 means Calc_ZF does not handle this method; negative results
            ' other than the out-of-range codes -116 to -100 mean a calculation error.
            Case 0
                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
            Case Is < -116, -99.5 To 0
                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Case Else
                ' Base compressibility uses base pressure and base temperature for both the
                ' pressure and temperature arguments, with RHO_BASE in the density slot.
                ZBASE = Calc_ZF(METHOD, PB, PATM, PB, TB, SG, TB, PRP, RHO_BASE, IGNORED, Z_OPT, Z_FLAG)
                If ZBASE < 0 Then
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                Else
                    Select Case METHOD
                        ' For methods 4 to 7 the displayed base factor is fixed at 1 whatever
                        ' Calc_ZF returned.
                        Case 4 To 7
                            ZBASE = 1
                    End Select

                    Select Case ZCALC
                        Case -100
                            ERR_STR = "Temperature Out-Of-Range..."
                        Case -101
                            ERR_STR = "Pressure Out-Of-Range..."
                        Case -102
                            ERR_STR = "Methane Percent Out-Of-Range..."
                        Case -103
                            ERR_STR = "Nitrogen Percent Out-Of-Range..."
                        Case -104
                            ERR_STR = "Carbon Dioxide + Ethane Percent Out-Of-Range..."
                        Case -105
                            ERR_STR = "Ethane Percent Out-Of-Range..."
                        Case -106
                            ERR_STR = "Hydrogen Percent Out-Of-Range..."
                        Case -107
                            ERR_STR = "Propane Percent Out-Of-Range..."
                        Case -108
                            ERR_STR = "Carbon Monoxide Percent Out-Of-Range..."
                        Case -109
                            ERR_STR = "Butane Percent Out-Of-Range."
                        Case -110
                            ERR_STR = "Helium Percent Out-Of-Range."
                        Case -111
                            ERR_STR = "Pentane Percent Out-Of-Range."
                        Case -112
                            ERR_STR = "Hexane Percent Out-Of-Range."
                        Case -113
                            ERR_STR = "Heptane Percent Out-Of-Range."
                        Case -114
                            ERR_STR = "Octane Percent Out-Of-Range."
                        Case -115
                            ERR_STR = "Argon Percent Out-Of-Range."
                        Case -116
                            ERR_STR = "Oxygen Percent Out-Of-Range."
                    End Select

                    If ZCALC < 0 Then
                        MsgBox("Calculation Error - " & ERR_STR, MsgBoxStyle.Critical, "LantaNia Error...")
                    Else
                        ' DFACT divides both densities below, turning them into the unit picked in
                        ' UNIT_LST_DUS.
                        DFACT = Calc_Fact("DENSITY", (UNIT_LST_DUS.Text), 0)

                        Select Case METHOD
                            ' For these methods the form does not compute densities itself; ROE
                            ' and RHO_BASE keep the values they hold after the Calc_ZF calls.
                            Case 1, 2, 3, 10, 14 To 21
                            Case Else
                                ROE = Calc_Density(PAVE, PAVE, SG, TAVE, ZCALC)
                                RHO_BASE = Calc_Density(PB, PB, SG, TB, ZBASE)
                        End Select

                        DAT_ZF.Text = Format(ZCALC, DEC(18).FORMAT_STR)
                        ' Supercompressibility is the square root of ZBASE over ZCALC; for example
                        ' 0.998 and 0.9 give a ratio of 1.1089 and a result of about 1.0530.
                        DAT_FPV.Text = Format((ZBASE / ZCALC) ^ 0.5, DEC(18).FORMAT_STR)
                        DAT_RHOBASE.Text = Format(RHO_BASE / DFACT, DEC(32).FORMAT_STR)
                        DAT_RHO.Text = Format(ROE / DFACT, DEC(32).FORMAT_STR)
                        DAT_ZB.Text = Format(ZBASE, DEC(18).FORMAT_STR)
                        CALC_DONE = 1
                        ' Dropping the asterisks from the button text shows that the outputs are
                        ' current; Clear_Form puts them back.
                        CMD_CALC.Text = "Ca&lculate"
                    End If
                End If
        End Select

    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BCOND.Click
        ' Opens the base-properties dialog on GP; APP_CANCEL stays zero only when the user accepts
        ' it.
        Set_Base_Props(0, GP)
        If APP_CANCEL = 0 Then
            Get_Base_Props(0, GP)
            ' The atmospheric-pressure method may have changed, so the elevation controls are
            ' rebuilt before the outputs are cleared.
            Set_Patm(GP.PATM_METHOD)
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Clearing first removes stale outputs and closes any open table before the new run.
        Clear_Form()
        CALC_OK = 1
        Calculate(0)
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' The prompt appears only for a named file with changes; Yes saves, No closes without
        ' saving the file, Cancel keeps the form open.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If
        ' Zero makes FormClosed write the ini file and lets Deactivate export inputs.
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
        ' Get_File picks the file and, judging by File_Router, loads it through the matching
        ' reader; the title shows the name only when it returns true.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = "Compressibility Factor - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()
        ' SetPrint sets APP_CANCEL when its dialog is cancelled; printing then goes through
        ' Print_Calc, which drives Print_Handler.
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)
    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user backs out; otherwise FILENAME holds the chosen
        ' path before Save_Data runs.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = "Compressibility Factor - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub DAT_PAVE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PAVE.Enter
        Form_Got_Focus(DAT_PAVE)
    End Sub

    Private Sub DAT_PAVE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PAVE.KeyPress
        ' Form_Key_Press_Clear returns the key code; 13 is Enter, which triggers CK_Calc.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TAVE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TAVE.Enter
        Form_Got_Focus(DAT_TAVE)
    End Sub

    Private Sub DAT_TAVE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TAVE.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
	
	Private Sub CalcZFactor_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' Inputs are shared only when the form is not being cancelled and PREF(2) turns sharing
        ' on.
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        ' Stores the raw texts, not converted values, so another form can restore exactly what was
        ' typed.
        With SHARED_GP_DATA
            .EQ_Z = LST_METHOD.Text
            .PAVE = DAT_PAVE.Text
            .PUS = UNIT_LST_PUS.Text
            .TAVE = DAT_TAVE.Text
            .TUS = UNIT_LST_TUS.Text
            .ELEV = DAT_Z.Text
            .LUS = UNIT_LST_ZUS.Text
        End With
    End Sub
	
	Private Sub CalcZFactor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim n As Short

        CALC_OK = 0
        ' BASE_BLOCK stays 1 while this form is open; FormClosed resets it.
        BASE_BLOCK = 1
        ZF = 1
        FORM_LOADING = 1

        CALC_DONE = 0
		' The asterisks show that no current result is displayed.
		CMD_CALC.Text = "*** Ca&lculate ***"
		Place_Form((Me), FORMNO, 0.5!, 0.5!, 1, 0)
        Call Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 9

		Make_List_Units(UNIT_LST_PUS, "PUS", -1)
		Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
		Make_List_Units(UNIT_LST_TUS, "TUS", -1)
		Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
		Make_List_Units(UNIT_LST_DUS, "DENSITY", -1)
		Make_List("ZF_LONG", LST_METHOD, 1)
        ' Removes the method whose item data is 11; the loop stops after the first removal because
        ' RemoveAt shifts later indices.
        For n = 0 To LST_METHOD.Items.Count - 1
            If Get_List_ItemData_Idx(LST_METHOD, n) = 11 Then
                LST_METHOD.Items.RemoveAt(n)
                Exit For
            End If
        Next n
        DEC(32).FORMAT_STR = Set_Dec(3)

		' FRM_INI_PATH is passed here and later used by FormClosed to build the ini file path.
		Form_Initialize(Me, VER_NO, FRM_INI_PATH)
		DAT_ZB.BackColor = Set_VB_Color(&H80FFFF)
		DAT_ZF.BackColor = Set_VB_Color(&H80FFFF)
		DAT_FPV.BackColor = Set_VB_Color(&H80FFFF)
		DAT_RHOBASE.BackColor = Set_VB_Color(&H80FFFF)
		DAT_RHO.BackColor = Set_VB_Color(&H80FFFF)
        FIRST_PAINT = -1

        ' From here on Clear_Form really clears outputs.
        FORM_LOADING = 0

    End Sub
	
	Private Sub CalcZFactor_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' Shared inputs are pulled in only on the first paint, after Load, so they override what
        ' Form_Initialize restored.
        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                If Ck_Shared_Form(FORMNO) Then
                    With SHARED_GP_DATA
                        If Not .EQ_Z = "" Then Set_List(LST_METHOD, .EQ_Z)
                        ' Each value and its unit are restored together, and only when the shared
                        ' text is not empty.
                        If Not .PAVE = "" Then
                            DAT_PAVE.Text = .PAVE
                            Set_List(UNIT_LST_PUS, .PUS)
                        End If
                        If Not .TAVE = "" Then
                            DAT_TAVE.Text = .TAVE
                            Set_List(UNIT_LST_TUS, .TUS)
                        End If
                        If Not .ELEV = "" Then
                            DAT_Z.Text = .ELEV
                            Set_List(UNIT_LST_ZUS, .LUS)
                        End If
                    End With
                End If
            End If
            FIRST_PAINT = 0
            CHANGED = 0
        End If

    End Sub

	Private Sub CalcZFactor_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dim FILE As String
		
		' The ini file uses the same layout as a saved calculation file, so it is written with
		' Save_Data.
		If CANCEL_OK = 0 Then
			FILE = FRM_INI_PATH & Me.Name & ".ini"
			Save_Data(FILE)
		End If
		
		Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0

        ' form_calc_table is Nothing when no table was opened; the resulting exception is caught
        ' and ignored.
        Try
            form_calc_table.Close()
        Catch ex As Exception

        End Try

    End Sub
	
	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
		Clear_Form()
    End Sub

	Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
	
	''' <summary>
	''' Field order here must match Get_GC60: tag, program version, three numbers, four unit texts,
	''' method item data, GP block, then title, project, prepared, reviewed and notes. Any I/O error
	''' stops the save with a message, and the file is closed.
	''' </summary>
	Public Sub Save_Data(ByRef FILE As String)
		Dim FILENO As Short
		
		On Error GoTo SAVE_ERROR
		
		FILENO = FreeFile
        FileOpen(FILENO, FILE, OpenMode.Output)
        PrintLine(FILENO, VER_NO)
        PrintLine(FILENO, PRGM_VER)

        ' WriteLine stores the numbers in Input-readable form; CVal gives the number read from
        ' each text box.
        WriteLine(FILENO, CVal(DAT_PAVE.Text))
        WriteLine(FILENO, CVal(DAT_TAVE.Text))
        WriteLine(FILENO, CVal(DAT_Z.Text))
        PrintLine(FILENO, UNIT_LST_PUS.Text)
        PrintLine(FILENO, UNIT_LST_TUS.Text)
        PrintLine(FILENO, UNIT_LST_ZUS.Text)
        PrintLine(FILENO, UNIT_LST_DUS.Text)
        PrintLine(FILENO, Get_List_Itemdata(LST_METHOD))


        Write_GP(FILENO, GP)
        PrintLine(FILENO, LOCAL_TITLE)
        PrintLine(FILENO, LOCAL_PROJECT)
        PrintLine(FILENO, LOCAL_PREPARED)
        PrintLine(FILENO, LOCAL_REVIEWED)
        PrintLine(FILENO, LOCAL_NOTES)
        FileClose((FILENO))
        CHANGED = 0

        On Error GoTo 0
        Exit Sub

SAVE_ERROR:
        FileClose(FILENO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

	''' <summary>
	''' Reads the oldest layout: a tag, seven ignored numbers, three values, pressure, temperature
	''' and elevation units, method text, density unit, title and notes. That layout has no project
	''' fields, so they are blanked afterwards.
	''' </summary>
	Public Sub Get_GC40(ByRef DATAFILE As String)
		Dim FILENO, n As Short
		Dim VER_STR As String
		Dim VALUE As Single
		Dim TEMP As Short
		Dim LINE_IN As String
		
		VER_STR = ""
		
        On Error Resume Next

        CALC_OK = 0
        FILENO = FreeFile
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        Input(FILENO, VER_STR)

        ' The loop ends when n reaches 7, so exactly seven values are skipped.
        n = 0
        Do
            Input(FILENO, TEMP)
            n = n + 1
        Loop Until n > 6

        Input(FILENO, VALUE)
        DAT_PAVE.Text = Format(VALUE, "0.##########")

        Input(FILENO, VALUE)
        DAT_TAVE.Text = Format(VALUE, "0.##########")

        Input(FILENO, VALUE)
        DAT_Z.Text = Format(VALUE, "0.##########")

        Input(FILENO, LINE_IN)
        ' Unit names in this layout pass through Convert_Legacy_Units before being selected.
        LINE_IN = Convert_Legacy_Units(LINE_IN)
        Set_List(UNIT_LST_PUS, LINE_IN)

        Input(FILENO, LINE_IN)
        LINE_IN = Convert_Legacy_Units(LINE_IN)
        Set_List(UNIT_LST_TUS, LINE_IN)

        Input(FILENO, LINE_IN)
        LINE_IN = Convert_Legacy_Units(LINE_IN)
        Set_List(UNIT_LST_ZUS, LINE_IN)

        Input(FILENO, LINE_IN)
        ' This layout stores the method by its list text, not its item data.
        Set_List(LST_METHOD, LINE_IN)
        Input(FILENO, LINE_IN)

        LINE_IN = Convert_Legacy_Units(LINE_IN)
        Set_List(UNIT_LST_DUS, LINE_IN)

        LOCAL_TITLE = LineInput((FILENO))
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)

        FileClose((FILENO))

        On Error GoTo 0

        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""

        ' Marks the form changed and blanks outputs, since loaded inputs have no results yet.
        Clear_Form()

	End Sub

    ''' <summary>
    ''' Every input change ends here: outputs are blanked, the calculate button is starred and any
    ''' open table is closed so it cannot show results for old inputs.
    ''' </summary>
    Public Sub Clear_Form()

        ' Set before the loading check, so even changes made while loading mark the form changed.
        CHANGED = 1

        If FORM_LOADING Then
            Exit Sub
        End If

        DAT_ZB.Text = ""
        DAT_ZF.Text = ""
        DAT_FPV.Text = ""
        DAT_RHOBASE.Text = ""
        DAT_RHO.Text = ""

        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        Try
            form_calc_table.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lays out a single page in a fixed order: title block, inputs, results, base properties,
    ''' comments, references and notes. PRINT_Y advances by PRINT_LSPACE to leave blank lines
    ''' between sections.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ERR_VAL As Short
        Dim BP_GB, BP_G2 As Short
        Dim BP_PS As FNCT_PROP.BASE_PROP_OK

        APP_CANCEL = 0
        ERR_VAL = 0
        BP_GB = 1

        SKIP_DATE = FALSE

        PRINT_EVENT = e

        ' Any print error goes to the handler, where Retry resumes at the failing statement and
        ' Cancel skips to D_EXIT with ERR_VAL -3.
        On Error GoTo handler

        Calc_Line_Height(PRINT_EVENT)
        Do_Print_Title("Compressibility Factor Calculation", LOCAL_TITLE, BP_GB)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, BP_GB)
        Do_Print_Filename(FILENAME, BP_GB)
        Do_Print_Calc_Title(0, BP_GB, "")

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_One_Line("Calculation Method", LST_METHOD.Text, BP_GB, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Conditions...", 0, BP_GB, 0)
        Do_One_Line("  Average Pressure", DAT_PAVE.Text & " " & UNIT_LST_PUS.Text, BP_GB, 0)
        Do_One_Line("  Average Temperature", DAT_TAVE.Text & " " & UNIT_LST_TUS.Text, BP_GB, 0)
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, BP_GB)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculated Values...", 0, BP_GB, 0)
        Do_One_Line("  Compressibility Factor At Base Conditions", DAT_ZB.Text, BP_GB, 0)
        Do_One_Line("  Compressibility Factor At Specified Conditions", DAT_ZF.Text, BP_GB, 0)
        Do_One_Line("  Supercompressibility Factor", DAT_FPV.Text, BP_GB, 0)
        Do_One_Line("  Density At Base Conditions", DAT_RHOBASE.Text & " " & UNIT_LST_DUS.Text, BP_GB, 0)
        ' The unit after the specified-conditions density is taken from UNITS_D, which mirrors the
        ' density unit list.
        Do_One_Line("  Density At Specified Conditions", DAT_RHO.Text & " " & UNITS_D.Text, BP_GB, 0)

        ' Flags passed to Print_Base_Props with GP; only PB, TB, PRP, PATM and PATM_METHOD are set
        ' to 1.
        With BP_PS
            .PB = 1
            .TB = 1
            .V = 0
            .SG = 0
            .CPCV = 0
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 0
            .Z_METHOD = 0
        End With

        Print_Base_Props(GP, BP_PS, PATM, ZF, BP_GB, 1)
        Do_Print_Notes_Title(BP_GB)

        If CALC_DONE = 0 Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("*** Calculation Not Completed ***", 0, BP_GB, 0)
        Else
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Comments:", 0, BP_GB, 0)
            Do_Print_Notes("These values are only valid within the constraints of the specified calculation method.", 0.1!, BP_GB, 0)

        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("References:", 0, BP_GB, 0)
        ' The method item data selects the reference text printed for the compressibility method.
        BP_G2 = Get_List_Itemdata(LST_METHOD)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1!, BP_GB, 0)
        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(BP_G2), 0.1!, BP_GB, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, BP_GB, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1!, BP_GB, 0)
        Do_Print_Prgm(-BP_GB)

        ' Lets the UI process a pending cancel; a cancel seen here reports ERR_VAL -2.
        Application.DoEvents()
        If APP_CANCEL = TRUE Then
            ERR_VAL = -2
        End If

D_EXIT:
        ' Always a single page.
        PRINT_EVENT.HasMorePages = False

        SetPrint.Close()

        On Error GoTo 0

        Set_App_Wait(0)
        Do_Print_Msg(ERR_VAL)

        Exit Sub

handler:
        If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = TRUE
            ERR_VAL = -3
            Resume D_EXIT
        End If
        Resume

    End Sub

	''' <summary>
	''' Reads the layout tagged GC50_ZFR: tag, program version, two counts that size blocks of
	''' skipped values, then the same fields as Get_GC60 with unit conversion. The first loop skips
	''' ARR_START plus one values; the second skips ARR_END minus 99, so ARR_START 5 and ARR_END 103
	''' skip 6 and 4 values, and an ARR_END below 100 skips none.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String)
		Dim FILENO, n, temp, TEMP_V, ARR_START, ARR_END As Short
		Dim VER_STR As String
		Dim VALUE As Single
		Dim LINE_IN, ds As String
		
		VER_STR = ""
		ds = ""
		
        On Error Resume Next

        CALC_OK = 0
        FILENO = FreeFile
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        Input(FILENO, VER_STR)
        VER_STR = LineInput((FILENO))

        Input(FILENO, ARR_END)
        Input(FILENO, ARR_START)


        For n = 0 To ARR_START
            Input(FILENO, TEMP_V)
        Next n

        For n = 100 To ARR_END
            Input(FILENO, TEMP_V)
        Next n

        Input(FILENO, VALUE)
        DAT_PAVE.Text = Format(VALUE, "0.##########")

        Input(FILENO, VALUE)
        DAT_TAVE.Text = Format(VALUE, "0.##########")

        Input(FILENO, VALUE)
        DAT_Z.Text = Format(VALUE, "0.##########")

        Input(FILENO, LINE_IN)
        LINE_IN = Convert_Legacy_Units(LINE_IN)
        Set_List(UNIT_LST_PUS, LINE_IN)

        Input(FILENO, LINE_IN)
        LINE_IN = Convert_Legacy_Units(LINE_IN)
        Set_List(UNIT_LST_TUS, LINE_IN)

        Input(FILENO, ds)
        ' The elevation unit is held in ds and applied only after Set_Patm, because Set_Patm
        ' rebuilds that unit list.
        ds = Convert_Legacy_Units(ds)

        Input(FILENO, LINE_IN)
        LINE_IN = Convert_Legacy_Units(LINE_IN)
        Set_List(UNIT_LST_DUS, LINE_IN)

        Input(FILENO, temp)
        ' From this layout on the method is stored as its list item data.
        Set_List_Itemdata(LST_METHOD, temp)

        Read_GP_GC60(FILENO, GP, 0)
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput((FILENO))
        LOCAL_PROJECT = LineInput((FILENO))
        LOCAL_PREPARED = LineInput((FILENO))
        LOCAL_REVIEWED = LineInput((FILENO))
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)

        FileClose(FILENO)

        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, ds)

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        ' Keeps the second density unit label in step with the chosen unit; printing uses it.
        UNITS_D.Text = UNIT_LST_DUS.Text
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Resets inputs and notes and detaches the form from its file; unit and method selections and
    ''' GP are left as they are.
    ''' </summary>
    Public Sub Clear_All()

        CALC_OK = 0

        DAT_PAVE.Text = ""
        DAT_TAVE.Text = ""
        DAT_Z.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Clear_Form()

        FILENAME = ""
        Me.Text = "Compressibility Factor..."


    End Sub

    ''' <summary>
    ''' Method 0 disables the elevation controls, method 11 turns them into an atmospheric pressure
    ''' input with absolute pressure units, and any other method makes them an elevation input.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim ELEV_UNITS As String
        Dim WAS_ZATM As Short

        ELEV_UNITS = UNIT_LST_ZUS.Text
        WAS_ZATM = 0

        ' A label starting with "A" means the controls were already in atmospheric pressure mode,
        ' so the old unit can be kept.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then
            WAS_ZATM = 1
        End If

        Select Case PA_METHOD

            Case 0
                LBL_Z.Enabled = FALSE
                DAT_Z.Enabled = FALSE
                UNIT_LST_ZUS.Enabled = FALSE


            Case 11
                LBL_Z.Text = "Atm Press:"
                LBL_Z.Enabled = TRUE
                DAT_Z.Enabled = TRUE
                UNIT_LST_ZUS.Enabled = TRUE
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If WAS_ZATM Then
                    Set_List(UNIT_LST_ZUS, ELEV_UNITS)
                Else
                    ' Coming from elevation mode, the pressure unit is taken from the absolute
                    ' form of the chosen pressure unit.
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If


            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = TRUE
                DAT_Z.Enabled = TRUE
                UNIT_LST_ZUS.Enabled = TRUE
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' Tries to keep the unit that was selected before the list was rebuilt.
                Set_List(UNIT_LST_ZUS, ELEV_UNITS)
        End Select

    End Sub

    ''' <summary>
    ''' Enter recalculates only after a calculation was requested since the last open or clear;
    ''' otherwise it just clears outputs.
    ''' </summary>
    Public Sub CK_Calc()

        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If

    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub


    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' Reads files written by Save_Data; verno 61 is the current tag and is passed to Read_GP_GC60
    ''' as flag 1, while 60 passes flag 0. VER_STR is reused: first for the two header lines, then
    ''' for the elevation unit.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim FILENO, temp As Short
        Dim VALUE As Single
        Dim VER_STR, LINE_IN As String

        VER_STR = ""
        LINE_IN = ""

        On Error Resume Next

        CALC_OK = 0

        FILENO = FreeFile
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        Input(FILENO, VER_STR)
        VER_STR = LineInput((FILENO))

        Input(FILENO, VALUE)
        DAT_PAVE.Text = Format(VALUE, "0.##########")

        Input(FILENO, VALUE)
        DAT_TAVE.Text = Format(VALUE, "0.##########")

        Input(FILENO, VALUE)
        DAT_Z.Text = Format(VALUE, "0.##########")

        Input(FILENO, LINE_IN)
        Set_List(UNIT_LST_PUS, LINE_IN)

        Input(FILENO, LINE_IN)
        Set_List(UNIT_LST_TUS, LINE_IN)


        Input(FILENO, VER_STR)

        Input(FILENO, LINE_IN)
        Set_List(UNIT_LST_DUS, LINE_IN)

        Input(FILENO, temp)
        Set_List_Itemdata(LST_METHOD, temp)

        If verno > 60 Then
            Read_GP_GC60(FILENO, GP, 1)
        Else
            Read_GP_GC60(FILENO, GP, 0)
        End If

        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput((FILENO))
        LOCAL_PROJECT = LineInput((FILENO))
        LOCAL_PREPARED = LineInput((FILENO))
        LOCAL_REVIEWED = LineInput((FILENO))
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)

        FileClose(FILENO)

        On Error GoTo 0

        ' Applied after Set_Patm has rebuilt the elevation unit list, otherwise the selection
        ' would be lost.
        Set_List(UNIT_LST_ZUS, VER_STR)

        Clear_Form()

    End Sub

    Private Sub CalcZFactor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LST_METHOD.Focus()
    End Sub

    Private Sub CMD_CON_MEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_CALC_TABLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CALC_TABLE.Click

        Call Clear_Form()
        CALC_OK = 1
        ' calc_type 1 sends the validated inputs to the table form instead of the result boxes.
        Call Calculate(1)

    End Sub

    ''' <summary>
    ''' Returns 1 when a reader ran, 0 when the tag is "CANCEL" and -1 for an unknown tag.
    ''' </summary>
    Public Function File_Router(ByVal file_name As String, ByVal ver_str As String) As Short
        Dim Ik As Short = 0

        Select Case ver_str
            Case "GC40_ZFR"
                Get_GC40(file_name)
                GoTo LANTANIA_EXIT

            Case "GC50_ZFR"
                Get_GC50(file_name)
                GoTo LANTANIA_EXIT

            Case "GC60_ZFR"
                Get_GC60(file_name, 60)
                GoTo LANTANIA_EXIT

            ' The current tag uses the same reader as GC60_ZFR, with the version number telling it
            ' how to read the GP block.
            Case VER_NO
                Get_GC60(file_name, 61)
                GoTo LANTANIA_EXIT

            Case "CANCEL"
                Return Ik

            Case Else
                Ik = -1
                Return Ik

        End Select

LANTANIA_EXIT:
        Ik = 1

        Return Ik

    End Function

    Private Sub MENU_OPEN_DUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        ' Opens a new instance of this form through Open_Duplicate_Form, with this form as the
        ' source.
        Open_Duplicate_Form((Me), New CalcZFactor)
    End Sub

End Class
