Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the schematic frame's lines, labels and valve images onto the current print page.
    ''' Every form coordinate is scaled to the page width and offset from the left margin and the
    ''' current print position. When DAT_OK is set, the labels come from the live component lists
    ''' and selections instead of the on-screen label text. PRINT_Y ends advanced past the drawing.
    ''' </summary>
    Public Sub Print_Schematic(ByRef DAT_OK As Short, ByRef PG_CNT As Short)

        Dim TXT2, TXT3, TXT4, TXT5, TXT6, TXT7 As String

        Dim TXT_HT, SCHEMA_HT, SCALE As Single
        Dim HOR_REF, VERT_REF As Single

        Dim PEN As System.Drawing.Pen
        Dim OLDFONT As System.Drawing.Font
        Dim SKIP_PG_CK, ESCAPE As Short

        Const PRINT_TCAP = "Schematic..."
        Const NO_SUPPLY_PIPING = "No Supply Piping"
        Const NO_INTERMED_PIPING = "No Intermediate Piping"
        Const NO_STACK_PIPING = "No Stack Piping"
        Const NO_OUTLET_PIPING = "No Outlet Piping"
        APP_CANCEL = False
        SKIP_PG_CK = False
        ' The value of PREF(4) is kept in ESCAPE, and PREF(4) is cleared before the tab handler
        ' runs.
        ESCAPE = PREF(PREF_IDX_FLASH_SCHEMATIC)
        PREF(PREF_IDX_FLASH_SCHEMATIC) = False
        Call TB_SelectedIndexChanged(TAB, New System.EventArgs)
        ' DoEvents lets the form process its pending messages before the frame's size and control
        ' positions are read below.
        System.Windows.Forms.Application.DoEvents()
        SCHEMA_HT = CSng(FRM_SCHEMA.Height)
        ' SCALE converts form pixels to page units. For example, a 600-wide frame on a 750-wide
        ' page gives 1.25, so a 300-high frame prints 375 high.
        SCALE = PG_WID / CSng(FRM_SCHEMA.Width)
        SCHEMA_HT *= SCALE
        ' A new page is started when the scaled drawing would reach CKLEN from the current
        ' PRINT_Y, so the schematic is never split across pages.
        If (SCHEMA_HT + PRINT_Y >= CKLEN) Then
            Call Do_New_Page(PG_CNT)
        End If

        Call Do_Print_Section_Title(PRINT_TCAP, PG_CNT, 1)
        HOR_REF = PG_LMARG
        ' The drawing origin is the left margin, one line spacing below wherever the section title
        ' left PRINT_Y.
        VERT_REF = PRINT_Y + PRINT_LSPACE

        ' A single pen is reused for every segment. Its colour and width are reset from each line
        ' shape, with the on-screen border width scaled like the coordinates.
        PEN = New System.Drawing.Pen(System.Drawing.Brushes.Black, 0.0!)
        PEN.Color = LN_SUPPLY.BorderColor
        PEN.Width = LN_SUPPLY.BorderWidth * SCALE
        PRINT_EVENT.Graphics.DrawLine(PEN, (LN_SUPPLY.X1 * SCALE + HOR_REF), (LN_SUPPLY.Y1 * SCALE + VERT_REF), (LN_SUPPLY.X2 * SCALE + HOR_REF), (LN_SUPPLY.Y2 * SCALE + VERT_REF))

        PEN.Color = LN_INT.BorderColor
        PEN.Width = LN_INT.BorderWidth * SCALE
        PRINT_EVENT.Graphics.DrawLine(PEN, (LN_INT.X1 * SCALE + HOR_REF), (LN_INT.Y1 * SCALE + VERT_REF), (LN_INT.X2 * SCALE + HOR_REF), (LN_INT.Y2 * SCALE + VERT_REF))

        PEN.Color = LN_STACK.BorderColor
        PEN.Width = LN_STACK.BorderWidth * SCALE
        PRINT_EVENT.Graphics.DrawLine(PEN, (LN_STACK.X1 * SCALE + HOR_REF), (LN_STACK.Y1 * SCALE + VERT_REF), (LN_STACK.X2 * SCALE + HOR_REF), (LN_STACK.Y2 * SCALE + VERT_REF))

        PEN.Color = LN_OUT.BorderColor
        PEN.Width = LN_OUT.BorderWidth * SCALE
        PRINT_EVENT.Graphics.DrawLine(PEN, (LN_OUT.X1 * SCALE + HOR_REF), (LN_OUT.Y1 * SCALE + VERT_REF), (LN_OUT.X2 * SCALE + HOR_REF), (LN_OUT.Y2 * SCALE + VERT_REF))

        PEN.Color = LN_SNS_UP1.BorderColor
        ' A width of 0 makes GDI+ draw the thinnest line the device allows. All four sensing lines
        ' share this pen, coloured from LN_SNS_UP1.
        PEN.Width = 0.0!
        PRINT_EVENT.Graphics.DrawLine(PEN, (LN_SNS_UP1.X1 * SCALE + HOR_REF), (LN_SNS_UP1.Y1 * SCALE + VERT_REF), (LN_SNS_UP1.X2 * SCALE + HOR_REF), (LN_SNS_UP1.Y2 * SCALE + VERT_REF))
        PRINT_EVENT.Graphics.DrawLine(PEN, (LN_SNS_UP2.X1 * SCALE + HOR_REF), (LN_SNS_UP2.Y1 * SCALE + VERT_REF), (LN_SNS_UP2.X2 * SCALE + HOR_REF), (LN_SNS_UP2.Y2 * SCALE + VERT_REF))
        PRINT_EVENT.Graphics.DrawLine(PEN, (LN_SNS_DN1.X1 * SCALE + HOR_REF), (LN_SNS_DN1.Y1 * SCALE + VERT_REF), (LN_SNS_DN1.X2 * SCALE + HOR_REF), (LN_SNS_DN1.Y2 * SCALE + VERT_REF))
        PRINT_EVENT.Graphics.DrawLine(PEN, (LN_SNS_DN2.X1 * SCALE + HOR_REF), (LN_SNS_DN2.Y1 * SCALE + VERT_REF), (LN_SNS_DN2.X2 * SCALE + HOR_REF), (LN_SNS_DN2.Y2 * SCALE + VERT_REF))

        If DAT_OK Then
            ' Each piping label follows the item count of its list. With no items it shows the "No
            ' ... Piping" text, with one item it shows that item, and with more it shows the first
            ' item followed by "..." to mark that others exist.
            Select Case COMP_SUPPLY.Items.Count
                Case 0 : TXT2 = NO_SUPPLY_PIPING
                Case 1 : TXT2 = COMP_SUPPLY.Items.Item(0).ToString
                Case Else : TXT2 = COMP_SUPPLY.Items.Item(0).ToString & "..."
            End Select
            Select Case COMP_INT.Items.Count
                Case 0 : TXT4 = NO_INTERMED_PIPING
                Case 1 : TXT4 = COMP_INT.Items.Item(0).ToString
                Case Else : TXT4 = COMP_INT.Items.Item(0).ToString & "..."
            End Select
            Select Case COMP_STACK.Items.Count
                Case 0 : TXT7 = NO_STACK_PIPING
                Case 1 : TXT7 = COMP_STACK.Items.Item(0).ToString
                Case Else : TXT7 = COMP_STACK.Items.Item(0).ToString & "..."
            End Select
            Select Case COMP_OUT.Items.Count
                Case 0 : TXT6 = NO_OUTLET_PIPING
                Case 1 : TXT6 = COMP_OUT.Items.Item(0).ToString
                Case Else : TXT6 = COMP_OUT.Items.Item(0).ToString & "..."
            End Select

            TXT3 = DAT_LST_REG.Text
            TXT5 = DAT_LST_RLF.Text
        Else
            TXT2 = LBL_SUPPLY.Text
            TXT4 = LBL_INT.Text
            TXT7 = LBL_STACK.Text
            TXT6 = LBL_OUTLET.Text
            TXT3 = LBL_REG.Text
            TXT5 = LBL_RLF.Text
        End If

        OLDFONT = New System.Drawing.Font(PRINT_FONT, System.Drawing.FontStyle.Regular)
        ' The height of one line of the supply label is used to lift every label and image. Text
        ' is therefore drawn one line above its label's top edge, e.g. a label at form top 100
        ' with scale 1.25 and text height 14 prints at VERT_REF + 111.
        TXT_HT = Print_Text_Size(PRINT_EVENT.Graphics, TXT2, OLDFONT).Height

        Print_Text(PRINT_EVENT.Graphics, TXT2, OLDFONT, PRINT_BRUSH, LBL_SUPPLY.Left * SCALE + HOR_REF, LBL_SUPPLY.Top * SCALE + VERT_REF - TXT_HT)
        Print_Text(PRINT_EVENT.Graphics, TXT3, OLDFONT, PRINT_BRUSH, LBL_REG.Left * SCALE + HOR_REF, LBL_REG.Top * SCALE + VERT_REF - TXT_HT)
        Print_Text(PRINT_EVENT.Graphics, TXT4, OLDFONT, PRINT_BRUSH, LBL_INT.Left * SCALE + HOR_REF, LBL_INT.Top * SCALE + VERT_REF - TXT_HT)
        Print_Text(PRINT_EVENT.Graphics, TXT5, OLDFONT, PRINT_BRUSH, LBL_RLF.Left * SCALE + HOR_REF, LBL_RLF.Top * SCALE + VERT_REF - TXT_HT)
        Print_Text(PRINT_EVENT.Graphics, TXT7, OLDFONT, PRINT_BRUSH, LBL_STACK.Left * SCALE + HOR_REF, LBL_STACK.Top * SCALE + VERT_REF - TXT_HT)
        Print_Text(PRINT_EVENT.Graphics, TXT6, OLDFONT, PRINT_BRUSH, LBL_OUTLET.Left * SCALE + HOR_REF, LBL_OUTLET.Top * SCALE + VERT_REF - TXT_HT)

        ' Item data 1 of the mode list draws the failed regulator and the open relief valve. Any
        ' other value draws the normal regulator and the closed relief valve.
        Select Case Get_List_Itemdata(LST_MODE)
            Case 1
                ' Images are shifted 4 form pixels left before scaling, and up by the same text
                ' height as the labels, so they stay aligned with the printed text.
                PRINT_EVENT.Graphics.DrawImage(IMG_REGFAIL.Image, (IMG_REGFAIL.Left - 4) * SCALE + HOR_REF, IMG_REGFAIL.Top * SCALE + VERT_REF - TXT_HT, IMG_REGFAIL.Width * SCALE, IMG_REGFAIL.Height * SCALE)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLFOPEN.Image, (IMG_RLFOPEN.Left - 4) * SCALE + HOR_REF, IMG_RLFOPEN.Top * SCALE + VERT_REF - TXT_HT, IMG_RLFOPEN.Width * SCALE, IMG_RLFOPEN.Height * SCALE)
            Case Else
                PRINT_EVENT.Graphics.DrawImage(IMG_REGNORM.Image, (IMG_REGNORM.Left - 4) * SCALE + HOR_REF, IMG_REGNORM.Top * SCALE + VERT_REF - TXT_HT, IMG_REGNORM.Width * SCALE, IMG_REGNORM.Height * SCALE)
                PRINT_EVENT.Graphics.DrawImage(IMG_RLFCLOSED.Image, (IMG_RLFCLOSED.Left - 4) * SCALE + HOR_REF, IMG_RLFCLOSED.Top * SCALE + VERT_REF - TXT_HT, IMG_RLFCLOSED.Width * SCALE, IMG_RLFCLOSED.Height * SCALE)
        End Select

        PEN.Dispose()
        OLDFONT.Dispose()

        ' PRINT_Y advances by the scaled frame height only. The title and line spacing were
        ' already accounted for before drawing.
        PRINT_Y += SCHEMA_HT
        PREF(PREF_IDX_FLASH_SCHEMATIC) = ESCAPE
    End Sub

    ''' <summary>
    ''' Scrolling either grid commits the open editor's value and hides it, so the editor is never
    ''' left showing while the rows move under it.
    ''' </summary>
    Private Sub GRD_Scroll(sender As Object, e As ScrollEventArgs) Handles GRD_LIMITS.Scroll, GRD_REQS.Scroll
        Call Hide_Edit(1)

    End Sub
    ''' <summary>
    ''' Opens the editor for the current cell of the grid chosen by IDX (0 limits, 1 requirements).
    ''' The editing column picks the control, and EDIT_IDX is recorded afterwards so Hide_Edit knows
    ''' which grid to commit to.
    ''' </summary>
    Private Sub GRD_Click(ByVal IDX As Short)
        Dim SHOW_EDIT As Short
        Dim Target_Ctrl As Control
        Dim TARGET_CELL As DataGridViewCell
        Dim Target_Grid As DataGridView
        ' A read-only table or a suppressed click opens no editor and leaves any current editor
        ' untouched.
        If LUT_READ_ONLY Then Exit Sub
        If SKIP_CLICK Then
            Exit Sub
        End If
        Select Case IDX
            Case 0 : Target_Grid = GRD_LIMITS
            Case 1 : Target_Grid = GRD_REQS
            Case Else : Exit Sub
        End Select
        ' Any editor already open is committed before a new one is placed, so clicking from cell
        ' to cell saves each edit in turn.
        Call Hide_Edit(1)
        TARGET_CELL = Target_Grid.CurrentCell
        ' Columns are matched by the names set in Make_Grid, so renaming a column there removes
        ' its editor here. Clicks on any other column return before Place_Edit.
        Select Case Target_Grid.Columns(TARGET_CELL.ColumnIndex).Name
            Case "MIN", "MAX"
                Target_Ctrl = DAT_LIMITS
                SHOW_EDIT = 1
            Case "D_FACT"
                Target_Ctrl = DAT_REQS
                SHOW_EDIT = 1
            Case "SPEC"
                ' The specification list is rebuilt on every click, always starting with "N/A"
                ' with item data -1, followed by the grades or ratings for that row's item.
                Target_Ctrl = LST_REQS
                LST_REQS.Items.Clear()
                ' The row's "ITEM" text is compared in upper case, so it must match the Make_Grid
                ' labels apart from case. The "Instrument Piping" row has no item, so it falls to
                ' Case Else and offers only "N/A".
                Select Case UCase(Target_Grid.Rows(TARGET_CELL.RowIndex).Cells("ITEM").Value)
                    Case "PIPE, STEEL"
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                        Call Make_List_Pipe(LST_REQS, "PIPE_GRADE_API", 0)
                        Call Make_List_Pipe(LST_REQS, "PIPE_GRADE_ASTM", 0)
                    Case "PIPE, PLASTIC"
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                        Call Make_List_Pipe(LST_REQS, "PIPE_GRADE_PLASTIC", 0)
                    Case "FLANGE-BODY, STEEL"
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                        Call Make_List_Pipe(LST_REQS, "FITTING_RATING_ANSI", 0)
                    Case "FLANGE-BODY, IRON"
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                        Call Make_List_Pipe(LST_REQS, "FITTING_RATING_CLASS", 0)
                    Case Else
                        LST_REQS.Items.Add(New FNCT_LIST.LISTITEM("N/A", -1))
                End Select
            Case Else
                Exit Sub
        End Select
        ' SHOW_EDIT stays 0 for the "SPEC" column and is 1 for the text-box columns.
        Call Place_Edit(Target_Grid, TARGET_CELL, Target_Ctrl, SHOW_EDIT)
        EDIT_IDX = IDX
    End Sub

    ''' <summary>
    ''' Commits and hides the editor for the grid given by EDIT_IDX. When SAVE_OK is false the
    ''' editor is only hidden and the cell keeps its old value. If the editor is already hidden
    ''' nothing happens, so repeated calls are harmless.
    ''' </summary>
    Public Sub Hide_Edit(ByRef SAVE_OK As Short)
        Dim Target_Grid As DataGridView
        Dim Target_Ctrl As Control
        ' Errors in the write-back are ignored, and the procedure carries on to hide the control.
        On Error Resume Next
        Select Case EDIT_IDX
            Case 0 : Target_Grid = GRD_LIMITS
                Target_Ctrl = DAT_LIMITS
            Case 1 : Target_Grid = GRD_REQS
                ' GRD_REQS has two possible editors. The visible list takes priority over the text
                ' box.
                If LST_REQS.Visible Then
                    Target_Ctrl = LST_REQS
                Else
                    Target_Ctrl = DAT_REQS
                End If
            Case Else : Exit Sub
        End Select
        If Target_Ctrl.Visible Then
            If SAVE_OK Then
                ' The cell receives the editor's text after MakeStr, for a list or a text box
                ' alike.
                Target_Grid.Rows(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(Target_Ctrl.Text)
                ' For the "SPEC" column, the item data of the list selection is also kept in PRTG
                ' for this row, alongside the text shown in the cell.
                If EDIT_COL = 3 Then
                    PRTG(EDIT_ROW) = CVal(Get_List_Itemdata(LST_REQS))
                End If
                ' CHANGE_MADE is set only when a value was written back.
                CHANGE_MADE = True
            End If
            Target_Ctrl.Visible = False
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds both grids with fixed row labels, column names and read-only shaded result columns.
    ''' It then resets PRTG and marks the data as changed. The column order is relied on by index in
    ''' Hide_Edit and Print_Design_Data, and by name in GRD_Click.
    ''' </summary>
    Public Sub Make_Grid()
        Dim X As Integer
        With GRD_LIMITS
            .ColumnCount = 6
            ' There are three fixed rows (capacity, inlet pressure and outlet pressure). Only the
            ' "MIN" and "MAX" columns can be edited.
            .RowCount = 3
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            .Columns(0).Name = "ITEM"
            .Columns(0).HeaderText = "Item"
            .Columns(0).ReadOnly = True
            .Columns(0).DefaultCellStyle.BackColor = HEADER_CELL
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Rows(0).Cells(0).Value = "Maximum Station Capacity:"
            .Rows(1).Cells(0).Value = "Inlet Pressure:"
            .Rows(2).Cells(0).Value = "Outlet Pressure:"
            .Columns(1).Name = "MIN"
            .Columns(1).HeaderText = "Minimum"
            .Columns(2).Name = "MAX"
            .Columns(2).HeaderText = "Maximum"
            .Columns(3).Name = "CALC"
            .Columns(3).HeaderText = "Calculated"
            ' The shaded columns "CALC", "UNIT" and "PMAX" are read-only results.
            .Columns(3).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(3).ReadOnly = True
            .Columns(4).Name = "UNIT"
            .Columns(4).HeaderText = "Units"
            .Columns(4).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(4).ReadOnly = True
            .Columns(5).Name = "PMAX"
            .Columns(5).HeaderText = "% of Maximum"
            .Columns(5).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(5).ReadOnly = True
            ' Sorting is disabled so that row positions stay fixed. PRTG and the printed tables
            ' rely on that order.
            For Each THIS_COL As DataGridViewColumn In .Columns
                THIS_COL.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

        With GRD_REQS
            .ColumnCount = 7
            ' The 15 requirement rows are grouped by segment. Row 14, "Instrument Piping", is
            ' given no "ITEM" text.
            .RowCount = 15
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .RowHeadersVisible = False
            .Columns(0).Name = "SEG"
            .Columns(0).HeaderText = "Segment"
            .Columns(0).ReadOnly = True
            .Columns(0).DefaultCellStyle.BackColor = HEADER_CELL
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Rows(0).Cells(0).Value = "Supply-Inlet:"
            .Rows(1).Cells(0).Value = "Supply-Inlet:"
            .Rows(2).Cells(0).Value = "Supply-Inlet:"
            .Rows(3).Cells(0).Value = "Supply-Inlet:"
            .Rows(4).Cells(0).Value = "Intermediate:"
            .Rows(5).Cells(0).Value = "Intermediate:"
            .Rows(6).Cells(0).Value = "Intermediate:"
            .Rows(7).Cells(0).Value = "Outlet:"
            .Rows(8).Cells(0).Value = "Outlet:"
            .Rows(9).Cells(0).Value = "Outlet:"
            .Rows(10).Cells(0).Value = "Outlet:"
            .Rows(11).Cells(0).Value = "Stack:"
            .Rows(12).Cells(0).Value = "Stack:"
            .Rows(13).Cells(0).Value = "Stack:"
            .Rows(14).Cells(0).Value = "Instrument Piping:"
            ' These item labels are the keys GRD_LIMITS does not use but GRD_Click does: each must
            ' match one of its upper-case Case strings to get a specification list.
            .Columns(1).Name = "ITEM"
            .Columns(1).HeaderText = "Item"
            .Columns(1).ReadOnly = True
            .Columns(1).DefaultCellStyle.BackColor = HEADER_CELL
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Rows(0).Cells(1).Value = "Pipe, Steel"
            .Rows(1).Cells(1).Value = "Pipe, Plastic"
            .Rows(2).Cells(1).Value = "Flange-Body, Steel"
            .Rows(3).Cells(1).Value = "Flange-Body, Iron"
            .Rows(4).Cells(1).Value = "Pipe, Steel"
            .Rows(5).Cells(1).Value = "Flange-Body, Steel"
            .Rows(6).Cells(1).Value = "Flange-Body, Iron"
            .Rows(7).Cells(1).Value = "Pipe, Steel"
            .Rows(8).Cells(1).Value = "Pipe, Plastic"
            .Rows(9).Cells(1).Value = "Flange-Body, Steel"
            .Rows(10).Cells(1).Value = "Flange-Body, Iron"
            .Rows(11).Cells(1).Value = "Pipe, Steel"
            .Rows(12).Cells(1).Value = "Flange-Body, Steel"
            .Rows(13).Cells(1).Value = "Flange-Body, Iron"
            .Columns(2).Name = "D_FACT"
            .Columns(2).HeaderText = "Design Factor"
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            ' Column index 3 is the one Hide_Edit checks to store a value in PRTG.
            .Columns(3).Name = "SPEC"
            ' The trailing spaces widen the header, and with it this column, which sizes itself to
            ' the header, so that longer specification names fit.
            .Columns(3).HeaderText = "Specification" & Space(20)
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(4).Name = "MIN_RATE"
            .Columns(4).HeaderText = "Min Required Rating"
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(4).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(4).ReadOnly = True
            .Columns(5).Name = "SP_RATE"
            .Columns(5).HeaderText = "Strength-Pressure Rating"
            .Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(5).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(5).ReadOnly = True
            .Columns(6).Name = "RATIO"
            .Columns(6).HeaderText = "Required/Rated Ratio"
            .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(6).DefaultCellStyle.BackColor = Set_VB_Color(&H80FFFF)
            .Columns(6).ReadOnly = True
            For Each THIS_COL As DataGridViewColumn In .Columns
                THIS_COL.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        ' ReDim takes an upper bound, so PRTG gets RowCount + 1 slots. The loop then zeroes the 15
        ' slots used by row indexes 0 to 14.
        ReDim PRTG(GRD_REQS.RowCount)
        For X = 0 To GRD_REQS.RowCount - 1
            PRTG(X) = 0.0!
        Next

        CHANGE_MADE = True

    End Sub

    ''' <summary>
    ''' Prints the limits table, the drawing file line and the requirements table. Cell values are
    ''' taken by column index.
    ''' </summary>
    Private Sub Print_Design_Data(ByVal PG_CNT As Short)
        Dim R, C, COLS As Short
        Dim COL_W() As Single
        Dim TXT(), PRINT_TXT() As String

        COLS = 5
        ' The arrays are used from index 1, with index 0 unused. They are resized to 7 columns for
        ' the second table.
        ReDim TXT(COLS)
        ReDim PRINT_TXT(COLS)
        ReDim COL_W(COLS)
        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("Intended Operational Limits...", 0.0!, PG_CNT, 0)
        ' PRINT_TXT is cleared to empty strings before each table.
        For C = 1 To COLS
            PRINT_TXT(C) = ""
        Next
        TXT(1) = "   Item"
        ' COL_W holds relative widths for Do_Print_X_Line. This table's widths total 65.
        COL_W(1) = 20.0!
        TXT(2) = "Minimum/Maximum"
        COL_W(2) = 15.0!
        TXT(3) = "Calculated"
        COL_W(3) = 10.0!
        TXT(4) = "Units"
        COL_W(4) = 10.0!
        TXT(5) = "% Of Maximum"
        COL_W(5) = 10.0!
        Call Do_Print_X_Line(COLS, TXT, PRINT_TXT, PG_CNT, COL_W)
        With GRD_LIMITS
            For R = 0 To .RowCount - 1
                TXT(1) = "   " & .Rows(R).Cells(0).Value
                ' Minimum and maximum share one printed column, e.g. "10/50". An empty cell leaves
                ' just the slash.
                TXT(2) = .Rows(R).Cells(1).Value & "/" & .Rows(R).Cells(2).Value
                ' Grid columns 3 to 5 map straight onto printed columns 3 to 5.
                For C = 3 To COLS
                    TXT(C) = .Rows(R).Cells(C).Value
                Next
                Call Do_Print_X_Line(COLS, TXT, PRINT_TXT, PG_CNT, COL_W)
            Next
        End With
        PRINT_Y += PRINT_LSPACE
        Call Do_One_Line("Station Drawing File", DAT_DRAWING.Text, PG_CNT, 0)
        COLS = 7
        ReDim TXT(COLS)
        ReDim PRINT_TXT(COLS)
        ReDim COL_W(COLS)
        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("Minimum Pipe Strength & Flange-Body Rating Requirements...", 0.0!, PG_CNT, 0)
        For C = 1 To COLS
            PRINT_TXT(C) = ""
        Next
        TXT(1) = "   Segment"
        COL_W(1) = 12.0!
        TXT(2) = "Item"
        COL_W(2) = 10.0!
        TXT(3) = "Dsgn Fact"
        COL_W(3) = 8.0!
        TXT(4) = "Specification"
        COL_W(4) = 15.0!
        TXT(5) = "Min Req Rtg"
        COL_W(5) = 8.0!
        TXT(6) = "Str-P Rtg"
        COL_W(6) = 12.0!
        TXT(7) = "Req/Str Ratio"
        COL_W(7) = 12.0!
        Call Do_Print_X_Line(COLS, TXT, PRINT_TXT, PG_CNT, COL_W)
        With GRD_REQS
            For R = 0 To .RowCount - 1
                TXT(1) = "   " & .Rows(R).Cells(0).Value
                ' Printed column C takes grid column C - 1. This carries "ITEM" through "RATIO"
                ' into columns 2 to 7, after the segment in column 1.
                For C = 2 To COLS
                    TXT(C) = .Rows(R).Cells(C - 1).Value
                Next
                Call Do_Print_X_Line(COLS, TXT, PRINT_TXT, PG_CNT, COL_W)
            Next
        End With

    End Sub

End Class
