Partial Friend Class CalcExternal
    Inherits System.Windows.Forms.Form
#Region "Calculate Surface PPIs"
    ''' <summary>
    ''' Reads every input and scales it by its unit factor from Calc_Fact. It rejects bad values,
    ''' then gets soil and live-load pressures, deflection, crush stress and the buckling and crown
    ''' limits from FNCT_PPI. Results are divided back into the user's units for the grid. Any
    ''' runtime error jumps to the handler, which shows one generic message.
    ''' </summary>
    Public Sub Calc_PPI_Ext() '9.7.02
        Dim SOD, STH, SID, SROUGH, SL, SW, SF, SPU As Single
        Dim ConvPUS As Single, ConvLBUS As Single
        Dim PS As Short
        Dim BEG_UNITS, FindStr, Result_Str, DUS_Str As String
        Dim CYS_V, SMYS_V, MOE_V, DAT_WDD, DAT_BLT, PPI_WD_V As Single
        Dim PSMYS_V As Single
        Dim P_V, DEPTH_V, DEPTH_UNITS, WATER_V, NSM_V As Single
        Dim AREA_V, FILL1_V, FILL2_V, LOAD_V, COMBINE_V, DAT_DEFLECT, DAT_CRUSH As Single
        Dim DAT_CRUSH_L, DAT_BUCKLING, DAT_CROWN, DAT_SN_W, DAT_SN_L As Single
        Dim Lead_Str As String = ""
        On Error GoTo Calc_PPI_Ext_Err    '3.31.03
        DUS_Str = UNIT_LST_DUS.Text
        ' SL is the diameter/thickness unit factor; the deflection result and its limit are
        ' divided by it again for display.
        SL = FNCT_CALCFACT.Calc_Fact("DUS", DUS_Str, 0)
        FindStr = DAT_LST_OD.Text
        ' When Find_D returns False, the OD text itself is parsed as a number, and both OD and
        ' thickness are scaled by SL.
        If Not FNCT_PROP.Find_D(FindStr, SOD, STH, SID, SROUGH, 0, 0) Then
            SOD = FNCT_CVAL.CVal(FindStr) * SL
            STH = FNCT_CVAL.CVal(DAT_THICK.Text) * SL
        End If
        ' SPU comes from the SMYS unit list and is shared by CYS, MOE and SMYS. The crush stress
        ' and allowable stress are divided by it for display, while pressures use ConvPUS instead.
        SPU = FNCT_CALCFACT.Calc_Fact("PUS", (UNIT_LST_SMYS.Text), 0)
        CYS_V = FNCT_CVAL.CVal(DAT_CYS.Text) * SPU
        MOE_V = FNCT_CVAL.CVal(DAT_MOE.Text) * SPU
        ConvPUS = FNCT_CALCFACT.Calc_Fact("PUS", (UNIT_LST_PUS.Text), 0)
        P_V = FNCT_CVAL.CVal(DAT_P.Text) * ConvPUS
        SMYS_V = FNCT_CVAL.CVal(DAT_SMYS.Text) * SPU
        ' The LUS-scaled width is multiplied by 12, giving inches as marked, so it can be compared
        ' with the outside diameter in the width check.
        DAT_WDD = FNCT_CVAL.CVal(DAT_WIDTH.Text) * FNCT_CALCFACT.Calc_Fact("LUS", (UNIT_LST_WIDTH.Text), 0) * 12# 'In.
        ' Kept separately because the offset distance uses it too, and the minimum-depth message
        ' divides by it to show the limit in the user's depth units.
        DEPTH_UNITS = FNCT_CALCFACT.Calc_Fact("LUS", (UNIT_LST_DEPTH.Text), 0)
        DEPTH_V = FNCT_CVAL.CVal(DAT_DEPTH.Text) * DEPTH_UNITS
        WATER_V = FNCT_CVAL.CVal(DAT_WATER.Text) * FNCT_CALCFACT.Calc_Fact("LUS", (UNIT_LST_WATER.Text), 0)
        ' Water height becomes height above the pipe depth, floored at zero. For example, water 10
        ' and depth 6 give 4, while water 4 and depth 6 give -2, clamped to 0.
        WATER_V = WATER_V - DEPTH_V
        If WATER_V < 0 Then WATER_V = 0
        FILL1_V = FNCT_CVAL.CVal(DAT_FILL1.Text) * FNCT_CALCFACT.Calc_Fact("DENSITY_WT", (UNIT_LST_FILL1.Text), 0)

        ' The FILL2 unit factor also scales NSM, so NSM is taken in whatever unit FILL2 is set to.
        ' Both are soil moduli, and Setup_PPI fills that list with pressure units.
        SF = FNCT_CALCFACT.Calc_Fact("PUS", (UNIT_LST_FILL2.Text), 0)
        FILL2_V = FNCT_CVAL.CVal(DAT_FILL2.Text) * SF
        NSM_V = FNCT_CVAL.CVal(DAT_NSM.Text) * SF
        ' Impact selection from the list's item data; only the below-grade and road routines
        ' receive it.
        PS = FNCT_LIST.Get_List_Itemdata(LST_IMPACT)
        Select Case CALC_METHOD 'An offset to a multiple wheel load is obtained by taking
            '1/2 the distance between the sets of axles. In addition, an offset to a
            'single wheel load running along the pipeline is obtained by taking 1/2 the
            'width of the wheel print dimension. This is because the pipe feels the
            'effects of the wheels in a distributed manner according to the width
            'of the wheel. Therefore, the critical portion of pipe is usually at least
            '1/2 the width of the wheel print or half the distance between 2 wheel loads.
            Case 6 'External Pressure Pipe Load
                ' For method 6 the full entered distance is the offset, with no halving.
                DAT_CRUSH_L = FNCT_CVAL.CVal(DAT_DIST.Text) * DEPTH_UNITS
            Case Else 'Below Grade, Road Crossing
                If OPT_ROAD.Checked = True Then 'Perpendicular to Road : wheels rolling along the pipeline
                    ' -1 marks wheels rolling along the pipeline and is passed as-is to Calc_PPI_B
                    ' under method 2. The non-negative offset check runs only for method 6.
                    DAT_CRUSH_L = -1
                Else
                    ' Half the entered spacing, so a spacing of 6 gives an offset of 3.
                    DAT_CRUSH_L = FNCT_CVAL.CVal(DAT_DIST.Text) * DEPTH_UNITS / 2# 'Multiple wheel loads
                End If
        End Select
        ' The meaning of AREA_V depends on the method. It is a length for method 4 and a contact
        ' length for method 6, using the unit shown in UNITS_PPI_LEN. Otherwise it is an area
        ' divided by 144 (12 squared), so an entry of 144 in base units becomes 1.
        AREA_V = FNCT_CVAL.CVal(DAT_AREA.Text)
        Select Case CALC_METHOD
            Case 4 'LENGTH COMPRESSION
                AREA_V = AREA_V * FNCT_CALCFACT.Calc_Fact("LUS", (UNIT_LST_AREA.Text), 0)
            Case 6 'EXTERNAL PRESSURE ON A PIPE
                AREA_V = AREA_V * FNCT_CALCFACT.Calc_Fact("LUS", (UNITS_PPI_LEN.Text), 0)
            Case Else
                AREA_V = AREA_V * FNCT_CALCFACT.Calc_Fact("AUS", (UNIT_LST_AREA.Text), 0) / 144
        End Select
        ' Contact width; it is validated and used only for method 6.
        PPI_WD_V = FNCT_CVAL.CVal(DAT_PPI_WD.Text)
        PPI_WD_V = PPI_WD_V * FNCT_CALCFACT.Calc_Fact("LUS", (UNITS_PPI_WD.Text), 0)  '7.4.2005
        ConvLBUS = FNCT_CALCFACT.Calc_Fact("WTUS", (UNIT_LST_LOAD.Text), 0)
        LOAD_V = FNCT_CVAL.CVal(DAT_LOAD.Text) * ConvLBUS
        COMBINE_V = FNCT_CVAL.CVal(DAT_COMBINE.Text) * ConvPUS
        ' Unitless safety factor. It must be positive because the deflection limit and the
        ' allowable compressive stress are divided by it.
        PSMYS_V = FNCT_CVAL.CVal(DAT_PSMYS.Text)
        ' Fixed at "ST", so every `<> "D"`, `<> "T"`, `<> "H"` and `<> "W"` test below is true and
        ' each check always runs.
        BEG_UNITS = "ST"
        If SOD <= 0 And BEG_UNITS <> "D" Then
            MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_LST_OD.Focus()
            Exit Sub
        End If
        If STH <= 0 And BEG_UNITS <> "T" Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_THICK.Focus()
            Exit Sub
        End If
        ' Depth must exceed the larger of 1.4999 and SOD/12. A 24 OD gives 2, so a depth of 2 is
        ' rejected, while a 12 OD gives 1, so 1.4999 is the floor.
        SW = 1.4999
        If SW < SOD / 12 Then SW = SOD / 12
        If DEPTH_V <= SW And BEG_UNITS <> "H" Then
            MsgBox("Unacceptable Depth Value - The Value Must Be Greater Than " & Format(SW / DEPTH_UNITS, FNCT_APP.FDec(FNCT_DEC.DEC(9).CNT + 1)) & " " & Lead_Str & ".", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB.SelectedIndex = 1
            DAT_DEPTH.Focus()
            Exit Sub
        End If
        ' The trench or bore width must be at least the outside diameter, both in inches.
        If DAT_WDD < SOD And BEG_UNITS <> "W" Then
            MsgBox("Unacceptable Trench/Bore Width Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            TB.SelectedIndex = 1
            DAT_WIDTH.Focus()
            Exit Sub
        End If
        If PSMYS_V <= 0 Then
            MsgBox("Unacceptable Safety Factor Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_PSMYS.Focus()
            Exit Sub
        End If
        ' These checks depend on the method and all send the user to the third tab. Below grade
        ' needs none of these inputs.
        Select Case CALC_METHOD
            Case 2 'BELOW GRADE 
                'No values are mandatory
            Case 6 'EXTERNAL PRESSURE ON A PIPE
                If AREA_V <= 0 Then
                    MsgBox("Unacceptable Contact Length Value - The Value Must Be Greater Than 0.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    TB.SelectedIndex = 2
                    DAT_AREA.Focus()
                    Exit Sub
                End If
                If PPI_WD_V <= 0 Then
                    MsgBox("Unacceptable Contact Width Value - The Value Must Be Greater Than 0.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    TB.SelectedIndex = 2
                    DAT_PPI_WD.Focus()
                    Exit Sub
                End If
                If DAT_CRUSH_L < 0 Then
                    MsgBox("Unacceptable Offset Value - The Value Must Be Greater Than Or Equal To 0.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    TB.SelectedIndex = 2
                    DAT_DIST.Focus()
                    Exit Sub
                End If
            Case Else
                If AREA_V <= 0 Then
                    MsgBox("Unacceptable " & FNCT_PRINT.Get_Print_Lbl(LBL_AREA.Text) & " Value - The Value Must Be Greater Than 0.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    TB.SelectedIndex = 2
                    DAT_AREA.Focus()
                    Exit Sub
                End If
        End Select
        FNCT_APP.Set_App_Wait(-1)
        ' Live-load pressure for the chosen method; any other method leaves DAT_SN_L at its
        ' default 0.
        Select Case CALC_METHOD
            Case 2 'Below
                DAT_SN_L = FNCT_PPI.Calc_PPI_B(DAT_CRUSH_L, DEPTH_V, LOAD_V, PS)
            Case 3 'Road
                DAT_SN_L = FNCT_PPI.Calc_PPI_T(AREA_V, DEPTH_V, LOAD_V, PS)
            Case 4
                DAT_SN_L = FNCT_PPI.Calc_PPI_S(2, AREA_V, 0, DEPTH_V, LOAD_V)
                ' Method 4 adds the value at offset 0 to twice the value at offset 5, all at width
                ' 2: total = S(0) + 2×S(5).
                DAT_SN_L = DAT_SN_L + FNCT_PPI.Calc_PPI_S(2, AREA_V, 5, DEPTH_V, LOAD_V) * 2 '7.24.2005
            Case 6 'EXTERNAL PRESSURE ON A PIPE
                DAT_SN_L = FNCT_PPI.Calc_PPI_S(PPI_WD_V, AREA_V, DAT_CRUSH_L, DEPTH_V, LOAD_V)
        End Select
        ' Soil pressure depends only on depth and the FILL1 weight. The total external pressure is
        ' soil plus live, and this total replaces whatever was read from DAT_COMBINE.
        DAT_SN_W = FNCT_PPI.Calc_PPI_Soil(DEPTH_V, FILL1_V)
        COMBINE_V = DAT_SN_W + DAT_SN_L
        ' DAT_BLT goes in at zero. After this call its value serves as the deflection limit for
        ' the scaling and the row 7 check below.
        DAT_DEFLECT = FNCT_PPI.Calc_PPI_Deflection(SOD, STH, DAT_WDD, DAT_SN_W, DAT_SN_L, MOE_V, FILL2_V, NSM_V, DAT_BLT)
        DAT_CRUSH = FNCT_PPI.Calc_PPI_Wall_Crush(SOD, STH, DAT_SN_W, DAT_SN_L)
        DAT_BUCKLING = FNCT_PPI.Calc_PPI_Buckle_Limit(PSMYS_V, DEPTH_V, WATER_V, MOE_V, FILL2_V, SOD, STH)
        DAT_CROWN = FNCT_PPI.Calc_PPI_Crown_Limit(PSMYS_V, DEPTH_V, SOD, STH, FILL1_V, SMYS_V)
        ' Allowables are reduced by the safety factor. A factor of 1.5 on a CYS of 30000 gives
        ' 20000, which is then used in the crush check. The buckling and crown routines receive
        ' the factor directly instead.
        DAT_BLT = DAT_BLT / PSMYS_V
        CYS_V = CYS_V / PSMYS_V 'Apply To Combined Stress
        ' The net pressure goes back into the input box in the user's pressure units. For example,
        ' soil 10, live 5 and internal 3 give 12.
        DAT_COMBINE.Text = Format((COMBINE_V - P_V) / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR)
        ' Pressures are divided by ConvPUS, stress by SPU and deflection by SL to return to
        ' display units. Rows 4 to 7 compare against a limit and colour the verdict with 255 when
        ' it is Excessive. Nine rows are allocated but only rows 0 to 7 are written.
        Select Case CALC_METHOD
            Case 2, 3, 4, 6
                With GRD
                    .RowCount = 9
                    .Rows(0).Cells(0).Value = "Pressure - Due To Soil Load"
                    .Rows(0).Cells(1).Value = Format(DAT_SN_W / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR)
                    .Rows(0).Cells(2).Value = "N/A"
                    .Rows(1).Cells(0).Value = "Pressure - Due To Live Load"
                    .Rows(1).Cells(1).Value = Format(DAT_SN_L / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR)
                    .Rows(1).Cells(2).Value = "N/A"
                    .Rows(2).Cells(0).Value = "Pressure - Total External"
                    .Rows(2).Cells(1).Value = Format(COMBINE_V / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR)
                    .Rows(2).Cells(2).Value = "N/A"
                    .Rows(3).Cells(0).Value = "Pressure - Internal"
                    .Rows(3).Cells(1).Value = Format(P_V / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR)
                    .Rows(3).Cells(2).Value = "N/A"

                    .Rows(4).Cells(0).Value = "Pressure - Total Combined (For Wall Buckling)"
                    .Rows(4).Cells(1).Value = Format((COMBINE_V - P_V) / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR)
                    ' Internal pressure offsets the external load, so the net value is tested, and
                    ' it must be strictly below the limit to pass.
                    If COMBINE_V - P_V < DAT_BUCKLING Then
                        Result_Str = "OK"
                        .Rows(4).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                    Else
                        Result_Str = "Excessive"
                        .Rows(4).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(255)
                    End If
                    .Rows(4).Cells(2).Value = Format(DAT_BUCKLING / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & Result_Str

                    .Rows(5).Cells(0).Value = "Pressure - Total Combined (For Crown Strength)"
                    .Rows(5).Cells(1).Value = Format((COMBINE_V - P_V) / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR)
                    If COMBINE_V - P_V < DAT_CROWN Then
                        Result_Str = "OK"
                        .Rows(5).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                    Else
                        Result_Str = "Excessive"
                        .Rows(5).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(255)
                    End If
                    .Rows(5).Cells(2).Value = Format(DAT_CROWN / ConvPUS, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & Result_Str

                    .Rows(6).Cells(0).Value = "Compressive Stress - Total Combined "
                    .Rows(6).Cells(1).Value = Format(DAT_CRUSH / SPU, FNCT_DEC.DEC(33).FORMAT_STR)
                    ' The crush stress is compared with the yield already reduced by the safety
                    ' factor, and it too must be strictly below the limit.
                    If DAT_CRUSH < CYS_V Then
                        Result_Str = "OK"
                        .Rows(6).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                    Else
                        Result_Str = "Excessive"
                        .Rows(6).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(255)
                    End If
                    .Rows(6).Cells(2).Value = Format(CYS_V / SPU, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & Result_Str

                    .Rows(7).Cells(0).Value = "Deflection - Due To All Loads, " & DUS_Str
                    .Rows(7).Cells(1).Value = Format(DAT_DEFLECT / SL, FNCT_DEC.DEC(1).FORMAT_STR)
                    ' Unlike the other three checks, deflection passes when it equals the limit
                    ' exactly.
                    If DAT_DEFLECT <= DAT_BLT Then
                        Result_Str = "OK"
                        .Rows(7).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                    Else
                        Result_Str = "Excessive"
                        .Rows(7).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(255)
                    End If
                    .Rows(7).Cells(2).Value = Format(DAT_BLT / SL, FNCT_DEC.DEC(1).FORMAT_STR) & " - " & Result_Str
                End With
        End Select
        ' Validation exits skip this, so CALC_DONE and the button caption change only after a
        ' complete calculation.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
' Reached both by normal flow and by Resume from the handler, so the wait state is always reset.
Calc_PPI_Ext_Exit:         '3.31.03
        FNCT_APP.Set_App_Wait(0)
        On Error GoTo 0
        Exit Sub
Calc_PPI_Ext_Err:          '3.31.03
        ' Any runtime error in the calculation lands here, and the grid may hold a partial update.
        FNCT_APP.Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Settings.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
        Resume Calc_PPI_Ext_Exit
    End Sub
#End Region
#Region "File Routing"
    ''' <summary>
    ''' Returns 1 when a loader for the version tag ran, 0 for "CANCEL", and -1 for an unknown tag.
    ''' Each older tag has its own loader, and VER_NO maps to the current one.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        Dim File_Route As Short
        File_Route = 0
        Select Case ver_str
            Case "GC40_EXT"
                Get_GC40(filename)
                GoTo File_Found
            Case "GC50_EXT"
                Get_GC50(filename)
                GoTo File_Found
            Case "GC60_EXT"
                Get_GC60(filename)
                GoTo File_Found
            Case VER_NO
                Get_GC61(filename)
                GoTo File_Found
            Case "CANCEL"
                GoTo File_Not_Found
            Case Else
                File_Route = -1 'File Version Mismatch
                GoTo File_Not_Found
        End Select
' File_Found sets 1 and falls through into File_Not_Found, so both paths share the single return.
File_Found:
        File_Route = 1
File_Not_Found:
        Return File_Route
    End Function
#End Region
    ''' <summary>
    ''' Shows CON_MEN relative to the control that raised the click.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_CON_MEN.Click
        FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub
    Private Sub MENU_OPEN_DUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A fresh CalcExternal is created and passed with this form to Open_Duplicate_Form.
        Dim objNewForm As New CalcExternal()
        FNCT_FORMS.Open_Duplicate_Form(Me, objNewForm)
    End Sub
End Class
