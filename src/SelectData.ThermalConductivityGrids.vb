Partial Friend Class SelectData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grid with metal and polyethylene pipe materials. The steps run in a set order:
    ''' pattern and units, window title and unit list, a full reset of columns and rows, and then
    ''' one block per material that appends a row and fills its four cells.
    ''' </summary>
    Public Sub Make_Cond_Pipe_Grid()
        Dim I As Int16
        ' Holds the index of the row being filled. Int16 is ample for tables of this size.
        Dim XROW As Int16
        Dim XVAL As Single
        Dim XNAME As String

        'SET FORMAT
        X_FRMT = "0.0000"

        'Set X_Units
        X_UNITS = "Btu/Hr-Ft-F"
        ' X_UNITS and the literal are the same string, so the factor is always asked for between a
        ' unit and itself.
        X_FACT = Calc_Fact(X_UNITS, "Btu/Hr-Ft-F", 0)

        'Set Window Text
        Me.Text = "Thermal Conductivity..."

        'Set Text Boxes
        Make_List_Units(UNIT_LST, "THERM_COND", 1)
        ' Comes after Make_List_Units so that SET_SELECT_UNIT is applied to the list that call has
        ' just built.
        Set_List(UNIT_LST, SET_SELECT_UNIT)

        'Set Grid Properties
        With GRD
            ' Setting four columns on every call keeps the cell indexes 0 to 3 used below valid,
            ' whatever layout the grid had before.
            .ColumnCount = 4
            ' Dropping all rows here means calling this method twice shows one copy of the table,
            ' not two stacked copies.
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            ' Programmatic sort mode stops a header click from reordering rows by itself, so the
            ' rows stay in the order of the blocks below unless code sorts them.
            For I = 0 To .Columns.Count - 1
                GRD.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
            ' AllCells sizes each column to its widest cell, header included, so the long
            ' reference strings widen column 3 as rows are added.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            ' Columns are labelled by index after the column count is fixed, so indexes 0 to 3
            ' always exist when these lines run.
            I = 0 : .Columns(I).HeaderText = "Material"
            ' The unit is written into the header text; the numbers below are entered already in
            ' this unit.
            I = 1 : .Columns(I).HeaderText = "Value, Btu/Hr-Ft-F"
            I = 2 : .Columns(I).HeaderText = "Notes"
            I = 3 : .Columns(I).HeaderText = "Reference"
        End With

        'Add Data
        With GRD
            ' Each material is one block of the same pattern: set the name and number, append a
            ' row, then write the name, the formatted value, the notes and the reference.
            XNAME = "Aluminum (3003)" : XVAL = 164
            ' XROW takes the count before it is raised, so it is the index of the new last row.
            ' With 0 rows, XROW is 0 and RowCount becomes 1; with 5 rows, XROW is 5 and the count
            ' becomes 6.
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            ' The value is stored as formatted text, not a number: 164 with "0.0000" becomes
            ' "164.0000". A text comparison would put "164.0000" before "48.0000".
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Rolled ASTM B221"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            XNAME = "Aluminum (2017)" : XVAL = 174
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Annealed ASTM B221"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            XNAME = "Aluminum (380)" : XVAL = 102
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "ASTM SC84B"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            XNAME = "Brass, Red" : XVAL = 77
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Cast ASTM B30 No4A"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            XNAME = "Brass, Yellow" : XVAL = 126
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "High Brass ASTM B36, B134, B135"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            XNAME = "Copper" : XVAL = 230
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Rolled ASTM B1, B2, B3, B124, B133, B152"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            XNAME = "Iron, Cast" : XVAL = 48
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Gray ASTM A48-48, Class 25"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            XNAME = "Iron, Ductile" : XVAL = 34
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Cast  ASTM A339, A395"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            XNAME = "Iron, Malleable" : XVAL = 48
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "ASTM A47"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            ' XVAL is a Single, so 0.2167 is held only approximately. Format rounds it back to
            ' four decimals and shows "0.2167".
            XNAME = "Plastic, Polyethylene (2XXX)" : XVAL = 0.2167
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            ' Polyethylene rows have no notes. An empty string is written, so the cell shows
            ' blank.
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            XNAME = "Plastic, Polyethylene (3XXX)" : XVAL = 0.25
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            XNAME = "Plastic, Polyethylene (4XXX)" : XVAL = 0.2583
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            XNAME = "Steel, Carbon" : XVAL = 56
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Plain AISI-SAE 1020"
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            ' Last pipe row. A new material goes in as another block of the same lines. Its place
            ' in this sequence is its place on screen, since nothing sorts the rows.
            XNAME = "Steel, Stainless (304)" : XVAL = 19
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
        End With

    End Sub
    ''' <summary>
    ''' Fills the grid with air, concrete, earth, stone, ice, sand, soil, snow and water. It follows
    ''' the same steps as the pipe grid and differs only in the number pattern and the rows it adds.
    ''' </summary>
    Public Sub Make_Cond_Soil_Grid()
        Dim I As Int16
        Dim XROW As Int16
        Dim XVAL As Single
        Dim XNAME As String

        'SET FORMAT
        X_FRMT = "0.000"

        'Set X_Units
        X_UNITS = "Btu/Hr-Ft-F"
        ' Called in the same way as in the pipe grid, so X_FACT is reset here even though the
        ' units are unchanged.
        X_FACT = Calc_Fact(X_UNITS, "Btu/Hr-Ft-F", 0)

        'Set Window Text
        Me.Text = "Thermal Conductivity..."

        'Set Text Boxes
        Make_List_Units(UNIT_LST, "THERM_COND", 1)
        Set_List(UNIT_LST, SET_SELECT_UNIT)

        'Set Grid Properties
        With GRD
            ' The full reset is repeated here so this table can replace a pipe or insulation table
            ' already on screen in the same form.
            .ColumnCount = 4
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True

            ' Sort mode is set again each time because the column count was just reassigned above.
            For I = 0 To .Columns.Count - 1
                GRD.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            ' The headers are the same as the pipe grid's, so switching between tables changes
            ' only the rows and the value precision.
            I = 0 : .Columns(I).HeaderText = "Material"
            I = 1 : .Columns(I).HeaderText = "Value, Btu/Hr-Ft-F"
            I = 2 : .Columns(I).HeaderText = "Notes"
            I = 3 : .Columns(I).HeaderText = "Reference"
        End With

        ' Rows here use "0.000". Every value in this table has at most three decimals, so none is
        ' rounded: 0.188 shows "0.188" and 1.3 is padded to "1.300".
        With GRD
            ' The three air rows differ only by the temperature in the notes column; the name
            ' alone does not tell which temperature applies.
            XNAME = "Air - Cold" : XVAL = 0.013
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 0F"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            XNAME = "Air - Warm" : XVAL = 0.015
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 80F"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            XNAME = "Air - Hot" : XVAL = 0.017
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 170F"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            ' Concrete appears three times with different makeup in the name or notes, and the
            ' rows come from two references. Readers tell them apart by those columns.
            XNAME = "Concrete" : XVAL = 0.79
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Stone 1-2-4 Mix"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            XNAME = "Concrete - Cinder" : XVAL = 0.41
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 75F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            XNAME = "Concrete - Sand and Gravel" : XVAL = 1.05
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 75F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            XNAME = "Earth - Frozen" : XVAL = 0.62
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "With 42% Water @ 32F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            XNAME = "Granite" : XVAL = 1.81
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Solid"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            XNAME = "Ice" : XVAL = 1.26
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            XNAME = "Limestone" : XVAL = 0.58
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Solid"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            XNAME = "Marble" : XVAL = 1.45
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Solid"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            XNAME = "Sand - Dry" : XVAL = 0.188
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 68F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            XNAME = "Sandstone" : XVAL = 1.06
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "Solid"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            ' Dry soil at 0.075 shows as "0.075". Under this three-decimal pattern, a value with a
            ' fourth decimal would be rounded on screen.
            XNAME = "Soil - Dry" : XVAL = 0.075
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 68F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            XNAME = "Soil With Stones - Dry" : XVAL = 0.3
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 68F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            XNAME = "Snow (Low Conductivity)" : XVAL = 0.34
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 32F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            ' The two snow rows share the same temperature note. The text in the name is the only
            ' thing that sets them apart, since nothing keys the rows.
            XNAME = "Snow (High Conductivity)" : XVAL = 1.3
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 32F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            XNAME = "Water - Cold" : XVAL = 0.327
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 32F"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            ' Last soil row. New rows appended after it keep the same order on screen.
            XNAME = "Water - Warm" : XVAL = 0.349
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 70F"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."
        End With

    End Sub
    ''' <summary>
    ''' Fills the grid with insulation materials. It goes back to a four-decimal pattern, because
    ''' many values here carry four decimal places.
    ''' </summary>
    Public Sub Make_Cond_Insul_Grid()
        Dim I As Int16
        Dim XROW As Int16
        Dim XVAL As Single
        Dim XNAME As String

        'SET FORMAT
        X_FRMT = "0.0000"

        'Set X_Units
        X_UNITS = "Btu/Hr-Ft-F"
        ' Again converts the unit to itself, in the same way as the other two grids.
        X_FACT = Calc_Fact(X_UNITS, "Btu/Hr-Ft-F", 0)

        'Set Window Text
        Me.Text = "Thermal Conductivity..."

        'Set Text Boxes
        Make_List_Units(UNIT_LST, "THERM_COND", 1)
        Set_List(UNIT_LST, SET_SELECT_UNIT)

        'Set Grid Properties
        With GRD
            ' Same reset as the other methods, so the insulation table fully replaces whatever
            ' table the form held.
            .ColumnCount = 4
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            ' The loop covers indexes 0 to 3, as set by the column count just above.
            For I = 0 To .Columns.Count - 1
                GRD.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            ' The header set is unchanged from the other grids, so code reading cells by index 0
            ' to 3 works for all three tables.
            I = 0 : .Columns(I).HeaderText = "Material"
            I = 1 : .Columns(I).HeaderText = "Value, Btu/Hr-Ft-F"
            I = 2 : .Columns(I).HeaderText = "Notes"
            I = 3 : .Columns(I).HeaderText = "Reference"
        End With

        With GRD
            ' With "0.0000", 0.0133 shows as "0.0133". Under the soil grid's "0.000" it would show
            ' "0.013", and 0.0208 would show "0.021".
            XNAME = "Asbestos Cement" : XVAL = 1.2
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            ' The two asbestos felt rows differ only by the laminations per inch written in the
            ' name.
            XNAME = "Asbestos Felt - 20 Lam/In" : XVAL = 0.05
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            XNAME = "Asbestos Felt - 40 Lam/In" : XVAL = 0.033
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            XNAME = "Asbestos Wool" : XVAL = 0.058
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "@ 212F"
            .Rows(XROW).Cells(3).Value = "DeLaval Engineering Handbook, 3rd Ed."

            ' The values from this point down are all below 0.05, which is why the four-decimal
            ' pattern is kept for this table.
            XNAME = "Glass Fiber" : XVAL = 0.0208
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "Architecural Graphics Standards, 9th Ed."

            XNAME = "Glass Wool" : XVAL = 0.045
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = "1.5 Lb/Ft^3"
            .Rows(XROW).Cells(3).Value = "McGraw Hill, Heat Transfer, 4th Ed."

            ' Format pads to four places, so 0.02 shows as "0.0200" next to the four-digit values
            ' around it.
            XNAME = "Mineral Wool" : XVAL = 0.02
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "Architecural Graphics Standards, 9th Ed."

            XNAME = "Mineral Fiberboard" : XVAL = 0.0309
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "Architecural Graphics Standards, 9th Ed."

            XNAME = "Perlite" : XVAL = 0.0321
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "Architecural Graphics Standards, 9th Ed."

            ' 0.0133 is the smallest value in this table and still shows all its digits under
            ' "0.0000".
            XNAME = "Polyurethane, Expanded" : XVAL = 0.0133
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "Architecural Graphics Standards, 9th Ed."

            XNAME = "Polystyrene, Expanded" : XVAL = 0.0216
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "Architecural Graphics Standards, 9th Ed."

            ' Last insulation row. 0.0391 already has four decimals, so Format shows it unchanged.
            XNAME = "Vermiculite" : XVAL = 0.0391
            XROW = .RowCount : .RowCount = .RowCount + 1
            .Rows(XROW).Cells(0).Value = XNAME
            .Rows(XROW).Cells(1).Value = Format(XVAL, X_FRMT)
            .Rows(XROW).Cells(2).Value = ""
            .Rows(XROW).Cells(3).Value = "Architecural Graphics Standards, 9th Ed."
        End With
    End Sub
End Class
