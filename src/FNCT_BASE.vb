Module FNCT_BASE
    Public Const PP_CNT As Short = 23
    ''' <summary>
    ''' Set_Base_Props fills this field, SET_BASE_BP_OK and SET_BASE_CONVERT just before it opens
    ''' SetBaseCond as a modal dialog, so the dialog can take the starting values, the flag and the
    ''' conversion choice from them.
    ''' </summary>
    Public SET_BASE_BP As FNCT_PROP.BASE_PROP
    Public SET_BASE_BP_OK As Short
    Public SET_BASE_CONVERT As Short

    ''' <summary>
    ''' Reads the GC40 file layout: a leading string, five Short values that are only skipped, then
    ''' PB, TB, V, SG and CPCV, then the three unit names and the property file name. PA_FACT is
    ''' never read here; Get_Base_Vars computes it afterwards, and only when converting.
    ''' </summary>
    Public Sub Get_GC40_Base(ByRef DATAFILE As String, ByRef PB As Single,
                            ByRef PBUS As String, ByRef PA_FACT As Single, ByRef TB As Single,
                            ByRef TBUS As String, ByRef V As Single, ByRef VUS As String,
                            ByRef SG As Single, ByRef CPCV As Single, ByRef prp As String)
        Dim com(4) As Short, fnum As Short, i As Short, D As String = ""
        ' If the file is missing or a record is short, no error is raised, and every field that
        ' could not be read keeps the value the caller passed in.
        On Error Resume Next
        fnum = FreeFile()
        FileOpen(fnum, DATAFILE, OpenMode.Input)
        Input(fnum, D)
        ' The com array has bounds 0 to 4, so this loop reads and discards exactly five values.
        For i = 0 To UBound(com)
            Input(fnum, com(i))
        Next i

        Input(fnum, PB)
        Input(fnum, TB)
        Input(fnum, V)
        Input(fnum, SG)
        Input(fnum, CPCV)
        Input(fnum, PBUS)
        Input(fnum, TBUS)
        Input(fnum, VUS)

        Input(fnum, prp)
        FileClose(fnum)
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Reads the values straight from the controls of the open SetBaseCond dialog, so it needs that
    ''' form to exist. Get_Base_Props checks this first. PA_FACT is always derived from the pressure
    ''' unit here, even when no conversion is asked for.
    ''' </summary>
    Public Function Get_Base_Form(ByRef CONVERT As Short, ByRef GP As FNCT_PROP.BASE_PROP) As Short

        Get_Base_Form = 0
        GP.PBUS = SetBaseCond.UNIT_LST_PUS.Text
        GP.PA_FACT = Calc_Fact("PUS", GP.PBUS, 0)
        GP.PB = CVal(SetBaseCond.DAT_P.Text)
        GP.TBUS = SetBaseCond.UNIT_LST_TUS.Text
        GP.TB = CVal(SetBaseCond.DAT_T.Text)
        GP.VUS = SetBaseCond.UNIT_LST_VUS.Text
        GP.V = CVal(SetBaseCond.DAT_VIS.Text)
        GP.SG = CVal(SetBaseCond.DAT_SG.Text)
        GP.CPCV = CVal(SetBaseCond.DAT_SHR.Text)
        GP.HVUS = SetBaseCond.UNIT_LST_HVUS.Text
        GP.HV = CVal(SetBaseCond.DAT_HV.Text)
        GP.PRP = SetBaseCond.LST_FILE.Text
        ' Multiplies pressure, viscosity and heating value by the factor for their units, and
        ' turns temperature into "R" through Calc_T. With a factor of 2, an entered pressure of 50
        ' becomes 100.
        If CONVERT <> 0 Then
            GP.PB = GP.PB * GP.PA_FACT
            GP.TB = Calc_T(GP.TBUS, "R", CDbl(GP.TB))
            GP.V = Calc_Fact("VUS", GP.VUS, 0) * GP.V
            GP.HV = Calc_Fact("HVUS", GP.HVUS, 0) * GP.HV
        End If
        ' Both method codes come from the item data of the chosen list entry, not from its
        ' position or its text.
        GP.PATM_METHOD = Get_List_Itemdata(SetBaseCond.LST_PATM)
        GP.Z_METHOD = Get_List_Itemdata(SetBaseCond.LST_ZF)

        ' A successful read gives -1 here and 1 from the file path, and both are non-zero;
        ' failures give 0.
        Return -1

    End Function
    ''' <summary>
    ''' Gives the display name for a stored atmospheric-pressure code. A code with no Case keeps the
    ''' first assignment, and VB turns that 0 into the text "0".
    ''' </summary>
    Public Function Get_Patm_Method(ByRef STYLE As Short) As String
        Get_Patm_Method = 0
        Select Case STYLE
            Case 0
                Get_Patm_Method = "None"
            Case 1

                Get_Patm_Method = "International School of Hydrocarbon Measurement" & " " & "(ISHM) - Modified"
            Case 2
                Get_Patm_Method = "Handbook Of Chemistry & Physics"
            Case 3
                Get_Patm_Method = "American Gas Association" & " " & "(AGA)"
            Case 4
                Get_Patm_Method = "Public Service of Colorado" & " " & "(PSCO)"
            Case 5
                Get_Patm_Method = "National Oceanic And Atmospheric" & " " & "Administration" & " " & "(NOAA) - 1976"
            Case 6
                Get_Patm_Method = "International School of Hydrocarbon Measurement" & " " & "(ISHM)"
            Case 7
                Get_Patm_Method = "American Society Heating Refrigeration" & " " & "and Air Conditioning Engineers" & " " & "(ASHRAE) - 2009"
            Case 11
                Get_Patm_Method = "None - Entered Value"

        End Select

    End Function
    ''' <summary>
    ''' Codes with no Case, such as 9, 15 or 0, give "None".
    ''' </summary>
    Public Function Get_Z_Method(ByRef IDX As Short) As String
        Select Case IDX
            Case 1
                Get_Z_Method = "AGA8-92-Detailed"
            Case 2
                Get_Z_Method = "AGA8-92-Gross-1"
            Case 3
                Get_Z_Method = "AGA8-92-Gross-2"

            Case 4
                Get_Z_Method = "AGA-NX19-Standard"
            Case 5
                Get_Z_Method = "AGA-NX19-Analysis"
            Case 6
                Get_Z_Method = "AGA-NX19-Methane/Gravity"
            Case 7
                Get_Z_Method = "AGA-NX19-Heating Value"

            Case 8
                Get_Z_Method = "GPSA"

            Case 10
                Get_Z_Method = "GERG-88"
            Case 11
                Get_Z_Method = "None - Entered"

            Case 12
                Get_Z_Method = "GPA 2172-09 (Simple)"
            Case 13
                Get_Z_Method = "GPA 2172-09 (Rigorous)"

            Case 14
                Get_Z_Method = "AGA8-17-GERG 2008"

            Case 16
                Get_Z_Method = "AGA8-17-Detailed"
            Case 17
                Get_Z_Method = "AGA8-17-Gross-0"
            Case 18
                Get_Z_Method = "AGA8-17-Gross-1"
            Case 19
                Get_Z_Method = "AGA8-17-Gross-2"
            Case 20
                Get_Z_Method = "AGA8-17-Gross-3"

            Case 21
                Get_Z_Method = "ISO 6979-16"

            Case Else
                Get_Z_Method = "None"

        End Select

    End Function
    ''' <summary>
    ''' Maps a name back to a code only for the first nine entries of Get_Z_Method. Any other name
    ''' gives 0. For example, Get_Z_Method(10) gives "GERG-88", and that name maps back to 0 here.
    ''' </summary>
    Public Function Get_Z_Idx(ByRef IDX_STR As String) As Short
        Select Case IDX_STR
            Case "None"
                Get_Z_Idx = 0
            Case "AGA8-92-Detailed"
                Get_Z_Idx = 1
            Case "AGA8-92-Gross-1"
                Get_Z_Idx = 2
            Case "AGA8-92-Gross-2"
                Get_Z_Idx = 3

            Case "AGA-NX19-Standard"
                Get_Z_Idx = 4
            Case "AGA-NX19-Analysis"
                Get_Z_Idx = 5
            Case "AGA-NX19-Methane/Gravity"
                Get_Z_Idx = 6
            Case "AGA-NX19-Heating Value"
                Get_Z_Idx = 7

            Case "GPSA"
                Get_Z_Idx = 8

            Case Else
                Get_Z_Idx = 0
        End Select

    End Function
    ''' <summary>
    ''' While the dialog is open, its current, unsaved control values are used. Otherwise the saved
    ''' file is read.
    ''' </summary>
    Public Function Get_Base_Props(ByRef CONVERT As Short, ByRef GP As FNCT_PROP.BASE_PROP) As Short
        Get_Base_Props = 0

        If APPFORM(3).OPEN <> 0 Then
            Get_Base_Props = Get_Base_Form(CONVERT, GP)
        Else
            Get_Base_Props = Get_Base_Vars(CONVERT, GP)
        End If
    End Function
    ''' <summary>
    ''' Clears PATM_METHOD, Z_METHOD, HV, HVUS and SG_REAL first, because the GC40 reader never sets them.
    ''' Without this, values from an earlier call would carry over.
    ''' </summary>
    Public Function Get_Base_Vars(ByRef CONVERT As Short, ByRef GP As FNCT_PROP.BASE_PROP) As Short
        Dim DATAFILE As String, D As String = ""
        On Error Resume Next
        GP.PATM_METHOD = 0
        GP.Z_METHOD = 0
        GP.HV = 0
        GP.HVUS = ""
        GP.SG_REAL = 0
        DATAFILE = "SetBaseCond"
        ' Get_INI returns the version tag of the file, and that tag picks the reader. An empty tag
        ' is treated as a missing file.
        Select Case Get_INI(DATAFILE)

            Case "GC40_BASE"
                Get_GC40_Base(DATAFILE, GP.PB, GP.PBUS,
                            GP.PA_FACT, GP.TB, GP.TBUS,
                            GP.V, GP.VUS, GP.SG, GP.CPCV, GP.PRP)
            Case "GC50_BASE"
                Call Get_GC50_Base(DATAFILE, GP)
            Case "GC60_BASE"
                Call Get_GC60_Base(DATAFILE, GP)
            Case ""
                MsgBox("Missing Base Conditions File.", MsgBoxStyle.Critical, "LantaNia Error...")
                Return (0)
            Case Else

                MsgBox("Incorrect Version Base Conditions File.", MsgBoxStyle.Critical, "LantaNia Error...")
                Return 0

        End Select
        ' PA_FACT is recomputed from the unit name because none of the file readers store it.
        If CONVERT <> 0 Then
            GP.PA_FACT = Calc_Fact("PUS", GP.PBUS, 0)
            GP.PB = GP.PB * GP.PA_FACT
            GP.TB = Calc_T(GP.TBUS, "R", CDbl(GP.TB))
            GP.V = Calc_Fact("VUS", GP.VUS, 0) * GP.V
            GP.HV = Calc_Fact("HVUS", GP.HVUS, 0) * GP.HV
        End If
        On Error GoTo 0
        Return 1
    End Function

    ''' <summary>
    ''' Reads the GC50 layout: a leading value, the rest of that line, and two counts that set how
    ''' many Short values are skipped. The same fields as GC60 follow in the same order.
    ''' </summary>
    Public Sub Get_GC50_Base(ByRef DATAFILE As String, ByRef GP As FNCT_PROP.BASE_PROP)
        Dim i As Short, com As Short, fnum As Short, D As String = ""
        Dim CNT1 As Short, CNT2 As Short
        On Error Resume Next
        fnum = FreeFile()
        FileOpen(fnum, DATAFILE, OpenMode.Input)
        Input(fnum, D)
        D = LineInput(fnum)
        Input(fnum, CNT1)
        Input(fnum, CNT2)

        ' Reads CNT2 + 1 values. For example, with CNT2 = 3 it skips four values, and with CNT2 =
        ' -1 it skips none.
        For i = 0 To CNT2
            Input(fnum, com)
        Next i
        ' This run starts at 100, so with CNT1 = 102 it skips three values, and with any CNT1
        ' below 100 it skips none.
        For i = 100 To CNT1
            Input(fnum, com)
        Next i
        Input(fnum, GP.PB)
        Input(fnum, GP.TB)
        Input(fnum, GP.V)
        Input(fnum, GP.SG)
        Input(fnum, GP.CPCV)
        Input(fnum, GP.HV)
        Input(fnum, GP.PBUS)
        Input(fnum, GP.TBUS)
        Input(fnum, GP.VUS)
        Input(fnum, GP.HVUS)

        Input(fnum, GP.PRP)
        Input(fnum, GP.PATM_METHOD)
        Input(fnum, GP.Z_METHOD)
        Input(fnum, GP.SG_REAL)
        FileClose(fnum)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' ShowDialog is modal, so this returns only after SetBaseCond closes. The three module fields
    ''' must be set before the dialog starts.
    ''' </summary>
    Public Sub Set_Base_Props(ByRef CONVERT As Short, ByRef BP As FNCT_PROP.BASE_PROP)
        SET_BASE_BP = BP
        SET_BASE_BP_OK = 1
        SET_BASE_CONVERT = CONVERT
        SetBaseCond.ShowDialog()

    End Sub
    ''' <summary>
    ''' Fills display strings straight from the GC60 file; any other version tag shows an error and
    ''' returns 0. Each number is printed as stored, in its own units, and the unit name is then
    ''' added after the number.
    ''' </summary>
    Public Function Get_Base_Vars_For_Printing(ByRef PB_STR As String, ByRef TB_STR As String, ByRef V_STR As String,
                                                ByRef HV_STR As String, ByRef G_STR As String, ByRef CPCV_STR As String,
                                                ByRef prp As String, ByRef PATM_METHOD_STR As String, ByRef Z_METHOD_STR As String) As Short
        Dim DATAFILE As String, D As String = ""
        Dim GP As BASE_PROP
        Dim DEC() As Short = {FNCT_DEC.DEC(DEC_P).CNT, FNCT_DEC.DEC(DEC_TMP).CNT, FNCT_DEC.DEC(DEC_MU).CNT, FNCT_DEC.DEC(DEC_SG).CNT, FNCT_DEC.DEC(DEC_SG).CNT}

        On Error GoTo filerr
        Get_Base_Vars_For_Printing = 0
        DATAFILE = "SetBaseCond"
        Select Case Get_INI(DATAFILE)

            Case "GC60_BASE"
                Get_GC60_Base(DATAFILE, GP)
            Case ""
                MsgBox("Missing Base Conditions File.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Function
            Case Else

                MsgBox("Incorrect Version Base Conditions File.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Function
        End Select

        G_STR = Format(GP.SG, FDec(DEC(3)))
        ' A non-zero SG_REAL marks the gravity as a real-gas value, and the printout says so.
        If (GP.SG_REAL <> 0) Then G_STR = G_STR & "   ** Real Gas Value"
        CPCV_STR = Format(GP.CPCV, FDec(DEC(4)))

        PB_STR = Format(GP.PB, FDec(DEC(0))) & " " & GP.PBUS
        TB_STR = Format(GP.TB, FDec(DEC(1))) & " " & GP.TBUS
        V_STR = Format(GP.V, FDec(DEC(2))) & " " & GP.VUS
        HV_STR = Format(GP.HV, FDec(DEC(2))) & " " & GP.HVUS
        prp = GP.PRP
        PATM_METHOD_STR = Get_Patm_Method(GP.PATM_METHOD)
        Z_METHOD_STR = Get_Z_Method(GP.Z_METHOD)
        Get_Base_Vars_For_Printing = 1
' Successful runs pass through this label to restore normal error handling before they return.
exit_print:
        On Error GoTo 0
        Exit Function

filerr:
        MsgBox("Bad Base Conditions File.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume exit_print
    End Function
    ''' <summary>
    ''' Reads the GC60 layout: a leading value, the rest of that line, then fixed-order fields. This
    ''' order must match the order in which the file was written, since Input reads by position.
    ''' </summary>
    Public Sub Get_GC60_Base(ByRef DATAFILE As String, ByRef GP As FNCT_PROP.BASE_PROP)
        Dim D As String = ""
        Dim fnum As Short
        On Error Resume Next
        fnum = FreeFile()
        FileOpen(fnum, DATAFILE, OpenMode.Input)
        Input(fnum, D)
        D = LineInput(fnum)
        Input(fnum, GP.PB)
        Input(fnum, GP.TB)
        Input(fnum, GP.V)
        Input(fnum, GP.SG)
        Input(fnum, GP.CPCV)
        Input(fnum, GP.HV)
        Input(fnum, GP.PBUS)
        Input(fnum, GP.TBUS)
        Input(fnum, GP.VUS)
        Input(fnum, GP.HVUS)

        Input(fnum, GP.PRP)
        Input(fnum, GP.PATM_METHOD)
        Input(fnum, GP.Z_METHOD)
        Input(fnum, GP.SG_REAL)
        FileClose(fnum)
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' When PREF(9) is set, the base conditions are reloaded without conversion. When PREF(7) is
    ''' set, gas properties are then loaded from the named property file. The reload runs first, so
    ''' the second step uses the fresh PRP.
    ''' </summary>
    Public Sub Ck_Base_Prefs(ByRef GP As FNCT_PROP.BASE_PROP)
        Dim CONVERT As Short

        If PREF(PREF_IDX_APPLY_BASE) <> 0 Then
            CONVERT = 0
            Get_Base_Props(CONVERT, GP)
        End If
        If PREF(PREF_IDX_UPDATE_GP) <> 0 Then
            ' UCase makes "none", "None" and "NONE" all skip the property load, just as a blank
            ' name does.
            Select Case UCase(GP.PRP)
                Case "NONE", ""
                Case Else
                    CONVERT = 0
                    Get_GP(CONVERT, GP.PRP, GP.PP, GP.HV, GP.HVUS, GP.V, GP.VUS, GP.SG, GP.SG_REAL, GP.CPCV, 0)
            End Select

        End If
    End Sub

End Module
