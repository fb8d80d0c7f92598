Imports System.Globalization
Imports System.Reflection
Imports LantaNia

''' <summary>
''' Miscellaneous menu: gas loss from damage (pages and component lists), compressor, well flow, line
''' heater, anodes (anode, pipe and soil tables) and remaining strength (MAOP and design pressure
''' buttons), each driven from its menu item with the base conditions the windows open with
''' (14.73 psia, 60 F, gravity 0.6, k 1.31, atmospheric pressure entered, Z = 1).
''' </summary>
Public Class MiscTests
    Inherits UiTest
    Private Shared Function Num(s As String) As Double
        Return Double.Parse(s.Trim().Split(" "c)(0), CultureInfo.InvariantCulture)
    End Function

    Private Shared Function MessagesSince(count As Integer) As String
        SyncLock Ui.Messages
            Return String.Join(" | ", Ui.Messages.Skip(count))
        End SyncLock
    End Function

    ''' <summary>Answers the pipe/fitting dialog with a pipe of the table and a length in feet.</summary>
    Private Shared Function AddPipe(code As String, feet As String) As Func(Of Form, String, Boolean)
        Return Function(d, words)
                   Dim c = TryCast(d, SetComponent)
                   If c Is Nothing Then Return False
                   c.TB.SelectedIndex = 0
                   Ui.Pick(c.LST_CODE_PIPE, code) : c.DAT_LENGTH.Text = feet : Ui.Pick(c.LST_LUS, "Feet")
                   Ui.Click(c.CMD_ADD)
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Gas loss window with supply 1 (2 in schedule 40 steel, 1000 ft, Weymouth, 50 psig, 60 F, 14.73
    ''' psia), a 2 h 30 min duration and gas at 5 dollars per cf.
    ''' </summary>
    Private Shared Function LossWindow() As CalcLoss
        Dim f = Ui.Open(Of CalcLoss)(Function(m) m.mnu_misc_loss)
        Ui.Responder = AddPipe("2 STL S40", "1000")
        Ui.Run(Sub()
                   Ui.Click(f.CMD_NEXT1)
                   Ui.Click(f.CMD_CMP_ADD1)
                   Ui.Pick(f.LST_EQ, "Weymouth") : f.DAT_E.Text = "1" : Ui.Pick(f.UNIT_LST_EUS, "Decimal")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)")
                   f.DAT_P1.Text = "50" : f.DAT_T1.Text = "60" : f.DAT_Z1.Text = "14.73" : f.DAT_ZBREAK.Text = "14.73"
                   f.DAT_HR.Text = "2" : f.DAT_MIN.Text = "30"
                   f.DAT_UNITVAL.Text = "5" : Ui.Pick(f.UNIT_LST_VOLUS1, "Cf") : Ui.Pick(f.UNIT_LST_COSTUS, "Dollars")
                   Ui.Pick(f.UNIT_LST_QUS2, "Cfd") : Ui.Pick(f.UNIT_LST_VOLUS2, "Cf")
               End Sub)
        Ui.Responder = Nothing
        Return f
    End Function

    ''' <summary>
    ''' Severed line: Weymouth, Q = 1312.5 Tb/Pb ((64.73^2 - 14.73^2) / (G T L))^0.5 D^2.667 with D 2.067
    ''' in = 36245.8 cfh = 869898 cfd; over 2.5 h 90614.4 cf, worth 453071.9 dollars.
    ''' </summary>
    <Fact>
    Public Sub GasLossFromASeveredLineIsTheSupplyFlowOverTheDuration()
        Dim f = LossWindow()
        Ui.Run(Sub()
                   f.OPT_SEVERED.Checked = True
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_Q1.Text)) / 869898, 4)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_LOSTVOL.Text)) / 90614.4, 4)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_VALUE.Text)) / 453071.9, 4)
        Assert.Equal("0.000 Psi", Ui.Get(Function() f.DAT_PBREAK.Text))
    End Sub

    ''' <summary>
    ''' A 0.5 in round puncture (shape factor 0.9) settles where the critical orifice flow, Eq_Bean's
    ''' 685.68 d^2 Tb/(Pb (G T)^0.5) Y P (1 - r)^0.5 with k 1.31, equals the Weymouth flow left in the line:
    ''' 47.09 psig, 264771 cfd.
    ''' </summary>
    <Fact>
    Public Sub GasLossFromAPunctureBalancesTheOrificeAgainstTheLine()
        Dim f = LossWindow()
        Ui.Run(Sub()
                   f.OPT_PUNCTURE.Checked = True : f.OPT_CIRCLE.Checked = True
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_D.Text = "0.5" : f.DAT_SHAPEFACT.Text = "0.9"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(47.09, Num(Ui.Get(Function() f.DAT_PBREAK.Text)), 1)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_Q1.Text)) / 264771, 3)
        Assert.Equal("0.500 Inches", Ui.Get(Function() f.DAT_EQD.Text))
    End Sub

    ''' <summary>
    ''' Next from the supply 1 page goes to the supply 2 page only with two-way supply. Supply 2, 500 ft
    ''' of 1 in schedule 40 (1.049 in) at 30 psig, adds 135049 cfd; both lose 104682 cf in 2.5 h.
    ''' </summary>
    <Fact>
    Public Sub GasLossFromTwoWaySupplyAddsTheSecondLine()
        Dim f = LossWindow()
        Dim pages = Ui.Get(Function()
                               Ui.Click(f.CMD_NEXT2)
                               Dim oneWay = f.TAB.SelectedIndex
                               f.CK_2WAY.Checked = True
                               Ui.Click(f.CMD_NEXT1) : Ui.Click(f.CMD_NEXT2)
                               Return {oneWay, f.TAB.SelectedIndex}
                           End Function)
        Assert.Equal({0, 2}, pages)
        Ui.Responder = AddPipe("1 STL S40", "500")
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CMP_ADD2)
                   f.DAT_P2.Text = "30" : f.DAT_T2.Text = "60" : f.DAT_Z2.Text = "14.73"
                   f.OPT_SEVERED.Checked = True
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_Q2.Text)) / 135049, 4)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_LOSTVOL.Text)) / 104682, 4)
    End Sub

    ''' <summary>
    ''' The supply component list: Insert goes before the selected entry, a double click edits it, Delete
    ''' removes the selected one; with the list cleared the window refuses to calculate.
    ''' </summary>
    <Fact>
    Public Sub GasLossSupplyComponentsAreInsertedEditedDeletedAndRequired()
        Dim f = LossWindow()
        Dim n = Ui.Messages.Count
        Ui.Responder = AddPipe("1 STL S40", "500")
        Ui.Run(Sub()
                   f.COMP_1.SelectedIndex = 0
                   Ui.Click(f.CMD_CMP_INS1)
               End Sub)
        Ui.Responder = AddPipe("1 STL S40", "250")
        Ui.Run(Sub()
                   f.COMP_1.SelectedIndex = 0
                   GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.COMP_1, New Object() {EventArgs.Empty})
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal({"P: 1 STL S40  L: 250 Feet", "P: 2 STL S40  L: 1000 Feet"}, Ui.Get(Function() f.COMP_1.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()))
        Ui.Run(Sub()
                   f.COMP_1.SelectedIndex = 1
                   Ui.Click(f.CMD_CMP_DEL1)
               End Sub)
        Assert.Equal({"P: 1 STL S40  L: 250 Feet"}, Ui.Get(Function() f.COMP_1.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()))
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CMP_CLR1)
                   f.TAB.SelectedIndex = 0
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Contains("Unacceptable Supply 1 Diameter Value.", MessagesSince(n))
        Assert.Equal(1, Ui.Get(Function() f.TAB.SelectedIndex))
        Assert.Equal("", Ui.Get(Function() f.DAT_Q1.Text))
    End Sub

    Private Shared Function CompressorWindow() As CalcCompressor
        Dim f = Ui.Open(Of CalcCompressor)(Function(m) m.mnu_misc_comp)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Theoretic (Adiabatic)")
                   Ui.Pick(f.UNIT_LST_QUS, "Mcfd") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_EUS, "Decimal") : Ui.Pick(f.UNIT_LST_POWER, "Hp") : Ui.Pick(f.UNIT_LST_FUEL, "Cfh/hp")
                   f.DAT_Q.Text = "1000" : f.DAT_PIN.Text = "100" : f.DAT_POUT.Text = "300" : f.DAT_TIN.Text = "60"
                   f.DAT_E.Text = "0.85" : f.DAT_FR.Text = "8"
               End Sub)
        Return f
    End Function

    ''' <summary>
    ''' 1000 Mcfd from 100 to 300 psig (ratio 314.73 / 114.73 = 2.74), k 1.31, E 0.85: adiabatic HP =
    ''' 0.00007278 Q Pb T / (Tb E) k/(k-1) (r^((k-1)/k) - 1) = 59.90 hp, fuel 8 cfh/hp x 59.90 = 479.2 cfh,
    ''' outlet T (r^((k-1)/k) - 1) 0.9 / E above 519.67 R = 208.4 F. Picking the polytropic method
    ''' recalculates: exponent k/(k-1) E and 0.00007253, 61.02 hp.
    ''' </summary>
    <Fact>
    Public Sub CompressorPowerFollowsTheAdiabaticAndPolytropicEquations()
        Dim f = CompressorWindow()
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_POWER)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(59.9, Num(Ui.Get(Function() f.DAT_POWER.Text)), 2)
        Assert.Equal("2.74 : 1", Ui.Get(Function() f.DAT_COMPR.Text))
        Assert.Equal(479.19, Num(Ui.Get(Function() f.DAT_FUELC.Text)), 1)
        Assert.Equal(208.41, Num(Ui.Get(Function() f.DAT_TOUT.Text)), 1)
        Ui.Run(Sub() Ui.Pick(f.LST_METHOD, "Theoretic (Polytropic)"))
        Assert.Equal(61.02, Num(Ui.Get(Function() f.DAT_POWER.Text)), 2)
    End Sub

    ''' <summary>
    ''' The same equation solved for the flow that 59.9 hp moves; reversed pressures are refused. The
    ''' rule of thumb finds no discharge pressure for 100000 hp below a ratio of 100 and says so.
    ''' </summary>
    <Fact>
    Public Sub CompressorSolvesFlowAndRefusesADischargeBelowSuction()
        Dim f = CompressorWindow()
        Ui.Run(Sub()
                   f.DAT_POWER.Text = "59.899"
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1000, Num(Ui.Get(Function() f.DAT_Q.Text)), 0)
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_POUT.Text = "50"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Contains("Discharge Pressure Must Be Greater Than Suction Pressure", MessagesSince(n))
        Assert.Equal("", Ui.Get(Function() f.DAT_COMPR.Text))
        n = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Rule of Thumb")
                   f.DAT_POUT.Text = "300" : f.DAT_POWER.Text = "100000"
                   Ui.Click(f.CALC_LBL_POUT)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Contains("Calculation Error - Check Data Values & Dimensional Units.", MessagesSince(n))
    End Sub

    ''' <summary>
    ''' Back-pressure curve Q = C n (Ps^2 - Pf^2)^N E with absolute pressures: 0.5 x 2 x (1014.73^2 -
    ''' 514.73^2)^0.8 = 50910.4 cfh; solved back for the flowing pressure it gives 500 psig. A flowing
    ''' pressure above the shut-in pressure is refused.
    ''' </summary>
    <Fact>
    Public Sub WellFlowFollowsTheBackPressureCurve()
        Dim f = Ui.Open(Of CalcWellFlow)(Function(m) m.mnu_misc_well)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_EUS, "Decimal")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   f.DAT_COEFF.Text = "0.5" : f.DAT_EXP.Text = "0.8" : f.DAT_NUM.Text = "2" : f.DAT_FACT.Text = "1"
                   f.DAT_PS.Text = "1000" : f.DAT_PF.Text = "500"
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_Q.Text)) / 50910.4, 4)
        Ui.Run(Sub()
                   f.DAT_PF.Text = ""
                   Ui.Click(f.CALC_LBL_PF)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(500, Num(Ui.Get(Function() f.DAT_PF.Text)), 0)
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_Q)
                   f.DAT_PF.Text = "1200"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Contains("Shut-in Pressure Must Be Greater Than Flowing Pressure", MessagesSince(n))
    End Sub

    Private Shared Function HeaterWindow() As CalcHeater
        Dim f = Ui.Open(Of CalcHeater)(Function(m) m.mnu_misc_heater)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_QUS, "MMcfd") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_HTUS, "Btu/hr") : Ui.Pick(f.UNIT_LST_EUS, "Decimal") : Ui.Pick(f.UNIT_LST_JTUS, "R/Psi") : Ui.Pick(f.UNIT_LST_FUELUS, "Cfh")
                   f.DAT_Q.Text = "1" : f.DAT_PIN.Text = "1000" : f.DAT_POUT.Text = "500" : f.DAT_TIN.Text = "40" : f.DAT_TOUT.Text = "50"
                   f.DAT_E.Text = "0.75" : f.DAT_JT.Text = "0.07"
                   Ui.Click(f.CALC_LBL_HTR)
               End Sub)
        Return f
    End Function

    ''' <summary>
    ''' 1 MMcfd from 1000 to 500 psig, 40 F in, 50 F wanted after the regulator, JT 0.07 F/psi: the heater
    ''' must reach 50 + 0.07 x 500 = 85 F. Mass flow Q Pb 28.9625 G / (10.7316 Tb) = 1912.4 lbm/h, so
    ''' with cp 0.5 Btu/lbm-F the rating is 1912.4 x 0.5 x 45 / 0.75 = 57373 Btu/hr (43030 absorbed),
    ''' 57.37 cfh of 1000 Btu/cf fuel; entered enthalpies 100 and 122.5 Btu/lbm give the same rating.
    ''' With GPSA in Base Conditions the mass flow is 1/Zb more, Zb = 1/(1 + 0.0002 x 14.73) = 0.99706.
    ''' </summary>
    <Fact>
    Public Sub LineHeaterRatingFromEnteredSpecificHeatAndEnthalpies()
        Dim f = HeaterWindow()
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Theoretic (Entered Specific Heat)")
                   Ui.Pick(f.UNIT_LST_HUS, "Btu/Lbm-F") : f.DAT_HIN.Text = "0.5"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_HTR.Text)) / 57373, 3)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_HEATREQ.Text)) / 43030, 3)
        Assert.Equal(85, Num(Ui.Get(Function() f.DAT_HOT.Text)), 2)
        Assert.Equal(57.37, Num(Ui.Get(Function() f.DAT_FUEL.Text)), 1)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Theoretic (Entered Enthalpy)")
                   Ui.Pick(f.UNIT_LST_HUS, "Btu/Lbm") : f.DAT_HIN.Text = "100" : f.DAT_HOUT.Text = "122.5"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_HTR.Text)) / 57373, 3)
        Ui.Responder = GasPropertiesTests.BaseConditionsWith("None", "GPSA")
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Ui.Responder = Nothing
        Ui.Run(Sub() Ui.Click(f.CMD_CALC))
        Assert.Equal(1, Num(Ui.Get(Function() f.DAT_HTR.Text)) * 0.99706 / 57373, 3)
    End Sub

    ''' <summary>
    ''' Calculated enthalpy: a gas of 95 % methane, 3 % ethane, 1 % nitrogen and 1 % air saved from the
    ''' Physical Properties window and chosen in the heater's Base Conditions. AGA-10 gives the enthalpies and
    ''' a Joule-Thomson coefficient near 0.044 F/psi (about 4 K/MPa for such a gas at 1000 psia, 40 F), so
    ''' the heater must reach 50 + 500 JT; the rating is the mass flow Q G 0.076497 lbm/cf times the
    ''' enthalpy rise over E, and fuel is the rating over the gas heating value.
    ''' </summary>
    <Fact>
    Public Sub LineHeaterCalculatedEnthalpyComesFromTheGasComposition()
        Dim g = Ui.Open(Of CalcGasProp)(Function(m) m.mnu_gp_prop)
        Dim gas = Ui.Get(Function() FNCT_GLOBAL.FILE_PATH & "misc_heater_gas.prp")
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, gas)
        Dim props = Ui.Get(Function()
                               Ui.Click(g.CMD_CLEAR)
                               Ui.Pick(g.LST_METHOD, "Gas Processors Suppliers Association 1998")
                               Ui.Pick(g.UNIT_LST_HVUS, "Btu/cf") : Ui.Pick(g.UNIT_LST_VISUS, "Centipoise")
                               g.DAT_METHANE.Text = "95" : g.DAT_ETHANE.Text = "3" : g.DAT_NITROGEN.Text = "1" : g.DAT_AIR.Text = "1"
                               Ui.Click(g.CMD_CALC)
                               Ui.Click(g.CMD_SAVE)
                               Return {Num(g.DAT_SG.Text), Num(g.DAT_HV.Text)}
                           End Function)
        Ui.Responder = Nothing
        Try
            Dim f = HeaterWindow()
            Ui.Responder = GasPropertiesTests.BaseConditionsWith("misc_heater_gas.prp", "None")
            Ui.Run(Sub() Ui.Click(f.CMD_BASE))
            Ui.Responder = Nothing
            Dim n = Ui.Messages.Count
            Ui.Run(Sub()
                       Ui.Pick(f.LST_METHOD, "Theoretic (Calculated Enthalpy)")
                       Ui.Click(f.CMD_CALC)
                   End Sub)
            Assert.Equal("", MessagesSince(n))
            Dim jt = Num(Ui.Get(Function() f.DAT_JT.Text))
            Assert.InRange(jt, 0.035, 0.055)
            Assert.Equal(50 + 500 * jt, Num(Ui.Get(Function() f.DAT_HOT.Text)), 2)
            Dim rise = Num(Ui.Get(Function() f.DAT_HOUT.Text)) - Num(Ui.Get(Function() f.DAT_HIN.Text))
            Dim rating = Num(Ui.Get(Function() f.DAT_HTR.Text))
            Assert.Equal(1, rating * 0.75 / rise / (1000000.0 / 24 * props(0) * 0.076497), 2)
            Assert.Equal(rating / props(1), Num(Ui.Get(Function() f.DAT_FUEL.Text)), 1)
            ' The window goes back to base conditions without the gas file before it is removed.
            Ui.Responder = AddressOf GasPropertiesTests.BaseConditions
            Ui.Run(Sub()
                       Ui.Click(f.CMD_BASE)
                       Ui.Click(f.CMD_CANCEL)
                       Ui.Click(g.CMD_CANCEL)
                   End Sub)
            Ui.Responder = Nothing
        Finally
            IO.File.Delete(gas)
        End Try
    End Sub

    Private Shared Function PickFromTables(d As Form, words As String) As Boolean
        Dim a = TryCast(d, SelectAnode)
        If a IsNot Nothing Then
            a.TB.SelectedIndex = 1
            a.FULL_LIST.SelectedIndex = a.FULL_LIST.FindStringExact("MG HP 32LB PKG")
            Ui.Click(a.CMD_APPLY)
            Return True
        End If
        Dim p = TryCast(d, SelectPipe)
        If p IsNot Nothing Then
            p.TB.SelectedIndex = 1
            p.FULL_LIST.SelectedIndex = p.FULL_LIST.FindStringExact("4 STL S40")
            Ui.Click(p.CMD_APPLY)
            Return True
        End If
        Dim s = TryCast(d, SelectData)
        If s IsNot Nothing Then
            ' Third row of the soil table: Clay, Soft, 50 ohm-m.
            Ui.Pick(s.UNIT_LST, "ohm-cm")
            s.GRD.CurrentCell = s.GRD.Rows(2).Cells(1)
            s.Grid_Click(2)
            Ui.Click(s.CMD_APPLY)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Anode window with the pipe (4 in schedule 40, 4.5 in OD), the anode (MG HP 32LB PKG: 32 lb, 7.5 x
    ''' 28 in, 2205 A-h/kg at 50 %, -1.75 V) and the soil (soft clay, 5000 ohm-cm) picked from their
    ''' tables; 1000 ft, coating 0.9, 1 mA/ft sq, 85 % utilization, life in years.
    ''' </summary>
    Private Shared Function AnodeWindow(orient As String) As CalcAnode
        Dim f = Ui.Open(Of CalcAnode)(Function(m) m.mnu_misc_anode)
        Ui.Responder = AddressOf PickFromTables
        Ui.Run(Sub()
                   Ui.Pick(f.LST_ORIENT, orient)
                   Ui.Click(f.CMD_SEL_PIPE) : Ui.Pick(f.UNIT_LST_LUS1, "Feet") : f.DAT_LPIPE.Text = "1000"
                   Ui.Pick(f.UNIT_LST_EUS1, "Decimal") : f.DAT_COAT.Text = "0.9"
                   Ui.Click(f.CMD_SEL_ANODE)
                   Ui.Click(f.CMD_SEL_RSOIL)
                   Ui.Pick(f.UNIT_LST_IUS1, "mA/ft sq") : f.DAT_ISOIL.Text = "1" : Ui.Pick(f.UNIT_LST_IUS2, "Milliamps")
                   Ui.Pick(f.UNIT_LST_EUS2, "%") : f.DAT_UFACT.Text = "85" : Ui.Pick(f.UNIT_LST_TIMEUS, "Year")
                   Ui.Click(f.CALC_LBL_LIFE)
               End Sub)
        Ui.Responder = Nothing
        Return f
    End Function

    ''' <summary>
    ''' Vertical anodes, count found by the window: demand pi 0.1143 m x 304.8 m x 10.764 mA/m2 x 0.1 =
    ''' 117.81 mA; N anodes spread over the line give R = rho / (2 pi N L) (ln(8 L / d) - 1 + 2 L / S
    ''' ln(0.656 N)), and 4 anodes 250 ft apart are the first to pass, 0.9 V / 6.755 ohm = 133.24 mA. Life
    ''' 1102.5 A-h/kg x 4 x 14.515 kg x 0.85 / 0.13324 A = 46.58 years. In amperes the currents are
    ''' 0.12 and 0.13 A.
    ''' </summary>
    <Fact>
    Public Sub AnodesNeededForAPipeComeFromTheTables()
        Dim f = AnodeWindow("Vertical")
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_LUS3, "Feet")
                   Ui.Click(f.CALC_LBL_NANODE)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("4 STL S40", Ui.Get(Function() f.DAT_LST_OD.Text))
        Assert.Equal("MG HP 32LB PKG", Ui.Get(Function() f.LST_TYPE.Text))
        Assert.Equal("5000", Ui.Get(Function() f.DAT_RSOIL.Text))
        Assert.Equal("4", Ui.Get(Function() f.DAT_LST_NANODE.Text))
        Assert.Equal(250, Num(Ui.Get(Function() f.DAT_SPACE.Text)), 2)
        Assert.Equal(117.81, Num(Ui.Get(Function() f.DAT_IREQ.Text)), 1)
        Assert.Equal(133.24, Num(Ui.Get(Function() f.DAT_IOUT.Text)), 1)
        Assert.Equal(46.58, Num(Ui.Get(Function() f.DAT_LIFE.Text)), 1)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_IUS2, "Amperes")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(0.12, Num(Ui.Get(Function() f.DAT_IREQ.Text)), 2)
        Assert.Equal(0.13, Num(Ui.Get(Function() f.DAT_IOUT.Text)), 2)
    End Sub

    ''' <summary>
    ''' One horizontal anode 5 ft deep (S = 2 x depth = 304.8 cm), modified Dwight: R = rho / (2 pi L)
    ''' (ln((4 L^2 + 4 L (S^2 + L^2)^0.5) / (d S)) + S / L - (S^2 + L^2)^0.5 / L - 1) = 20.36 ohm, 44.20 mA,
    ''' which protects 375.19 ft of the pipe for 35.11 years. A coating of 1 is refused.
    ''' </summary>
    <Fact>
    Public Sub HorizontalAnodeProtectsTheLengthItsCurrentCovers()
        Dim f = AnodeWindow("Horizontal")
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_LPIPE) : f.DAT_LST_NANODE.Text = "1"
                   Ui.Pick(f.UNIT_LST_LUS3, "Feet") : f.DAT_SPACE.Text = "5"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(44.2, Num(Ui.Get(Function() f.DAT_IOUT.Text)), 1)
        Assert.Equal(375.19, Num(Ui.Get(Function() f.DAT_LPIPE.Text)), 0)
        Assert.Equal(35.11, Num(Ui.Get(Function() f.DAT_LIFE.Text)), 1)
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_COAT.Text = "1"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Contains("Unacceptable Pipe Coating Efficiency Value.", MessagesSince(n))
        Assert.Equal("", Ui.Get(Function() f.DAT_IOUT.Text))
    End Sub

    Private Shared Function StrengthWindow() As CalcRStrength
        Dim f = Ui.Open(Of CalcRStrength)(Function(m) m.mnu_misc_rstrength)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "ASME B31G-1991 - Manual For Determining The Remaining Strength Of Corroded Pipelines")
                   Ui.Pick(f.UNIT_LST_DUS1, "Inches") : Ui.Pick(f.UNIT_LST_DUS2, "Inches") : Ui.Pick(f.UNIT_LST_LUS, "Inches") : Ui.Pick(f.UNIT_LST_PUS, "Psi")
                   f.DAT_LST_OD.Text = "24" : f.DAT_THICK.Text = "0.5" : f.DAT_LENGTH.Text = "6" : f.DAT_DEPTH.Text = "0.2"
                   f.DAT_P.Text = "800" : f.DAT_MAOP.Text = "400"
                   f.LST_JOINT.SelectedIndex = 0
               End Sub)
        Return f
    End Function

    ''' <summary>
    ''' B31G-1991, 24 x 0.5 in, 0.2 in deep and 6 in long: d/t 0.4, M = ((0.4 / (1.1 x 0.4 - 0.15))^2 -
    ''' 1)^0.5 = 0.95, safe length 1.12 M (D t)^0.5 = 3.686 in (6 in fails level 0); A = 0.893 L / (D t)^0.5
    ''' = 1.547, P' = 1.1 x 800 (1 - 2/3 d/t) / (1 - 2/3 d/t / (A^2 + 1)^0.5) = 754.58 psi above the 400 psi
    ''' MAOP (level 1 passes). Under 10 % of the wall (0.04 in) a warning says no restriction applies, and
    ''' both levels pass; a later print of the 0.2 in case carries no such warning. No depth is refused.
    ''' </summary>
    <Fact>
    Public Sub RemainingStrengthFollowsB31G1991()
        Dim f = StrengthWindow()
        Ui.Run(Sub() Ui.Click(f.CMD_CALC))
        Assert.Equal(3.686, Num(Ui.Get(Function() f.DAT_LMAX.Text)), 2)
        Assert.Equal("40.00% of wall thickness", Ui.Get(Function() f.DAT_PDOC.Text))
        Assert.Equal(754.58, Num(Ui.Get(Function() f.DAT_RSTRENGTH.Text)), 1)
        Assert.Equal("Level 0 Evaluation = Failed", Ui.Get(Function() f.DAT_LEVEL0.Text))
        Assert.Equal("Level 1 Evaluation = Passed", Ui.Get(Function() f.DAT_LEVEL1.Text))
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_DEPTH.Text = "0.04"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Contains("The Corrosion Depth is less than 10%. No restrictions on operations.", MessagesSince(n))
        Assert.Equal("Level 0 Evaluation = Passed", Ui.Get(Function() f.DAT_LEVEL0.Text))
        Assert.Equal("Level 1 Evaluation = Passed", Ui.Get(Function() f.DAT_LEVEL1.Text))
        ' The warning does not outlive it: 0.2 in again prints no warning.
        Ui.Run(Sub()
                   f.DAT_DEPTH.Text = "0.2"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.DoesNotContain("Corrosion Depth is less than 10%", SharedFeatureTests.Printed(Function() f.CMD_PRINT))
        n = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_DEPTH.Text = ""
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Contains("Unacceptable Depth Of Corrosion Value.", MessagesSince(n))
    End Sub

    ''' <summary>
    ''' B31G-2012 Modified, 20 x 0.375 in, 0.15 in deep and 5 in long, SMYS 42000 psi, safety factor 1.25:
    ''' z = 5^2 / (20 x 0.375) = 3.333, M = (1 + 0.6275 z - 0.003375 z^2)^0.5 = 1.7476, flow stress
    ''' 1.1 x 42000 (1 - 0.85 x 0.4) / (1 - 0.85 x 0.4 / M) = 37857 psi, P = 2 x 37857 x 0.375 / (20 x 1.25)
    ''' = 1135.71 psi, below the 2000 psi design pressure that caps it.
    ''' </summary>
    <Fact>
    Public Sub RemainingStrengthFollowsB31G2012Modified()
        Dim f = StrengthWindow()
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "ASME B31G-2012, Modified - Manual For Determining The Remaining Strength Of Corroded Pipelines")
                   f.DAT_LST_OD.Text = "20" : f.DAT_THICK.Text = "0.375" : f.DAT_LENGTH.Text = "5" : f.DAT_DEPTH.Text = "0.15"
                   f.DAT_P.Text = "2000" : f.DAT_SMYS.Text = "42000" : Ui.Pick(f.LST_SF, "1.25 (Minimum Recommended)")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1135.71, Num(Ui.Get(Function() f.DAT_RSTRENGTH.Text)), 1)
    End Sub

    ''' <summary>
    ''' A Save into a folder that does not exist is reported and the title does not name the unwritten
    ''' file; Close after an edit, answered Yes to saving, reports the failed write and stays open.
    ''' </summary>
    <Fact>
    Public Sub RemainingStrengthSaveThatCannotBeWrittenIsReported()
        Dim f = StrengthWindow()
        Assert.Equal("Remaining Strength Of Corroded Pipe | Error Saving Calculation File x.rst. | Save Changes To Calculation File Before Closing. | Error Saving Calculation File x.rst. | open: True",
                     Ui.SaveAndCloseUnwritable(f, f.CMD_SAVE, f.CMD_CLOSE, "x.rst", Sub() f.DAT_DEPTH.Text = "0.1"))
    End Sub

    Private Shared Function Shown(Of T As Form)() As T
        Dim limit = DateTime.Now.AddSeconds(30)
        Do
            Dim w = Ui.Get(Function() Application.OpenForms.OfType(Of T)().LastOrDefault(Function(x) x.Visible))
            If w IsNot Nothing Then Return w
            Threading.Thread.Sleep(100)
        Loop While DateTime.Now < limit
        Throw New TimeoutException(GetType(T).Name & " did not open")
    End Function

    ''' <summary>The button's handler goes on once the helper window closes; waits for the text it writes.</summary>
    Private Shared Function Settled(read As Func(Of String), before As String) As String
        Dim limit = DateTime.Now.AddSeconds(60)
        Dim now = Ui.Get(read)
        While now = before AndAlso DateTime.Now < limit
            Threading.Thread.Sleep(100)
            now = Ui.Get(read)
        End While
        Return now
    End Function

    ''' <summary>
    ''' The MAOP button opens the MAOP window with the 800 psi design pressure; its B31.8 845 result for a
    ''' class 3 steel line tested to 1000 psi, 1000 / 1.4 = 714.286 psi, comes back on Apply. The design
    ''' pressure button's DOT 192.105 result, 2 x 52000 x 0.25 / 12.75 x 0.72 = 1468 psi, comes back too.
    ''' </summary>
    <Fact>
    Public Sub RemainingStrengthTakesMaopAndDesignPressureFromTheirWindows()
        Dim f = StrengthWindow()
        Ui.Main.BeginInvoke(New Action(Sub() Ui.Click(f.CMD_MAOP)))
        Dim m = Shown(Of CalcMAOP)()
        Ui.Run(Sub()
                   Ui.Pick(m.LST_METHOD, "ASME B31.8.845 - 2007 - Control And Limiting Of Gas Pressure")
                   Ui.Pick(m.LST_FAC, "Non-Distribution Main or Pipeline Without Services")
                   Ui.Pick(m.LST_MTRL, "Steel") : Ui.Pick(m.LST_CLASS, "Class 3")
                   For Each u In {m.UNIT_LST_PUS1, m.UNIT_LST_PUS4, m.UNIT_LST_PUS5, m.UNIT_LST_PUS6}
                       Ui.Pick(u, "Psi")
                   Next
                   m.DAT_TP.Text = "1000" : m.DAT_MAXIOP.Text = "700"
                   m.DAT_IDATE.Text = "01/01/2000" : m.DAT_TDATE.Text = "01/02/2000"
                   Ui.Click(m.CMD_CALC)
                   Ui.Click(m.CMD_CLOSE)
               End Sub)
        Assert.Equal(714.286, Num(Settled(Function() f.DAT_MAOP.Text, "400")), 2)
        Ui.Main.BeginInvoke(New Action(Sub() Ui.Click(f.CMD_DESIGNP)))
        Dim s = Shown(Of CalcSDesign)()
        Ui.Run(Sub()
                   Ui.Pick(s.LST_METHOD, "US DOT 192.105 - 2011")
                   Ui.Pick(s.LST_LOC, "Class 1") : Ui.Pick(s.LST_JOINT, "API 5L - Seamless")
                   Ui.Pick(s.UNIT_LST_DUS, "Inches") : Ui.Pick(s.UNIT_LST_SUS, "Psi") : Ui.Pick(s.UNIT_LST_PUS, "Psi")
                   s.DAT_LST_OD.Text = "12.75" : s.DAT_THICK.Text = "0.25" : s.DAT_SMYS.Text = "52000"
                   Ui.Click(s.CMD_CALC)
                   Ui.Click(s.CMD_CLOSE)
               End Sub)
        Assert.Equal("1468", Settled(Function() f.DAT_P.Text, "800"))
        Assert.Equal("Psi", Ui.Get(Function() f.UNIT_LST_PUS.Text))
    End Sub
End Class
