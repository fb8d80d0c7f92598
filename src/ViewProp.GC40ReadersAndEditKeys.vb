Imports System.Math

Partial Friend Class ViewProp
    Inherits System.Windows.Forms.Form

    '===========================================================================================================================
    Sub Read_Pipe_GC40(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        ' Fills GRD_PROP from a random-access file of fixed-length pipe records. A START_ROW of -1
        ' clears the grid and loads from row 0. Any other value loads from that row, inserting
        ' rows when it isn't the last row so that existing rows shift down, and every row is then
        ' renumbered.
        Dim X, Row As Short
        Dim MAX_REC As Short
        Dim PLUT As DATA_PROP_GC40.PLUT_DATA_40
        Dim VAL As String = ""
        Dim ITM As Short
        Dim SORTED As Short = 0

        'LOAD VARIABLES

        ITM = FreeFile()
        ' The record length is the byte size of the structure, so FileGet with a record number
        ' reads one whole record; record numbers start at 1.
        FileOpen(ITM, FILE_NAME, OpenMode.Random, , , Len(PLUT))
        ' Record count is the file length divided by the record length, e.g. a 600-byte file of
        ' 60-byte records gives 10; the Double quotient is rounded when it is stored in the Short.
        MAX_REC = LOF(ITM) / Len(PLUT)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            Row = 0
        Else
            'Insert Row
            Row = START_ROW
            ' Insert mode is chosen only when START_ROW isn't the last row index; at the last row
            ' the loop grows the grid by setting RowCount instead.
            If Row <> GRD_PROP.RowCount - 1 Then
                SORTED = 1
            End If
        End If

        ' Record 1 is read and then left unused because the loop starts at record 2, so a
        ' 10-record file adds 9 rows.
        FileGet(ITM, PLUT, 1)
        For X = 2 To MAX_REC
            FileGet(ITM, PLUT, X)

            ' Rows.Insert pushes the row at Row and those below it down, while setting RowCount
            ' adds blank rows at the end.
            If SORTED Then
                GRD_PROP.Rows.Insert(Row)
            Else
                GRD_PROP.RowCount = Row + 1
            End If

            ' REC shows the 1-based grid position, so row 0 shows 1.
            GRD_PROP.Rows(Row).Cells("REC").Value = Row + 1
            GRD_PROP.Rows(Row).Cells("ST_CODE").Value = MakeStr(PLUT.TYPE)
            GRD_PROP.Rows(Row).Cells("OD").Value = PLUT.OD
            GRD_PROP.Rows(Row).Cells("WALL_T").Value = PLUT.T
            GRD_PROP.Rows(Row).Cells("ID").Value = PLUT.ID
            GRD_PROP.Rows(Row).Cells("WALL_R").Value = PLUT.R
            ' Stored unit codes pass through MakeStr and then Convert_Legacy_Units before they are
            ' displayed.
            GRD_PROP.Rows(Row).Cells("DUS").Value = Convert_Legacy_Units(MakeStr(PLUT.UNITS))
            GRD_PROP.Rows(Row).Cells("DISPLAY").Value = "Yes"
            GRD_PROP.Rows(Row).Cells("SIZE_OK").Value = "No"
            GRD_PROP.Rows(Row).Cells("EFF").Value = 100     'LEAVE !

            'Gray ID cells
            GRD_PROP.Rows(Row).Cells("ID").Style.BackColor = Set_VB_Color(&H80FFFF)
            'Change Background Header Cells
            GRD_PROP.Rows(Row).Cells("ID").ReadOnly = True

            ' REC is header-coloured and read-only, so only the data columns can be edited.
            GRD_PROP.Rows(Row).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(Row).Cells("REC").ReadOnly = True

            Row = Row + 1
        Next
        FileClose(ITM)

        On Error GoTo 0

        'RENUMBER RECORDS
        If SORTED Then
            ' Insertion leaves the REC numbers of the shifted rows stale, so the whole grid is
            ' renumbered; Cells(0) is taken as the REC column.
            For X = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(X).Cells(0).Value = X + 1
            Next
        End If

    End Sub

    '===========================================================================================================================
    Sub Read_Fit_GC40(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        ' Uses the same load and insert scheme as Read_Pipe_GC40 for fitting records. An error
        ' raised while reading closes the file and is reported with a message.
        Dim X, Row As Short
        Dim MAX_REC As Short
        Dim FLUT As DATA_PROP_GC40.FLUT_DATA_40
        Dim VAL As String = ""
        Dim ITM As Short
        Dim SORTED As Short = 0

        'LOAD VARIABLES

        On Error GoTo READ_FAILED

        ITM = FreeFile()
        FileOpen(ITM, FILE_NAME, OpenMode.Random, , , Len(FLUT))
        MAX_REC = LOF(ITM) \ Len(FLUT)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            Row = 0
        Else
            'Insert Row
            Row = START_ROW
            If Row <> GRD_PROP.RowCount - 1 Then
                SORTED = 1
            End If
        End If

        ' As with pipes, record 1 is consumed here and the rows come from records 2 to MAX_REC.
        FileGet(ITM, FLUT, 1)
        For X = 2 To MAX_REC
            FileGet(ITM, FLUT, X)

            If SORTED Then
                GRD_PROP.Rows.Insert(Row)
            Else
                GRD_PROP.RowCount = Row + 1
            End If

            GRD_PROP.Rows(Row).Cells("REC").Value = Row + 1
            GRD_PROP.Rows(Row).Cells("ST_CODE").Value = MakeStr(FLUT.TYPE)
            ' Diameter and length unit codes are converted separately into their own columns.
            GRD_PROP.Rows(Row).Cells("DUS").Value = Convert_Legacy_Units(MakeStr(FLUT.DUS))
            GRD_PROP.Rows(Row).Cells("LUS").Value = Convert_Legacy_Units(MakeStr(FLUT.LUS))
            GRD_PROP.Rows(Row).Cells("EQ_D").Value = FLUT.D
            GRD_PROP.Rows(Row).Cells("EQ_R").Value = FLUT.R
            GRD_PROP.Rows(Row).Cells("EQ_L").Value = FLUT.L
            GRD_PROP.Rows(Row).Cells("EQ_E").Value = 100     'LEAVE !
            GRD_PROP.Rows(Row).Cells("DISPLAY").Value = "Yes"

            'Change Background Header Cells
            GRD_PROP.Rows(Row).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(Row).Cells("REC").ReadOnly = True

            Row = Row + 1
        Next
        FileClose(ITM)

        On Error GoTo 0

        'RENUMBER RECORDS
        If SORTED Then
            ' Same renumbering after an insert, with column 0 taken as REC.
            For X = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(X).Cells(0).Value = X + 1
            Next
        End If

        Exit Sub

READ_FAILED:
        FileClose(ITM)
        MsgBox("Fitting Property Table File Could Not Be Read.", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    '===========================================================================================================================
    Sub Read_Vlv_GC40(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        ' Uses the same load and insert scheme for valve records, also under On Error Resume Next
        ' while the file is open.
        Dim X, Row As Short
        Dim MAX_REC As Short
        Dim VLUT As DATA_PROP_GC40.VLUT_DATA_40
        Dim VAL As String = ""
        Dim ITM As Short
        Dim SORTED As Short = 0

        'LOAD VARIABLES

        On Error Resume Next

        ITM = FreeFile()
        FileOpen(ITM, FILE_NAME, OpenMode.Random, , , Len(VLUT))
        MAX_REC = LOF(ITM) / Len(VLUT)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            Row = 0
        Else
            'Insert Row
            Row = START_ROW
            If Row <> GRD_PROP.RowCount - 1 Then
                SORTED = 1
            End If
        End If

        FileGet(ITM, VLUT, 1)
        For X = 2 To MAX_REC
            FileGet(ITM, VLUT, X)

            If SORTED Then
                GRD_PROP.Rows.Insert(Row)
            Else
                GRD_PROP.RowCount = Row + 1
            End If

            GRD_PROP.Rows(Row).Cells("REC").Value = Row + 1
            GRD_PROP.Rows(Row).Cells("ST_CODE").Value = MakeStr(VLUT.TYPE)
            ' The stored EQ code is shown as text through Get_Valve_Str rather than as its raw
            ' value.
            GRD_PROP.Rows(Row).Cells("V_EQ").Value = Get_Valve_Str(VLUT.EQ)
            GRD_PROP.Rows(Row).Cells("EQ_D").Value = VLUT.D
            GRD_PROP.Rows(Row).Cells("CV").Value = VLUT.CV
            GRD_PROP.Rows(Row).Cells("P_1").Value = VLUT.P1
            GRD_PROP.Rows(Row).Cells("P_MAX").Value = VLUT.PI_MAX
            ' Diameter and pressure unit codes are converted separately into their own columns.
            GRD_PROP.Rows(Row).Cells("DUS").Value = Convert_Legacy_Units(MakeStr(VLUT.DUS))
            GRD_PROP.Rows(Row).Cells("PUS").Value = Convert_Legacy_Units(MakeStr(VLUT.PUS))
            GRD_PROP.Rows(Row).Cells("DISPLAY").Value = "Yes"

            'Change Background Header Cells
            GRD_PROP.Rows(Row).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(Row).Cells("REC").ReadOnly = True

            Row = Row + 1
        Next
        FileClose(ITM)

        On Error GoTo 0

        'RENUMBER RECORDS
        If SORTED Then
            For X = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(X).Cells(0).Value = X + 1
            Next
        End If

    End Sub

    '===========================================================================================================================
    Sub Read_Reg_Tbl_GC40(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        ' Loads regulator records in the same insert scheme, but opens the file in Binary mode and
        ' reads the records in sequence after a 4-byte lead instead of by record number.
        Dim X, Row As Short
        Dim MAX_REC As Short
        Dim RLUT As DATA_PROP_GC40.RLUT_DATA_40
        Dim VAL As String = ""
        Dim ITM As Short
        Dim SORTED As Short = 0

        'LOAD VARIABLES

        On Error GoTo READ_FAILED

        ITM = FreeFile()
        FileOpen(ITM, FILE_NAME, OpenMode.Binary, , , Len(RLUT))
        ' The first 4 bytes are not records, so they are taken off before dividing; e.g. 4 + 5
        ' records of 40 bytes is 204 bytes, and (204 - 4) / 40 = 5.
        MAX_REC = (LOF(ITM) - 4) / Len(RLUT)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            Row = 0
        Else
            'Insert Row
            Row = START_ROW
            If Row <> GRD_PROP.RowCount - 1 Then
                SORTED = 1
            End If
        End If

        ' Seek positions are 1-based, so byte 5 is the first byte after the 4-byte lead.
        Seek(ITM, 5)

        ' Every record is loaded here, starting with the first, unlike the random-access readers
        ' that leave record 1 unused.
        For X = 1 To MAX_REC
            ' A record number of -1 reads from the current position, so each call moves on by one
            ' record length.
            FileGet(ITM, RLUT, -1)

            If SORTED Then
                GRD_PROP.Rows.Insert(Row)
            Else
                GRD_PROP.RowCount = Row + 1
            End If

            GRD_PROP.Rows(Row).Cells("REC").Value = Row + 1
            GRD_PROP.Rows(Row).Cells("ST_CODE").Value = MakeStr(RLUT.TYPE)
            ' Both EQ columns show the same stored code, and P1 fills both P1_C and P1_F.
            GRD_PROP.Rows(Row).Cells("REG_EQC").Value = Get_Reg_Str(RLUT.EQ)
            GRD_PROP.Rows(Row).Cells("REG_EQF").Value = Get_Reg_Str(RLUT.EQ)
            GRD_PROP.Rows(Row).Cells("CG_C").Value = RLUT.CG_C
            GRD_PROP.Rows(Row).Cells("P1_C").Value = RLUT.P1
            ' The CG_W field feeds the CG_F column.
            GRD_PROP.Rows(Row).Cells("CG_F").Value = RLUT.CG_W
            GRD_PROP.Rows(Row).Cells("P1_F").Value = RLUT.P1
            GRD_PROP.Rows(Row).Cells("DP").Value = RLUT.DP
            GRD_PROP.Rows(Row).Cells("PIN").Value = RLUT.PI_MAX
            GRD_PROP.Rows(Row).Cells("POUT_MAX").Value = RLUT.PO_MAX
            GRD_PROP.Rows(Row).Cells("POUT_MIN").Value = RLUT.PO_MIN
            GRD_PROP.Rows(Row).Cells("PUS").Value = Convert_Legacy_Units(MakeStr(RLUT.PUS))
            GRD_PROP.Rows(Row).Cells("DISPLAY").Value = "Yes"

            'Change Background Header Cells
            GRD_PROP.Rows(Row).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(Row).Cells("REC").ReadOnly = True

            Row = Row + 1
        Next
        FileClose(ITM)

        On Error GoTo 0

        'RENUMBER RECORDS
        If SORTED Then
            For X = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(X).Cells(0).Value = X + 1
            Next
        End If

        Exit Sub

READ_FAILED:
        FileClose(ITM)
        MsgBox("Regulator Property Table File Could Not Be Read.", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    '===========================================================================================================================
    Sub Read_Rlf_GC40(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")

        ' Loads relief-valve records with the same Binary-mode, 4-byte-lead, sequential reading
        ' and the same insert and renumber steps as Read_Reg_Tbl_GC40.
        Dim X, Row As Short
        Dim MAX_REC As Short
        Dim RVLUT As DATA_PROP_GC40.RVLUT_DATA_40
        Dim VAL As String = ""
        Dim ITM As Short
        Dim SORTED As Short = 0

        'LOAD VARIABLES

        On Error Resume Next

        ITM = FreeFile()
        FileOpen(ITM, FILE_NAME, OpenMode.Binary, , , Len(RVLUT))
        ' The 4-byte lead is taken off the length before dividing, as for regulators.
        MAX_REC = (LOF(ITM) - 4) / Len(RVLUT)

        If START_ROW = -1 Then
            GRD_PROP.Rows.Clear()
            Row = 0
        Else
            'Insert Row
            Row = START_ROW
            If Row <> GRD_PROP.RowCount - 1 Then
                SORTED = 1
            End If
        End If

        Seek(ITM, 5)

        For X = 1 To MAX_REC
            ' Each read starts where the previous one ended, beginning at byte 5.
            FileGet(ITM, RVLUT, -1)

            If SORTED Then
                GRD_PROP.Rows.Insert(Row)
            Else
                GRD_PROP.RowCount = Row + 1
            End If

            GRD_PROP.Rows(Row).Cells("REC").Value = Row + 1
            GRD_PROP.Rows(Row).Cells("ST_CODE").Value = MakeStr(RVLUT.TYPE)
            ' Get_Rlf_Str is given a fixed string along with the stored EQ code.
            GRD_PROP.Rows(Row).Cells("RLF_EQ").Value = Get_Rlf_Str(RVLUT.EQ, "GC.4.2")
            GRD_PROP.Rows(Row).Cells("AREA").Value = RVLUT.A
            GRD_PROP.Rows(Row).Cells("P_1").Value = RVLUT.P1
            GRD_PROP.Rows(Row).Cells("CV").Value = RVLUT.CV
            GRD_PROP.Rows(Row).Cells("RESET").Value = RVLUT.DP_RESET
            GRD_PROP.Rows(Row).Cells("DP_MIN").Value = RVLUT.DP_MIN
            GRD_PROP.Rows(Row).Cells("PIN").Value = RVLUT.PI_MAX
            GRD_PROP.Rows(Row).Cells("PSET_MAX").Value = RVLUT.PO_MAX
            GRD_PROP.Rows(Row).Cells("PSET_MIN").Value = RVLUT.PO_MIN
            GRD_PROP.Rows(Row).Cells("PUS").Value = Convert_Legacy_Units(MakeStr(RVLUT.PUS))
            ' The AUS unit code fills the DUS_RLF column.
            GRD_PROP.Rows(Row).Cells("DUS_RLF").Value = Convert_Legacy_Units(MakeStr(RVLUT.AUS))
            GRD_PROP.Rows(Row).Cells("DISPLAY").Value = "Yes"

            'Change Background Header Cells
            GRD_PROP.Rows(Row).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(Row).Cells("REC").ReadOnly = True

            Row = Row + 1
        Next
        FileClose(ITM)

        On Error GoTo 0

        'RENUMBER RECORDS
        If SORTED Then
            For X = 0 To GRD_PROP.RowCount - 1
                GRD_PROP.Rows(X).Cells(0).Value = X + 1
            Next
        End If

    End Sub

    '===========================================================================================================================
    Private Sub DAT_PROP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_PROP.KeyPress, DAT_PROP.KeyPress
        '' Can do the same with value "KeyValue"
        Dim DIR As Short

        ' Enter passes 1 to Hide_Edit, moves on from EDIT_ROW and EDIT_COL through Next_Cell, and
        ' sets Handled so the editor doesn't take the Return character. Escape passes 0 and leaves
        ' the key unhandled.
        Select Case Asc(e.KeyChar)
            Case Keys.Return
                DIR = 1
                Hide_Edit(DIR)
                Next_Cell(GRD_PROP, EDIT_ROW, EDIT_COL)
                e.Handled = True
            Case Keys.Escape
                DIR = 0
                Hide_Edit(DIR)
            Case Else
        End Select
    End Sub

    '===========================================================================================================================

    '===========================================================================================================================
    Private Sub GRD_PROP_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD_PROP.CellClick

        ' The editor is closed before the LOCKED test, so a click closes an open editor even on a
        ' locked grid.
        Hide_Edit(1)

        ''''''''''''''''''''''''''''''''''
        If LOCKED <> 0 Then Beep() : Exit Sub
        ''''''''''''''''''''''''''''''''''

        Grid_Edit_Style(GRD_PROP, DAT_PROP, LST_PROP)

    End Sub

    '===========================================================================================================================
    Private Sub DAT_PROP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LST_PROP.KeyDown, DAT_PROP.KeyDown

        '' CAPTURE VALUE FOR RETURN VARIABLE (KeyValue)
        Select Case e.KeyCode
            ' Handled on KeyDown doesn't suppress KeyPress, so the Return branch of
            ' DAT_PROP_KeyPress still runs for Enter.
            Case Keys.Enter
                e.Handled = True
            Case Else

        End Select
    End Sub

    '===========================================================================================================================
    Sub Row_Hilit()

        ' Moves the highlight colour from the row in EDIT_ROW to the current cell's row and
        ' updates EDIT_ROW. It returns at once when the current row is already EDIT_ROW, so
        ' repeated calls on the same row change nothing.
        Dim objCell As DataGridViewCell

        '' Hilight Row
        With GRD_PROP

            If .CurrentCell.RowIndex = EDIT_ROW Then Exit Sub

            ''If EDIT_ROW Regained Focus Without A Row Change, Do Not Reify Row Return For Previous Hilight

            If EDIT_ROW >= 0 Then

                'RETURN LAST HILIT 
                For Each objCell In .Rows(EDIT_ROW).Cells
                    ' Each cell gets its column's default back colour, which also replaces colours
                    ' set per cell at load, such as the REC header colour and the ID colour.
                    objCell.Style.BackColor = .Columns(objCell.ColumnIndex).DefaultCellStyle.BackColor
                Next
            End If

            ' EDIT_ROW is updated before colouring so that the next call knows which row to
            ' restore.
            EDIT_ROW = .CurrentCell.RowIndex

            For Each objCell In .Rows(EDIT_ROW).Cells
                objCell.Style.BackColor = ROW_HILIT_SYS
            Next

        End With

    End Sub

    '===========================================================================================================================
    Private Sub DAT_PROP_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles LST_PROP.PreviewKeyDown, DAT_PROP.PreviewKeyDown
        '' CAPTURE VALUE FOR RETURN VARIABLE (KeyValue)

        If e.KeyCode = Keys.Tab Then Hide_Edit(1)
    End Sub

    '===========================================================================================================================
    Private Sub GRD_PROP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRD_PROP.Click
        ' Click also fires for clicks outside the cells, so the editor closes there too; on a cell
        ' click, Hide_Edit(1) runs both here and in GRD_PROP_CellClick.
        Hide_Edit(1)
    End Sub

    '===========================================================================================================================

End Class
