Partial Module FNCT_LIST


    ''' <summary>
    ''' Dispatches on LIST_TYPE and appends entries to LST. LST is typed Object, so Items.Clear and
    ''' Items.Add are resolved at run time, and any control exposing an Items collection works. Each
    ''' list kind comes from one of three sources: file names found with Dir, a loaded table
    ''' filtered by its DISPLAY flag (and sometimes STYLE or equation codes), or a fixed literal
    ''' list. A LIST_TYPE that matches no Case adds nothing, though the list is still cleared when
    ''' CLEAR_FLAG asks for it.
    ''' </summary>
    Public Sub Make_List_Prop(ByRef LST As Object, ByRef LIST_TYPE As String, ByRef CLEAR_FLAG As Short)
        ' ***********************************************************************
        ' *** Make_List             : Fills a List Box with selected properties*
        ' *** INPUT                : LIST - List Box Object                   *
        ' ***                        LIST_TYPE - Type of list (see below)     *
        ' ***                        "COMP_LUT" - Compressor Type             *
        ' ***                        "FTG_LUT"  - Fitting Types               *
        ' ***                        "PIPE_LUT" - Pipe Materials              *
        ' ***                        "PFS_LUT"  - Piping Filter Systems       *
        ' ***                        "REG_LUT"  - Regulator Makes             *
        ' ***                        "RLU_LUT"  - Relief Valve Makes          *
        ' ***                        "RLF_LUT"  - Rupture Disc Makes          *
        ' ***                        "VALVE_LUT"  - Valve Types               *
        ' ***                        "WELL_LUT"  - Well Types                 *
        ' ***                        "METER_LUT"  - Meter Types               *
        ' ***                                                                 *
        ' *** OUTPUT : CLEAR_FLAG - Flat to clear the list (1-clear,0-append)*
        ' *** Note that the following lists are from list lookup tables and   * 
        ' *** must be public and declared at the global level.                *
        ' ***********************************************************************
        Dim LST_CNT As Short
        ' Loop index over the loaded tables. It is also the value stored with each table entry, so
        ' a selection maps straight back to its table row.
        Dim I As Short
        ' fname is set to "" before the Select. If Dir raises under On Error Resume Next, the
        ' assignment is skipped, fname stays "", and the Do While loop ends at once with nothing
        ' added.
        Dim fname As String
        Dim check(0) As String

        ' I1 scans the distinct groups found so far, and N counts them. Both are used only by
        ' SIZE_GROUP.
        Dim I1, N As Short
        ' Subfolder name, or subfolder plus wildcard, appended to SPEC_PATH for the PDF spec-sheet
        ' lists.
        Dim PATH As String
        ' Holds the position of a matching entry, where 0 means no match was found.
        Dim FIN As Short
        ' Scratch array of distinct pipe GROUP values. It is sized and freed inside SIZE_GROUP.
        Dim ICK() As Short

        ' Initialize Variables
        fname = ""

        ' *** Clear List Box if Requested
        If CLEAR_FLAG <> 0 Then LST.Items.Clear()

        ' ************** START OF FILE SELECTION *****************************
        LST_CNT = 0
        ' UCase makes the match case-insensitive, so "pipe" and "PIPE" pick the same branch.
        Select Case UCase(LIST_TYPE)
            Case "COMP_LUT"
                ' *** Get list of valid files ***
                On Error Resume Next
                ' A call to Dir with a pattern starts a new directory enumeration and returns the
                ' first matching name, or "" when none match or the folder is empty.
                fname = Dir(PROP_PATH & "*.cpf", FileAttribute.Normal)
                Do While fname <> ""
                    ' Drops the last four characters, the dot and three-letter extension that the
                    ' pattern guarantees, so "Methane.cpf" is listed as "Methane".
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    ' Dir with no argument continues the enumeration begun by the last patterned
                    ' call. Any patterned Dir call made between these two lines would restart it.
                    fname = Dir()
                Loop
                ' Restores normal error raising once the file scan is done, so later errors are no
                ' longer silently skipped.
                On Error GoTo 0
            ' These equation names are added as plain strings, so the selected text itself is the
            ' value the caller reads.
            Case "EQ_COMP"
                With LST
                    .Items.Add("Empirical1")
                    .Items.Add("Empirical2")
                    .Items.Add("Theoretic")
                End With
            ' Each LISTITEM pairs a display name with a numeric code. Rows are alphabetical while
            ' the codes are not, so the caller must read the code, not the row index. For example,
            ' "Fisher" is the fifth row (index 4) but carries code 0.
            Case "EQ_REG"
                With LST
                    .Items.Add(New LISTITEM("American", 4))
                    .Items.Add(New LISTITEM("American AFV", 3))
                    .Items.Add(New LISTITEM("Donkin", 18))
                    .Items.Add(New LISTITEM("Equimeter", 2))
                    .Items.Add(New LISTITEM("Fisher", 0))
                    .Items.Add(New LISTITEM("Grove 80", 8))
                    .Items.Add(New LISTITEM("Grove 83", 17))
                    .Items.Add(New LISTITEM("Grove 900", 6))
                    .Items.Add(New LISTITEM("ISA-S75.01", 5))
                    .Items.Add(New LISTITEM("Itron", 16))
                    .Items.Add(New LISTITEM("Mokveld", 15))
                    .Items.Add(New LISTITEM("Mooney", 7))
                    .Items.Add(New LISTITEM("Pietro Fiorentini", 10))
                    .Items.Add(New LISTITEM("Rockwell", 1))
                    ' Code 9 marks the table method. The REG branch hides any regulator whose EQ_C
                    ' or EQ_F equals this code.
                    .Items.Add(New LISTITEM("Table", 9))
                    .Items.Add(New LISTITEM("Universal", 11))
                End With

            ' Names shared with EQ_REG keep the same codes, for example Fisher 0, Rockwell 1 and
            ' Grove 80 8. Codes 12, 13, 14, 19 and 20 appear only in this relief list.
            Case "EQ_RLF"
                With LST
                    .Items.Add(New LISTITEM("AGCO (Anderson Greenwood)", 19))
                    .Items.Add(New LISTITEM("American AFV", 3))
                    .Items.Add(New LISTITEM("Anderson Greenwood 90", 14))
                    .Items.Add(New LISTITEM("API 520", 13))
                    .Items.Add(New LISTITEM("ASME BPV", 12))
                    .Items.Add(New LISTITEM("Equimeter", 2))
                    .Items.Add(New LISTITEM("Fisher", 0))
                    .Items.Add(New LISTITEM("Flow Safe", 20))
                    .Items.Add(New LISTITEM("Grove 80", 8))
                    .Items.Add(New LISTITEM("Grove 83", 17))
                    .Items.Add(New LISTITEM("Grove 900", 6))
                    .Items.Add(New LISTITEM("ISA-S75.01", 5))
                    .Items.Add(New LISTITEM("Mooney", 7))
                    .Items.Add(New LISTITEM("Rockwell", 1))
                End With
            ' Plain strings like EQ_COMP, so no numeric code travels with the selection.
            Case "EQ_VALVE"
                With LST
                    .Items.Add("Crane")
                    .Items.Add("Rockwell")
                End With
            ' The codes here equal the STYLE values tested by the METER_D to METER_O branches. For
            ' example, Diaphragm is 0, matching METER_D's test of STYLE = 0.
            Case "EQ_METER"
                With LST
                    .Items.Add(New LISTITEM("Cone", 4))
                    .Items.Add(New LISTITEM("Diaphragm", 0))
                    .Items.Add(New LISTITEM("Orifice", 5))
                    .Items.Add(New LISTITEM("Pulse", 3))
                    .Items.Add(New LISTITEM("Rotary", 1))
                    .Items.Add(New LISTITEM("Turbine", 2))
                    .Items.Add(New LISTITEM("UltraSonic", 6))
                End With
            ' Only one excess-flow method is offered, with code 0.
            Case "EQ_EFV"
                With LST
                    .Items.Add(New LISTITEM("In-Line Insert", 0))
                End With
            ' Same Dir scan as COMP_LUT, listing .fac files without their extension.
            Case "FAC"
                On Error Resume Next
                fname = Dir(PROP_PATH & "*.fac", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
            Case "FITTING"
                ' FLUT_OK gates the loop, so when the fitting table is not loaded this branch adds
                ' nothing and FTG is never touched.
                If FLUT_OK Then
                    With LST
                        ' Scans rows 1 to FTG_CNT, skipping element 0. Hidden rows leave gaps in
                        ' the stored values: if FTG(2) is hidden, the list holds values 1 and 3.
                        For I = 1 To FTG_CNT
                            If FTG(I).DISPLAY Then
                                .Items.Add(New LISTITEM(MakeStr(FTG(I).TYPE), I))
                            End If
                        Next I
                    End With
                End If
            ' Fitting property files (.fpf), listed without their extension.
            Case "FITTING_LUT"
                On Error Resume Next
                fname = Dir(PROP_PATH & "*.fpf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0

            Case "PDF_COMPRESSOR"
                ' A blank first row lets the user pick no spec sheet. Unlike the PROP_PATH lists,
                ' file names here keep their extension so they can be joined to SPEC_PATH and PATH
                ' to open the file.
                LST.Items.Add("")
                PATH = "compressor\"
                On Error Resume Next
                ' The path ends in a backslash with no wildcard, so Dir returns every normal file
                ' in the compressor folder, not only PDFs.
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        ' The full file name is added as it was returned by Dir.
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0

            ' Same folder scan as PDF_COMPRESSOR, over the efv subfolder, with a leading blank
            ' row.
            Case "PDF_EFV"
                LST.Items.Add("")
                PATH = "efv\"
                On Error Resume Next
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0

            ' Same folder scan over the fitting subfolder, listing every normal file there.
            Case "PDF_FITTING"
                LST.Items.Add("")
                PATH = "fitting\"
                On Error Resume Next
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0

            ' Same folder scan over the meter subfolder.
            Case "PDF_METER"
                LST.Items.Add("")
                PATH = "meter\"
                On Error Resume Next
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0


            ' Same folder scan over the pipe subfolder.
            Case "PDF_PIPE"
                LST.Items.Add("")
                PATH = "pipe\"
                On Error Resume Next
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0
            Case "PDF_REGULATOR"
                LST.Items.Add("")
                ' Here the wildcard limits the scan to .pdf files, unlike the folder-only paths
                ' above that list every file.
                PATH = "regulator\*.pdf"
                On Error Resume Next
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0

            Case "PDF_RELIEF"
                LST.Items.Add("")
                ' Relief sheets are also limited to .pdf files by the wildcard.
                PATH = "relief\*.pdf"
                On Error Resume Next
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0

            Case "PDF_VALVE"
                LST.Items.Add("")
                ' Folder-only path, so every normal file in the valve subfolder is listed.
                PATH = "valve\"
                On Error Resume Next
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0


            Case "PDF_WELL"
                LST.Items.Add("")
                ' Folder-only path, so every normal file in the well subfolder is listed.
                PATH = "well\"
                On Error Resume Next
                fname = Dir(SPEC_PATH & PATH, FileAttribute.Normal)
                Do While fname <> ""
                    FIN = 0
                    For I = 1 To LST_CNT
                        If fname = check(I) Then
                            FIN = 1
                            Exit For
                        End If
                    Next I
                    If FIN = 0 Then
                        LST.Items.Add(fname)
                        fname = Dir()
                    End If
                Loop
                On Error GoTo 0
            Case "PIPE"
                ' PLUT_OK gates the loop. Rows 1 to PID_CNT are scanned, and only rows whose
                ' DISPLAY is set are added, each carrying its row index.
                If PLUT_OK Then
                    With LST
                        For I = 1 To PID_CNT
                            If PIPE(I).DISPLAY Then
                                .Items.Add(New LISTITEM(MakeStr(PIPE(I).TYPE), I))
                            End If
                        Next I
                    End With
                End If
            Case "PIPE_LUT"
                On Error Resume Next
                ' Pipe material files (.ppf), listed without their extension.
                fname = Dir(PROP_PATH & "*.ppf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
            Case "PFS"
                On Error Resume Next
                ' Piping filter system files (.pfs), listed without their extension.
                fname = Dir(PROP_PATH & "*.pfs", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
            Case "REG"
                ' This loop runs to UBound(REG) rather than to a separate count, so every slot
                ' from 1 to the array's upper bound is scanned.
                If RLUT_OK Then
                    With LST
                        For I = 1 To UBound(REG)
                            If REG(I).DISPLAY Then
                                ' And evaluates both tests, and a regulator is listed only when
                                ' neither EQ_C nor EQ_F is 9, the table code. For example, EQ_C =
                                ' 0 with EQ_F = 9 is left out.
                                If REG(I).EQ_C <> 9 And REG(I).EQ_F <> 9 Then
                                    .Items.Add(New LISTITEM(MakeStr(REG(I).TYPE), I))
                                End If
                            End If
                        Next I
                    End With
                End If

            Case "REG_W_TABLES"
                ' Same as REG but without the equation-code test, so regulators using the table
                ' method are included.
                If RLUT_OK Then
                    With LST
                        For I = 1 To UBound(REG)
                            If REG(I).DISPLAY Then
                                .Items.Add(New LISTITEM(MakeStr(REG(I).TYPE), I))
                            End If
                        Next I
                    End With
                End If
            Case "REG_LUT"
                On Error Resume Next
                ' Regulator property files (.rpf), listed without their extension.
                fname = Dir(PROP_PATH & "*.rpf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
                ' *** SIZE_TABLE ***
            Case "REG_SIZE_TABLE"
                ' Starts with a blank row so that no size table is a valid choice. Only this
                ' branch and EFV_DAT add a blank row among the PROP_PATH lists.
                On Error Resume Next
                LST.Items.Add("")
                fname = Dir(PROP_PATH & "*.rtb", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
            Case "RLF"
                ' RVLUT_OK gates the loop. All RLF rows from 1 to UBound(RLF) with DISPLAY set are
                ' added, with their index as the value.
                If RVLUT_OK Then
                    With LST
                        For I = 1 To UBound(RLF)
                            If RLF(I).DISPLAY Then
                                .Items.Add(New LISTITEM(MakeStr(RLF(I).TYPE), I))
                            End If
                        Next I
                    End With
                End If
            Case "RELIEF_LUT"
                On Error Resume Next
                ' Relief valve property files use the .lpf extension, even though the branch is
                ' named RELIEF_LUT.
                fname = Dir(PROP_PATH & "*.lpf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
            Case "SIZE_GROUP"
                If PLUT_OK Then
                    ' Sizing ICK to PID_CNT leaves room for one distinct group per pipe, so N can
                    ' never pass its upper bound. Element 0 is not used.
                    ReDim ICK(PID_CNT)
                    N = 0
                    With LST
                        For I = 1 To PID_CNT
                            ' Only pipes with OPTI set contribute a group. Pipes that are not
                            ' flagged are ignored even when DISPLAY is set.
                            If PIPE(I).OPTI Then
                                FIN = 0
                                ' Linear search of the N groups already added. FIN ends as the
                                ' matching position, or stays 0 when the group is new.
                                For I1 = 1 To N
                                    If ICK(I1) = PIPE(I).GROUP Then
                                        FIN = I1
                                        Exit For
                                    End If
                                Next I1
                                ' *** Exclude those that is already added ***
                                If FIN = 0 Then
                                    N = N + 1
                                    ' Groups are listed in the order first seen, not sorted. The
                                    ' label is one-based and the value zero-based: pipes with
                                    ' groups 2, 0, 2 yield "Group-3" (value 2) and then "Group-1"
                                    ' (value 0).
                                    ICK(N) = PIPE(I).GROUP
                                    '*** Only until 99 GROUP ***
                                    .Items.Add(New LISTITEM("Group-" & Format(PIPE(I).GROUP + 1, ""), CShort(PIPE(I).GROUP)))
                                End If
                            End If
                        Next I
                    End With
                    ' Releases the scratch array once the distinct groups have been listed.
                    Erase ICK
                End If

            Case "SIZE_GROUP_ALL"
                ' A fixed 100 entries, independent of the pipe table: "Group-1" with value 0
                ' through "Group-100" with value 99, the same label scheme as SIZE_GROUP.
                For I = 0 To 99
                    LST.Items.Add(New LISTITEM("Group-" & Format(I + 1, ""), CShort(I)))
                Next I
            Case "VALVE"
                ' VLUT_OK gates the loop. Valve rows from 1 to UBound(VLV) with DISPLAY set are
                ' added, with their index as the value.
                If VLUT_OK Then
                    With LST
                        For I = 1 To UBound(VLV)
                            If VLV(I).DISPLAY Then
                                .Items.Add(New LISTITEM(MakeStr(VLV(I).TYPE), I))
                            End If
                        Next I
                    End With
                End If
            Case "VALVE_LUT"
                On Error Resume Next
                ' Valve property files (.vpf), listed without their extension.
                fname = Dir(PROP_PATH & "*.vpf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
            Case "WELL_LUT"
                On Error Resume Next
                ' Well property files (.wpf), listed without their extension.
                fname = Dir(PROP_PATH & "*.wpf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0

            Case "METER_LUT"
                On Error Resume Next
                ' Meter property files (.mpf), listed without their extension.
                fname = Dir(PROP_PATH & "*.mpf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
            Case "METER"
                ' Every displayed meter is listed regardless of STYLE. The METER_ branches below
                ' each keep a single STYLE.
                If MLUT_OK Then
                    With LST
                        For I = 1 To METER_CNT
                            If METER(I).DISPLAY Then
                                .Items.Add(New LISTITEM(MakeStr(METER(I).TYPE), I))
                            End If
                        Next I
                    End With
                End If
            Case "METER_D"
                ' STYLE 0, the code Diaphragm carries in EQ_METER.
                If MLUT_OK Then
                    With LST
                        For I = 1 To METER_CNT
                            If METER(I).DISPLAY Then
                                If METER(I).STYLE = 0 Then
                                    .Items.Add(New LISTITEM(MakeStr(METER(I).TYPE), I))
                                End If
                            End If
                        Next I
                    End With
                End If
            Case "METER_R"
                ' STYLE 1, the code Rotary carries in EQ_METER.
                If MLUT_OK Then
                    With LST
                        For I = 1 To METER_CNT
                            If METER(I).DISPLAY Then
                                If METER(I).STYLE = 1 Then
                                    .Items.Add(New LISTITEM(MakeStr(METER(I).TYPE), I))
                                End If
                            End If
                        Next I
                    End With
                End If
            Case "METER_T"
                ' STYLE 2, the code Turbine carries in EQ_METER.
                If MLUT_OK Then
                    With LST
                        For I = 1 To METER_CNT
                            If METER(I).DISPLAY Then
                                If METER(I).STYLE = 2 Then
                                    .Items.Add(New LISTITEM(MakeStr(METER(I).TYPE), I))
                                End If
                            End If
                        Next I
                    End With
                End If

            Case "METER_U"
                ' STYLE 6, the code UltraSonic carries in EQ_METER.
                If MLUT_OK Then
                    With LST
                        For I = 1 To METER_CNT
                            If METER(I).DISPLAY Then
                                If METER(I).STYLE = 6 Then
                                    .Items.Add(New LISTITEM(MakeStr(METER(I).TYPE), I))
                                End If
                            End If
                        Next I
                    End With
                End If

            Case "METER_P"
                ' STYLE 3, the code Pulse carries in EQ_METER.
                If MLUT_OK Then
                    With LST
                        For I = 1 To METER_CNT
                            If METER(I).DISPLAY Then
                                If METER(I).STYLE = 3 Then
                                    .Items.Add(New LISTITEM(MakeStr(METER(I).TYPE), I))
                                End If
                            End If
                        Next I
                    End With
                End If

            Case "METER_C"
                ' STYLE 4, the code Cone carries in EQ_METER.
                If MLUT_OK Then
                    With LST
                        For I = 1 To METER_CNT
                            If METER(I).DISPLAY Then
                                If METER(I).STYLE = 4 Then
                                    .Items.Add(New LISTITEM(MakeStr(METER(I).TYPE), I))
                                End If
                            End If
                        Next I
                    End With
                End If
            Case "METER_O"
                ' STYLE 5, the code Orifice carries in EQ_METER.
                If MLUT_OK Then
                    With LST
                        For I = 1 To METER_CNT
                            If METER(I).DISPLAY Then
                                If METER(I).STYLE = 5 Then
                                    .Items.Add(New LISTITEM(MakeStr(METER(I).TYPE), I))
                                End If
                            End If
                        Next I
                    End With
                End If

            Case "EFV_LUT"
                On Error Resume Next
                ' EFV_LUT lists .epf files, while EFV_DAT below lists .efv files and adds a
                ' leading blank row. The two branches read different extensions.
                fname = Dir(PROP_PATH & "*.epf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0

            Case "EFV"
                ' ELUT_OK gates the loop over rows 1 to EFV_CNT, adding displayed rows with their
                ' index as the value.
                If ELUT_OK Then
                    With LST
                        For I = 1 To EFV_CNT
                            If EFV(I).DISPLAY Then
                                .Items.Add(New LISTITEM(MakeStr(EFV(I).TYPE), I))
                            End If
                        Next I
                    End With
                End If
            Case "EFV_DAT"
                On Error Resume Next
                LST.Items.Add("")
                fname = Dir(PROP_PATH & "*.efv", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
            ' Loading anode material for cathodes
            Case "ANODE_LUT"
                On Error Resume Next
                ' Anode property files (.apf), listed without their extension.
                fname = Dir(PROP_PATH & "*.apf", FileAttribute.Normal)
                Do While fname <> ""
                    LST.Items.Add(Left(fname, Len(fname) - 4))
                    fname = Dir()
                Loop
                On Error GoTo 0
                ' Loading anode material for cathodes
            Case "ANODE"
                ' ALUT_OK gates the loop over rows 1 to ANO_CNT, adding displayed anodes with
                ' their index as the value.
                If ALUT_OK Then
                    With LST
                        For I = 1 To ANO_CNT
                            If ANODE(I).DISPLAY Then
                                .Items.Add(New LISTITEM(MakeStr(ANODE(I).TYPE), I))
                            End If
                        Next I
                    End With
                End If
            Case "ANODE_MTRL"
                With LST
                    ' The blank row with code 0 stands for no material. "Other" jumps to code 99,
                    ' so the codes are not contiguous and must not be used as a row index.
                    .Items.Add(New LISTITEM("", 0))
                    .Items.Add(New LISTITEM("Aluminum", 1))
                    .Items.Add(New LISTITEM("Cast Iron", 2))
                    .Items.Add(New LISTITEM("Graphite", 3))
                    .Items.Add(New LISTITEM("Magnesium", 4))
                    .Items.Add(New LISTITEM("Platinum", 5))
                    .Items.Add(New LISTITEM("Steel", 6))
                    .Items.Add(New LISTITEM("Zinc Type 1", 7))
                    .Items.Add(New LISTITEM("Zinc Type 2", 8))
                    .Items.Add(New LISTITEM("Other", 99))
                End With
        End Select


    End Sub

End Module
