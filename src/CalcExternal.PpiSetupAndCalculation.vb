Partial Friend Class CalcExternal
    Inherits System.Windows.Forms.Form

    ' Item data of the Plastics Pipe Institute methods in LST_METHOD (CALC_METHOD), as Calc_PPI_Ext
    ' numbers them: roadway method B, roadway method T, railway, static load.
    Private Const PPI_ROADWAY_B As Short = 2
    Private Const PPI_ROADWAY_T As Short = 3
    Private Const PPI_RAILWAY As Short = 4
    Private Const PPI_STATIC_LOAD As Short = 6

#Region "Private Setup Code"
    ''' <summary>
    ''' Switches the shared form controls into the plastic-pipe external-load layout. It shows the
    ''' stress and modulus entry boxes in place of the grade lists, then rebuilds each unit list,
    ''' then applies the per-method layout chosen by CALC_METHOD. It ends by setting up the
    ''' combined-pressure and safety-factor fields that Calc_PPI_Ext_rev1 reads.
    ''' </summary>
    Public Sub Setup_PPI() '***** PPI EXTERNAL LOAD SETUP

        Dim PP1 As String
        ' CK_Calc reads this flag, so after setup it clears the form instead of recalculating with
        ' stale inputs.
        CALC_OK = 0

        CALC_LBL_OD.Visible = False
        CALC_LBL_OD.Enabled = False

        LBL_OD.Enabled = True
        LBL_OD.Visible = True
        ' The OD list is filled first, and its change handler then runs by hand. This keeps the
        ' dependent diameter and thickness fields in step before any other field is set up.
        Call FNCT_FORMS.Set_Calc(DAT_LST_OD, 0, 4, TT) '' Set Pipe ID/OD Selection List
        Call DAT_LST_OD_SelectedIndexChanged(DAT_LST_OD, New System.EventArgs())

        LBL_SPEC.Visible = True '' Grade Selection
        LBL_SPEC.Text = "Allowable Compressive Stress:"
        DAT_CYS.Visible = True
        UNITS_CYS.Visible = True
        LST_SPEC.Visible = False
        CMD_CYS.Visible = True
        TT.SetToolTip(DAT_CYS, "Type A Value Or Click '?' To Display A Selection Screen")

        LBL_GRADE.Visible = True '' SMYS/HOOP Equivalent SMYS
        LBL_GRADE.Text = "Apparent Modulus:"
        LST_GRADE.Visible = False
        DAT_MOE.Visible = True
        UNITS_MOE.Visible = True
        CMD_MOE.Visible = True
        TT.SetToolTip(DAT_MOE, "Type A Value Or Click '?' To Display A Selection Screen")

        CALC_LBL_PMAX.Visible = False ''MAOP
        LBL_PMIN.Visible = True
        LBL_SMYS.Text = "Yield Strength:"
        LBL_EXTYPE.Visible = False ''LTYPE
        FRM_EXTYPE.Visible = False

        LBL_WIDTH.Visible = True
        CALC_LBL_WIDTH.Visible = False
        LBL_DEPTH.Visible = True
        CALC_LBL_DEPTH.Visible = False
        LBL_WATER.Visible = True
        DAT_WATER.Visible = True
        UNIT_LST_WATER.Visible = True
        ' Each unit list follows the same pattern: save the current text, rebuild the list for its
        ' unit family, then reselect the saved text. A unit the user already chose survives the
        ' rebuild, while a fresh form gets the list's default.
        PP1 = UNIT_LST_WATER.Text '' Set Units to Default When Start Calc Selected
        Call FNCT_LIST.Make_List_Units(UNIT_LST_WATER, "LUS", 1)
        Call FNCT_LIST.Set_List(UNIT_LST_WATER, PP1)

        LBL_FACT.Visible = False '' Set Up TDI/RD Fields
        LST_FACT.Visible = False
        LBL_FILL1.Text = "Backfill Density:"
        LST_FILL.Visible = False
        DAT_FILL1.Visible = True
        UNIT_LST_FILL1.Visible = True
        PP1 = UNIT_LST_FILL1.Text
        Call FNCT_LIST.Make_List_Units(UNIT_LST_FILL1, "DENSITY_WT", 1)
        Call FNCT_LIST.Set_List(UNIT_LST_FILL1, PP1)
        CMD_FILL1.Visible = True
        TT.SetToolTip(DAT_FILL1, "Type A Value Or Click '?' To Display A Selection Screen")
        LBL_FILL2.Visible = True
        LBL_FILL2.Text = "Backfill Soil Modulus:"
        DAT_FILL2.Visible = True
        UNIT_LST_FILL2.Visible = True
        PP1 = UNIT_LST_FILL2.Text
        Call FNCT_LIST.Make_List_Units(UNIT_LST_FILL2, "PUS", 1)
        Call FNCT_LIST.Set_List(UNIT_LST_FILL2, PP1)
        CMD_FILL2.Visible = True
        TT.SetToolTip(DAT_FILL2, "Type A Value Or Click '?' To Display A Selection Screen")

        LBL_NSM.Visible = True
        DAT_NSM.Visible = True
        UNITS_NSM.Visible = True
        CMD_NSM.Visible = True
        TT.SetToolTip(DAT_NSM, "Type A Value Or Click '?' To Display A Selection Screen")

        ' Each of the four calculation methods shows a different set of load inputs. The branch
        ' chosen here must match the branch Calc_PPI_Ext_rev1 takes on the same CALC_METHOD,
        ' because the calculation reads DAT_AREA, DAT_DIST and DAT_LOAD differently for each
        ' method.
        Select Case CALC_METHOD
            Case PPI_ROADWAY_B
                LBL_CRTYPE.Visible = True
                FRM_CRTYPE.Visible = True
                OPT_ROAD.Text = "No Vehicle Passing"
                OPT_RAIL.Text = "2 Vehicle Passing"
                LBL_DIST.Visible = True
                LBL_DIST.Text = "Vehicle Passing Separation:"
                DAT_DIST.Visible = True
                UNITS_DIST.Visible = True

                LBL_IMPACT.Visible = True '' STR_CLASS
                LST_IMPACT.Visible = True
                ' Each entry stores its factor times 100 as item data, for example 125 for "1.25 -
                ' Rigid Pavement (3'cover)". The calculation reads that whole number back as
                ' STR_CLASS.
                With LST_IMPACT
                    PP1 = .Text
                    .Items.Clear()
                    .Items.Add(New FNCT_LIST.LISTITEM("1.00 - Rigid Pavement (8'cover)", 100))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.10 - Rigid Pavement (6'cover)", 110))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.20 - Rigid Pavement (4'cover)", 120))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.25 - Rigid Pavement (3'cover)", 125))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.30 - Rigid Pavement (2'cover)", 130))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.35 - Rigid Pavement (1'cover)", 135))
                    .Items.Add(New FNCT_LIST.LISTITEM("2.00 - Flexible Pavement", 200))
                    .Items.Add(New FNCT_LIST.LISTITEM("3.00 - No Pavement", 300))
                    ' The first entry is always selected after the rebuild, whatever was chosen
                    ' before; the saved PP1 is not reapplied to this list.
                    .SelectedIndex = 0
                End With

                LBL_AREA.Visible = False '' No AREA Rev 5.5.73
                DAT_AREA.Visible = False
                UNIT_LST_AREA.Visible = False

                CMD_LOAD.Visible = True
                TT.SetToolTip(DAT_LOAD, "Type A Value Or Click '?' To Display A Selection Screen")
                ' SET_WHEEL_STYLE is form-level state kept for other handlers: 0 for the
                ' per-wheel-set road layout and 1 for the per-axle tie layout.
                SET_WHEEL_STYLE = 0
                CALC_LBL_LOAD.Visible = False
                LBL_LOAD.Visible = True
                LBL_LOAD.Text = "Maximum Load Per Wheel Set:"
                PP1 = UNIT_LST_LOAD.Text
                Call FNCT_LIST.Make_List_Units(UNIT_LST_LOAD, "WTUS", 1)
                Call FNCT_LIST.Set_List(UNIT_LST_LOAD, PP1)

            Case PPI_ROADWAY_T
                LBL_CRTYPE.Visible = False
                FRM_CRTYPE.Visible = False
                LBL_DIST.Visible = False
                DAT_DIST.Visible = False
                UNITS_DIST.Visible = False

                LBL_IMPACT.Visible = True
                LST_IMPACT.Visible = True

                With LST_IMPACT
                    PP1 = .Text
                    .Items.Clear()
                    .Items.Add(New FNCT_LIST.LISTITEM("1.00 - Rigid Pavement (8'cover)", 100))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.10 - Rigid Pavement (6'cover)", 110))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.20 - Rigid Pavement (4'cover)", 120))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.25 - Rigid Pavement (3'cover)", 125))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.30 - Rigid Pavement (2'cover)", 130))
                    .Items.Add(New FNCT_LIST.LISTITEM("1.35 - Rigid Pavement (1'cover)", 135))
                    .Items.Add(New FNCT_LIST.LISTITEM("2.00 - Flexible Pavement", 200))
                    .Items.Add(New FNCT_LIST.LISTITEM("3.00 - No Pavement", 300))
                    .SelectedIndex = 0
                End With

                LBL_AREA.Visible = True
                LBL_AREA.Text = "Contact Area:"
                DAT_AREA.Visible = True
                UNIT_LST_AREA.Visible = True
                PP1 = UNIT_LST_AREA.Text
                Call FNCT_LIST.Make_List_Units(UNIT_LST_AREA, "AUS", 1)
                Call FNCT_LIST.Set_List(UNIT_LST_AREA, PP1)

                ' The railway layout has no '?' picker for the load, so the tooltip drops the
                ' selection hint.
                CMD_LOAD.Visible = False
                TT.SetToolTip(DAT_LOAD, "Type A Value")
                CALC_LBL_LOAD.Visible = False
                LBL_LOAD.Visible = True
                LBL_LOAD.Text = "Load Per Track Or Wheel Set:"
                PP1 = UNIT_LST_LOAD.Text
                Call FNCT_LIST.Make_List_Units(UNIT_LST_LOAD, "WTUS", 1)
                Call FNCT_LIST.Set_List(UNIT_LST_LOAD, PP1)

            Case PPI_RAILWAY
                LBL_CRTYPE.Visible = False
                FRM_CRTYPE.Visible = False
                LBL_DIST.Visible = False
                DAT_DIST.Visible = False
                UNITS_DIST.Visible = False

                LBL_IMPACT.Visible = False
                LST_IMPACT.Visible = False
                LBL_AREA.Visible = True
                LBL_AREA.Text = "Tie Length:"
                DAT_AREA.Visible = True
                ' The tie length gets a default of 8.0 in feet. Unlike the other lists, this unit
                ' list is forced to FEET rather than keeping the user's previous unit.
                DAT_AREA.Text = "8.0"
                UNIT_LST_AREA.Visible = True
                Call FNCT_LIST.Make_List_Units(UNIT_LST_AREA, "LUS", 1)
                Call FNCT_LIST.Set_List(UNIT_LST_AREA, "FEET")

                CMD_LOAD.Visible = True
                TT.SetToolTip(DAT_LOAD, "Type A Value Or Click '?' To Display A Selection Screen")
                SET_WHEEL_STYLE = 1
                CALC_LBL_LOAD.Visible = False
                LBL_LOAD.Visible = True
                LBL_LOAD.Text = "Maximum Load Per Axle:"
                PP1 = UNIT_LST_LOAD.Text
                Call FNCT_LIST.Make_List_Units(UNIT_LST_LOAD, "WTUS", 1)
                Call FNCT_LIST.Set_List(UNIT_LST_LOAD, PP1)

            Case PPI_STATIC_LOAD

                LBL_CRTYPE.Visible = False
                FRM_CRTYPE.Visible = False
                LBL_DIST.Visible = True
                LBL_DIST.Text = "Offset To Center Of Load Application:"
                DAT_DIST.Visible = True
                UNITS_DIST.Visible = True
                LBL_IMPACT.Visible = False
                LST_IMPACT.Visible = False

                LBL_AREA.Visible = False
                ' For this method the area box stays visible without its label or unit list. The
                ' calculation converts it with UNITS_PPI_LEN and reports it as the contact length.
                DAT_AREA.Visible = True
                UNIT_LST_AREA.Visible = False
                Call Set_PPI_Static(True)

                CMD_LOAD.Visible = False
                TT.SetToolTip(DAT_LOAD, "Type A Value")
                SET_WHEEL_STYLE = 0
                CALC_LBL_LOAD.Visible = False
                LBL_LOAD.Visible = True
                LBL_LOAD.Text = "Maximum Static Load:"
                PP1 = UNIT_LST_LOAD.Text
                Call FNCT_LIST.Make_List_Units(UNIT_LST_LOAD, "WTUS", 1)
                Call FNCT_LIST.Set_List(UNIT_LST_LOAD, PP1)

        End Select

        CALC_LBL_STRESS.Visible = False
        LBL_COMBINE.Visible = True
        ' The stress label is hidden and the combined-pressure box stays visible; after each
        ' calculation it is overwritten with the net external pressure.
        Call Calc_Click(CALC_LBL_STRESS, DAT_COMBINE)
        LBL_PSMYS.Text = "Safety Factor:"
        Call FNCT_FORMS.Set_Calc(DAT_PSMYS, 0, 0, TT)

    End Sub
    ''' <summary>
    ''' Recalculates only when CALC_OK is nonzero. Otherwise it clears the form, so results are
    ''' never left on screen that disagree with the current setup.
    ''' </summary>
    Public Sub CK_Calc() '*** CHECKS IF CALCULATION PERFORMED

        If CALC_OK <> 0 Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub
    ''' <summary>
    ''' Reads every input and converts it to base units with Calc_Fact, then validates the inputs.
    ''' It then asks FNCT_PPI for the live-load and soil pressures, deflection, wall stress, and
    ''' buckling and crown limits. Results go into GRD and are divided back by the same unit
    ''' factors, so they appear in the units the user chose.
    ''' </summary>
    Public Sub Calc_PPI_Ext_rev1()   ''Calculate PPI External Load for Flexible and Rigid Pipe
        Dim DISP_TEXT, DIGITS As String '' Check Input Diameter Check Input Deflection
        Dim FACT, CHK_DEPTH, DEPTH_FACT, DENS, DIAMETER, THICK, MIN, MINFACT As Single
        Dim MAX, ROUGH, WALL, WALLFACT, WYS, WPS As Single
        Dim LOSS, SHLOSS, CB, WD, SMYS, SRS As Single
        Dim STR_LOAD_FACT, AREA, AREA_FACT, CONTACT, WPIPSTEEL As Single '' External Pressure Limit
        Dim PMAX, EX_HOOP, WSS, BUCKLE_LIMIT, LOAD_FACT, LOAD, FCVY As Single
        Dim WW, WF, WCAP As Single
        Dim PSMYS, PSMAX, FCVYS, FCS As Single
        Dim SHLOAD, YS_FACT, ENT_PRESS As Single
        Dim OD_STR As String

        Dim WMA, WE, CRTYPE As Single '' Add Weight And Cross Ref Stress Due To Earth Load
        Dim DEF_ALW, DEF, BUCKLOAD, EXSTRESS, EFACT, PPI, SPIPE As Single   ''Deflection And Buckling Limits
        Dim STR_CLASS As Short

        Dim WR, WPPVC, PPVC, MIN_PPI, COMBINE, WPSTEEL As Single '' PPVC
        Dim WRP, WTDI, WRPVC, SSPI_D, SSPI_DEF, SSPI As Single
        Dim UNIT_FACT As String '' Echo Deflection Factor
        DISP_TEXT = ""

        ' Any runtime error from parsing or the FNCT_PPI routines jumps to L2. There the cursor is
        ' reset and a generic message is shown.
        On Error GoTo L2

        UNIT_FACT = UNIT_LST_DUS.Text

        FACT = FNCT_CALCFACT.Calc_Fact("DUS", UNIT_FACT, 0)

        OD_STR = DAT_LST_OD.Text
        ' When Find_D returns False, the list text itself is parsed as a typed diameter and the
        ' thickness comes from DAT_THICK. Both are scaled by FACT.
        If Not (FNCT_PROP.Find_D(OD_STR, DIAMETER, THICK, MINFACT, ROUGH, 0, 0)) Then

            DIAMETER = FNCT_CVAL.CVal(OD_STR) * FACT
            THICK = FNCT_CVAL.CVal(DAT_THICK.Text) * FACT

        End If

        ' One yield factor scales the allowable compressive stress, the apparent modulus and the
        ' yield strength, so all three must be entered in the UNIT_LST_SMYS unit.
        YS_FACT = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_SMYS.Text, 0) '' Get Yield Unit Factor
        SRS = FNCT_CVAL.CVal(DAT_CYS.Text) * YS_FACT                '' Allowable Compressive Stress @ 100% SMYS (PSI)
        EX_HOOP = FNCT_CVAL.CVal(DAT_MOE.Text) * YS_FACT            '' Apparent Modulus

        STR_LOAD_FACT = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_PUS.Text, 0) '' Get Pressure Unit Factor
        ENT_PRESS = FNCT_CVAL.CVal(DAT_P.Text) * STR_LOAD_FACT           '' Entered Max Operating Pressure
        SMYS = FNCT_CVAL.CVal(DAT_SMYS.Text) * YS_FACT                     '' Entered Yield Stress

        ' The trench width is multiplied by 12 after unit conversion, so it can be compared with
        ' the diameter in the width check below.
        WD = FNCT_CVAL.CVal(DAT_WIDTH.Text) * FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_WIDTH.Text, 0) * 12.0
        DEPTH_FACT = FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_DEPTH.Text, 0)
        CHK_DEPTH = FNCT_CVAL.CVal(DAT_DEPTH.Text) * DEPTH_FACT
        LOSS = FNCT_CVAL.CVal(DAT_WATER.Text) * FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_WATER.Text, 0)
        ' LOSS is the water height above the cover depth, floored at zero. For example, water 10
        ' and depth 6 give 4, while water 3 and depth 6 give 0.
        LOSS = LOSS - CHK_DEPTH
        If LOSS < 0.0 Then LOSS = 0.0
        DENS = FNCT_CVAL.CVal(DAT_FILL1.Text) * FNCT_CALCFACT.Calc_Fact("DENSITY_WT", UNIT_LST_FILL1.Text, 0)
        SHLOSS = FNCT_CVAL.CVal(DAT_FILL2.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_FILL2.Text, 0)
        WR = FNCT_CVAL.CVal(DAT_NSM.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_FILL2.Text, 0)
        STR_CLASS = FNCT_LIST.Get_List_Itemdata(LST_IMPACT)
        ' For the static-load method, the distance is the offset to the load centre. For the other
        ' methods, "No Vehicle Passing" (OPT_ROAD) sends -1.0, and otherwise half the passing
        ' separation is sent. For example, a separation of 4 gives 2.0.
        Select Case CALC_METHOD
            Case PPI_STATIC_LOAD
                SHLOAD = FNCT_CVAL.CVal(DAT_DIST.Text) * DEPTH_FACT
            Case Else
                If OPT_ROAD.Checked Then
                    SHLOAD = -1.0
                Else
                    SHLOAD = FNCT_CVAL.CVal(DAT_DIST.Text) * DEPTH_FACT / 2.0
                End If
        End Select
        ' CONTACT has one meaning per method: tie length for the tie method, contact length in
        ' UNITS_PPI_LEN for the static method, and otherwise an area divided by 144. For example,
        ' 144 base area units gives 1.0.
        CONTACT = FNCT_CVAL.CVal(DAT_AREA.Text)
        Select Case CALC_METHOD
            Case PPI_RAILWAY
                CONTACT = CONTACT * FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_AREA.Text, 0)   '' Tie Length, ft
            Case PPI_STATIC_LOAD
                CONTACT = CONTACT * FNCT_CALCFACT.Calc_Fact("LUS", UNITS_PPI_LEN.Text, 0)
            Case Else
                CONTACT = CONTACT * FNCT_CALCFACT.Calc_Fact("AUS", UNIT_LST_AREA.Text, 0) / 144.0 '' Contact Area, sq in
        End Select
        WPSTEEL = FNCT_CVAL.CVal(DAT_PPI_WD.Text) * FNCT_CALCFACT.Calc_Fact("LUS", UNITS_PPI_WD.Text, 0)
        LOAD_FACT = FNCT_CALCFACT.Calc_Fact("WTUS", UNIT_LST_LOAD.Text, 0)        '' lbs
        LOAD = FNCT_CVAL.CVal(DAT_LOAD.Text) * LOAD_FACT                       ''  Max. Load on Pipe, lbs
        PMAX = FNCT_CVAL.CVal(DAT_COMBINE.Text) * STR_LOAD_FACT                    '' Max. Total Stress External
        FCVYS = FNCT_CVAL.CVal(DAT_PSMYS.Text)                                '' Safety Factor
        ' DIGITS is fixed at "ST", so each "Not DIGITS = ..." clause below is always true. The
        ' checks then depend only on the entered values.
        DIGITS = "ST"

        If DIAMETER <= 0.0 And Not DIGITS = "D" Then '' Check Input Diameter
            MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_LST_OD.Focus()
            Exit Sub
        End If

        If THICK <= 0.0 And Not DIGITS = "T" Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_THICK.Focus()
            Exit Sub
        End If

        ' The minimum cover is the larger of 1.4999 and diameter / 12. For example, a 24 diameter
        ' gives 2.0, so depth must exceed 2.0. The message converts this limit back with
        ' DEPTH_FACT into the user's depth unit.
        MINFACT = 1.4999
        If MINFACT < DIAMETER / 12.0 Then MINFACT = DIAMETER / 12.0
        If CHK_DEPTH <= MINFACT And Not DIGITS = "H" Then
            MsgBox("Unacceptable Depth Value - The Value Must Be Greater Than " _
           & Format(MINFACT / DEPTH_FACT, FNCT_APP.FDec(CShort(FNCT_DEC.DEC(9).CNT + 1))) _
           & " " & DISP_TEXT & ".", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 1 ' PG_MAIN2
            DAT_DEPTH.Focus()
            Exit Sub
        End If

        ' The trench width, already multiplied by 12, must be at least the diameter. Equal values
        ' pass.
        If WD < DIAMETER And Not DIGITS = "W" Then
            MsgBox("Unacceptable Trench/Bore Width Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 1 ' PG_MAIN2
            DAT_WIDTH.Focus()
            Exit Sub
        End If


        ' A positive safety factor is required here because limits below are divided by it.
        If FCVYS <= 0.0 Then
            MsgBox("Unacceptable Safety Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_PSMYS.Focus()
            Exit Sub
        End If

        ' An empty or zero area is accepted for the road method, whose area box is hidden. The
        ' message for the other methods takes its wording from the current LBL_AREA text, which
        ' reads "Tie Length:" or "Contact Area:".
        If CONTACT <= 0.0 Then
            Select Case CALC_METHOD
                Case PPI_ROADWAY_B
                Case PPI_STATIC_LOAD
                    MsgBox("Unacceptable Contact Length Value - The Value Must Be Greater Than 0.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TB.SelectedIndex = 2
                    DAT_AREA.Focus()
                    Exit Sub
                Case Else
                    MsgBox("Unacceptable " & FNCT_PRINT.Get_Print_Lbl(LBL_AREA.Text) _
                               & " Value - The Value Must Be Greater Than 0.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TB.SelectedIndex = 2
                    DAT_AREA.Focus()
                    Exit Sub
            End Select
        End If

        ' Contact width is only checked for the static-load method; the other methods never pass
        ' WPSTEEL to FNCT_PPI.
        If WPSTEEL <= 0.0 Then
            Select Case CALC_METHOD
                Case PPI_STATIC_LOAD
                    MsgBox("Unacceptable Contact Width Value - The Value Must Be Greater Than 0.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TB.SelectedIndex = 2
                    DAT_PPI_WD.Focus()
                    Exit Sub
            End Select
        End If

        ' All validation exits happen before this point, so only the calculation path needs the
        ' cursor reset at L1 or L2.
        Call FNCT_APP.Set_App_Wait(0) '' Set Mouse Icon To Wait State
        Select Case CALC_METHOD
            Case PPI_ROADWAY_B
                PPI = FNCT_PPI.Calc_PPI_B(SHLOAD, CHK_DEPTH, LOAD, STR_CLASS)    '' Calc. PPI Due to Super. Load
            Case PPI_ROADWAY_T
                PPI = FNCT_PPI.Calc_PPI_T(CONTACT, CHK_DEPTH, LOAD, STR_CLASS)
            Case PPI_RAILWAY
                ' The tie-load pressure adds the result at offset 0 to twice the result at offset
                ' 5.0, both with width 2.0 and the tie length as the length.
                PPI = FNCT_PPI.Calc_PPI_S(2.0, CONTACT, 0.0, CHK_DEPTH, LOAD)   '' Rev 2.0.36
                PPI = PPI + (FNCT_PPI.Calc_PPI_S(2.0, CONTACT, 5.0, CHK_DEPTH, LOAD) * 2.0)
            Case PPI_STATIC_LOAD
                PPI = FNCT_PPI.Calc_PPI_S(WPSTEEL, CONTACT, SHLOAD, CHK_DEPTH, LOAD)
        End Select

        ' The total external pressure is the soil pressure plus the live-load pressure; this
        ' replaces the PMAX value read from DAT_COMBINE.
        EFACT = FNCT_PPI.Calc_PPI_Soil(CHK_DEPTH, DENS)
        PMAX = EFACT + PPI
        DEF = FNCT_PPI.Calc_PPI_Deflection(DIAMETER, THICK, WD, EFACT, PPI, EX_HOOP, SHLOSS, WR, DEF_ALW)
        SSPI_D = FNCT_PPI.Calc_PPI_Wall_Crush(DIAMETER, THICK, EFACT, PPI)
        BUCKLE_LIMIT = FNCT_PPI.Calc_PPI_Buckle_Limit(FCVYS, CHK_DEPTH, LOSS, EX_HOOP, SHLOSS, DIAMETER, THICK)
        SSPI = FNCT_PPI.Calc_PPI_Crown_Limit(FCVYS, CHK_DEPTH, DIAMETER, THICK, DENS, SMYS)  '' Max. PPI Circ Compressive Limit
        ' The allowable deflection and the allowable compressive stress are divided by the safety
        ' factor. For example, a safety factor of 2 halves both limits. The buckling and crown
        ' limits instead receive FCVYS directly.
        DEF_ALW = DEF_ALW / FCVYS
        SRS = SRS / FCVYS

        ' The net external pressure is written back to the combined-pressure box in the pressure
        ' unit the user chose.
        DAT_COMBINE.Text = Format((PMAX - ENT_PRESS) / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR)

        Select Case CALC_METHOD
            Case PPI_ROADWAY_B, PPI_ROADWAY_T, PPI_RAILWAY, PPI_STATIC_LOAD
                ' GRD column 1 holds the computed value and column 2 holds the limit with an OK or
                ' Excessive verdict. The verdict text colour is set from one of two colour values.
                With GRD
                    .RowCount = 9
                    .Rows(0).Cells(0).Value = "Pressure - Due To Soil Load"
                    .Rows(0).Cells(1).Value = Format(EFACT / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
                    .Rows(0).Cells(2).Value = ""
                    .Rows(1).Cells(0).Value = "Pressure - Due To Live Load"
                    .Rows(1).Cells(1).Value = Format(PPI / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
                    .Rows(1).Cells(2).Value = ""
                    .Rows(2).Cells(0).Value = "Pressure - Total External"
                    .Rows(2).Cells(1).Value = Format(PMAX / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
                    .Rows(2).Cells(2).Value = ""
                    .Rows(3).Cells(0).Value = "Pressure - Internal"
                    .Rows(3).Cells(1).Value = Format(ENT_PRESS / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
                    .Rows(3).Cells(2).Value = ""
                    .Rows(4).Cells(0).Value = "Pressure - Total Combined (For Wall Buckling)"
                    .Rows(4).Cells(1).Value = Format((PMAX - ENT_PRESS) / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
                    ' Internal pressure offsets external pressure. For example, soil 5 plus live 3
                    ' minus internal 2 gives 6, which passes only if it is strictly below the
                    ' buckling limit.
                    If PMAX - ENT_PRESS < BUCKLE_LIMIT Then
                        DISP_TEXT = "OK"
                        .Rows(4).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                    Else
                        DISP_TEXT = "Excessive"
                        .Rows(4).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&HFF)
                    End If
                    .Rows(4).Cells(2).Value = Format(BUCKLE_LIMIT / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & DISP_TEXT
                    .Rows(5).Cells(0).Value = "Pressure - Total Combined (For Crown Strength)"
                    .Rows(5).Cells(1).Value = Format((PMAX - ENT_PRESS) / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
                    ' The crown check uses the same net pressure as the buckling check, compared
                    ' strictly against the crown limit.
                    If PMAX - ENT_PRESS < SSPI Then
                        DISP_TEXT = "OK"
                        .Rows(5).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                    Else
                        DISP_TEXT = "Excessive"
                        .Rows(5).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&HFF)
                    End If
                    .Rows(5).Cells(2).Value = Format(SSPI / STR_LOAD_FACT, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & DISP_TEXT
                    .Rows(6).Cells(0).Value = "Compressive Stress - Total Combined "
                    .Rows(6).Cells(1).Value = Format(SSPI_D / YS_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
                    ' The wall stress and the factored allowable stress are shown in the yield
                    ' unit by dividing by YS_FACT.
                    If SSPI_D < SRS Then
                        DISP_TEXT = "OK"
                        .Rows(6).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                    Else
                        DISP_TEXT = "Excessive"
                        .Rows(6).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&HFF)
                    End If
                    .Rows(6).Cells(2).Value = Format(SRS / YS_FACT, FNCT_DEC.DEC(33).FORMAT_STR) & " - " & DISP_TEXT
                    .Rows(7).Cells(0).Value = "Deflection - Due To All Loads, " & UNIT_FACT
                    .Rows(7).Cells(1).Value = Format(DEF / FACT, FNCT_DEC.DEC(1).FORMAT_STR)
                    ' Deflection is the only check where equality still counts as OK.
                    If DEF <= DEF_ALW Then
                        DISP_TEXT = "OK"
                        .Rows(7).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
                    Else
                        DISP_TEXT = "Excessive"
                        .Rows(7).Cells(2).Style.ForeColor = FNCT_COLOR.Set_VB_Color(&HFF)
                    End If
                    .Rows(7).Cells(2).Value = Format(DEF_ALW / FACT, FNCT_DEC.DEC(1).FORMAT_STR) & " - " & DISP_TEXT
                End With
        End Select

        ' CALC_DONE marks that results are on screen. The button caption is reset to "Ca&lculate",
        ' whose & makes L the access key.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

' The normal path and the error path both end here, so the wait cursor is always cleared and error
' handling is turned off before the method exits.
L1:     Call FNCT_APP.Set_App_Wait(0)  '' RESET MOUSE TO DEFAULT
        On Error GoTo 0 '' RESUME NORMAL ERROR HANDLING
        Exit Sub

' Resume L1 leaves this handler and continues at the shared exit. Any results already written to
' GRD before the error stay on screen.
L2:
        Call FNCT_APP.Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Settings.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume L1

    End Sub
#End Region

End Class
