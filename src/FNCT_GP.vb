Module FNCT_GP
    ''' <summary>
    ''' Reads the tagged composition layout "GC53_PRP" into GP and fills the base values through the
    ''' ByRef arguments. Fields are read strictly in sequence: the tag, two shorts, a count III
    ''' followed by III+1 skipped shorts, 24 composition values, the heating value and viscosity
    ''' unit strings, a short, then HV, V, SG, SH, four skipped values and SG_REAL. GP must already
    ''' have 24 slots; Get_GP ensures this with ReDim before calling.
    ''' </summary>
    Function Get_GP_GC53(ByRef FILENAME As String,
                         ByRef GP() As Single,
                         ByRef HV As Single,
                         ByRef HVUS As String,
                         ByRef V As Single,
                         ByRef VUS As String,
                         ByRef SG As Single,
                         ByRef SG_REAL As Short,
                         ByRef SH As Single) As Short

        Dim FILENO, II, III, LC, GP_IDX, PA_FACT As Short
        Dim DUMMY As Single
        Dim GP_STR As String
        Dim TEMP_STR As String

        GP_STR = ""
        TEMP_STR = ""

        ' With Resume Next, any failed Input (an early end of file, for example) is passed over.
        ' The remaining targets keep whatever values they held on entry, and no error reaches the
        ' caller.
        On Error Resume Next

        FILENO = FreeFile()
        FileOpen(FILENO, FILENAME, OpenMode.Input)
        ' The first field is the format tag that Get_GP already matched. It is consumed here only
        ' so the next Input starts at the header.
        Input(FILENO, GP_STR)

        Input(FILENO, III)
        Input(FILENO, II)

        ' This count sizes the skip that follows: a value of 3 makes the loop run LC = 0..3 and
        ' discard four shorts.
        Input(FILENO, III)

        For LC = 0 To III
            Input(FILENO, II)
        Next

        ' Components are stored in a different order than the file lists them; the Select maps
        ' file position LC to slot GP_IDX. For example, the fourteenth value (LC = 13) lands in
        ' GP(0) and the first value (LC = 0) lands in GP(11). The table is a one-to-one mapping of
        ' 0..23, so every slot is written exactly once.
        For LC = 0 To 23
            Input(FILENO, DUMMY)

            Select Case LC
                Case 13
                    GP_IDX = 0
                Case 4
                    GP_IDX = 1
                Case 5
                    GP_IDX = 2
                Case 16
                    GP_IDX = 3
                Case 17
                    GP_IDX = 4
                Case 2
                    GP_IDX = 5
                Case 1
                    GP_IDX = 6
                Case 19
                    GP_IDX = 7
                Case 9
                    GP_IDX = 8
                Case 8
                    GP_IDX = 9
                Case 20
                    GP_IDX = 10
                Case 0
                    GP_IDX = 11
                Case 21
                    GP_IDX = 12
                Case 22
                    GP_IDX = 13
                Case 6
                    GP_IDX = 14
                Case 7
                    GP_IDX = 15
                Case 3
                    GP_IDX = 16
                Case 23
                    GP_IDX = 17
                Case 10
                    GP_IDX = 18
                Case 11
                    GP_IDX = 19
                Case 12
                    GP_IDX = 20
                Case 15
                    GP_IDX = 21
                Case 18
                    GP_IDX = 22
                Case 14
                    GP_IDX = 23
            End Select

            GP(GP_IDX) = DUMMY

        Next LC

        ' Unit labels in this layout go through Convert_Legacy_Units, so HVUS and VUS end up
        ' holding the unit names that Calc_Fact is later called with.
        Input(FILENO, TEMP_STR)
        HVUS = Convert_Legacy_Units(TEMP_STR)
        Input(FILENO, TEMP_STR)
        VUS = Convert_Legacy_Units(TEMP_STR)

        Input(FILENO, PA_FACT)
        Input(FILENO, HV)
        Input(FILENO, V)
        Input(FILENO, SG)
        Input(FILENO, SH)

        ' Four values after SH are passed over to reach SG_REAL, the last field this reader takes.
        For LC = 0 To 3
            Input(FILENO, DUMMY)
        Next

        Input(FILENO, SG_REAL)

        FileClose({FILENO})

        On Error GoTo 0

    End Function


    ''' <summary>
    ''' Reads the "GC40_PRP" layout. After the tag come one short and four more skipped shorts, then
    ''' 24 composition values stored in file order with no remapping. Next come a short and a unit
    ''' string each for heating value and viscosity, then a short and a string that are passed over,
    ''' and finally HV, V, SG and SH. This layout has no SG_REAL, so the value Get_GP cleared before
    ''' the call is kept.
    ''' </summary>
    Function Get_GP_GC40(ByRef FILENAME As String,
                         ByRef GP() As Single,
                         ByRef HV As Single,
                         ByRef HVUS As String,
                         ByRef V As Single,
                         ByRef VUS As String,
                         ByRef SG As Single,
                         ByRef SH As Single) As Short

        Dim FILENO, III, LC, PA_FACT As Short
        Dim GP_STR As String
        Dim TEMP_STR As String

        GP_STR = ""
        TEMP_STR = ""

        On Error Resume Next

        FILENO = FreeFile()
        FileOpen(FILENO, FILENAME, OpenMode.Input)
        Input(FILENO, GP_STR)

        ' The header here has a fixed length, so no count is read to size the skip.
        Input(FILENO, III)

        For LC = 0 To 3
            Input(FILENO, III)
        Next

        For LC = 0 To 23
            Input(FILENO, GP(LC))
        Next

        ' Each unit string is preceded by a short in this layout. Both must be consumed in order
        ' so that HV, V, SG and SH line up with the right fields.
        Input(FILENO, PA_FACT)
        Input(FILENO, TEMP_STR)
        HVUS = Convert_Legacy_Units(TEMP_STR)
        Input(FILENO, PA_FACT)
        Input(FILENO, TEMP_STR)
        VUS = Convert_Legacy_Units(TEMP_STR)
        Input(FILENO, PA_FACT)
        Input(FILENO, GP_STR)
        Input(FILENO, HV)
        Input(FILENO, V)
        Input(FILENO, SG)
        Input(FILENO, SH)

        FileClose({FILENO})

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Reads the "GC50_PRP" layout. It matches GC40 except that the header ends with a count III,
    ''' and III+1 following shorts are skipped, so the header length varies from file to file.
    ''' Composition values are stored in file order.
    ''' </summary>
    Function Get_GP_GC50(ByRef FILENAME As String,
                         ByRef GP() As Single,
                         ByRef HV As Single,
                         ByRef HVUS As String,
                         ByRef V As Single,
                         ByRef VUS As String,
                         ByRef SG As Single,
                         ByRef SH As Single) As Short

        Dim FILENO, III, LC, HV_OK, PA_FACT As Short
        Dim GP_STR_IN, GP_STR As String

        GP_STR_IN = ""
        GP_STR = ""

        On Error Resume Next

        FILENO = FreeFile()
        FileOpen(FILENO, FILENAME, OpenMode.Input)
        Input(FILENO, GP_STR_IN)

        Input(FILENO, III)
        Input(FILENO, HV_OK)
        Input(FILENO, III)

        ' Same counted skip as in GC53: for III = 0 exactly one short is passed over.
        For LC = 0 To III
            Input(FILENO, HV_OK)
        Next

        For LC = 0 To 23
            Input(FILENO, GP(LC))
        Next

        Input(FILENO, PA_FACT)
        ' GP_STR is reused for both unit strings and for the string read before HV, so it holds
        ' that last string when the reading ends.
        Input(FILENO, GP_STR)
        HVUS = Convert_Legacy_Units(GP_STR)
        Input(FILENO, PA_FACT)
        Input(FILENO, GP_STR)
        VUS = Convert_Legacy_Units(GP_STR)
        Input(FILENO, PA_FACT)
        Input(FILENO, GP_STR_IN)
        Input(FILENO, HV)
        Input(FILENO, V)
        Input(FILENO, SG)
        Input(FILENO, SH)

        FileClose({FILENO})

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Reads the "GC51_PRP" layout: the GC50 header and trailer, but the 24 composition values are
    ''' reordered with the same position table as GC53.
    ''' </summary>
    Function Get_GP_GC51(ByRef FILENAME As String,
                         ByRef GP() As Single,
                         ByRef HV As Single,
                         ByRef HVUS As String,
                         ByRef V As Single,
                         ByRef VUS As String,
                         ByRef SG As Single,
                         ByRef SH As Single) As Short

        Dim FILENO, III, LC, GP_IDX, HV_OK, PA_FACT As Short
        Dim DUMMY As Single
        Dim GP_STR As String
        Dim TEMP_STR As String

        GP_STR = ""
        TEMP_STR = ""

        On Error Resume Next

        FILENO = FreeFile()
        FileOpen(FILENO, FILENAME, OpenMode.Input)
        Input(FILENO, GP_STR)

        Input(FILENO, III)
        Input(FILENO, HV_OK)
        Input(FILENO, III)

        For LC = 0 To III
            Input(FILENO, HV_OK)
        Next

        ' This is the same file-position-to-slot table as in GC53, GC52, GC54 and GC60; for
        ' example, LC = 2 goes to GP(5) and LC = 23 goes to GP(17). Changing one copy without the
        ' others would make files of different formats load the same component into different
        ' slots.
        For LC = 0 To 23
            Input(FILENO, DUMMY)

            Select Case LC
                Case 13
                    GP_IDX = 0
                Case 4
                    GP_IDX = 1
                Case 5
                    GP_IDX = 2
                Case 16
                    GP_IDX = 3
                Case 17
                    GP_IDX = 4
                Case 2
                    GP_IDX = 5
                Case 1
                    GP_IDX = 6
                Case 19
                    GP_IDX = 7
                Case 9
                    GP_IDX = 8
                Case 8
                    GP_IDX = 9
                Case 20
                    GP_IDX = 10
                Case 0
                    GP_IDX = 11
                Case 21
                    GP_IDX = 12
                Case 22
                    GP_IDX = 13
                Case 6
                    GP_IDX = 14
                Case 7
                    GP_IDX = 15
                Case 3
                    GP_IDX = 16
                Case 23
                    GP_IDX = 17
                Case 10
                    GP_IDX = 18
                Case 11
                    GP_IDX = 19
                Case 12
                    GP_IDX = 20
                Case 15
                    GP_IDX = 21
                Case 18
                    GP_IDX = 22
                Case 14
                    GP_IDX = 23
            End Select

            GP(GP_IDX) = DUMMY

        Next LC

        ' The trailer matches GC40 and GC50: short, unit string, short, unit string, short,
        ' string, then HV, V, SG and SH.
        Input(FILENO, PA_FACT)
        Input(FILENO, TEMP_STR)
        HVUS = Convert_Legacy_Units(TEMP_STR)
        Input(FILENO, PA_FACT)
        Input(FILENO, TEMP_STR)
        VUS = Convert_Legacy_Units(TEMP_STR)
        Input(FILENO, PA_FACT)
        Input(FILENO, GP_STR)
        Input(FILENO, HV)
        Input(FILENO, V)
        Input(FILENO, SG)
        Input(FILENO, SH)

        FileClose({FILENO})

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Reads the "GC52_PRP" layout: the GC51 header and remapped composition, but the two unit
    ''' strings follow the composition directly with no short before each. A single short then
    ''' separates them from HV, V, SG and SH. SG_REAL is not read.
    ''' </summary>
    Function Get_GP_GC52(ByRef FILENAME As String,
                         ByRef GP() As Single,
                         ByRef HV As Single,
                         ByRef HVUS As String,
                         ByRef V As Single,
                         ByRef VUS As String,
                         ByRef SG As Single,
                         ByRef SH As Single) As Short

        Dim FILENO, III, LC, GP_IDX, HV_OK, PA_FACT As Short
        Dim DUMMY As Single
        Dim GP_STR As String
        Dim TEMP_STR As String

        GP_STR = ""
        TEMP_STR = ""

        On Error Resume Next

        FILENO = FreeFile()
        FileOpen(FILENO, FILENAME, OpenMode.Input)
        Input(FILENO, GP_STR)

        Input(FILENO, III)
        Input(FILENO, HV_OK)
        Input(FILENO, III)

        For LC = 0 To III
            Input(FILENO, HV_OK)
        Next

        For LC = 0 To 23
            Input(FILENO, DUMMY)

            Select Case LC
                Case 13
                    GP_IDX = 0
                Case 4
                    GP_IDX = 1
                Case 5
                    GP_IDX = 2
                Case 16
                    GP_IDX = 3
                Case 17
                    GP_IDX = 4
                Case 2
                    GP_IDX = 5
                Case 1
                    GP_IDX = 6
                Case 19
                    GP_IDX = 7
                Case 9
                    GP_IDX = 8
                Case 8
                    GP_IDX = 9
                Case 20
                    GP_IDX = 10
                Case 0
                    GP_IDX = 11
                Case 21
                    GP_IDX = 12
                Case 22
                    GP_IDX = 13
                Case 6
                    GP_IDX = 14
                Case 7
                    GP_IDX = 15
                Case 3
                    GP_IDX = 16
                Case 23
                    GP_IDX = 17
                Case 10
                    GP_IDX = 18
                Case 11
                    GP_IDX = 19
                Case 12
                    GP_IDX = 20
                Case 15
                    GP_IDX = 21
                Case 18
                    GP_IDX = 22
                Case 14
                    GP_IDX = 23
            End Select

            GP(GP_IDX) = DUMMY

        Next LC

        ' The unit strings sit immediately after the composition in this layout, which is where
        ' GC52 and GC51 differ.
        Input(FILENO, TEMP_STR)
        HVUS = Convert_Legacy_Units(TEMP_STR)
        Input(FILENO, TEMP_STR)
        VUS = Convert_Legacy_Units(TEMP_STR)
        Input(FILENO, PA_FACT)
        Input(FILENO, HV)
        Input(FILENO, V)
        Input(FILENO, SG)
        Input(FILENO, SH)

        FileClose({FILENO})

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Reads the 15 base fields in the exact order Write_GP writes them, so the two must change
    ''' together. When new_gp is 0, the values are turned back from the internal bases into the
    ''' units named by PBUS, TBUS, VUS and HVUS, by dividing by the same Calc_Fact factors that
    ''' Read_GP and Get_GP_Calc_Values multiply by. Each result is rounded through Format with the
    ''' pattern in the given DEC entry and parsed back with CVal.
    ''' </summary>
    Sub Read_GP_GC60(ByRef FILENO As Short,
                     ByRef GP As BASE_PROP,
                     Optional new_gp As Short = 0)

        Input(FILENO, GP.PB)
        Input(FILENO, GP.PBUS)
        Input(FILENO, GP.PA_FACT)
        Input(FILENO, GP.TB)
        Input(FILENO, GP.TBUS)
        Input(FILENO, GP.V)
        Input(FILENO, GP.VUS)
        Input(FILENO, GP.SG)
        Input(FILENO, GP.SG_REAL)
        Input(FILENO, GP.CPCV)
        Input(FILENO, GP.HV)
        Input(FILENO, GP.HVUS)
        Input(FILENO, GP.PRP)
        Input(FILENO, GP.PATM_METHOD)
        Input(FILENO, GP.Z_METHOD)

        If new_gp = 0 Then
            ' Dividing undoes the multiplication in Get_GP_Calc_Values: with factor f, a value
            ' held as 14.73 * f comes back as 14.73 before rounding.
            GP.PB = CVal(Format(GP.PB / Calc_Fact("PUS", GP.PBUS, 0), DEC(10).FORMAT_STR))
            ' Calc_T receives "RANKINE" first and TBUS second, the reverse of the argument order
            ' used in Read_GP and Get_GP_Calc_Values.
            GP.TB = CVal(Format(Calc_T("RANKINE", GP.TBUS, GP.TB), DEC(13).FORMAT_STR))
            GP.V = CVal(Format(GP.V / Calc_Fact("VUS", GP.VUS, 0), DEC(15).FORMAT_STR))
            GP.HV = CVal(Format(GP.HV / Calc_Fact("HVUS", GP.HVUS, 0), DEC(8).FORMAT_STR))
        End If

        ' Ck_Base_Prefs runs only after all fields are read and, when new_gp is 0, converted.
        Ck_Base_Prefs(GP)

    End Sub

    ''' <summary>
    ''' Writes each base field on its own line. The order must stay identical to the Input sequences
    ''' in Read_GP and Read_GP_GC60, because those readers rely on position alone.
    ''' </summary>
    Sub Write_GP(ByRef FILENO As Short,
                 ByRef GP As BASE_PROP)

        PrintLine(FILENO, GP.PB)
        PrintLine(FILENO, GP.PBUS)
        PrintLine(FILENO, GP.PA_FACT)
        PrintLine(FILENO, GP.TB)
        PrintLine(FILENO, GP.TBUS)
        PrintLine(FILENO, GP.V)
        PrintLine(FILENO, GP.VUS)
        PrintLine(FILENO, GP.SG)
        PrintLine(FILENO, GP.SG_REAL)
        PrintLine(FILENO, GP.CPCV)
        PrintLine(FILENO, GP.HV)
        PrintLine(FILENO, GP.HVUS)
        PrintLine(FILENO, GP.PRP)
        PrintLine(FILENO, GP.PATM_METHOD)
        PrintLine(FILENO, GP.Z_METHOD)

    End Sub

    ''' <summary>
    ''' Loads a gas composition file and fills PROP and the base values by dispatching on the tag in
    ''' the file's first field. Returns 1 when the name is "NONE" in any letter case or when a known
    ''' format was read. Returns 0 when the name is empty, no file matches, or the tag is not
    ''' recognised. CPCV is passed to each reader in the position named SH.
    ''' </summary>
    Function Get_GP(ByRef CONVERT As Short,
                    ByRef FILENAME As String,
                    ByRef PROP() As Single,
                    ByRef HV As Single,
                    ByRef HVUS As String,
                    ByRef V As Single,
                    ByRef VUS As String,
                    ByRef SG As Single,
                    ByRef SG_REAL As Short,
                    ByRef CPCV As Single,
                    ByRef REMAP As Short) As Short

        Dim GP_STR, GP_FILNAM As String
        Dim FILENO As Short

        GP_STR = ""
        Get_GP = 0

        On Error Resume Next

        ' An empty name leaves every ByRef argument untouched and returns 0.
        If FILENAME = "" Then
        Else

            If UCase(FILENAME) = "NONE" Then
                Get_GP = 1
            Else
                GP_FILNAM = ""

                ' If Get_Path returns something other than the name itself, the name is used as
                ' given; otherwise the file is looked for in FILE_PATH.
                If Get_Path(FILENAME) <> FILENAME Then
                    GP_FILNAM = FILENAME
                Else
                    GP_FILNAM = FILE_PATH + FILENAME
                End If

                ' Dir returns an empty string when no file matches, so a missing file skips
                ' everything below and the result stays 0.
                If Dir(GP_FILNAM, FileAttribute.Normal) = "" Then
                Else

                    ' The file is opened here only to read the tag and is closed again. Each
                    ' reader then reopens it and reads from the start.
                    FILENO = FreeFile()
                    FileOpen(FILENO, GP_FILNAM, OpenMode.Input)
                    Input(FILENO, GP_STR)
                    FileClose({FILENO})

                    ' ReDim gives PROP 24 slots (0 to 23) and drops earlier contents, so any slot
                    ' a reader does not write reads as zero. It also guarantees that the remapping
                    ' readers can write to index 23.
                    ReDim PROP(23)
                    ' SG_REAL is cleared because GC40, GC50, GC51 and GC52 files do not carry it;
                    ' only the GC53, GC54 and GC60 readers set it again.
                    SG_REAL = 0

                    Select Case GP_STR
                        Case "GC40_PRP"
                            Get_GP_GC40(GP_FILNAM,
                                        PROP,
                                        HV,
                                        HVUS,
                                        V,
                                        VUS,
                                        SG,
                                        CPCV)

                        Case "GC50_PRP"
                            Get_GP_GC50(GP_FILNAM,
                                        PROP,
                                        HV,
                                        HVUS,
                                        V,
                                        VUS,
                                        SG,
                                        CPCV)

                        Case "GC51_PRP"
                            Get_GP_GC51(GP_FILNAM,
                                        PROP,
                                        HV,
                                        HVUS,
                                        V,
                                        VUS,
                                        SG,
                                        CPCV)

                        Case "GC52_PRP"
                            Get_GP_GC52(GP_FILNAM,
                                        PROP,
                                        HV,
                                        HVUS,
                                        V,
                                        VUS,
                                        SG,
                                        CPCV)

                        Case "GC53_PRP"
                            Get_GP_GC53(GP_FILNAM,
                                        PROP,
                                        HV,
                                        HVUS,
                                        V,
                                        VUS,
                                        SG,
                                        SG_REAL,
                                        CPCV)

                        Case "GC54_PRP"
                            Get_GP_GC54(GP_FILNAM,
                                        PROP,
                                        HV,
                                        HVUS,
                                        V,
                                        VUS,
                                        SG,
                                        SG_REAL,
                                        CPCV,
                                        REMAP)

                        ' GC60_PRP and GC61_PRP files are both read with the GC60 reader.
                        Case "GC60_PRP"
                            Get_GP_GC60(GP_FILNAM,
                                        PROP,
                                        HV,
                                        HVUS,
                                        V,
                                        VUS,
                                        SG,
                                        SG_REAL,
                                        CPCV,
                                        REMAP)

                        Case "GC61_PRP"
                            Get_GP_GC60(GP_FILNAM,
                                        PROP,
                                        HV,
                                        HVUS,
                                        V,
                                        VUS,
                                        SG,
                                        SG_REAL,
                                        CPCV,
                                        REMAP)

                        ' An unknown tag jumps past the conversion and the success flag, so the
                        ' result stays 0. By that point, however, PROP has already been resized
                        ' and SG_REAL cleared.
                        Case Else
                            GoTo BYPASS_1
                    End Select

                    ' The readers leave HV and V in the units named by HVUS and VUS; multiplying
                    ' by the Calc_Fact factors brings them to the internal bases.
                    If CONVERT <> 0 Then
                        HV = HV * Calc_Fact("HVUS", HVUS, 0)
                        V = V * Calc_Fact("VUS", VUS, 0)
                    End If

                    Get_GP = 1
BYPASS_1:
                End If
            End If
        End If

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Reads the "GC54_PRP" layout. The tag is followed by the rest of its line, then a component
    ''' count PP_COS and a second count III that size two skipped blocks. The 24 composition values
    ''' are remapped only when REMAP is nonzero; otherwise they keep file order. The trailer holds
    ''' two unit strings, a short, HV, V, SG, SH, four skipped values and SG_REAL.
    ''' </summary>
    Function Get_GP_GC54(ByRef FILENAME As String,
                         ByRef GP() As Single,
                         ByRef HV As Single,
                         ByRef HVUS As String,
                         ByRef V As Single,
                         ByRef VUS As String,
                         ByRef SG As Single,
                         ByRef SG_REAL As Short,
                         ByRef SH As Single,
                         ByRef REMAP As Short) As Short

        Dim FILENO, III, PP_COS, LC, GP_IDX, SKIP_VAL As Short
        Dim DUMMY As Single
        Dim GP_STR As String
        Dim TEMP_STR As String

        GP_STR = ""
        TEMP_STR = ""

        On Error Resume Next

        FILENO = FreeFile()
        FileOpen(FILENO, FILENAME, OpenMode.Input)
        Input(FILENO, GP_STR)

        ' LineInput consumes what remains of the tag's line, so that text is not parsed as fields.
        GP_STR = LineInput(FILENO) ' comment about los averages

        Input(FILENO, PP_COS)     ' number of components
        Input(FILENO, III)        ' number of synthetic components ( mostly zero? )

        ' III+1 shorts are skipped, one for each loop pass from 0 to III.
        For LC = 0 To III
            Input(FILENO, SKIP_VAL)
        Next

        ' This loop runs only when PP_COS is at least 100: for PP_COS = 102 it skips three values,
        ' and for any count below 100 it reads nothing.
        For LC = 100 To PP_COS
            Input(FILENO, SKIP_VAL)
        Next

        For LC = 0 To 23

            Input(FILENO, DUMMY)

            ' REMAP is tested as a truth value, so any nonzero short applies the table. With 0,
            ' the value at position LC goes straight to GP(LC).
            If REMAP Then

                Select Case LC

                    Case 13
                        GP_IDX = 0

                    Case 4
                        GP_IDX = 1

                    Case 5
                        GP_IDX = 2

                    Case 16
                        GP_IDX = 3

                    Case 17
                        GP_IDX = 4

                    Case 2
                        GP_IDX = 5

                    Case 1
                        GP_IDX = 6

                    Case 19
                        GP_IDX = 7

                    Case 9
                        GP_IDX = 8

                    Case 8
                        GP_IDX = 9

                    Case 20
                        GP_IDX = 10

                    Case 0
                        GP_IDX = 11

                    Case 21
                        GP_IDX = 12

                    Case 22
                        GP_IDX = 13

                    Case 6
                        GP_IDX = 14

                    Case 7
                        GP_IDX = 15

                    Case 3
                        GP_IDX = 16

                    Case 23
                        GP_IDX = 17

                    Case 10
                        GP_IDX = 18

                    Case 11
                        GP_IDX = 19

                    Case 12
                        GP_IDX = 20

                    Case 15
                        GP_IDX = 21

                    Case 18
                        GP_IDX = 22

                    Case 14
                        GP_IDX = 23

                End Select

            Else
                GP_IDX = LC
            End If

            GP(GP_IDX) = DUMMY

        Next LC

        Input(FILENO, TEMP_STR)
        HVUS = Convert_Legacy_Units(TEMP_STR)
        Input(FILENO, TEMP_STR)
        VUS = Convert_Legacy_Units(TEMP_STR)
        ' PP_COS receives the short that sits between the unit strings and HV, replacing the count
        ' read earlier.
        Input(FILENO, PP_COS)
        Input(FILENO, HV)
        Input(FILENO, V)
        Input(FILENO, SG)
        Input(FILENO, SH)

        For LC = 0 To 3
            Input(FILENO, DUMMY)
        Next

        Input(FILENO, SG_REAL)

        FileClose({FILENO})

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Reads the "GC60_PRP" and "GC61_PRP" layouts. After the tag and the rest of its line, the 24
    ''' composition values follow immediately, with no counted header blocks. Then come the unit
    ''' strings, a short, HV, V, SG, SH, four skipped values and SG_REAL.
    ''' </summary>
    Function Get_GP_GC60(ByRef FILENAME As String,
                         ByRef GP() As Single,
                         ByRef HV As Single,
                         ByRef HVUS As String,
                         ByRef V As Single,
                         ByRef VUS As String,
                         ByRef SG As Single,
                         ByRef SG_REAL As Short,
                         ByRef SH As Single,
                         ByRef REMAP As Short) As Short

        Dim FILENO, III, LC As Short
        Dim DUMMY As Single
        Dim GP_IDX As Short
        Dim GP_STR As String

        GP_STR = ""

        On Error Resume Next

        FILENO = FreeFile()
        FileOpen(FILENO, FILENAME, OpenMode.Input)
        Input(FILENO, GP_STR)

        GP_STR = LineInput(FILENO)

        For LC = 0 To 23 ' hard coded to 24 because is what this gas composition file format means

            Input(FILENO, DUMMY)

            If REMAP Then

                Select Case LC

                    Case 13
                        GP_IDX = 0

                    Case 4
                        GP_IDX = 1

                    Case 5
                        GP_IDX = 2

                    Case 16
                        GP_IDX = 3

                    Case 17
                        GP_IDX = 4

                    Case 2
                        GP_IDX = 5

                    Case 1
                        GP_IDX = 6

                    Case 19
                        GP_IDX = 7

                    Case 9
                        GP_IDX = 8

                    Case 8
                        GP_IDX = 9

                    Case 20
                        GP_IDX = 10

                    Case 0
                        GP_IDX = 11

                    Case 21
                        GP_IDX = 12

                    Case 22
                        GP_IDX = 13

                    Case 6
                        GP_IDX = 14

                    Case 7
                        GP_IDX = 15

                    Case 3
                        GP_IDX = 16

                    Case 23
                        GP_IDX = 17

                    Case 10
                        GP_IDX = 18

                    Case 11
                        GP_IDX = 19

                    Case 12
                        GP_IDX = 20

                    Case 15
                        GP_IDX = 21

                    Case 18
                        GP_IDX = 22

                    Case 14
                        GP_IDX = 23

                End Select

            Else
                GP_IDX = LC
            End If

            GP(GP_IDX) = DUMMY

        Next LC

        ' HVUS and VUS are taken exactly as written, without Convert_Legacy_Units, so the file
        ' must already hold the unit names Calc_Fact is called with.
        Input(FILENO, HVUS)
        Input(FILENO, VUS)
        Input(FILENO, III)

        Input(FILENO, HV)
        Input(FILENO, V)
        Input(FILENO, SG)
        Input(FILENO, SH)

        For LC = 0 To 3
            Input(FILENO, DUMMY)
        Next

        Input(FILENO, SG_REAL)

        FileClose({FILENO})

        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Validates a BASE_PROP and returns 1 when every check passes and 0 otherwise. Checks run in
    ''' the order TB, SG, V, PB, CPCV, and the first failure ends the check, so at most one of those
    ''' messages appears, and only when VERBOSE is nonzero. HV is checked only when HV_OK is
    ''' nonzero, and the composition only when PP_OK is nonzero. This is the opposite convention
    ''' from Ck_GP_Values_GC60, which returns 0 on success.
    ''' </summary>
    Function Ck_GP_Values(ByRef GP As BASE_PROP,
                          ByRef HV_OK As Short,
                          Optional ByRef VERBOSE As Short = 0,
                          Optional ByRef PP_OK As Short = 0) As Short

        Dim CONT, II As Short
        Dim PROP_SUM As Single

        CONT = 0
        PROP_SUM = 0

        ' Each test uses <= 0, so zero is rejected as well as negative values.
        If GP.TB <= 0 Then

            If VERBOSE Then
                MsgBox("Unacceptable Base Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
        ElseIf GP.SG <= 0 Then

            If VERBOSE Then
                MsgBox("Unacceptable Specific Gravity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
        ElseIf GP.V <= 0 Then

            If VERBOSE Then
                MsgBox("Unacceptable Viscosity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
        ElseIf GP.PB <= 0 Then

            If VERBOSE Then
                MsgBox("Unacceptable Base Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
        ElseIf GP.CPCV <= 0 Then

            If VERBOSE Then
                MsgBox("Unacceptable Specific Heat Ratio Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
        Else

            ' With HV_OK zero, a zero or negative heating value is accepted.
            If HV_OK Then
                If GP.HV <= 0 Then
                    If VERBOSE Then
                        MsgBox("Unacceptable Heating Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    End If
                    GoTo CK_GP_VALUES_EXIT
                End If
            End If

            If PP_OK Then
                ' The composition file is looked for only in FILE_PATH, with GP.PRP appended as
                ' the name.
                If Dir(FILE_PATH + GP.PRP) <> "" Then

                    ' The sum covers PP(0) through PP(23).
                    For II = 0 To 23
                        PROP_SUM = PROP_SUM + GP.PP(II)
                    Next II

                    ' The comparison allows only for single-precision rounding, so a composition
                    ' summing to 99.99 or 100.01 is rejected.
                    If Math.Abs(PROP_SUM - 100) > 0.001 Then

                        If VERBOSE Then
                            MsgBox("Unacceptable Gas Composition Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If
                        GoTo CK_GP_VALUES_EXIT
                    End If
                Else
                    ' This message is shown even when VERBOSE is zero, unlike the other failures
                    ' in this function.
                    MsgBox("The Gas Properties File " & Chr(34) & GP.PRP & Chr(34) & " Was Not " &
                           "Found In The Calculation File Path. Choose A Valid Gas Properties " &
                           "File From The Base Conditions Screen.",
                           MsgBoxStyle.Critical,
                           "LantaNia Error...")

                    GoTo CK_GP_VALUES_EXIT
                End If
            End If

            CONT = 1
        End If

' CONT is still 0 on every path that reaches this label by a jump or through a failed test in the
' ElseIf chain.
CK_GP_VALUES_EXIT:

        Ck_GP_Values = CONT

    End Function

    ''' <summary>
    ''' Reads the 15 base fields in the same order Write_GP writes them. When PREF(9) is set, it
    ''' then overrides them from SetBaseCond.ini in INI_PATH. When PREF(7) is set, it reloads the
    ''' composition data named by GP.PRP. Only values taken from the INI file are converted into the
    ''' internal bases afterwards; values read from FILENO are left as read. REMAP is passed on to
    ''' Get_GP, which decides whether the composition is reordered.
    ''' </summary>
    Sub Read_GP(ByRef FILENO As Short,
                ByRef GP As BASE_PROP,
                Optional ByRef REMAP As Short = 0)

        Dim II, III, LC As Short
        Dim GP_STR, TEMP_STR As String
        Dim DUMMY, PP_OK, HV_OK As Short

        GP_STR = ""
        ' LC records whether the INI override was applied, and so decides whether the unit
        ' conversion at the end runs.
        LC = 0

        Input(FILENO, GP.PB)
        Input(FILENO, GP.PBUS)
        Input(FILENO, GP.PA_FACT)
        Input(FILENO, GP.TB)
        Input(FILENO, GP.TBUS)
        Input(FILENO, GP.V)
        Input(FILENO, GP.VUS)
        Input(FILENO, GP.SG)
        Input(FILENO, GP.SG_REAL)
        Input(FILENO, GP.CPCV)
        Input(FILENO, GP.HV)
        Input(FILENO, GP.HVUS)
        Input(FILENO, GP.PRP)
        Input(FILENO, GP.PATM_METHOD)
        Input(FILENO, GP.Z_METHOD)

        If PREF(PREF_IDX_APPLY_BASE) Then

            ' The override applies only when File_Ck reports the INI file; otherwise LC stays 0
            ' and no conversion happens.
            If File_Ck(INI_PATH & "SetBaseCond.ini",
                       0) Then

                III = FreeFile()

                FileOpen(III,
                         INI_PATH & "SetBaseCond.ini",
                         OpenMode.Input)

                ' The INI file starts with a tag, and the rest of that line is consumed so the
                ' next Input starts on the following line.
                Input(III, GP_STR)
                TEMP_STR = LineInput(III)

                ' Any tag other than "GC60_BASE" means a layout with two counts before the values.
                ' The second count read (PP_OK) skips PP_OK+1 values. The first (HV_OK) skips
                ' HV_OK-99 values, but only when it is 100 or more; this is the same scheme as the
                ' GC54 header.
                If GP_STR <> "GC60_BASE" Then

                    Input(III, HV_OK)
                    Input(III, PP_OK)

                    For II = 0 To PP_OK
                        Input(III, DUMMY)
                    Next II

                    For II = 100 To HV_OK
                        Input(III, DUMMY)
                    Next II

                End If

                ' The INI file stores the four values before their unit strings, in an order
                ' different from the FILENO record, and ends with SG_REAL.
                Input(III, GP.PB)
                Input(III, GP.TB)
                Input(III, GP.V)
                Input(III, GP.SG)
                Input(III, GP.CPCV)
                Input(III, GP.HV)
                Input(III, GP.PBUS)
                Input(III, GP.TBUS)
                Input(III, GP.VUS)
                Input(III, GP.HVUS)
                Input(III, GP.PRP)
                Input(III, GP.PATM_METHOD)
                Input(III, GP.Z_METHOD)
                Input(III, GP.SG_REAL)

                FileClose({III})

                LC = 1

            End If
        End If

        ' With PREF(7) set, any PRP name other than "NONE" or empty calls Get_GP with CONVERT 0.
        ' That overwrites GP.PP, HV, HVUS, V, VUS, SG, SG_REAL and CPCV with the composition
        ' file's values, including any just taken from the INI file.
        If PREF(PREF_IDX_UPDATE_GP) Then

            Select Case UCase(GP.PRP)

                Case "NONE", ""
                Case Else
                    Get_GP(0,
                           GP.PRP,
                           GP.PP,
                           GP.HV,
                           GP.HVUS,
                           GP.V,
                           GP.VUS,
                           GP.SG,
                           GP.SG_REAL,
                           GP.CPCV,
                           REMAP)

            End Select
        End If

        ' PB, V and HV are multiplied by their Calc_Fact factors, and TB is converted from TBUS to
        ' Rankine. If Get_GP ran in between, the HV and V converted here are the composition
        ' file's values.
        If LC Then
            GP.PB = GP.PB * Calc_Fact("PUS", GP.PBUS, 0)
            GP.TB = Calc_T(GP.TBUS,
                           "RANKINE",
                           GP.TB)

            GP.V = GP.V * Calc_Fact("VUS", GP.VUS, 0)
            GP.HV = GP.HV * Calc_Fact("HVUS", GP.HVUS, 0)
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when every value is acceptable, or otherwise the negative code of the last failing
    ''' check. ck_hv is passed on as hv_ok, so the heating value is tested only when it is nonzero.
    ''' </summary>
    Function Get_GP_Calc_Values(
        ByVal gp As BASE_PROP,
        ByRef pb As Single,
        ByRef tb As Single,
        ByRef sg As Single,
        ByRef mu As Single,
        ByRef cpcv As Single,
        ByRef hv As Single,
        ByRef prp_file As String,
        ByRef patm_method As Short,
        ByRef z_method As Short,
        Optional ByVal ck_hv As Short = 0
    ) As Short
    ' we inherit from the base properties of a GP
    '    note the physical_quantity types from GP were converted to floating point when read from disk
    ' we derived from that the returned values for cpcv, sg, patm_method, z_method, prp_file
    ' we then convert pbus, tbus, vus, and hvus into bases that
    '    the calculation engines expect when calculating
    ' we then return FNCT_GP.Ck_GP_Values_GC60, which is check that the GP has good values for all it's properties


        cpcv = gp.CPCV
        sg = gp.SG
        patm_method = gp.PATM_METHOD
        z_method = gp.Z_METHOD

        prp_file = gp.PRP

        ' Multiplying by the Calc_Fact factor is the inverse of the division in Read_GP_GC60, so a
        ' record read with new_gp = 0 comes back to the same base values, apart from rounding.
        pb = gp.PB * Calc_Fact("PUS", gp.PBUS, 0)
        tb = Calc_T(gp.TBUS, "RANKINE", gp.TB)
        mu = gp.V * Calc_Fact("VUS", gp.VUS, 0)
        hv = gp.HV * Calc_Fact("HVUS", gp.HVUS, 0)

        Get_GP_Calc_Values = FNCT_GP.Ck_GP_Values_GC60(pb, tb, sg, mu, cpcv, hv, ck_hv)

    End Function

    ''' <summary>
    ''' Runs every check rather than stopping at the first, so several message boxes can appear in
    ''' one call. Each failure overwrites cont, so the result is the code of the last failing check:
    ''' with tb = 0 and mu = 0, both messages appear and the result is -3. Messages are always
    ''' shown, and 0 means every value passed.
    ''' </summary>
    Function Ck_GP_Values_GC60(
        ByRef pb As Single,
        ByRef tb As Single,
        ByRef sg As Single,
        ByRef mu As Single,
        ByRef cpcv As Single,
        ByRef hv As Single,
        ByRef hv_ok As Short                                                     ' its ok for heating value to be empty if CK_hv == zero ( the default )
    ) As Short
        Dim cont As Short = 0

        If tb <= 0 Then
            MsgBox("Unacceptable Base Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            cont = -1
        End If

        If sg <= 0 Then
            MsgBox("Unacceptable Specific Gravity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            cont = -2
        End If

        If mu <= 0 Then
            MsgBox("Unacceptable Viscosity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            cont = -3
        End If

        If pb <= 0 Then
            MsgBox("Unacceptable Base Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            cont = -4
        End If

        If cpcv <= 0 Then
            MsgBox("Unacceptable Specific Heat Ratio Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            cont = -5
        End If

        ' A heating value failure gives -6, which replaces any earlier code because this check
        ' runs last.
        If hv_ok Then
            If hv <= 0 Then
                MsgBox("Unacceptable Heating Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                cont = -6
            End If
        End If

        Return cont

    End Function

End Module
