Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting

Partial Friend Class SelectData
    Inherits System.Windows.Forms.Form
#Region " REGISTERED FORM DECLARATIONS..."
#End Region

#Region " MAKE SMYS GRID.."

    ''' <summary>
    ''' Rebuilds both the unit list and the grid from scratch on each call. The private X_ fields
    ''' are only assigned here, so they keep their declared defaults until a caller invokes this
    ''' method. RowCount is reset to zero before rows are appended, so a second call replaces the
    ''' table instead of doubling it.
    ''' </summary>
    Public Sub Make_SMYS_Grid()

        'DEFINE VARIABLES...
        Dim MAT_Cnt As Short
        ' A Short loop counter is enough because the grid has only four columns. MAT_Cnt is also
        ' Short and never exceeds the 43 rows added below.
        Dim X_Cnt As Short
        ' Every strength literal is a whole number up to 80000. That is well under 2^24, so a
        ' Single holds each value exactly and Format prints no stray fraction.
        Dim MyVAL As Single
        Dim MATL As String

        ' With the format pattern "0", Format rounds to a whole number and adds no group
        ' separator. For example, 2800 prints as "2800" and 25000 prints as "25000".
        X_FRMT = "0"
        ' "PUS" here and the literal "PUS" passed to Make_List_Units two lines below are separate
        ' values. If one is changed, the other must be changed by hand to match.
        X_UNITS = "PUS"
        ' The value Calc_Fact returns for "PUS" to "PSI" with a 0 third argument is stored in
        ' X_FACT. The rows below write MyVAL unchanged and never multiply it by this factor.
        X_FACT = Calc_Fact(X_UNITS, "PSI", 0)
        ' Both values are kept as text, not numbers. The "73" agrees with the "Tensile @ 73F"
        ' notes on the polyethylene rows.
        X_TEMP = "73" : X_TUS = "Fahrenheit"
        ' Sets the window caption of this form.
        Text = "Specified Minimum Yield Strength..."
        Make_List_Units(UNIT_LST, "PUS", 1)
        ' Runs after Make_List_Units, so whatever Set_List does to UNIT_LST acts on the list
        ' exactly as that call leaves it. Swapping the two calls would apply SET_SELECT_UNIT to
        ' the list's earlier contents.
        Set_List(Me.UNIT_LST, SET_SELECT_UNIT)                                  'RESET LIST BACK TO pre-needcheck selection
        With Me.GRD                                                             'DEFINE WHICH GRID TO USE...
            ' The columns must exist before the header and sort-mode settings below, which index
            ' Columns(0) to Columns(3). Any fewer columns would make those lines throw.
            .ColumnCount = 4                                                    'NOTE: COLUMN COUNT STARTS WITH NUMBERING OF 1
            ' Starting at zero makes each appended row's index equal to the row count before it
            ' grows. The fill pattern below depends on that.
            .RowCount = 0
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            ' Programmatic sort mode stops a header click from re-sorting rows. The table
            ' therefore always stays in the order the rows are added, grouped by specification.
            For X_Cnt = 0 To .Columns.Count - 1                                 'DISABLE SORTING FEATURE...
                Me.GRD.Columns(X_Cnt).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
            ' AllCells widens each column to fit its header and its longest cell. The long
            ' reference strings make the last column the widest.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            .Columns(0).HeaderText = "Material/Specification"
            .Columns(1).HeaderText = "SMYS, Psi"
            .Columns(2).HeaderText = "Notes"
            .Columns(3).HeaderText = "Reference"
        End With

        ' Each block repeats one pattern: MAT_Cnt captures the current RowCount, then RowCount +=
        ' 1 appends a blank row at exactly that index, then cells 0 to 3 are filled. On the first
        ' block, RowCount 0 gives MAT_Cnt 0 and the count becomes 1. Reading the count after the
        ' increment would point one past the last row and make Rows(MAT_Cnt) throw.
        With Me.GRD
            ' Polyethylene rows come first, each with a strength in the low thousands and a 73F
            ' tensile note. The steel rows that follow are tens of thousands.
            MATL = "Polyethylene (PE2406)" : MyVAL = 2800
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            ' The column header says psi, and the figure stored is the literal MyVAL formatted as
            ' text. No conversion is applied here.
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "Tensile @ 73F"
            .Rows(MAT_Cnt).Cells(3).Value = "Polypipe, Design and Engineering Guide For Polyethylene Piping."

            ' PE3408 appears twice, with 3000 and 3500, each tied to a different reference text.
            ' Rows are not keyed by material, so both are kept and shown side by side.
            MATL = "Polyethylene (PE3408)" : MyVAL = 3000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "Tensile @ 73F"
            .Rows(MAT_Cnt).Cells(3).Value = "PPI, Handbook of Polyethylene Pipe, 2nd Ed."

            ' Second PE3408 row. Its value is 500 above the previous row's, and its reference
            ' string is the same as the PE2406 row's.
            MATL = "Polyethylene (PE3408)" : MyVAL = 3500
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "Tensile @ 73F"
            .Rows(MAT_Cnt).Cells(3).Value = "Polypipe, Design and Engineering Guide For Polyethylene Piping."

            ' The API 5L group starts here and runs in ascending strength from 25000 to 80000
            ' across eleven rows. Every steel row from here on shares the same reference string.
            MATL = "API 5L (A25)" : MyVAL = 25000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "BW, ERW, S"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' Grades A and B repeat the 30000 and 35000 pattern used by several ASTM groups
            ' further down.
            MATL = "API 5L (A)" : MyVAL = 30000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "API 5L (B)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' From X42 onward, each grade label's number times 1000 equals its MyVAL. For example,
            ' X42 gives 42000 and X80 gives 80000.
            MATL = "API 5L (X42)" : MyVAL = 42000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "API 5L (X46)" : MyVAL = 46000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "API 5L (X52)" : MyVAL = 52000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "API 5L (X56)" : MyVAL = 56000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "API 5L (X60)" : MyVAL = 60000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "API 5L (X65)" : MyVAL = 65000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "API 5L (X70)" : MyVAL = 70000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "API 5L (X80)" : MyVAL = 80000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S, DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' The ASTM A53 group starts here: three rows rising from 25000 to 35000, with
            ' manufacturing notes that differ per grade.
            MATL = "ASTM A53 (Type F)" : MyVAL = 25000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "BW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A53 (A)" : MyVAL = 30000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A53 (B)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW, S"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' A106 rows carry the note "S" only. Grade C is the highest of the three, at 40000.
            MATL = "ASTM A106 (A)" : MyVAL = 30000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A106 (B)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A106 (C)" : MyVAL = 40000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' A135 adds two rows, A and B, at 30000 and 35000, both with the note "ERW".
            MATL = "ASTM A135 (A)" : MyVAL = 30000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A135 (B)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "ERW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' A139 spans grades A to E, running 30000, 35000, 42000, 46000 and 52000, all with the
            ' note "EFW".
            MATL = "ASTM A139 (A)" : MyVAL = 30000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "EFW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A139 (B)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "EFW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A139 (C)" : MyVAL = 42000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "EFW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A139 (D)" : MyVAL = 46000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "EFW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A139 (E)" : MyVAL = 52000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "EFW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' A333 rows are entered by grade number, not by value. Grade 8 at 75000 sits between
            ' two lower values, and the fixed sort mode keeps it there.
            MATL = "ASTM A333 (1)" : MyVAL = 30000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S, ERW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A333 (3)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S, ERW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' Grade 4 is the only A333 row whose note is "S" alone; the others read "S, ERW".
            MATL = "ASTM A333 (4)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A333 (6)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S, ERW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A333 (7)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S, ERW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A333 (8)" : MyVAL = 75000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S, ERW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A333 (9)" : MyVAL = 46000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "S, ERW"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' The A381 group follows the label-times-1000 rule: Y-35 gives 35000 and Y-65 gives
            ' 65000. Every row carries the note "DSA".
            MATL = "ASTM A381 (Y-35)" : MyVAL = 35000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A381 (Y-42)" : MyVAL = 42000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A381 (Y-46)" : MyVAL = 46000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A381 (Y-48)" : MyVAL = 48000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A381 (Y-50)" : MyVAL = 50000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A381 (Y-52)" : MyVAL = 52000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A381 (Y-56)" : MyVAL = 56000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            MATL = "ASTM A381 (Y-60)" : MyVAL = 60000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

            ' This is the 43rd and last row, at index 42. After it, RowCount is 43, and nothing
            ' else is appended until the next call resets the count.
            MATL = "ASTM A381 (Y-65)" : MyVAL = 65000
            MAT_Cnt = .RowCount : .RowCount += 1
            .Rows(MAT_Cnt).Cells(0).Value = MATL
            .Rows(MAT_Cnt).Cells(1).Value = Format(MyVAL, X_FRMT)
            .Rows(MAT_Cnt).Cells(2).Value = "DSA"
            .Rows(MAT_Cnt).Cells(3).Value = "ASME B31.8, Gas Transmission and Distribution Piping Systems, 2007."

        End With

    End Sub

#End Region

End Class
