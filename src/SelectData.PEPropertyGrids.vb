Partial Friend Class SelectData
    Inherits System.Windows.Forms.Form

#Region "Data Screens"

    ''' <summary>
    ''' Fills the grid with a four-column yield strength table, one row per material and source. It
    ''' clears the rows and writes its own headers and title, so calling it after another builder
    ''' replaces that table on the same form.
    ''' </summary>
    Public Sub Make_PEYS_Grid()

        ' Must be set before any row is added, because each value cell is formatted with this
        ' pattern at the moment it is written.
        X_FRMT = "0"
        X_UNITS = "PUS"

        ' Reads X_UNITS, so X_UNITS has to be assigned first; the result stays in X_FACT for the
        ' form.
        X_FACT = Calc_Fact(X_UNITS, "PSI", 0)

        Me.Text = "Tensile Yield Strength..."

        ' Each grid builder sets this button visible before filling its table.
        Me.CMD_TADJ.Visible = True
        X_TEMP = "73"
        X_TUS = "Fahrenheit"
        ' PETEMP_STYLE is 0 in the builders that set only X_TEMP and 1 in the builders that also
        ' set X_TEMP_2 for a second temperature column.
        PETEMP_STYLE = 0
        Make_List_Units(Me.UNIT_LST, "PUS", 1)

        ' Runs after Make_List_Units, so the selection is made among the entries just loaded into
        ' the list.
        Set_List(Me.UNIT_LST, SET_SELECT_UNIT)

        With Me.GRD
            ' ColumnCount comes first because the header loop and the cell writes index Columns
            ' and Cells only up to ColumnCount - 1; with 4 columns the valid indexes are 0 to 3.
            .ColumnCount = 4
            ' Zero rows drops anything left by an earlier builder, so ROW starts at 0 for the
            ' first material below.
            .RowCount = 0

            .RowHeadersVisible = False
            .ColumnHeadersVisible = True

            Dim Col As Short
            ' Programmatic mode stops a header click from sorting on its own; rows keep the order
            ' they are added in unless code calls Sort.
            For Col = 0 To .Columns.Count - 1
                Me.GRD.Columns(Col).SortMode = DataGridViewColumnSortMode.Programmatic
            Next Col

            ' AllCells sizes each column to fit its header and every cell, so widths grow to the
            ' longest reference text as rows arrive.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            ' Col is reused as a plain index after the loop; 0 to 3 here match the cell indexes
            ' used when the rows are written.
            Col = 0
            .Columns(Col).HeaderText = "Material/Specification"

            Col = 1
            .Columns(Col).HeaderText = "Yield Strength, Psi"

            Col = 2
            .Columns(Col).HeaderText = "Notes"

            Col = 3
            .Columns(Col).HeaderText = "Reference"

        End With

        With Me.GRD
            Dim ROW As Short

            Dim MATL As String
            Dim YldSTR As Single
            Dim Notes As String
            Dim Ref As String

            MATL = "Polyethylene (PE2406)"
            YldSTR = 2800
            Notes = "@ 73F (23C)"
            Ref = "Polypipe, Design and Engineering Guide For Polyethylene Piping."

            ' Append pattern used for every row: reading RowCount before raising it gives the
            ' index of the new last row. For the first material RowCount is 0, so ROW is 0 and
            ' RowCount becomes 1; the next material gets ROW 1.
            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            ' The value cell gets text, not a number: Format(2800, "0") yields "2800".
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            ' PE3408 appears twice, at 3000 and 3500, each tied to its own source in column 3, so
            ' material names are not unique in this grid.
            MATL = "Polyethylene (PE3408)"
            YldSTR = 3000
            Notes = "@ 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Polyethylene (PE3408)"
            YldSTR = 3500
            Notes = "@ 73F (23C)"
            Ref = "Polypipe, Design and Engineering Guide For Polyethylene Piping."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

        End With

    End Sub

    ''' <summary>
    ''' Builds the apparent modulus table with the same four-column layout, setup order and unit
    ''' list as Make_PEYS_Grid, but with one row per material family and load duration. Only the
    ''' title and the value header differ from the yield strength table.
    ''' </summary>
    Public Sub Make_PEMOE_Grid()

        X_FRMT = "0"
        X_UNITS = "PUS"

        X_FACT = Calc_Fact(X_UNITS, "PSI", 0)

        Me.Text = "Apparent Modulus Of Elasticity..."
        Me.CMD_TADJ.Visible = True

        X_TEMP = "73"
        X_TUS = "Fahrenheit"
        ' Single reference temperature, as in the yield table; every row here is at 73F.
        PETEMP_STYLE = 0
        Make_List_Units(Me.UNIT_LST, "PUS", 1)

        Set_List(Me.UNIT_LST, SET_SELECT_UNIT)

        With Me.GRD
            .ColumnCount = 4
            .RowCount = 0

            .RowHeadersVisible = False
            .ColumnHeadersVisible = True

            Dim Col As Short
            For Col = 0 To .Columns.Count - 1
                Me.GRD.Columns(Col).SortMode = DataGridViewColumnSortMode.Programmatic
            Next Col

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            Col = 0
            .Columns(Col).HeaderText = "Material/Specification"

            Col = 1
            .Columns(Col).HeaderText = "Modulus, Psi"

            Col = 2
            .Columns(Col).HeaderText = "Notes"

            Col = 3
            .Columns(Col).HeaderText = "Reference"

        End With

        With Me.GRD
            Dim ROW As Short

            Dim MATL As String
            ' YldSTR is reused here to hold the modulus; as a Single passed through Format with
            ' "0", 21000 is written as "21000".
            Dim YldSTR As Single
            Dim Notes As String
            Dim Ref As String

            ' Rows come in groups of five per family, from longest to shortest load duration:
            ' 100yr, 50yr, 24hr, 12hr, 1hr. Within a group the value rises as the duration
            ' shortens; 2XXX goes 21000, 22000, 46000, 48000, 59000.
            MATL = "Plastic, Polyethylene (2XXX)"
            YldSTR = 21000
            Notes = "100yr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (2XXX)"
            YldSTR = 22000
            Notes = "50yr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (2XXX)"
            YldSTR = 46000
            Notes = "24hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (2XXX)"
            YldSTR = 48000
            Notes = "12hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (2XXX)"
            YldSTR = 59000
            Notes = "1hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            ' The 3XXX group repeats the five durations with higher values, from 27000 at 100yr up
            ' to 74000 at 1hr.
            MATL = "Plastic, Polyethylene (3XXX)"
            YldSTR = 27000
            Notes = "100yr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (3XXX)"
            YldSTR = 28000
            Notes = "50yr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (3XXX)"
            YldSTR = 57000
            Notes = "24hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (3XXX)"
            YldSTR = 60000
            Notes = "12hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (3XXX)"
            YldSTR = 74000
            Notes = "1hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            ' The 4XXX group closes the table; once it is added RowCount is 15, three groups of
            ' five.
            MATL = "Plastic, Polyethylene (4XXX)"
            YldSTR = 28000
            Notes = "100yr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (4XXX)"
            YldSTR = 29000
            Notes = "50yr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (4XXX)"
            YldSTR = 60000
            Notes = "24hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (4XXX)"
            YldSTR = 63000
            Notes = "12hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

            MATL = "Plastic, Polyethylene (4XXX)"
            YldSTR = 78000
            Notes = "1hr Sustained Load, 73F (23C)"
            Ref = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(YldSTR, X_FRMT)
            .Rows(ROW).Cells(2).Value = Notes
            .Rows(ROW).Cells(3).Value = Ref

        End With

    End Sub


    ''' <summary>
    ''' Builds a five-column table with two value columns, one per reference temperature. Unlike the
    ''' other builders, it stores the Single values themselves in the cells and leaves their display
    ''' to the column format set in the header loop.
    ''' </summary>
    Public Sub Make_PEHDB_Grid()

        X_FRMT = "0"
        X_UNITS = "PUS"

        X_FACT = Calc_Fact(X_UNITS, "PSI", 0)

        Me.Text = "Hydrostatic Design Basis..."
        Me.CMD_TADJ.Visible = True

        X_TEMP = "73"
        ' Second temperature, set here so it matches the 140F header given to column 2.
        X_TEMP_2 = "140"
        X_TUS = "Fahrenheit"
        ' Style 1 goes with the two-temperature layout, where both X_TEMP and X_TEMP_2 are set.
        PETEMP_STYLE = 1
        Make_List_Units(Me.UNIT_LST, "PUS", 1)

        Set_List(Me.UNIT_LST, SET_SELECT_UNIT)

        With Me.GRD
            ' Five columns, indexes 0 to 4: the two values go in 1 and 2, Notes in 3 and Reference
            ' in 4.
            .ColumnCount = 5
            .RowCount = 0

            .RowHeadersVisible = False
            .ColumnHeadersVisible = True

            Dim Col As Short
            For Col = 0 To .Columns.Count - 1
                .Columns(Col).SortMode = DataGridViewColumnSortMode.Programmatic
                ' Format "0" is applied to every column, including the text ones. It changes only
                ' how numeric values are shown, so the strings in columns 0, 3 and 4 appear
                ' unchanged, while 2500 in column 1 shows as "2500".
                .Columns(Col).DefaultCellStyle.Format = "0"
            Next Col

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            Col = 0
            .Columns(Col).HeaderText = "Material Designation"

            Col = 1
            .Columns(Col).HeaderText = "HDB, Psi @ 73F"

            Col = 2
            .Columns(Col).HeaderText = "HDB, Psi @ 140F"

            Col = 3
            .Columns(Col).HeaderText = "Notes"

            Col = 4
            .Columns(Col).HeaderText = "Reference"

        End With

        With Me.GRD
            Dim ROW As Short

            Dim MATL As String
            ' LTHS and LTHS_2 hold the 73F and 140F values for the current row; both are
            ' overwritten before each row is added.
            Dim LTHS As Single
            Dim LTHS_2 As Single

            Dim Notes As String
            Dim Ref As String

            MATL = "Polyamide (PA-11)"
            LTHS = 2500
            LTHS_2 = 1600
            Notes = "Resin Rating Only"
            Ref = "Arkema, Rislan RDG-179, Provisional Product Data Sheet."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            ' The numbers go into the cells as Single, not text, so the cell values stay numeric
            ' and the column's "0" format controls how they look.
            .Rows(ROW).Cells(1).Value = LTHS
            .Rows(ROW).Cells(2).Value = LTHS_2
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE100)"
            LTHS = 1600
            LTHS_2 = 1000
            Notes = "Yellowstripe 8300 / Driscopipe 8100"
            Ref = "Performance Pipe, Bulletin PP310, 2019."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = LTHS
            .Rows(ROW).Cells(2).Value = LTHS_2
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            ' Two PE2406 rows share the values 1250 and 1000 and differ only in Notes and
            ' Reference; the empty Notes string leaves column 3 blank for this row.
            MATL = "Polyethylene (PE2406)"
            LTHS = 1250
            LTHS_2 = 1000
            Notes = ""
            Ref = "Polypipe, Design and Engineering Guide For Polyethylene Piping."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = LTHS
            .Rows(ROW).Cells(2).Value = LTHS_2
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE2406)"
            LTHS = 1250
            LTHS_2 = 1000
            Notes = "Driscoplex 6500"
            Ref = "Performance Pipe, Bulletin PP300, 2006."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = LTHS
            .Rows(ROW).Cells(2).Value = LTHS_2
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE2708)"
            LTHS = 1250
            LTHS_2 = 800
            Notes = "Driscoplex 6500"
            Ref = "Performance Pipe, Bulletin PP310, 2019."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = LTHS
            .Rows(ROW).Cells(2).Value = LTHS_2
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            ' PE3408 appears twice with the same 73F value of 1600 but different 140F values, 800
            ' and 1000, so the 140F figure depends on the source row.
            MATL = "Polyethylene (PE3408)"
            LTHS = 1600
            LTHS_2 = 800
            Notes = ""
            Ref = "Polypipe, Design and Engineering Guide For Polyethylene Piping."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = LTHS
            .Rows(ROW).Cells(2).Value = LTHS_2
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE3408)"
            LTHS = 1600
            LTHS_2 = 1000
            Notes = "Yellowstripe 8300"
            Ref = "Performance Pipe, Bulletin PP303, 2006."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = LTHS
            .Rows(ROW).Cells(2).Value = LTHS_2
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            ' Last row; the table ends with 8 rows, at indexes 0 to 7.
            MATL = "Polyethylene (PE4710)"
            LTHS = 1600
            LTHS_2 = 1000
            Notes = "Yellowstripe 8300 / Driscopipe 8100"
            Ref = "Performance Pipe, Bulletin PP310, 2019."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = LTHS
            .Rows(ROW).Cells(2).Value = LTHS_2
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

        End With

    End Sub

    ''' <summary>
    ''' Builds a table with the same five columns, headers, temperatures and rows as
    ''' Make_PEHDB_Grid, but writes the values as text through Format with X_FRMT instead of relying
    ''' on a column format. Both tables show the same numbers; only the title and the type of the
    ''' stored cell values differ.
    ''' </summary>
    Public Sub Make_PELTHS_Grid()

        X_FRMT = "0"
        X_UNITS = "PUS"

        X_FACT = Calc_Fact(X_UNITS, "PSI", 0)

        Me.Text = "Long Term Hydrostatic Strength..."
        Me.CMD_TADJ.Visible = True

        X_TEMP = "73"
        X_TEMP_2 = "140"
        X_TUS = "Fahrenheit"
        ' Same style as the other two-temperature table, since X_TEMP_2 is set just above.
        PETEMP_STYLE = 1
        Make_List_Units(Me.UNIT_LST, "PUS", 1)

        Set_List(Me.UNIT_LST, SET_SELECT_UNIT)

        With Me.GRD
            .ColumnCount = 5
            .RowCount = 0

            .RowHeadersVisible = False
            .ColumnHeadersVisible = True

            Dim Col As Short
            For Col = 0 To .Columns.Count - 1
                ' No DefaultCellStyle.Format is set here, because the value cells below are filled
                ' with strings that Format has already produced.
                Me.GRD.Columns(Col).SortMode = DataGridViewColumnSortMode.Programmatic
            Next Col

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            Col = 0
            .Columns(Col).HeaderText = "Material Designation"

            Col = 1
            .Columns(Col).HeaderText = "HDB, Psi @ 73F"

            Col = 2
            .Columns(Col).HeaderText = "HDB, Psi @ 140F"

            Col = 3
            .Columns(Col).HeaderText = "Notes"

            Col = 4
            .Columns(Col).HeaderText = "Reference"

        End With

        With Me.GRD
            Dim ROW As Short

            Dim MATL As String
            Dim LTHS As Single
            Dim LTHS_2 As Single
            Dim Notes As String
            Dim Ref As String

            MATL = "Polyamide (PA-11)"
            LTHS = 2500
            LTHS_2 = 1600
            Notes = "Resin Rating Only"
            Ref = "Arkema, Rislan RDG-179, Provisional Product Data Sheet."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            ' Both temperatures pass through X_FRMT; for this first row, Format(2500, "0") gives
            ' "2500" and Format(1600, "0") gives "1600".
            .Rows(ROW).Cells(1).Value = Format(LTHS, X_FRMT)
            .Rows(ROW).Cells(2).Value = Format(LTHS_2, X_FRMT)
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            ' From here on the rows match Make_PEHDB_Grid one for one, in the same order, so a
            ' change to one table's data has to be made in both builders to keep them alike.
            MATL = "Polyethylene (PE100)"
            LTHS = 1600
            LTHS_2 = 1000
            Notes = "Yellowstripe 8300 / Driscopipe 8100"
            Ref = "Performance Pipe, Bulletin PP310, 2019."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(LTHS, X_FRMT)
            .Rows(ROW).Cells(2).Value = Format(LTHS_2, X_FRMT)
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE2406)"
            LTHS = 1250
            LTHS_2 = 1000
            Notes = ""
            Ref = "Polypipe, Design and Engineering Guide For Polyethylene Piping."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(LTHS, X_FRMT)
            .Rows(ROW).Cells(2).Value = Format(LTHS_2, X_FRMT)
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE2406)"
            LTHS = 1250
            LTHS_2 = 1000
            Notes = "Driscoplex 6500"
            Ref = "Performance Pipe, Bulletin PP300, 2006."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(LTHS, X_FRMT)
            .Rows(ROW).Cells(2).Value = Format(LTHS_2, X_FRMT)
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE2708)"
            LTHS = 1250
            LTHS_2 = 800
            Notes = "Driscoplex 6500"
            Ref = "Performance Pipe, Bulletin PP310, 2019."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(LTHS, X_FRMT)
            .Rows(ROW).Cells(2).Value = Format(LTHS_2, X_FRMT)
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE3408)"
            LTHS = 1600
            LTHS_2 = 800
            Notes = ""
            Ref = "Polypipe, Design and Engineering Guide For Polyethylene Piping."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(LTHS, X_FRMT)
            .Rows(ROW).Cells(2).Value = Format(LTHS_2, X_FRMT)
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            MATL = "Polyethylene (PE3408)"
            LTHS = 1600
            LTHS_2 = 1000
            Notes = "Yellowstripe 8300"
            Ref = "Performance Pipe, Bulletin PP303, 2006."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(LTHS, X_FRMT)
            .Rows(ROW).Cells(2).Value = Format(LTHS_2, X_FRMT)
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

            ' Last of the 8 rows; ROW is 7 here, well inside the range of the Short index.
            MATL = "Polyethylene (PE4710)"
            LTHS = 1600
            LTHS_2 = 1000
            Notes = "Yellowstripe 8300 / Driscopipe 8100"
            Ref = "Performance Pipe, Bulletin PP310, 2019."

            ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(ROW).Cells(0).Value = MATL
            .Rows(ROW).Cells(1).Value = Format(LTHS, X_FRMT)
            .Rows(ROW).Cells(2).Value = Format(LTHS_2, X_FRMT)
            .Rows(ROW).Cells(3).Value = Notes
            .Rows(ROW).Cells(4).Value = Ref

        End With

    End Sub

#End Region


End Class
