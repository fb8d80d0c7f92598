Option Strict Off
Option Explicit On
Partial Friend Class CalcHDD
  Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

#End Region

  'Button Onclick Settings

  'Local Data Variables

  'Form Closing Variables

  'Constants


  ''' <summary>
  ''' Shared by four Back buttons, one per wizard tab, so every page steps back through TB the same
  ''' way.
  ''' </summary>
  Private Sub CMD_BACK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK2.Click, CMD_BACK5.Click, CMD_BACK1.Click, CMD_BACK4.Click
    FNCT_FORMS.Tab_Back(TB)
  End Sub


  Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
    ' Old results are wiped first and CHANGED is set, so a failed calculation never leaves stale
    ' pull forces on screen.
    Clear_Form()
    CALC_OK = 1
    Calculate()
  End Sub


  Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
    Clear_All()
  End Sub


  Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
    ' VB And evaluates both sides, which is harmless here. A file that was never named closes
    ' without a prompt. Answering No closes without saving.
    If FILENAME <> "" And CHANGED <> 0 Then
      Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "LantaNia Message...")
        Case MsgBoxResult.Cancel
          Exit Sub
        Case MsgBoxResult.Yes
          Save_Data(FILENAME)
      End Select
    End If
    ' Zero tells FormClosed to write the current inputs to the form's .ini file.
    CANCEL_OK = 0
    Me.Close()
  End Sub


  Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
    ' One makes FormClosed skip the .ini save. The active tab is still stored through Save_Form.
    CANCEL_OK = 1
    Me.Close()
  End Sub


  Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
    ' The help document is chosen by the form's Name, the same key used to enable CMD_HELP at
    ' load.
    FNCT_HELP.Show_Help_PDF(Me.Name)
  End Sub


  Private Sub CMD_NEXT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT2.Click, CMD_NEXT5.Click, CMD_NEXT1.Click, CMD_NEXT4.Click
    FNCT_FORMS.Tab_Next(TB)
  End Sub


  Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
    ' These fields are the ones Save_Data writes as the last five lines of each saved file.
    FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
  End Sub


  Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
    ' The 1 and FILE_EXT select the open mode and the .hdd filter. Only on success are the caption
    ' and outputs reset; the chart is cleared either way.
    If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
      CALC_OK = 0
      Clear_Form()
      Me.Text = "Horizontal Directional Drilling" & " - " & LCase(FILENAME) & "..."
    End If
    Clear_Chart()
  End Sub


  Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click
    'Show Data For Selected Pipe To User
    Dim PIPE_IDX As Short
    ' Get_Pipe_Idx returns -1 when the size/type code is not in the pipe table.
    PIPE_IDX = FNCT_PROP.Get_Pipe_Idx(DAT_LST_OD.Text)
    If PIPE_IDX <> -1 Then
      FNCT_APP.Show_Device(0, 0, PIPE_IDX, "", "", "", "", "")
    Else
      MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
    End If
  End Sub


  Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
    ' The print setup dialog reports a cancel through the global APP_CANCEL, so a nonzero value
    ' aborts before printing.
    SetPrint.ShowDialog()
    If APP_CANCEL <> 0 Then Exit Sub
    FNCT_PRINT.Print_Calc(Me)
  End Sub


  Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
    ' File_IO returns "CANCEL" when the user backs out, and only then is nothing written and the
    ' caption kept.
    If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
      Save_Data(FILENAME)
      Me.Text = "Horizontal Directional Drilling" & " - " & LCase(FILENAME) & "..."
    End If
  End Sub


  Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
    ' Seeds the selector with the current pipe code. The dialog returns its choice in the same
    ' global.
    PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
    SelectPipe.ShowDialog()
    If APP_CANCEL = 0 Then
      '-- One has been selected, So Update Form With It
      FNCT_LIST.Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)
    End If
  End Sub


  Private Sub CMD_mod_elst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_MOD.Click
    ' Value and unit travel to and from SelectData through the shared SET_SELECT_* globals. Style
    ' 10 picks the modulus table.
    SET_SELECT_VAL = DAT_MODULUS.Text
    SET_SELECT_UNIT = UNIT_LST_SUS.Text
    SET_SELECT_STYLE = 10
    SelectData.ShowDialog()
    ' On cancel, neither the modulus nor its unit is touched, and no recalculation check runs.
    If APP_CANCEL <> 0 Then Exit Sub
    DAT_MODULUS.Text = SET_SELECT_VAL
    FNCT_LIST.Set_List(UNIT_LST_SUS, SET_SELECT_UNIT)
    CK_Calc()
  End Sub


  Private Sub CMD_pois_rat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_PR.Click
    SET_SELECT_VAL = DAT_POISSON.Text
    ' Style 19 selects Poisson's ratio. It is unitless, so only SET_SELECT_VAL is exchanged.
    SET_SELECT_STYLE = 19
    SelectData.ShowDialog()
    If APP_CANCEL <> 0 Then Exit Sub
    DAT_POISSON.Text = SET_SELECT_VAL
    CK_Calc()
  End Sub


  Private Sub DAT_LST_OD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
    Dim PIPE_D As Single
    Dim PIPE_DI As Single
    Dim PIPE_W As Single
    Dim PIPE_ROUGH As Single
    Dim PIPE_EFF As Single
    Dim PIPE_SMYS As Single
    Dim PIPE_ST As String
    Dim Units_Desired As String
    Dim Old_Value As Single

    Clear_Form()

    PIPE_ST = DAT_LST_OD.Text
    ' Find_D fills the pipe dimensions by reference and returns False for an unknown code, in
    ' which case the thickness box is left as is but unflagged.
    If FNCT_PROP.Find_D(PIPE_ST, PIPE_D, PIPE_W, PIPE_DI, PIPE_ROUGH, PIPE_EFF, PIPE_SMYS) Then
      Units_Desired = UNIT_LST_DUS.Text
      ' The stored wall is divided by the DUS factor for the chosen unit. For example, a wall of
      ' 0.5 with a factor of 2 shows 0.25, with digits set by DEC(1). Writing the box fires
      ' DAT_THICK_TextChanged, which runs Clear_Form again.
      DAT_THICK.Text = Format(PIPE_W / FNCT_CALCFACT.Calc_Fact("DUS", Units_Desired, Old_Value), DEC(1).FORMAT_STR)
      ' Flag 1 marks the thickness as taken from pipe data, and typing a pipe code resets it to 0.
      Call FNCT_FORMS.Set_Calc(DAT_THICK, 1, 0, TT)
    Else
      Call FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
    End If
  End Sub


  Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
    ' Typing a code by hand means the thickness no longer matches a looked-up pipe, so the
    ' computed flag is dropped at once. Enter then runs CK_Calc.
    Call FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
    If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
  End Sub


  Private Sub DAT_THICK_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.TextChanged
    ' Any edit to the wall thickness invalidates existing results.
    Clear_Form()
  End Sub


  Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
    FNCT_FORMS.Form_Got_Focus(DAT_THICK)
  End Sub


  Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
    If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
  End Sub


  ''' <summary>
  ''' FORM_LOADING stays 1 until the last line, so change events raised while lists are filled and
  ''' saved values restored do not clear outputs.
  ''' </summary>
  Private Sub CalcHDD_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Dim ICTL As Integer

    CALC_OK = 0
    FORM_LOADING = 1
    CALC_DONE = 0
    Me.CMD_CALC.Text = "*** Ca&lculate ***"

    '-- Place FORM
    Call FNCT_FORMS.Place_Form(Me, CALC_FORMNO, 0.5, 0.5, 1, 0)
    Call FNCT_HELP.Enable_Help_CMD(Me.Name, Me.CMD_HELP)

    APPFORM(CALC_FORMNO).STYLE = 1

    ' DEC(33) formats with no decimals and DEC(32) with three.
    DEC(33).FORMAT_STR = Set_Dec(0)
    DEC(32).FORMAT_STR = Set_Dec(3)
    LOADING = -1

    LBL_GRF_NT_COMPUTED.Visible = True

    '-- MAKE LIST
    Call FNCT_LIST.Make_List_Prop(DAT_LST_OD, "PIPE", -1)
    '-- MAKE LIST
    Call FNCT_LIST.Make_List_Units(UNIT_LST_DUS, "DUS", -1)
    '-- MAKE LIST
    Call FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "PUS", -1)
    '-- MAKE LIST
    Call FNCT_LIST.Make_List_Units(UNIT_LST_LUS, "LUS", -1)
    '-- MAKE RADIUS LIST
    Call FNCT_LIST.Make_List_Units(UNIT_LST_RADIUS, "LUS", -1)

    '-- MAKE LIST
    Call FNCT_LIST.Make_List_Units(UNIT_LST_LUS, "LUS", -1)
    '-- MAKE LIST
    Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
    '-- MAKE DENSITY UNIT LIST
    Call FNCT_LIST.Make_List_Units(UNIT_LST_DENUS, "DENSITY_WT", -1)
    '--MAKE DENSITY UNIT LIST #2
    Call FNCT_LIST.Make_List_Units(UNIT_LST_DENUS2, "DENSITY_WT", -1)
    '-- MAKE FORCE UNIT LIST
    Call FNCT_LIST.Make_List_Units(UNIT_LST_FORCEUS, "WTUS", -1)
    '-- MAKE ANGLE UNIT LIST
    Call Make_List_Units_Angle(UNIT_LST_ANGLEUS, "ANGLE", -1)

    '-- ADD LIST ITEMS
    With LST_METHOD
      ' Only one method is offered, with item data 0. Save_Data stores this item data rather than
      ' the text.
      .Items.Add(New FNCT_LIST.LISTITEM("Plastics Pipe Institute - Horizontal Directional Drilling For PE Pipe", 0))
    End With

    ' Both pull-force boxes get a distinct background, setting them apart from input fields.
    DAT_MAXPULL.BackColor = Set_VB_Color(&H80FFFF)
    DAT_PULLALLOW.BackColor = Set_VB_Color(&H80FFFF)

    With GRD
      .ColumnCount = 3
      .DefaultCellStyle.SelectionBackColor = FNCT_COLOR.ROW_HILIT_SYS
      .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
      .SelectionMode = DataGridViewSelectionMode.FullRowSelect
      .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
      .RowHeadersVisible = False
      .Columns(0).HeaderText = "Value Type"
      .Columns(1).HeaderText = "Value"
      .Columns(2).HeaderText = "Limit Value"
      ' The label column is weighted 200 against the default of 100 for the others, so it takes
      ' half the grid width.
      .Columns(0).FillWeight = 200.0
      For ICTL = 0 To .Columns.Count - 1
        ' Programmatic sort mode stops header clicks from reordering result rows.
        .Columns(ICTL).SortMode = DataGridViewColumnSortMode.Programmatic
      Next
    End With

    With GRD_STA
      .ColumnCount = 2
      .DefaultCellStyle.SelectionBackColor = FNCT_COLOR.ROW_HILIT_SYS
      .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
      .SelectionMode = DataGridViewSelectionMode.FullRowSelect
      .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
      .RowHeadersVisible = False
      ' Unlike GRD, this grid sets column Name rather than HeaderText.
      .Columns(0).Name = "Value Type"
      .Columns(1).Name = "Value"
      For ICTL = 0 To .Columns.Count - 1
        .Columns(ICTL).SortMode = DataGridViewColumnSortMode.Programmatic
      Next
      ' Kept hidden until results are computed, as Clear_Form also enforces.
      .Visible = False
    End With
    LBL_LOPROF.Visible = False
    LBL_STAT_NT_COMPUTED.Visible = True

    'Initialize Form
    Call FNCT_FORMS.Form_Initialize(Me, CALC_VERNO, FRM_INI_PATH)

    ' Input changes made after this point go through Clear_Form in full.
    LOADING = 0
    FIRST_PAINT = -1
    FORM_LOADING = 0
  End Sub


  ''' <summary>
  ''' The .ini write reuses the Save_Data layout, so the form's last inputs are kept in the same
  ''' format as a calculation file.
  ''' </summary>
  Private Sub CalcHDD_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    'Save Form Active Tab Info
    If CANCEL_OK = 0 Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")

    'Save Active Tab
    Call FNCT_FORMS.Save_Form(Me, CALC_FORMNO, TB.SelectedIndex, 1)

  End Sub

  ''' <summary>
  ''' Writes a fixed line order that any reader must follow: version tag, PRGM_VER, pipe code,
  ''' fourteen numeric inputs in alphabetical control order, method item data, nine unit names, then
  ''' title, project, prepared by, reviewed by and notes. WriteLine stores numbers in delimited
  ''' form, while PrintLine writes raw text.
  ''' </summary>
  Public Sub Save_Data(ByRef FILE As String)
    Dim FFN As Short
    ' Any error from opening or writing stops the save, closes the file and shows a message.
    On Error GoTo SAVE_ERR
    '-- Get A Valid File Number
    FFN = FreeFile()
    '-- Open File
    FileOpen(FFN, FILE, OpenMode.Output)
    ' The tag goes first so a file can be identified as an HDD calculation before the rest is
    ' read.
    PrintLine(FFN, CALC_VERNO)
    PrintLine(FFN, PRGM_VER)
    PrintLine(FFN, DAT_LST_OD.Text)
    WriteLine(FFN, CVal(DAT_DEPTH.Text))
    WriteLine(FFN, CVal(DAT_ENTRY_ANGLE.Text))
    WriteLine(FFN, CVal(DAT_ENTRY_LENGTH.Text))
    WriteLine(FFN, CVal(DAT_EXIT_ANGLE.Text))
    WriteLine(FFN, CVal(DAT_INTERVAL.Text))
    WriteLine(FFN, CVal(DAT_MODULUS.Text))
    WriteLine(FFN, CVal(DAT_OBST_LENGTH.Text))
    WriteLine(FFN, CVal(DAT_PIPE_DENSITY.Text))
    WriteLine(FFN, CVal(DAT_POISSON.Text))
    WriteLine(FFN, CVal(DAT_RADIUS.Text))
    WriteLine(FFN, CVal(DAT_SLURRY_COEFF.Text))
    WriteLine(FFN, CVal(DAT_SLURRY_DENSITY.Text))
    WriteLine(FFN, CVal(DAT_SOIL_COEFF.Text))
    WriteLine(FFN, CVal(DAT_THICK.Text))
    PrintLine(FFN, Get_List_Itemdata(LST_METHOD))
    PrintLine(FFN, UNIT_LST_ANGLEUS.Text)
    PrintLine(FFN, UNIT_LST_DENUS.Text)
    PrintLine(FFN, UNIT_LST_DENUS2.Text)
    PrintLine(FFN, UNIT_LST_DUS.Text)
    PrintLine(FFN, UNIT_LST_FORCEUS.Text)
    PrintLine(FFN, UNIT_LST_LUS.Text)
    PrintLine(FFN, UNIT_LST_RADIUS.Text)
    PrintLine(FFN, UNIT_LST_SUS.Text)
    PrintLine(FFN, UNIT_LST_ZUS.Text)
    PrintLine(FFN, LOCAL_TITLE)
    PrintLine(FFN, LOCAL_PROJECT)
    PrintLine(FFN, LOCAL_PREPARED)
    PrintLine(FFN, LOCAL_REVIEWED)
    PrintLine(FFN, LOCAL_NOTES)
    FileClose(FFN)
    On Error GoTo 0
    Exit Sub
SAVE_ERR:
    MsgBox("Unable To Save Calculation File." & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, "LantaNia Warning...")
    Resume SAVE_CLOSE
SAVE_CLOSE:
    On Error Resume Next
    FileClose(FFN)
    On Error GoTo 0
  End Sub

  'Perform Form Cleanup - Typically After Form Data Changed
  Public Sub Clear_Form()
    CHANGED = 1
    ' CHANGED is set even during loading. Only the clearing of outputs is skipped.
    If FORM_LOADING <> 0 Then Exit Sub
    ' Only methods 0 and 1 clear the two pull-force boxes. Other CALC_METHOD values leave them as
    ' they are.
    Select Case CALC_METHOD
      Case 0, 1
        DAT_MAXPULL.Text = ""
        DAT_PULLALLOW.Text = ""
    End Select
    Clear_Chart()
    GRD_STA.Rows.Clear()
    LBL_LOPROF.Visible = False
    GRD_STA.Visible = False
    LBL_STAT_NT_COMPUTED.Visible = True
    ' Copy and save of the chart and stats stay disabled until new results exist.
    MENU_COPY_GRF.Enabled = False
    MENU_SAVE_GRF.Enabled = False
    MENU_COPY_STA.Enabled = False
    GRD.Rows.Clear()
    CALC_DONE = 0
    ' The starred caption signals that results are out of date and a calculation is needed.
    CMD_CALC.Text = "*** Ca&lculate ***"
  End Sub

End Class
