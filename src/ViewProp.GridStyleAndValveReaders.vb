Partial Friend Class ViewProp
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Chooses how the current cell is edited from its column name: some columns are never edited,
  ''' Yes/No columns flip in place, list-backed columns get a freshly built dropdown (COL_TYPE 0),
  ''' and all others fall through to a plain text edit (COL_TYPE 1), which Place_Edit then positions
  ''' over the cell.
  ''' </summary>
  Public Sub Grid_Edit_Style(ByVal GRD As DataGridView, ByVal DAT As TextBox, ByVal LST As ComboBox)
    '------------------------------------------------------------------------------------------------------------
    ' Purpose: Check if the current cell should use a combobox and make the list.
    '------------------------------------------------------------------------------------------------------------
    ' Vars In: Grid object where cell is.
    '          Textbox object for data and combo for dropdown.
    ' Vars Out: show combo if old style
    '------------------------------------------------------------------------------------------------------------
    ' Call from: CELL_KEYUP, CELL_WRITE_STYLE
    ' Calls: Place_Edit
    '------------------------------------------------------------------------------------------------------------
    ' Date created: 08/01/02
    '------------------------------------------------------------------------------------------------------------
    Dim CVAL As String
    Dim CLR As DataGridViewCell
    Dim COL_TYPE As Short
    '------------------------------------------------------------------------------------------------------------

    CLR = GRD.CurrentCell
    ' CStr turns an empty (Nothing) cell into an empty string, so the Yes/No toggle below never
    ' sees Nothing.
    CVAL = CStr(CLR.Value)

    'ALWAYS RESET THE COMBOBOX LIST !
    LST.Items.Clear()
    'Assume a text edit.
    COL_TYPE = 1
    'Look up column for type of edit.
    Select Case GRD.Columns(CLR.ColumnIndex).Name
      ' Returning early skips Place_Edit, so the cell is left as it is and no editor is shown.
      Case "ID", "SIZE_TYPE" 'No edit.
        Exit Sub
      Case "REC" 'No edit.
        Exit Sub
      ' Any value other than "Yes", including an empty cell, becomes "Yes", and "Yes" becomes
      ' "No"; the new value is written straight to the cell and no editor opens.
      Case "DISPLAY", "SIZE_OK" '2 option, just swap values
        If CVAL = "Yes" Then CVAL = "No" Else CVAL = "Yes"
        CLR.Value = CVAL
        CHANGE_MADE = 1
        Exit Sub

      ' Each list-backed case rebuilds LST from its named source and sets COL_TYPE to 0, so
      ' Place_Edit shows the combo instead of the text box.
      Case "FIT_TYPE"
        Make_List_Pipe(LST, "FITTING_TYPE", 1)
        COL_TYPE = 0

      Case "MATERIAL"
        Make_List_Pipe(LST, "MTRL", 1)
        COL_TYPE = 0

      Case "V_EQ"
        Make_List_Prop(LST, "EQ_VALVE", 1)
        COL_TYPE = 0

      Case "REG_EQC", "REG_EQF"
        Make_List_Prop(LST, "EQ_REG", 1)
        COL_TYPE = 0

      Case "REG_TABLEC", "REG_TABLEF"
        Make_List_Prop(LST, "REG_SIZE_TABLE", 1)
        COL_TYPE = 0

      Case "RLF_EQ"
        Make_List_Prop(LST, "EQ_RLF", 1)
        COL_TYPE = 0

      Case "MTR_TYPE"
        Make_List_Prop(LST, "EQ_METER", 1)
        COL_TYPE = 0

      Case "EFV_TABLE"
        Make_List_Prop(LST, "EFV_DAT", 1)
        COL_TYPE = 0

      Case "COMP_EQ"
        Make_List_Prop(LST, "EQ_COMP", 1)
        COL_TYPE = 0

      Case "ANO_MTRL"
        Make_List_Prop(LST, "ANODE_MTRL", 1)
        COL_TYPE = 0

      ' The size-group list is offered only when TBL_IDX is 0; for any other table the column is
      ' not editable and Place_Edit is skipped.
      Case "SIZE_GRP"
        Select Case TBL_IDX
          Case 0
            Make_List_Prop(LST, "SIZE_GROUP_ALL", 1)
            COL_TYPE = 0
          Case Else
            Exit Sub
        End Select

      Case "DUS"
        Make_List_Units(LST, "DUS", 1)
        COL_TYPE = 0

      Case "DUS_RLF"
        Make_List_Units(LST, "DUS_LUT", 1)
        COL_TYPE = 0

      Case "FACTUS"
        Make_List_Units(LST, "VOLUS", 1)
        COL_TYPE = 0

      Case "FUELUS"
        Make_List_Units(LST, "FUEL", 1)
        COL_TYPE = 0

      Case "IUS"
        Make_List_Units(LST, "ICAP", 1)
        COL_TYPE = 0

      Case "LUS"
        Make_List_Units(LST, "LUS", 1)
        COL_TYPE = 0

      Case "POWERUS"
        Make_List_Units(LST, "POWER", 1)
        COL_TYPE = 0

      ' Several pressure-unit columns share one list, so adding a pressure column here only needs
      ' its name added to this case.
      Case "PUS", "SUS", "DPUS", "PBUS"
        Make_List_Units(LST, "PUS", 1)
        COL_TYPE = 0

      Case "QUS"
        Make_List_Units(LST, "QUS", 1)
        COL_TYPE = 0

      Case "TUS", "TBUS"
        Make_List_Units(LST, "TUS", 1)
        COL_TYPE = 0

      Case "VELUS"
        Make_List_Units(LST, "VELUS", 1)
        COL_TYPE = 0

      Case "WTUS"
        Make_List_Units(LST, "WTUS", 1)
        COL_TYPE = 0

      Case "RTUS"
        Make_List_Units(LST, "DISRT", 1)
        COL_TYPE = 0

      ' The list name comes from the SPEC field rather than a literal, so this column's choices
      ' follow whatever SPEC holds.
      Case "SPEC"
        Make_List_Prop(LST, SPEC, 1)
        COL_TYPE = 0

      ' For TBL_IDX 5 these columns are locked; for every other table they fall through with
      ' COL_TYPE still 1 and get a text edit.
      Case "MIN_ID", "MAX_ID"
        Select Case TBL_IDX
          Case 5
            Exit Sub
        End Select

      ' Unlisted columns keep COL_TYPE 1, so they get a text edit with the combo list left empty
      ' by the earlier clear.
      Case Else 'Do nothing.
    End Select
    ' If cell has a combobox, show it in edit mode.
    Place_Edit(GRD, CLR, LST, DAT, COL_TYPE)

  End Sub

  ''' <summary>
  ''' Clears the last highlight recorded for table IDX, then highlights the current row only when
  ''' the current cell is in the first column; the highlighted row is remembered in HILIT_IDX(IDX)
  ''' so the next call can restore it. GRD.CurrentCell must not be Nothing.
  ''' </summary>
  Public Sub Hilit_Row(ByRef GRD As DataGridView, ByVal IDX As Short)
    '------------------------------------------------------------------------------------------------------------
    ' Purpose: Highlight current row (in place), keep track of the highlighted row #.
    '------------------------------------------------------------------------------------------------------------
    ' Vars In: Reference to GRD.
    '          IDX for table number to hilight
    '------------------------------------------------------------------------------------------------------------
    ' Call from: FRM_MAIN.DoSelect
    '------------------------------------------------------------------------------------------------------------
    ' Date created: 09/18/07
    '------------------------------------------------------------------------------------------------------------
    'Type declarations.
    Dim CELL As DataGridViewCell
    Dim ROW As DataGridViewRow

    ' A stored value of -1 means nothing is highlighted, so there is nothing to restore.
    If HILIT_IDX(IDX) >= 0 Then
      'First remove old highlight.
      ROW = GRD.Rows(HILIT_IDX(IDX))
      For Each CELL In ROW.Cells
        ' Read-only cells go back to the fixed color from Set_VB_Color and editable cells go back
        ' to the default, so restoring a row keeps locked cells looking locked.
        If CELL.ReadOnly = True Then
          CELL.Style.BackColor = Set_VB_Color(8454143)
        Else
          CELL.Style.BackColor = Control.DefaultBackColor
        End If
        CELL.Style.ForeColor = Control.DefaultForeColor
      Next
    End If

    'Hilight new row, row idx column only.
    If GRD.CurrentCell.ColumnIndex = 0 Then
      'Reset to system hilight color.
      ROW = GRD.CurrentRow
      ' Every cell in the row is painted, not just the clicked cell, so the whole row reads as
      ' selected.
      For Each CELL In ROW.Cells
        CELL.Style.BackColor = SystemColors.Highlight
        CELL.Style.ForeColor = SystemColors.HighlightText
      Next
      'Select the whole row.
      HILIT_IDX(IDX) = ROW.Index()
    Else
      'No highlight.
      HILIT_IDX(IDX) = -1
    End If
  End Sub

  ''' <summary>
  ''' Opens a valve table file, picks a reader from its extension and header, fills GRD_PROP from
  ''' START_ROW, and then applies the lock flag from the header. Returns 0 on success and -1 for an
  ''' unknown header or a GC.6.0 file that cannot be read; a missing file also returns 0 and leaves
  ''' the grid untouched.
  ''' </summary>
  Public Function Read_Valve(ByRef START_ROW As Short, ByRef FILE_NAME As String) As Short
    '------------------------------------------------------------------------------------------------------------
    ' Purpose: Read the default Valve table (txt file) into the grid.
    '------------------------------------------------------------------------------------------------------------
    ' Vars In: None.
    ' Vars Out: VB.Grid.
    ' Vars Passed: Ref to START_ROW as Short.
    '              File name to use.
    '------------------------------------------------------------------------------------------------------------
    ' Called by: GRD_WRITE_STYLE
    ' Calls: Read_Vlv_GC60, Read_Vlv_GC53
    '        Set_Lock
    '------------------------------------------------------------------------------------------------------------
    ' Date created: 04/15/10
    ' Date revised: 07/15/18
    '------------------------------------------------------------------------------------------------------------
    'Type declarations.
    Dim ERR_STAT As Short, VSN_NO As String
    Dim VLOCK As String
    Dim TBL_LOCK As Short, FILE_EXT As String
    '------------------------------------------------------------------------------------------------------------

    ' Init function.
    VSN_NO = ""
    VLOCK = "0"
    ERR_STAT = 0
    '
    ' TEST FOR DB EXISTING ! ***************************************************************
    If My.Computer.FileSystem.FileExists(FILE_NAME) = False Then
      ' Exit Function runs before Read_Valve is assigned, so the caller gets the default 0 and
      ' carries on with an empty table; the wait state is never switched on on this path.
      MsgBox("Valve Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical, "LantaNia Error...")
      Exit Function
    End If

    ' CHECK NOT NEW VERSION ********************************************************************
    FILE_EXT = Get_Ext(FILE_NAME)
    ' Any extension other than LST (in any letter case) is treated as a newer file with a text
    ' header; LST files go to the GC40 reader without reading a header.
    If UCase(FILE_EXT) <> "LST" Then

      Dim DAT() As String
      Using FF As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(FILE_NAME)
        'This reads the header version & type.
        FF.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.FixedWidth
        ' The first line is read as two fixed-width fields: 10 characters of version text and a
        ' 1-character lock flag.
        FF.FieldWidths = New Integer() {10, 1}
        ' If the header cannot be read, VSN_NO stays empty and VLOCK stays "0", so the Select
        ' below reports an unsupported format.
        Try
          DAT = FF.ReadFields
          VSN_NO = MakeStr(DAT(0))
          VLOCK = DAT(1)
        Catch ex As Exception
        End Try
      End Using

      ' Both readers take a random-access record layout with a leading record; GC.5.3 differs only
      ' in converting the legacy unit strings.
      Select Case VSN_NO
        Case "GC.6.0"
          Set_App_Wait(True)
          Try
            Read_Vlv_GC60(START_ROW, FILE_NAME)
          Catch ex As Exception
            MsgBox("Valve Property Table File Could Not Be Read.", MsgBoxStyle.Critical, "LantaNia Error...")
            ERR_STAT = -1
            GoTo FNCT_EXIT
          End Try
        Case "GC.5.3"
          Set_App_Wait(True)
          Read_Vlv_GC53(START_ROW, FILE_NAME)
        Case Else
          MsgBox("Unsupported Valve Property Table Format.", MsgBoxStyle.Critical, "LantaNia Error...")
          ERR_STAT = -1
          ' Jumping to FNCT_EXIT skips Set_Lock, so a rejected file leaves the lock state
          ' unchanged, but the wait state is still cleared.
          GoTo FNCT_EXIT
      End Select
      ' IF VERSION OLD GC40 TABLE ***************************************************************
    Else
      Set_App_Wait(True)
      Read_Vlv_GC40(START_ROW, FILE_NAME)
    End If

    ' READ LOCK STATUS ***************************************************************
    TBL_LOCK = CShort(Val(VLOCK))
    Set_Lock(TBL_LOCK)

FNCT_EXIT:
    ' Every path that switched the wait state on passes through here, so it is always turned off
    ' again.
    Set_App_Wait(False)

    ' RETURN ERROR STATUS ***************************************************************
    Read_Valve = ERR_STAT

    Exit Function
  End Function

  ''' <summary>
  ''' Reads fixed-length valve records from a random-access file into GRD_PROP, one grid row per
  ''' record after the first. START_ROW -1 replaces the grid's contents; any other value inserts the
  ''' records at that row, or appends them when START_ROW is the last row.
  ''' </summary>
  Public Sub Read_Vlv_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
    '------------------------------------------------------------------------------------------------------------
    ' Purpose: Read the Valve table (LUT file v4.0) into the grid.
    '------------------------------------------------------------------------------------------------------------
    ' Vars In: None.
    ' Vars Out: VB.Grid.
    ' Vars Passed: Ref to START_ROW as Short.
    '              File name to use - none in old files.
    '------------------------------------------------------------------------------------------------------------
    ' Called by: READ_VALVE
    ' Calls: None
    '------------------------------------------------------------------------------------------------------------
    ' Date created: 12/19/08
    ' Date revised: 02/20/17
    '------------------------------------------------------------------------------------------------------------
    'Type declarations.
    Dim DAT As DATA_PROP_GC60.VLUT_DATA
    ' VAL_FL is 1 when rows are inserted in the middle of the grid, which also triggers
    ' renumbering at the end.
    Dim CNT, ROW_PLACE, VAL_FL, DISP_FL As Short
    Dim DISP_STR As String
    '------------------------------------------------------------------------------------------------------------

    'INIT FUNCTION.
    DAT = New DATA_PROP_GC60.VLUT_DATA
    ' DAT is copied from VLV(0) so that Len(DAT) reflects the record layout used for FileOpen and
    ' FileGet.
    VAL_FL = 0
    DISP_STR = ""

    'Init dat.
    DAT = VLV(0)

    ' OPEN THE FILE ***************************************************************
    On Error GoTo READ_FAIL
    DISP_FL = FreeFile()
    FileOpen(DISP_FL, FILE_NAME, OpenMode.Random, , , Len(DAT))
    ' Record count is file length over record length, rounded; for example, a 1,200-byte file with
    ' 120-byte records gives 10 records, and rows are made for records 2 to 10, so 9 rows.
    Dim RECS As Short = System.Math.Round(LOF(DISP_FL) / Len(DAT))

    'COUNT RECORDS  ***************************************************************
    If START_ROW = -1 Then
      GRD_PROP.Rows.Clear()
      ROW_PLACE = 0
    Else
      ROW_PLACE = START_ROW
      ' Starting at the last row index means an append; for example, with RowCount 5 and START_ROW
      ' 4 the first record fills row 4, because RowCount is set to ROW_PLACE + 1, and each later
      ' record adds one row.
      If ROW_PLACE <> GRD_PROP.RowCount - 1 Then VAL_FL = 1
    End If

    'Read one record just to init the old type to the new.
    FileGet(DISP_FL, DAT, 1)

    'LOOP THROUGH FILE.  ***************************************************************
    'NOTE:  Record 1 will be all DBNulls.
    For CNT = 2 To RECS
      'Read a record,
      'The old style will read into the new Nullable(Of Type) forcing the DBNull values.
      FileGet(DISP_FL, DAT, CNT)

      'CHECK UPDATE FLAG  ***************************************************************
      If VAL_FL <> 0 Then
        ' Insert pushes the existing rows down, so their REC numbers go stale until the
        ' renumbering pass below.
        GRD_PROP.Rows.Insert(ROW_PLACE)
      Else
        GRD_PROP.RowCount = ROW_PLACE + 1 'Add a row to the end.
      End If
      'REC
      GRD_PROP.Rows(ROW_PLACE).Cells("REC").Value = ROW_PLACE + 1
      'DISPLAY
      Select Case DAT.DISPLAY
        Case 0
          DISP_STR = "No"
        Case 1
          DISP_STR = "Yes"
      End Select
      GRD_PROP.Rows(ROW_PLACE).Cells("DISPLAY").Value = DISP_STR
      'ST_CODE
      GRD_PROP.Rows(ROW_PLACE).Cells("ST_CODE").Value = MakeStr(DAT.TYPE)
      'V_EQ
      GRD_PROP.Rows(ROW_PLACE).Cells("V_EQ").Value = Get_Valve_Str(DAT.EQ)
      'EQ_D
      GRD_PROP.Rows(ROW_PLACE).Cells("EQ_D").Value = DAT.D
      'CV
      GRD_PROP.Rows(ROW_PLACE).Cells("CV").Value = DAT.CV
      'P_1
      GRD_PROP.Rows(ROW_PLACE).Cells("P_1").Value = DAT.P1
      'P_MAX
      GRD_PROP.Rows(ROW_PLACE).Cells("P_MAX").Value = DAT.P_MAX
      'DUS
      GRD_PROP.Rows(ROW_PLACE).Cells("DUS").Value = MakeStr(DAT.DUS)
      'PUS
      GRD_PROP.Rows(ROW_PLACE).Cells("PUS").Value = MakeStr(DAT.PUS)
      'DESC
      GRD_PROP.Rows(ROW_PLACE).Cells("DESC").Value = MakeStr(DAT.DESC)
      'REF
      GRD_PROP.Rows(ROW_PLACE).Cells("REF").Value = MakeStr(DAT.REF)
      'SPEC
      GRD_PROP.Rows(ROW_PLACE).Cells("SPEC").Value = MakeStr(DAT.SPEC)
      ' The REC column is styled as a header and made read-only, so record numbers cannot be typed
      ' over.
      GRD_PROP.Rows(ROW_PLACE).Cells("REC").Style.BackColor = HEADER_CELL
      GRD_PROP.Rows(ROW_PLACE).Cells("REC").ReadOnly = True

      ROW_PLACE += 1
    Next

    'GET OUT  ***************************************************************
    FileClose(DISP_FL)

    ' Renumber all records, otherwise just leave it blank.
    On Error GoTo 0
    ' After an insert, every row's first cell is renumbered 1 to RowCount; for example, inserting
    ' 2 rows at row 1 of a 3-row grid gives numbers 1 to 5. Appends and full reloads already got
    ' consecutive numbers in the loop.
    If VAL_FL <> 0 Then
      For CNT = 0 To GRD_PROP.RowCount - 1
        GRD_PROP.Rows(CNT).Cells(0).Value = CNT + 1
      Next
    End If
    Exit Sub

READ_FAIL:
    ' Close the file and pass the error on to the caller.
    FileClose(DISP_FL)
    Err.Raise(Err.Number, Err.Source, Err.Description)

  End Sub

  ''' <summary>
  ''' Same record layout and row placement as Read_Vlv_GC60; the only difference is that the DUS and
  ''' PUS unit strings are passed through Convert_Legacy_Units before they are stored.
  ''' </summary>
  Public Sub Read_Vlv_GC53(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
    '------------------------------------------------------------------------------------------------------------
    ' Purpose: Read the Valve table (LUT file v4.0) into the grid.
    '------------------------------------------------------------------------------------------------------------
    ' Vars In: None.
    ' Vars Out: VB.Grid.
    ' Vars Passed: Ref to START_ROW as Short.
    '              File name to use - none in old files.
    '------------------------------------------------------------------------------------------------------------
    ' Called by: READ_VALVE
    ' Calls: None
    '------------------------------------------------------------------------------------------------------------
    ' Date created: 12/19/08
    ' Date revised: 02/20/17
    '------------------------------------------------------------------------------------------------------------
    'Type declarations.
    Dim DAT As DATA_PROP_GC60.VLUT_DATA
    Dim CNT, ROW_PLACE, VAL_FL, DISP_FL, RECS As Short
    Dim DISP_STR As String


    '------------------------------------------------------------------------------------------------------------
    'INIT FUNCTION.
    DAT = New DATA_PROP_GC60.VLUT_DATA
    VAL_FL = 0
    DISP_STR = ""

    'Init dat.
    DAT = VLV(0)

    ' OPEN THE FILE ***************************************************************
    On Error Resume Next
    DISP_FL = FreeFile()
    FileOpen(DISP_FL, FILE_NAME, OpenMode.Random, , , Len(DAT))
    ' The Double quotient is narrowed to Short by implicit conversion, which rounds to the nearest
    ' whole record, as Math.Round does in Read_Vlv_GC60.
    RECS = LOF(DISP_FL) / Len(DAT)

    'COUNT RECORDS  ***************************************************************
    If START_ROW = -1 Then
      GRD_PROP.Rows.Clear()
      ROW_PLACE = 0
    Else
      ROW_PLACE = START_ROW
      If ROW_PLACE <> GRD_PROP.RowCount - 1 Then VAL_FL = 1
    End If

    'Read one record just to init the old type to the new.
    FileGet(DISP_FL, DAT, 1)

    'LOOP THROUGH FILE.  ***************************************************************
    'NOTE:  Record 1 will be all DBNulls.
    For CNT = 2 To RECS
      'Read a record,
      'The old style will read into the new Nullable(Of Type) forcing the DBNull values.
      FileGet(DISP_FL, DAT, CNT)

      'CHECK UPDATE FLAG  ***************************************************************
      If VAL_FL <> 0 Then
        GRD_PROP.Rows.Insert(ROW_PLACE)
      Else
        GRD_PROP.RowCount = ROW_PLACE + 1 'Add a row to the end.
      End If
      'REC
      GRD_PROP.Rows(ROW_PLACE).Cells("REC").Value = ROW_PLACE + 1
      'DISPLAY
      Select Case DAT.DISPLAY
        Case 0
          DISP_STR = "No"
        Case 1
          DISP_STR = "Yes"
      End Select
      GRD_PROP.Rows(ROW_PLACE).Cells("DISPLAY").Value = DISP_STR
      'ST_CODE
      GRD_PROP.Rows(ROW_PLACE).Cells("ST_CODE").Value = MakeStr(DAT.TYPE)
      'V_EQ
      GRD_PROP.Rows(ROW_PLACE).Cells("V_EQ").Value = Get_Valve_Str(DAT.EQ)
      'EQ_D
      GRD_PROP.Rows(ROW_PLACE).Cells("EQ_D").Value = DAT.D
      'CV
      GRD_PROP.Rows(ROW_PLACE).Cells("CV").Value = DAT.CV
      'P_1
      GRD_PROP.Rows(ROW_PLACE).Cells("P_1").Value = DAT.P1
      'P_MAX
      GRD_PROP.Rows(ROW_PLACE).Cells("P_MAX").Value = DAT.P_MAX
      'DUS
      GRD_PROP.Rows(ROW_PLACE).Cells("DUS").Value = Convert_Legacy_Units(MakeStr(DAT.DUS))
      'PUS
      GRD_PROP.Rows(ROW_PLACE).Cells("PUS").Value = Convert_Legacy_Units(MakeStr(DAT.PUS))
      'DESC
      GRD_PROP.Rows(ROW_PLACE).Cells("DESC").Value = MakeStr(DAT.DESC)
      'REF
      GRD_PROP.Rows(ROW_PLACE).Cells("REF").Value = MakeStr(DAT.REF)
      'SPEC
      GRD_PROP.Rows(ROW_PLACE).Cells("SPEC").Value = MakeStr(DAT.SPEC)
      GRD_PROP.Rows(ROW_PLACE).Cells("REC").Style.BackColor = HEADER_CELL
      GRD_PROP.Rows(ROW_PLACE).Cells("REC").ReadOnly = True

      ROW_PLACE += 1
    Next

    'GET OUT  ***************************************************************
    FileClose(DISP_FL)

    ' Renumber all records, otherwise just leave it blank.
    On Error GoTo 0
    ' Only insertions need renumbering, because each row loaded from the file already got
    ' ROW_PLACE + 1 in its REC cell.
    If VAL_FL <> 0 Then
      For CNT = 0 To GRD_PROP.RowCount - 1
        GRD_PROP.Rows(CNT).Cells(0).Value = CNT + 1
      Next
    End If

  End Sub

End Class
