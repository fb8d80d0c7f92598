Partial Friend Class SelectData
    Inherits System.Windows.Forms.Form

    'COMMON STRINGS AND VARIABLES...

    ''' <summary>
    ''' Builds the material weight density table in Lbf/cf. The steps run in a fixed order: format
    ''' and unit family first, then the unit list, then the grid columns, then the rows. The rows
    ''' come last because each value is formatted with X_FRMT as it is written. With "0.0" every
    ''' value shows one decimal, so 169 appears as "169.0" and 449.6 as "449.6".
    ''' </summary>
    Sub Make_Pipe_Wt_Grid()

        'DEFINE THE VALUE FORMAT 
        '************************************************************
        X_FRMT = "0.0"

        'DEFINE THE UNITS, BASE UNIT AND SELECTED UNITS...
        '************************************************************
        X_UNITS = "DENSITY_WT" : X_FACT = FNCT_CALCFACT.Calc_Fact(X_UNITS, "LBF/CF", 0)

        'DEFINE THE FORM
        '************************************************************
        Text = "Material Weight Density..."

        'DEFINE THE UNITS IN THE WINDOWS SELECTION LIST
        '************************************************************
        FNCT_LIST.Make_List_Units(UNIT_LST, "DENSITY_WT", 1)
        ' Runs after Make_List_Units because the selection is made among the items that call just
        ' listed. SET_SELECT_UNIT comes from outside this class.
        FNCT_LIST.Set_List(UNIT_LST, SET_SELECT_UNIT)

        'SETUP THE GRID
        '************************************************************
        With GRD 'PREPARE THE GRID THAT WILL RECEIVE THE DATA
            ' RowCount 0 drops rows left from any earlier table. ColumnCount 4 provides the name,
            ' value, notes and reference columns that the row code addresses as cells 0 to 3.
            .ColumnCount = 4 : .RowCount = 0
            ' Row headers are hidden so the grid starts at the material name. Column headers stay
            ' on because they carry the base unit of the value column.
            .RowHeadersVisible = False : .ColumnHeadersVisible = True
            Dim I As Short = 0
            Do While I <= (.Columns.Count - 1)
                ' Programmatic mode stops a header click from reordering rows by itself; any
                ' sorting has to be started from code.
                GRD.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
                I += 1
            Loop
            ' AllCells sizes each column to its header and every cell, so widths follow the
            ' longest name or reference as rows are added.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            ' Header texts can only be set after ColumnCount, because indexes 0 to 3 exist only
            ' once the grid has four columns.
            I = 0 : .Columns(I).HeaderText = "Material/Specification"
            I = 1 : .Columns(I).HeaderText = "Density, Lbf/cf"
            I = 2 : .Columns(I).HeaderText = "Notes"
            I = 3 : .Columns(I).HeaderText = "Reference"
        End With

        'MAKE THE ENTRIES IN THE TABLE...
        '************************************************************
        With GRD
            ' STR, ARY and IDX are reused for every row, holding the name, the base-unit value and
            ' the new row's index.
            Dim STR As String
            ' Values are held as Single. Format turns them into text, so cell 1 holds a String,
            ' not a number, and any code reading it back must parse it.
            Dim ARY As Single
            ' IDX is a Short, which caps row indexes at 32767, well above any table here.
            Dim IDX As Short
            ' IDX takes the row count before it is incremented, so it points at the row just
            ' added. The first row gets IDX 0 and leaves RowCount at 1, the second gets IDX 1, and
            ' rows appear in the order they are written.
            STR = "Aluminum" : ARY = 169 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            ' X_FRMT "0.0" rounds to one decimal, so a Single that holds 449.6 only approximately
            ' still displays as "449.6".
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            ' An empty note is written as an empty string instead of being left unset, so every
            ' cell in the row holds a String.
            GRD.Rows(IDX).Cells(2).Value = ""
            GRD.Rows(IDX).Cells(3).Value = "NAVCO, Piping Datalog."
            '*
            STR = "Iron, Cast" : ARY = 449.6 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Gray ASTM A48-48, Class 25"
            GRD.Rows(IDX).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            '*
            STR = "Iron, Ductile" : ARY = 449.6 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Cast  ASTM A339, A395"
            GRD.Rows(IDX).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            '*
            STR = "Iron, Malleable" : ARY = 457.1 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "ASTM A47"
            GRD.Rows(IDX).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            '*
            STR = "Iron, Wrought" : ARY = 480 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = ""
            GRD.Rows(IDX).Cells(3).Value = "NAVCO, Piping Datalog."
            '*
            STR = "Plastic, Polyethylene" : ARY = 59.6 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "100yr Sustained Load, 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Steel, Carbon" : ARY = 490.8 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Plain AISI-SAE 1020"
            GRD.Rows(IDX).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
            '*
            STR = "Steel, Stainless (304)" : ARY = 500.8 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = ""
            GRD.Rows(IDX).Cells(3).Value = "CRC, Handbook of Chemistry and Physics, 73rd Ed."
        End With
    End Sub
    ''' <summary>
    ''' Builds the railroad axle load table in Lbf, using unit family "WTUS" and the integer format
    ''' "0". It follows the same order of steps as the density table but writes a single row.
    ''' </summary>
    Sub Make_RR_Wheel_Grid()

        'DEFINE THE VALUE FORMAT 
        '************************************************************
        X_FRMT = "0"

        'DEFINE THE UNITS, BASE UNIT AND SELECTED UNITS...
        '************************************************************
        X_UNITS = "WTUS" : X_FACT = FNCT_CALCFACT.Calc_Fact(X_UNITS, "LBF", 0)

        'DEFINE THE FORM
        '************************************************************
        Text = "Railroad Axle Load..."

        'DEFINE THE UNITS IN THE WINDOWS SELECTION LIST
        '************************************************************
        FNCT_LIST.Make_List_Units(UNIT_LST, "WTUS", 1)
        ' Runs after Make_List_Units, so the selected unit is chosen among the WTUS items just
        ' listed.
        FNCT_LIST.Set_List(UNIT_LST, SET_SELECT_UNIT)

        'SETUP THE GRID
        '************************************************************
        With GRD 'PREPARE THE GRID THAT WILL RECEIVE THE DATA
            ' Clearing the rows first leaves the single axle-load row as the only one, so RowCount
            ' ends at 1.
            .ColumnCount = 4 : .RowCount = 0
            .RowHeadersVisible = False : .ColumnHeadersVisible = True
            Dim I As Short = 0
            Do While I <= (.Columns.Count - 1)
                GRD.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
                I += 1
            Loop
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            I = 0 : .Columns(I).HeaderText = "Vehicle Type/Rating"
            ' The header names Lbf because the row value below is written in that base unit,
            ' whatever UNIT_LST shows.
            I = 1 : .Columns(I).HeaderText = "Axle Load, Lbf"
            I = 2 : .Columns(I).HeaderText = "Notes"
            I = 3 : .Columns(I).HeaderText = "Reference"
        End With

        'MAKE THE ENTRIES IN THE TABLE...
        '************************************************************
        With GRD
            Dim STR As String
            Dim ARY As Single
            Dim IDX As Short
            ' With RowCount reset to 0 above, IDX is 0 for this only row.
            STR = "Cooper E-80" : ARY = 80000 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            ' Format(80000, "0") gives "80000" with no thousands separator, because the pattern
            ' has no comma.
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Assumes (3) Axles @ 5 Feet Center"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook Of Polyethylene Pipe, 2008."
        End With
    End Sub
    ''' <summary>
    ''' Builds the backfill soil density table. It uses the same unit family and base unit as the
    ''' material density table but the format "0", so 135 shows as "135" rather than "135.0". Rows
    ''' follow the order of the soil class codes written in the notes column.
    ''' </summary>
    Sub Make_Soil_Wt_Grid()

        'DEFINE THE VALUE FORMAT 
        '************************************************************
        X_FRMT = "0"

        'DEFINE THE UNITS, BASE UNIT AND SELECTED UNITS...
        '************************************************************
        X_UNITS = "DENSITY_WT" : X_FACT = FNCT_CALCFACT.Calc_Fact(X_UNITS, "LBF/CF", 0)

        'DEFINE THE FORM
        '************************************************************
        Text = "Backfill Material Weight Density..."

        'DEFINE THE UNITS IN THE WINDOWS SELECTION LIST
        '************************************************************
        FNCT_LIST.Make_List_Units(UNIT_LST, "DENSITY_WT", 1)
        ' As in the other builders, selection follows list creation so it picks among the density
        ' units just listed.
        FNCT_LIST.Set_List(UNIT_LST, SET_SELECT_UNIT)

        'SETUP THE GRID
        '************************************************************
        With GRD 'PREPARE THE GRID THAT WILL RECEIVE THE DATA
            ' The column layout matches the material density table, so column 1 holds a density in
            ' Lbf/cf in either table.
            .ColumnCount = 4 : .RowCount = 0
            .RowHeadersVisible = False : .ColumnHeadersVisible = True
            Dim I As Short = 0
            Do While I <= (.Columns.Count - 1)
                GRD.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
                I += 1
            Loop
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            I = 0 : .Columns(I).HeaderText = "Material/Specification"
            ' The header says Lbf/cf because the numbers below are written in that base unit.
            I = 1 : .Columns(I).HeaderText = "Density, Lbf/cf"
            I = 2 : .Columns(I).HeaderText = "Notes"
            I = 3 : .Columns(I).HeaderText = "Reference"
        End With

        'MAKE THE ENTRIES IN THE TABLE...
        '************************************************************
        With GRD
            Dim STR As String
            Dim ARY As Single
            Dim IDX As Short
            ' Every row repeats the same five steps. To add a soil, copy one block and change only
            ' the name, value, class note and reference.
            STR = "Clean Gravel, Gravel-Sand  (Well Graded)" : ARY = 135 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            ' With "0" each whole-number density is written without a decimal, e.g. 125 becomes
            ' "125".
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class GW"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Clean Gravel, Gravel-Sand (Poorly Graded)" : ARY = 125 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class GP"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Silty Gravel, Gravel-Sand-Silt (Poorly Graded)" : ARY = 135 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class GM"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Clayey Gravel, Gravel-Sand-Clay (Poorly Graded)" : ARY = 130 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class GC"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Clean Sand, Graveley Sand (Well Graded)" : ARY = 130 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class SW"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Clean Sand, Sand-Gravel (Poorly Graded)" : ARY = 120 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class SP"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Silty Sand, Sand-Silt (Poorly Graded)" : ARY = 125 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class SM"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Sand-Silt-Clay" : ARY = 130 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class SM-SC. With Plastic Fines"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Clayey Sand, Sand-Clay (Poorly Graded)" : ARY = 125 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class SC"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Inorganic Silt, Clayey Silt" : ARY = 120 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class ML"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Organic Silt-Clay" : ARY = 120 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class ML-CL"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Inogranic Silt (Low-Medium Plasticity)" : ARY = 120 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class CL"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Organic Silt, Silt-Clay (Low Plasticity)" : ARY = 100 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class OL"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Inorganic Clayey Silt, Elastic Silt" : ARY = 95 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class MH"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Inorganic Clay (High Plasticity)" : ARY = 105 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class CH"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
            '*
            STR = "Organic And Silty Clay" : ARY = 100 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "Class OH"
            GRD.Rows(IDX).Cells(3).Value = "Civil Engineering Reference Manual, 5th Ed."
        End With
    End Sub
    ''' <summary>
    ''' Builds the polyethylene compressive yield strength table in psi. Unlike the density and
    ''' axle-load tables, it also sets the 73F temperature defaults and shows the temperature
    ''' adjustment button. Every row's note ties its value to 73F.
    ''' </summary>
    Sub Make_PECOMPYS_Grid()

        ' Integer format, so 1150 displays as "1150".
        X_FRMT = "0"

        'DEFINE THE UNITS, BASE UNIT AND SELECTED UNITS...
        '************************************************************
        X_UNITS = "PUS" : X_FACT = FNCT_CALCFACT.Calc_Fact(X_UNITS, "PSI", 0)

        'DEFINE THE FORM
        '************************************************************
        Text = "Compressive Yield Strength..."

        'DEFINE THE ADDITIONAL COMMANDS TO BE INCLUDED OR HIDDEN
        '************************************************************
        'SHOW THE TEMPERATURE ADJUSTMENT BUTTON...
        CMD_TADJ.Visible = True

        'DEFINE THE DEFAULTS
        '************************************************************
        X_TEMP = "73" : X_TUS = "Fahrenheit" : PETEMP_STYLE = 0

        'DEFINE THE UNITS IN THE WINDOWS SELECTION LIST
        '************************************************************
        FNCT_LIST.Make_List_Units(UNIT_LST, "PUS", 1)
        ' Selects among the pressure units just listed by Make_List_Units for "PUS".
        FNCT_LIST.Set_List(UNIT_LST, SET_SELECT_UNIT)

        'SETUP THE GRID
        '************************************************************
        With GRD 'PREPARE THE GRID THAT WILL RECEIVE THE DATA
            ' The same four-column reset as the other tables removes any rows left from an earlier
            ' table.
            .ColumnCount = 4 : .RowCount = 0
            .RowHeadersVisible = False : .ColumnHeadersVisible = True
            Dim I As Short = 0
            Do While I <= (.Columns.Count - 1)
                GRD.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
                I += 1
            Loop
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            I = 0 : .Columns(I).HeaderText = "Material/Specification"
            ' The header names psi; the rows write fixed psi figures whatever unit UNIT_LST
            ' selects.
            I = 1 : .Columns(I).HeaderText = "Yield Strength, Psi"
            I = 2 : .Columns(I).HeaderText = "Notes"
            I = 3 : .Columns(I).HeaderText = "Reference"
        End With

        'MAKE THE ENTRIES IN THE TABLE...
        '************************************************************
        With GRD
            Dim STR As String
            Dim ARY As Single
            Dim IDX As Short
            ' PE2406 and PE2708 share 800 psi, PE3408 through PE4708 share 1000 psi, and PE4710
            ' alone is 1150 psi. Rows run in that ascending order.
            STR = "Polyethylene (PE2406)" : ARY = 800 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            ' Format with "0" writes 800 as "800", keeping the value column consistent with the
            ' integer header unit.
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "@ 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PE2708)" : ARY = 800 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "@ 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PE3408)" : ARY = 1000 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "@ 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PE3608)" : ARY = 1000 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "@ 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PE3708)" : ARY = 1000 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "@ 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PE3710)" : ARY = 1000 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "@ 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PE4708)" : ARY = 1000 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "@ 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PE4710)" : ARY = 1150 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "@ 73F (23C)"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
        End With
    End Sub
    ''' <summary>
    ''' Builds the hydrostatic design stress table in psi. It sets the same 73F defaults as the
    ''' compressive yield table but hides the temperature adjustment button. Switching from that
    ''' table on the same form therefore removes the button again.
    ''' </summary>
    Sub Make_PEHDS_Grid()

        'DEFINE THE VALUE FORMAT 
        '************************************************************
        X_FRMT = "0"

        'DEFINE THE UNITS, BASE UNIT AND SELECTED UNITS...
        '************************************************************
        X_UNITS = "PUS" : X_FACT = FNCT_CALCFACT.Calc_Fact(X_UNITS, "PSI", 0)

        'DEFINE THE FORM
        '************************************************************
        Text = "Hydrostatic Design Stress..."

        'DEFINE THE ADDITIONAL COMMANDS TO BE INCLUDED OR HIDDEN
        '************************************************************
        'HIDE THE TEMPERATURE ADJUSTMENT BUTTON...
        CMD_TADJ.Visible = False

        'DEFINE THE DEFAULTS
        '************************************************************
        X_TEMP = "73" : X_TUS = "Fahrenheit" : PETEMP_STYLE = 0


        'DEFINE THE UNITS IN THE WINDOWS SELECTION LIST
        '************************************************************
        FNCT_LIST.Make_List_Units(UNIT_LST, "PUS", 1)
        ' Selection follows list creation, as in every builder, so the pressure units exist before
        ' one is chosen.
        FNCT_LIST.Set_List(UNIT_LST, SET_SELECT_UNIT)

        'SETUP THE GRID
        '************************************************************
        With GRD 'PREPARE THE GRID THAT WILL RECEIVE THE DATA
            ' Rows from any earlier table, including the compressive yield rows, are cleared
            ' before the three design stress rows are added.
            .ColumnCount = 4 : .RowCount = 0
            .RowHeadersVisible = False : .ColumnHeadersVisible = True
            Dim I As Short = 0
            Do While I <= (.Columns.Count - 1)
                GRD.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
                I += 1
            Loop
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            I = 0 : .Columns(I).HeaderText = "Material Designation"
            ' The header names psi, the base unit of the fixed figures written below.
            I = 1 : .Columns(I).HeaderText = "HDS, Psi"
            I = 2 : .Columns(I).HeaderText = "Notes"
            I = 3 : .Columns(I).HeaderText = "Reference"
        End With

        'MAKE THE ENTRIES IN THE TABLE...
        '************************************************************
        With GRD
            Dim STR As String
            Dim ARY As Single
            Dim IDX As Short
            ' Each PEXX row groups several designations that share one design stress, and the note
            ' lists them. For example, PEXX08 at 800 psi covers PE 2708, 3608, 3708 and 4608.
            STR = "Polyethylene (PEXX06)" : ARY = 630 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            ' Format(630, "0") writes "630", and the three rows end with RowCount at 3.
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "PE 2606, 2706 @ 73F"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PEXX08)" : ARY = 800 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "PE 2708, 3608, 3708, 4608 @ 73F"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
            '*
            STR = "Polyethylene (PEXX10)" : ARY = 1000 : IDX = GRD.RowCount : GRD.RowCount += 1
            GRD.Rows(IDX).Cells(0).Value = STR
            GRD.Rows(IDX).Cells(1).Value = Format(ARY, X_FRMT)
            GRD.Rows(IDX).Cells(2).Value = "PE 3710, 4710 @ 73F"
            GRD.Rows(IDX).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."
        End With
    End Sub

End Class
