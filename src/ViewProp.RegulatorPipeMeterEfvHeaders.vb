Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Class ViewProp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the regulator layout with control and failed-mode columns for equation, table, factor
    ''' and first parameter, plus pressure limits and their units. The control and failed sets are
    ''' separate columns, so a row holds both modes side by side.
    ''' </summary>
    Sub Make_Reg_Header()
        Dim COL As Short
        Dim HDR As String
        Dim I As Short
        ' COL is the index of the column being set up, and HDR is appended to every header; left
        ' empty, each header text is exactly its literal.
        COL = 0
        HDR = ""
        FRM_PROP.Text = "Regulator Data..."

        SPEC = "PDF_REGULATOR"

        With GRD_PROP
            ' Setting ColumnCount to 1 first drops every column left over from an earlier layout,
            ' while column 0 survives and is reconfigured. Each later COL + 1 step then appends
            ' exactly one new column, which the following lines name by its index.
            .ColumnCount = COL + 1
            ' Column Names are the keys that cell lookups such as Rows(I).Cells("DISPLAY") depend
            ' on, so renaming one here breaks any code that reads that column by name.
            .Columns(COL).Name = "REC"
            .Columns(COL).HeaderText = "Record No" + HDR
            .Columns(COL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' A frozen first column stays visible while the many data columns scroll horizontally,
            ' which keeps each row identifiable.
            .Columns(COL).Frozen = True
            ' The record number is not user-editable, because each row's position corresponds to
            ' its record slot in the data file.
            .Columns(COL).ReadOnly = True
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DISPLAY"
            .Columns(COL).HeaderText = "Display" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "ST_CODE"
            .Columns(COL).HeaderText = "Size/Type Code" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "MAKE"
            .Columns(COL).HeaderText = "Manufacturer" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "MODEL"
            .Columns(COL).HeaderText = "Model" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SIZE"
            .Columns(COL).HeaderText = "Body Size" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "ORF"
            .Columns(COL).HeaderText = "Orifice Size" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "D"
            .Columns(COL).HeaderText = "Outlet Diameter" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DUS"
            .Columns(COL).HeaderText = "D Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REG_EQC"
            .Columns(COL).HeaderText = "Equation (Control)" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REG_TABLEC"
            .Columns(COL).HeaderText = "Table (Control)" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "CG_C"
            .Columns(COL).HeaderText = "Valve Factor (Control)" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "P1_C"
            .Columns(COL).HeaderText = "Parameter 1 (Control)" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REG_EQF"
            .Columns(COL).HeaderText = "Equation (Failed)" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REG_TABLEF"
            .Columns(COL).HeaderText = "Table (Failed)" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "CG_F"
            .Columns(COL).HeaderText = "Wide-Open Factor (Failed)" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "P1_F"
            .Columns(COL).HeaderText = "Parameter 1 (Failed)" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DP"
            .Columns(COL).HeaderText = "Min Differential" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "PIN"
            .Columns(COL).HeaderText = "Max Inlet Pressure" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "POUT_MAX"
            .Columns(COL).HeaderText = "Max Control Pressure" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "POUT_MIN"
            .Columns(COL).HeaderText = "Min Control Pressure" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "PUS"
            .Columns(COL).HeaderText = "P Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DESC"
            .Columns(COL).HeaderText = "Description" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REF"
            .Columns(COL).HeaderText = "Reference" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SPEC"
            ' SPEC is the last column here and in every other layout, so appending a new field
            ' before it keeps Description, Reference and Specification grouped at the right.
            .Columns(COL).HeaderText = "Specification" + HDR
        End With
    End Sub
    ''' <summary>
    ''' Builds the pipe layout with material, nominal size, diameters, wall thickness, roughness,
    ''' efficiency and yield-strength columns. Inside Diameter is made read-only and shaded, so it
    ''' is shown rather than typed.
    ''' </summary>
    Sub Make_Pipe_Header()
        Dim COL As Short
        Dim HDR As String
        Dim I As Short

        COL = 0
        HDR = ""
        FRM_PROP.Text = "Pipe Data..."

        SPEC = "PDF_PIPE"

        With GRD_PROP
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REC"
            .Columns(COL).HeaderText = "Record No" + HDR
            .Columns(COL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(COL).Frozen = True
            .Columns(COL).ReadOnly = True
            ' Unlike the other layouts, the pipe record-number column also gets its back color
            ' from HEADER_CELL, so it looks like part of the header.
            .Columns(COL).DefaultCellStyle.BackColor = HEADER_CELL
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DISPLAY"
            .Columns(COL).HeaderText = "Display" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "ST_CODE"
            .Columns(COL).HeaderText = "Size/Type Code" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "MATERIAL"
            .Columns(COL).HeaderText = "Material           " + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' NOM_SIZE is the column Write_Fitting reads into the SIZE field of each saved record.
            .Columns(COL).Name = "NOM_SIZE"
            .Columns(COL).HeaderText = "Nominal Size" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SIZE_OK"
            .Columns(COL).HeaderText = "Use When Sizing" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "OD"
            .Columns(COL).HeaderText = "Outside Diameter" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "WALL_T"
            .Columns(COL).HeaderText = "Wall Thickness" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "ID"
            .Columns(COL).HeaderText = "Inside Diameter" + HDR
            ' Inside Diameter cannot be edited here, so any value in it must be filled in by code
            ' rather than by the user.
            .Columns(COL).ReadOnly = True
            ' The shading color comes from Set_VB_Color, which converts the numeric color value
            ' into the cell style's back color.
            .Columns(COL).DefaultCellStyle.BackColor = Set_VB_Color(8454143)
            ' The display format comes from the first entry of DEC, so precision for this column
            ' is controlled there and not in this method.
            .Columns(COL).DefaultCellStyle.Format = DEC(1).FORMAT_STR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "WALL_R"
            .Columns(COL).HeaderText = "Roughness" + HDR
            ' Shows up to ten decimals and drops trailing zeros, so 0.00015 displays as "0.00015"
            ' and 1 displays as "1"; the stored cell value is unchanged.
            .Columns(COL).DefaultCellStyle.Format = "0.##########"
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DUS"
            ' A single unit column covers diameter, roughness and thickness together, so those
            ' three values share one unit per row.
            .Columns(COL).HeaderText = "D, R, T Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "EFF"
            .Columns(COL).HeaderText = "Efficiency, %" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SMYS"
            .Columns(COL).HeaderText = "SMYS       " + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SUS"
            .Columns(COL).HeaderText = "S Units      " + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DESC"
            .Columns(COL).HeaderText = "Description" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REF"
            .Columns(COL).HeaderText = "Reference" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SPEC"
            .Columns(COL).HeaderText = "Specification" + HDR
        End With
    End Sub
    ''' <summary>
    ''' Saves the grid as fixed-length records: one tagged record first, then one record per grid
    ''' row in row order. Every FilePut omits a record number, so each write goes to the next slot,
    ''' and row k lands in record k + 2.
    ''' </summary>
    Sub Write_Fitting(ByRef FILENAME As String)
        Dim I As Short
        ' One structure is reused for the header record and every row; each field assigned in the
        ' loop is overwritten per row, so TYPE from the header record is replaced at the first
        ' row.
        Dim SAVEDATA As FLUT_DATA
        Dim RET As Short
        Dim FIT_SIZE As String
        Dim SG As Short
        Dim SL As Short

        Dim STR1 As String
        Dim STR2 As String
        Dim TAG As String

        Dim TOTAL As Short

        With GRD_PROP
            ' STR1 is placed between the fixed tag text and the LOCKED value in the first record's
            ' TYPE field.
            STR1 = Init_Str(4)

            ' From here on, any statement that raises an error jumps to WRITE_ERR, which closes the
            ' file and reports that the table was not saved.
            On Error GoTo WRITE_ERR

            ' FreeFile returns an unused file number, so this open does not clash with files
            ' already open elsewhere.
            RET = FreeFile()

            ' Random mode with a record length of Len(SAVEDATA) makes every slot the size of the
            ' structure, which is what allows one structure type to serve for both the header and
            ' the rows.
            FileOpen(RET, FILENAME, OpenMode.Random, , , Len(SAVEDATA))

            STR2 = Format(LOCKED)
            TAG = "GC.6.0" & STR1
            ' The first record's TYPE is "GC.6.0", then STR1, then the formatted LOCKED value, all
            ' in one string.
            SAVEDATA.TYPE = TAG & STR2

            FilePut(RET, SAVEDATA)

            ' TOTAL is set to zero before the row loop starts.
            TOTAL = 0

            ' Rows are written in grid order, so reordering rows in the grid reorders the records
            ' in the file.
            For I = 0 To .RowCount - 1

                ' The comparison is case-insensitive because of UCase: "Yes", "YES" and "yes" all
                ' store 1, and any other text, including blank, stores 0.
                Select Case UCase(MakeStr(.Rows(I).Cells("DISPLAY").Value))
                    Case "YES"
                        SAVEDATA.DISPLAY = 1
                    Case Else
                        SAVEDATA.DISPLAY = 0
                End Select

                ' The Size/Type code goes into TYPE, the same field the first record uses for its
                ' tag, so that field means different things in the first record and in the row
                ' records.
                SAVEDATA.TYPE = MakeCStr(.Rows(I).Cells("ST_CODE").Value)
                SAVEDATA.FTG_TYPE = MakeCStr(.Rows(I).Cells("FIT_TYPE").Value)
                SAVEDATA.SIZE = MakeCStr(.Rows(I).Cells("NOM_SIZE").Value)
                ' Numeric cells pass through CVal and text cells through MakeCStr before being
                ' stored in the matching structure field.
                SAVEDATA.EQ_L = CVal(.Rows(I).Cells("EQ_L").Value)
                SAVEDATA.EQ_D = CVal(.Rows(I).Cells("EQ_D").Value)
                SAVEDATA.EQ_R = CVal(.Rows(I).Cells("EQ_R").Value)
                SAVEDATA.EQ_E = CVal(.Rows(I).Cells("EQ_E").Value)
                ' DUS and LUS hold the unit strings for diameter and length, stored alongside EQ_D
                ' and EQ_L.
                SAVEDATA.DUS = MakeCStr(.Rows(I).Cells("DUS").Value)
                SAVEDATA.LUS = MakeCStr(.Rows(I).Cells("LUS").Value)
                SAVEDATA.SIZE_TYPE = MakeCStr(.Rows(I).Cells("SIZE_TYPE").Value)

                ' The size-group text is read raw here; the Select below turns it into the numeric
                ' SIZE_GROUP.
                FIT_SIZE = .Rows(I).Cells("SIZE_GRP").Value

                ' The four keywords map to fixed codes 99 down to 96 and are matched
                ' case-insensitively. Any other text is treated as a numbered group, as worked
                ' through below.
                Select Case UCase(FIT_SIZE)
                    Case "ANY"
                        SAVEDATA.SIZE_GROUP = 99
                    Case "CONNECTION"
                        SAVEDATA.SIZE_GROUP = 98
                    Case "TERMINATION"
                        SAVEDATA.SIZE_GROUP = 97
                    Case "NONE"
                        SAVEDATA.SIZE_GROUP = 96
                    Case Else
                        FIT_SIZE = .Rows(I).Cells("SIZE_GRP").Value
                        ' InStr gives the 1-based position of the first dash, or 0 if there is
                        ' none. For "Group-3", SL = 7 and SG = 6, so Right takes 7 - 6 = 1
                        ' character, which is "3".
                        SL = Len(FIT_SIZE)
                        SG = InStr(1, FIT_SIZE, "-")
                        ' A nonzero position counts as True, so the branch runs whenever a dash is
                        ' present. Text with no dash falls back to "1", which stores group 0.
                        If SG Then
                            FIT_SIZE = Strings.Right(FIT_SIZE, SL - SG)
                        Else
                            FIT_SIZE = "1"
                        End If
                        ' Stored groups are one less than the written number: "Group-3" becomes 2,
                        ' and "Group-1" becomes 0. A value of 96 or more can also come from a high
                        ' number rather than a keyword, since "Group-97" stores 96, the same as
                        ' "NONE".
                        SAVEDATA.SIZE_GROUP = CVal(FIT_SIZE) - 1
                End Select

                ' PIPE_MIN and PIPE_MAX are read from the MIN_ID and MAX_ID cells through CVal,
                ' like the other numeric fields.
                SAVEDATA.PIPE_MIN = CVal(.Rows(I).Cells("MIN_ID").Value)
                SAVEDATA.PIPE_MAX = CVal(.Rows(I).Cells("MAX_ID").Value)
                SAVEDATA.DESC = MakeCStr(.Rows(I).Cells("DESC").Value)
                SAVEDATA.REF = MakeCStr(.Rows(I).Cells("REF").Value)
                SAVEDATA.SPEC = MakeCStr(.Rows(I).Cells("SPEC").Value)

                ' Writes this row to the next slot, right after the previous row's record, or
                ' after the header record for the first row.
                FilePut(RET, SAVEDATA)
            Next
            ' Closing here flushes the records to disk; when an earlier statement fails, WRITE_ERR
            ' closes the file instead.
            FileClose(RET)
            ' Restores normal error raising once the save is complete.
            On Error GoTo 0
        End With
        Exit Sub
WRITE_ERR:
        FileClose(RET)
        MsgBox("Fitting Property Table Could Not Be Saved.", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub
    ''' <summary>
    ''' Builds the meter layout with rated capacity, velocity, meter factor, differential and
    ''' pressure limits, and the base conditions behind the ratings. Each quantity column is
    ''' followed by its own units column.
    ''' </summary>
    Sub Make_Meter_Header()
        Dim COL As Short
        Dim HDR As String
        Dim I As Short

        COL = 0
        HDR = ""
        FRM_PROP.Text = "Meter Data..."

        SPEC = "PDF_METER"

        With GRD_PROP
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REC"
            .Columns(COL).HeaderText = "Record No" + HDR
            .Columns(COL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(COL).Frozen = True
            .Columns(COL).ReadOnly = True
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DISPLAY"
            .Columns(COL).HeaderText = "Display" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "ST_CODE"
            .Columns(COL).HeaderText = "Size/Type Code" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "MAKE"
            .Columns(COL).HeaderText = "Manufacturer" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "MODEL"
            .Columns(COL).HeaderText = "Model" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' MTR_TYPE holds the meter's type or style as a separate column from its size.
            .Columns(COL).Name = "MTR_TYPE"
            .Columns(COL).HeaderText = "Type/Style" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SIZE"
            .Columns(COL).HeaderText = "Size" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "D"
            .Columns(COL).HeaderText = "Inside Diameter" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DUS"
            .Columns(COL).HeaderText = "D Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "Q_MIN"
            .Columns(COL).HeaderText = "Min Rated Capacity" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "Q_MAX"
            .Columns(COL).HeaderText = "Max Rated Capacity" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "QUS"
            .Columns(COL).HeaderText = "Q Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "VEL"
            .Columns(COL).HeaderText = "Max Rated Velocity" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "VELUS"
            .Columns(COL).HeaderText = "V Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' MTR_FACT has its own units column, FACTUS, so the factor is stored together with its
            ' units.
            .Columns(COL).Name = "MTR_FACT"
            .Columns(COL).HeaderText = "Meter Factor" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "FACTUS"
            .Columns(COL).HeaderText = "F Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' Three differential columns, for rated, frictional loss and maximum, share the single
            ' DPUS units column that follows them.
            .Columns(COL).Name = "DP_RATE"
            .Columns(COL).HeaderText = "Rated Differential" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DP_LOSS"
            .Columns(COL).HeaderText = "Frictional Loss" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DP_MAX"
            .Columns(COL).HeaderText = "Max Differential" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DPUS"
            .Columns(COL).HeaderText = "Dp Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "P_RATE"
            .Columns(COL).HeaderText = "Rated Pressure" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "P_MAX"
            .Columns(COL).HeaderText = "Max Pressure" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "PUS"
            .Columns(COL).HeaderText = "P Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "T"
            .Columns(COL).HeaderText = "Rated Temperature" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "TUS"
            .Columns(COL).HeaderText = "T Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' Rated gas properties and base conditions are stored per meter, so each meter's
            ' capacity figures are tied to the conditions they were rated at.
            .Columns(COL).Name = "SG"
            .Columns(COL).HeaderText = "Rated Specific Gravity" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "ZF"
            .Columns(COL).HeaderText = "Rated Compressibility" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "P_ATM"
            .Columns(COL).HeaderText = "Rated Atm Pressure" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "P_BASE"
            .Columns(COL).HeaderText = "Rated Base Pressure" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' Atmospheric and base pressure share the single PBUS units column.
            .Columns(COL).Name = "PBUS"
            .Columns(COL).HeaderText = "PAtm, Pb Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "T_BASE"
            .Columns(COL).HeaderText = "Rated Base Temperature" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "TBUS"
            .Columns(COL).HeaderText = "Tb Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DESC"
            .Columns(COL).HeaderText = "Description" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REF"
            .Columns(COL).HeaderText = "Reference" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SPEC"
            .Columns(COL).HeaderText = "Specification" + HDR
        End With
    End Sub
    ''' <summary>
    ''' Builds the excess-flow-valve layout with equivalent diameter and length, rated capacity,
    ''' pressure rating and a data-table reference, each followed by its units. Its EQ_D, EQ_L, DUS,
    ''' LUS, DISPLAY and ST_CODE names match columns that Write_Fitting reads by name.
    ''' </summary>
    Sub Make_EFV_Header()
        Dim COL As Short
        Dim HDR As String
        Dim I As Short

        COL = 0
        HDR = ""
        FRM_PROP.Text = "EFV Data..."

        SPEC = "PDF_EFV"

        With GRD_PROP
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REC"
            .Columns(COL).HeaderText = "Record No" + HDR
            .Columns(COL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(COL).Frozen = True
            .Columns(COL).ReadOnly = True
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DISPLAY"
            .Columns(COL).HeaderText = "Display" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "ST_CODE"
            .Columns(COL).HeaderText = "Size/Type Code" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "MAKE"
            .Columns(COL).HeaderText = "Manufacturer" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "MODEL"
            .Columns(COL).HeaderText = "Model" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SIZE"
            .Columns(COL).HeaderText = "Body Size" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' EQ_D is the same name Write_Fitting reads into the EQ_D field, so it must not be
            ' renamed.
            .Columns(COL).Name = "EQ_D"
            .Columns(COL).HeaderText = "Equivalent Diameter" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DUS"
            .Columns(COL).HeaderText = "D Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' EQ_L together with LUS supplies the equivalent length and its unit string when rows
            ' are written by Write_Fitting.
            .Columns(COL).Name = "EQ_L"
            .Columns(COL).HeaderText = "Equivalent Length" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "LUS"
            .Columns(COL).HeaderText = "L Units    " + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "Q"
            .Columns(COL).HeaderText = "Rated Capacity" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "QUS"
            .Columns(COL).HeaderText = "Q Units" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "P"
            .Columns(COL).HeaderText = "Pressure Rating" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "PUS"
            .Columns(COL).HeaderText = "P Units    " + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            ' EFV_TABLE holds the name of a data table as text per row, alongside the row's other
            ' values.
            .Columns(COL).Name = "EFV_TABLE"
            .Columns(COL).HeaderText = "Data Table" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "DESC"
            .Columns(COL).HeaderText = "Description" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "REF"
            .Columns(COL).HeaderText = "Reference" + HDR
            COL = COL + 1
            .ColumnCount = COL + 1
            .Columns(COL).Name = "SPEC"
            .Columns(COL).HeaderText = "Specification" + HDR
        End With
    End Sub


End Class
