Imports LantaNia

''' <summary>
''' The station windows of the Valves &amp; Fittings menu: Regulator &amp; Monitor System, Regulator &amp;
''' Relief Valve System (one and two stages) and Relief Valve &amp; Piping System. Each window is opened
''' from its menu item, given the base conditions of GasPropertiesTests.BaseConditions (14.73 psia,
''' 60 F, gravity 0.6, atmospheric pressure entered in the window, Z = 1) through its Base Conditions
''' button, typed in and calculated. The regulators are "627 1in 1/4 35-100" (Fisher, Cg 50 normal
''' and 58 failed open, C1 33.2) and the relief valves "289H 1in 1-75" (Fisher, sizing factor 90,
''' C1 35) from the shipped tables; the shown results are checked against the Fisher sizing equation
''' the program names (FNCT_REG.Calc_Eq_Fisher): Q = Cg·P1·√(520/(G·T))·sin(59.638/C1·√(ΔP/P1)), choked
''' at Cg·P1·√(520/(G·T)) once P2 ≤ P1/2, in cfh at 14.7 psia and 520 R rescaled to the 14.73 psia and
''' 60 F base. Empty piping sections are accepted at the window's own prompt.
''' </summary>
Public Class StationTests
    Inherits UiTest
    Private Const Patm As Double = 14.73
    Private Shared ReadOnly Pair As Double = 519.67 / 520 * 14.7 / 14.73

    Private Shared Function Gi(tF As Double) As Double
        Return Math.Sqrt(520 / (0.6 * (tF + 459.67)))
    End Function

    ''' <summary>Fisher flow in cfh at base conditions; pressures absolute.</summary>
    Private Shared Function FisherQ(cg As Double, c1 As Double, p1 As Double, p2 As Double, tF As Double) As Double
        If p2 / p1 <= 0.5 Then Return Gi(tF) * cg * p1 * Pair
        Return Gi(tF) * cg * p1 * Math.Sin(59.638 / c1 * Math.Sqrt((p1 - p2) / p1)) * Pair
    End Function

    ''' <summary>The leading number of a result box ("80.354 Psi" gives 80.354).</summary>
    Private Shared Function Num(box As TextBox) As Double
        Return Val(Ui.Get(Function() box.Text))
    End Function

    Private Shared Function MessagesSince(count As Integer) As String
        SyncLock Ui.Messages
            Return String.Join(" | ", Ui.Messages.Skip(count))
        End SyncLock
    End Function

    ''' <summary>Opens a window from its menu item and applies the base conditions with its own button.</summary>
    Private Shared Function Open(Of T As Form)(item As Func(Of Global.LantaNia.LantaNia, ToolStripItem), baseButton As Func(Of T, Button)) As T
        Dim f = Ui.Open(Of T)(item)
        Ui.Responder = AddressOf GasPropertiesTests.BaseConditions
        Ui.Run(Sub() Ui.Click(baseButton(f)))
        Ui.Responder = Nothing
        Return f
    End Function

    ''' <summary>Answers the component dialog with a pipe of the shipped table and its length in feet.</summary>
    Private Shared Function AddPipe(d As Form, pipe As String, feet As String) As Boolean
        Dim c = TryCast(d, SetComponent)
        If c Is Nothing Then Return False
        Ui.Pick(c.LST_CODE_PIPE, pipe) : c.DAT_LENGTH.Text = feet : Ui.Pick(c.LST_LUS, "Feet")
        Ui.Click(c.CMD_ADD)
        Return True
    End Function

    ''' <summary>Saves a calculated window under a new name with its Save button and opens the file in a second window of the same kind.</summary>
    Private Shared Function SavedAndReopened(Of T As Form)(f As T, item As Func(Of Global.LantaNia.LantaNia, ToolStripItem), saveButton As Func(Of T, Button), openButton As Func(Of T, Button), baseButton As Func(Of T, Button), file As String) As T
        Try
            Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
            Ui.Run(Sub() Ui.Click(saveButton(f)))
            Dim g = Open(Of T)(item, baseButton)
            Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
            Ui.Run(Sub() Ui.Click(openButton(g)))
            Return g
        Finally
            Ui.Responder = Nothing
            IO.File.Delete(file.Replace("\", "/"))
        End Try
    End Function

    Private Shared Sub TypeMonitorStation(f As CalcMonitor)
        Ui.Pick(f.LST_CONFIG, "Upstream Passive Monitor - Downstream Control")
        Ui.Pick(f.LST_MODE, "Normal - Controlling Regulator Operating Normally, Monitor Regulator Working/Monitoring")
        Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_PIN_S.Text = "100"
        Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
        Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T_S.Text = "60"
        Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_EFF_S.Text = "1"
        Ui.Pick(f.DAT_LST_UPREG, "627 1in 1/4 35-100") : Ui.Pick(f.DAT_LST_DNREG, "627 1in 1/4 35-100")
        Ui.Pick(f.UNIT_LST_PUS2, "Psi") : f.DAT_PSET_UP.Text = "50"
        Ui.Pick(f.UNIT_LST_PUS3, "Psi") : f.DAT_PSET_DN.Text = "40"
        Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_QREQ.Text = "5000"
    End Sub

    ''' <summary>
    ''' Upstream passive monitor, downstream control, 5000 cfh from 100 psig through 100 ft of 2 in
    ''' schedule 40 steel (ID 2.067 in): the supply velocity is 0.05093·Q·Pb/(D²·P) at the shown
    ''' supply outlet; the wide-open monitor's outlet solves the Fisher flow from that pressure at
    ''' 60 F; the control regulator's required Cg from there to its 40 psig set pressure, at the
    ''' monitor's outlet temperature, is the Fisher Cg (44.28), a sub-sonic flow.
    ''' </summary>
    <Fact>
    Public Sub MonitorStationSolvesTheMonitorAndTheControlRegulator()
        Dim f = Open(Of CalcMonitor)(Function(m) m.mnu_vf_regmon, Function(w) w.CMD_BASE)
        Ui.Responder = Function(d, words) AddPipe(d, "2 STL S40", "100")
        Ui.Run(Sub()
                   f.COMP_SUPPLY.Items.Clear() : f.COMP_INT.Items.Clear() : f.COMP_DOWN.Items.Clear() : f.COMP_OUT.Items.Clear()
                   Ui.Click(f.CMD_ADD_S)
                   TypeMonitorStation(f)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Dim p2 = Num(f.DAT_POUT_S), p3 = Num(f.DAT_POUT_UP), p5 = Num(f.DAT_POUT_DN)
        Assert.InRange(p2, 99.0, 99.999)
        Assert.Equal(0.05092958 * 5000 * 14.73 / (2.067 ^ 2 * (p2 + Patm)), Num(f.DAT_VEL_S), 2)
        Assert.Equal(5000, FisherQ(50, 33.2, p2 + Patm, p3 + Patm, 60), 0)
        Assert.Equal(40, p5, 3)
        Dim tUp = Num(f.DAT_T_UP)
        Assert.Equal(5000 / FisherQ(1, 33.2, p3 + Patm, p5 + Patm, tUp), Num(f.DAT_CGCALC_DN), 2)
        Assert.Equal("Sub-Sonic - Normal Flow", Ui.Get(Function() f.DAT_MODE_DN.Text))
        ' With 1000 ft of the same pipe after the control regulator, that pipe's velocity is shown at
        ' its outlet end, the 40 psig set pressure, at the gas temperature shown for it, as the supply
        ' pipe's is at its outlet.
        Ui.Responder = Function(d, words) AddPipe(d, "2 STL S40", "1000")
        Ui.Run(Sub()
                   f.DAT_EFF_D.Text = "1"
                   Ui.Click(f.CMD_ADD_D)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal(40, Num(f.DAT_POUT_D), 3)
        Dim tD = Num(f.DAT_TF_D)
        Assert.Equal(0.05092958 * 5000 * 14.73 * (tD + 459.67) / (2.067 ^ 2 * (40 + Patm) * 519.67), Num(f.DAT_VEL_D), 2)
        ' Control regulator failed wide open, with 100 ft of outlet pipe: the monitor holds its 50 psig
        ' and the outlet pipe, solved with the downstream piping's equation, ends a little below it; the
        ' downstream pipe's velocity is again shown at its outlet end.
        Dim count = Ui.Messages.Count
        Ui.Responder = Function(d, words) AddPipe(d, "2 STL S40", "100")
        Ui.Run(Sub()
                   Ui.Pick(f.LST_MODE, "Failed - Controlling Regulator Failed Wide Open, Monitor Regulator Controlling")
                   Ui.Click(f.CMD_ADD_O)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.DoesNotContain("Error", MessagesSince(count))
        Assert.InRange(Num(f.DAT_POUT_O), 49.0, 49.999)
        Assert.Equal(0.05092958 * 5000 * 14.73 * (Num(f.DAT_TF_D) + 459.67) / (2.067 ^ 2 * (Num(f.DAT_POUT_D) + Patm) * 519.67), Num(f.DAT_VEL_D), 2)
    End Sub

    ''' <summary>
    ''' The window's own checks: an inlet pressure of 0, or one below the downstream (control)
    ''' regulator's set pressure, is refused before any solving, and with an upstream monitor the
    ''' upstream set pressure may not be below the downstream one.
    ''' </summary>
    <Fact>
    Public Sub MonitorStationRefusesANilInletAndCrossedSetPressures()
        Dim f = Open(Of CalcMonitor)(Function(m) m.mnu_vf_regmon, Function(w) w.CMD_BASE)
        Dim count = Ui.Messages.Count
        Ui.Run(Sub()
                   TypeMonitorStation(f)
                   f.DAT_PIN_S.Text = "0"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Inlet Pressure Value.", MessagesSince(count))
        Assert.Equal("", Ui.Get(Function() f.DAT_POUT_DN.Text))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_PIN_S.Text = "30"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Inlet Pressure Must Be Greater Than The Downstream Regulator Set Pressure.", MessagesSince(count))
        Assert.Equal("", Ui.Get(Function() f.DAT_POUT_DN.Text))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_PIN_S.Text = "100" : f.DAT_PSET_UP.Text = "30"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("The Upstream Set Pressure Must Be Greater Than The Downstream Set Pressure.", MessagesSince(count))
        Assert.Equal("", Ui.Get(Function() f.DAT_POUT_DN.Text))
    End Sub

    ''' <summary>
    ''' File &gt; Restore Sample Calculations, then the window's Open with the sample Regulator &amp;
    ''' Monitor station (two 627 1 in 3/8 in, Cg 110): the station is shown, takes the typed pressures
    ''' and flow and solves the monitor's outlet by the Fisher equation; saved under a new name and
    ''' opened in a second window, it comes back with the same inputs and result.
    ''' </summary>
    <Fact>
    Public Sub MonitorStationOpensTheSampleAndSavesItAgain()
        Ui.Run(Sub() Ui.Main.mnu_file_restore.PerformClick())
        Dim files = Ui.Get(Function() FNCT_GLOBAL.FILE_PATH)
        Dim f = Open(Of CalcMonitor)(Function(m) m.mnu_vf_regmon, Function(w) w.CMD_BASE)
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, files & "sample_reg_monitor.mon")
        Ui.Run(Sub() Ui.Click(f.CMD_OPEN))
        Ui.Responder = Nothing
        Assert.Equal({"SAMPLE-MON-1", "627 1in 3/8 35-100"}, Ui.Get(Function() {f.DAT_STA_ID.Text, f.DAT_LST_UPREG.Text}))
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_PIN_S.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T_S.Text = "60"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi") : f.DAT_PSET_UP.Text = "50"
                   Ui.Pick(f.UNIT_LST_PUS3, "Psi") : f.DAT_PSET_DN.Text = "40"
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_QREQ.Text = "12000"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim p3 = Num(f.DAT_POUT_UP)
        Assert.Equal(12000, FisherQ(110, 33.2, 100 + Patm, p3 + Patm, 60), 0)
        Dim g = SavedAndReopened(f, Function(m) m.mnu_vf_regmon, Function(w) w.CMD_SAVE, Function(w) w.CMD_OPEN, Function(w) w.CMD_BASE, files & "valvesb_test.mon")
        Assert.Equal({"SAMPLE-MON-1", "100", "12000", "627 1in 3/8 35-100"}, Ui.Get(Function() {g.DAT_STA_ID.Text, g.DAT_PIN_S.Text, g.DAT_QREQ.Text, g.DAT_LST_DNREG.Text}))
        Ui.Run(Sub() Ui.Click(g.CMD_CALC))
        Assert.Equal(p3, Num(g.DAT_POUT_UP), 3)
    End Sub

    Private Shared Sub TypeReliefStation(f As CalcRegRlf, mode As String)
        f.COMP_SUPPLY.Items.Clear() : f.COMP_INT.Items.Clear() : f.COMP_STACK.Items.Clear() : f.COMP_OUT.Items.Clear()
        Ui.Pick(f.LST_MODE, mode)
        Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_PMAX_SUP.Text = "100" : f.DAT_PMIN_SUP.Text = "80"
        Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
        Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T_SUP.Text = "60"
        Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_EFF_SUP.Text = "1" : f.DAT_EFF_INT.Text = "1" : f.DAT_EFF_STK.Text = "1"
        Ui.Pick(f.DAT_LST_REG, "627 1in 1/4 35-100") : Ui.Pick(f.UNIT_LST_PUS2, "Psi") : f.DAT_PSET_REG.Text = "40"
        Ui.Pick(f.DAT_LST_RLF, "289H 1in 1-75") : Ui.Pick(f.UNIT_LST_PUS3, "Psi") : f.DAT_PSET_RLF.Text = "50"
        f.DAT_BUILDUP.Text = "0" : Ui.Pick(f.DAT_LST_NV, "1") : f.DAT_PVENT.Text = "0"
        Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_QMAX_OUT.Text = "5000" : f.DAT_QMIN_OUT.Text = "0"
    End Sub

    ''' <summary>
    ''' An older-format Regulator &amp; Monitor or Regulator &amp; Relief Valve file cut short after its first lines
    ''' is reported as unreadable when opened.
    ''' </summary>
    <Fact>
    Public Sub StationsReportACutShortOlderFile()
        Dim file = Ui.Get(Function() FNCT_GLOBAL.FILE_PATH).Replace("\", "/") & "valvesb_short"
        Try
            IO.File.WriteAllText(file & ".mon", "GC55_MON" & vbCrLf & "LantaNia" & vbCrLf & "0" & vbCrLf)
            Dim monitor = Open(Of CalcMonitor)(Function(m) m.mnu_vf_regmon, Function(w) w.CMD_BASE)
            Assert.Contains("| Error Reading Calculation File ", Ui.OpenFile(monitor.CMD_OPEN, file & ".mon"))
            IO.File.WriteAllText(file & ".rrs", "GC54_RRS" & vbCrLf & "LantaNia" & vbCrLf & "0" & vbCrLf)
            Dim relief = Open(Of CalcRegRlf)(Function(m) m.mnu_vf_regrlf, Function(w) w.CMD_BASE)
            Assert.Contains("| Error Reading Calculation File ", Ui.OpenFile(relief.CMD_OPEN, file & ".rrs"))
        Finally
            IO.File.Delete(file & ".mon") : IO.File.Delete(file & ".rrs")
        End Try
    End Sub

    ''' <summary>
    ''' Regulator 40 psig fed at 80 to 100 psig through 50 ft of 2 in steel, relief valve set at 50 psig,
    ''' 5000 cfh. Normal: at the minimum supply the regulator needs the Fisher Cg from its shown inlet
    ''' to 54.73 psia (about 44.6) and can pass Cg 50's flow (about 5610 cfh), which is also the maximum
    ''' station capacity. Failed wide open (Cg 58) at the maximum supply: the relief valve inlet settles
    ''' where the regulator's flow equals the relief valve's choked flow to atmosphere at its outlet
    ''' temperature.
    ''' </summary>
    <Fact>
    Public Sub ReliefStationSizesTheRegulatorAndRelievesItsFailure()
        Dim f = Open(Of CalcRegRlf)(Function(m) m.mnu_vf_regrlf, Function(w) w.CMD_BASE)
        Ui.Responder = Function(d, words) AddPipe(d, "2 STL S40", "50")
        Ui.Run(Sub()
                   TypeReliefStation(f, "Normal - Regulator Controlling Normally, Relief Valve Closed")
                   Ui.Click(f.CMD_ADD_SUP)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Dim pIn = Num(f.DAT_PIN_REG) + Patm
        Assert.InRange(pIn, 94.6, 94.729)
        Assert.Equal(5000 / FisherQ(1, 33.2, pIn, 40 + Patm, 60), Num(f.DAT_CGCALC), 2)
        Assert.Equal(1, FisherQ(50, 33.2, pIn, 40 + Patm, 60) / Num(f.DAT_REGCAP), 3)
        Assert.Equal("Continuously Closed.", Ui.Get(Function() f.DAT_STATUS.Text))
        Ui.Run(Sub()
                   Ui.Pick(f.LST_MODE, "Maximum Station Capacity - No Velocity Limit")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1, FisherQ(50, 33.2, Num(f.DAT_PIN_REG) + Patm, 40 + Patm, 60) / Num(f.DAT_Q_OUT), 3)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_MODE, "Failed - Regulator Failed Wide Open, Relief Valve Open")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim pRlf = Num(f.DAT_PIN_RLF), qRlf = Num(f.DAT_Q_RLF)
        Assert.InRange(pRlf, 50.0, 100.0)
        Assert.Equal(1, FisherQ(58, 33.2, Num(f.DAT_PIN_REG) + Patm, pRlf + Patm, 60) / qRlf, 3)
        Assert.Equal(1, FisherQ(90, 35, pRlf + Patm, Patm, Num(f.DAT_T_RLF)) / qRlf, 3)
        Assert.StartsWith("Continuously Open", Ui.Get(Function() f.DAT_STATUS.Text))
    End Sub

    ''' <summary>The window's own checks: a pipe efficiency of 0 and a maximum flow below the minimum are refused.</summary>
    <Fact>
    Public Sub ReliefStationRefusesANilEfficiencyAndAnInvertedFlowRange()
        Dim f = Open(Of CalcRegRlf)(Function(m) m.mnu_vf_regrlf, Function(w) w.CMD_BASE)
        Dim count = Ui.Messages.Count
        Ui.Run(Sub()
                   TypeReliefStation(f, "Normal - Regulator Controlling Normally, Relief Valve Closed")
                   f.DAT_EFF_SUP.Text = "0"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("Unacceptable Upstream Efficiency Value.", MessagesSince(count))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_EFF_SUP.Text = "1" : f.DAT_QMIN_OUT.Text = "6000"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("Unacceptable Minimum Or Maximum Flow Rate Values.", MessagesSince(count))
        Assert.Equal("", Ui.Get(Function() f.DAT_POUT_REG.Text))
    End Sub

    Private Shared Sub TypeTwoStageStation(f As CalcRegRlf2Cut, mode As String)
        For Each l In {f.COMP_SUP1, f.COMP_INT1, f.COMP_STK1, f.COMP_SUP2, f.COMP_INT2, f.COMP_STK2, f.COMP_OUTLET}
            l.Items.Clear()
        Next
        Ui.Pick(f.LST_MODE, mode)
        Ui.Pick(f.UNIT_LST_PUS_SUP1, "Psi") : f.DAT_MAXP_SUP1.Text = "300" : f.DAT_MINP_SUP1.Text = "200"
        Ui.Pick(f.UNIT_LST_ZUS_SUP1, "Psi (Abs)") : f.DAT_ELEV_SUP1.Text = "14.73"
        Ui.Pick(f.UNIT_LST_TUS_SUP1, "Fahrenheit") : f.DAT_TEMP_SUP1.Text = "60"
        Ui.Pick(f.UNIT_LST_EUS_SUP1, "Decimal")
        f.DAT_EFF_SUP1.Text = "1" : f.DAT_EFF_INT1.Text = "1" : f.DAT_EFF_STK1.Text = "1" : f.DAT_EFF_INT2.Text = "1"
        Ui.Pick(f.DAT_LST_REG1, "627 1in 1/4 35-100") : Ui.Pick(f.UNIT_LST_PUS_REG1, "Psi") : f.DAT_SETP_REG1.Text = "100"
        Ui.Pick(f.DAT_LST_RLF1, "289H 1in 1-75") : Ui.Pick(f.UNIT_LST_PUS_RLF1, "Psi") : f.DAT_SETP_RLF1.Text = "120"
        f.DAT_BUILD_RLF1.Text = "0" : Ui.Pick(f.DAT_LST_NO_RLF1, "1") : f.DAT_QOUTP_STK1.Text = "0"
        Ui.Pick(f.DAT_LST_REG2, "627 1in 1/4 35-100") : Ui.Pick(f.UNIT_LST_PUS_REG2, "Psi") : f.DAT_SETP_REG2.Text = "40"
        Ui.Pick(f.DAT_LST_RLF2, "289H 1in 1-75") : Ui.Pick(f.UNIT_LST_PUS_RLF2, "Psi") : f.DAT_SETP_RLF2.Text = "50"
        f.DAT_BUILD_RLF2.Text = "0" : Ui.Pick(f.DAT_LST_NO_RLF2, "1") : f.DAT_QOUTP_STK2.Text = "0"
        Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_MAXQ_DOWN.Text = "5000" : f.DAT_MINQ_DOWN.Text = "0"
    End Sub

    ''' <summary>
    ''' Two stages fed at 200 to 300 psig: regulators set at 100 and 40 psig, relief valves at 120 and 50
    ''' psig. The maximum normal capacity is the second regulator's Fisher flow from 100 to 40 psig
    ''' (the first stage could pass more from 200 psig). Each regulator failed wide open (Cg 58) in turn
    ''' at the maximum supply: the first stage's relief valve inlet settles where the failed regulator's
    ''' flow from 314.73 psia equals the relief valve's choked flow to atmosphere, and so does the
    ''' second stage's, fed at the first stage's set pressure; with no intermediate MAOP entered, each
    ''' relief valve's capacity is its choked flow from just above its set pressure. With the second
    ''' stage failed, the first stage's supply is checked against its MAOP at the 300 psig it was
    ''' calculated at. With both failed, the first relief valve
    ''' pops: the regulator's outlet and the intermediate piping stay at its 120 psig set pressure and
    ''' the failed flow splits between it and the second stage. Venting into a 10 psig line with no
    ''' stack piping, its outlet and its stack stand at those 10 psig.
    ''' </summary>
    <Fact>
    Public Sub TwoStageStationFindsItsCapacityAndRelievesEachFailedStage()
        Dim f = Open(Of CalcRegRlf2Cut)(Function(m) m.mnu_vf_regrlf2, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   TypeTwoStageStation(f, "Normal Maximum - Maximum Normal Station Capacity")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim q = Num(f.DAT_Q_DOWN)
        Assert.Equal(1, FisherQ(50, 33.2, 100 + Patm, 40 + Patm, 60) / q, 3)
        Assert.True(FisherQ(50, 33.2, 200 + Patm, 100 + Patm, 60) > q)
        Assert.Equal(q, Num(f.DAT_Q_REG1), 3)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_MODE, "Failed Single - Each Regulator Fails Individually")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim p1 = Num(f.DAT_INP_RLF1), q1 = Num(f.DAT_Q_RLF1)
        Assert.Equal(300, Num(f.DAT_INP_SUP1), 3)
        Assert.InRange(p1, 120.0, 300.0)
        Assert.Equal(FisherQ(90, 35, p1 + Patm, Patm, 60), q1, 0)
        Assert.Equal(1, FisherQ(58, 33.2, Num(f.DAT_INP_REG1) + Patm, p1 + Patm, 60) / q1, 3)
        Dim p2 = Num(f.DAT_INP_RLF2), q2 = Num(f.DAT_Q_RLF2)
        Assert.InRange(p2, 50.0, 100.0)
        Assert.Equal(FisherQ(90, 35, p2 + Patm, Patm, 60), q2, 0)
        Assert.Equal(1, FisherQ(58, 33.2, Num(f.DAT_INP_REG2) + Patm, p2 + Patm, 60) / q2, 3)
        Assert.InRange(Num(f.DAT_RLFV1), FisherQ(90, 35, 120 + Patm, Patm, 60), FisherQ(90, 35, 121 + Patm, Patm, 60))
        Assert.InRange(Num(f.DAT_RLFV2), FisherQ(90, 35, 50 + Patm, Patm, 60), FisherQ(90, 35, 51 + Patm, Patm, 60))
        Ui.Run(Sub()
                   Ui.Pick(f.LST_MODE, "Failed Downstream - Upstream Normal Operation, Downstream Failure")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(300, Num(f.DAT_UP1_MAXC), 3)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_MODE, "Failed Double - Both Regulators Fail Simultaneously")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.StartsWith("Popping", Ui.Get(Function() f.DAT_OP_RLF1.Text))
        Assert.Equal({120.0, 120.0, 120.0}, {Num(f.DAT_OUTP_REG1), Num(f.DAT_OUTP_INT1), Num(f.DAT_INP_RLF1)})
        Assert.Equal(Num(f.DAT_Q_REG1), Num(f.DAT_Q_RLF1) + Num(f.DAT_Q_REG2), 0)
        Ui.Run(Sub()
                   f.DAT_QOUTP_STK1.Text = "10"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal({10.0, 10.0, 10.0}, {Num(f.DAT_OUTP_RLF1), Num(f.DAT_INP_STK1), Num(f.DAT_OUTP_STK1)})
    End Sub

    ''' <summary>
    ''' A relief valve of the table that uses the AGCO equation, which sizes by orifice area (here the
    ''' API G 1.5x3 record given that code and a coefficient: the property editor writes no AGCO code),
    ''' shows in the two-stage window its orifice area with the area unit list, also when chosen after
    ''' a Fisher valve; the first stage failed, its relief inlet pressure and flow are the same
    ''' whether the area is shown in square inches or square millimetres.
    ''' </summary>
    <Fact>
    Public Sub TwoStageStationSizesAnAgcoReliefValveByItsArea()
        Try
            Dim area = Ui.Get(Function()
                                  Dim k = Array.FindIndex(FNCT_PROP.RLF, Function(r) FNCT_APP.MakeStr(r.TYPE) = "API G 1.5x3")
                                  FNCT_PROP.RLF(k).EQ = 19 : FNCT_PROP.RLF(k).P1 = 0.15
                                  Return Format(FNCT_PROP.RLF(k).A, "0.000")
                              End Function)
            Dim f = Open(Of CalcRegRlf2Cut)(Function(m) m.mnu_vf_regrlf2, Function(w) w.CMD_BASE)
            Ui.Run(Sub()
                       TypeTwoStageStation(f, "Failed Single - Each Regulator Fails Individually")
                       f.TB_TOP.SelectedIndex = 1 : f.TB_BOTTOM1.SelectedIndex = 3 ' First Stage, its Relief Valve tab
                       Ui.Pick(f.DAT_LST_RLF1, "API G 1.5x3")
                   End Sub)
            Assert.Equal({area, "True"}, Ui.Get(Function() {f.DAT_FACTOR_RLF1.Text, CStr(f.UNIT_LST_AUS_RLF1.Enabled)}))
            Ui.Run(Sub() Ui.Click(f.CMD_CALC))
            Dim p = Num(f.DAT_INP_RLF1), q = Num(f.DAT_Q_RLF1)
            Assert.InRange(p, 121.0, 300.0)
            Ui.Run(Sub()
                       Ui.Pick(f.UNIT_LST_AUS_RLF1, "mm sq")
                       Ui.Click(f.CMD_CALC)
                   End Sub)
            Assert.Equal({1.0, 1.0}, {Math.Round(Num(f.DAT_INP_RLF1) / p, 3), Math.Round(Num(f.DAT_Q_RLF1) / q, 3)})
        Finally
            Ui.Run(Sub() FNCT_PROP.Read_Rlf_Prop())
        End Try
    End Sub

    ''' <summary>
    ''' The window's own checks: a first stage set above the minimum supply pressure is refused in normal
    ''' operation, and a first stage relief valve set below its regulator when the regulator fails, as is
    ''' a negative atmospheric pressure entered, with no stage calculated.
    ''' </summary>
    <Fact>
    Public Sub TwoStageStationRefusesSetPressuresOutOfOrder()
        Dim f = Open(Of CalcRegRlf2Cut)(Function(m) m.mnu_vf_regrlf2, Function(w) w.CMD_BASE)
        Dim count = Ui.Messages.Count
        Ui.Run(Sub()
                   TypeTwoStageStation(f, "Normal - Both Regulators Operating Normally")
                   f.DAT_SETP_REG1.Text = "250"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("First Stage Regulator Set Pressure Is Greater Than The Inlet Pressure.", MessagesSince(count))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Pick(f.LST_MODE, "Failed Single - Each Regulator Fails Individually")
                   f.DAT_SETP_REG1.Text = "100" : f.DAT_SETP_RLF1.Text = "90"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("First Stage Relief Valve Set Pressure Less Than Regulator Set Pressure.", MessagesSince(count))
        Assert.Equal("", Ui.Get(Function() f.DAT_Q_RLF1.Text))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_SETP_RLF1.Text = "120" : f.DAT_ELEV_SUP1.Text = "-14.73"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("Unacceptable Atmospheric Pressure Value.", MessagesSince(count))
        Assert.Equal("", Ui.Get(Function() f.DAT_Q_RLF2.Text))
    End Sub

    Private Shared Sub TypeReliefSystem(f As CalcRlfSys)
        f.COMP_UP.Items.Clear() : f.COMP_STACK.Items.Clear()
        Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_QUS, "Cfh")
        Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
        Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TEMP_UP.Text = "60"
        Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_EFF_UP.Text = "1" : f.DAT_EFF_STK.Text = "1"
        Ui.Pick(f.DAT_LST_VALVE, "289H 1in 1-75") : f.DAT_SETP.Text = "50" : f.DAT_MIN_BUILD.Text = "0"
        Ui.Pick(f.DAT_LST_NO_V, "1") : f.DAT_Q_DN.Text = "0"
        f.CK_PATM.CheckState = CheckState.Checked
    End Sub

    ''' <summary>
    ''' One 289H relief valve set at 50 psig venting to atmosphere. Solving the inlet pressure for 10000
    ''' cfh (more than it passes at its set pressure) gives the inlet whose choked Fisher flow is 10000
    ''' cfh, 10000/(√(520/(0.6·519.67))·90) psia; solving the flow at 60 psig gives the choked flow
    ''' there, with the outlet at half the absolute inlet.
    ''' </summary>
    <Fact>
    Public Sub ReliefSystemSolvesTheInletPressureAndTheFlow()
        Dim f = Open(Of CalcRlfSys)(Function(m) m.mnu_vf_rlfvlvsys, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   TypeReliefSystem(f)
                   Ui.Click(f.CALC_LBL_PIN_UP) : f.DAT_Q_UP.Text = "10000"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(10000 / FisherQ(90, 35, 1, 0, 60) - Patm, Num(f.DAT_PIN_UP), 2)
        Assert.Equal(Num(f.DAT_PIN_UP), Num(f.DAT_INP_V), 3)
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_Q_UP) : f.DAT_PIN_UP.Text = "60"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1, FisherQ(90, 35, 60 + Patm, Patm, 60) / Num(f.DAT_Q_UP), 3)
        Assert.Equal((60 + Patm) / 2 - Patm, Num(f.DAT_OUTP_V), 2)
        Assert.StartsWith("Continuously Open", Ui.Get(Function() f.DAT_STATUS.Text))
        ' With sonic piping limited, each valve's own 1/2 in inlet pipe carries its share of the flow, so
        ' each of two valves passes nearly one valve's flow; a 1/2 in header carries the relief flow
        ' alone, so a draw-off taken before it leaves each valve's flow nearly as it was.
        Dim kept = Ui.Get(Function() PREF(PREF_IDX_SONIC_PIPE))
        Try
            Dim flow = Function(valves As String, header As String, inlet As String, drawOff As String)
                           Ui.Run(Sub()
                                      PREF(PREF_IDX_SONIC_PIPE) = 1
                                      f.COMP_UP.Items.Clear()
                                      f.COMP_UP.Items.AddRange({"P: 4 STL S40  L: 100 Feet", "F: Relief Branch - First  Qty: N/A", "P: " & header & "  L: 5 Feet", "F: Relief Branch - Second  Qty: N/A", "P: " & inlet & "  L: 5 Feet"})
                                      Ui.Pick(f.DAT_LST_VALVE, "API G 1.5x3") : f.DAT_LST_NO_V.Text = valves : f.DAT_Q_DN.Text = drawOff
                                      Ui.Click(f.CMD_CALC)
                                  End Sub)
                           Return Num(f.DAT_Q_V)
                       End Function
            Assert.InRange(flow("2", "4 STL S40", "1/2 CU TYPE L", "0") / flow("1", "4 STL S40", "1/2 CU TYPE L", "0"), 0.9, 1.0)
            Dim alone = flow("1", "1/2 CU TYPE L", "4 STL S40", "0")
            Assert.InRange(flow("1", "1/2 CU TYPE L", "4 STL S40", CStr(Math.Round(alone / 2))) / alone, 0.9, 1.0)
        Finally
            Ui.Run(Sub() PREF(PREF_IDX_SONIC_PIPE) = kept)
        End Try
    End Sub

    ''' <summary>
    ''' The API G 1.5x3 relief valve at 60 psig inlet gives the same flow and outlet velocity when its
    ''' table record holds its diameters in metres and its area in square metres as when it holds
    ''' them in inches and square inches (the area shown in square inches either way).
    ''' </summary>
    <Fact>
    Public Sub ReliefSystemTakesAValveRecordInMetres()
        Dim f = Open(Of CalcRlfSys)(Function(m) m.mnu_vf_rlfvlvsys, Function(w) w.CMD_BASE)
        Dim solve = Function()
                        Ui.Run(Sub()
                                   Ui.Pick(f.DAT_LST_VALVE, "289H 2in 1-75") : Ui.Pick(f.DAT_LST_VALVE, "API G 1.5x3")
                                   Ui.Pick(f.UNIT_LST_AUS, "Inches sq")
                                   Ui.Click(f.CALC_LBL_Q_UP) : f.DAT_PIN_UP.Text = "60"
                                   Ui.Click(f.CMD_CALC)
                               End Sub)
                        Return {Num(f.DAT_Q_UP), Num(f.DAT_OUTV_V)}
                    End Function
        Ui.Run(Sub() TypeReliefSystem(f))
        Dim inches = solve()
        Assert.True(inches(1) > 0)
        Try
            Ui.Run(Sub()
                       Dim k = Array.FindIndex(FNCT_PROP.RLF, Function(r) FNCT_APP.MakeStr(r.TYPE) = "API G 1.5x3")
                       FNCT_PROP.RLF(k).AUS = "Metres"
                       FNCT_PROP.RLF(k).D_IN *= 0.0254F : FNCT_PROP.RLF(k).D_OUT *= 0.0254F : FNCT_PROP.RLF(k).A /= 1550.0F
                   End Sub)
            Dim metres = solve()
            Assert.Equal({1.0, 1.0}, {Math.Round(metres(0) / inches(0), 3), Math.Round(metres(1) / inches(1), 3)})
        Finally
            Ui.Run(Sub() FNCT_PROP.Read_Rlf_Prop())
        End Try
    End Sub

    ''' <summary>
    ''' The window's own checks: an inlet below the set pressure plus build-up, a negative build-up and no relief valves are refused;
    ''' so is a supply header (1/2 in copper) that is sonic with two API F valves' flow, though it solves with one valve's.
    ''' </summary>
    <Fact>
    Public Sub ReliefSystemRefusesAnInletBelowTheSetPressure()
        Dim f = Open(Of CalcRlfSys)(Function(m) m.mnu_vf_rlfvlvsys, Function(w) w.CMD_BASE)
        Dim count = Ui.Messages.Count
        Ui.Run(Sub()
                   TypeReliefSystem(f)
                   Ui.Click(f.CALC_LBL_Q_UP) : f.DAT_PIN_UP.Text = "40"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("Inlet Pressure Less Than Relief Set Pressure Plus Minimum Build-Up Value.", MessagesSince(count))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_PIN_UP.Text = "60" : f.DAT_MIN_BUILD.Text = "-5"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("Unacceptable Minimum Build-Up Pressure Value.", MessagesSince(count))
        Assert.Equal("", Ui.Get(Function() f.DAT_Q_V.Text))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_MIN_BUILD.Text = "0" : f.DAT_LST_NO_V.Text = "0"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("Unacceptable Relief Valve Count Value.", MessagesSince(count))
        Assert.Equal("", Ui.Get(Function() f.DAT_Q_V.Text))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Pick(f.DAT_LST_VALVE, "API F 1.5x2") : f.DAT_LST_NO_V.Text = "1"
                   f.COMP_UP.Items.AddRange({"P: 4 STL S40  L: 100 Feet", "F: Relief Branch - First  Qty: N/A", "P: 1/2 CU TYPE L  L: 5 Feet"})
                   Ui.Click(f.CALC_LBL_PIN_UP) : f.DAT_Q_UP.Text = "50000"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.DoesNotContain("Could Not Be Completed", MessagesSince(count))
        count = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_LST_NO_V.Text = "2" : f.DAT_Q_UP.Text = "100000"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.EndsWith("The Required Capacity Exceeds The Unchoked Capacity Of The Upstream Piping - The Solution Could Not Be Completed.", MessagesSince(count))
    End Sub

    ''' <summary>
    ''' The sample Regulator &amp; Relief station opens in its window; each relief window's station, typed
    ''' and calculated, is saved with the window's Save, opened in a second window with its Open and
    ''' calculated again to the same result.
    ''' </summary>
    <Fact>
    Public Sub ReliefWindowsSaveAndReopenTheirStations()
        Ui.Run(Sub() Ui.Main.mnu_file_restore.PerformClick())
        Dim files = Ui.Get(Function() FNCT_GLOBAL.FILE_PATH)
        Dim f = Open(Of CalcRegRlf)(Function(m) m.mnu_vf_regrlf, Function(w) w.CMD_BASE)
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, files & "sample_reg_relief.rrs")
        Ui.Run(Sub() Ui.Click(f.CMD_OPEN))
        Ui.Responder = Nothing
        Assert.Equal({"SAMPLE-RRS-1", "627 1in 3/8 35-100", "289H 1in 1-75"}, Ui.Get(Function() {f.DAT_STA_ID.Text, f.DAT_LST_REG.Text, f.DAT_LST_RLF.Text}))
        Ui.Run(Sub()
                   TypeReliefStation(f, "Failed - Regulator Failed Wide Open, Relief Valve Open")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim g = SavedAndReopened(f, Function(m) m.mnu_vf_regrlf, Function(w) w.CMD_SAVE, Function(w) w.CMD_OPEN, Function(w) w.CMD_BASE, files & "valvesb_test.rrs")
        Assert.Equal({"SAMPLE-RRS-1", "100", "40"}, Ui.Get(Function() {g.DAT_STA_ID.Text, g.DAT_PMAX_SUP.Text, g.DAT_PSET_REG.Text}))
        Ui.Run(Sub() Ui.Click(g.CMD_CALC))
        Assert.Equal(Num(f.DAT_Q_RLF), Num(g.DAT_Q_RLF), 3)

        Dim a = Open(Of CalcRegRlf2Cut)(Function(m) m.mnu_vf_regrlf2, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   TypeTwoStageStation(a, "Failed Single - Each Regulator Fails Individually")
                   a.DAT_STA_ID.Text = "TWO-STAGE-1"
                   Ui.Click(a.CMD_CALC)
               End Sub)
        Dim b = SavedAndReopened(a, Function(m) m.mnu_vf_regrlf2, Function(w) w.CMD_SAVE, Function(w) w.CMD_OPEN, Function(w) w.CMD_BASE, files & "valvesb_test.rr2")
        Assert.Equal({"TWO-STAGE-1", "300", "120"}, Ui.Get(Function() {b.DAT_STA_ID.Text, b.DAT_MAXP_SUP1.Text, b.DAT_SETP_RLF1.Text}))
        Ui.Run(Sub() Ui.Click(b.CMD_CALC))
        Assert.Equal(Num(a.DAT_Q_RLF1), Num(b.DAT_Q_RLF1), 3)

        Dim c = Open(Of CalcRlfSys)(Function(m) m.mnu_vf_rlfvlvsys, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   TypeReliefSystem(c)
                   c.DAT_STA_ID.Text = "RELIEF-1"
                   Ui.Click(c.CALC_LBL_PIN_UP) : c.DAT_Q_UP.Text = "10000"
                   Ui.Click(c.CMD_CALC)
               End Sub)
        Dim e = SavedAndReopened(c, Function(m) m.mnu_vf_rlfvlvsys, Function(w) w.CMD_SAVE, Function(w) w.CMD_OPEN, Function(w) w.CMD_BASE, files & "valvesb_test.rss")
        Assert.Equal({"RELIEF-1", "10000", "50"}, Ui.Get(Function() {e.DAT_STA_ID.Text, e.DAT_Q_UP.Text, e.DAT_SETP.Text}))
        Ui.Run(Sub() Ui.Click(e.CMD_CALC))
        Assert.Equal(Num(c.DAT_PIN_UP), Num(e.DAT_PIN_UP), 3)
    End Sub

    ''' <summary>A station window's control by its designer name (the four windows name theirs alike).</summary>
    Private Shared Function Named(f As Form, name As String) As Control
        Return Ui.Get(Function() f.Controls.Find(name, True).Single())
    End Function

    ''' <summary>
    ''' J2: each station window, given a station identification, prints its standard report through
    ''' Print Settings and the print options (left at Standard) with its schematic: the piping labels
    ''' land in it, and its regulator and relief valve symbols are the form's blank placeholder images.
    ''' Regulator &amp; Relief Valve System in its Normal mode prints its regulator as controlling normally.
    ''' </summary>
    <Fact>
    Public Sub StationWindowsPrintTheirSchematicAndStation()
        Dim windows As Form() = {Open(Of CalcMonitor)(Function(m) m.mnu_vf_regmon, Function(w) w.CMD_BASE),
                                 Open(Of CalcRegRlf)(Function(m) m.mnu_vf_regrlf, Function(w) w.CMD_BASE),
                                 Open(Of CalcRegRlf2Cut)(Function(m) m.mnu_vf_regrlf2, Function(w) w.CMD_BASE),
                                 Open(Of CalcRlfSys)(Function(m) m.mnu_vf_rlfvlvsys, Function(w) w.CMD_BASE)}
        Ui.Run(Sub() Ui.Pick(DirectCast(windows(1), CalcRegRlf).LST_MODE, "Normal - Regulator Controlling Normally, Relief Valve Closed"))
        For Each f In windows
            Dim id = "PRINTED-" & f.GetType().Name.ToUpper()
            Ui.Run(Sub() Named(f, "DAT_STA_ID").Text = id)
            ' A print error is answered with Cancel (its box closed), so a failing print ends instead of retrying.
            Dim text = SharedFeatureTests.Printed(Function() Named(f, "CMD_PRINT"), other:=Function(d)
                                                                                       If Not Ui.Text(d).Contains("Print Error") Then Return False
                                                                                       d.Close()
                                                                                       Return True
                                                                                   End Function)
            Assert.Contains("- Standard Report", text)
            Assert.Matches("Schematic\.\.\.[\s\S]*(Piping|Supply 1)\.\.\.[\s\S]*General Data\.\.\.", text)
            Assert.Contains(id, text)
            If TypeOf f Is CalcRegRlf Then Assert.Matches("Operating Status:\s+Normal Controlling", text)
        Next
    End Sub

    ''' <summary>
    ''' J9: the print options a station window opens (SetOutput) choose the report: Inspection Form
    ''' prints the inspection sheet with its field check list and none of the standard report's
    ''' schematic; the two-stage window's sheet gives the station description typed, not the legal.
    ''' </summary>
    <Fact>
    Public Sub StationPrintOptionsChooseTheInspectionForm()
        Dim f = Open(Of CalcRlfSys)(Function(m) m.mnu_vf_rlfvlvsys, Function(w) w.CMD_BASE)
        Ui.Run(Sub() f.DAT_STA_ID.Text = "INSPECTED-1")
        Dim inspection = Function(d As Form)
                             Dim o = TryCast(d, SetOutput)
                             If o Is Nothing Then Return False
                             o.OPT_INSPEC.Checked = True
                             Ui.Click(o.CMD_CONT)
                             Return True
                         End Function
        Dim text = SharedFeatureTests.Printed(Function() f.CMD_PRINT, other:=inspection)
        Assert.Contains("Relief Valve & Piping System - Inspection", text)
        Assert.Contains("Field Inspection...", text)
        Assert.Matches("Station ID:\s+INSPECTED-1", text)
        Assert.DoesNotContain("Schematic...", text)
        Dim g = Open(Of CalcRegRlf2Cut)(Function(m) m.mnu_vf_regrlf2, Function(w) w.CMD_BASE)
        Ui.Run(Sub()
                   g.DAT_STA_DESC.Text = "NORTH GATE STATION"
                   g.DAT_LEGAL.Text = "LOT 7"
               End Sub)
        text = SharedFeatureTests.Printed(Function() g.CMD_PRINT, other:=inspection)
        Assert.Contains("2 Stage - Inspection", text)
        Assert.Matches("Station Description:\s+NORTH GATE STATION", text)
    End Sub
End Class
