Imports LantaNia.FNCT_APP
Imports LantaNia.FNCT_PROP
Imports LantaNia.FNCT_UNITS
Imports LantaNia.DATA_PROP_GC60


Partial Friend Class ViewProp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads meter records from a Random-access file into the grid. Record 1 is a header that is
    ''' read and discarded, and records 2 to NRECS each become one grid row. START_ROW = -1 clears
    ''' the grid and fills from row 0. Any other value starts at that row index, and records are
    ''' inserted ahead of the existing rows unless START_ROW is the last row index. US customary
    ''' unit strings are copied exactly as stored.
    ''' </summary>
    Public Sub Read_Mtr_GC60(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
        Dim i As Short
        Dim DISPSTR As String
        Dim NEWFILE As Short
        Dim INSERT As Short
        Dim NRECS As Short
        Dim j As Short
        Dim MTR_DATA As DATA_PROP_GC60.MLUT_DATA
        
        
        '-------------------------------------------
        'SET INITIAL VALUES
        '-------------------------------------------
        MTR_DATA = New DATA_PROP_GC60.MLUT_DATA()
        ' Decided once, before the loop, from START_ROW: 0 fills rows by setting RowCount from j
        ' onward, 1 inserts each record at j and pushes existing rows down.
        INSERT = 0
        DISPSTR = ""
        ' Len of this value sets the record length for the Random-mode open below. The file must
        ' therefore hold records of the same MLUT_DATA length that Write_Meter and both readers
        ' use.
        MTR_DATA = METER(0)
        
        '-------------------------------------------
        'OPEN THE FILE
        '-------------------------------------------
        On Error Resume Next
        ' Under Resume Next a failed open is not raised. LOF then fails too, NRECS keeps its
        ' default of 0 and the read loop never runs, but the grid is still cleared when START_ROW
        ' is -1.
        NEWFILE = FreeFile()
        FileOpen(NEWFILE, FILE_NAME, OpenMode.Random, , , Len(MTR_DATA))
        ' Record count comes from dividing file length by record length, and the Double quotient
        ' is rounded into the Short. For example, 5000 bytes with 500-byte records gives 10
        ' records (1 header plus 9 grid rows), and 1050 bytes gives 2.1, rounded to 2.
        NRECS = LOF(NEWFILE) / Len(MTR_DATA)
        
        '-------------------------------------------
        'PRE-PROCESS
        '-------------------------------------------
        If (START_ROW = -1) Then
            'COMPLETE REFRESH OF DATAVIEW
            GRD_PROP.Rows.Clear()
            j = 0
        Else
            'REFRESH DATAVIEW AFTER 'START_ROW'
            j = START_ROW
            ' Fill without inserting only when START_ROW is the last row index. With 5 rows and
            ' START_ROW 4, RowCount = j + 1 keeps 5 rows, so the first record overwrites row 4 and
            ' later ones extend the grid. With START_ROW 2, records go in at 2, 3, 4 and so on,
            ' pushing the old rows 2 to 4 down.
            If j <> (GRD_PROP.RowCount - 1) Then
                'INSERT MODE
                INSERT = 1
            End If
        End If
        
        'READ THE DATA HEADER
        FileGet(NEWFILE, MTR_DATA, 1)
        
        '-------------------------------------------
        'READ THE SPECIFIC LOAD DATA
        '-------------------------------------------
        For i = 2 To NRECS
            'READ A DATA RECORD FROM THE FILE
            FileGet(NEWFILE, MTR_DATA, i)
            
            '-------------------------------------------
            'PERFORM PROCESSING
            '-------------------------------------------
            If INSERT <> 0 Then
                'INSERT NEW ROW
                GRD_PROP.Rows.Insert(j)
            Else
                'APPEND NEW ROW
                GRD_PROP.RowCount = j + 1
            End If
    
            '-------------------------------------------
            'POPULATE DATA VIEW
            '-------------------------------------------
            GRD_PROP.Rows(j).Cells("REC").Value = j + 1
            'DISPLAY
            Select Case MTR_DATA.DISPLAY
            ' A DISPLAY value other than 0 or 1 matches no case, so DISPSTR keeps the text from
            ' the previous record, or "" for the first record.
            Case 0
                DISPSTR = "No"
            Case 1
                DISPSTR = "Yes"
            End Select
            GRD_PROP.Rows(j).Cells("DISPLAY").Value = DISPSTR
            GRD_PROP.Rows(j).Cells("ST_CODE").Value = MakeStr(MTR_DATA.TYPE)
            GRD_PROP.Rows(j).Cells("MAKE").Value = MakeStr(MTR_DATA.MAKE)
            GRD_PROP.Rows(j).Cells("MODEL").Value = MakeStr(MTR_DATA.MODEL)
            GRD_PROP.Rows(j).Cells("SIZE").Value = MakeStr(MTR_DATA.SIZE)
            ' The style code becomes grid text through Get_Meter_Str. A load then save keeps the
            ' same code only when Get_Meter_Code in Write_Meter maps that text back to it.
            GRD_PROP.Rows(j).Cells("MTR_TYPE").Value = Get_Meter_Str(MTR_DATA.STYLE)
            GRD_PROP.Rows(j).Cells("D").Value = MTR_DATA.ID
            GRD_PROP.Rows(j).Cells("Q_MIN").Value = MTR_DATA.Q_MIN
            GRD_PROP.Rows(j).Cells("Q_MAX").Value = MTR_DATA.Q_MAX
            GRD_PROP.Rows(j).Cells("VEL").Value = MTR_DATA.VEL_MAX
            GRD_PROP.Rows(j).Cells("MTR_FACT").Value = MTR_DATA.METER_FACTOR
            GRD_PROP.Rows(j).Cells("DP_RATE").Value = MTR_DATA.H
            GRD_PROP.Rows(j).Cells("DP_LOSS").Value = MTR_DATA.HF
            GRD_PROP.Rows(j).Cells("DP_MAX").Value = MTR_DATA.HMAX
            GRD_PROP.Rows(j).Cells("P_RATE").Value = MTR_DATA.PF
            GRD_PROP.Rows(j).Cells("P_MAX").Value = MTR_DATA.PMAX
            GRD_PROP.Rows(j).Cells("T").Value = MTR_DATA.TF
            GRD_PROP.Rows(j).Cells("SG").Value = MTR_DATA.SG
            GRD_PROP.Rows(j).Cells("ZF").Value = MTR_DATA.ZF
            GRD_PROP.Rows(j).Cells("P_ATM").Value = MTR_DATA.PATM
            GRD_PROP.Rows(j).Cells("P_BASE").Value = MTR_DATA.PB
            GRD_PROP.Rows(j).Cells("T_BASE").Value = MTR_DATA.TB
            '-----------------------------
            'US CUSTOMARY UNITS PROPERTIES
            GRD_PROP.Rows(j).Cells("DUS").Value = MakeStr(MTR_DATA.SIZEUS)
            GRD_PROP.Rows(j).Cells("QUS").Value = MakeStr(MTR_DATA.QUS)
            GRD_PROP.Rows(j).Cells("VELUS").Value = MakeStr(MTR_DATA.VEL_US)
            GRD_PROP.Rows(j).Cells("FACTUS").Value = MakeStr(MTR_DATA.METER_FACTOR_US)
            GRD_PROP.Rows(j).Cells("DPUS").Value = MakeStr(MTR_DATA.HUS)
            GRD_PROP.Rows(j).Cells("PUS").Value = MakeStr(MTR_DATA.PUS)
            GRD_PROP.Rows(j).Cells("TUS").Value = MakeStr(MTR_DATA.TUS)
            GRD_PROP.Rows(j).Cells("PBUS").Value = MakeStr(MTR_DATA.PBUS)
            GRD_PROP.Rows(j).Cells("TBUS").Value = MakeStr(MTR_DATA.TBUS)
            '-----------------------------
            GRD_PROP.Rows(j).Cells("DESC").Value = MakeStr(MTR_DATA.DESC)
            GRD_PROP.Rows(j).Cells("REF").Value = MakeStr(MTR_DATA.REF)
            GRD_PROP.Rows(j).Cells("SPEC").Value = MakeStr(MTR_DATA.SPEC)
            
            '-------------------------------------------
            'LOCK RECORD HEADER
            '-------------------------------------------
            GRD_PROP.Rows(j).Cells("REC").Style.BackColor = HEADER_CELL
            ' REC holds the 1-based row position and is made read-only. Rows pushed down by
            ' Rows.Insert keep their old REC numbers until the renumbering pass after the loop.
            GRD_PROP.Rows(j).Cells("REC").ReadOnly = True
            
            '-------------------------------------------
            'INCREMENT POINTER FOR USK TYPE
            '-------------------------------------------
            j = j + 1
        Next
        
        '-------------------------------------------
        'CLOSE FILE
        '-------------------------------------------
        FileClose(NEWFILE)
        On Error GoTo 0
        
        '-------------------------------------------
        'INSERT RECORD POINTERS
        '-------------------------------------------
        If INSERT <> 0 Then
            'UPDATE THE RECORD POINTER
            For i = 0 To (GRD_PROP.RowCount - 1)
                ' Every row gets its position again, as 1 to RowCount. Example: 3 records inserted
                ' at row 2 of a 5-row grid push the old rows 2 to 4 to indexes 5 to 7, and their
                ' REC values become 6 to 8.
                GRD_PROP.Rows(i).Cells(0).Value = (i + 1)
            Next
        End If
        
    End Sub
        
    ''' <summary>
    ''' Follows the same load path as Read_Mtr_GC60: the same record layout, the discarded header
    ''' record, the rounded record count and the same insert or fill rules. The only difference is
    ''' that each US customary unit string passes through Convert_Legacy_Units before it reaches the
    ''' grid.
    ''' </summary>
    Public Sub Read_Mtr_GC54(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
        Dim i As Short
        Dim DISPSTR As String
        Dim NEWFILE As Short
        Dim INSERT As Short
        Dim NRECS As Short
        Dim j As Short
        Dim MTR_DATA As DATA_PROP_GC60.MLUT_DATA
        
        
        '-------------------------------------------
        'SET INITIAL VALUES
        '-------------------------------------------
        MTR_DATA = New DATA_PROP_GC60.MLUT_DATA()
        INSERT = 0
        DISPSTR = ""
        MTR_DATA = METER(0)
        
        '-------------------------------------------
        'OPEN THE FILE
        '-------------------------------------------
        On Error Resume Next
        NEWFILE = FreeFile()
        FileOpen(NEWFILE, FILE_NAME, OpenMode.Random, , , Len(MTR_DATA))
        NRECS = LOF(NEWFILE) / Len(MTR_DATA)
        
        '-------------------------------------------
        'PRE-PROCESS
        '-------------------------------------------
        If (START_ROW = -1) Then
            'COMPLETE REFRESH OF DATAVIEW
            GRD_PROP.Rows.Clear()
            j = 0
        Else
            'REFRESH DATAVIEW AFTER 'START_ROW'
            j = START_ROW
            If j <> (GRD_PROP.RowCount - 1) Then
                'INSERT MODE
                INSERT = 1
            End If
        End If
        
        'READ THE DATA HEADER
        FileGet(NEWFILE, MTR_DATA, 1)
        
        '-------------------------------------------
        'READ THE SPECIFIC LOAD DATA
        '-------------------------------------------
        For i = 2 To NRECS
            'READ A DATA RECORD FROM THE FILE
            FileGet(NEWFILE, MTR_DATA, i)
            
            '-------------------------------------------
            'PERFORM PROCESSING
            '-------------------------------------------
            If INSERT <> 0 Then
                'INSERT NEW ROW
                GRD_PROP.Rows.Insert(j)
            Else
                'APPEND NEW ROW
                GRD_PROP.RowCount = j + 1
            End If
    
            '-------------------------------------------
            'POPULATE DATA VIEW
            '-------------------------------------------
            GRD_PROP.Rows(j).Cells("REC").Value = j + 1
            'DISPLAY
            Select Case MTR_DATA.DISPLAY
            Case 0
                DISPSTR = "No"
            Case 1
                DISPSTR = "Yes"
            End Select
            GRD_PROP.Rows(j).Cells("DISPLAY").Value = DISPSTR
            GRD_PROP.Rows(j).Cells("ST_CODE").Value = MakeStr(MTR_DATA.TYPE)
            GRD_PROP.Rows(j).Cells("MAKE").Value = MakeStr(MTR_DATA.MAKE)
            GRD_PROP.Rows(j).Cells("MODEL").Value = MakeStr(MTR_DATA.MODEL)
            GRD_PROP.Rows(j).Cells("SIZE").Value = MakeStr(MTR_DATA.SIZE)
            GRD_PROP.Rows(j).Cells("MTR_TYPE").Value = Get_Meter_Str(MTR_DATA.STYLE)
            GRD_PROP.Rows(j).Cells("D").Value = MTR_DATA.ID
            GRD_PROP.Rows(j).Cells("Q_MIN").Value = MTR_DATA.Q_MIN
            GRD_PROP.Rows(j).Cells("Q_MAX").Value = MTR_DATA.Q_MAX
            GRD_PROP.Rows(j).Cells("VEL").Value = MTR_DATA.VEL_MAX
            GRD_PROP.Rows(j).Cells("MTR_FACT").Value = MTR_DATA.METER_FACTOR
            GRD_PROP.Rows(j).Cells("DP_RATE").Value = MTR_DATA.H
            GRD_PROP.Rows(j).Cells("DP_LOSS").Value = MTR_DATA.HF
            GRD_PROP.Rows(j).Cells("DP_MAX").Value = MTR_DATA.HMAX
            GRD_PROP.Rows(j).Cells("P_RATE").Value = MTR_DATA.PF
            GRD_PROP.Rows(j).Cells("P_MAX").Value = MTR_DATA.PMAX
            GRD_PROP.Rows(j).Cells("T").Value = MTR_DATA.TF
            GRD_PROP.Rows(j).Cells("SG").Value = MTR_DATA.SG
            GRD_PROP.Rows(j).Cells("ZF").Value = MTR_DATA.ZF
            GRD_PROP.Rows(j).Cells("P_ATM").Value = MTR_DATA.PATM
            GRD_PROP.Rows(j).Cells("P_BASE").Value = MTR_DATA.PB
            GRD_PROP.Rows(j).Cells("T_BASE").Value = MTR_DATA.TB
            '-----------------------------
            'US CUSTOMARY UNITS PROPERTIES
            GRD_PROP.Rows(j).Cells("DUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.SIZEUS))
            ' Like DUS on the line above, each US unit string here goes through
            ' Convert_Legacy_Units. Write_Meter stores grid text exactly as it is, so a table
            ' loaded here and saved again keeps the converted strings.
            GRD_PROP.Rows(j).Cells("QUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.QUS))
            GRD_PROP.Rows(j).Cells("VELUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.VEL_US))
            GRD_PROP.Rows(j).Cells("FACTUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.METER_FACTOR_US))
            GRD_PROP.Rows(j).Cells("DPUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.HUS))
            GRD_PROP.Rows(j).Cells("PUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.PUS))
            GRD_PROP.Rows(j).Cells("TUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.TUS))
            GRD_PROP.Rows(j).Cells("PBUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.PBUS))
            GRD_PROP.Rows(j).Cells("TBUS").Value = Convert_Legacy_Units(MakeStr(MTR_DATA.TBUS))
            '-----------------------------
            GRD_PROP.Rows(j).Cells("DESC").Value = MakeStr(MTR_DATA.DESC)
            GRD_PROP.Rows(j).Cells("REF").Value = MakeStr(MTR_DATA.REF)
            GRD_PROP.Rows(j).Cells("SPEC").Value = MakeStr(MTR_DATA.SPEC)
            
            '-------------------------------------------
            'LOCK RECORD HEADER
            '-------------------------------------------
            GRD_PROP.Rows(j).Cells("REC").Style.BackColor = HEADER_CELL
            GRD_PROP.Rows(j).Cells("REC").ReadOnly = True
            
            '-------------------------------------------
            'INCREMENT POINTER FOR USK TYPE
            '-------------------------------------------
            j = j + 1
        Next
        
        '-------------------------------------------
        'CLOSE FILE
        '-------------------------------------------
        FileClose(NEWFILE)
        On Error GoTo 0
        
        '-------------------------------------------
        'INSERT RECORD POINTERS
        '-------------------------------------------
        If INSERT <> 0 Then
            'UPDATE THE RECORD POINTER
            For i = 0 To (GRD_PROP.RowCount - 1)
                GRD_PROP.Rows(i).Cells(0).Value = (i + 1)
            Next
        End If
    End Sub
       
    ''' <summary>
    ''' Saves the whole grid to a Random-access file in the layout both readers expect: a header
    ''' record, then one MLUT_DATA record per grid row in row order. A single MTR_DATA instance is
    ''' reused, and every field is reassigned for each row, so no value from the header or an
    ''' earlier row carries into a later record. An empty grid still writes the header, which
    ''' reloads as an empty table.
    ''' </summary>
    Public Sub Write_Meter(ByRef FILENAME As String)
        Dim j As Short
        Dim NEWFILE As Short
        Dim HEADER_KEY As String
        Dim VER As String
        Dim HEADER As String
        Dim k As Short
        Dim GRIDPROP As DataGridView
        Dim MTR_DATA As DATA_PROP_GC60.MLUT_DATA
        
        '-------------------------------------------
        'SET INITIAL VALUES
        '-------------------------------------------
        MTR_DATA = New DATA_PROP_GC60.MLUT_DATA()
        
        GRIDPROP = GRD_PROP
        HEADER = Init_Str(4)
        '----------------------------------------------------------
        'OPEN THE FILE
        '----------------------------------------------------------
        On Error GoTo Write_Meter_Error
        NEWFILE = FreeFile()
        FileOpen(NEWFILE, FILENAME, OpenMode.Random, , , Len(MTR_DATA))
        ' Format with an empty pattern gives the plain text of LOCKED; for example, 1 gives "1".
        VER = Format(LOCKED, "")
        HEADER_KEY = "GC.6.0" & HEADER
        ' The key is stored in the TYPE field of an otherwise default record. FilePut without a
        ' record number writes at the next position, so the header lands in record 1 and grid row
        ' j in record j + 2, matching the readers' loop from record 2. The shown readers fetch
        ' record 1 and then overwrite it without checking this key.
        MTR_DATA.TYPE = HEADER_KEY & VER
        'WRITE THE DATA HEADER
        FilePut(NEWFILE, MTR_DATA)
        
        '=========================================================================
        'SET THE INITIAL VALUES FOR THE SPECIFIC LOAD DATA
        '=========================================================================
        k = 0
        '-------------------------------------------------------------------------
        'READ THE SPECIFIC LOAD DATA
        '-------------------------------------------------------------------------
        For j = 0 To GRIDPROP.RowCount - 1
            'DISPLAY
            Select Case UCase(MakeStr(GRIDPROP.Rows(j).Cells("DISPLAY").Value))
            ' Matching is case-insensitive through UCase. "yes", "Yes" and "YES" store 1, while
            ' anything else, blank included, stores 0, which the readers show as "No".
            Case "YES"
                MTR_DATA.DISPLAY = 1
            Case Else
                MTR_DATA.DISPLAY = 0
            End Select
            'LOADTYPE
            MTR_DATA.TYPE = MakeCStr(GRIDPROP.Rows(j).Cells("ST_CODE").Value)
            'MAKE
            MTR_DATA.MAKE = MakeCStr(GRIDPROP.Rows(j).Cells("MAKE").Value)
            'MODEL
            MTR_DATA.MODEL = MakeCStr(GRIDPROP.Rows(j).Cells("MODEL").Value)
            'SIZE
            MTR_DATA.SIZE = MakeCStr(GRIDPROP.Rows(j).Cells("SIZE").Value)
            'METER TYPE
            MTR_DATA.STYLE = Get_Meter_Code(GRIDPROP.Rows(j).Cells("MTR_TYPE").Value)
            'DIAMETER
            MTR_DATA.ID = CVal(GRIDPROP.Rows(j).Cells("D").Value)
            'MAXIMUM FLOWRATE
            MTR_DATA.Q_MAX = CVal(GRIDPROP.Rows(j).Cells("Q_MAX").Value)
            'MINIMUM FLOWRATE
            MTR_DATA.Q_MIN = CVal(GRIDPROP.Rows(j).Cells("Q_MIN").Value)
            'ORIFICE MAXIMUM VELOCITY
            MTR_DATA.VEL_MAX = CVal(GRIDPROP.Rows(j).Cells("VEL").Value)
            'METER FACTOR
            MTR_DATA.METER_FACTOR = CVal(GRIDPROP.Rows(j).Cells("MTR_FACT").Value)
            'RATED DIFFERENTIAL PRESSURE
            MTR_DATA.H = CVal(GRIDPROP.Rows(j).Cells("DP_RATE").Value)
            'HEAD LOSS SHARE METER
            MTR_DATA.HF = CVal(GRIDPROP.Rows(j).Cells("DP_LOSS").Value)
            'MAXIMUM ALLOWABLE DIFFERENTIAL PRESSURE
            MTR_DATA.HMAX = CVal(GRIDPROP.Rows(j).Cells("DP_MAX").Value)
            'RATED PRESSURE
            MTR_DATA.PF = CVal(GRIDPROP.Rows(j).Cells("P_RATE").Value)
            'MAXIMUM ALLOWABLE PRESSURE
            MTR_DATA.PMAX = CVal(GRIDPROP.Rows(j).Cells("P_MAX").Value)
            'RATED TEMPERATURE
            MTR_DATA.TF = CVal(GRIDPROP.Rows(j).Cells("T").Value)
            'SPECIFIC GRAVITY
            MTR_DATA.SG = CVal(GRIDPROP.Rows(j).Cells("SG").Value)
            'EXPANSION FACTOR OF METER (ORIFICE)
            MTR_DATA.ZF = CVal(GRIDPROP.Rows(j).Cells("ZF").Value)
            'ATMOSPEHRIC PRESSURE
            MTR_DATA.PATM = CVal(GRIDPROP.Rows(j).Cells("P_ATM").Value)
            'BASE PRESSURE
            MTR_DATA.PB = CVal(GRIDPROP.Rows(j).Cells("P_BASE").Value)
            'BASE TEMPERATURE
            MTR_DATA.TB = CVal(GRIDPROP.Rows(j).Cells("T_BASE").Value)
            '-------------------------------------------------
            'WORKING WITH US CUSTOMARY UNITS
            '-------------------------------------------------
            'DIAMETER
            MTR_DATA.SIZEUS = MakeCStr(GRIDPROP.Rows(j).Cells("DUS").Value)
            'VELOCITY
            MTR_DATA.VEL_US = MakeCStr(GRIDPROP.Rows(j).Cells("VELUS").Value)
            'METER FACTOR
            MTR_DATA.METER_FACTOR_US = MakeCStr(GRIDPROP.Rows(j).Cells("FACTUS").Value)
            'HEAD (P1-P2)
            MTR_DATA.HUS = MakeCStr(GRIDPROP.Rows(j).Cells("DPUS").Value)
            'PRESSURE
            MTR_DATA.PUS = MakeCStr(GRIDPROP.Rows(j).Cells("PUS").Value)
            'FLOWRATE
            MTR_DATA.QUS = MakeCStr(GRIDPROP.Rows(j).Cells("QUS").Value)
            'TEMPERATURE
            MTR_DATA.TUS = MakeCStr(GRIDPROP.Rows(j).Cells("TUS").Value)
            'BASE PRESSURE
            MTR_DATA.PBUS = MakeCStr(GRIDPROP.Rows(j).Cells("PBUS").Value)
            'BASE TEMPERATURE
            MTR_DATA.TBUS = MakeCStr(GRIDPROP.Rows(j).Cells("TBUS").Value)
            '-------------------------------------------------
            'DESCRIPTION
            MTR_DATA.DESC = MakeCStr(GRIDPROP.Rows(j).Cells("DESC").Value)
            'REFERENCE
            MTR_DATA.REF = MakeCStr(GRIDPROP.Rows(j).Cells("REF").Value)
            'SPECIFICATION
            MTR_DATA.SPEC = MakeCStr(GRIDPROP.Rows(j).Cells("SPEC").Value)
            '-------------------------------------------------
            'WRITE RECORD TO FILE
            '-------------------------------------------------
            FilePut(NEWFILE, MTR_DATA)
        Next
        ' The file is opened with the same record length used for reading, so the records written
        ' here line up with the readers' FileGet positions.
        FileClose(NEWFILE)
        On Error GoTo 0
        Exit Sub
Write_Meter_Error:
        MsgBox("Meter Property Table Could Not Be Saved.", MsgBoxStyle.Critical, "LantaNia Error...")
        FileClose(NEWFILE)
    End Sub
        
    ''' <summary>
    ''' Loads an excess-flow-valve table after reading the version key from the file's first line,
    ''' then dispatches to the matching reader. Returns 0 when the file was loaded or was not found,
    ''' and -1 when the key names no supported version.
    ''' </summary>
    Public Function Read_EFV(ByRef START_ROW As Short, ByRef FILE_NAME As String) As Short
        Dim VERSION As String = ""
        Dim SVER As String = "0"
        Dim LSTATUS As Short = 0
        ' Checked before any parsing so a missing file gets its own message. On that path the
        ' grid, the wait screen and the lock state are not touched, and the result stays 0.
        If Not My.Computer.FileSystem.FileExists(FILE_NAME) Then
            'INVALID FILE NAME
            MsgBox("EFV Property Table File Not Found. An Empty Table Will Be Opened.", MsgBoxStyle.Critical, "LantaNia Error...")
        Else
            '================================================================================
            'GET THE FILE VERSION
            '================================================================================
            Dim Fields As String()
            ' This parser reads only the first line and is disposed at End Using, before the
            ' version-specific reader opens the same file again.
            Using Reader As FileIO.TextFieldParser = New FileIO.TextFieldParser(FILE_NAME)
                Dim ex As Exception
                'PROCESS HEADER
                With Reader
                    .TextFieldType = FileIO.FieldType.FixedWidth
                    ' Header layout: characters 1 to 10 hold the version key and character 11 the
                    ' lock flag. TextFieldParser trims surrounding whitespace by default, so a key
                    ' padded with spaces to 10 characters still compares equal to "GC.6.0" or
                    ' "GC.5.1".
                    .FieldWidths = New Integer() {10, 1}
                    Try
                        ' If the first line cannot be split into both fields, the exception is
                        ' swallowed by the empty Catch. VERSION then stays "" and SVER stays "0",
                        ' which leads to Case Else below.
                        Fields = .ReadFields()
                        VERSION = MakeStr(Fields(0))
                        SVER = Fields(1)
                    Catch ex
                    End Try
                End With
            End Using
            '================================================================================
            
            '================================================================================
            'PERFORM THE REQUESTED READ PROCEDURE
            '================================================================================
            Select Case VERSION
            ' Both supported keys turn the wait screen on before their reader runs. Afterwards
            ' Set_Lock gets Val(SVER): "1" gives 1, while "0", a blank or a non-digit gives 0.
            Case "GC.6.0"
                'GET THE VALVE PROPERTIES FROM THE TEXT FILE
                'WAIT SCREEND ON
                Set_App_Wait(-1)
                'CALL SEQUENCE
                Read_EFV_GC60(START_ROW, FILE_NAME)
                
            Case "GC.5.1"
                'GET THE VALVE PROPERTIES FROM THE TEXT FILE
                'WAIT SCREEND ON
                Set_App_Wait(-1)
                'CALL SEQUENCE
                Read_EFV_GC51(START_ROW, FILE_NAME)
                
            ' Any other key, including "" from an unreadable header, shows the unsupported-format
            ' message and makes the result -1.
            Case Else
                'LEGACY FILE FORMAT
                'DISPLAY NOTIFICATION
                MsgBox("Unsupported EFV Property Table Format.", MsgBoxStyle.Critical, "LantaNia Error...")
                LSTATUS = -1
                ' The jump skips Set_Lock, so an unsupported file leaves the lock state as it was.
                ' Set_App_Wait(0) at the label still runs, even though this path never turned the
                ' wait screen on.
                GoTo Read_EFV_Wait_Off
            End Select
            '================================================================================
            
            'SET THE LOCK STATE
            Set_Lock(Val(SVER))
' Shared exit for every path through the Select Case, so the wait screen is switched off once
' whichever reader ran.
Read_EFV_Wait_Off:
            'WAIT SCREEND OFF
            Set_App_Wait(0)
        End If

        'EXIT FUNCTION
        Read_EFV = LSTATUS
    End Function
End Class
