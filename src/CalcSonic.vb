Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' The form gathers pressure, temperature, elevation or atmospheric pressure and a method code, and
''' Calculate turns them into a sonic velocity or hands them to a CalcTable window. Every input
''' change goes through Clear_Form, which blanks the result and re-marks the Calculate button, so a
''' shown result always matches the current inputs. Save_Data writes the inputs, and File_Router
''' sends a file to the reader that matches its version line.
''' </summary>
Friend Class CalcSonic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Written as the first line of every file Save_Data produces; File_Router compares a file's
    ''' first line against it. Changing it needs the old string added to File_Router so older files
    ''' still open.
    ''' </summary>
    Const VER_NO As String = "GC62_SONIC"
    ''' <summary>
    ''' Identifies this screen to Place_Form, Save_Form and Ck_Shared_Form; Load also uses the same
    ''' number as the APPFORM index.
    ''' </summary>
    Const FORMNO As Short = 50
    Const FORM_TITLE As String = "Sonic Velocity"
    Const FILE_EXT As String = "sos"

    ''' <summary>
    ''' Empty until a file is opened or saved; Clear_All empties it again. Close asks about saving
    ''' only when it is set.
    ''' </summary>
    Private FILENAME As String
    ''' <summary>
    ''' Load sets it to -1 so the first Paint pulls shared input values once, then Paint sets it to
    ''' 0.
    ''' </summary>
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private ROE As Single
    ''' <summary>
    ''' Nonzero once Calculate or the table menu has run. While it is set, pressing Enter or
    ''' changing the method recalculates through CK_Calc; opening a file or Clear_All resets it.
    ''' </summary>
    Private CALC_OK As Short
    ''' <summary>
    ''' Absolute atmospheric pressure added to the entered pressure; 0 when the pressure unit is
    ''' absolute. Kept in the field so printing and the table can show it.
    ''' </summary>
    Private PATM As Single
    ''' <summary>
    ''' Compressibility passed to Calc_Sonic and printed. It is 1 after Load and for method code 0,
    ''' read from DAT_ZF when a mismatch is ignored, and otherwise keeps its last value.
    ''' </summary>
    Private ZF As Single
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' Set to 1 only after a successful normal calculation; printing reports an unfinished
    ''' calculation while it is 0.
    ''' </summary>
    Private CALC_DONE As Short
    ''' <summary>
    ''' When set, Deactivate skips sharing inputs and FormClosed skips writing the ini file.
    ''' </summary>
    Private CANCEL_OK As Short
    ''' <summary>
    ''' Set when the user accepts a method and compressibility mismatch; the printout then carries a
    ''' warning note.
    ''' </summary>
    Private IGNORED As Short
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' While set, Clear_Form returns early, so filling the lists during Load does not blank
    ''' anything.
    ''' </summary>
    Private FORM_LOADING As Short
    ''' <summary>
    ''' Clear_Form sets it to 1; the first Paint, an open and a save reset it to 0. Close reads it
    ''' to decide whether to offer a save.
    ''' </summary>
    Private CHANGED As Short
    ''' <summary>
    ''' Base conditions shared with FNCT_BASE, FNCT_GP and printing; written and read as a block in
    ''' calculation files.
    ''' </summary>
    Private GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Late-bound because Option Strict is Off; it may still be Nothing, so every close call on it
    ''' sits inside a Try.
    ''' </summary>
    Private form_calc_table

    '***********************************************************************
    Private Sub Calculate(ByRef calc_type As Short)
        '***********************************************************************
        Dim STR_Z As Single
        Dim PUS_CF As Single
        Dim LUS_CF As Single
        Dim PB As Single, TB As Single, SG As Single
        Dim MU As Single, CPCV As Single
        Dim TOOL_TIP As String
        Dim gpdatcode As String
        Dim PATMCODE As Short
        Dim ZEQCODE As Short
        Dim HV As Single
        Dim PUS, LUS As String
        Dim VELACT As Single
        Dim MTCODE As Short
        Dim TUS_CF As Single
        Dim P As Single

        ' Calculate validates inputs in a fixed order: base conditions, atmospheric pressure,
        ' method, temperature, pressure, gas properties. Each failure shows a message, focuses the
        ' offending control and returns with the result left blank by the caller's Clear_Form. A
        ' calc_type of 1 fills the table globals; any other value computes one velocity.
        TOOL_TIP = ""
        gpdatcode = ""
        IGNORED = 0

        PUS = UNIT_LST_PUS.Text
        PUS_CF = FNCT_CALCFACT.Calc_Fact("PUS", PUS, 0)
        ' Multiplied by the factor for the selected unit, so P is in the common pressure unit the
        ' FNCT functions take.
        P = FNCT_CVAL.CVal(DAT_P.Text) * PUS_CF
        STR_Z = FNCT_CVAL.CVal(DAT_Z.Text)
        LUS = UNIT_LST_ZUS.Text
        ' Despite the name, LUS_CF holds the elevation already converted (entered value times unit
        ' factor), not a factor.
        LUS_CF = STR_Z * FNCT_CALCFACT.Calc_Fact("LUS", LUS, 0)
        ' Fills PB, TB, SG, MU, CPCV, HV, gpdatcode, PATMCODE and ZEQCODE from GP; a negative
        ' return sends focus to the Base Conditions button.
        If (FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, gpdatcode, PATMCODE, ZEQCODE, 0) < 0) Then
            VB.MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If
        '***********************************************************************

        '***********************************************************************
        If (FNCT_CALCFACT.Pus_Is_Abs(PUS) <> 0) Then
            PATM = 0
        Else
            Select Case PATMCODE
                Case 11
                    ' With code 11 the DAT_Z box holds an atmospheric pressure, and Set_Patm loads
                    ' pressure units into UNIT_LST_ZUS. The value is converted with the pressure
                    ' factor of that unit, e.g. 14.7 with factor 1 gives PATM 14.7.
                    PATM = STR_Z * FNCT_CALCFACT.Calc_Fact("PUS", LUS, 0)
                Case Else
                    ' Other codes derive the pressure from the converted elevation; the same value
                    ' is passed for both elevation arguments.
                    PATM = FNCT_PATM.Calc_Patm(LUS_CF, LUS_CF, PATMCODE)
            End Select
        End If

        If (PATM < 0) Then
            VB.MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        ' Gauge to absolute: with factor 1, DAT_P 100 and PATM 14.7 give P = 114.7.
        P = P + PATM
        TUS_CF = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS.Text, "R", FNCT_CVAL.CVal(DAT_T.Text))
        ' Item data of the selected method; negative when nothing is selected.
        MTCODE = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        If (MTCODE < 0) Then
            VB.MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If

        If (TUS_CF <= 0) Then
            VB.MsgBox("Unacceptable Average Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_T.Focus()
            Exit Sub
        End If

        If (P < 0) Then
            VB.MsgBox("Unacceptable Average Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
        End If

        If (MTCODE = 1) Then
            ' Method code 1 cannot run without a gas properties file; gpdatcode "NONE" stops it
            ' here.
            If (UCase(gpdatcode) = "NONE") Then
                VB.MsgBox("No Gas Properties File Assigned. The Selected Method Requires Gas Properties.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                Exit Sub
            End If
        End If

        If (PATM < 0) Then
            VB.MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If


        '******************************************************************
        Select Case MTCODE
            Case 0 'aga 8-1985
                ' Method code 0 always uses a compressibility of 1.
                ZF = 1#
            Case 1 'aga8-1994
                ' For method code 1 with a ZEQCODE other than 1 the user may continue anyway. Yes
                ' sets IGNORED and takes ZF from DAT_ZF, which is range-checked only when ZEQCODE
                ' is 11, the case in which Set_ZF shows that box. No leaves the result blank.
                If (ZEQCODE <> 1) Then
                    'ignore
                    Dim answer = VB.MsgBox("The Selected Calculation Method Requires The Use Of The AGA-8-1992-Detailed Compressibility Factor Method - Ignore & Continue...", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "LantaNia Warning...")
                    If (answer = MsgBoxResult.Yes) Then
                        IGNORED = 1
                        ZF = FNCT_CVAL.CVal(DAT_ZF.Text)
                        If (ZF <= 0 And ZEQCODE = 11) Then
                            VB.MsgBox("Unacceptable Compressibility Factor Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                            DAT_ZF.Focus()
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If
        End Select
        '******************************************************************

        Select Case calc_type
            ' Table mode computes no velocity itself; it publishes the inputs in FNCT_TABLE shared
            ' fields for the CalcTable form to read. TOOL_TIP is still empty here.
            Case 1
                'show calc table
                FNCT_TABLE.calc_tbl_calc_method = MTCODE
                FNCT_TABLE.calc_tbl_cpcv = CPCV
                FNCT_TABLE.calc_tbl_sg = SG
                FNCT_TABLE.calc_tbl_zf = ZF
                FNCT_TABLE.calc_tbl_patm = PATM
                FNCT_TABLE.calc_tbl_gp = GP
                FNCT_TABLE.calc_tbl_sonic_detail = TOOL_TIP
                FNCT_TABLE.calc_tbl_calc_method_str = LST_METHOD.Text  '6.1.9
                FNCT_TABLE.calc_table_idx = CALC_TABLE_SOS
                ' Tells the table whether the pressure units are absolute.
                If (FNCT_CALCFACT.Pus_Is_Abs(UNIT_LST_PUS.Text) <> 0) Then
                    'units are abs
                    FNCT_TABLE.calc_tbl_units_are_abs = True
                Else
                    FNCT_TABLE.calc_tbl_units_are_abs = False
                End If
                ' A new table window each time; Clear_Form has already closed any earlier one.
                form_calc_table = New CalcTable
                form_calc_table.show()

            Case Else
                'do normal calc
                VELACT = FNCT_SOS.Calc_Sonic(MTCODE, CPCV, TUS_CF, SG, P, ZF, PATM, GP, TOOL_TIP, 1, 1)
                '**************************************************************************
                If (VELACT < 0) Then Exit Sub
                ' Divides by the factor of the chosen velocity unit to convert from the base unit,
                ' then formats with the precision from DEC(14).
                DAT_SONIC.Text = VB.Format(VELACT / FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0), FNCT_DEC.DEC(14).FORMAT_STR)
                DAT_OTHER.Text = TOOL_TIP
                '**************************************************************************
                CALC_DONE = 1
                ' The plain label, without asterisks, marks the result as matching the current
                ' inputs.
                CMD_CALC.Text = "Ca&lculate"

        End Select

    End Sub
    '--------------------------------------------------------------------------
    '*** EVENTS *************************************************************

    '--------------------------------------------------------------------------------
Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        Dim BCMODE As Short
        BCMODE = 0
        ' Shows the base conditions editor; a nonzero APP_CANCEL means the user backed out and
        ' nothing changes.
        FNCT_BASE.Set_Base_Props(BCMODE, GP)
        If (FNCT_GLOBAL.APP_CANCEL <> 0) Then Exit Sub
        BCMODE = 0
        FNCT_BASE.Get_Base_Props(BCMODE, GP)
        ' Reconfigures the elevation and compressibility inputs for the newly chosen methods, then
        ' blanks the now outdated result.
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)
        Clear_Form()
    End Sub


    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Clearing first means a result from earlier inputs never survives a calculation that
        ' exits early; CALC_OK then turns on recalculation when Enter is pressed.
        Clear_Form()
        CALC_OK = 1
        Calculate(0)
    End Sub


    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' Marks the close as cancelled so FormClosed skips the ini save and Deactivate skips
        ' sharing.
        CANCEL_OK = 1
        Me.Close()
    End Sub


    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub


    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' Asks only for a form tied to a file with changes. Cancel keeps the form open, and a save
        ' happens only for a Yes answer.
        If (FILENAME <> "" And CHANGED <> 0) Then
            Dim answer = VB.MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "LantaNia Message...")
            If (answer = MsgBoxResult.Cancel) Then Exit Sub
            If (answer = MsgBoxResult.Yes) Then
                Save_Data(FILENAME)
            End If
        End If
        ' Cleared so FormClosed saves the current inputs to the form's ini file.
        CANCEL_OK = 0
        Me.Close()
    End Sub


    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub


    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub


    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' Nothing changes when Get_File returns False. Otherwise automatic recalculation is
        ' switched off, results are blanked, and the title shows the file name in lower case.
        If (FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = False) Then Exit Sub
        CALC_OK = 0
        Clear_Form()
        CHANGED = 0
        Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
    End Sub


    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' The print setup dialog sets APP_CANCEL when the user backs out, in which case nothing
        ' prints.
        SetPrint.ShowDialog()
        If (FNCT_GLOBAL.APP_CANCEL <> 0) Then Exit Sub
        FNCT_PRINT.Print_Calc(Me)
    End Sub


    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        Dim X As String

        ' "CANCEL" means the user backed out of choosing a file; otherwise FILENAME, as it stands
        ' after File_IO, is written.
        X = FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1)
        If (X = "CANCEL") Then Exit Sub
        Save_Data(FILENAME)
        Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
    End Sub


    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_Z)
    End Sub


    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        ' Enter (key code 13) runs CK_Calc, which recalculates only after a first explicit
        ' calculation. The other input boxes and lists use the same pattern.
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub


    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_P)
    End Sub


    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub


    Private Sub DAT_T_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_T)
    End Sub


    Private Sub DAT_T_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub


    Private Sub CalcSonic_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Deactivate
        ' Skipped on Cancel and when the sharing preference PREF(2) is 0. Otherwise the inputs are
        ' copied to SHARED_GP_DATA, which Paint reads back when a form first shows.
        If CANCEL_OK Then Exit Sub
        If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        With FNCT_SHARED.SHARED_GP_DATA
            .EQ_Z = LST_METHOD.Text
            .PAVE = DAT_P.Text
            .PUS = UNIT_LST_PUS.Text
            .TAVE = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text
            .ELEV = DAT_Z.Text
            .LUS = UNIT_LST_ZUS.Text
        End With
    End Sub


    Private Sub CalcSonic_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0
        ' BASE_BLOCK is a global flag raised while this form is open and lowered in FormClosed.
        BASE_BLOCK = 1
        ZF = 1#
        ' Guards Clear_Form while the unit lists below fire SelectedIndexChanged.
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
        APPFORM(FORMNO).STYLE = 9
        ' The pressure list gets both the PUS and PUS_ABS unit sets, so absolute and gauge units
        ' share one list, which Pus_Is_Abs later tells apart.
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        FNCT_LIST.Make_List("SONIC", LST_METHOD, -1)

        ' Runs after the lists are filled; FRM_INI_PATH is used again in FormClosed to build the
        ' ini file path.
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        DAT_SONIC.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_OTHER.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)

        FIRST_PAINT = -1
        FORM_LOADING = 0
    End Sub


    Private Sub CalcSonic_Paint(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Runs only on the first paint. Shared values fill the inputs when sharing is on and
        ' Ck_Shared_Form accepts this form; a unit is set only when its value is non-empty.
        If (FIRST_PAINT <> 0) Then
            If (FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) <> 0) Then
                If (FNCT_SHARED.Ck_Shared_Form(FORMNO) <> SHARE_FORMNO.NONE) Then
                    With FNCT_SHARED.SHARED_GP_DATA
                        If (.EQ_Z <> "") Then FNCT_LIST.Set_List(LST_METHOD, .EQ_Z)
                        If (.PAVE <> "") Then
                            DAT_P.Text = .PAVE
                            FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                        End If
                        If (.TAVE <> "") Then
                            DAT_T.Text = .TAVE
                            FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                        End If
                        If (.ELEV <> "") Then
                            DAT_Z.Text = .ELEV
                            FNCT_LIST.Set_List(UNIT_LST_ZUS, .LUS)
                        End If
                    End With
                End If
            End If
            FIRST_PAINT = 0
            CHANGED = 0
        End If
    End Sub
    Private Sub CalcSonic_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim INI_FILE As String

        ' Only a normal close writes the inputs to the form's ini file; the window position is
        ' saved either way.
        If (CANCEL_OK = 0) Then
            INI_FILE = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(INI_FILE)
        End If

        FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0
        ' The table form may never have been created or may already be closed; any error is
        ' ignored.
        Try
            form_calc_table.close()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Dim CODE As Long

        ' Results are blanked before the inputs are re-enabled. Method code 0 disables the
        ' pressure and elevation inputs, and printing then leaves out the pressure line. These
        ' settings override Set_Patm's until it runs again.
        Clear_Form()
        CODE = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        Select Case CODE
            Case 0 'aga 10
                LBL_P.Enabled = False
                DAT_P.Enabled = False
                UNIT_LST_PUS.Enabled = False
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case Else ' everything else
                LBL_P.Enabled = True
                DAT_P.Enabled = True
                UNIT_LST_PUS.Enabled = True
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
        End Select
        ' Recalculates at once when a calculation has already run, otherwise only clears.
        CK_Calc()
    End Sub


    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub


    '--------------------------------------------------------------------------

    '*** SUPPORT ************************************************************

    '--------------------------------------------------------------------------------
Public Sub Save_Data(ByRef FILE As String)
        ' Any I/O error closes the file and is reported. The order of writes must match
        ' Get_GC60's reads: version, program version, four numbers, four unit names, method code,
        ' GP block, four header lines, notes.
        On Error GoTo SAVE_ERR
        Dim FILE_NUM As Short

        FILE_NUM = FreeFile()

        FileOpen(FILE_NUM, FILE, OpenMode.Output)

        PrintLine(FILE_NUM, VER_NO)
        PrintLine(FILE_NUM, PRGM_VER)

        ' WriteLine writes these in the delimited form that Input reads back as numbers.
        WriteLine(FILE_NUM, FNCT_CVAL.CVal(DAT_P.Text))
        WriteLine(FILE_NUM, FNCT_CVAL.CVal(DAT_T.Text))
        WriteLine(FILE_NUM, FNCT_CVAL.CVal(DAT_Z.Text))
        WriteLine(FILE_NUM, FNCT_CVAL.CVal(DAT_ZF.Text))

        PrintLine(FILE_NUM, UNIT_LST_PUS.Text)
        PrintLine(FILE_NUM, UNIT_LST_TUS.Text)
        PrintLine(FILE_NUM, UNIT_LST_ZUS.Text)
        PrintLine(FILE_NUM, UNIT_LST_VELUS.Text)

        ' The method is stored as its numeric item data, which Get_GC60 reads directly for
        ' versions above 60.
        PrintLine(FILE_NUM, FNCT_LIST.Get_List_Itemdata(LST_METHOD))

        FNCT_GP.Write_GP(FILE_NUM, GP)

        PrintLine(FILE_NUM, LOCAL_TITLE)
        PrintLine(FILE_NUM, LOCAL_PROJECT)
        PrintLine(FILE_NUM, LOCAL_PREPARED)
        PrintLine(FILE_NUM, LOCAL_REVIEWED)
        PrintLine(FILE_NUM, LOCAL_NOTES)

        FileClose(FILE_NUM)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FILE_NUM)
        VB.MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub
    '--------------------------------------------------------------------------------
Public Sub Clear_Form()
        ' CHANGED is set before the loading check, so even load-time changes mark the form as
        ' changed until the first Paint.
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        DAT_SONIC.Text = ""
        DAT_OTHER.Text = ""
        CALC_DONE = 0
        ' The asterisks show that the displayed result is blank or outdated until Calculate
        ' succeeds.
        CMD_CALC.Text = "*** Ca&lculate ***"

        ' Closes any open table because its values came from the previous inputs.
        Try
            form_calc_table.close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Draws one page through the FNCT_PRINT globals, moving PRINT_Y down by PRINT_LSPACE between
    ''' sections. HasMorePages is always set to False. On an error, Retry runs the failing statement
    ''' again, while Cancel sets PRINTCODE to -3 and jumps to the cleanup at GoodExit.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim BP As FNCT_PROP.BASE_PROP_OK
        Dim AG_REF As String
        Dim PRINTCODE As Short
        Dim METHODCODE As Short
        Dim LINE_OK As Short

        AG_REF = ""

        APP_CANCEL = 0
        PRINTCODE = 0
        LINE_OK = 1
        FNCT_PRINT.SKIP_DATE = 0

        ' The FNCT_PRINT helpers draw through this shared event, so it must be set before any of
        ' them run.
        FNCT_PRINT.PRINT_EVENT = e

        On Error GoTo PRINT_ERROR

        FNCT_PRINT.Calc_Line_Height(FNCT_PRINT.PRINT_EVENT)

        FNCT_PRINT.Do_Print_Title("Sonic Velocity Calculation", LOCAL_TITLE, LINE_OK)

        FNCT_PRINT.Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LINE_OK)
        FNCT_PRINT.Do_Print_Filename(FILENAME, LINE_OK)

        FNCT_PRINT.Do_Print_Calc_Title(0, LINE_OK, "")

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        FNCT_PRINT.Do_One_Line("Calculation Method", LST_METHOD.Text, LINE_OK, 0)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        FNCT_PRINT.Do_Print_Notes("Conditions...", 0, LINE_OK, 0)
        ' A disabled pressure box (method code 0) leaves the pressure line off the page.
        If (DAT_P.Enabled) Then
            FNCT_PRINT.Do_One_Line("  Average Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, LINE_OK, 0)
        End If
        FNCT_PRINT.Do_One_Line("  Average Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, LINE_OK, 0)
        FNCT_PRINT.Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, LINE_OK)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        FNCT_PRINT.Do_Print_Notes("Calculated Values...", 0, LINE_OK, 0)
        FNCT_PRINT.Do_One_Line("  Sonic Velocity", DAT_SONIC.Text & " " & UNIT_LST_VELUS.Text, LINE_OK, 0)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        FNCT_PRINT.Do_Print_Notes("  Other Values...", 0, LINE_OK, 0)
        FNCT_PRINT.Print_Data_List(FNCT_APP.MakeStr(DAT_OTHER.Text), LINE_OK)


        ' Flags picking which base properties Print_Base_Props lists; V is the only one switched
        ' off.
        With BP
            .PB = 1
            .TB = 1
            .V = 0
            .SG = 1
            .CPCV = 1
            .HV = 1
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 1
            .Z_METHOD = 1
        End With
        FNCT_PRINT.Print_Base_Props(GP, BP, PATM, ZF, LINE_OK, 1)

        FNCT_PRINT.Do_Print_Notes_Title(LINE_OK)

        ' An unfinished calculation takes precedence over the ignored-mismatch warning.
        If (CALC_DONE = 0) Then
            FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
            FNCT_PRINT.Do_Print_Notes("*** Calculation Not Completed ***", 0, LINE_OK, 0)
        Else
            If (IGNORED <> 0) Then
                FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
                FNCT_PRINT.Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, LINE_OK, 0)
            End If
        End If

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        FNCT_PRINT.Do_Print_Notes("References:", 0, LINE_OK, 0)

        METHODCODE = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        ' Chooses reference text by method code; any other code leaves AG_REF empty, so only the
        ' label prints.
        Select Case METHODCODE
            Case 0 'gpsa - aga 10 1985
                AG_REF = "Gas Processors Suppliers Association, Engineering Data Book, 1998."
            Case 1 'aga 10 1994
                AG_REF = "American Gas Association, Report No 10, Speed Of Sound, 2003."
            Case 2 'aga_r_8_part_1, 2012"
                AG_REF = "American Gas Association, Report No 8 Part 1, 3rd Ed, 2017."
            Case 3 'aga_r_8_part_2, 2012"
                AG_REF = "American Gas Association, Report No 8 Part 2, 1st Ed, 2017."
        End Select
        FNCT_PRINT.Do_Print_Notes("Calculation Method - " & AG_REF, 0.1, LINE_OK, 0)
        FNCT_PRINT.Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, LINE_OK, 0)
        FNCT_PRINT.Do_Print_Notes("Compressibility Factor Method - " & FNCT_REF.Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, LINE_OK, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_LSPACE + FNCT_PRINT.PRINT_Y
        FNCT_PRINT.Do_Print_Notes("Calculation Notes:", 0, LINE_OK, 0)
        FNCT_PRINT.Do_Print_Notes(LOCAL_NOTES, 0.1, LINE_OK, 0)
        FNCT_PRINT.Do_Print_Prgm(-LINE_OK)

        Application.DoEvents()
        ' A cancel raised while DoEvents runs is reported through PRINTCODE -2.
        If (APP_CANCEL = -1) Then
            PRINTCODE = -2
        End If

GoodExit:
        FNCT_PRINT.PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Set_App_Wait(0)
        FNCT_PRINT.Do_Print_Msg(PRINTCODE)
        Exit Sub

PRINT_ERROR:
        Dim answer = VB.MsgBox("Unknown Print Error.", MsgBoxStyle.Critical + MsgBoxStyle.RetryCancel + MsgBoxStyle.Question, "LantaNia Error...")
        If (answer = MsgBoxResult.Cancel) Then
            APP_CANCEL = -1
            PRINTCODE = -3
            Resume GoodExit
        Else
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Reads the oldest file layout. After the version and one skipped line come two counts that
    ''' control how many values are skipped. The loops skip begZ+1 items, then endZ-99 items; begZ 2
    ''' and endZ 101 skip 3 and then 2. Unit names pass through Convert_Legacy_Units and the method
    ''' text through Map_Sonic_Method. DAT_ZF is not in this layout and keeps its value.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim FILE_NO As Short
        Dim X As String
        Dim Y As Short
        Dim str_luS As String

        X = ""
        str_luS = ""
        On Error Resume Next
        CALC_OK = 0

        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)

        'version
        Input(FILE_NO, X)

        'data
        Dim p_ave As Single
        X = LineInput(FILE_NO)
        Dim begZ, endZ As Short
        Input(FILE_NO, endZ)
        Input(FILE_NO, begZ)
        For Y = 0 To begZ
            Input(FILE_NO, X)
        Next
        For Y = 100 To endZ
            Input(FILE_NO, X)
        Next Y
        Input(FILE_NO, p_ave)
        DAT_P.Text = VB.Format(p_ave, "0.##########")

        Dim tave As Single
        Input(FILE_NO, tave)
        DAT_T.Text = VB.Format(tave, "0.##########")

        Dim STR_Z As Single
        Input(FILE_NO, STR_Z)
        DAT_Z.Text = VB.Format(STR_Z, "0.##########")

        Input(FILE_NO, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X) '6.1.12
        FNCT_LIST.Set_List(UNIT_LST_PUS, X)

        Input(FILE_NO, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X) '6.1.12
        FNCT_LIST.Set_List(UNIT_LST_TUS, X)

        Input(FILE_NO, str_luS)
        str_luS = FNCT_UNITS.Convert_Legacy_Units(str_luS) '6.1.12

        Input(FILE_NO, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X) '6.1.12
        FNCT_LIST.Set_List(UNIT_LST_VELUS, X)

        Input(FILE_NO, X) 'legacy units
        Y = Map_Sonic_Method(X)
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, Y)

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

        ' Set after Set_Patm because Set_Patm rebuilds the UNIT_LST_ZUS items for the atmospheric
        ' method; a unit chosen earlier could be lost.
        FNCT_LIST.Set_List(UNIT_LST_ZUS, str_luS)
        Clear_Form()
    End Sub
    '--------------------------------------------------------------------------
Public Sub Clear_All()
        ' Resets every input and header field. DAT_ZF goes back to "1" so Set_ZF's positive check
        ' passes, and FILENAME is emptied so Close no longer offers to save.
        CALC_OK = 0
        DAT_P.Text = ""
        DAT_T.Text = ""
        DAT_Z.Text = ""
        DAT_ZF.Text = "1"
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Clear_Form()
        FILENAME = ""
        Me.Text = FORM_TITLE & "..."
    End Sub

    ''' <summary>
    ''' Switches the elevation box between off, atmospheric pressure (code 11) and elevation. SW
    ''' records whether the label already starts with "A", meaning the list already held pressure
    ''' units, so the old choice can be kept.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim luS As String
        Dim SW As Short

        luS = UNIT_LST_ZUS.Text
        SW = 0

        If (VB.Left(LBL_Z.Text, 1) = "A") Then SW = 1

        Select Case PA_METHOD
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case 11
                LBL_Z.Text = "Atm Press:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' The list is refilled with absolute pressure units. Coming from elevation mode,
                ' the old unit is a length unit, so the absolute version of the pressure unit is
                ' chosen instead.
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                'check for abs or gauge setting of pus
                If (SW <> 0) Then
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, luS)
                Else
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' The elevation units are reloaded and the earlier choice is restored when it is
                ' present.
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                FNCT_LIST.Set_List(UNIT_LST_ZUS, luS)
        End Select
    End Sub

    Public Sub CK_Calc()
        ' Recalculates only after the user has calculated once on this form; otherwise it just
        ' invalidates the result.
        If (CALC_OK <> 0) Then
            CMD_CALC_Click(CMD_CALC, New EventArgs)
        Else
            Clear_Form()
        End If
    End Sub
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_VELUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_VELUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Reads the current layout written by Save_Data, with verno from File_Router. Versions above
    ''' 60 store the method as a number, older ones as text mapped by Map_Sonic_Method. Versions
    ''' above 61 pass 1 to Read_GP_GC60. The elevation unit is set last, after Set_Patm has rebuilt
    ''' its list.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByRef verno As Short)
        Dim FILE_NO As Short
        Dim T As String
        Dim str_luS As String

        str_luS = ""
        T = ""
        On Error GoTo LOAD_ERR
        CALC_OK = 0


        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)

        'version
        Input(FILE_NO, T)

        'data
        Dim p_ave As Single
        ' The second line holds the program version, which is read and discarded.
        T = LineInput(FILE_NO)
        Input(FILE_NO, p_ave)
        DAT_P.Text = VB.Format(p_ave, "0.##########")

        Dim tave As Single
        Input(FILE_NO, tave)
        DAT_T.Text = VB.Format(tave, "0.##########")

        Dim STR_Z As Single
        Input(FILE_NO, STR_Z)
        DAT_Z.Text = VB.Format(STR_Z, "0.##########")

        Dim str_zf As Single
        Input(FILE_NO, str_zf)
        DAT_ZF.Text = VB.Format(str_zf, "0.##########")

        Input(FILE_NO, T)
        FNCT_LIST.Set_List(UNIT_LST_PUS, T)

        Input(FILE_NO, T)
        FNCT_LIST.Set_List(UNIT_LST_TUS, T)

        Input(FILE_NO, str_luS)
        Input(FILE_NO, T)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, T)

        Dim Z_METHOD As Short
        If verno > 60 Then
            'numerical method enum
            Input(FILE_NO, Z_METHOD)
        Else
            Input(FILE_NO, T) 'legacy units
            Z_METHOD = Map_Sonic_Method(T)
        End If
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, Z_METHOD)

        If (verno > 61) Then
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

        FNCT_LIST.Set_List(UNIT_LST_ZUS, str_luS)

        Clear_Form()
        Exit Sub
LOAD_ERR:
        FileClose(FILE_NO)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    Private Sub CalcSonic_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LST_METHOD.Focus()
    End Sub


    Private Sub DAT_ZF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_ZF.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)
        If (KeyAscii = 13) Then CK_Calc()
    End Sub

    Private Sub DAT_ZF_Enter(sender As Object, e As EventArgs) Handles DAT_ZF.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_ZF)
    End Sub

    ''' <summary>
    ''' Only code 11 shows the compressibility box; a blank or non-positive entry becomes "1" so the
    ''' check in Calculate passes by default.
    ''' </summary>
    Public Sub Set_ZF(ByRef Z_METHOD As Short)
        Select Case Z_METHOD
            Case 11 'zgross
                LBL_ZF.Visible = True
                DAT_ZF.Visible = True
                If (FNCT_CVAL.CVal(DAT_ZF.Text) <= 0) Then DAT_ZF.Text = "1"
            Case Else
                LBL_ZF.Visible = False
                DAT_ZF.Visible = False
        End Select
    End Sub
    Public Function Map_Sonic_Method(ByVal METHOD As String) As Short
        ' Only the first letter counts: "G" gives 0, while "A", any other letter or an empty
        ' string gives 1.
        Select Case VB.Left(METHOD, 1)
            Case "A"
                Return 1
            Case "G"
                'GPSA 
                Return 0
            Case Else
                Return 1
        End Select
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_CALC_TABLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CALC_TABLE.Click
        'calculate the table
        Clear_Form()
        ' Same path as Calculate, but with calc_type 1 the inputs go to a CalcTable window instead
        ' of the result boxes.
        CALC_OK = 1
        Calculate(1)
    End Sub

    Public Function File_Router(filename As String, ver_str As String) As Short
        ' Returns 1 once a known version has been read, 0 for "CANCEL", and -1 for an unknown
        ' version string.
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 62)
            Case "GC61_SONIC"
                Get_GC60(filename, 61)
            Case "GC60_SONIC"
                Get_GC60(filename, 60)
            Case "GC50_SONIC"
                Get_GC50(filename)
            Case "CANCEL"
                'do nothing
                Exit Function
            Case Else
                Return -1 'version not found
        End Select
        File_Router = 1
    End Function

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' The new instance's constructor makes it an MDI child; Open_Duplicate_Form receives both
        ' forms.
        Dim duplicate_calc As New CalcSonic
        FNCT_FORMS.Open_Duplicate_Form(Me, duplicate_calc)
    End Sub


End Class
