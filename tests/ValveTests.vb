Imports LantaNia

''' <summary>
''' Valves &amp; Fittings menu: regulator, fitting, valve, relief valve and EFV values, and the station and
''' device matchmakers, each driven from its menu item on the shipped property tables. The windows open
''' with the shipped base conditions (14.73 psia, 60 F, gravity 0.6, k 1.31, atmospheric pressure entered).
''' </summary>
Public Class ValveTests
    Inherits UiTest
    ' Gas properties at the shipped base conditions: Rankine temperature and Fisher's gravity factor.
    Private Const TR As Double = 519.67
    Private Shared ReadOnly GI As Double = Math.Sqrt(520 / (0.6 * TR))
    ' Fisher's reference flow (14.7 psia, 520 R) moved to the 14.73 psia, 519.67 R base.
    Private Const PAIR As Double = TR / 520 * 14.7 / 14.73

    Private Shared Function Num(s As String) As Double
        Return Double.Parse(s.Split(" "c)(0), Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function MessagesSince(count As Integer) As String
        SyncLock Ui.Messages
            Return String.Join(" | ", Ui.Messages.Skip(count))
        End SyncLock
    End Function

    ''' <summary>Answers a dialog of type T with the given steps, as a user fills and applies it.</summary>
    Private Shared Function Answer(Of T As Form)(steps As Action(Of T)) As Func(Of Form, String, Boolean)
        Return Function(f, words)
                   Dim d = TryCast(f, T)
                   If d Is Nothing Then Return False
                   steps(d)
                   Return True
               End Function
    End Function

    Private Shared Function Items(list As ListControl) As List(Of String)
        Return DirectCast(CType(list, Object).Items, IEnumerable).Cast(Of Object)().Select(Function(o) list.GetItemText(o)).ToList()
    End Function

    ''' <summary>
    ''' The Select button offers the shipped regulators; the one whose record names the capacity table
    ''' f627_1in_38 gets its flow from that table: 125 psig in, 35 psig out lies between the table's rows
    ''' 100 psig / 11090 cfh and 150 psig / 16270 cfh, so 13680 cfh.
    ''' </summary>
    <Fact>
    Public Sub RegulatorFlowComesFromTheCapacityTableItsRecordNames()
        Dim f = Ui.Open(Of CalcRegulator)(Function(m) m.mnu_vf_reg)
        Dim offered As List(Of String) = Nothing
        Ui.Responder = Answer(Of SelectDevice)(Sub(d)
                                                   offered = Items(d.FULL_LIST) : d.TB.SelectedIndex = 0
                                                   Ui.Pick(d.LST_MAKE, "Fisher") : Ui.Pick(d.LST_MODEL, "627 Table")
                                                   Ui.Click(d.CMD_APPLY)
                                               End Sub)
        Ui.Run(Sub() Ui.Click(f.CMD_SEL_REG))
        Ui.Responder = Nothing
        Assert.Equal({"627 1in 1/4 35-100", "627 1in 3/8 35-100", "627 2in 1/2 35-100", "99 2in 1 15-100", "HSR 3/4 3/16 7in wc", "627 1in 3/8 TABLE"}, offered)
        Dim shown = Ui.Get(Function()
                               Ui.Click(f.OPT_NORMAL)
                               Ui.Click(f.CALC_LBL_Q) : Ui.Click(f.CALC_LBL_PSET)
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                               Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                               f.DAT_PIN.Text = "125" : f.DAT_POUT.Text = "35" : f.DAT_TIN.Text = "60" : f.DAT_Z.Text = "14.73"
                               Ui.Click(f.CMD_CALC)
                               Return {f.DAT_LST_ST.Text, f.DAT_Q.Text, f.DAT_PSET.Text, f.DAT_DP.Text}
                           End Function)
        Assert.Equal("627 1in 3/8 TABLE", shown(0))
        Assert.Equal(13680.0, Num(shown(1)), 1)
        Assert.Equal(35.0, Num(shown(2)), 3) ' no droop: set pressure = outlet
        Assert.Equal("90.000 Psi", shown(3))
    End Sub

    ''' <summary>
    ''' An inlet of 600 psig is beyond the table (60 to 500 psig): the window warns and the record's own
    ''' Fisher equation answers; at 35 psig out the flow is critical, Q = GI * Cg * P1 = 1.2914 * 110 *
    ''' 614.73 psia on the 14.73 psia / 60 F base. A table gives no inlet pressure: that shows Error.
    ''' </summary>
    <Fact>
    Public Sub RegulatorTableLimitsFallBackToTheEquationOrShowError()
        Dim f = Ui.Open(Of CalcRegulator)(Function(m) m.mnu_vf_reg)
        Dim before = Ui.Messages.Count
        Dim shown = Ui.Get(Function()
                               Ui.Click(f.OPT_NORMAL)
                               Ui.Pick(f.DAT_LST_ST, "627 1in 3/8 TABLE")
                               Ui.Click(f.CALC_LBL_Q) : Ui.Click(f.CALC_LBL_PSET)
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                               Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                               f.DAT_PIN.Text = "600" : f.DAT_POUT.Text = "35" : f.DAT_TIN.Text = "60" : f.DAT_Z.Text = "14.73"
                               Ui.Click(f.CMD_CALC)
                               Return {f.DAT_Q.Text, f.DAT_MODE.Text}
                           End Function)
        Assert.Contains("Outside The Range Of Values Included In The Assigned Sizing Table", MessagesSince(before))
        Assert.Equal(GI * 110 * 614.73 * PAIR, Num(shown(0)), 0)
        Assert.Equal("Sonic - Critical Flow", shown(1))
        Dim inlet = Ui.Get(Function()
                               Ui.Click(f.CALC_LBL_PIN)
                               f.DAT_Q.Text = "13680"
                               Ui.Click(f.CMD_CALC)
                               Return f.DAT_PIN.Text
                           End Function)
        Assert.Equal("Error", inlet)
    End Sub

    ''' <summary>
    ''' A capacity table (GC.6.0, and GC.5.1 with its base temperature in R) whose outlet offset is 10 Percent (Abs)
    ''' scales each absolute outlet by 0.9: rows at 20 and 40 psig out become 31.257 and 49.257 psia, so 150 psig
    ''' in (10000 to 20000 cfh, and 6000 to 12000 cfh, between the 100 and 200 psig rows) and 25.527 psig out,
    ''' halfway between, give 12000 cfh.
    ''' </summary>
    <Fact>
    Public Sub RegulatorTablePercentAbsOffsetScalesTheAbsoluteOutlet()
        Dim i = Ui.Get(Function() Array.FindIndex(FNCT_PROP.REG, Function(r) FNCT_APP.MakeStr(r.TYPE) = "627 1in 3/8 TABLE"))
        Dim file = FNCT_GLOBAL.PROP_PATH & "g6_offset.rtb"
        Dim rows = "P1" & vbTab & "P2" & vbTab & "Q" & vbLf & "100" & vbTab & "20" & vbTab & "10000" & vbLf & "200" & vbTab & "20" & vbTab & "20000" & vbLf &
                   "100" & vbTab & "40" & vbTab & "6000" & vbLf & "200" & vbTab & "40" & vbTab & "12000" & vbLf
        Dim header = "P1_MIN" & vbTab & "50" & vbLf & "P1_MAX" & vbTab & "500" & vbLf & "P2_MIN" & vbTab & "10" & vbLf & "P2_MAX" & vbTab & "100" & vbLf &
                     "PUS" & vbTab & "Psi" & vbLf & "QUS" & vbTab & "Cfh" & vbLf & "DROOP" & vbTab & "10" & vbLf & "DRPUS" & vbTab & "Percent (Abs)" & vbLf
        Dim tables = {"VER" & vbTab & "GC.6.0" & vbLf & "DESC" & vbTab & vbLf & "REF" & vbTab & vbLf & "SG" & vbTab & "0.6" & vbLf & "PATM" & vbTab & "14.73" & vbLf &
                      "PAUS" & vbTab & "Psi (Abs)" & vbLf & "PB" & vbTab & "14.73" & vbLf & "PBUS" & vbTab & "Psi (Abs)" & vbLf & "TB" & vbTab & "60" & vbLf &
                      "TBUS" & vbTab & "Fahrenheit" & vbLf & header & rows,
                       "VER" & vbTab & "GC.5.1" & vbLf & "ID" & vbTab & vbLf & "DATA" & vbTab & vbLf & "SG" & vbTab & "0.6" & vbLf & "PB" & vbTab & "14.73" & vbLf &
                      "TB" & vbTab & "519.67" & vbLf & header & rows}
        Dim f = Ui.Open(Of CalcRegulator)(Function(m) m.mnu_vf_reg)
        Try
            For Each table In tables
                IO.File.WriteAllText(file, table)
                Dim q = Ui.Get(Function()
                                   FNCT_PROP.REG(i).TABLE_C = "g6_offset"
                                   Ui.Click(f.OPT_NORMAL)
                                   Ui.Pick(f.DAT_LST_ST, "627 1in 3/8 TABLE")
                                   Ui.Click(f.CALC_LBL_Q) : Ui.Click(f.CALC_LBL_PSET)
                                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                                   f.DAT_PIN.Text = "150" : f.DAT_POUT.Text = "25.527" : f.DAT_TIN.Text = "60" : f.DAT_Z.Text = "14.73"
                                   Ui.Click(f.CMD_CALC)
                                   Return f.DAT_Q.Text
                               End Function)
                Assert.InRange(Num(q), 11995.0, 12005.0)
            Next
        Finally
            IO.File.Delete(file)
            Ui.Run(Sub() FNCT_PROP.Read_Reg_Prop())
        End Try
    End Sub

    ''' <summary>
    ''' The 627 1in 1/4 regulator with its equation set to Rockwell, then Itron (as the regulator table's
    ''' editor would), and gravity 0.9 under Base Conditions: 50 psig in, 35 psig out gives Q = Cg *
    ''' sqrt(0.6 / 0.9) * sqrt(P2 (P1 - P2)) * 519.67 / 520 * 14.65 (Itron 14.7) / 14.73, and that Q solved
    ''' for the inlet gives 50 psig back.
    ''' </summary>
    <Fact>
    Public Sub RegulatorRockwellInletSolveGivesBackTheInletOfItsFlow()
        Dim i = Ui.Get(Function() Array.FindIndex(FNCT_PROP.REG, Function(r) FNCT_APP.MakeStr(r.TYPE) = "627 1in 1/4 35-100"))
        Try
            Dim f = Ui.Open(Of CalcRegulator)(Function(m) m.mnu_vf_reg)
            Ui.Responder = Answer(Of SetBaseCond)(Sub(b)
                                                      b.DAT_SG.Text = "0.9"
                                                      Ui.Click(b.CMD_APPLY)
                                                  End Sub)
            Ui.Run(Sub() Ui.Click(f.CMD_BASE))
            Ui.Responder = Nothing
            For Each eq In {New With {.Code = FNCT_REG.REG_EQ_RW, .PAir = 14.65}, New With {.Code = FNCT_REG.REG_EQ_ITRON, .PAir = 14.7}}
                Dim shown = Ui.Get(Function()
                                       FNCT_PROP.REG(i).EQ_C = eq.Code
                                       Ui.Click(f.OPT_NORMAL)
                                       Ui.Pick(f.DAT_LST_ST, "627 1in 1/4 35-100")
                                       Ui.Click(f.CALC_LBL_Q) : Ui.Click(f.CALC_LBL_PSET)
                                       Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                                       Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                                       f.DAT_PIN.Text = "50" : f.DAT_POUT.Text = "35" : f.DAT_TIN.Text = "60" : f.DAT_Z.Text = "14.73"
                                       Ui.Click(f.CMD_CALC)
                                       Return {f.DAT_CGCALC.Text, f.DAT_Q.Text}
                                   End Function)
                Dim q = Num(shown(0)) * Math.Sqrt(0.6 / 0.9) * Math.Sqrt(49.73 * 15) * TR / 520 * eq.PAir / 14.73
                Assert.InRange(Num(shown(1)), q * 0.999, q * 1.001)
                Assert.Equal(50, Num(Ui.Get(Function()
                                                Ui.Click(f.CALC_LBL_PIN)
                                                Ui.Click(f.CMD_CALC)
                                                Return f.DAT_PIN.Text
                                            End Function)), 1)
            Next
        Finally
            Ui.Responder = Nothing
            Ui.Run(Sub() FNCT_PROP.Read_Reg_Prop())
        End Try
    End Sub

    ''' <summary>
    ''' The Select button offers the shipped fittings; the 2 in steel elbow (2.067 in, 5.17 ft) passes,
    ''' by Weymouth from 10 to 9.9 psig, Q = 1312.5 * Tb/Pb / sqrt(T G) * D^2.667 * sqrt((P1² - P2²) / L)
    ''' cfh, and 2 in schedule 40 pipe (the same bore) gives the same equivalent length.
    ''' </summary>
    <Fact>
    Public Sub FittingFlowFollowsWeymouthOverItsEquivalentLength()
        Dim f = Ui.Open(Of CalcFitting)(Function(m) m.mnu_vf_fitting)
        Dim offered As List(Of String) = Nothing
        Ui.Responder = Answer(Of SelectFitting)(Sub(d)
                                                    offered = Items(d.FULL_LIST) : d.TB.SelectedIndex = 0
                                                    Ui.Pick(d.LST_TYPE, "Elbow") : Ui.Pick(d.LST_SIZE, "2") : Ui.Pick(d.LST_STC, "2 STL ELL 90")
                                                    Ui.Click(d.CMD_APPLY)
                                                End Sub)
        Ui.Run(Sub() Ui.Click(f.CMD_SEL_FIT))
        Ui.Responder = Nothing
        Assert.Equal(11, offered.Count)
        Dim shown = Ui.Get(Function()
                               Ui.Click(f.CALC_LBL_Q)
                               Ui.Pick(f.LST_FLOWEQ, "Weymouth") : Ui.Pick(f.LST_PIPESIZE, "2 STL S40")
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                               Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_LUS, "Feet")
                               f.DAT_PIN.Text = "10" : f.DAT_POUT.Text = "9.9" : f.DAT_TAVG.Text = "60" : f.DAT_Z.Text = "14.73"
                               Ui.Click(f.CMD_CALC)
                               Return {f.LST_FITST.Text.TrimEnd(ChrW(0)), f.DAT_EQL.Text, f.DAT_Q.Text, f.DAT_PIPEL.Text}
                           End Function)
        Assert.Equal("2 STL ELL 90", shown(0))
        Assert.Equal("5.170", shown(1))
        Dim q = 1312.5 * TR / 14.73 / Math.Sqrt(TR * 0.6) * 2.067 ^ 2.667 * Math.Sqrt((24.73 ^ 2 - 24.63 ^ 2) / 5.17)
        Assert.InRange(Num(shown(2)), q * 0.999, q * 1.001)
        Assert.Equal(5.17, Num(shown(3)), 2)
    End Sub

    ''' <summary>
    ''' The 2 in full port ball valve (Cv 470, Crane) from 50 to 45 psig: Q = 1362 * Cv * Y * sqrt((P1² -
    ''' P1 P2) / (T G)) with Y = 1 below a 10 % drop. The window's own check refuses an inlet below the outlet.
    ''' </summary>
    <Fact>
    Public Sub ValveFlowFollowsCraneWithTheRatedValveFactor()
        Dim f = Ui.Open(Of CalcValve)(Function(m) m.mnu_vf_valve)
        Dim shown = Ui.Get(Function()
                               Ui.Click(f.CALC_LBL_Q)
                               Ui.Pick(f.DAT_LST_ST, "2 BALL FP")
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                               Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                               f.DAT_PIN.Text = "50" : f.DAT_POUT.Text = "45" : f.DAT_TIN.Text = "60" : f.DAT_Z.Text = "14.73"
                               Ui.Click(f.CMD_CALC)
                               Return {f.DAT_CGCALC.Text, f.DAT_Q.Text, f.DAT_DP.Text, f.DAT_RATIO.Text}
                           End Function)
        Assert.Equal("470.000", shown(0))
        Dim q = 1362 * 470 * Math.Sqrt((64.73 ^ 2 - 64.73 * 59.73) / (TR * 0.6))
        Assert.InRange(Num(shown(1)), q * 0.9999, q * 1.0001)
        Assert.Equal("5.000 Psi", shown(2))
        Assert.Equal("100.00%", shown(3))
        Dim before = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_PIN.Text = "40"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Pressure Value - Inlet Pressure Must Be Greater Than Outlet Pressure.", MessagesSince(before))
    End Sub

    ''' <summary>
    ''' The Select button offers the shipped relief valves; the Fisher 289H 2 in (Cg 350) relieving 50 psig
    ''' to atmosphere flows critical, Q = GI * Cg * P1 on the window's base, and that Q gives Cg back.
    ''' </summary>
    <Fact>
    Public Sub ReliefValveFlowIsCriticalToAtmosphere()
        Dim f = Ui.Open(Of CalcRelief)(Function(m) m.mnu_vf_rlfvlv)
        Dim offered As List(Of String) = Nothing, makers As List(Of String) = Nothing
        Ui.Responder = Answer(Of SelectDevice)(Sub(d)
                                                   offered = Items(d.FULL_LIST) : d.TB.SelectedIndex = 0 : makers = Items(d.LST_MAKE)
                                                   Ui.Pick(d.LST_MAKE, "Fisher") : Ui.Pick(d.LST_MODEL, "289H") : Ui.Pick(d.LST_BODY, "2") : Ui.Pick(d.LST_ORF, "2")
                                                   Ui.Click(d.CMD_APPLY)
                                               End Sub)
        Ui.Run(Sub() Ui.Click(f.CMD_SEL_RV))
        Ui.Responder = Nothing
        Assert.Equal({"289H 1in 1-75", "289H 2in 1-75", "API D 1x2", "API F 1.5x2", "API G 1.5x3"}, offered)
        Assert.DoesNotContain("", makers) ' no blank maker from the table's unfilled last slot
        Dim shown = Ui.Get(Function()
                               Ui.Click(f.CALC_LBL_Q)
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                               Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                               f.DAT_PIN.Text = "50" : f.DAT_POUT.Text = "0" : f.DAT_TIN.Text = "60" : f.DAT_Z.Text = "14.73"
                               Ui.Click(f.CMD_CALC)
                               Return {f.LST_ST.Text, f.DAT_CGCALC.Text, f.DAT_Q.Text, f.DAT_MODE.Text}
                           End Function)
        Assert.Equal("289H 2in 1-75", shown(0).TrimEnd(ChrW(0)))
        Assert.Equal("350.000", shown(1))
        Dim q = GI * 350 * 64.73 * PAIR
        Assert.InRange(Num(shown(2)), q * 0.999, q * 1.001)
        Assert.Equal("Sonic - Critical Flow", shown(3))
        ' A record that gives its sizes in metres gives the same outlet velocity.
        Dim velocity = Function() Num(Ui.Get(Function()
                                                   Ui.Click(f.CMD_CALC)
                                                   Return f.DAT_VEL.Text
                                               End Function))
        Dim inches = velocity()
        Try
            Ui.Run(Sub()
                       Dim k = Array.FindIndex(FNCT_PROP.RLF, Function(r) FNCT_APP.MakeStr(r.TYPE) = "289H 2in 1-75")
                       FNCT_PROP.RLF(k).AUS = "Metres" : FNCT_PROP.RLF(k).D_OUT *= 0.0254F
                   End Sub)
            Assert.Equal(1.0, Math.Round(velocity() / inches, 3))
        Finally
            Ui.Run(Sub() FNCT_PROP.Read_Rlf_Prop())
        End Try
        ' Solved the other way, that flow gives back the valve factor, Cg = Q / (GI * P1).
        Assert.Equal(350, Num(Ui.Get(Function()
                                          Ui.Click(f.CALC_LBL_CG)
                                          Ui.Click(f.CMD_CALC)
                                          Return f.DAT_CGCALC.Text
                                      End Function)), 0)
    End Sub

    ''' <summary>
    ''' A relief valve table with no valves in it (chosen under Preferences &gt; Property Tables): the window
    ''' still opens, with nothing selected, and Calculate ends at the window's own error message.
    ''' </summary>
    <Fact>
    Public Sub ReliefValveWindowOpensOnATableWithNoValves()
        Ui.Start()
        Dim settings = FNCT_GLOBAL.INI_DIR & FNCT_MAIN.APP_INI, saved = IO.File.ReadAllBytes(settings)
        Dim empty = FNCT_GLOBAL.PROP_PATH & "norelief.lpf"
        IO.File.WriteAllBytes(empty, IO.File.ReadAllBytes(FNCT_GLOBAL.PROP_PATH & "relief.lpf").Take(Len(FNCT_PROP.RLF(0))).ToArray())
        Dim table = Sub(name As String)
                        Ui.Responder = Answer(Of SetProp)(Sub(d)
                                                              d.LST_RLFV.Text = name
                                                              Ui.Click(d.CMD_CLOSE)
                                                          End Sub)
                        Ui.Run(Sub() Ui.Main.mnu_pref_prop.PerformClick())
                        Ui.Responder = Nothing
                    End Sub
        Try
            table("norelief")
            Dim f = Ui.Open(Of CalcRelief)(Function(m) m.mnu_vf_rlfvlv)
            Dim before = Ui.Messages.Count
            Dim shown = Ui.Get(Function()
                                   Ui.Click(f.CMD_CALC)
                                   Return f.LST_ST.Items.Count & " " & f.DAT_SETP.Enabled
                               End Function)
            Assert.Equal("0 False", shown)
            Assert.Equal("Calculation Error - Check Data Values & Dimensional Units.", MessagesSince(before))
            Ui.Run(Sub() Ui.Click(f.CMD_CANCEL)) ' leaves the window's shipped settings as they were
        Finally
            Try
                table("relief")
            Finally
                IO.File.Delete(empty)
                IO.File.WriteAllBytes(settings, saved)
            End Try
        End Try
        Assert.Equal("relief", FNCT_PROP.RLF_PROP)
    End Sub

    ''' <summary>
    ''' The Select button offers the shipped EFVs; the UMAC EFV-1000 at 50 psig reads its data table
    ''' between the 40 and 60 psig rows: minimum trip 2225, maximum trip 2950, bypass 15.5 cfh. A load
    ''' above the minimum trip flow is warned of, and an inlet pressure of 0 refused.
    ''' </summary>
    <Fact>
    Public Sub EfvTripFlowsComeFromItsDataTable()
        Dim f = Ui.Open(Of CalcEFV)(Function(m) m.mnu_vf_efv)
        Dim offered As List(Of String) = Nothing
        Ui.Responder = Answer(Of SelectEFV)(Sub(d)
                                                offered = Items(d.FULL_LIST) : d.TB.SelectedIndex = 0
                                                Ui.Pick(d.LST_MANU, "UMAC") : Ui.Pick(d.LST_RATING, "EFV-1000")
                                                Ui.Click(d.CMD_APPLY)
                                            End Sub)
        Ui.Run(Sub() Ui.Click(f.CMD_SEL_EFV))
        Ui.Responder = Nothing
        Assert.Equal({"UMAC 1 CTS 1000", "UMAC 1/2 CTS 500"}, offered)
        Dim shown = Ui.Get(Function()
                               Ui.Pick(f.LST_PIPESIZE, "1 CTS PE SDR11") : Ui.Pick(f.DAT_LST_EQ, "IGT-Improved")
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                               Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_LUS, "Feet")
                               f.DAT_Q.Text = "300" : f.DAT_PIN.Text = "50" : f.DAT_T.Text = "60" : f.DAT_Z.Text = "14.73"
                               Ui.Click(f.CMD_CALC)
                               Return {f.LST_EFV.Text, f.DAT_MINTRIP.Text, f.DAT_MAXTRIP.Text, f.DAT_QMAX_EFV.Text, f.DAT_LMAX.Text}
                           End Function)
        Assert.Equal("UMAC 1 CTS 1000", shown(0))
        Assert.Equal("2225.000 Cfh", shown(1))
        Assert.Equal("2950.000 Cfh", shown(2))
        Assert.Equal("15.500 Cfh", shown(3))
        Assert.EndsWith(" Feet", shown(4))
        Dim before = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_Q.Text = "2500"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.StartsWith("Warning - The Load Value Is Greater Than The Minimum Trip Flow", MessagesSince(before))
        before = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_Q.Text = "300" : f.DAT_PIN.Text = "0"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Inlet Pressure Value...", MessagesSince(before))
    End Sub

    ''' <summary>
    ''' The EFV data table is on a 14.73 psia base; on a 14.65 psia base the same gas is more standard
    ''' volume: the 60 psig minimum trip of 2450 cfh becomes 2450 * 14.73 / 14.65.
    ''' </summary>
    <Fact>
    Public Sub EfvTripFlowsMoveToTheWindowsBaseConditions()
        Dim f = Ui.Open(Of CalcEFV)(Function(m) m.mnu_vf_efv)
        Ui.Responder = Answer(Of SetBaseCond)(Sub(b)
                                                  b.DAT_P.Text = "14.65" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
                                                  b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
                                                  b.DAT_SG.Text = "0.6" : b.DAT_SHR.Text = "1.31" : b.DAT_VIS.Text = "0.0000069" : b.DAT_HV.Text = "1000"
                                                  Ui.Pick(b.LST_FILE, "None") : Ui.Pick(b.LST_PATM, "None - Entered Value") : Ui.Pick(b.LST_ZF, "None")
                                                  Ui.Click(b.CMD_APPLY)
                                              End Sub)
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Ui.Responder = Nothing
        Dim shown = Ui.Get(Function()
                               Ui.Pick(f.LST_EFV, "UMAC 1 CTS 1000") : Ui.Pick(f.LST_PIPESIZE, "1 CTS PE SDR11")
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                               Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                               f.DAT_Q.Text = "300" : f.DAT_PIN.Text = "60" : f.DAT_T.Text = "60" : f.DAT_Z.Text = "14.73"
                               Ui.Click(f.CMD_CALC)
                               Return f.DAT_MINTRIP.Text
                           End Function)
        Assert.Equal(2450 * 14.73 / 14.65, Num(shown), 1)
    End Sub

    ''' <summary>
    ''' File &gt; Restore Sample Calculations puts the two sample stations in the files folder. For
    ''' 10000 cfh, 150 to 250 psig in and 50 psig out each station type finds its sample (rated 2000 to
    ''' 15000 cfh, 100 to 300 psig, 35 to 75 psig), whose file opens in its own window from the grid;
    ''' 20000 cfh finds none, and an outlet at the inlet pressure is refused.
    ''' </summary>
    <Fact>
    Public Sub StationMatchMakerFindsTheRestoredSampleStations()
        Ui.Run(Sub() Ui.Main.mnu_file_restore.PerformClick())
        Dim f = Ui.Open(Of MatchStation)(Function(m) m.mnu_vf_matchsta)
        Dim before = Ui.Messages.Count
        Dim rows = Ui.Get(Function()
                              Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS_IN, "Psi") : Ui.Pick(f.UNIT_LST_PUS_OUT, "Psi")
                              f.DAT_MAXQ.Text = "10000" : f.DAT_MIN_INP.Text = "150" : f.DAT_MAX_INP.Text = "250" : f.DAT_OUTP.Text = "50"
                              Dim found As New List(Of String)
                              For Each kind In {"Regulator & Monitor", "Regulator & Relief Valve"}
                                  Ui.Pick(f.LST_TYPE, kind)
                                  Ui.Click(f.CMD_LIST_MATCH)
                                  For Each r As DataGridViewRow In f.GRD_STA.Rows
                                      found.Add(String.Join(" ", {"FILENAME", "Q_MIN", "Q_MAX", "PI_MIN", "PI_MAX", "PO_MIN", "PO_MAX"}.Select(Function(c) CStr(r.Cells(c).Value))))
                                  Next
                              Next
                              f.GRD_STA.CurrentCell = f.GRD_STA.Rows(0).Cells("FILENAME")
                              GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.GRD_STA, {EventArgs.Empty})
                              Return found
                          End Function)
        Assert.Equal({"sample_reg_monitor.mon 2000 15000 100 300 35 75", "sample_reg_relief.rrs 2000 15000 100 300 35 75"}, rows)
        Assert.Equal("1 Matches Found. | 1 Matches Found.", MessagesSince(before))
        Assert.Equal("SAMPLE-RRS-1", Ui.Get(Function() Ui.Main.MdiChildren.OfType(Of CalcRegRlf)().Last().DAT_STA_ID.Text))
        before = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_MAXQ.Text = "20000"
                   Ui.Click(f.CMD_LIST_MATCH)
                   f.DAT_MAXQ.Text = "10000" : f.DAT_OUTP.Text = "150"
                   Ui.Click(f.CMD_LIST_MATCH)
               End Sub)
        Assert.Equal("No Matches Found. | Unacceptable Outlet Pressure Value - Must Be Less Than The Minimum Inlet Pressure.", MessagesSince(before))
    End Sub

    ''' <summary>Notes typed in the station matchmaker are saved with its specifications and opened with them.</summary>
    <Fact>
    Public Sub StationMatchMakerKeepsItsNotesInItsFile()
        Dim f = Ui.Open(Of MatchStation)(Function(m) m.mnu_vf_matchsta)
        Ui.Responder = Answer(Of CalcNotes)(Sub(n)
                                                n.DAT_TITLE.Text = "Station 12" : n.NOTES.Text = "check the relief"
                                                Ui.Click(n.CMD_CLOSE)
                                            End Sub)
        Ui.Run(Sub() Ui.Click(f.CMD_NOTE))
        Dim file = Ui.Get(Function() FNCT_GLOBAL.FILE_PATH) & "notes_test.mms"
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
        Ui.Run(Sub() Ui.Click(f.CMD_SAVE))
        Dim g = Ui.Open(Of MatchStation)(Function(m) m.mnu_vf_matchsta)
        Ui.Run(Sub() Ui.Click(g.CMD_OPEN))
        Dim shown As String() = Nothing
        Ui.Responder = Answer(Of CalcNotes)(Sub(n)
                                                shown = {n.DAT_TITLE.Text, n.NOTES.Text}
                                                Ui.Click(n.CMD_CANCEL)
                                            End Sub)
        Ui.Run(Sub() Ui.Click(g.CMD_NOTE))
        Ui.Responder = Nothing
        IO.File.Delete(file)
        Assert.Equal({"Station 12", "check the relief"}, shown)
    End Sub

    ''' <summary>
    ''' Regulators for 5000 cfh from 100 to 150 psig to 50 psig: the table regulator is rated from its
    ''' table at 100 psig in, 50 psig out (10530 cfh); the HSR service regulator (set 0.16 to 0.31 psig)
    ''' is left out, and Make All lists it.
    ''' </summary>
    <Fact>
    Public Sub DeviceMatchMakerRatesRegulatorsAtTheMinimumInletPressure()
        Dim f = Ui.Open(Of MatchDev)(Function(m) m.mnu_vf_matchdev)
        Dim listed = Function(button As Button)
                         Ui.Click(button)
                         Return f.GRD.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells("ST_CODE").Value), Function(r) CDbl(r.Cells("Q_MAX").Value))
                     End Function
        Dim found = Ui.Get(Function()
                               Ui.Pick(f.LST_TYPE, "Regulator") : Ui.Pick(f.LST_MAKE, "Any/All")
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                               Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
                               f.DAT_Z.Text = "14.73" : f.DAT_Q.Text = "5000" : f.DAT_PMIN.Text = "100" : f.DAT_PMAX.Text = "150"
                               f.DAT_PSET.Text = "50" : f.DAT_VEL.Text = "300" : f.DAT_QLO.Text = "0" : f.DAT_QHI.Text = "100"
                               Return {listed(f.CMD_MATCH), listed(f.CMD_ALL)}
                           End Function)
        Assert.Equal(10530.0, found(0)("627 1in 3/8 TABLE"), 1)
        Assert.Equal(5, found(0).Count)
        Assert.False(found(0).ContainsKey("HSR 3/4 3/16 7in wc"))
        Assert.Equal(6, found(1).Count)
    End Sub

    ''' <summary>
    ''' Relief valves are rated at the set pressure relieving to atmosphere on the window's base
    ''' conditions: the 289H 2 in at 50 psig gives the Relief Valve Values window's critical flow, GI * Cg *
    ''' P1 (not the base temperature read as 60 R, which gave 8.7 times less).
    ''' </summary>
    <Fact>
    Public Sub DeviceMatchMakerRatesReliefValvesOnTheBaseConditions()
        Dim f = Ui.Open(Of MatchDev)(Function(m) m.mnu_vf_matchdev)
        Dim found = Ui.Get(Function()
                               Ui.Pick(f.LST_TYPE, "Relief Valve") : Ui.Pick(f.LST_MAKE, "Any/All")
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS2, "Psi") : Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                               f.DAT_Z.Text = "14.73" : f.DAT_Q.Text = "20000" : f.DAT_PSET.Text = "50"
                               f.DAT_VEL.Text = "300" : f.DAT_QLO.Text = "0" : f.DAT_QHI.Text = "100"
                               Ui.Click(f.CMD_MATCH)
                               Return f.GRD.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells("ST_CODE").Value), Function(r) CDbl(r.Cells("Q_MAX").Value))
                           End Function)
        Assert.False(found.ContainsKey("289H 1in 1-75")) ' Cg 90: about 7500 cfh
        Dim q = GI * 350 * 64.73 * PAIR
        Assert.InRange(found("289H 2in 1-75"), q * 0.999, q * 1.001)
    End Sub

    ''' <summary>
    ''' The window's own checks, each when its value is not the one solved: a required valve factor of
    ''' 0 and then a flow rate of 0 are refused while the outlet pressure is solved.
    ''' </summary>
    <Fact>
    Public Sub RegulatorValuesRefuseANilValveFactorAndANilFlow()
        Dim f = Ui.Open(Of CalcRegulator)(Function(m) m.mnu_vf_reg)
        Ui.Run(Sub()
                   Ui.Click(f.OPT_FAIL) : Ui.Click(f.CALC_LBL_P)
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                   f.DAT_CGCALC.Text = "0" : f.DAT_Q.Text = "5000" : f.DAT_PIN.Text = "100" : f.DAT_TIN.Text = "60" : f.DAT_Z.Text = "14.73"
               End Sub)
        Dim before = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CALC)
                   f.DAT_CGCALC.Text = "58" : f.DAT_Q.Text = "0"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Valve Factor / Area Value... | Unacceptable Flow Rate Value...", MessagesSince(before))
        Assert.Equal("", Ui.Get(Function() f.DAT_DP.Text))
    End Sub

    ''' <summary>An inlet of 0 psig, no more than the outlet, is refused.</summary>
    <Fact>
    Public Sub ReliefValveRefusesAnInletAtTheOutlet()
        Dim f = Ui.Open(Of CalcRelief)(Function(m) m.mnu_vf_rlfvlv)
        Dim before = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Pick(f.LST_ST, "289H 1in 1-75") : Ui.Click(f.CALC_LBL_CG)
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                   f.DAT_Q.Text = "20000" : f.DAT_PIN.Text = "0" : f.DAT_POUT.Text = "0" : f.DAT_TIN.Text = "60" : f.DAT_Z.Text = "14.73"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Pressure Value - Inlet Pressure Must Be Greater Than Outlet Pressure.", MessagesSince(before))
    End Sub

    ''' <summary>The window's own checks: a negative flow rate and a temperature below absolute zero are refused.</summary>
    <Fact>
    Public Sub FittingValuesRefuseANegativeFlowAndATemperatureBelowAbsoluteZero()
        Dim f = Ui.Open(Of CalcFitting)(Function(m) m.mnu_vf_fitting)
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_POUT)
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                   f.DAT_Q.Text = "-100" : f.DAT_PIN.Text = "10" : f.DAT_TAVG.Text = "60" : f.DAT_Z.Text = "14.73"
               End Sub)
        Dim before = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CALC)
                   f.DAT_Q.Text = "2000" : f.DAT_TAVG.Text = "-500"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Flow Rate Value. | Unacceptable Flowing Temperature Value.", MessagesSince(before))
        Assert.Equal("", Ui.Get(Function() f.DAT_DP.Text))
    End Sub

    ''' <summary>
    ''' The window's own checks: a set pressure at the minimum inlet pressure, and an upper match limit
    ''' not above the lower one, are refused before any device is rated.
    ''' </summary>
    <Fact>
    Public Sub DeviceMatchMakerRefusesAnOutletAtTheInletAndCrossedLimits()
        Dim f = Ui.Open(Of MatchDev)(Function(m) m.mnu_vf_matchdev)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_TYPE, "Regulator") : Ui.Pick(f.LST_MAKE, "Any/All")
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
                   f.DAT_Z.Text = "14.73" : f.DAT_Q.Text = "5000" : f.DAT_PMIN.Text = "100" : f.DAT_PMAX.Text = "150"
                   f.DAT_PSET.Text = "100" : f.DAT_VEL.Text = "300" : f.DAT_QLO.Text = "50" : f.DAT_QHI.Text = "100"
               End Sub)
        Dim before = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(f.CMD_MATCH)
                   f.DAT_PSET.Text = "50" : f.DAT_QHI.Text = "50"
                   Ui.Click(f.CMD_MATCH)
               End Sub)
        Assert.Equal("Unacceptable Outlet Pressure Value - Must Be Greater Than The Minimum Inlet Pressure. | Unacceptable Upper Flow Limit Value.", MessagesSince(before))
        Assert.Equal(0, Ui.Get(Function() f.GRD.Rows.Count))
    End Sub
End Class
