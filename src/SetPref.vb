Friend Class SetPref
    Dim FRM_INI_PATH As String
    Const VER_NO As String = "GC60_LMT"
    Const FORMNO As Short = 32

    Dim EDIT_COL As Short
    Dim EDIT_ROW As Short

    Dim FORM_LOADING As Short

    ''' <summary>
    ''' Turns a sonic checkbox into enabled states: index 0 is the normal limit and index 1 is the
    ''' failed limit. A CheckState of Checked or Indeterminate is nonzero, so it counts as True and
    ''' disables the typed value, because -1 will stand in for it on save.
    ''' </summary>
    Private Sub CK_Click(ByRef IDX As Short)

        Select Case IDX

            Case 0
                ' Only the normal limit disables the unit combo. LST_VELUS is the one unit list
                ' for both limits, so the failed limit only greys its mirror label UNITS_VELUS.
                If (CK_VELNORM.CheckState) Then
                    DAT_VELNORM.Enabled = False
                    LST_VELUS.Enabled = False
                Else
                    DAT_VELNORM.Enabled = True
                    LST_VELUS.Enabled = True
                End If

            Case 1
                ' The failed row has no combo of its own. Disabling UNITS_VELUS is only visual,
                ' and LST_VELUS stays usable as long as the normal limit is not sonic.
                If (CK_VELFAIL.CheckState) Then
                    DAT_VELFAIL.Enabled = False
                    UNITS_VELUS.Enabled = False
                Else
                    DAT_VELFAIL.Enabled = True
                    UNITS_VELUS.Enabled = True
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Runs only when the check state really changes, so SetPref_Load also calls CK_Click directly
    ''' to set the starting enabled state.
    ''' </summary>
    Private Sub CK_VELFAIL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_VELFAIL.CheckStateChanged
        Dim SPTR As Short = 1
        Call CK_Click(SPTR)
    End Sub

    Private Sub CK_VELFAIL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_VELFAIL.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub CK_VELNORM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_VELNORM.CheckStateChanged
        Dim SPTR As Short = 0
        Call CK_Click(SPTR)
    End Sub

    Private Sub CK_VELNORM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_VELNORM.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        Me.Close()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        Dim SCR_MODE As Short

        ' A checked sonic box is stored as -1. SetPref_Load reads any negative limit back as
        ' sonic, so -1 acts as the sonic flag.
        If CK_VELNORM.CheckState Then
            VELOCITY_NORM = -1
        Else
            ' A negative typed value is raised to 0, so only the sonic checkbox can produce a
            ' negative limit. For example, if the conversion yields -5, the stored limit is 0, and
            ' it reloads as a typed 0 rather than as sonic.
            VELOCITY_NORM = CVal(DAT_VELNORM.Text)
            If (VELOCITY_NORM < 0) Then VELOCITY_NORM = 0
        End If
        ' The unit text is saved even when both limits are sonic, so the last selected unit
        ' carries over to the next time the dialog opens.
        VEL_CK_UNITS = LST_VELUS.Text

        If CK_VELFAIL.CheckState Then
            VELOCITY_FAIL = -1
        Else
            VELOCITY_FAIL = CVal(DAT_VELFAIL.Text)
            If (VELOCITY_FAIL < 0) Then VELOCITY_FAIL = 0
        End If
        ' Save_Dec first commits any open decimal edit through Hide_Edit, then copies all 18 grid
        ' rows into DEC. This must happen before the dialog closes, while the grid still holds the
        ' user's values.
        Call Save_Dec()

        Dim J As Short
        With PREF_LST
            'CHECK FOR PREF SELECTION(s)
            For J = 0 To .Items.Count - 1
                ' The list order does not follow PREF indices, so each item carries its PREF slot
                ' in ITEMDATA. For example, the first item, "Allow Empty Component Lists", writes
                ' PREF(12). Checked items store 1 and unchecked items store 0.
                If .GetItemChecked(J) Then
                    PREF(.Items(J).ITEMDATA) = 1
                Else
                    PREF(.Items(J).ITEMDATA) = 0
                End If
            Next
        End With

        SCR_MODE = 0
        ' Runs after every shared value above has been assigned and passes the main window's
        ' current state and bounds with SCR_MODE 0.
        Call Ini_IO(SCR_MODE, LantaNia.WindowState, LantaNia.Left, LantaNia.Top, LantaNia.Width, LantaNia.Height)

        Me.Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        ' Uses the same form name that SetPref_Load gives to Enable_Help_CMD.
        Call Show_Help_PDF(Me.name)
    End Sub

    Private Sub CODE_LST_ItemCheck(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ItemCheckEventArgs)

    End Sub

    Private Sub CODE_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_REGHI_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub DAT_REGHI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_REGLO_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub DAT_REGLO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_RVHI_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub DAT_RVHI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_RVLO_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub DAT_RVLO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_VELFAIL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VELFAIL.Enter
        Call Form_Got_Focus(Me.DAT_VELFAIL)
    End Sub

    Private Sub DAT_VELFAIL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VELFAIL.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_VELNORM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VELNORM.Enter
        Call Form_Got_Focus(Me.DAT_VELNORM)
    End Sub

    Private Sub DAT_VELNORM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VELNORM.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_VHI_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub DAT_VHI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_VLO_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub DAT_VLO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub SetPref_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim I As Short

        ' EDIT_ROW -1 means no decimal cell is being edited, so Save_Edit does nothing until
        ' Place_Edit picks a row. EDIT_COL 1 is the SETTING column, and it is the only column the
        ' editor ever uses.
        EDIT_ROW = -1
        EDIT_COL = 1

        ' FORMNO ties this placement to the Save_Form call in SetPref_FormClosed.
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Call Enable_Help_CMD(Me.name, CMD_HELP)

        Call Make_List_Units(LST_VELUS, "VELUS", -1)

        ' This write to the shared DEC table happens on every load, so it stays in place even if
        ' the dialog is cancelled.
        DEC(35).FORMAT_STR = Set_Dec(2)

        If (VELOCITY_NORM >= 0) Then
            ' Limits are shown with the velocity decimal count DEC(14).CNT, which is the "Velocity
            ' Values" row (row 13) of the decimals grid.
            DAT_VELNORM.Text = Format(VELOCITY_NORM, FDec(DEC(14).CNT))
        Else
            DAT_VELNORM.Text = ""
        End If

        Call Set_List(LST_VELUS, VEL_CK_UNITS)

        If VELOCITY_NORM < 0 Then
            CK_VELNORM.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            CK_VELNORM.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Called directly because setting CheckState to the value it already has raises no
        ' CheckStateChanged. For example, an unchecked default with a non-negative limit would
        ' leave the controls unadjusted.
        Call CK_Click(0)

        If VELOCITY_FAIL >= 0 Then
            DAT_VELFAIL.Text = Format(VELOCITY_FAIL, FDec(DEC(14).CNT))
            CK_VELFAIL.CheckState = System.Windows.Forms.CheckState.Unchecked
        Else
            DAT_VELFAIL.Text = ""
            CK_VELFAIL.CheckState = System.Windows.Forms.CheckState.Checked
        End If

        Call CK_Click(1)

        'ADD PREF LABELS TO LISTBOX
        With PREF_LST
            .Items.Clear()
            ' Items.Add returns the new item's index, and SetItemChecked uses it to tick the box.
            ' A nonzero PREF value converts to True (checked) and 0 to False.
            I = .Items.Add(New LISTITEM("Allow Empty Component Lists", 12))
            .SetItemChecked(I, PREF(PREF_IDX_ALLOW_EMPTY))
            I = .Items.Add(New LISTITEM("Allow Extended Desktop Display", 0))
            .SetItemChecked(I, PREF(PREF_IDX_EXT_DISPLAY))
            I = .Items.Add(New LISTITEM("Apply Base Conditions To All Calculations", 9))
            .SetItemChecked(I, PREF(PREF_IDX_APPLY_BASE))
            I = .Items.Add(New LISTITEM("Flash Data Tab On Calculation/Compliance Error", 5))
            .SetItemChecked(I, PREF(PREF_IDX_FLASH_TAB))
            I = .Items.Add(New LISTITEM("Flash Schematic Item When Associated Data Tab Is Selected", 4))
            .SetItemChecked(I, PREF(PREF_IDX_FLASH_SCHEMATIC))
            I = .Items.Add(New LISTITEM("Ignore Minimum Differential Pressure In Device Calculations", 11))
            .SetItemChecked(I, PREF(PREF_IDX_IGNORE_DP))
            I = .Items.Add(New LISTITEM("Ignore Previous Screen Position", 10))
            .SetItemChecked(I, PREF(PREF_IDX_IGNORE_SCREEN))
            I = .Items.Add(New LISTITEM("Ignore Temperature Change In Device Calculations", 13))
            .SetItemChecked(I, PREF(PREF_IDX_IGNORE_JT))
            I = .Items.Add(New LISTITEM("Limit Pipe Velocity To Sonic", 1))
            .SetItemChecked(I, PREF(PREF_IDX_SONIC_PIPE))
            I = .Items.Add(New LISTITEM("Open (Re-Open) Calculation Screens On Start Up", 6))
            .SetItemChecked(I, PREF(PREF_IDX_OPEN_SCREENS))
            I = .Items.Add(New LISTITEM("Show Tooltips", 3))
            .SetItemChecked(I, PREF(PREF_IDX_SHOW_TT))
            I = .Items.Add(New LISTITEM("Update Gas Property Values When Properties File Assigned", 7))
            .SetItemChecked(I, PREF(PREF_IDX_UPDATE_GP))
        End With

        ' Fills the hidden combo that serves as the in-place editor for the grid's SETTING cells.
        ' Make_Grid then loads the current counts.
        Call Make_List("0TO10", LST_DEC, 1)
        Call Make_Grid()

    End Sub

    Private Sub SetPref_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on both Close and Cancel, since both end in Me.Close. Cancel still saves the
        ' dialog's own placement but writes none of the limits, decimals or options.
        Call Save_Form(Me, FORMNO, -1, 1)
    End Sub

    Private Sub Save_Data(ByRef FILE As String)

        Dim UNIT_PTR As Short

        On Error Resume Next

        UNIT_PTR = FreeFile()
        FileOpen(UNIT_PTR, FILE, OpenMode.Output)
        PrintLine(UNIT_PTR, VER_NO)
        FileClose(UNIT_PTR)

        On Error GoTo 0

        Exit Sub

    End Sub

    Public Sub Get_GC50(ByRef DATAFILE As String)

        Dim GComp As String
        Dim GCode As Short
        Dim UNIT_PTR As Short

        GComp = ""

        On Error Resume Next

        UNIT_PTR = FreeFile()
        FileOpen(UNIT_PTR, DATAFILE, OpenMode.Input)
        Input(UNIT_PTR, GComp)
        FileClose(UNIT_PTR)

        On Error GoTo 0

        Exit Sub

    End Sub

    ''' <summary>
    ''' Opens the editor on the clicked row, whichever column was clicked. A negative row is a
    ''' header click and is ignored. Any edit already open is committed and hidden first.
    ''' </summary>
    Private Sub GRD_Click(ByVal ROW As Short)

        Dim SPTR As Short
        Dim GRD_CELL As DataGridViewCell

        If (ROW < 0) Then Exit Sub

        SPTR = 1
        Call Hide_Edit(SPTR)

        'CLICKED OVER THE CELL
        GRD_CELL = GRD_DEC.Rows(ROW).Cells(EDIT_COL)
        GRD_DEC.CurrentCell = GRD_CELL
        Call Place_Edit(GRD_CELL)

    End Sub

    Private Sub GRD_DEC_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GRD_DEC.CellFormatting
        Dim THISCELL As Object

        ' Editable cells, which exist only in the SETTING column because ITEM is ReadOnly, get the
        ' edit tooltip as they are painted.
        THISCELL = sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex)
        If (THISCELL.readonly = False) Then
            THISCELL.TOOLTIPTEXT = "Select A Cell To Edit A Value"
        End If
    End Sub

    ''' <summary>
    ''' The editor combo sits at fixed coordinates over a cell, so after a scroll it would no longer
    ''' line up. It is committed and hidden instead.
    ''' </summary>
    Private Sub GRD_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GRD_DEC.Scroll
        Dim SPTR As Short

        SPTR = 1
        Call Hide_Edit(SPTR)
    End Sub

    Private Sub LST_DEC_KeyDown(sender As Object, e As KeyEventArgs) Handles LST_DEC.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab

            ' Marking Return as handled keeps the combo from acting on Enter in KeyDown. The Enter
            ' action is done in LST_DEC_KeyPress instead.
            Case Keys.[Return]
                'SPECIAL CASE FOR PROCESSING THE RETURN KEY IN THE COMBO CONTROL
                e.Handled = True
        End Select
    End Sub

    Private Sub LST_DEC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles LST_DEC.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, False)
        Select Case KeyAscii
            ' Enter moves the editor down to the next row's setting through Next_Cell. On the last
            ' row, focus goes to Cancel, which raises LostFocus on the combo.
            Case 13
                LST_DEC_SelectedIndexChanged(sender, New System.EventArgs())
                Call Save_Edit()
                Call Next_Cell(EDIT_ROW, EDIT_COL)

            ' Escape asks Hide_Edit not to save the combo's text into the cell.
            Case 27
                Dim SPTR As Short = 0
                Call Hide_Edit(SPTR)

        End Select
    End Sub

    Private Sub LST_DEC_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_DEC.SelectedIndexChanged
    End Sub

    Private Sub LST_VELUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_VELUS.SelectedIndexChanged
        ' Mirrors the chosen unit into the failed-limit label, because both limits share this one
        ' unit.
        UNITS_VELUS.Text = LST_VELUS.Text
    End Sub

    Private Sub LST_VELUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_VELUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub PREF_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles PREF_LST.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged

        Dim SPTR As Short

        ' All three frames are disabled first, and only the selected tab's frame is re-enabled.
        ' This keeps controls on hidden pages out of the tab order.
        FRM_CHECK.Enabled = False
        FRM_DEC.Enabled = False
        FRM_PREF.Enabled = False

        SPTR = 1
        ' Switching tabs commits and hides any open decimal editor, so the combo is never left
        ' floating over a page that is not shown.
        Call Hide_Edit(SPTR)
        GRD_DEC.ClearSelection()

        With TB
            Select Case .SelectedIndex
                Case 0
                    FRM_CHECK.Enabled = True
                    DAT_VELNORM.Focus()
                Case 1
                    FRM_DEC.Enabled = True
                    GRD_DEC.Focus()
                Case 2
                    FRM_PREF.Enabled = True
                    PREF_LST.Focus()
            End Select
        End With

    End Sub
    ''' <summary>
    ''' A nonzero SAVE first writes the combo text into the cell at EDIT_ROW. EDIT_ROW is then reset,
    ''' so later saving calls leave the cells alone until Place_Edit picks a row again.
    ''' </summary>
    Public Sub Hide_Edit(ByRef SAVE As Short)

        'CHECK FOR SAVING
        If (SAVE) Then Call Save_Edit()
        EDIT_ROW = -1
        'HIDE EDIT BOX & INDICATE NO SPECIAL EDIT OPERATION BUTTON IS ACTIVE
        LST_DEC.Visible = False

    End Sub
    Public Sub Save_Edit()

        Dim GRD_CELL As DataGridViewCell

        'EXIT IF NOT EDITING A VALUE
        If (EDIT_ROW < 0) Then Exit Sub

        'SET GRID CELL TO SAVE NEW INFORMATION
        GRD_CELL = GRD_DEC.Rows(EDIT_ROW).Cells(EDIT_COL)

        'SAVE EDIT BOX VALUE IN GRIDVIEW CELL
        GRD_CELL.Value = MakeStr(LST_DEC.Text)

        ' Yields to the message loop so the grid can repaint the new cell value.
        System.Windows.Forms.Application.DoEvents()

    End Sub
    Public Sub Get_GC60(ByRef DATAFILE As String)

        Dim GComp As String
        Dim GCode As Short
        Dim UNIT_PTR As Short

        GComp = ""

        On Error Resume Next

        UNIT_PTR = FreeFile()
        FileOpen(UNIT_PTR, DATAFILE, OpenMode.Input)
        Input(UNIT_PTR, GComp)
        FileClose(UNIT_PTR)

        On Error GoTo 0

        Exit Sub

    End Sub

    ''' <summary>
    ''' Builds a two-column grid with one row per decimal category. Row r shows DEC(r + 1).CNT, so
    ''' row 0 is DEC(1) and row 17 is DEC(18). Save_Dec reads the rows back by the same position, so
    ''' the two row lists must stay in the same order.
    ''' </summary>
    Public Sub Make_Grid()

        Dim ROW As Short

        With GRD_DEC
            'SET COLUMN COUNT
            .ColumnCount = 2
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(-2147483640)

            'NAME HEADERS
            .Columns(0).Name = "ITEM"
            .Columns("ITEM").HeaderText = "Item..."
            ' A read-only ITEM column leaves SETTING as the only editable column, and only
            ' editable cells get the tooltip in GRD_DEC_CellFormatting.
            .Columns("ITEM").ReadOnly = True
            .Columns("ITEM").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns("ITEM").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns("ITEM").DefaultCellStyle.BackColor = HEADER_CELL

            'NAME HEADERS
            .Columns(1).Name = "SETTING"
            .Columns("SETTING").HeaderText = "Setting..."
            .Columns("SETTING").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns("SETTING").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ROW = 0
            ' Each block raises RowCount by one and then fills the new last row.
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Diameter Values"
            ' Format with no pattern turns the count into plain text, and the editor combo then
            ' looks that text up with Set_List.
            .Item("SETTING", ROW).Value = Format(DEC(1).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Efficiency Values"
            .Item("SETTING", ROW).Value = Format(DEC(2).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Elevation Values"
            .Item("SETTING", ROW).Value = Format(DEC(3).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Energy Values"
            .Item("SETTING", ROW).Value = Format(DEC(4).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Expansion Factor Values"
            .Item("SETTING", ROW).Value = Format(DEC(5).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Flow Rate Values"
            .Item("SETTING", ROW).Value = Format(DEC(6).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "General Values"
            .Item("SETTING", ROW).Value = Format(DEC(7).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Heat Content Values"
            .Item("SETTING", ROW).Value = Format(DEC(8).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Length Values"
            .Item("SETTING", ROW).Value = Format(DEC(9).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Pressure Values"
            .Item("SETTING", ROW).Value = Format(DEC(10).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Roughness Values"
            .Item("SETTING", ROW).Value = Format(DEC(11).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Specific Gravity Values"
            .Item("SETTING", ROW).Value = Format(DEC(12).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Temperature Values"
            .Item("SETTING", ROW).Value = Format(DEC(13).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Velocity Values"
            .Item("SETTING", ROW).Value = Format(DEC(14).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Viscosity Values"
            .Item("SETTING", ROW).Value = Format(DEC(15).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Volume Values"
            .Item("SETTING", ROW).Value = Format(DEC(16).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Weight Values"
            .Item("SETTING", ROW).Value = Format(DEC(17).CNT)

            ROW = ROW + 1
            .RowCount = ROW + 1
            .Item("ITEM", ROW).Value = "Z Factor (Compressibility) Values"
            .Item("SETTING", ROW).Value = Format(DEC(18).CNT)

            ' Clears the default selection so no row looks highlighted before the user picks one.
            .ClearSelection()

        End With
    End Sub
    ''' <summary>
    ''' Reads each SETTING cell by row position into DEC(row + 1).CNT and rebuilds its FORMAT_STR
    ''' with Set_Dec. Every SETTING cell must hold text that CInt accepts, because CInt raises an
    ''' error on empty or non-numeric text.
    ''' </summary>
    Public Sub Save_Dec()

        Dim ROW As Short
        Dim SPTR As Short

        SPTR = 1
        ' Commits the open editor first so the row being edited is read with its new value.
        Call Hide_Edit(SPTR)

        With GRD_DEC
            ROW = 0
            DEC(1).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(1).FORMAT_STR = Set_Dec(DEC(1).CNT)
            ROW = ROW + 1
            DEC(2).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(2).FORMAT_STR = Set_Dec(DEC(2).CNT)
            ROW = ROW + 1
            DEC(3).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(3).FORMAT_STR = Set_Dec(DEC(3).CNT)
            ROW = ROW + 1
            DEC(4).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(4).FORMAT_STR = Set_Dec(DEC(4).CNT)

            ROW = ROW + 1
            DEC(5).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(5).FORMAT_STR = Set_Dec(DEC(5).CNT)
            ROW = ROW + 1
            DEC(6).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(6).FORMAT_STR = Set_Dec(DEC(6).CNT)
            ROW = ROW + 1
            DEC(7).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(7).FORMAT_STR = Set_Dec(DEC(7).CNT)
            ROW = ROW + 1
            DEC(8).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(8).FORMAT_STR = Set_Dec(DEC(8).CNT)

            ROW = ROW + 1
            DEC(9).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(9).FORMAT_STR = Set_Dec(DEC(9).CNT)
            ROW = ROW + 1
            DEC(10).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(10).FORMAT_STR = Set_Dec(DEC(10).CNT)
            ROW = ROW + 1
            DEC(11).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(11).FORMAT_STR = Set_Dec(DEC(11).CNT)
            ROW = ROW + 1
            DEC(12).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(12).FORMAT_STR = Set_Dec(DEC(12).CNT)

            ROW = ROW + 1
            DEC(13).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(13).FORMAT_STR = Set_Dec(DEC(13).CNT)
            ROW = ROW + 1
            ' Row 13 is the velocity count, and SetPref_Load uses it to format the two velocity
            ' limits.
            DEC(14).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(14).FORMAT_STR = Set_Dec(DEC(14).CNT)
            ROW = ROW + 1
            DEC(15).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(15).FORMAT_STR = Set_Dec(DEC(15).CNT)
            ROW = ROW + 1
            DEC(16).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(16).FORMAT_STR = Set_Dec(DEC(16).CNT)

            ROW = ROW + 1
            DEC(17).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(17).FORMAT_STR = Set_Dec(DEC(17).CNT)
            ROW = ROW + 1
            DEC(18).CNT = CInt(.Item("SETTING", ROW).Value)
            DEC(18).FORMAT_STR = Set_Dec(DEC(18).CNT)
        End With
    End Sub

    Private Sub GRD_DEC_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GRD_DEC.CellClick
        Call GRD_Click(e.RowIndex)
    End Sub

    Private Sub GRD_DEC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GRD_DEC.KeyPress
        Dim KEY_CODE As Short
        KEY_CODE = Form_Key_Press_Clear(Me, e, False)
        ' Only Enter opens the editor on the current row. Return was already marked handled in
        ' GRD_DEC_KeyDown, so the grid itself does not move down a row.
        If (KEY_CODE <> 13) Then Exit Sub
        Call GRD_Click(GRD_DEC.CurrentCell.RowIndex)
    End Sub

    Private Sub GRD_DEC_KeyDown(sender As Object, e As KeyEventArgs) Handles GRD_DEC.KeyDown
        Select Case e.KeyCode
            ' Tab and Shift+Tab leave the grid for the next or previous control instead of
            ' stepping between cells. Marking the key handled stops the grid's own cell
            ' navigation.
            Case Keys.Tab
                If e.Shift Then
                    ' Shift+Tab is pressed, select previous control
                    Me.SelectNextControl(sender, False, True, True, True)
                Else
                    ' Only Tab is pressed, select next control
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
                e.Handled = True

            Case Keys.Return
                e.Handled = True

        End Select
    End Sub

    Private Sub SetPref_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The designer leaves all three frames enabled, and selecting the first tab at design time
        ' raises no change. Running the tab handler once when the form is shown applies the
        ' enable-and-focus rules for the starting tab.
        Call TB_SelectedIndexChanged(sender, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Moves the editor one row down in column COL. For example, with 18 rows, ROW 16 moves to row
    ''' 17, while ROW 17 is the last row and sends focus to Cancel.
    ''' </summary>
    Public Sub Next_Cell(ByVal ROW As Short, ByVal COL As Short)

        ' END OF MATRIX. MOVE TO THE CONTROL BUTTON
        If (ROW < GRD_DEC.RowCount - 1) Then
            GRD_DEC.CurrentCell = GRD_DEC.Item(COL, ROW + 1)
            Call Place_Edit(GRD_DEC.CurrentCell)
        Else
            CMD_CANCEL.Focus()
        End If

    End Sub
    Private Sub Place_Edit(ByRef GRD_CELL As System.Windows.Forms.DataGridViewCell)

        Dim XSTR As String
        Dim I, X, Y, W As Short
        Dim RECT As Rectangle

        'GET X/Y LOCATION OF CELL
        EDIT_ROW = GRD_CELL.RowIndex
        ' Passing True for cutOverflow gives the visible part of the cell. LST_DEC and GRD_DEC
        ' share FRM_DEC as their parent, so adding the grid's Left and Top gives the combo's
        ' position in that same space.
        RECT = GRD_DEC.GetCellDisplayRectangle(EDIT_COL, EDIT_ROW, True)

        With LST_DEC
            On Error Resume Next
            .Left = RECT.Location.X + GRD_DEC.Left
            .Top = RECT.Location.Y + GRD_DEC.Top
            .Width = RECT.Width
            On Error GoTo 0

            ' The cell's current text selects the matching entry in the combo, so the editor opens
            ' showing the existing count.
            XSTR = GRD_DEC.Rows(EDIT_ROW).Cells(EDIT_COL).Value
            Call Set_List(LST_DEC, XSTR)
            GRD_DEC.Rows(EDIT_ROW).Cells(EDIT_COL).Value = XSTR

            .Visible = True
            ' Focusing the combo matters because leaving it raises LST_DEC_LostFocus, which
            ' commits and hides the edit.
            .Focus()
        End With

    End Sub

    Private Sub LST_DEC_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles LST_DEC.LostFocus
        ' Leaving the combo by any route saves its text into the cell at EDIT_ROW and hides it.
        Dim SPTR As Short = 1
        Call Hide_Edit(SPTR)
    End Sub


End Class
