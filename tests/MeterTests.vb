Imports LantaNia

''' <summary>
''' The Meters menu: each window opened from its menu item, base conditions set with its own Base
''' Conditions button (14.73 psia, 60 F, gravity 0.6, viscosity 0.0000069 lbm/ft-sec, k 1.31,
''' atmospheric pressure entered in the window as 14.73 psia, compressibility factors entered as 1, or
''' none where the window takes no entered factors),
''' inputs typed, Calculate pressed and the shown result checked against the formula the code names.
''' </summary>
Public Class MeterTests
    Inherits UiTest
    Private Shared Function Base(f As Form, zMethod As String) As Boolean
        Dim b = TryCast(f, SetBaseCond)
        If b Is Nothing Then Return False
        b.DAT_P.Text = "14.73" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
        b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
        b.DAT_SG.Text = "0.6" : b.DAT_SHR.Text = "1.31" : b.DAT_HV.Text = "1000"
        b.DAT_VIS.Text = "0.0000069" : Ui.Pick(b.UNIT_LST_VUS, "Lbm/ft-sec")
        Ui.Pick(b.LST_PATM, "None - Entered Value") : Ui.Pick(b.LST_ZF, zMethod)
        Ui.Click(b.CMD_APPLY)
        Return True
    End Function

    ''' <summary>Opens a meter window and applies the base conditions through its Base Conditions button.</summary>
    Private Shared Function Open(Of T As Form)(item As Func(Of Global.LantaNia.LantaNia, ToolStripItem), baseButton As Func(Of T, Button), Optional zMethod As String = "None - Entered Values") As T
        Dim f = Ui.Open(Of T)(item)
        Ui.Responder = Function(d, words) Base(d, zMethod)
        Ui.Run(Sub() Ui.Click(baseButton(f)))
        Ui.Responder = Nothing
        Return f
    End Function

    ''' <summary>5 psig + 14.73 psia, 1000 cf, base 14.73 psia, Z = 1: VB = 1000 * 19.73 / 14.73 = 1339.443 cf.</summary>
    <Fact>
    Public Sub PFactorGivesTheBaseVolumeAndFactor()
        Dim f = Open(Of CalcPFactor)(Function(m) m.mnu_meter_fpf, Function(w) w.CMD_BASE, "None")
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_P1.Text = "5"
                   Ui.Pick(f.UNIT_LST_VUS1, "Cf") : f.DAT_V.Text = "1000"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB.Text = "14.73" : Ui.Pick(f.UNIT_LST_VUS2, "Cf")
                   Ui.Click(f.CALC_LBL_VB)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1339.443, CDbl(Ui.Get(Function() f.DAT_VB.Text)), 2)
        Assert.Equal(1.339, CDbl(Ui.Get(Function() f.DAT_FPM.Text)), 3)
    End Sub

    ''' <summary>
    ''' 5 psig + 14.73 psia at 40 F, 1000 cf, to 14.73 psia and 60 F: 1000 * 19.73 * 519.67 / (14.73 * 499.67) = 1393.056 cf.
    ''' Saved, then a unit changed and the window repainted: Close still offers to save the change.
    ''' </summary>
    <Fact>
    Public Sub QstdGivesTheStandardVolume()
        Dim f = Open(Of CalcQstd)(Function(m) m.mnu_meter_qstd, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_PF.Text = "5"
                   Ui.Pick(f.UNIT_LST_QUS1, "Cf") : f.DAT_VF.Text = "1000"
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : f.DAT_TF.Text = "40"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit") : f.DAT_TB.Text = "60" : Ui.Pick(f.UNIT_LST_QUS2, "Cf")
                   Ui.Click(f.CALC_LBL_VB)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1393.056, CDbl(Ui.Get(Function() f.DAT_VB.Text)), 2)
        Assert.Equal("Save Changes To Calculation File Before Closing.",
                     Ui.CloseAfterSaveAndRepaint(f, f.CMD_SAVE, f.CMD_CLOSE, "stdvolume", Sub() Ui.Pick(f.UNIT_LST_TUS1, "Celsius")))
    End Sub

    ''' <summary>
    ''' 1000 cf at 14.73 psia and 60 F is 1000 * 14.73 / 14.65 = 1005.461 cf at 14.65 psia; solving the
    ''' first pressure back from that volume shows 14.73 in its box.
    ''' </summary>
    <Fact>
    Public Sub QBaseConvertsTheVolumeAndShowsASolvedPressure()
        Dim f = Ui.Open(Of CalcQBase)(Function(m) m.mnu_meter_qbase)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi (Abs)") : f.DAT_PB1.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_QUS1, "Cf") : f.DAT_VB1.Text = "1000"
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : f.DAT_TB1.Text = "60"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB2.Text = "14.65"
                   Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit") : f.DAT_TB2.Text = "60" : Ui.Pick(f.UNIT_LST_QUS2, "Cf")
                   Ui.Click(f.CALC_LBL_VB2)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1005.461, CDbl(Ui.Get(Function() f.DAT_VB2.Text)), 2)
        Ui.Run(Sub()
                   f.DAT_PB1.Text = ""
                   Ui.Click(f.CALC_LBL_PB1)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(14.73, CDbl(Ui.Get(Function() f.DAT_PB1.Text)), 2)
    End Sub

    ''' <summary>The second meter's 1000 cf at 14.73 psia is 1005.461 cf at the first's 14.65 psia, so 1000 cf reads -0.54 %.</summary>
    <Fact>
    Public Sub QCompareGivesThePercentDifference()
        Dim f = Ui.Open(Of CalcQCompare)(Function(m) m.mnu_meter_qcompare)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi (Abs)") : f.DAT_PB1.Text = "14.65"
                   Ui.Pick(f.UNIT_LST_VOLUS1, "Cf") : f.DAT_VB1.Text = "1000"
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : f.DAT_TB1.Text = "60"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB2.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_VOLUS2, "Cf") : f.DAT_VB2.Text = "1000"
                   Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit") : f.DAT_TB2.Text = "60"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("1005.461 Cf", Ui.Get(Function() f.DAT_CALC1.Text))
        Assert.Equal("-0.54 %", Ui.Get(Function() f.DAT_CALC2.Text))
    End Sub

    ''' <summary>
    ''' With data sharing on, the base conversion's two conditions in different units (14.73 psia,
    ''' 60 F, 1000 cf and 101.325 kPa (abs), 15 C, 28.3 mcf) reach the volume comparison each in its
    ''' own units, and from there a second base conversion.
    ''' </summary>
    <Fact>
    Public Sub QBaseAndQCompareShareEachBaseConditionInItsOwnUnits()
        Dim kept = Ui.Get(Function() PREF(PREF_IDX_SHARE_DATA))
        Try
            Ui.Run(Sub() PREF(PREF_IDX_SHARE_DATA) = 1)
            Dim f = Ui.Open(Of CalcQBase)(Function(m) m.mnu_meter_qbase)
            Ui.Run(Sub()
                       f.CK_BASE.Checked = False
                       Ui.Pick(f.UNIT_LST_PUS1, "Psi (Abs)") : f.DAT_PB1.Text = "14.73"
                       Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : f.DAT_TB1.Text = "60"
                       Ui.Pick(f.UNIT_LST_QUS1, "Cf") : f.DAT_VB1.Text = "1000"
                       Ui.Pick(f.UNIT_LST_PUS2, "kPa (Abs)") : f.DAT_PB2.Text = "101.325"
                       Ui.Pick(f.UNIT_LST_TUS2, "Celsius") : f.DAT_TB2.Text = "15"
                       Ui.Pick(f.UNIT_LST_QUS2, "Mcf") : f.DAT_VB2.Text = "28.3"
                   End Sub)
            Dim c = Ui.Open(Of CalcQCompare)(Function(m) m.mnu_meter_qcompare)
            Assert.Equal("14.73 Psi (Abs), 60 Fahrenheit, 1000 Cf | 101.325 kPa (Abs), 15 Celsius, 28.3 Mcf", Ui.Get(Function()
                                                                                                                       c.Refresh()
                                                                                                                       Return c.DAT_PB1.Text & " " & c.UNIT_LST_PUS1.Text & ", " & c.DAT_TB1.Text & " " & c.UNIT_LST_TUS1.Text & ", " & c.DAT_VB1.Text & " " & c.UNIT_LST_VOLUS1.Text & " | " &
                                                                                                                              c.DAT_PB2.Text & " " & c.UNIT_LST_PUS2.Text & ", " & c.DAT_TB2.Text & " " & c.UNIT_LST_TUS2.Text & ", " & c.DAT_VB2.Text & " " & c.UNIT_LST_VOLUS2.Text
                                                                                                                   End Function))
            Dim g = Ui.Open(Of CalcQBase)(Function(m) m.mnu_meter_qbase)
            Assert.Equal("14.73 Psi (Abs), 60 Fahrenheit, 1000 Cf | 101.325 kPa (Abs), 15 Celsius, 28.3 Mcf", Ui.Get(Function()
                                                                                                                       g.Refresh()
                                                                                                                       Return g.DAT_PB1.Text & " " & g.UNIT_LST_PUS1.Text & ", " & g.DAT_TB1.Text & " " & g.UNIT_LST_TUS1.Text & ", " & g.DAT_VB1.Text & " " & g.UNIT_LST_QUS1.Text & " | " &
                                                                                                                              g.DAT_PB2.Text & " " & g.UNIT_LST_PUS2.Text & ", " & g.DAT_TB2.Text & " " & g.UNIT_LST_TUS2.Text & ", " & g.DAT_VB2.Text & " " & g.UNIT_LST_QUS2.Text
                                                                                                                   End Function))
        Finally
            Ui.Run(Sub() PREF(PREF_IDX_SHARE_DATA) = kept)
        End Try
    End Sub

    ''' <summary>The window's own checks refuse a non-numeric pressure and a negative volume.</summary>
    <Fact>
    Public Sub QCompareRefusesBadInputs()
        Dim f = Ui.Open(Of CalcQCompare)(Function(m) m.mnu_meter_qcompare)
        Ui.Run(Sub()
                   f.DAT_PB1.Text = "abc" : f.DAT_VB1.Text = "1000" : f.DAT_TB1.Text = "60"
                   f.DAT_PB2.Text = "14.73" : f.DAT_VB2.Text = "1000" : f.DAT_TB2.Text = "60"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable First Base Pressure Value.", Ui.LastMessages(1))
        Ui.Run(Sub()
                   f.DAT_PB1.Text = "14.65" : f.DAT_VB2.Text = "-5"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Second Volume Value.", Ui.LastMessages(1))
        Assert.Equal("", Ui.Get(Function() f.DAT_CALC2.Text))
    End Sub

    ''' <summary>
    ''' AGA-3 1985, flange taps, 2 in bore in a 4.026 in tube, 50 in H2O at 100 psig + 14.73, 60 F, G 0.6:
    ''' Qb = Fb * Fr * Y1 * Fg * sqrt(hw * Pf1) with Fb = 338.178 d² Ko (Buckingham Ko = 0.62256),
    ''' Fr = 1.00055, Y1 = 0.99482 gives 81962 cfh; the 1992 method (Reader-Harris/Gallagher) agrees
    ''' within 0.1 %, and solving the bore from the 1985 flow gives the 2 in back.
    ''' </summary>
    <Fact>
    Public Sub OrificeAga3Of1985AgreesWithThe1992Method()
        Dim f = Open(Of CalcOrifice)(Function(m) m.mnu_meter_orifice, Function(w) w.CMD_BASE)
        Dim flow = Function(method As String, taps As RadioButton) Ui.Get(Function()
                                                           Ui.Pick(f.LST_METHOD, method)
                                                           Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_TUBE.Text = "4.026" : f.DAT_ORF.Text = "2"
                                                           Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "50"
                                                           Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "100"
                                                           Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                                                           Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                                                           Ui.Pick(f.UNIT_LST_TRUS, "Fahrenheit") : f.DAT_RT_ORF.Text = "60" : f.DAT_RT_TUBE.Text = "60"
                                                           Ui.Pick(f.UNIT_LST_XUS, "In/in-F") : f.DAT_XORF.Text = "0.0000093" : f.DAT_XTUBE.Text = "0.0000062"
                                                           f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : f.DAT_ZS.Text = "1"
                                                           taps.Checked = True : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                                                           Ui.Click(f.CALC_LBL_Q)
                                                           Ui.Click(f.CMD_CALC)
                                                           Return CDbl(f.DAT_Q.Text)
                                                       End Function)
        Dim q1992 = flow("American Gas Association Report No 3 1992", f.OPT_FLANGE)
        Dim q1985 = flow("American Gas Association Report No 3 1985", f.OPT_FLANGE)
        Assert.InRange(q1985, 81959.0, 81965.0)
        Assert.InRange(q1985 / q1992, 0.999, 1.001)
        Ui.Run(Sub()
                   f.DAT_ORF.Text = ""
                   Ui.Click(f.CALC_LBL_ORF)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(2.0, CDbl(Ui.Get(Function() f.DAT_ORF.Text)), 3)
        ' 5000 cfh needs a bore of about 0.5 in, under 15 % of the 4.026 in tube: the window warns.
        Dim count = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_Q.Text = "5000" : f.DAT_ORF.Text = ""
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.InRange(CDbl(Ui.Get(Function() f.DAT_ORF.Text)), 0.4, 0.6)
        Assert.Equal(count + 1, Ui.Messages.Count)
        Assert.Equal("Flow Out-Of-Range. The Required Orifice Size Is Outside The Range Of 15 To 70 Of The Tube Size.", Ui.LastMessages(1))
        ' With pipe taps (1992) the differential solved from the flow that 50 in H2O gives is 50 in H2O again:
        ' the pipe-tap coefficient is in the numeric factor and is not counted a second time.
        Dim q = flow("American Gas Association Report No 3 1992", f.OPT_PIPE)
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_DP)
                   f.DAT_Q.Text = q.ToString()
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.InRange(CDbl(Ui.Get(Function() f.DAT_DP.Text)), 49.5, 50.5)
    End Sub

    ''' <summary>
    ''' ISO 5167, flange taps, 2 in bore in a 4.026 in tube, 50 in H2O at 100 psig, AGA8-92 Detailed (gas90): every
    ''' limit is met (bore over 0.492 in, ratio 0.497, pressure ratio 0.98), so the printed report marks no
    ''' ignored violation.
    ''' </summary>
    <Fact>
    Public Sub OrificeIsoWithinItsLimitsPrintsNoIgnoredViolation()
        Dim f = Ui.Open(Of CalcOrifice)(Function(m) m.mnu_meter_orifice)
        Ui.Responder = GasPropertiesTests.BaseConditionsWith(GasPropertiesTests.GasFile(), "AGA8-92-Detailed")
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Ui.Responder = Nothing
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "International Standard Organization 5167")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_TUBE.Text = "4.026" : f.DAT_ORF.Text = "2"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "50"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   Ui.Pick(f.UNIT_LST_TRUS, "Fahrenheit") : f.DAT_RT_ORF.Text = "60" : f.DAT_RT_TUBE.Text = "60"
                   Ui.Pick(f.UNIT_LST_XUS, "In/in-F") : f.DAT_XORF.Text = "0.0000093" : f.DAT_XTUBE.Text = "0.0000062"
                   f.OPT_FLANGE.Checked = True : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim printed = SharedFeatureTests.Printed(Function() f.CMD_PRINT)
        Assert.Contains("The Flow Rate value was calculated.", printed)
        Assert.DoesNotContain("Violation Was Ignored", printed)
    End Sub

    ''' <summary>Rockwell: AL-425 (425 cfh at 0.5 in H2O, 14.73 psia): 0.5 in H2O at 0.25 psig gives 425 * sqrt(14.98 / 14.73) = 428.591 cfh.</summary>
    <Fact>
    Public Sub DiaphragmGivesTheFlowOfATableMeter()
        Dim f = Open(Of CalcDiaphragm)(Function(m) m.mnu_meter_dia, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Rockwell Diaphragm Meter Sizing")
                   Ui.Pick(f.DAT_LST_METER, "AL-425")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "0.25"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "0.5"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(428.591, CDbl(Ui.Get(Function() f.DAT_Q.Text)), 2)
    End Sub

    ''' <summary>3M175 (3000 acfh at 14.73 psia) at 5 psig: 3000 * 19.73 / 14.73 = 4018.330 cfh, factor 1.339.</summary>
    <Fact>
    Public Sub RotaryGivesTheFlowOfATableMeter()
        Dim f = Open(Of CalcRotary)(Function(m) m.mnu_meter_rotary, Function(w) w.CMD_BASE, "None")
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Generic Rotary Meter Flow")
                   Ui.Pick(f.DAT_LST_METER, "3M175")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "5"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(4018.33, CDbl(Ui.Get(Function() f.DAT_Q.Text)), 2)
        Assert.Equal("1.339", Ui.Get(Function() f.DAT_CALC.Text))
    End Sub

    ''' <summary>20 ft/s in a 4.026 in bore at 100 psig + 14.73: 20 * 4.026² * 114.73 / (0.05092958 * 14.73) = 49577.165 cfh.</summary>
    <Fact>
    Public Sub UltrasonicGivesTheFlowFromTheVelocity()
        Dim f = Open(Of CalcUltraSonic)(Function(m) m.mnu_meter_sos, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Generic Ultrasonic Meter Flow")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_D.Text = "4.026"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec") : f.DAT_VEL.Text = "20"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(49577.165, CDbl(Ui.Get(Function() f.DAT_Q.Text)), 2)
    End Sub

    ''' <summary>
    ''' The table's USM 4in (3.826 in bore) at 20 ft/s: 20 * 3.826² * 114.73 / (0.05092958 * 14.73) = 44773.813
    ''' cfh; shown in millimetres (its bore reset to the listed value), the flow is calculated again and stays current.
    ''' </summary>
    <Fact>
    Public Sub UltrasonicStaysCurrentWhenATableMetersUnitChanges()
        Dim f = Open(Of CalcUltraSonic)(Function(m) m.mnu_meter_sos, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Generic Ultrasonic Meter Flow")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec") : f.DAT_VEL.Text = "20"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Pick(f.DAT_LST_METER, "USM 4in")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim q = Ui.Get(Function() f.DAT_Q.Text)
        Assert.Equal(44773.813, CDbl(q), 1)
        Ui.Run(Sub() Ui.Pick(f.UNIT_LST_DUS, "Millimetres"))
        Assert.Equal({q, "Ca&lculate"}, Ui.Get(Function() {f.DAT_Q.Text, f.CMD_CALC.Text}))
    End Sub

    ''' <summary>
    ''' T-18 (18000 acfh, 900 min, 1.5 in H2O) at 100 psig: 18000 * 114.73 / 14.73 = 140199.589 cfh, minimum
    ''' 900 * sqrt(114.73 / 14.73) = 2511.769 cfh, differential 1.5 * 114.73 / 14.73 = 11.683 in H2O.
    ''' </summary>
    <Fact>
    Public Sub TurbineGivesTheFlowOfATableMeter()
        Dim f = Open(Of CalcTurbine)(Function(m) m.mnu_meter_turbine, Function(w) w.CMD_BASE, "None")
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Generic Turbine Meter Flow")
                   Ui.Pick(f.DAT_LST_METER, "T-18 4in")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O")
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(140199.589, CDbl(Ui.Get(Function() f.DAT_Q.Text)), 1)
        Assert.Equal("2511.769 Cfh", Ui.Get(Function() f.DAT_QMINADJ.Text))
        Assert.Equal(11.683, CDbl(Ui.Get(Function() f.DAT_ESTDIFF.Text)), 3)
    End Sub

    ''' <summary>
    ''' V-cone, 2.8 in cone in a 4.026 in tube (beta 0.71855), coefficient 0.8, 150 in H2O (5.41 psi, under the
    ''' 114.73 psia inlet) at 100 psig, 60 F: Qa = 6.30024 (D/12)² β² / sqrt(1 - β⁴) Cf Y sqrt(ΔP psf / ρ) =
    ''' 15.4919 ft³/s, Y = 1 - (0.649 + 0.696 β⁴) ΔP / (k P) = 0.96994, ρ = 2.6988 G P / T; base flow
    ''' Qa * 114.73 / 14.73 * 3600 = 434391.2 cfh. Saved, then a unit changed and the window repainted:
    ''' Close still offers to save the change.
    ''' </summary>
    <Fact>
    Public Sub ConeGivesTheFlowOfAVCone()
        Dim f = Open(Of CalcCone)(Function(m) m.mnu_meter_cone, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "McCrometer - V-Cone Flowmeters")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_TUBE.Text = "4.026" : f.DAT_CONE.Text = "2.8"
                   f.DAT_METER.Text = "0.8" : f.DAT_MFACTOR.Text = "1"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "150"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   Ui.Pick(f.UNIT_LST_TRUS, "Fahrenheit") : f.DAT_TR_CONE.Text = "60" : f.DAT_TR_TUBE.Text = "60"
                   Ui.Pick(f.UNIT_LST_XUS, "In/in-F") : f.DAT_XCONE.Text = "0.0000093" : f.DAT_XTUBE.Text = "0.0000062"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.InRange(CDbl(Ui.Get(Function() f.DAT_Q.Text)), 434390.0, 434393.0)
        ' The cone solved from a flow whose search bracket narrows to the radius's precision
        ' before the flow is within tolerance: 8.3 in in an 11.938 in tube at 1000 psig gives
        ' 11680501 cfh, so 11680000 cfh solves to 8.3 in, not the 1 in left in the field.
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_CONE)
                   f.DAT_LST_TUBE.Text = "11.938" : f.DAT_SP.Text = "1000" : f.DAT_Q.Text = "11680000" : f.DAT_CONE.Text = "1"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(8.3, CDbl(Ui.Get(Function() f.DAT_CONE.Text)), 2)
        ' A wafer cone (Y = 1 - (0.755 + 6.787 β⁸) ΔP / (k P)) solved back from the flow that 150 in H2O
        ' and its 2.8 in cone give: the differential is 150 in H2O and the cone 2.8 in again.
        Dim wafer = Ui.Get(Function()
                               Ui.Pick(f.LST_METHOD, "McCrometer - Wafer-Cone Flowmeters")
                               f.DAT_LST_TUBE.Text = "4.026" : f.DAT_CONE.Text = "2.8" : f.DAT_SP.Text = "100" : f.DAT_DP.Text = "150"
                               Ui.Click(f.CALC_LBL_Q)
                               Ui.Click(f.CMD_CALC)
                               Dim q = f.DAT_Q.Text
                               Ui.Click(f.CALC_LBL_DP)
                               f.DAT_Q.Text = q
                               Ui.Click(f.CMD_CALC)
                               Dim dp = f.DAT_DP.Text
                               Ui.Click(f.CALC_LBL_CONE)
                               f.DAT_Q.Text = q : f.DAT_DP.Text = "150"
                               Ui.Click(f.CMD_CALC)
                               Return {CDbl(dp), CDbl(f.DAT_CONE.Text)}
                           End Function)
        Assert.InRange(wafer(0), 149.5, 150.5)
        Assert.Equal(2.8, wafer(1), 2)
        Assert.Equal("Save Changes To Calculation File Before Closing.",
                     Ui.CloseAfterSaveAndRepaint(f, f.CMD_SAVE, f.CMD_CLOSE, "vcone", Sub() Ui.Pick(f.UNIT_LST_DUS, "Millimetres")))
    End Sub

    ''' <summary>The revised cone routine, given the same V-cone (150 in H2O = 5.41 psi under the 114.73 psia inlet), gives the same 434391.2 cfh.</summary>
    <Fact>
    Public Sub ConeRev1GivesTheFlowOfAVCone()
        Dim q As Double, yStyle, ignored As Short, velPipe, velThroat, roe As Single, detail = ""
        Dim status = Ui.Get(Function() FNCT_METER.Calc_Cone_rev1(0, 3, yStyle, 4.026, 2.8, 150 / 27.707, q, 114.73, 519.67, 14.73, 519.67, 0.6, 0, 0.0000069, 1, 1, 1.31, 11, "",
                                                                  519.67, 519.67, 0.0000093, 0.0000062, 0.8, velPipe, velThroat, 1, ignored, 14.73, roe, detail, 0))
        Assert.Equal(0S, status)
        Assert.InRange(q, 434390.0, 434393.0)
    End Sub

    ''' <summary>
    ''' AGA-7: 1000 pulses at 10 pulses/cf, 5 psig + 14.73, 60 F: 1000 / 10 * 19.73 / 14.73 = 133.944 cf.
    ''' Static pressure, the unknown of a new window, solved from that volume: 5 psig shown, and the
    ''' factors taken at 19.73 psia, 19.73 / 14.73 = 1.339.
    ''' </summary>
    <Fact>
    Public Sub PulseGivesTheBaseVolumeOfACount()
        Dim f = Open(Of CalcPulse)(Function(m) m.mnu_meter_pulse, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "American Gas Association Report No 7 (K-Factor Method)")
                   Ui.Pick(f.LST_METER, "N/A - Entered Values")
                   Ui.Pick(f.UNIT_LST_VOLUS1, "Cf") : f.DAT_MF.Text = "10" : f.DAT_CNT.Text = "1000"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : Ui.Pick(f.UNIT_LST_VOLUS2, "Cf") : f.DAT_VOL.Text = "133.944"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(5, CDbl(Ui.Get(Function() f.DAT_SP.Text)), 2)
        Assert.Equal("1.339", Ui.Get(Function() f.DAT_CALC1.Text))
        Assert.Equal("1.339", Ui.Get(Function() f.DAT_CALC2.Text))
        Ui.Run(Sub()
                   f.DAT_SP.Text = "5"
                   Ui.Click(f.CALC_LBL_VOL)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(133.944, CDbl(Ui.Get(Function() f.DAT_VOL.Text)), 3)
        Assert.Equal("1.339", Ui.Get(Function() f.DAT_CALC2.Text))
    End Sub

    ''' <summary>
    ''' 5000 cfh at 5 psig, 10-90 % of capacity: of the rotary meters only 5M175 (capacity 5000 * 19.73 / 14.73,
    ''' 90 % = 6027.495) and 11M175 fit; List All shows all ten table meters, the AC-250 diaphragm at 1 in H2O
    ''' with 90 % of 250 * sqrt(1 / 0.5) * sqrt(19.73 / 14.73) = 368.264 cfh. With a maximum velocity of 150 ft/s
    ''' the USM 4in (3.826 in bore) keeps its table's 100 ft/s: 90 % of 100 * 3.826² * 19.73 / (0.05092958 *
    ''' 14.73) = 34648.679 cfh.
    ''' </summary>
    <Fact>
    Public Sub MatchMakerListsTheTableMetersThatFit()
        Dim f = Open(Of MatchMeter)(Function(m) m.mnu_meter_match, Function(w) w.CMD_BASE)
        Dim rows = Function(button As Button) Ui.Get(Function()
                                                          Ui.Click(button)
                                                          Return f.GRD.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells("ST_CODE").Value), Function(r) CDbl(r.Cells("Q_MAX").Value))
                                                      End Function)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_TYPE, "Rotary")
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_MAXQ.Text = "5000"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "5"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "1"
                   f.DAT_LOWER.Text = "10" : f.DAT_UPPER.Text = "90"
                   Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec") : f.DAT_MAXVEL.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
               End Sub)
        Dim match = rows(f.CMD_MATCH)
        Assert.Equal({"5M175", "11M175"}, match.Keys)
        Assert.Equal(6027.49, match("5M175"), 2)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_TYPE, "Any/All")
                   f.DAT_MAXVEL.Text = "150"
               End Sub)
        Dim all = rows(f.CMD_ALL)
        Assert.Equal(10, all.Count)
        Assert.Equal(6027.49, all("5M175"), 2)
        Assert.Equal(368.264, all("AC-250"), 2)
        Assert.Equal(34648.679, all("USM 4in"), 0)
    End Sub

    ''' <summary>Sonic nozzle 0.5 in at 100 psig + 14.73, 60 F, G 0.6: 0.6^-0.5 * (0.5 / 0.00893)² * 114.73 / 14.73 = 31523.594 cfh.</summary>
    <Fact>
    Public Sub FlowLimitGivesTheFlowOfANozzle()
        Dim f = Open(Of CalcFlowLimit)(Function(m) m.mnu_meter_flowlimit, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Sonic Nozzle")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_ORF.Text = "0.5"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(31523.594, CDbl(Ui.Get(Function() f.DAT_Q.Text)), 2)
        Assert.Equal(57.365, CDbl(Ui.Get(Function() f.DAT_CALC2.Text)), 3)
    End Sub
End Class
