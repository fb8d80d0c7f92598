Partial Friend Class SelectData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the dialog with modulus of elasticity values in psi: three irons, twelve polyethylene
    ''' rows and three steels, 18 rows in all. Run it instead of Make_Expansion_Grid, not after;
    ''' each call replaces the title, unit list, headers and rows.
    ''' </summary>
    Public Sub Make_MOE_Grid()
        '-----------------------------------------------------------------------
        'FUNCT to Make Modulus or Elasticity GRD
        '-----------------------------------------------------------------------
        X_FRMT = "0"
        ' The same "PUS" code is passed to Make_List_Units below, so the list and the factor use
        ' matching units.
        X_UNITS = "PUS"
        ' "PSI" names the unit of the values hard-coded below. The result lands in X_FACT.
        X_FACT = FNCT_CALCFACT.Calc_Fact(X_UNITS, "PSI", 0)
        Me.Text = "Modulus Of Elasticity..."
        ' The unit list is filled before Set_List runs, so Set_List works on the new items and not
        ' on whatever an earlier builder left.
        FNCT_LIST.Make_List_Units(UNIT_LST, "PUS", 1)
        FNCT_LIST.Set_List(UNIT_LST, FNCT_GLOBAL.SET_SELECT_UNIT)
        With GRD
            ' A fixed four columns: material, value, notes, reference. Every row below writes
            ' cells 0 to 3, so a fifth field needs ColumnCount raised here and a new header.
            .ColumnCount = 4
            ' Clears any rows from an earlier build so rows are not appended twice. This relies on
            ' AllowUserToAddRows being False, because the DataGridView rejects a RowCount below 1
            ' when it is True.
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            ' Programmatic sort mode stops a header click from reordering rows, which keeps the
            ' rows grouped by material in the order they are added.
            For C As Int16 = 0 To .Columns.Count - 1
                GRD.Columns(C).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
            ' AllCells sizes each column to its header and to every cell, including the rows
            ' appended after this line. Long reference strings therefore widen column 3.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            ' Int16 limits a column or row index to 32767, far above the four columns and roughly
            ' twenty rows used here.
            Dim X As Int16
            X = 0
            .Columns(X).HeaderText = "Material/Specification"
            X = 1
            .Columns(X).HeaderText = "Modulus, Psi"

            X = 2
            .Columns(X).HeaderText = "Notes"

            X = 3
            .Columns(X).HeaderText = "Reference"
        End With
        With GRD
            ' Each row below follows one pattern: capture the current RowCount as the new row's
            ' index, grow the grid by one, then fill that row's four cells.
            Dim Mat As String, OUT As Single, X As Int16
            'IRON...
            Mat = "Iron, Cast"
            ' The ^ operator yields a Double, which is stored in the Single OUT. For example, 1.3
            ' * 10 ^ 7 = 13000000, and the format "0" displays it as "13000000".
            OUT = 1.3 * 10 ^ 7
            ' With an empty grid RowCount is 0, so X = 0. RowCount then becomes 1 and row 0 is
            ' filled. The next block gets X = 1, and so on.
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            ' The cell holds the formatted text, not the number, so code that reads a chosen value
            ' back gets a string to convert.
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Gray ASTM A48-48, Class 25"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            Mat = "Iron, Ductile"
            OUT = 2.5 * 10 ^ 7
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Cast  ASTM A339, A395"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            Mat = "Iron, Malleable"
            OUT = 2.5 * 10 ^ 7
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "ASTM A47"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            'PLASTIC...
            Mat = "Plastic, Polyethylene (2XXX)"
            ' Polyethylene rows repeat the same material name and differ only in the load-duration
            ' note. For 2XXX the modulus is 21000 at 100yr, 22000 at 50yr, 46000 at 24hr and 59000
            ' at 1hr. The shorter the load, the stiffer the value.
            OUT = 21000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "100yr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (2XXX)"
            OUT = 22000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "50yr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (2XXX)"
            OUT = 46000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "24hr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (2XXX)"
            OUT = 59000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "1hr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ' The 3XXX group follows the same four durations as 2XXX, with 27000, 28000, 57000 and
            ' 74000.
            Mat = "Plastic, Polyethylene (3XXX)"
            OUT = 27000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "100yr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (3XXX)"
            OUT = 28000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "50yr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (3XXX)"
            OUT = 57000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "24hr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (3XXX)"
            OUT = 74000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "1hr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ' The 4XXX group also follows the same four durations, with 28000, 29000, 60000 and
            ' 78000.
            Mat = "Plastic, Polyethylene (4XXX)"
            OUT = 28000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "100yr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (4XXX)"
            OUT = 29000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "50yr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (4XXX)"
            OUT = 60000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "24hr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (4XXX)"
            OUT = 78000
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "1hr Sustained Load, 73F (23C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            'STEEL...
            Mat = "Steel, Structural"
            ' 2.9 * 10 ^ 7 gives 29000000, displayed by the "0" format as "29000000".
            OUT = 2.9 * 10 ^ 7
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            ' An empty note still writes a value, so every row has all four cells set.
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AISC, Manual of Steel Construction, 8th Ed."

            Mat = "Steel, Carbon"
            ' 3.0 * 10 ^ 7 gives 30000000, the largest value in this grid.
            OUT = 3.0 * 10 ^ 7
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Plain AISI-SAE 1020"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            Mat = "Steel, Stainless (304)"
            ' The last modulus row. The grid then holds 18 rows, indices 0 to 17.
            OUT = 2.8 * 10 ^ 7
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
        End With
    End Sub

    ''' <summary>
    ''' Fills the dialog with linear thermal expansion coefficients in In/In-F for 23 rows:
    ''' aluminums, brasses, copper, irons, Monels, nickel, polyethylenes and steels. Like
    ''' Make_MOE_Grid, it overwrites the title, unit list, format, headers and all rows, so only one
    ''' of the two grids is ever shown.
    ''' </summary>
    Public Sub Make_Expansion_Grid()
        '---------------------------------------------------------------------
        'FUNCT to Make Therm Linear Expansion
        '---------------------------------------------------------------------
        X_FRMT = "0.00000000"
        X_UNITS = "XUS"
        ' "IN/IN-F" names the unit the coefficients below are written in. It matches the "In/In-F"
        ' header of column 1.
        X_FACT = FNCT_CALCFACT.Calc_Fact(X_UNITS, "IN/IN-F", 0)
        Me.Text = "Coefficient Of Linear Thermal Expansion..."
        ' The "XUS" code matches X_UNITS above. The list is filled before Set_List is applied.
        FNCT_LIST.Make_List_Units(UNIT_LST, "XUS", 1)
        FNCT_LIST.Set_List(UNIT_LST, FNCT_GLOBAL.SET_SELECT_UNIT)
        With GRD
            .ColumnCount = 4
            ' Clears the rows from any earlier build, under the same AllowUserToAddRows condition
            ' as in Make_MOE_Grid.
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            ' Programmatic sort mode keeps header clicks from regrouping the materials.
            For C As Int16 = 0 To .Columns.Count - 1
                GRD.Columns(C).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            Dim X As Int16
            X = 0
            .Columns(X).HeaderText = "Material"
            X = 1
            .Columns(X).HeaderText = "In/In-F"

            X = 2
            .Columns(X).HeaderText = "Notes"

            X = 3
            .Columns(X).HeaderText = "Reference"
        End With
        With GRD
            ' This X is declared in its own With block, apart from the one that set the headers.
            ' It holds the index of the row being filled.
            Dim Mat As String, OUT As Single, X As Int16
            'ALUMINUM...
            Mat = "Aluminum (3003)"
            ' Formatted with "0.00000000", this shows as "0.00001290".
            OUT = 0.0000129
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Rolled ASTM B221"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            Mat = "Aluminum (2017)"
            OUT = 0.0000127
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Annealed ASTM B221"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            Mat = "Aluminum (380)"
            OUT = 0.0000116
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "ASTM SC84B"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            'BRASS...
            Mat = "Brass, Red"
            ' 0.00001 formats as "0.00001000".
            OUT = 0.00001
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Cast ASTM B30 No4A"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            Mat = "Brass, Yellow"
            OUT = 0.0000105
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "High Brass ASTM B36, B134, B135"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            'COPPER...
            Mat = "Copper"
            OUT = 0.0000093
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Rolled ASTM B1, B2, B3, B124, B133, B152"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            'IRON...
            Mat = "Iron, Cast"
            OUT = 0.0000067
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Gray ASTM A48-48, Class 25"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            Mat = "Iron, Ductile"
            OUT = 0.0000075
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "Cast  ASTM A339, A395"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."

            Mat = "Iron, Malleable"
            OUT = 0.0000066
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "ASTM A47"
            .Rows(X).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            'MONEL...
            Mat = "Monel"
            ' Formatted with eight decimals, this shows as "0.00000795", using all eight places.
            OUT = 0.00000795
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AGA, Report No 3, 3rd Ed."

            ' Monel rows differ in both value and reference edition: 3rd Ed. gives 0.00000795 and
            ' 4th Ed. gives 0.00000772.
            Mat = "Monel 400"
            OUT = 0.00000772
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AGA, Report No 3, 4th Ed."
            'NICKEL...
            Mat = "Nickel"
            ' 0.000007 formats as "0.00000700".
            OUT = 0.000007
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AISC, Manual of Steel Construction, 8th Ed."
            'PLASTIC...
            Mat = "Plastic, Polyethylene (2XXX)"
            OUT = 0.0001 '100 * 10 ^ -6
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "32F-120F (0C-49C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (3XXX)"
            ' Polyethylene coefficients drop by 0.00001 per grade: 0.0001 for 2XXX, 0.00009 for
            ' 3XXX and 0.00008 for 4XXX. All three carry the same temperature-range note.
            OUT = 0.00009 '90 * 10 ^ -6
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "32F-120F (0C-49C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            Mat = "Plastic, Polyethylene (4XXX)"
            OUT = 0.00008 '80 * 10 ^ -6
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = "32F-120F (0C-49C)"
            .Rows(X).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            'STEEL...
            Mat = "Steel, Carbon"
            ' The steel group adds eight rows, bringing the grid to 23 in all, indices 0 to 22.
            OUT = 0.0000062
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AGA, Report No 3, 3rd Ed."

            Mat = "Steel, Mild"
            OUT = 0.0000065
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AISC, Manual of Steel Construction, 8th Ed."

            Mat = "Steel, Stainless (18-8)"
            OUT = 0.0000099
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AISC, Manual of Steel Construction, 8th Ed."

            Mat = "Steel, Stainless (304)"
            ' This row and the next have the same material and value, 0.00000925. They differ only
            ' in the reference edition, 3rd Ed. here and 4th Ed. next.
            OUT = 0.00000925
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AGA, Report No 3, 3rd Ed."

            Mat = "Steel, Stainless (304)"
            OUT = 0.00000925
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AGA, Report No 3, 4th Ed."

            Mat = "Steel, Stainless (304/316)"
            OUT = 0.00000961
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AGA, Report No 3, 4th Ed."

            ' Here the row is added before Mat and OUT are set. The result is the same as in the
            ' other blocks, because X is captured before RowCount grows and the cells are written
            ' after both values are set.
            X = .RowCount
            .RowCount = .RowCount + 1
            Mat = "Stainless Steel (316)"
            OUT = 0.00000925
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AGA, Report No 3, 3rd Ed."

            ' The last row. Its 0.00000889 comes from the 4th Ed. reference, while the row above
            ' shows 0.00000925 from the 3rd Ed.
            Mat = "Steel, Stainless (316)"
            OUT = 0.00000889
            X = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X).Cells(0).Value = Mat
            .Rows(X).Cells(1).Value = Format(OUT, X_FRMT)
            .Rows(X).Cells(2).Value = ""
            .Rows(X).Cells(3).Value = "AGA, Report No 3, 4th Ed."
        End With
    End Sub
End Class
