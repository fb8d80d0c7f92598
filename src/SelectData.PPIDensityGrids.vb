Partial Class SelectData
    Inherits System.Windows.Forms.Form

#Region "FORM: Material Density, PPI"

    Public Sub Make_PPI_Density_Grid()

        DIM COLUMN AS SHORT
        dim itemStr as string
        dim ROW as short

        X_FRMT = "0.000"
        X_UNITS = "DENSITY_WT"
        ' Computed once per build; Grid_Click relies on it being set before any row is picked.
        X_FACT = CALC_FACT( X_UNITS, "GMF/CC", 0 )

        ' add description to window
        text="PE Pipe Material Density..."

        ' configure Combo Box
        cmd_tadj.visible = false
        ' Fill the unit list first, then restore the unit the user last chose, which Grid_Click
        ' keeps in SET_SELECT_UNIT.
        Make_List_Units( unit_lst, "DENSITY_WT", 1 )
        Set_List( unit_lst, SET_SELECT_UNIT )

        ' configure Data Grid
        With GRD

            .ColumnCount = 4
            ' Clearing the rows lets the form be rebuilt without duplicating the three material
            ' rows.
            .RowCount = 0

            .RowHeadersVisible = False
            .ColumnHeadersVisible = True

            'set columns
            For COLUMN = 0 To .Columns.Count - 1

                ' Programmatic mode stops header clicks from re-sorting, so rows keep the order
                ' they were added in.
                GRD.Columns(COLUMN).SortMode = DataGridViewColumnSortMode.Programmatic

            Next

            ' set the size of the display area
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            '----------------------
            '  Add column headers
            '----------------------

            ' column 0
            COLUMN = 0
            .Columns(COLUMN).HeaderText = "Material/Specification"

            ' column 1
            COLUMN = 1
            .Columns(COLUMN).HeaderText = "Density (Average), gmf/cc"

            ' column 2
            COLUMN = 2
            .Columns(COLUMN).HeaderText = "Notes"

            ' column 3
            COLUMN = 3
            .Columns(COLUMN).HeaderText = "Reference"

        end with

        ' populate grid
        With GRD

            itemStr = "Medium Density Polyethylene (PE2XXX)"
            ' Reading RowCount before growing it gives the new row's index: with 0 rows, ROW is 0
            ' and RowCount becomes 1.
            ROW = .RowCount
            .RowCount += 1
            .Rows(ROW).Cells(0).value = itemStr
            ' Stored as formatted text, so Grid_Click parses "0.933" back to a number with CVAL.
            .Rows(ROW).Cells(1).value = format( 0.933, X_FRMT )
            .Rows(ROW).Cells(2).value = "Min - 0.926, Max - 0.940"
            .Rows(ROW).Cells(3).value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            itemStr = "High Density Polyethylene (PE3XXX)"
            ROW = .RowCount
            .RowCount += 1
            .Rows(ROW).Cells(0).value = itemStr
            .Rows(ROW).Cells(1).value = format( 0.950, X_FRMT )
            .Rows(ROW).Cells(2).value = "Min - 0.941, Max - 0.959"
            .Rows(ROW).Cells(3).value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            itemStr = "High Density Polyethylene (PE4XXX)"
            ROW = .RowCount
            .RowCount += 1
            .Rows(ROW).Cells(0).value = itemStr
            .Rows(ROW).Cells(1).value = format( 0.960, X_FRMT )
            .Rows(ROW).Cells(2).value = "0.960 And Up"
            .Rows(ROW).Cells(3).value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

        End With

    End Sub

    Public Sub Grid_Click( ROW as short )

        ' Rows outside 0 to RowCount-1 are ignored, so the Rows indexing below cannot go out of
        ' range.
        If ROW < 0 Or ROW >= GRD.RowCount Then Exit Sub

        ' reset selected value
        SET_SELECT_VAL = GRD.Rows(ROW).Cells("SELECT_VAL").Value
        SELECT_VAL = CVAL( SET_SELECT_VAL )
        ' Converts from gmf/cc into the listed unit. If GMF/CC is chosen, both factors come from
        ' the same CALC_FACT call and cancel, so 0.933 shows as "0.933".
        DAT.text = Format( SELECT_VAL * X_FACT / Calc_Fact( X_UNITS, UNIT_LST.text, 0 ), X_FRMT )
        ' Saving the unit lets the next grid build preselect it (see Set_List in the builders).
        SET_SELECT_UNIT = UNIT_LST.text

    End Sub

    ''' <summary>
    ''' Undoes Hilit_Grid for the same row and column. It resets both the back and fore colors of
    ''' every cell in row GRD_ROW and column GRD_COL to the colors given by Set_VB_Color.
    ''' </summary>
    Public Sub Unhilit_Grid( GRD_ROW as short, GRD_COL as short )

        dim COL as integer
        dim ROW as integer
        with GRD
            for COL = 0 to .ColumnCount - 1
                .Rows(GRD_ROW).Cells(COL).Style.BackColor = Set_VB_Color( &H80000005 )
                .Rows(GRD_ROW).Cells(COL).Style.ForeColor = Set_VB_Color( &H80000008 )
            Next
            for ROW = 0 to .RowCount - 1
                .Rows(ROW).Cells(GRD_COL).Style.BackColor = Set_VB_Color( &H80000005 )
                .Rows(ROW).Cells(GRD_COL).Style.ForeColor = Set_VB_Color( &H80000008 )
            Next
        end with

    End Sub

    ''' <summary>
    ''' Paints the cross formed by row GRD_ROW and column GRD_COL in ROW_HILIT_SYS. Only the back
    ''' color changes, so foreground colors stay as they were.
    ''' </summary>
    Public Sub Hilit_Grid( GRD_ROW as short, GRD_COL as short )

        dim COL as DataGridViewCell
        dim ROW as integer
        with GRD
            for each COL In .Rows(GRD_ROW).Cells
                COL.Style.BackColor = ROW_HILIT_SYS
            Next
            for ROW = 0 to .RowCount - 1
                .Rows(ROW).Cells(GRD_COL).Style.BackColor = ROW_HILIT_SYS
            Next
        end with

    End Sub

#End Region

#Region "FORM: Material Density, PPI (REV1)"

    ''' <summary>
    ''' Same table as Make_PPI_Density_Grid, but with low and high densities in separate columns. It
    ''' also shows CMD_TADJ and sets temperature defaults of 73 Fahrenheit with PETEMP_STYLE 0.
    ''' </summary>
    Public Sub Make_PPI_Density_Grid_REV1()

        DIM COLUMN AS SHORT
        dim itemStr as string
        dim ROW as short

        X_FRMT = "0.000"
        X_UNITS = "DENSITY_WT"
        X_FACT = CALC_FACT( X_UNITS, "GMF/CC", 0 )

        ' add description to window
        text="PE Pipe Material Density..."

        ' configure Combo Box
        cmd_tadj.visible = true
        ' Kept as text, not as a number.
        X_TEMP = "73"
        X_TUS = "Fahrenheit"
        PETEMP_STYLE = 0
        Make_List_Units( unit_lst, "DENSITY_WT", 1 )
        Set_List( unit_lst, SET_SELECT_UNIT )

        ' configure Data Grid
        With GRD

            .ColumnCount = 5
            .RowCount = 0

            .RowHeadersVisible = False
            .ColumnHeadersVisible = True

            'set columns
            For COLUMN = 0 To .Columns.Count - 1

                GRD.Columns(COLUMN).SortMode = DataGridViewColumnSortMode.Programmatic

            Next

            ' set the size of the display area
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            '----------------------
            '  Add column headers
            '----------------------

            ' column 0
            COLUMN = 0
            .Columns(COLUMN).HeaderText = "Material/Specification"

            ' column 1
            COLUMN = 1
            .Columns(COLUMN).HeaderText = "Density (Low), gmf/cc"

            ' column 2
            COLUMN = 2
            .Columns(COLUMN).HeaderText = "Density (High), gmf/cc"

            ' column 3
            COLUMN = 3
            .Columns(COLUMN).HeaderText = "Notes"

            ' column 4
            COLUMN = 4
            .Columns(COLUMN).HeaderText = "Reference"

        end with

        ' populate grid
        With GRD

            itemStr = "Medium Density Polyethylene (PE2XXX)"
            ROW = .RowCount
            .RowCount += 1
            .Rows(ROW).Cells(0).value = itemStr
            .Rows(ROW).Cells(1).value = format( 0.926, X_FRMT )
            .Rows(ROW).Cells(2).value = format( 0.940, X_FRMT )
            ' The reference goes in column 4; column 3 (Notes) is left empty in every row.
            .Rows(ROW).Cells(4).value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            itemStr = "High Density Polyethylene (PE3XXX)"
            ROW = .RowCount
            .RowCount += 1
            .Rows(ROW).Cells(0).value = itemStr
            .Rows(ROW).Cells(1).value = format( 0.941, X_FRMT )
            .Rows(ROW).Cells(2).value = format( 0.959, X_FRMT )
            .Rows(ROW).Cells(4).value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            itemStr = "High Density Polyethylene (PE4XXX)"
            ROW = .RowCount
            .RowCount += 1
            .Rows(ROW).Cells(0).value = itemStr
            .Rows(ROW).Cells(1).value = format( 0.960, X_FRMT )
            ' This high cell holds text rather than a formatted number, unlike the other density
            ' cells.
            .Rows(ROW).Cells(2).value = "0.960 <"
            .Rows(ROW).Cells(4).value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

        End With

    End Sub

#End Region

End Class
