Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Type
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math

Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    '==========================================================================================
    'Name:      Hide_Edit_GRD_REQS()
    'Inputs:    SAVE_OK As Integer   - Should the contents of the edit box be saved?
    '           EDIT_ROW As Integer  - Row of datagrid being edited
    '           EDIT_COL As Integer  - Column of datagrid being edited
    '           DAT_REQS As TextBox
    '           LST_REQS As ComboBox
    'Outputs:   CHANGE_MADE As Integer
    'Calls:     none
    'Does:      Hides the input box and saves the Requirements in requested modes
    '==========================================================================================
    Public Sub Hide_Edit_GRD_REQS(ByRef SAVE_OK As Short)
        ' MADE starts from the current flag and only ever rises to 1 here, so the flag is never
        ' cleared by this routine.
        Dim MADE As Short

        'NOTE: EDIT_ROW, EDIT_COL must be set before entering
        Dim GRD As DataGridView
        Dim DAT As TextBox
        Dim LST As ComboBox
        GRD = GRD_REQS
        DAT = DAT_REQS
        LST = LST_REQS
        MADE = CHANGE_MADE

        ' Any error while writing the cell or resizing, such as an out-of-range row or column, is
        ' skipped and the editors are still hidden below.
        On Error Resume Next
        ' With SAVE_OK zero the typed text is discarded and only the editors are hidden.
        If SAVE_OK Then
            If DAT.Visible Then
                GRD.Rows(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(DAT.Text)
                MADE = 1
            End If
            ' If both editors were visible, the list text is written second and so is the value
            ' kept.
            If LST.Visible Then
                GRD.Rows(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(LST.Text)
                MADE = 1
            End If
            ' Lets the grid process the new cell value before its column is resized to fit.
            Application.DoEvents()
            If (EDIT_ROW > -1 And EDIT_ROW <= GRD.rowCOUNT) Then
                If (EDIT_COL > -1 And EDIT_COL <= GRD.ColumnCount) Then
                    GRD_REQS.AutoResizeColumn(EDIT_COL)
                End If
            End If
        End If
        ' Both editors are hidden whether or not anything was saved.
        LST.Visible = False
        DAT.Visible = False
        CHANGE_MADE = MADE
        On Error GoTo 0
    End Sub

    Private Sub GRD_LIMITS_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD_LIMITS.CellClick
        ' The limits grid is passed as index 0, which GRD_Click maps to GRD_LIMITS.
        GRD_Click(0)
    End Sub

    Private Sub GRD_REQS_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD_REQS.CellClick
        ' The requirements grid is passed as index 1, which GRD_Click maps to GRD_REQS.
        GRD_Click(1)
    End Sub

    Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KEY As Short
        Dim GRD As DataGridView
        ' Compared below against Keys.Enter (13) and Keys.Escape (27), which match the character
        ' codes of those keys.
        KEY = Asc(eventArgs.KeyChar)
        GRD = GRD_REQS
        CHANGE_MADE = 1
        Select Case KEY
            ' Enter applies the list choice, then moves editing on to the next cell of GRD_REQS.
            Case System.Windows.Forms.Keys.Enter
                LST_SelectedIndexChanged(eventSender, New System.EventArgs())
                Next_Cell(GRD, EDIT_ROW, EDIT_COL)
            Case System.Windows.Forms.Keys.Escape
                ' Escape closes the editor and discards the entry.
                Hide_Edit(0)
            Case Else

        End Select
    End Sub

    '==========================================================================================
    'Name:      Next_Cell
    'Inputs:    GRD As DataGrid
    '           ROW As Integer
    '           COL As Integer
    'Outputs:   None
    'Calls:     None
    'Does:      Move to the next available cell for editing
    '==========================================================================================
    Sub Next_Cell(ByVal GRD As DataGridView, ByVal ROW As Short, ByVal COL As Short)
        Dim CELL As DataGridViewCell

        ' Looks first at the cell to the right of the one just edited.
        CELL = GRD.Rows(ROW).Cells(COL + 1)
        ' A read-only right-hand cell sends editing to the next row, one column left of the edited
        ' cell: editing column 2 of row 0 with column 3 read-only moves to column 1 of row 1.
        If CELL.ReadOnly = True Then
            If ROW < GRD.RowCount - 1 Then
                CELL = GRD.Item(COL - 1, ROW + 1)
            Else
                ' On the last row, focus leaves the grid for the next control in tab order and no
                ' editor is opened.
                Me.SelectNextControl(GRD, True, True, True, True)
                Exit Sub
            End If
        End If
        ' Setting CurrentCell does not raise CellClick, so GRD_Click is called directly to open
        ' the editor on the new cell for the same grid.
        GRD.CurrentCell = CELL
        GRD_Click(EDIT_IDX)
    End Sub

    Private Sub LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_REQS.SelectedIndexChanged
        ' The list selection calls Clear_Form directly; LST_Changed is not reached from here.
        Clear_Form()
    End Sub

    '=========================================================================================
    '     Name: LST_Changed
    'Called From:   LST_REQS
    '   Inputs: None
    '  Outputs: None
    '    Calls: Hide_Edit
    ' Functions: Close the editing pannel whenever the selection in the list box changes.
    '=========================================================================================
    Private Sub LST_Changed()
        Const TRUE_CODE As Short = 1
        Const FALSE_CODE As Short = 0
        ' LST_OK gates this routine; while it is 0 a selection change leaves the editor open.
        If LST_OK = FALSE_CODE Then Exit Sub

        ' Closes the editor and keeps its contents.
        Hide_Edit(TRUE_CODE)


    End Sub

    Private Sub EDIT_GRD_LIMITS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KEY As Short
        Dim GRD As DataGridView
        KEY = Asc(e.KeyChar)
        GRD = GRD_LIMITS
        CHANGE_MADE = 1
        ' Same key handling as EDIT_DAT_KeyPress, but fixed to GRD_LIMITS and without Clear_Form.
        Select Case Asc(e.KeyChar)

            Case System.Windows.Forms.Keys.Enter
                Hide_Edit(1)
                Next_Cell(GRD, EDIT_ROW, EDIT_COL)
            Case System.Windows.Forms.Keys.Escape
                Hide_Edit(0)
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Shared key handler for all three cell editors; EDIT_IDX picks the grid the editor belongs
    ''' to.
    ''' </summary>
    Private Sub EDIT_DAT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_REQS.KeyPress, DAT_REQS.KeyPress, DAT_LIMITS.KeyPress
        Dim GRD As DataGridView
        If EDIT_IDX <> 0 Then
            GRD = GRD_REQS
        Else
            GRD = GRD_LIMITS
        End If
        CHANGE_MADE = 1
        Select Case Asc(e.KeyChar)

            Case System.Windows.Forms.Keys.Enter
                ' Enter saves the entry, opens the next cell, then calls Clear_Form.
                Hide_Edit(1)
                Next_Cell(GRD, EDIT_ROW, EDIT_COL)
                Clear_Form()
                ' Marks the Enter key handled so the editor control does no further processing of
                ' it.
                e.Handled = True
            Case System.Windows.Forms.Keys.Escape
                ' Escape hides the editor without saving.
                Hide_Edit(0)
            Case Else

        End Select
    End Sub

    Public Sub Print_Schematic(ByRef DAT_OK As Short, ByRef PG_CNT As Short)
        Dim X As Single
        Dim Y As Single
        Dim XOFF As Single
        Dim YOFF As Single
        Dim SCH_HEIGHT As Single
        Dim SCALE As Single
        Dim TXT_HEIGHT As Single
        Dim PEN As System.Drawing.Pen
        Dim TXT_FONT As System.Drawing.Font

        ' Resets the shared cancel flag before printing starts.
        APP_CANCEL = 0

        ' PREF(4) is cleared, then the tab change handler is run and pending events are processed,
        ' so the form is refreshed before its controls' sizes and positions are read.
        Dim APP_TMP As Short = PREF(PREF_IDX_FLASH_SCHEMATIC) 'Save Array Setting
        PREF(PREF_IDX_FLASH_SCHEMATIC) = 0
        TB_SelectedIndexChanged(TAB, New System.EventArgs())
        System.Windows.Forms.Application.DoEvents()

        ' Maps form units to page units: a page width of 700 and a frame width of 350 give SCALE
        ' 2, so a frame 200 high takes 400 on the page.
        SCALE = PG_WID / FRM_SCHEMA.Width
        SCH_HEIGHT = FRM_SCHEMA.Height * SCALE

        ' Starts a new page when the whole schematic would not fit below the current print
        ' position.
        If PRINT_Y + SCH_HEIGHT >= CKLEN Then Do_New_Page(PG_CNT)

        Do_Print_Section_Title("Schematic...", PG_CNT, 1)

        XOFF = PG_LMARG
        ' Drawing starts one line space below the section title; every shape is placed at its form
        ' coordinate times SCALE plus these offsets.
        YOFF = PRINT_Y + PRINT_LSPACE

        ' One pen is reused for every line, its color and width reset before each group.
        PEN = New System.Drawing.Pen(System.Drawing.Brushes.Black, 0)


        ' The four main pipe runs keep their on-form color and a width scaled with the drawing.
        PEN.Color = LN_SUPPLY.BorderColor
        PEN.Width = LN_SUPPLY.BorderWidth * SCALE
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_SUPPLY.X1 * SCALE + XOFF, LN_SUPPLY.Y1 * SCALE + YOFF, LN_SUPPLY.X2 * SCALE + XOFF, LN_SUPPLY.Y2 * SCALE + YOFF)
        PEN.Color = LN_INT.BorderColor
        PEN.Width = LN_INT.BorderWidth * SCALE
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_INT.X1 * SCALE + XOFF, LN_INT.Y1 * SCALE + YOFF, LN_INT.X2 * SCALE + XOFF, LN_INT.Y2 * SCALE + YOFF)
        PEN.Color = LN_DOWN.BorderColor
        PEN.Width = LN_DOWN.BorderWidth * SCALE
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_DOWN.X1 * SCALE + XOFF, LN_DOWN.Y1 * SCALE + YOFF, LN_DOWN.X2 * SCALE + XOFF, LN_DOWN.Y2 * SCALE + YOFF)
        PEN.Color = LN_OUT.BorderColor
        PEN.Width = LN_OUT.BorderWidth * SCALE
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_OUT.X1 * SCALE + XOFF, LN_OUT.Y1 * SCALE + YOFF, LN_OUT.X2 * SCALE + XOFF, LN_OUT.Y2 * SCALE + YOFF)

        PEN.Color = LN_SNS_UP1.BorderColor
        ' A width of 0 gives the thinnest line GDI+ can draw; all sensing lines use this pen and
        ' the color of LN_SUPPLY's first sensing line.
        PEN.Width = 0
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_SNS_UP1.X1 * SCALE + XOFF, LN_SNS_UP1.Y1 * SCALE + YOFF, LN_SNS_UP1.X2 * SCALE + XOFF, LN_SNS_UP1.Y2 * SCALE + YOFF)
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_SNS_UP2.X1 * SCALE + XOFF, LN_SNS_UP2.Y1 * SCALE + YOFF, LN_SNS_UP2.X2 * SCALE + XOFF, LN_SNS_UP2.Y2 * SCALE + YOFF)
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_SNS_UP3.X1 * SCALE + XOFF, LN_SNS_UP3.Y1 * SCALE + YOFF, LN_SNS_UP3.X2 * SCALE + XOFF, LN_SNS_UP3.Y2 * SCALE + YOFF)
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_SNS_DN1.X1 * SCALE + XOFF, LN_SNS_DN1.Y1 * SCALE + YOFF, LN_SNS_DN1.X2 * SCALE + XOFF, LN_SNS_DN1.Y2 * SCALE + YOFF)
        PRINT_EVENT.Graphics.DrawLine(PEN, LN_SNS_DN2.X1 * SCALE + XOFF, LN_SNS_DN2.Y1 * SCALE + YOFF, LN_SNS_DN2.X2 * SCALE + XOFF, LN_SNS_DN2.Y2 * SCALE + YOFF)
        Dim SUP_TXT As String, UPR_TXT As String, INT_TXT As String, DNR_TXT As String, DWN_TXT As String, OUT_TXT As String
        ' With DAT_OK set, labels come from the live component lists and regulator choices;
        ' otherwise the on-form label text is printed as shown.
        If DAT_OK Then
            ' Each segment label is a fixed "No ... Piping" text when the list is empty, its only
            ' item, or the first item plus "..." when there are more, such as three items giving
            ' "first...".
            Select Case COMP_SUPPLY.Items.Count
                Case 0
                    SUP_TXT = "No Supply Piping"
                Case 1
                    SUP_TXT = COMP_SUPPLY.Items(0).ToString
                Case Else
                    SUP_TXT = COMP_SUPPLY.Items(0).ToString & "..."
            End Select
            Select Case COMP_INT.Items.Count
                Case 0
                    INT_TXT = "No Intermediate Piping"
                Case 1
                    INT_TXT = COMP_INT.Items(0).ToString
                Case Else
                    INT_TXT = COMP_INT.Items(0).ToString & "..."
            End Select
            Select Case COMP_DOWN.Items.Count
                Case 0
                    DWN_TXT = "No Downstream Piping"
                Case 1
                    DWN_TXT = COMP_DOWN.Items(0).ToString
                Case Else
                    DWN_TXT = COMP_DOWN.Items(0).ToString & "..."
            End Select
            Select Case COMP_OUT.Items.Count
                Case 0
                    OUT_TXT = "No Outlet Piping"
                Case 1
                    OUT_TXT = COMP_OUT.Items(0).ToString
                Case Else
                    OUT_TXT = COMP_OUT.Items(0).ToString & "..."
            End Select
            UPR_TXT = DAT_LST_UPREG.Text
            DNR_TXT = DAT_LST_DNREG.Text
        Else
            SUP_TXT = LBL_SUPPLY.Text
            INT_TXT = LBL_INT.Text
            DWN_TXT = LBL_DNPIPE.Text
            OUT_TXT = LBL_OUTLET.Text
            UPR_TXT = LBL_UPREG.Text
            DNR_TXT = LBL_DNREG.Text
        End If
        TXT_FONT = New System.Drawing.Font(PRINT_FONT, System.Drawing.FontStyle.Regular)
        ' The height of the supply text is measured once and used for every label and symbol, so
        ' all are raised by the same amount above their control's top.
        TXT_HEIGHT = Print_Text_Size(PRINT_EVENT.Graphics, SUP_TXT, TXT_FONT).Height
        Print_Text(PRINT_EVENT.Graphics, SUP_TXT, TXT_FONT, PRINT_BRUSH, LBL_SUPPLY.Left * SCALE + XOFF, LBL_SUPPLY.Top * SCALE + YOFF - TXT_HEIGHT)
        Print_Text(PRINT_EVENT.Graphics, UPR_TXT, TXT_FONT, PRINT_BRUSH, LBL_UPREG.Left * SCALE + XOFF, LBL_UPREG.Top * SCALE + YOFF - TXT_HEIGHT)
        Print_Text(PRINT_EVENT.Graphics, INT_TXT, TXT_FONT, PRINT_BRUSH, LBL_INT.Left * SCALE + XOFF, LBL_INT.Top * SCALE + YOFF - TXT_HEIGHT)
        Print_Text(PRINT_EVENT.Graphics, DNR_TXT, TXT_FONT, PRINT_BRUSH, LBL_DNREG.Left * SCALE + XOFF, LBL_DNREG.Top * SCALE + YOFF - TXT_HEIGHT)
        Print_Text(PRINT_EVENT.Graphics, DWN_TXT, TXT_FONT, PRINT_BRUSH, LBL_DNPIPE.Left * SCALE + XOFF, LBL_DNPIPE.Top * SCALE + YOFF - TXT_HEIGHT)
        Print_Text(PRINT_EVENT.Graphics, OUT_TXT, TXT_FONT, PRINT_BRUSH, LBL_OUTLET.Left * SCALE + XOFF, LBL_OUTLET.Top * SCALE + YOFF - TXT_HEIGHT)


        ' The configuration's item data picks which symbol pair is printed; within each, mode 1
        ' prints one pair and every other mode the alternative pair; configuration values other
        ' than 0, 1 and 2 print no symbols.
        Select Case Get_List_Itemdata(LST_CONFIG)
            Case 0
                Select Case Get_List_Itemdata(LST_MODE)
                    Case 1
                        ' Symbols are shifted 4 form units left before scaling and raised by the
                        ' text height like the labels.
                        PRINT_EVENT.Graphics.DrawImage(IMG_UP_CMON.Image, (IMG_UP_CMON.Left - 4) * SCALE + XOFF, (IMG_UP_CMON.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_UP_CMON.Width * SCALE, IMG_UP_CMON.Height * SCALE)
                        PRINT_EVENT.Graphics.DrawImage(IMG_DN_FAIL.Image, (IMG_DN_FAIL.Left - 4) * SCALE + XOFF, (IMG_DN_FAIL.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_DN_FAIL.Width * SCALE, IMG_DN_FAIL.Height * SCALE)
                    Case Else
                        PRINT_EVENT.Graphics.DrawImage(IMG_UP_PMON.Image, (IMG_UP_PMON.Left - 4) * SCALE + XOFF, (IMG_UP_PMON.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_UP_PMON.Width * SCALE, IMG_UP_PMON.Height * SCALE)
                        PRINT_EVENT.Graphics.DrawImage(IMG_DN_CTRL.Image, (IMG_DN_CTRL.Left - 4) * SCALE + XOFF, (IMG_DN_CTRL.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_DN_CTRL.Width * SCALE, IMG_DN_CTRL.Height * SCALE)
                End Select
            Case 1
                Select Case Get_List_Itemdata(LST_MODE)
                    Case 1
                        PRINT_EVENT.Graphics.DrawImage(IMG_UP_FAIL.Image, (IMG_UP_FAIL.Left - 4) * SCALE + XOFF, (IMG_UP_FAIL.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_UP_FAIL.Width * SCALE, IMG_UP_FAIL.Height * SCALE)
                        PRINT_EVENT.Graphics.DrawImage(IMG_DN_CMON.Image, (IMG_DN_CMON.Left - 4) * SCALE + XOFF, (IMG_DN_CMON.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_DN_CMON.Width * SCALE, IMG_DN_CMON.Height * SCALE)
                    Case Else
                        PRINT_EVENT.Graphics.DrawImage(IMG_UP_CTRL.Image, (IMG_UP_CTRL.Left - 4) * SCALE + XOFF, (IMG_UP_CTRL.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_UP_CTRL.Width * SCALE, IMG_UP_CTRL.Height * SCALE)
                        PRINT_EVENT.Graphics.DrawImage(IMG_DN_PMON.Image, (IMG_DN_PMON.Left - 4) * SCALE + XOFF, (IMG_DN_PMON.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_DN_PMON.Width * SCALE, IMG_DN_PMON.Height * SCALE)
                End Select
            Case 2
                ' Configuration 2 also draws two extra sensing lines with the thin pen before its
                ' symbols.
                PRINT_EVENT.Graphics.DrawLine(PEN, LN_SNS_WK1.X1 * SCALE + XOFF, LN_SNS_WK1.Y1 * SCALE + YOFF, LN_SNS_WK1.X2 * SCALE + XOFF, LN_SNS_WK1.Y2 * SCALE + YOFF)
                PRINT_EVENT.Graphics.DrawLine(PEN, LN_SNS_WK2.X1 * SCALE + XOFF, LN_SNS_WK2.Y1 * SCALE + YOFF, LN_SNS_WK2.X2 * SCALE + XOFF, LN_SNS_WK2.Y2 * SCALE + YOFF)
                Select Case Get_List_Itemdata(LST_MODE)
                    Case 1
                        PRINT_EVENT.Graphics.DrawImage(IMG_UP_CMON.Image, (IMG_UP_CMON.Left - 4) * SCALE + XOFF, (IMG_UP_CMON.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_UP_CMON.Width * SCALE, IMG_UP_CMON.Height * SCALE)
                        PRINT_EVENT.Graphics.DrawImage(IMG_DN_FAIL.Image, (IMG_DN_FAIL.Left - 4) * SCALE + XOFF, (IMG_DN_FAIL.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_DN_FAIL.Width * SCALE, IMG_DN_FAIL.Height * SCALE)
                    Case Else
                        PRINT_EVENT.Graphics.DrawImage(IMG_UP_WMON.Image, (IMG_UP_WMON.Left - 4) * SCALE + XOFF, (IMG_UP_WMON.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_UP_WMON.Width * SCALE, IMG_UP_WMON.Height * SCALE)
                        PRINT_EVENT.Graphics.DrawImage(IMG_DN_CTRL.Image, (IMG_DN_CTRL.Left - 4) * SCALE + XOFF, (IMG_DN_CTRL.Top) * SCALE + YOFF - TXT_HEIGHT, IMG_DN_CTRL.Width * SCALE, IMG_DN_CTRL.Height * SCALE)
                End Select
        End Select


        ' The pen and font made here are disposed; PRINT_FONT and PRINT_BRUSH are left as they
        ' are.
        PEN.Dispose()

        TXT_FONT.Dispose()

        ' Moves the shared print position past the schematic so the next section prints below it.
        PRINT_Y = PRINT_Y + SCH_HEIGHT
        PREF(PREF_IDX_FLASH_SCHEMATIC) = APP_TMP 'Restore Array Setting
    End Sub

    Private Sub GRD_Click(ByVal IDX As Short)
        ' Read-only mode and the double-click guard both stop the editor from opening.
        If LUT_READ_ONLY Then Exit Sub
        Dim IGNORE As Short

        If SKIP_CLICK Then Exit Sub     'Ignore the second click on a double-click


        Dim DAT As Control
        Dim CELL As DataGridViewCell
        Dim LUT As DataGridView
        ' IDX 0 is the limits grid and 1 the requirements grid; any other value does nothing.
        Select Case IDX
            Case 0
                LUT = GRD_LIMITS
            Case 1
                LUT = GRD_REQS
            Case Else
                Exit Sub    'Unknown Source Grid, do nothing
        End Select
        ' Saves and closes any editor still open before the new cell is read.
        Hide_Edit(1)
        CELL = LUT.CurrentCell

        ' The column name of the clicked cell picks the editor: MIN and MAX use DAT_LIMITS, D_FACT
        ' uses DAT_REQS, SPEC uses the list, and any other column opens nothing.
        Select Case LUT.Columns(CELL.ColumnIndex).Name
            Case "MIN", "MAX"
                DAT = DAT_LIMITS   'Show that box...
                IGNORE = 1
            Case "D_FACT"
                DAT = DAT_REQS
                IGNORE = 1
            Case "SPEC"
                DAT = LST_REQS
                ' The SPEC list is rebuilt on every click from the row's ITEM text, compared in
                ' upper case.
                LST_REQS.Items.Clear()
                Select Case VB.UCase(LUT.Rows(CELL.RowIndex).Cells("ITEM").Value)
                    Case ("PIPE, STEEL")
                        ' "N/A" with data -1 is always the first choice, and the only one for
                        ' items not matched below.
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                        Make_List_Pipe(LST_REQS, "PIPE_GRADE_API", 0)
                        Make_List_Pipe(LST_REQS, "PIPE_GRADE_ASTM", 0)
                    Case ("PIPE, PLASTIC")
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                        Make_List_Pipe(LST_REQS, "PIPE_GRADE_PLASTIC", 0)
                    Case ("FLANGE-BODY, STEEL")
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                        Make_List_Pipe(LST_REQS, "FITTING_RATING_ANSI", 0)
                    Case ("FLANGE-BODY, IRON")
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                        Make_List_Pipe(LST_REQS, "FITTING_RATING_CLASS", 0)
                    Case Else
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                End Select
            Case Else
                Exit Sub
        End Select
        ' IGNORE stays 0 for the SPEC list and is 1 for the text editors; EDIT_IDX is recorded
        ' only after the editor is placed.
        Place_Edit(LUT, CELL, DAT, IGNORE)
        EDIT_IDX = IDX
    End Sub

    Private Sub GRD_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles GRD_REQS.Scroll, GRD_LIMITS.Scroll
        ' Any scroll of either grid saves and hides the open editor.
        Hide_Edit(1)
    End Sub

    Private Sub DAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PMON_UP.TextChanged, DAT_EFF_S.TextChanged, DAT_EFF_I.TextChanged, DAT_EFF_D.TextChanged, DAT_MAOPUP.TextChanged, DAT_MAOPOUT.TextChanged, DAT_MAOPINT.TextChanged, DAT_MAOPDN.TextChanged, DAT_T_S.TextChanged, DAT_Z.TextChanged, DAT_QREQ.TextChanged, DAT_PSET_UP.TextChanged, DAT_PSET_DN.TextChanged, DAT_PIN_S.TextChanged
        ' A change in any of these input fields calls Clear_Form.
        Clear_Form()
    End Sub

End Class
