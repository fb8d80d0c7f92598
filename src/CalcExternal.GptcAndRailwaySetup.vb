Partial Friend Class CalcExternal
    Inherits System.Windows.Forms.Form

#Region "Common Code"

    ''' <summary>
    ''' Lays the form out for pipe under a road. It hides the specification and grade lists, offers
    ''' support factor, backfill type with density, and impact factor, and puts the load in weight
    ''' units per wheel set. It finishes by re-marking the current solved-for value.
    ''' </summary>
    Public Sub Setup_GPTC()
        CALC_OK = 0
        ' The OD caption is always the clickable CALC_ label here; the plain LBL_OD is hidden and
        ' disabled so only one caption shows.
        Me.CALC_LBL_OD.Enabled = True
        Me.CALC_LBL_OD.Visible = True
        Me.LBL_OD.Visible = False
        Me.LBL_OD.Enabled = False
        Me.LBL_SPEC.Visible = False
        Me.LST_SPEC.Visible = False
        Me.LBL_SPEC.Visible = False
        Me.DAT_CYS.Visible = False
        Me.UNITS_CYS.Visible = False
        Me.CMD_CYS.Visible = False
        TT.SetToolTip(DAT_CYS, "Type A Value")
        Me.LBL_GRADE.Visible = False
        Me.LST_GRADE.Visible = False
        Me.DAT_MOE.Visible = False
        Me.UNITS_MOE.Visible = False
        Me.CMD_MOE.Visible = False
        TT.SetToolTip(DAT_MOE, "Type A Value")
        Me.CALC_LBL_PMAX.Visible = True
        Me.LBL_PMIN.Visible = False
        Me.LBL_SMYS.Text = "SMYS:"
        Me.LBL_EXTYPE.Visible = False
        Me.FRM_EXTYPE.Visible = False
        Me.LBL_WIDTH.Visible = False
        Me.CALC_LBL_WIDTH.Visible = True
        Me.LBL_DEPTH.Visible = False
        Me.CALC_LBL_DEPTH.Visible = True
        Me.LBL_WATER.Visible = False
        Me.DAT_WATER.Visible = False
        Me.UNIT_LST_WATER.Visible = False
        Me.LBL_FACT.Visible = True
        Me.LST_FACT.Visible = True
        Me.LBL_FACT.Text = "Support Factor:"
        ' Support factor entries are plain strings with no codes. SelectedIndex 1 picks "30 - Open
        ' Trench", and the leading number is the only value the text carries.
        With LST_FACT
            .Items.Clear()
            .Items.Add("0 - Consolidated Rock")
            .Items.Add("30 - Open Trench")
            .Items.Add("60")
            .Items.Add("90 - Bored")
            .Items.Add("120")
            .Items.Add("150")
            .Items.Add("180")
            .SelectedIndex = 1
        End With
        Me.DAT_FILL1.Visible = False
        Me.UNIT_LST_FILL1.Visible = False
        Me.LBL_FILL1.Text = "Backfill Type:"
        Me.LST_FILL.Visible = True
        ' Each LISTITEM pairs display text with a code. The default SelectedIndex 4 shows "Topsoil
        ' - Saturated" but carries code 2, because the alphabetical order does not match the
        ' codes.
        With LST_FILL
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Clay - Ordinary Filling", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Clay - Saturated", 4))
            .Items.Add(New FNCT_LIST.LISTITEM("Granular - Before Tamping", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Sand - Ordinary Filling", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Topsoil - Saturated", 2))
            .SelectedIndex = 4
        End With
        Me.CMD_FILL1.Visible = False
        TT.SetToolTip(DAT_FILL1, "Type A Value")
        Me.LBL_FILL2.Visible = True
        Me.LBL_FILL2.Text = "Backfill Density:"
        DAT_FILL2.Visible = True
        UNIT_LST_FILL2.Visible = True
        ' Builds density units for the backfill density box, then selects the first unit. Any
        ' earlier unit choice is not preserved, unlike the load units below.
        Call FNCT_LIST.Make_List_Units(UNIT_LST_FILL2, "DENSITY_WT", 1)
        UNIT_LST_FILL2.SelectedIndex = 0
        ' CMD_FILL2 is shown only in this method, so the tooltip on the next line mentions the '?'
        ' selection screen.
        Me.CMD_FILL2.Visible = True
        TT.SetToolTip(DAT_FILL2, "Type A Value Or Click '?' To Display A Selection Screen")
        Me.LBL_NSM.Visible = False
        Me.DAT_NSM.Visible = False
        Me.UNITS_NSM.Visible = False
        Me.CMD_NSM.Visible = False
        TT.SetToolTip(DAT_NSM, "Type A Value")
        Me.LBL_CRTYPE.Visible = False
        Me.FRM_CRTYPE.Visible = False
        Me.LBL_IMPACT.Visible = True
        Me.LST_IMPACT.Visible = True
        ' Captions are built with Format(..., "0.0"), so 1I shows as "1.0" and 2I as "2.0". Codes
        ' follow list order 0 to 3, and the default index 3 selects "2.0" with code 3.
        With LST_IMPACT
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM(Format(0.5, "0.0"), 0))
            .Items.Add(New FNCT_LIST.LISTITEM(Format(1I, "0.0") + " - Rigid Pavement", 1))
            .Items.Add(New FNCT_LIST.LISTITEM(Format(1.5, "0.0") + " - Nonrigid Pavement", 2))
            .Items.Add(New FNCT_LIST.LISTITEM(Format(2I, "0.0"), 3))
            .SelectedIndex = 3
        End With
        Me.LBL_DIST.Visible = False
        Me.DAT_DIST.Visible = False
        Me.UNITS_DIST.Visible = False
        Me.LBL_AREA.Visible = False
        Me.DAT_AREA.Visible = False
        Me.UNIT_LST_AREA.Visible = False
        ' CMD_LOAD stays visible in both methods, so DAT_LOAD keeps the '?' hint here.
        Me.CMD_LOAD.Visible = True
        TT.SetToolTip(DAT_LOAD, "Type A Value Or Click '?' To Display A Selection Screen")
        SET_WHEEL_STYLE = 0
        Me.CALC_LBL_LOAD.Visible = True
        Me.LBL_LOAD.Visible = False
        Me.CALC_LBL_LOAD.Text = "Maximum Load Per Wheel Set:"
        ' Keeps the current load unit text so Set_List can reselect it after the list is rebuilt
        ' with "WTUS" units. This lets switching methods back and forth keep a matching unit
        ' choice.
        Dim S As String = Me.UNIT_LST_LOAD.Text
        FNCT_LIST.Make_List_Units(UNIT_LST_LOAD, "WTUS", 1)
        FNCT_LIST.Set_List(UNIT_LST_LOAD, S)
        Me.CALC_LBL_STRESS.Visible = True
        Me.LBL_COMBINE.Visible = False
        ' The same color value is applied in both setups, so DAT_COMBINE looks the same whichever
        ' method was shown before.
        DAT_COMBINE.BackColor = FNCT_COLOR.Set_VB_Color(&H80000005)
        Me.LBL_PSMYS.Text = "Percent SMYS:"
        Call FNCT_FORMS.Set_Calc(DAT_PSMYS, 1, 0, TT)
        ' The visibility changes above can alter how the CALC_ captions appear. Replaying
        ' Calc_Click with the matching caption and input marks the chosen unknown again under the
        ' new layout.
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 4
                Calc_Click(CALC_LBL_PMAX, DAT_P)
            Case 6
                Calc_Click(CALC_LBL_WIDTH, DAT_WIDTH)
            Case 7
                Calc_Click(CALC_LBL_DEPTH, DAT_DEPTH)
            Case 13
                Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
            Case 100
                Calc_Click(CALC_LBL_STRESS, DAT_COMBINE)
            Case 2 ' PIPE
            Case 3 ' TOTAL PRESSURE
            Case 5
        End Select

    End Sub

    ''' <summary>
    ''' Lays the form out for pipe under a railway crossing. It adds specification and grade lists,
    ''' class location, an eight-entry backfill list, single or double track, load as a pressure,
    ''' and distance to the nearest girth weld. It also re-marks the current solved-for value.
    ''' </summary>
    Public Sub Setup_API_Railway()
        CALC_OK = 0
        Me.CALC_LBL_OD.Enabled = True
        Me.CALC_LBL_OD.Visible = True
        Me.LBL_OD.Visible = False
        Me.LBL_OD.Enabled = False
        Me.LBL_SPEC.Visible = True
        Me.LBL_SPEC.Text = "Specification:"
        Me.LST_SPEC.Visible = True
        ' The specification list is filled from the "PIPE SPEC API1102" set, then its first entry
        ' is selected. That selection assumes the set is not empty.
        Call FNCT_LIST.Make_List_Pipe(LST_SPEC, "PIPE SPEC API1102", -1)
        Me.LST_SPEC.SelectedIndex = 0
        Me.DAT_CYS.Visible = False
        Me.UNITS_CYS.Visible = False
        Me.CMD_CYS.Visible = False
        TT.SetToolTip(DAT_CYS, "Type A Value")
        Me.LBL_GRADE.Visible = True
        Me.LBL_GRADE.Text = "Grade:"
        Me.LST_GRADE.Visible = True
        Me.DAT_MOE.Visible = False
        Me.UNITS_MOE.Visible = False
        Me.CMD_MOE.Visible = False
        TT.SetToolTip(DAT_MOE, "Type A Value")
        ' Every grade appears twice, ERW and SAW, each carrying its own numeric code. The default
        ' SelectedIndex 1 selects "A25 - SAW" with code 12000.
        With LST_GRADE
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("A25 - ERW", 21000))
            .Items.Add(New FNCT_LIST.LISTITEM("A25 - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("A - ERW", 21000))
            .Items.Add(New FNCT_LIST.LISTITEM("A - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("B - ERW", 21000))
            .Items.Add(New FNCT_LIST.LISTITEM("B - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("X42 - ERW", 21000))
            .Items.Add(New FNCT_LIST.LISTITEM("X42 - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("X46 - ERW", 21000))
            .Items.Add(New FNCT_LIST.LISTITEM("X46 - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("X52 - ERW", 21000))
            .Items.Add(New FNCT_LIST.LISTITEM("X52 - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("X56 - ERW", 23000))
            .Items.Add(New FNCT_LIST.LISTITEM("X56 - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("X60 - ERW", 23000))
            .Items.Add(New FNCT_LIST.LISTITEM("X60 - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("X65 - ERW", 23000))
            .Items.Add(New FNCT_LIST.LISTITEM("X65 - SAW", 12000))
            .Items.Add(New FNCT_LIST.LISTITEM("X70 - ERW", 25000))
            .Items.Add(New FNCT_LIST.LISTITEM("X70 - SAW", 13000))
            .Items.Add(New FNCT_LIST.LISTITEM("X80 - ERW", 27000))
            .Items.Add(New FNCT_LIST.LISTITEM("X80 - SAW", 14000))
            .SelectedIndex = 1
        End With
        Me.CALC_LBL_PMAX.Visible = True
        Me.LBL_PMIN.Visible = False
        Me.LBL_SMYS.Text = "SMYS:"
        Me.LBL_EXTYPE.Visible = True
        Me.FRM_EXTYPE.Visible = True
        Me.LBL_WIDTH.Visible = False
        Me.CALC_LBL_WIDTH.Visible = True
        Me.LBL_DEPTH.Visible = False
        Me.CALC_LBL_DEPTH.Visible = True
        Me.LBL_WATER.Visible = False
        Me.DAT_WATER.Visible = False
        Me.UNIT_LST_WATER.Visible = False
        Me.LBL_FACT.Visible = True
        Me.LST_FACT.Visible = True
        Me.LBL_FACT.Text = "Class Location:"
        ' LST_FACT is rebuilt from the "CLASS X" list. SelectedIndex 4 requires that list to have
        ' at least five entries, or setting it throws.
        Call FNCT_LIST.Make_List("CLASS X", LST_FACT, -1)
        Me.LST_FACT.SelectedIndex = 4
        Me.DAT_FILL1.Visible = False
        Me.UNIT_LST_FILL1.Visible = False
        Me.LBL_FILL1.Text = "Backfill Type:"
        Me.LST_FILL.Visible = True
        ' Here the codes equal the list positions 0 to 7, so the default index 6 is "Silt - Soft"
        ' with code 6.
        With LST_FILL
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Clay - Soft", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Clay - Stiff", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Gravel - Dense", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Gravel - Loose to Medium", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Sand - Dense", 4))
            .Items.Add(New FNCT_LIST.LISTITEM("Sand - Loose to Medium", 5))
            .Items.Add(New FNCT_LIST.LISTITEM("Silt - Soft", 6))
            .Items.Add(New FNCT_LIST.LISTITEM("Silt - Stiff", 7))
            .SelectedIndex = 6
        End With
        Me.CMD_FILL1.Visible = False
        TT.SetToolTip(DAT_FILL1, "Type A Value")
        ' The backfill density inputs are hidden in this method; only the backfill type list
        ' remains for soil.
        Me.LBL_FILL2.Visible = False
        Me.DAT_FILL2.Visible = False
        Me.UNIT_LST_FILL2.Visible = False
        Me.CMD_FILL2.Visible = False
        TT.SetToolTip(DAT_FILL2, "Type A Value")
        Me.LBL_NSM.Visible = False
        Me.DAT_NSM.Visible = False
        Me.UNITS_NSM.Visible = False
        Me.CMD_NSM.Visible = False
        TT.SetToolTip(DAT_NSM, "Type A Value")
        Me.LBL_CRTYPE.Visible = False
        Me.FRM_CRTYPE.Visible = False
        Me.LBL_IMPACT.Visible = True
        Me.LST_IMPACT.Visible = True
        ' Saves the impact list's current text before the list is cleared. No SelectedIndex is set
        ' afterward, so the selection depends entirely on Set_List matching that text.
        Dim S As String
        With LST_IMPACT
            S = .Text
            .Items.Clear()
            ' The entries are listed Double first with code 1, then Single with code 0, so
            ' position and code are reversed.
            .Items.Add(New FNCT_LIST.LISTITEM("Double Track", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Single Track", 0))
        End With
        FNCT_LIST.Set_List(LST_IMPACT, S)

        Me.CMD_LOAD.Visible = True
        TT.SetToolTip(DAT_LOAD, "Type A Value Or Click '?' To Display A Selection Screen")
        ' The railway method uses 18, which is paired with the pressure-based load units set just
        ' below.
        SET_WHEEL_STYLE = 18
        Me.CALC_LBL_LOAD.Visible = True
        Me.LBL_LOAD.Visible = False
        Me.CALC_LBL_LOAD.Text = "Maximum Vehicle Loading Pressure:"
        ' S2 holds the old load unit text because S already holds the impact text in this method.
        ' The units switch to "PUS" pressure units because the load caption now reads as a
        ' pressure.
        Dim S2 As String = Me.UNIT_LST_LOAD.Text
        FNCT_LIST.Make_List_Units(UNIT_LST_LOAD, "PUS", 1)
        FNCT_LIST.Set_List(UNIT_LST_LOAD, S2)
        Me.LBL_DIST.Visible = True
        Me.DAT_DIST.Visible = True
        Me.UNITS_DIST.Visible = True
        ' This replaces the tooltip set a few lines earlier, since the last SetToolTip call on
        ' DAT_LOAD wins.
        TT.SetToolTip(DAT_LOAD, "Maximum Vehicle Loading Pressure - Type A Value Or Underline To Calculate")
        Me.LBL_DIST.Text = "Distance To Nearest Girth Weld:"
        Me.LBL_AREA.Visible = False
        Me.DAT_AREA.Visible = False
        Me.UNIT_LST_AREA.Visible = False
        Me.CALC_LBL_STRESS.Visible = True
        Me.LBL_COMBINE.Visible = False
        DAT_COMBINE.BackColor = FNCT_COLOR.Set_VB_Color(&H80000005)
        Me.LBL_PSMYS.Text = "Percent SMYS:"
        Call FNCT_FORMS.Set_Calc(DAT_PSMYS, 1, 0, TT)
        ' Same replay as in Setup_GPTC. CALC_ITEM is left unchanged by both setups, so the
        ' solved-for choice carries across a method switch.
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 4
                Calc_Click(CALC_LBL_PMAX, DAT_P)
            Case 6
                Calc_Click(CALC_LBL_WIDTH, DAT_WIDTH)
            Case 7
                Calc_Click(CALC_LBL_DEPTH, DAT_DEPTH)
            Case 13
                Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
            Case 100
                Calc_Click(CALC_LBL_STRESS, DAT_COMBINE)
            Case 2 ' PIPE
            Case 3 ' TOTAL PRESSURE
            Case 5
        End Select
    End Sub
#End Region

End Class
