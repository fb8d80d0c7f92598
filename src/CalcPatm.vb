Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileIO.FileSystem
Friend Class CalcPatm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These values match the Tag strings on the two labels ("1" on the pressure label, "0" on the
    ''' elevation label), which Calc_LBL_Click copies into CALC_ITEM.
    ''' </summary>
    Const CALC_ITEM_PA As Short = 1
    Const CALC_ITEM_EL As Short = 0

    ''' <summary>
    ''' Selects which item is the result: 0 means elevation is calculated from pressure, 1 means
    ''' pressure is calculated from elevation. It is written to and read back from calculation files
    ''' and drives the branches in Calculate and Print_Handler.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim FILENAME, LOCAL_NOTES, LOCAL_TITLE As String
    Dim FIRST_PAINT As Short
    ''' <summary>
    ''' Nonzero once the user has asked for a calculation or a table. After that, pressing Enter in
    ''' an entry box recalculates through CK_Calc. Opening a file or Clear_All sets it back to 0, so
    ''' Enter then only marks results stale.
    ''' </summary>
    Dim CALC_OK As Short
    Dim PATM_METHOD As Short
    Dim PATM, ZF As Single

    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    ''' <summary>
    ''' Set to 1 only after a single calculation succeeds and reset by Clear_Form, so printing can
    ''' tell whether the shown values are a finished result.
    ''' </summary>
    Dim CALC_DONE As Short

    ''' <summary>
    ''' Cancel sets this to 1 and Close sets it to 0. FormClosed skips the automatic .ini save only
    ''' when it is nonzero. Closing by any other route leaves its current value, which starts at 0.
    ''' </summary>
    Dim CANCEL_OK As Short
    ''' <summary>
    ''' Passed to Form_Initialize at load; on close it is prefixed to the form name to build the
    ''' path of the automatic save file.
    ''' </summary>
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' Nonzero while Load fills the lists, whose SelectedIndexChanged handlers call Clear_Form.
    ''' Clear_Form then returns early instead of touching the button caption or the table window.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Every Clear_Form call sets this to 1, and every edit leads to one. Close prompts to save
    ''' only when this is nonzero and a file name is known.
    ''' </summary>
    Dim CHANGED As Short
    ''' <summary>
    ''' Declared as Object so its calls bind late, which Option Strict Off allows. It stays Nothing
    ''' until the first table is shown, so every close call on it sits inside a Try.
    ''' </summary>
    Dim form_calc_table As Object

    ''' <summary>
    ''' Written as the first line of each saved file; File_Router matches it to send the file to
    ''' Get_GC60.
    ''' </summary>
    Const VER_NO = "GC60_ATM"
    ''' <summary>
    ''' This form's number for Place_Form, APPFORM and Save_Form. The 13 that Calculate puts in
    ''' calc_table_idx is CalcTable's atmospheric pressure table (CALC_TABLE_PATM), not this.
    ''' </summary>
    Const FORMNO As Short = 13
    Const FORM_TITLE = "Atmospheric Pressure"
    Const FILE_EXT = "ptm"

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Construction makes the main LantaNia window the MDI parent and shows it. This also
        ' happens for duplicates made through the context menu.
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    '-----------------------------------------
    ' Move to Calc_LBL Click event
    '-----------------------------------------
    Private Sub CALC_LBL_ELEV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Z.Click
        ' Both label handlers pass their label and its paired entry box to one shared routine, so
        ' the marking logic lives in one place.
        Call Calc_LBL_Click(CALC_LBL_Z, DAT_Z)
    End Sub

    '-----------------------------------------
    ' Move to Calc_LBL Click event
    '-----------------------------------------
    Private Sub CALC_LBL_PATM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P.Click
        Call Calc_LBL_Click(CALC_LBL_P, DAT_P)
    End Sub

    '-----------------------------------------
    ' Process Calculate action by calling central calculation routine with forced calculate value supplied
    '-----------------------------------------
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Clear_Form first closes any table and marks results stale. CALC_OK is then set so later
        ' Enter presses recalculate, and Calculate(0) takes the single-result path rather than the
        ' table path.
        Call Clear_Form()
        CALC_OK = 1
        Call Calculate(0)
    End Sub

    '-----------------------------------------
    ' Exit form without saving changes
    '-----------------------------------------
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' Flags the close as a cancel so FormClosed does not write the .ini file.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    '-----------------------------------------
    ' Clear item values
    '-----------------------------------------
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    '------------------------------------------------
    ' prompt for save form upon exit if form has been modified
    '------------------------------------------------
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        Dim style As Microsoft.VisualBasic.MsgBoxStyle
        Dim response As Microsoft.VisualBasic.MsgBoxResult
        ' The prompt appears only when a named file is loaded and the form has changed. Cancel
        ' keeps the form open; a Yes reply writes the data to FILENAME before closing.
        If FILENAME <> "" And CHANGED <> 0 Then
            style = MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question
            response = MsgBox("Save Changes To Calculation File Before Closing.", style, "LantaNia Message...")
            If response = MsgBoxResult.Cancel Then Exit Sub
            If response = MsgBoxResult.Yes Then Save_Data(FILENAME)
        End If
        ' Clears the cancel flag so FormClosed always writes the automatic .ini save after this
        ' path.
        CANCEL_OK = 0
        Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub

    '-----------------------------------------
    ' Call Calculation notes window
    '-----------------------------------------
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    '-----------------------------------------
    ' Call central open file function for current form
    '-----------------------------------------
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' Only a true result from Get_File resets the calculation state and puts the lowercased
        ' file name in the title bar.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Call Clear_Form()
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
        Exit Sub
    End Sub

    '-----------------------------------------
    ' Calls print form routine which displays standard print parameters screen if required
    ' Calls central print query routine for current form
    '-----------------------------------------
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' SetPrint leaves APP_CANCEL nonzero when the user backs out, and printing is then
        ' skipped.
        SetPrint.ShowDialog()
        If APP_CANCEL <> 0 Then
            Exit Sub
        Else
            Call Print_Calc(Me)
        End If
    End Sub

    '-----------------------------------------
    ' Calls central Save form function with save data values specified for this form
    '-----------------------------------------
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' Any result other than "CANCEL" goes on to write the data to FILENAME and show that name
        ' in the title.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
        Exit Sub
    End Sub

    '----------------------------------------------------------------------------
    ' select all text on entry if editable textbox
    '----------------------------------------------------------------------------
    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(DAT_Z)
    End Sub


    '--------------------------------------------------
    ' try calculate on return key if editable textbox
    '-------------------------------------------------
    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        ' Form_Key_Press_Clear returns the key code; 13 is Enter, which either recalculates or
        ' just marks results stale, depending on CALC_OK.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    '----------------------------------------------------------------------------
    ' select all text on entry if editable textbox
    '----------------------------------------------------------------------------
    Private Sub DAT_PATM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        Form_Got_Focus(DAT_P)
    End Sub

    '--------------------------------------------------
    ' try calculate on return key if editable textbox
    '-------------------------------------------------
    Private Sub DAT_PATM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    '-----------------------------------------
    ' Initialize form when loaded and prepare for use
    '-----------------------------------------
    Private Sub CalcAtmoP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0
        ZF = 1.0#
        ' FORM_LOADING is raised before the three lists are filled, because filling them fires
        ' SelectedIndexChanged and so Clear_Form.
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        APPFORM(FORMNO).STYLE = 9
        Call Enable_Help_CMD(Me.Name, CMD_HELP)
        Call Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        Call Make_List_Units(UNIT_LST_PUS, "PUS_ABS", -1)
        Call Make_List("PATM_METHOD_LONG", LST_METHOD, -1)
        ' Form_Initialize runs only after all three lists have entries, and receives FRM_INI_PATH.
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        ' True stored in a Short holds -1.
        FIRST_PAINT = True
        FORM_LOADING = 0
        ' Clear_Form sets CHANGED even while loading, so it is reset last to make a freshly loaded
        ' form count as unchanged.
        CHANGED = 0
    End Sub
    '------------------------------------------------
    ' automatically save form data upon exit if file specified to be saved
    '------------------------------------------------
    Private Sub CalcAtmoP_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Unless the form was cancelled, the current values are written to the form's own .ini
        ' file using the same layout as a calculation file. The table window is then closed inside
        ' a Try, because it may never have been created.
        If CANCEL_OK = 0 Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Call Save_Form(Me, FORMNO, False, 1)
        Try
            form_calc_table.close()
        Catch ex As Exception

        End Try
    End Sub

    '-----------------------------------------
    ' Open Calculation File
    ' Write Form data values
    ' File closed within function call
    '-----------------------------------------
    Sub Save_Data(ByRef FILE As String)
        ' Any error in opening or writing is reported once the file is closed, though a failed save
        ' can still leave a partial or missing file.
        On Error Resume Next
        Dim FID As Short
        FID = FreeFile()
        Call FileOpen(FID, FILE, OpenMode.Output)
        ' Record order: version tag, program version, elevation, pressure, the two unit names,
        ' method item data, CALC_ITEM, title, project, prepared, reviewed, notes. Get_GC60 reads
        ' back in exactly this order, so both must change together.
        PrintLine(FID, VER_NO)
        PrintLine(FID, PRGM_VER)
        ' The numbers are written with WriteLine so that Input reads them back as single values.
        ' CVal turns the box text into a number first.
        WriteLine(FID, CVal((DAT_Z.Text)))
        WriteLine(FID, CVal((DAT_P.Text)))
        PrintLine(FID, UNIT_LST_ZUS.Text)
        PrintLine(FID, UNIT_LST_PUS.Text)
        ' The field is refreshed from the list's item data just before writing, so the file holds
        ' the method id rather than its display text.
        PATM_METHOD = Get_List_Itemdata(LST_METHOD)
        PrintLine(FID, PATM_METHOD)
        PrintLine(FID, CALC_ITEM)
        PrintLine(FID, LOCAL_TITLE)
        PrintLine(FID, LOCAL_PROJECT)
        PrintLine(FID, LOCAL_PREPARED)
        PrintLine(FID, LOCAL_REVIEWED)
        PrintLine(FID, LOCAL_NOTES)
        Call FileClose(FID)
        If Err.Number <> 0 Then MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
        On Error GoTo 0
    End Sub

    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        ' A new method invalidates any shown result, so the form goes back to its
        ' ready-to-calculate state.
        Call Clear_Form()
    End Sub

    '--------------------------------------------------
    ' try calculate on return key if editable textbox
    '-------------------------------------------------
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    '-----------------------------------------
    ' Open Calculation File
    ' Read Form data values
    ' Clear Form
    ' File closed within function call
    '-----------------------------------------
    Sub Get_GC50(ByRef DATAFILE As String)
        ' Reads the older file layout. After the version line, two counts tell how many extra
        ' fields to skip; the remaining fields match the current layout, except that unit names go
        ' through Convert_Legacy_Units.
        Dim FID As Short
        Dim I, WS_TMP, ITEM_TMP As Short
        Dim VAL_TMP As Single
        Dim STRING_TMP As String
        On Error Resume Next
        STRING_TMP = ""
        CALC_OK = 0
        FID = FreeFile()
        Call FileOpen(FID, DATAFILE, OpenMode.Input)
        Input(FID, STRING_TMP)
        STRING_TMP = LineInput(FID)
        Input(FID, WS_TMP)
        Input(FID, ITEM_TMP)
        ' Skips ITEM_TMP + 1 fields; for example, ITEM_TMP = 2 discards three values.
        For I = 0 To ITEM_TMP
            Input(FID, STRING_TMP)
        Next I
        ' Skips WS_TMP - 99 fields: WS_TMP = 101 discards two, and any value below 100 discards
        ' none.
        For I = 100 To WS_TMP
            Input(FID, STRING_TMP)
        Next I
        Input(FID, VAL_TMP)
        ' This format shows up to ten decimals and drops trailing zeros, so 1234.5 becomes
        ' "1234.5" and 12 becomes "12".
        DAT_Z.Text = Format(VAL_TMP, "0.##########")
        Input(FID, VAL_TMP)
        DAT_P.Text = Format(VAL_TMP, "0.##########")
        Input(FID, STRING_TMP)
        ' Old unit names are translated before Set_List, so they can match entries in the current
        ' unit lists.
        STRING_TMP = Convert_Legacy_Units(STRING_TMP)
        Call Set_List(UNIT_LST_ZUS, STRING_TMP)
        Input(FID, STRING_TMP)
        STRING_TMP = Convert_Legacy_Units(STRING_TMP)
        Call Set_List(UNIT_LST_PUS, STRING_TMP)
        Input(FID, VAL_TMP)
        ' The method is stored as list item data, so the list entry is chosen by that id rather
        ' than by its position.
        Call Set_List_Itemdata(LST_METHOD, VAL_TMP)
        Input(FID, CALC_ITEM)
        ' Re-marking through Calc_LBL_Click restores the underline and tooltip state; a value
        ' other than 0 or 1 leaves the labels as they were.
        Select Case CALC_ITEM
            Case 0
                Call Calc_LBL_Click(CALC_LBL_Z, DAT_Z)
            Case 1
                Call Calc_LBL_Click(CALC_LBL_P, DAT_P)
        End Select
        LOCAL_TITLE = LineInput(FID)
        LOCAL_PROJECT = LineInput(FID)
        LOCAL_PREPARED = LineInput(FID)
        LOCAL_REVIEWED = LineInput(FID)
        LOCAL_NOTES = CalcNotes.Notes_IO(FID)
        Call FileClose(FID)
        On Error GoTo 0
        ' Clear_Form runs last, after FORM_LOADING is 0, so a loaded file always shows the
        ' highlighted Calculate caption and no result is treated as done.
        Call Clear_Form()
    End Sub
    '-----------------------------------------
    ' Central Calculation routine
    '-----------------------------------------
    Sub Calculate(ByRef calc_type As Short)
        Dim STR1 As String
        Dim OUT_E, CF_Z, CF_P, Z, P As Single
        Dim LST_SEL As Short

        '-----------------------------------------
        ' Convert values to common internal units
        '-----------------------------------------
        STR1 = UNIT_LST_ZUS.Text
        ' Calc_Fact gives the factor from the chosen unit to internal units. If it returned 0.5,
        ' an entry of 100 would be handled as 50, and a result of 50 would be divided by 0.5 to
        ' show 100 again.
        CF_Z = Calc_Fact("LUS", STR1, 0)
        Z = CVal(DAT_Z.Text) * CF_Z

        STR1 = UNIT_LST_PUS.Text
        CF_P = Calc_Fact("PUS", STR1, 0)
        P = CVal(DAT_P.Text) * CF_P

        '---------------------------------------------
        ' Make sure atmospheric pressure value is OK unless calculating it
        '---------------------------------------------
        If P < 0.0# And CALC_ITEM <> 1 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
        End If

        '---------------------------------------------
        ' Make sure elevation value is OK unless calculating it
        '---------------------------------------------
        If Z > 57000.0# And CALC_ITEM <> 0 Then
            MsgBox("Unacceptable Elevation Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If
        '---------------------------------------
        ' Make sure calculation method selected
        '---------------------------------------
        LST_SEL = Get_List_Itemdata(LST_METHOD)
        ' Get_List_Itemdata returning a negative value means no method is selected.
        If LST_SEL < 0 Then
            MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If

        '-----------------------------------------
        ' Calculate value requested (if possible)
        ' branch to correct calculation based on CALC_ITEM value
        '-----------------------------------------
        Select Case calc_type
            ' Table mode passes the method id, its text, the calculated item (as a string) and
            ' table index CALC_TABLE_PATM through shared globals, then opens a new CalcTable.
            ' CALC_DONE is left unchanged on this path.
            Case 1
                calc_tbl_calc_method = LST_SEL
                calc_tbl_calc_method_str = LST_METHOD.Text
                calc_tbl_calc_item = Format(CALC_ITEM)
                calc_table_idx = CALC_TABLE_PATM
                form_calc_table = New CalcTable
                form_calc_table.show()
            Case Else

                Select Case CALC_ITEM
                    Case 0
                        ' A return of exactly 0 is treated as failure: the box shows "N/A" and the
                        ' sub exits before CALC_DONE is set, so the button keeps its highlighted
                        ' caption.
                        OUT_E = Calc_Elev(P, LST_SEL)
                        If OUT_E = 0.0# Then
                            DAT_Z.Text = "N/A"
                            Exit Sub
                        Else
                            ' The result is divided by CF_Z to go back to the user's chosen unit
                            ' and formatted with the DEC(3) pattern.
                            DAT_Z.Text = Format(OUT_E / CF_Z, DEC(3).FORMAT_STR)
                        End If
                    Case 1
                        P = Calc_Patm(Z, Z, LST_SEL)
                        ' A negative return is treated as failure and shown as "N/A". Otherwise
                        ' the result is converted back through CF_P and formatted with DEC(10).
                        If P < 0.0# Then
                            DAT_P.Text = "N/A"
                            Exit Sub
                        Else
                            DAT_P.Text = Format(P / CF_P, DEC(10).FORMAT_STR)
                        End If
                End Select

                ' Reached only when the selected branch produced a value; the plain caption shows
                ' results are current.
                CALC_DONE = 1
                CMD_CALC.Text = "Ca&lculate"
        End Select

    End Sub

    '-----------------------------------------
    ' Clear non-data fields on form and return to ready calculation state
    '-----------------------------------------
    Sub Clear_Form()
        ' Set before the loading check, so even calls made during Load mark the form modified
        ' until Load resets the flag.
        CHANGED = 1

        If FORM_LOADING Then
            Exit Sub
        Else
            CALC_DONE = 0
            ' The asterisked caption marks the shown results as out of date.
            CMD_CALC.Text = "*** Ca&lculate ***"

            ' The table reflects inputs that are no longer current, so it is closed. The Try
            ' absorbs the error when no table was ever created.
            Try
                form_calc_table.close()
            Catch ex As Exception
                '-- continue
            End Try

        End If
    End Sub

    '-----------------------------------------
    ' Clear all items
    '-----------------------------------------
    Sub Clear_All()
        ' Wipes both values and all notes fields and forgets FILENAME, so Close no longer prompts
        ' to save. Unit and method selections are kept.
        CALC_OK = 0
        DAT_Z.Text = ""
        DAT_P.Text = ""
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Call Clear_Form()
        FILENAME = ""
        Me.Text = FORM_TITLE & "..."
    End Sub

    '---------------------------------------------------------------------------------------------------------------
    ' Check whether Calculate/Clear command runs calculations
    ' Typically called after entering new data into an Entry textbox
    '---------------------------------------------------------------------------------------------------------------
    Sub CK_Calc()
        ' Once the user has calculated, Enter reruns the full Calculate click path; before that it
        ' only resets the ready state.
        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub

    '----------------------------------------------------------
    ' Change displayed value upon clicking on a calculated item label
    '-----------------------------------------------------------
    Private Sub Calc_LBL_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As System.Windows.Forms.Control)
        ' Both labels and both boxes are first returned to the input state, so exactly one pair is
        ' marked as the result afterward.
        Call Set_Font_Underline(CALC_LBL_Z, False)
        Call Set_Font_Underline(CALC_LBL_P, False)
        Call Set_Calc_Tip_(CALC_LBL_Z, False, TT)
        Call Set_Calc_Tip_(CALC_LBL_P, False, TT)
        Call Set_Calc(DAT_Z, False, 0, TT)
        Call Set_Calc(DAT_P, False, 0, TT)
        ' The label's Tag string ("0" or "1") converts implicitly to the Short, which Option
        ' Strict Off allows.
        CALC_ITEM = LBL.Tag
        Call Set_Font_Underline(LBL, 1)
        Call Set_Calc_Tip_(LBL, 1, TT)
        Call Set_Calc(DAT, 1, 0, TT)
        ' If the box just marked as the result had focus, focus moves to the next control in tab
        ' order.
        If DAT.Focused Then SelectNextControl(DAT, True, True, True, True)
        ' Swapping the calculated item invalidates any result, so the form goes back to the ready
        ' state.
        Call Clear_Form()
    End Sub

    '-----------------------------------------
    ' Clear calculated item values and return to ready calculation state
    '-----------------------------------------
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub


    '--------------------------------------------------
    ' try calculate on return key if editable textbox
    '-------------------------------------------------
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    '-----------------------------------------
    ' Clear calculated item values and return to ready calculation state
    '-----------------------------------------
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub


    '--------------------------------------------------
    ' try calculate on return key if editable textbox
    '-------------------------------------------------
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub


    '-----------------------------------------
    ' Open Calculation File
    ' Read Form data values
    ' Clear Form
    ' File closed within function call
    '-----------------------------------------
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        ' Reads the current file layout, whose field order mirrors Save_Data. Unit names are
        ' applied as stored, with no legacy conversion.
        Dim FID, WS_TMP, ITEM_TMP As Short
        Dim VAL_TMP As Single
        Dim STR1 As String
        STR1 = ""
        On Error Resume Next
        CALC_OK = 0
        FID = FreeFile()
        Call FileOpen(FID, DATAFILE, OpenMode.Input)
        Input(FID, STR1)
        STR1 = LineInput(FID)
        Input(FID, VAL_TMP)
        DAT_Z.Text = Format(VAL_TMP, "0.##########")
        Input(FID, VAL_TMP)
        DAT_P.Text = Format(VAL_TMP, "0.##########")
        Input(FID, STR1)
        Call Set_List(UNIT_LST_ZUS, STR1)
        Input(FID, STR1)
        Call Set_List(UNIT_LST_PUS, STR1)
        Input(FID, VAL_TMP)
        Call Set_List_Itemdata(LST_METHOD, VAL_TMP)
        Input(FID, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Call Calc_LBL_Click(CALC_LBL_Z, DAT_Z)
            Case 1
                Call Calc_LBL_Click(CALC_LBL_P, DAT_P)
        End Select
        LOCAL_TITLE = LineInput(FID)
        LOCAL_PROJECT = LineInput(FID)
        LOCAL_PREPARED = LineInput(FID)
        LOCAL_REVIEWED = LineInput(FID)
        LOCAL_NOTES = CalcNotes.Notes_IO(FID)
        Call FileClose(FID)
        On Error GoTo 0
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' Lays out a single page through the shared print helpers, which advance PRINT_Y line by line.
    ''' Any error jumps to ERR_1. CHK_SUM stays 0 on success, becomes -2 if a cancel is seen after
    ''' layout, or -3 if the user cancels after an error; it is then passed to Do_Print_Msg.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim PageNo As Short
        Dim LBL_STR1 As String
        Dim VAL_STR1 As String
        Dim TEXT_INDENT As Single
        Dim CHK_SUM As Short
        ' This local variable hides the form field of the same name, so printing never changes the
        ' saved method value.
        Dim PATM_METHOD As Short
        APP_CANCEL = 0
        PageNo = 0
        PRINT_EVENT = e
        On Error GoTo ERR_1
        Call Calc_Line_Height(PRINT_EVENT)
        Call Do_Print_Title("Atmospheric Pressure Calculation", LOCAL_TITLE, PageNo)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PageNo)
        Call Do_Print_Filename(FILENAME, PageNo)
        Call Do_Print_Calc_Title(False, PageNo, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("Calculation Method", LST_METHOD.Text, PageNo, 0)
        ' The method id selects the reference text printed under References.
        PATM_METHOD = Get_List_Itemdata(LST_METHOD)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Data Values...", 0.0#, PageNo, 0)
        Call Do_One_Line("  Elevation", DAT_Z.Text & " " & UNIT_LST_ZUS.Text, PageNo, 0)
        Call Do_One_Line("  Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, PageNo, 0)
        Call Do_Print_Notes_Title(PageNo)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Which note is printed depends on CALC_DONE: it names the calculated item only when the
        ' last single calculation succeeded.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case 0
                    Call Do_Print_Notes("The Elevation value was calculated.", 0.0#, PageNo, 0)
                Case 1
                    Call Do_Print_Notes("The Pressure value was calculated.", 0.0#, PageNo, 0)
            End Select
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0.0#, PageNo, 0)
        End If
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0.0#, PageNo, 0)
        Call Do_Print_Notes("Calculation Method - " & Get_Patm_Eq_Ref(PATM_METHOD), 0.1#, PageNo, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0.0#, PageNo, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1#, PageNo, 0)
        Call Do_Print_Prgm(-PageNo)
        ' Lets pending window messages run before APP_CANCEL is read, so a cancel raised during
        ' layout is seen here.
        Call System.Windows.Forms.Application.DoEvents()
        If APP_CANCEL = -1 Then
            CHK_SUM = -2
        Else
        End If
LX:
        ' Output is always one page. Cleanup closes the print settings form, clears the wait state
        ' and reports CHK_SUM.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Call Set_App_Wait(0)
        Call Do_Print_Msg(CHK_SUM)
        Exit Sub
ERR_1:
        ' OK resumes at the statement after the one that failed; Cancel records -3 and jumps to
        ' the cleanup at LX.
        Select Case MsgBox("Unknown Print Error.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "LantaNia Error...")
            Case MsgBoxResult.Cancel
                APP_CANCEL = -1
                CHK_SUM = -3
                GoTo LX
        End Select
        Resume Next
    End Sub

    Private Sub CalcPatm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus starts on the method list, the first thing the user must choose.
        LST_METHOD.Focus()

    End Sub

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_CALC_TABLE_Click(sender As Object, e As EventArgs) Handles MENU_CALC_TABLE.Click
        ' Same sequence as the Calculate button, but calc_type 1 sends the inputs to a table
        ' window instead of filling a box.
        Call Clear_Form()
        CALC_OK = 1
        Call Calculate(1)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' The new instance's constructor already attaches it to the main window;
        ' Open_Duplicate_Form receives both the source form and the copy.
        Dim frm_a As New CalcPatm
        Call Open_Duplicate_Form(Me, frm_a)
    End Sub

    ''' <summary>
    ''' Returns 1 when a known version was read, 0 when the version string is "CANCEL", and -1 for
    ''' any unrecognised version, in which case nothing is read.
    ''' </summary>
    Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        '-----------------------------------------
        ' Branch to correct file read function based on file version number
        '-----------------------------------------
        File_Router = 0

        Select Case ver_str
            Case "GC50_ATM"
                Call Get_GC50(filename)
                File_Router = 1
            Case VER_NO
                Call Get_GC60(filename, 60)
                File_Router = 1
            Case "CANCEL"
            Case Else
                File_Router = -1
        End Select

    End Function
End Class
