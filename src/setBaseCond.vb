Imports VB = Microsoft.VisualBasic
Imports LantaNia.FNCT_APP
Imports LantaNia.FNCT_LIST
''' <summary>
''' Dialog that edits base pressure and temperature, gas properties, and the atmospheric-pressure
''' and compressibility methods, and keeps them in a line-based text file. On load it fills the unit
''' and method lists. It then takes values either from the shared SET_BASE_BP structure or from a
''' file whose first line picks the reader: Get_GC60, Get_GC50 or Get_GC40. Save_Data writes fields
''' in the exact order Get_GC60 reads them, so the two must change together. Choosing a gas
''' properties file copies its values into the property fields and locks them. Apply checks the
''' compressibility choice, saves and closes, while Cancel sets APP_CANCEL to -1 so the caller can
''' tell the two apart.
''' </summary>
Friend Class SetBaseCond
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Path last chosen through Open or Save; it is shown lowercase in the title and blanked by
    ''' Clear_All.
    ''' </summary>
    Private FILENAME As String
    ''' <summary>
    ''' Folder for the file Apply writes, copied from INI_PATH during Load.
    ''' </summary>
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' Tag written as the first line of every saved file; Load and Get_File compare against it to
    ''' choose Get_GC60.
    ''' </summary>
    Private Const VER_NO As String = "GC60_BASE"

    ''' <summary>
    ''' Placement slot passed to Place_Form on load and by the close handler to Save_Form.
    ''' </summary>
    Private Const FORMNO As Short = 3

    ''' <summary>
    ''' Every KeyPress handler on this form routes to Form_Key_Press_Clear with False, so key
    ''' handling lives in one shared place.
    ''' </summary>
    Private Sub CK_APPLY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_APPLY.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub CK_REAL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_REAL.CheckStateChanged
    End Sub

    Private Sub CK_REAL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_REAL.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    ''' <summary>
    ''' Item data 1 to 7 in LST_ZF are methods that need a gas properties file. If "None" is shown,
    ''' in any letter case, the save is refused and focus returns to the file list. Any other item
    ''' data, including 0, passes straight through.
    ''' </summary>
    Private Sub CMD_APPLY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_APPLY.Click
        Dim FILE As String
        Dim ZF As Long

        ' Validation
        ZF = Get_List_Itemdata(LST_ZF)
        Select Case ZF
            Case 1 To 7
                If UCase(LST_FILE.Text) = "NONE" Then
                    MsgBox("The Selected Compressibility Factor Method Requires A Gas Properties File.", MsgBoxStyle.Critical, "LantaNia Error...")
                    LST_FILE.Focus()
                    Exit Sub
                End If
        End Select

        ' FRM_INI_PATH is used as a raw prefix, so it must end with a separator; with the form
        ' name SetBaseCond this gives SetBaseCond.ini inside that folder.
        FILE = FRM_INI_PATH & Me.Name & ".ini"
        If Not Save_Data(FILE) Then Exit Sub
        Me.Close()

    End Sub

    ''' <summary>
    ''' Load reset APP_CANCEL to 0, so after the form closes a caller sees -1 only when Cancel was
    ''' pressed; closing with the window button leaves 0.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        APP_CANCEL = -1
        Me.Close()

    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub

    ''' <summary>
    ''' Get_File returns 0 only when the file dialog is cancelled, leaving the title unchanged;
    ''' otherwise the values are already in the controls.
    ''' </summary>
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        If Get_File(1) = 0 Then Exit Sub
        Me.Text = "Base Conditions - " & LCase(FILENAME) & "..."
    End Sub

    ''' <summary>
    ''' The file is written only when Get_File did not cancel, using the path File_IO was given in
    ''' FILENAME.
    ''' </summary>
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        If Get_File(2) = 0 Then Exit Sub
        If Not Save_Data(FILENAME) Then Exit Sub
        Me.Text = "Base Conditions - " & LCase(FILENAME) & "..."
    End Sub

    ''' <summary>
    ''' Each Enter handler hands its own text box to Form_Got_Focus.
    ''' </summary>
    Private Sub DAT_HV_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HV.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_HV)
    End Sub

    Private Sub DAT_HV_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HV.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_P)
    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_SG_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SG.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_SG)
    End Sub

    Private Sub DAT_SG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SG.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_SHR_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SHR.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_SHR)
    End Sub

    Private Sub DAT_SHR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SHR.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_T_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_T)
    End Sub

    Private Sub DAT_T_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_VIS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VIS.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_VIS)
    End Sub

    Private Sub DAT_VIS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VIS.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    ''' <summary>
    ''' The lists must be filled before Set_BP or a file reader runs, because those select entries
    ''' by text or item data and would find nothing to match in an empty list.
    ''' </summary>
    Private Sub SetBaseCond_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim FORMNAME As String
        Dim VER_STR As String

        Call FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Call FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

        APP_CANCEL = 0

        Call FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_VUS, "VUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_HVUS, "HVUS", -1)
        Call FNCT_LIST.Make_List("GP", LST_FILE, -1)
        Call FNCT_LIST.Make_List("PATM_METHOD", LST_PATM, -1)
        ' Two fixed entries go ahead of the PATM_METHOD list, with item data 0 and 11, so saved
        ' values of 0 or 11 can be restored by Set_List_Itemdata.
        With LST_PATM
            .Items.Insert(0, New FNCT_LIST.LISTITEM("None", 0L))
            .Items.Insert(1, New FNCT_LIST.LISTITEM("None - Entered Value", 11L))
        End With
        Call FNCT_LIST.Make_List("ZF_NONE", LST_ZF, 1)

        FORMNAME = Me.Name
        FRM_INI_PATH = INI_PATH
        ' When SET_BASE_BP_OK is set, the shared SET_BASE_BP values are shown and no file is read.
        If SET_BASE_BP_OK Then
            Call Set_BP()
        Else
            VER_STR = FNCT_FILE.Get_INI(FORMNAME)
            ' The version tag decides the layout to read. GC40 files are accepted here, though
            ' Get_File opens only GC60 and GC50. An unknown tag leaves the controls as the list
            ' builders set them.
            Select Case VER_STR
                Case VER_NO
                    Call Get_GC60(FORMNAME)
                Case "GC50_BASE" ' REV 5
                    Call Get_GC50(FORMNAME)
                Case "GC40_BASE" ' REV 4
                    Call Get_GC40(FORMNAME)
                Case Else
                    MsgBox("Unsupported Or Missing Initialization File - Check Path Settings.", MsgBoxStyle.Critical, "LantaNia Error...")

            End Select
        End If
        ' With no gas properties file the viscosity unit list starts disabled; choosing "None" in
        ' the file list enables it again.
        Select Case UCase(LST_FILE.Text)
            Case "NONE", ""
                UNIT_LST_VUS.Enabled = False
        End Select
        ' The apply-to-all box shows PREF(9), which Save_Data updates, so the setting carries
        ' between openings of the dialog.
        CK_APPLY.CheckState = PREF(PREF_IDX_APPLY_BASE)

    End Sub

    Private Sub SetBaseCond_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    End Sub

    ''' <summary>
    ''' Stores form placement under slot 3, the same number as FORMNO.
    ''' </summary>
    Private Sub SetBaseCond_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
    End Sub

    ''' <summary>
    ''' Reads a gas properties file. When Get_GP returns nonzero, the file's viscosity, gravity,
    ''' real-gas flag, heat ratio, heating value and units replace the typed values. Those fields
    ''' are then locked so the file values stay in force. On "None", a blank entry or a read failure
    ''' the fields are unlocked for typing. The "None" match here is case-sensitive after trailing
    ''' spaces are trimmed.
    ''' </summary>
    Private Sub LST_FILE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_FILE.SelectedIndexChanged
        Dim SG As Single
        Dim PUS As String
        Dim VUS As String
        Dim PRP As String
        Dim VIS As Single
        Dim SHR As Single
        Dim HV As Single
        Dim FLAG_REAL As Short
        ' TF receives 24 values from Get_GP that this form does not display.
        Dim TF(23) As Single
        Dim GP_FILE As String

        PRP = ""
        PUS = ""
        VUS = ""
        FLAG_REAL = 0
        Select Case RTrim(LST_FILE.Text)
            Case "", "None"
                UNIT_LST_VUS.Enabled = True
                DAT_VIS.Enabled = True
                DAT_SG.Enabled = True
                CK_REAL.Enabled = True
                DAT_SHR.Enabled = True
                DAT_HV.Enabled = True
                UNIT_LST_HVUS.Enabled = True
            Case Else
                GP_FILE = LST_FILE.Text
                ' Heating-value units come back in PRP and viscosity units in VUS; both go through
                ' Convert_Legacy_Units before matching list entries.
                If FNCT_GP.Get_GP(0, GP_FILE, TF, HV, PRP, VIS, VUS, SG, FLAG_REAL, SHR, 1) <> 0 Then
                    ' "0.##########" keeps up to ten decimals and drops trailing zeros, so 60
                    ' shows as "60" and 1.5 as "1.5".
                    DAT_VIS.Text = Format(VIS, "0.##########")
                    Call FNCT_LIST.Set_List(UNIT_LST_VUS, FNCT_UNITS.Convert_Legacy_Units(VUS))
                    DAT_SG.Text = Format(SG, "0.##########")
                    CK_REAL.CheckState = FLAG_REAL
                    DAT_SHR.Text = Format(SHR, "0.##########")
                    DAT_HV.Text = Format(HV, "0.##########")
                    Call FNCT_LIST.Set_List(UNIT_LST_HVUS, FNCT_UNITS.Convert_Legacy_Units(PRP))

                    UNIT_LST_VUS.Enabled = False
                    DAT_VIS.Enabled = False
                    DAT_SG.Enabled = False
                    CK_REAL.Enabled = False
                    DAT_SHR.Enabled = False
                    DAT_HV.Enabled = False
                    UNIT_LST_HVUS.Enabled = False

                Else
                    MsgBox("Unable To Read Gas Properties File " & GP_FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
                    UNIT_LST_VUS.Enabled = True
                    DAT_VIS.Enabled = True
                    DAT_SG.Enabled = True
                    CK_REAL.Enabled = True
                    DAT_SHR.Enabled = True
                    DAT_HV.Enabled = True
                    UNIT_LST_HVUS.Enabled = True

                End If

        End Select

        ' DoEvents lets the new text and enabled states repaint before the handler returns.
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Writes VER_NO, then PRGM_VER, then six numbers: pressure, temperature, viscosity, gravity,
    ''' heat ratio and heating value. The four unit texts and the gas file name follow, then the
    ''' PATM and ZF item data and the real-gas check state. Get_GC60 reads exactly this order.
    ''' The result tells the caller whether the file was written.
    ''' </summary>
    Private Function Save_Data(ByRef FILE As String) As Boolean
        Dim FID As Short

        ' PREF(9) is updated first, so it holds even when the file cannot be written; a failed open
        ' or write closes the file and is reported.
        PREF(PREF_IDX_APPLY_BASE) = CK_APPLY.CheckState
        On Error GoTo SAVE_ERR
        FID = FreeFile()

        FileOpen(FID, FILE, OpenMode.Output)
        PrintLine(FID, VER_NO)
        PrintLine(FID, PRGM_VER)

        ' CVal turns the field text into a number, and WriteLine puts each one on its own line in
        ' a form Input reads back.
        WriteLine(FID, CVal(DAT_P.Text))
        WriteLine(FID, CVal(DAT_T.Text))
        WriteLine(FID, CVal(DAT_VIS.Text))
        WriteLine(FID, CVal(DAT_SG.Text))
        WriteLine(FID, CVal(DAT_SHR.Text))
        WriteLine(FID, CVal(DAT_HV.Text))

        ' PrintLine writes the text unquoted, and Input stops at a comma, so a unit or file name
        ' must contain no comma to read back whole.
        PrintLine(FID, UNIT_LST_PUS.Text)
        PrintLine(FID, UNIT_LST_TUS.Text)
        PrintLine(FID, UNIT_LST_VUS.Text)
        PrintLine(FID, UNIT_LST_HVUS.Text)
        PrintLine(FID, LST_FILE.Text)

        PrintLine(FID, Get_List_Itemdata(LST_PATM))
        PrintLine(FID, Get_List_Itemdata(LST_ZF))
        PrintLine(FID, CK_REAL.CheckState)

        FileClose(FID)
        On Error GoTo 0
        Save_Data = True
        Exit Function
SAVE_ERR:
        FileClose(FID)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Function

    ''' <summary>
    ''' Reads the oldest layout: a version line, five integers that are skipped, five numbers with
    ''' no heating value, the pressure, temperature and viscosity units, then the gas file name.
    ''' Missing settings get defaults: both methods become item data 0 and real gas is unchecked.
    ''' The heating value and its unit keep whatever they held.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)
        Dim n As Short
        Dim k As Short
        Dim DUMMY As Single
        Dim FID As Short
        Dim X As String

        X = ""

        On Error Resume Next
        FID = FreeFile()
        FileOpen(FID, DATAFILE, OpenMode.Input)
        Input(FID, X) ' VER_NO LINE
        For n = 0 To 4
            Input(FID, k)
        Next n
        Input(FID, DUMMY)
        DAT_P.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_T.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_VIS.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_SG.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_SHR.Text = Format(DUMMY, "0.##########")

        ' 5.00B changes
        ' Convert legacy PSI options to PSIG
        Input(FID, X)
        ' Unit names pass through Convert_Legacy_Units so older names map onto current list
        ' entries.
        X = FNCT_UNITS.Convert_Legacy_Units(X)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS, X)

        Input(FID, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X)
        Call FNCT_LIST.Set_List(UNIT_LST_TUS, X)

        Input(FID, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X)
        Call FNCT_LIST.Set_List(UNIT_LST_VUS, X)
        Input(FID, X)
        Call FNCT_LIST.Set_List(LST_FILE, X)
        FileClose(FID)
        On Error GoTo 0
        Call FNCT_LIST.Set_List_Itemdata(LST_PATM, 0)
        Call FNCT_LIST.Set_List_Itemdata(LST_ZF, 0)
        CK_REAL.CheckState = System.Windows.Forms.CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Reads the middle layout. After the version line and a program-version line, R2 and R1 give
    ''' counts of integers to skip. For example, R2 = 3 and R1 = 102 skip four values, then three;
    ''' an R1 below 100 skips none in the second loop. The rest matches Get_GC60, except that unit
    ''' names go through Convert_Legacy_Units.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim n As Short
        Dim k As Short
        Dim DUMMY As Single
        Dim FID As Short
        Dim R1 As Short
        Dim R2 As Short
        Dim X As String

        X = ""

        On Error Resume Next
        FID = FreeFile()
        FileOpen(FID, DATAFILE, OpenMode.Input)

        Input(FID, X) ' VER_NO LINE
        X = LineInput(FID)

        Input(FID, R1)
        Input(FID, R2)

        For n = 0 To R2
            Input(FID, k)
        Next n
        For n = 100 To R1
            Input(FID, k)
        Next n

        Input(FID, DUMMY)
        DAT_P.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_T.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_VIS.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_SG.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_SHR.Text = Format(DUMMY, "0.##########")

        ' 5.00B changes
        ' Convert legacy PSI options to PSIG
        Input(FID, DUMMY)
        DAT_HV.Text = Format(DUMMY, "0.##########")

        Input(FID, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS, X)

        Input(FID, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X)
        Call FNCT_LIST.Set_List(UNIT_LST_TUS, X)

        Input(FID, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X)
        Call FNCT_LIST.Set_List(UNIT_LST_VUS, X)

        Input(FID, X)
        X = FNCT_UNITS.Convert_Legacy_Units(X)
        Call FNCT_LIST.Set_List(UNIT_LST_HVUS, X)

        Input(FID, X)
        Call FNCT_LIST.Set_List(LST_FILE, X)

        Input(FID, DUMMY)
        Call FNCT_LIST.Set_List_Itemdata(LST_PATM, DUMMY)
        Input(FID, DUMMY)
        Call FNCT_LIST.Set_List_Itemdata(LST_ZF, DUMMY)
        ' DUMMY is zeroed first because errors are suppressed; a missing last value then leaves
        ' the real-gas box unchecked instead of reusing the ZF item data just read.
        DUMMY = 0
        Input(FID, DUMMY)
        CK_REAL.CheckState = DUMMY


        FileClose(FID)
        On Error GoTo 0


    End Sub

    ''' <summary>
    ''' ACTION 1 opens and 2 saves. File_IO returns a type string that is compared with the version
    ''' tags, or "CANCEL". A known tag loads the file and returns -1, while cancel returns 0 because
    ''' the function value was never set. An unknown type on open shows an error and asks again; on
    ''' save the loop ends and -1 is returned, so the caller writes the file.
    ''' </summary>
    Private Function Get_File(ByRef ACTION As Short) As Short
        Dim FILETYPE As String
        Dim result As Short

        Do
            FILETYPE = File_IO(ACTION, "bsc", FILENAME, "Base Conditions", 1)
            Select Case FILETYPE
                Case VER_NO
                    Call Get_GC60(FILENAME)
                    Get_File = -1
                    Exit Function
                Case "GC50_BASE" ' REV 5
                    Call Get_GC50(FILENAME)
                    Get_File = -1
                    Exit Function
                Case "CANCEL"
                    Exit Function
                Case Else
                    If ACTION <> 1 Then Exit Do
                    MsgBox("Incorrect File Type.", MsgBoxStyle.Critical, "LantaNia Error...")
                    FileClose(result)
            End Select
        Loop

        Get_File = -1

    End Function

    ''' <summary>
    ''' Resets the form to blank. Lists are set by the display text "None", so each list needs an
    ''' entry with that text, which Load adds for LST_PATM.
    ''' </summary>
    Public Sub Clear_All()

        DAT_P.Text = ""
        DAT_T.Text = ""
        DAT_VIS.Text = ""
        DAT_SG.Text = ""
        DAT_SHR.Text = ""
        DAT_HV.Text = ""

        Call FNCT_LIST.Set_List(LST_FILE, "None")
        Call FNCT_LIST.Set_List(LST_PATM, "None")
        Call FNCT_LIST.Set_List(LST_ZF, "None")

        CK_APPLY.CheckState = System.Windows.Forms.CheckState.Unchecked
        CK_REAL.CheckState = System.Windows.Forms.CheckState.Unchecked
        ' Blanking FILENAME drops the file name from the title, which the next line resets.
        FILENAME = ""
        Me.Text = "Base Conditions..."

    End Sub

    ''' <summary>
    ''' Checking the apply-to-all box locks every input and the Apply, Open, Save and Clear buttons,
    ''' leaving Cancel and Help usable. Unchecking unlocks them all, including fields a gas
    ''' properties file had locked.
    ''' </summary>
    Public Sub Set_Apply_All()
        Dim NEW_STATE As Short
        NEW_STATE = CK_APPLY.CheckState
        With Me
            If NEW_STATE Then
                .DAT_P.Enabled = False
                .DAT_T.Enabled = False
                .DAT_VIS.Enabled = False
                .DAT_SG.Enabled = False
                .DAT_SHR.Enabled = False
                .DAT_HV.Enabled = False

                .UNIT_LST_PUS.Enabled = False
                .UNIT_LST_TUS.Enabled = False
                .UNIT_LST_VUS.Enabled = False
                .UNIT_LST_HVUS.Enabled = False

                .LST_FILE.Enabled = False
                .LST_PATM.Enabled = False
                .LST_ZF.Enabled = False

                .CMD_APPLY.Enabled = False
                .CMD_OPEN.Enabled = False
                .CMD_SAVE.Enabled = False
                .CMD_CLEAR.Enabled = False
                .CK_REAL.Enabled = False
            Else
                .DAT_P.Enabled = True
                .DAT_T.Enabled = True
                .DAT_VIS.Enabled = True
                .DAT_SG.Enabled = True
                .DAT_SHR.Enabled = True
                .DAT_HV.Enabled = True

                .UNIT_LST_PUS.Enabled = True
                .UNIT_LST_TUS.Enabled = True
                .UNIT_LST_VUS.Enabled = True
                .UNIT_LST_HVUS.Enabled = True

                .LST_FILE.Enabled = True
                .LST_PATM.Enabled = True
                .LST_ZF.Enabled = True

                .CMD_APPLY.Enabled = True
                .CMD_OPEN.Enabled = True
                .CMD_SAVE.Enabled = True
                .CMD_CLEAR.Enabled = True
                .CK_REAL.Enabled = True
            End If
        End With
    End Sub

    Private Sub LST_PATM_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_PATM.SelectedIndexChanged
    End Sub

    Private Sub LST_ZF_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_ZF.SelectedIndexChanged
    End Sub

    Private Sub LST_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_ZF.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub LST_FILE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_FILE.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub LST_PATM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_PATM.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub UNIT_LST_HVUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_HVUS.SelectedIndexChanged
    End Sub

    Private Sub UNIT_LST_HVUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_HVUS.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub UNIT_LST_VUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VUS.SelectedIndexChanged
    End Sub

    Private Sub UNIT_LST_VUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VUS.KeyPress
        FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    ''' <summary>
    ''' Reads the current layout in the order Save_Data writes it. The program-version line is read
    ''' whole with LineInput and discarded. Errors are suppressed, so a short file leaves the later
    ''' controls as they were.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String)
        Dim FID As Short
        Dim X As String

        X = ""

        On Error Resume Next
        FID = FreeFile()
        FileOpen(FID, DATAFILE, OpenMode.Input)
        Input(FID, X) ' VER_NO LINE
        X = LineInput(FID)

        Dim DUMMY As Single
        Input(FID, DUMMY)
        DAT_P.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_T.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_VIS.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_SG.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_SHR.Text = Format(DUMMY, "0.##########")
        Input(FID, DUMMY)
        DAT_HV.Text = Format(DUMMY, "0.##########")

        Input(FID, X)
        Call Set_List(UNIT_LST_PUS, X)
        Input(FID, X)
        Call Set_List(UNIT_LST_TUS, X)
        Input(FID, X)
        Call Set_List(UNIT_LST_VUS, X)
        Input(FID, X)
        Call Set_List(UNIT_LST_HVUS, X)
        Input(FID, X)
        Call Set_List(LST_FILE, X)
        Input(FID, DUMMY)
        Call Set_List_Itemdata(LST_PATM, DUMMY)
        Input(FID, DUMMY)
        Call Set_List_Itemdata(LST_ZF, DUMMY)
        ' Zeroed so a missing last value gives an unchecked box instead of the ZF item data just
        ' read.
        DUMMY = 0
        Input(FID, DUMMY)
        CK_REAL.CheckState = DUMMY
        FileClose(FID)
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Fills the controls from SET_BASE_BP. When SET_BASE_CONVERT is nonzero, each stored value is
    ''' divided by the factor Calc_Fact gives for its unit, so a stored 100 with a factor of 4 shows
    ''' as 25. Temperature instead goes through Calc_T from "R" to TBUS. Otherwise values are shown
    ''' as stored; gravity and heat ratio are never converted.
    ''' </summary>
    Public Sub Set_BP()
        With SET_BASE_BP
            Dim SET_CONVERT As Boolean = (SET_BASE_CONVERT <> 0)
            If SET_CONVERT Then
                DAT_P.Text = Format(CSng(.PB / Calc_Fact("PUS", .PBUS, 0)), FNCT_DEC.DEC(10).FORMAT_STR)
                DAT_T.Text = Format(CSng(Calc_T("R", .TBUS, .TB)), FNCT_DEC.DEC(13).FORMAT_STR)
                DAT_VIS.Text = Format(CSng(.V / Calc_Fact("VUS", .VUS, 0)), FNCT_DEC.DEC(15).FORMAT_STR)
                DAT_HV.Text = Format(CSng(.HV / Calc_Fact("HVUS", .HVUS, 0)), FNCT_DEC.DEC(8).FORMAT_STR)
            Else
                DAT_P.Text = Format(.PB, "0.##########")
                DAT_T.Text = Format(.TB, "0.##########")
                DAT_VIS.Text = Format(.V, "0.##########")
                DAT_HV.Text = Format(.HV, "0.##########")
            End If
            DAT_SG.Text = Format(.SG, "0.##########")

            CK_REAL.CheckState = .SG_REAL
            DAT_SHR.Text = Format(.CPCV, "0.##########")
            Call FNCT_LIST.Set_List(UNIT_LST_PUS, .PBUS)
            Call FNCT_LIST.Set_List(UNIT_LST_TUS, .TBUS)
            Call FNCT_LIST.Set_List(UNIT_LST_VUS, .VUS)
            Call FNCT_LIST.Set_List(UNIT_LST_HVUS, .HVUS)
            Call FNCT_LIST.Set_List(LST_FILE, .PRP)
            Call FNCT_LIST.Set_List_Itemdata(LST_PATM, .PATM_METHOD)
            Call FNCT_LIST.Set_List_Itemdata(LST_ZF, .Z_METHOD)
        End With
    End Sub

    ''' <summary>
    ''' Passes the gas properties file name, through MakeStr, as the tag for Show_Device with code
    ''' 99.
    ''' </summary>
    Private Sub CMD_GP_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_GP_INFO.Click
        Dim TAG As String = FNCT_APP.MakeStr(LST_FILE.Text)
        Call FNCT_APP.Show_Device(99, 0, 0, TAG, "", "", "", "")

    End Sub
End Class
