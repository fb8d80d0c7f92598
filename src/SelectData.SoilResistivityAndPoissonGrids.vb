Partial Friend Class SelectData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the soil resistivity table in four steps: it sets the shared format and unit fields,
    ''' titles the form, fills and selects the unit list, then lays out four columns. It then
    ''' appends 40 rows, one per soil, with most soils split into a Min row and a Max row. Values
    ''' are written in ohm-m, matching the "OHM-M" base given to Calc_Fact and the value column
    ''' header.
    ''' </summary>
    Public Sub Make_Soil_R_Grid()

        Dim X_CODE As String
        Dim X_VALUE As Single
        Dim X_ROW As Short
        Dim X_COL As Short

        ' Whole numbers only. Every value in this table is an integer, so nothing is lost; a
        ' fractional value added later would show rounded to a whole number.
        X_FRMT = "0"
        X_UNITS = "RESIST"
        ' The unit group and base unit passed here must agree with the numbers in the rows below,
        ' which are all in ohm-m.
        X_FACT = Calc_Fact(X_UNITS, "OHM-M", 0)
        Me.Text = "Soil Resistivity..."
        ' Fills the list from the same "RESIST" group held in X_UNITS, so the choices match the
        ' table.
        Make_List_Units(UNIT_LST, "RESIST", 1)
        ' Runs after the list is filled, so SET_SELECT_UNIT is applied to the resistivity units
        ' just loaded.
        Set_List(UNIT_LST, SET_SELECT_UNIT)
        With GRD
            ' Four columns: label, value, notes, reference. Setting ColumnCount before clearing
            ' rows also restores the fourth column if the Poisson builder had cut the grid to
            ' three.
            .ColumnCount = 4
            ' Clears rows left by any earlier table, so the first appended row gets index 0.
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            ' The loop runs over indexes 0 to 3. With Programmatic sort mode, clicking a header
            ' does not reorder rows, so they keep insertion order (alphabetical by soil name
            ' below) unless code calls Sort.
            For X_COL = 0 To GRD.Columns.Count - 1
                GRD.Columns(X_COL).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
            ' AllCells sizes each column to the wider of its header and its longest cell, so the
            ' long reference text widens column 3.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            X_COL = 0
            .Columns(X_COL).HeaderText = "Type Of Soil"
            X_COL = 1
            ' The header names the unit the stored numbers are written in. The numbers themselves
            ' are text and are not scaled by X_FACT anywhere in this method.
            .Columns(X_COL).HeaderText = "Resistivity, ohm-m"
            X_COL = 2
            .Columns(X_COL).HeaderText = "Notes"
            X_COL = 3
            .Columns(X_COL).HeaderText = "Reference"
        End With
        ' Every row block follows the same three steps: read RowCount as the new row's index, grow
        ' RowCount by one, then fill the cells. On an empty grid X_ROW is 0, RowCount becomes 1,
        ' and row 0 is filled. Growing first would make X_ROW 1 and point Rows past the last row.
        With GRD

            X_CODE = "Clay, Compacted, Min"
            X_VALUE = 100.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            ' The cell holds the formatted string, here "100", not a number, so a sort or a
            ' read-back on this column works on text.
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            ' The notes cell is empty for every soil row; only the railroad table puts text in its
            ' notes column.
            .Rows(X_ROW).Cells(2).Value = ""
            ' Each row carries its citation in column 3, and AllCells sizing makes this the widest
            ' column.
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020"

            ' Min and Max of one soil are separate rows with the range bound in the label, so a
            ' reader compares two adjacent rows rather than one cell.
            X_CODE = "Clay, Compacted, Max"
            X_VALUE = 200.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Clay, Soft"
            X_VALUE = 50.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Clayey Sand, Min"
            X_VALUE = 50.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Clayey Sand, Max"
            X_VALUE = 500.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Humus, Leaf Mold, Min"
            X_VALUE = 10.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Humus, Leaf Mold, Max"
            X_VALUE = 150.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Granite, Min"
            X_VALUE = 1500.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            ' Largest value in the table. The "0" pattern has no grouping separator, so 10000.0
            ' shows as "10000".
            X_CODE = "Granite, Max"
            X_VALUE = 10000.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Granite, Modified, Min"
            X_VALUE = 100.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Granite, Modified, Max"
            X_VALUE = 600.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Jurassic Marl, Min"
            X_VALUE = 30.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Jurassic Marl, Max"
            X_VALUE = 40.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Limestone, Min"
            X_VALUE = 1000.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Limestone, Max"
            X_VALUE = 5000.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Limestone, Fissured, Min"
            X_VALUE = 500.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Limestone, Fissured, Max"
            X_VALUE = 1000.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Marl, Min"
            X_VALUE = 100.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Marl, Max"
            X_VALUE = 200.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Mica Schist"
            X_VALUE = 800.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            ' Peat's lower bound of 5.0 shows as "5", since the "0" pattern drops the decimal
            ' part.
            X_CODE = "Peat, Turf, Min"
            X_VALUE = 5.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Peat, Turf, Max"
            X_VALUE = 100.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Sandstone, Min"
            X_VALUE = 1500.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Sandstone, Max"
            X_VALUE = 10000.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Sandstone, Modified, Min"
            X_VALUE = 100.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Sandstone, Modified, Max"
            X_VALUE = 600.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Shist, Shale, Min"
            X_VALUE = 50.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Shist, Shale, Max"
            X_VALUE = 300.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Siliceous Sand, Min"
            X_VALUE = 200.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Siliceous Sand, Max"
            X_VALUE = 300.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            ' A single row with no Min/Max pair; its value of 500 stands alone.
            X_CODE = "Soil, Arid, Gravel, Uncompacted Non-Uniform Fill"
            X_VALUE = 500.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Soil, Chalky, Min"
            X_VALUE = 100.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Soil, Chalky, Max"
            X_VALUE = 300.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            ' Another single row without a range, value 50.
            X_CODE = "Soil, Fertile, Compacted Damp Fill"
            X_VALUE = 50.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            ' Smallest value in the table: 1.0 shows as "1".
            X_CODE = "Soil, Swampy, Min"
            X_VALUE = 1.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Soil, Swampy, Max"
            X_VALUE = 30.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Stony Sub-Soil, Grass-Covered, Min"
            X_VALUE = 300.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Stony Sub-Soil, Grass-Covered, Max"
            X_VALUE = 500.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            X_CODE = "Stony Ground, Min"
            X_VALUE = 1500.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."

            ' Last of the 40 rows, at index 39; RowCount ends at 40, far inside the Short range
            ' used for X_ROW.
            X_CODE = "Stony Ground, Max"
            X_VALUE = 3000.0
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = ""
            .Rows(X_ROW).Cells(3).Value = "Learning Electrical Engineering, Soil Resistivity Values For Different Types Of Soil, Accessed 20 Mar 2020."


        End With


    End Sub

    ''' <summary>
    ''' Runs when the form is first displayed and moves keyboard focus to the grid, so arrow keys
    ''' and scrolling act on the table.
    ''' </summary>
    Private Sub SelectData_Shown(
            sender As Object,
            e As System.EventArgs) Handles Me.Shown

        ' ** FOCUS
        GRD.Focus()

    End Sub

    ''' <summary>
    ''' Builds the railroad wheel loading table with the same column layout and row-append steps as
    ''' the soil table. It uses the "PUS" unit group, a "PSI" base and two decimals, and holds a
    ''' single row.
    ''' </summary>
    Public Sub Make_RR_Wheel_1102_Grid()

        Dim X_CODE As String
        Dim X_VALUE As Single
        Dim X_ROW As Short
        Dim X_COL As Short

        ' Two decimals keep the 13.89 value below intact.
        X_FRMT = "0.00"
        X_UNITS = "PUS"
        ' Same "PUS" group and "PSI" base as the Poisson builder; the value column header here
        ' also reads psi.
        X_FACT = Calc_Fact(X_UNITS, "PSI", 0)
        Me.Text = "Railroad Wheel Loading..."
        Make_List_Units(UNIT_LST, "PUS", 1)
        Set_List(UNIT_LST, SET_SELECT_UNIT)
        With GRD
            .ColumnCount = 4
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            For X_COL = 0 To GRD.Columns.Count - 1
                GRD.Columns(X_COL).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            X_COL = 0
            .Columns(X_COL).HeaderText = "Vehicle Type/Rating"
            X_COL = 1
            .Columns(X_COL).HeaderText = "Wheel Load, Psi"
            X_COL = 2
            .Columns(X_COL).HeaderText = "Notes"
            X_COL = 3
            .Columns(X_COL).HeaderText = "Reference"
        End With
        ' Fills the single row with the same index-then-grow steps as the soil table, starting
        ' from index 0 because RowCount was cleared above.
        With GRD

            ' The notes cell shows where the value comes from. 320000 lbf over 160 sq ft is 2000
            ' lbf per sq ft, and dividing by 144 sq in per sq ft gives 13.888 psi, which "0.00"
            ' shows as "13.89".
            X_CODE = "Cooper E-80"
            ' A Single holds 13.89 only approximately, but Format with "0.00" still yields the
            ' text "13.89".
            X_VALUE = 13.89
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = "320000 Lbf/160 Sf"
            .Rows(X_ROW).Cells(3).Value = "API 1102, 1993."

        End With


    End Sub

    ''' <summary>
    ''' Builds the Poisson's ratio table. It has three columns (material, ratio, reference) and no
    ''' notes column, uses Fill sizing instead of AllCells, and hides the unit list once the rows
    ''' are in, since a ratio has no unit. It still sets X_FRMT and the unit fields like the other
    ''' builders.
    ''' </summary>
    Public Sub Make_Poisson_Grid()

        Dim X_CODE As String
        Dim X_VALUE As Single
        Dim X_ROW As Short
        Dim X_COL As Short

        ' Ratios to two decimals: 0.3 shows as "0.30".
        X_FRMT = "0.00"
        X_UNITS = "PUS"
        X_FACT = Calc_Fact(X_UNITS, "PSI", 0)
        Me.Text = "Poisson's Ratio..."

        With GRD

            ' Lowering ColumnCount to 3 removes the last column if an earlier builder left four.
            .ColumnCount = 3
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True

            ' The nested With refers to the same grid, so its members act on GRD just as the outer
            ' block does.
            With GRD

                .ColumnCount = 3
                ' Name gives each column a key for lookups such as Columns("Reference"). The
                ' visible header comes from HeaderText, set below, and for column 1 the two
                ' differ: "Poisson's Ratio" against "Poisson Ratio".
                .Columns(0).Name = "Material/Specification"
                .Columns(1).Name = "Poisson's Ratio"
                .Columns(2).Name = "Reference"
                ' Fill stretches the three columns across the whole grid width, unlike the
                ' AllCells sizing of the other two tables.
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .RowHeadersVisible = False ' hide the selector
                ' Same Programmatic sort setting as the other tables, here over indexes 0 to 2.
                For X_COL = 0 To (.Columns.Count - 1)
                    .Columns(X_COL).SortMode = DataGridViewColumnSortMode.Programmatic
                Next X_COL

            End With

            X_COL = 0
            ' HeaderText is what the header row shows, and it is set after Name so the displayed
            ' text is this one.
            .Columns(X_COL).HeaderText = "Material/Specification"
            X_COL = 1
            .Columns(X_COL).HeaderText = "Poisson Ratio"
            X_COL = 2
            .Columns(X_COL).HeaderText = "Reference"

        End With

        ' Same index-then-grow row steps, but each row fills only cells 0 to 2.
        With GRD

            ' The reference goes in column 2 because this table has no notes column.
            X_CODE = "Steel, Carbon"
            X_VALUE = 0.3
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            ' 0.3 is formatted to "0.30" and stored as text.
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = "API Recommended Practice 1117, 2018."

            X_CODE = "Plastic, Polyethylene"
            ' Polyethylene at 0.45 sits next to carbon steel at 0.30, and the two rows cite
            ' different references.
            X_VALUE = 0.45
            X_ROW = .RowCount
            .RowCount = .RowCount + 1
            .Rows(X_ROW).Cells(0).Value = X_CODE
            .Rows(X_ROW).Cells(1).Value = Format(X_VALUE, X_FRMT)
            .Rows(X_ROW).Cells(2).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

        End With

        ' Hidden because the ratio has no unit to choose. This builder never calls Make_List_Units
        ' or Set_List, so the list is not refilled for this table.
        UNIT_LST.Visible = False

    End Sub

End Class
