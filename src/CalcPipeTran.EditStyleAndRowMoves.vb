Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic


Partial Friend Class CalcPipeTran
	Inherits System.Windows.Forms.Form
	
	

    ''' <summary>
    ''' Chooses the editor from the current cell's column name: "Size/Type Code" refills LST with
    ''' the "PIPE" entries and uses style 0, numeric columns use style 1, and "Segment" and "EVENT"
    ''' cells are never opened for editing.
    ''' </summary>
    Public Sub Grid_Edit_Style(ByVal GRD As DataGridView, ByVal DAT As TextBox, ByVal LST As ComboBox)

        Dim I_STYLE As Short
        Dim CELL_VALU As String
        Dim CELL As DataGridViewCell

        CELL = GRD.CurrentCell
        CELL_VALU = CELL.Value

        With GRD
            Select Case .Columns(CELL.ColumnIndex).Name
                Case "Segment" : Exit Sub
                Case "Size/Type Code" : Call Make_List_Prop(LST, "PIPE", -1) : I_STYLE = 0
                Case "Length", "Inlet Elevation", "Outlet Elevation", "Efficiency, %", "Segments" : I_STYLE = 1
                Case "EVENT" : Exit Sub
                Case "Time", "Flow Rate" : I_STYLE = 1
            End Select

            ' A column not named in the cases still reaches here with I_STYLE at its default 0,
            ' and the list is not refilled.
            Call Place_Edit(GRD, CELL, LST, DAT, I_STYLE)

        End With

    End Sub

    ''' <summary>
    ''' Enter commits through Hide_Edit(1) and is swallowed by turning it into character 0 and
    ''' setting Handled; Esc discards through Hide_Edit(0). CHANGE_MADE is set even for Esc.
    ''' </summary>
    Private Sub EDIT_DAT_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs)

        Dim KEY_ASC As Short

        KEY_ASC = Asc(eventArgs.KeyChar)
        CHANGE_MADE = 1

        Select Case KEY_ASC
            Case 13 : KEY_ASC = 0 : Call Hide_Edit(1)
            Case 27 : Call Hide_Edit(0)
        End Select

        eventArgs.KeyChar = Chr(KEY_ASC)
        If KEY_ASC = 0 Then eventArgs.Handled = True

    End Sub

    ''' <summary>
    ''' Picking an item commits it at once, with no Enter needed.
    ''' </summary>
    Private Sub EDIT_LST_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs)

        CHANGE_MADE = 1
        Call Hide_Edit(1)

    End Sub

    Private Sub EDIT_LST_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs)

        Dim KEY_ASC As Short

        KEY_ASC = Asc(eventArgs.KeyChar)

        Select Case KEY_ASC
            Case 27 : Call Hide_Edit(0)
        End Select

        eventArgs.KeyChar = Chr(KEY_ASC)
        If KEY_ASC = 0 Then eventArgs.Handled = True

    End Sub

    ''' <summary>
    ''' Two-step move: the user selects the row, clicks Move, then clicks the target row. The moved
    ''' row is placed just above the target when moving up; moving down it ends one index above the
    ''' target.
    ''' </summary>
    Public Sub Move_Record_Seg()

        Dim I_INS_ROW, I_MOV_ROW, I_COL As Short

        With Me.GRD_SEG

            If .CurrentRow Is Nothing Then I_MOV_ROW = -1 Else I_MOV_ROW = .CurrentRow.Index
            ' No current row is rejected the same way as no selection.
            If I_MOV_ROW < 0 Then
                MsgBox("Select The Row To Move, Then Click The Move Icon.", MsgBoxStyle.OkOnly, "LantaNia Message...")
                Exit Sub
            End If

            MsgBox("Select The New Row Location.", MsgBoxStyle.OkOnly, "LantaNia Message...")
            APP_CANCEL = 0
            ' Pumps messages until the current row changes or APP_CANCEL becomes nonzero, which
            ' this method only ever clears.
            Do Until .CurrentRow.Index <> I_MOV_ROW
                If APP_CANCEL Then Exit Do
                Application.DoEvents()
            Loop

            If APP_CANCEL Then Exit Sub

            I_INS_ROW = .CurrentRow.Index
            If I_INS_ROW < 0 Then Exit Sub

            .Rows.Insert(I_INS_ROW)
            ' The inserted blank row pushes a source row below it down one index. Example: moving
            ' row 5 to 2 inserts at 2, so the source becomes 6, is copied into 2, and row 6 is
            ' removed. Moving row 2 to 5 leaves the source at 2, and it ends at index 4.
            If I_INS_ROW < I_MOV_ROW Then I_MOV_ROW = I_MOV_ROW + 1

            SKIP_CLICK = 1
            For I_COL = 0 To .ColumnCount - 1
                .Rows(I_INS_ROW).Cells(I_COL).Value = .Rows(I_MOV_ROW).Cells(I_COL).Value
            Next I_COL

            ' Any error from the removal is ignored, so the copied row stays even if the source is
            ' not removed.
            On Error Resume Next
            .Rows.RemoveAt(I_MOV_ROW)
            On Error GoTo 0

            CHANGE_MADE = 1
            SKIP_CLICK = 0

        End With

    End Sub

    ''' <summary>
    ''' Does the same move as Move_Record_Seg, but on the outlet grid.
    ''' </summary>
    Public Sub Move_Record_Outlet()

        Dim I_INS_ROW, I_MOV_ROW, I_COL As Short

        With Me.GRD_OUTLET

            If .CurrentRow Is Nothing Then I_MOV_ROW = -1 Else I_MOV_ROW = .CurrentRow.Index
            If I_MOV_ROW < 0 Then
                MsgBox("Select The Row To Move, Then Click The Move Icon.", MsgBoxStyle.OkOnly, "LantaNia Message...")
                Exit Sub
            End If

            MsgBox("Select The New Row Location.", MsgBoxStyle.OkOnly, "LantaNia Message...")
            APP_CANCEL = 0
            Do Until .CurrentRow.Index <> I_MOV_ROW
                If APP_CANCEL Then Exit Do
                Application.DoEvents()
            Loop

            If APP_CANCEL Then Exit Sub

            I_INS_ROW = .CurrentRow.Index
            If I_INS_ROW < 0 Then Exit Sub

            .Rows.Insert(I_INS_ROW)
            If I_INS_ROW < I_MOV_ROW Then I_MOV_ROW = I_MOV_ROW + 1

            SKIP_CLICK = 1
            For I_COL = 0 To .ColumnCount - 1
                .Rows(I_INS_ROW).Cells(I_COL).Value = .Rows(I_MOV_ROW).Cells(I_COL).Value
            Next I_COL

            On Error Resume Next
            .Rows.RemoveAt(I_MOV_ROW)
            On Error GoTo 0

            CHANGE_MADE = 1
            SKIP_CLICK = 0

        End With

    End Sub

End Class
