Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports stdole
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles
Imports System.Data.OleDb

Partial Friend Class CalcPipeTran
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places an editor over one cell. STYLE 0 uses the combobox and STYLE 1 the textbox; any other
    ''' value does nothing beyond recording the cell.
    ''' </summary>
    Public Sub Place_Edit(ByVal GRD As Object, ByRef GRD_CELL As Object, ByRef EDIT_LST As Object, ByRef EDIT_DAT As Object, ByRef STYLE As Short)

        EDIT_ROW = GRD_CELL.RowIndex
        EDIT_COL = GRD_CELL.ColumnIndex
        ' The cell's rectangle is relative to the grid, so the grid's Left and Top are added below
        ' to position the editor in the grid's container.
        Dim RECTANGLE As Rectangle = GRD.GETCELLDISPLAYRECTANGLE(EDIT_COL, EDIT_ROW, True)

        Select Case STYLE

            Case 0 'Combobox
                With EDIT_LST
                    ' The list stays hidden while it is moved and filled, and is shown only after
                    ' Set_List returns.
                    .Visible = False
                    .Left = RECTANGLE.Location.X + GRD.Left
                    .Top = RECTANGLE.Location.Y + GRD.Top
                    .Width = RECTANGLE.Width
                    On Error GoTo 0
                    LST_OK = 0
                    FNCT_LIST.Set_List(EDIT_LST, GRD_CELL.Value)
                    LST_OK = 1
                    .Visible = True
                    .Focus()
                End With
            Case 1 'Textbox

                With EDIT_DAT
                    ' Errors while positioning the textbox are ignored; error trapping is switched
                    ' off again before the text is loaded.
                    On Error Resume Next
                    .Left = RECTANGLE.Location.X + GRD.Left
                    .Top = RECTANGLE.Location.Y + GRD.Top
                    .Width = RECTANGLE.Width
                    On Error GoTo 0
                    .Text = GRD_CELL.Value
                    ' The whole text is selected, so typing replaces the old value.
                    .SelectionStart = 0
                    .SelectionLength = 32000
                    .Visible = True
                    .Focus()
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Closes whichever grid's editor is visible, saving its value when SAVE_OK is nonzero. If both
    ''' are visible, both are closed, segment grid first.
    ''' </summary>
    Public Sub Hide_Edit(ByRef SAVE_OK As Short)
        On Error Resume Next
        If EDIT_DAT_SEG.Visible = True Or EDIT_LST_SEG.Visible = True Then Hide_Edit_GRD_SEG(SAVE_OK)
        If EDIT_DAT_OUTLET.Visible = True Or EDIT_LST_OUTLET.Visible = True Then Hide_Edit_GRD_OUTLET(SAVE_OK)
        On Error GoTo 0
    End Sub
    Public Sub Hide_Edit_GRD_SEG(ByRef SAVE_OK As Short)

        Dim CHANGED As Short
        CHANGED = 0

        With GRD_SEG
            On Error Resume Next

            ' With SAVE_OK 0, nothing is written back, but the editors are still hidden and
            ' CHANGE_MADE becomes 0.
            If SAVE_OK Then

                Dim VALUE As String

                If EDIT_DAT_SEG.Visible = True Then ' Did you edit the text?
                    With .Rows(EDIT_ROW).Cells(EDIT_COL)
                        .Value = MakeStr(EDIT_DAT_SEG.Text)
                    End With
                    CHANGED = 1
                End If ' Did you edit the text??

                If EDIT_LST_SEG.Visible = True Then

                    VALUE = MakeStr(EDIT_LST_SEG.Text)

                    ' A negative row means a column header was edited, so the choice sets a unit
                    ' instead of a cell value.
                    If EDIT_ROW < 0 Then ' EDIT UNITS
                        Select Case EDIT_COL
                            Case 2
                                LUS = VALUE
                                .Columns(EDIT_COL).HeaderText = "Length, " & VALUE
                            ' Columns 3 and 4 share one elevation unit. Choosing it on either
                            ' header relabels both, e.g. picking a unit on column 4 also retitles
                            ' column 3 "In Elevation, " plus that unit.
                            Case 3
                                ZUS = VALUE
                                .Columns(EDIT_COL).HeaderText = "In Elevation, " & VALUE
                                .Columns(EDIT_COL + 1).HeaderText = "Out Elevation, " & VALUE
                            Case 4
                                ZUS = VALUE
                                .Columns(EDIT_COL - 1).HeaderText = "In Elevation, " & VALUE
                                .Columns(EDIT_COL).HeaderText = "Out Elevation, " & VALUE

                        End Select
                    Else ' EDIT DATA
                        .ROWS(EDIT_ROW).CELLS(EDIT_COL).VALUE = VALUE
                    End If

                    CHANGED = 1
                End If

                ' Pending UI messages are processed before the edited column is resized to fit the
                ' new value.
                Application.DoEvents()
                If EDIT_ROW > -1 And EDIT_ROW <= .rowCOUNT Then
                    If EDIT_COL > -1 And EDIT_COL <= .ColumnCount Then .AutoResizeColumn(EDIT_COL)

                End If
            End If
        End With

        ' Both editors are hidden whether or not anything was saved.
        EDIT_LST_SEG.Visible = False
        EDIT_DAT_SEG.Visible = False
        CHANGE_MADE = CHANGED

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Same save-and-hide flow as the segment grid, but for the outlet schedule's time and flow
    ''' columns.
    ''' </summary>
    Public Sub Hide_Edit_GRD_OUTLET(ByRef SAVE_OK As Short)

        Dim CHANGED As Short
        CHANGED = 0

        With GRD_OUTLET
            On Error Resume Next

            If SAVE_OK Then

                Dim VALUE As String

                If EDIT_DAT_OUTLET.Visible = True Then ' Did you edit the text?
                    With .Rows(EDIT_ROW).Cells(EDIT_COL)
                        .Value = MakeStr(EDIT_DAT_OUTLET.Text)
                    End With
                    CHANGED = 1
                End If ' Did you edit the text??

                If EDIT_LST_OUTLET.Visible = True Then

                    VALUE = MakeStr(EDIT_LST_OUTLET.Text)
                    If EDIT_ROW < 0 Then ' EDIT UNITS
                        Select Case EDIT_COL
                            ' The time unit is also copied to the UNITS_TIME label, so it shows
                            ' outside the grid too.
                            Case 1
                                TIMEUS = VALUE
                                GRD_OUTLET.Columns(EDIT_COL).HeaderText = "Time, " & VALUE
                                UNITS_TIME.Text = TIMEUS
                            Case 2
                                QUS = VALUE
                                GRD_OUTLET.Columns(EDIT_COL).HeaderText = "Flow Rate, " & VALUE
                        End Select
                    Else ' EDIT DATA
                        .ROWS(EDIT_ROW).CELLS(EDIT_COL).VALUE = VALUE
                    End If

                    CHANGED = 1
                End If

                Application.DoEvents()
                If EDIT_ROW > -1 And EDIT_ROW <= .rowCOUNT Then
                    If EDIT_COL > -1 And EDIT_COL <= .ColumnCount Then .AutoResizeColumn(EDIT_COL)

                End If
            End If
        End With

        EDIT_LST_OUTLET.Visible = False
        EDIT_DAT_OUTLET.Visible = False
        CHANGE_MADE = CHANGED

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Opens an editor for the clicked segment cell after first saving any editor already open. It
    ''' does nothing when the form is read-only, clicks are suppressed, the row is negative or the
    ''' cell is in column 0.
    ''' </summary>
    Private Sub GRD_SEG_CLICK(ByRef SAVE_OK As Short)

        If LUT_READ_ONLY Then Exit Sub
        If SKIP_CLICK Then Exit Sub
        With GRD_SEG

            ' Assigns the form-level GRD field, while the row, column and editor variables below
            ' are locals that hide the form fields of the same names.
            GRD = GRD_SEG

            Dim EDIT_ROW As Integer
            Dim EDIT_COL As Integer
            Dim EDIT_DAT As Object

            EDIT_DAT = EDIT_DAT_SEG

            Dim EDIT_LST As Object
            EDIT_LST = EDIT_LST_SEG

            EDIT_ROW = GRD.CurrentRow.Index
            EDIT_COL = GRD.CurrentCell.ColumnIndex
            ' Saves and closes the previous editor before the new cell is checked, so clicking
            ' column 0 still commits the pending edit.
            Hide_Edit(1)
            If EDIT_ROW < 0 Or EDIT_COL = 0 Then Exit Sub
            Grid_Edit_Style(GRD, EDIT_DAT, EDIT_LST)

        End With
    End Sub
    ''' <summary>
    ''' Outlet-grid counterpart of GRD_SEG_CLICK, with the same guards and order of steps.
    ''' </summary>
    Private Sub GRD_OUTLET_CLICK(ByRef SAVE_OK As Short)

        If LUT_READ_ONLY Then Exit Sub
        If SKIP_CLICK Then Exit Sub
        With GRD_OUTLET


            ' Here GRD is a local, so the form's GRD field keeps whichever grid it last held.
            Dim GRD As System.Windows.Forms.DataGridView
            Dim EDIT_ROW As Integer
            Dim EDIT_COL As Integer
            Dim EDIT_LST As Object
            Dim EDIT_DAT As Object:
            Dim CELL As Object
            Dim VALUE As String

            GRD = GRD_OUTLET
            EDIT_DAT = EDIT_DAT_OUTLET
            EDIT_LST = EDIT_LST_OUTLET
            EDIT_ROW = GRD.CurrentRow.Index
            EDIT_COL = GRD.CurrentCell.ColumnIndex
            Hide_Edit(1)
            If EDIT_ROW < 0 Or EDIT_COL = 0 Then Exit Sub
            Grid_Edit_Style(GRD, EDIT_DAT, EDIT_LST)

            CELL = .Rows(EDIT_ROW).Cells(EDIT_COL)
            VALUE = CELL.Value

        End With
    End Sub

End Class
