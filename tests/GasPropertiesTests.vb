Imports LantaNia

Public Class GasPropertiesTests
    Inherits UiTest
    ''' <summary>
    ''' Answers the Base Conditions dialog as a user fills it: 14.73 psia, 60 F, gravity 0.6, no gas
    ''' properties file, atmospheric pressure entered in the window, no compressibility method.
    ''' </summary>
    Friend Shared Function BaseConditions(f As Form, words As String) As Boolean
        Dim b = TryCast(f, SetBaseCond)
        If b Is Nothing Then Return False
        b.DAT_P.Text = "14.73" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
        b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
        b.DAT_SG.Text = "0.6" : b.DAT_SHR.Text = "1.31" : b.DAT_VIS.Text = "0.0000069" : b.DAT_HV.Text = "1000"
        Ui.Pick(b.LST_FILE, "None") : Ui.Pick(b.LST_PATM, "None - Entered Value") : Ui.Pick(b.LST_ZF, "None")
        Ui.Click(b.CMD_APPLY)
        Return True
    End Function

    ''' <summary>
    ''' 100 and 200 psig with 14.73 psia atmosphere, 1000 cf, 60 F at both states, Z = 1:
    ''' V2 = 1000 * (114.73 / 214.73) * (519.67 / 519.67) = 534.2989 cf.
    ''' </summary>
    <Fact>
    Public Sub PvtComputesTheSecondVolumeFromTheGasLaw()
        Dim f = Ui.Open(Of CalcPVT)(Function(m) m.mnu_gp_pvt)
        Ui.Responder = AddressOf BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                   Ui.Pick(f.UNIT_LST_VOLUS1, "Cf") : Ui.Pick(f.UNIT_LST_VOLUS2, "Cf")
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z1.Text = "14.73" : f.DAT_Z2.Text = "14.73"
                   f.DAT_P1.Text = "100" : f.DAT_V1.Text = "1000" : f.DAT_T1.Text = "60"
                   f.DAT_P2.Text = "200" : f.DAT_T2.Text = "60"
                   Ui.Click(f.CALC_LBL_V2)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal(534.2989, CDbl(Ui.Get(Function() f.DAT_V2.Text)), 3)
    End Sub

    ''' <summary>The gas file the composition windows read: 90% methane, 5% ethane, 2% propane, 2% nitrogen, 1% CO2.</summary>
    Friend Const GAS_FILE As String = "gas90.prp"

    ''' <summary>
    ''' Makes the gas properties file as a user does: Physical Properties, Clear, the composition typed
    ''' in, GPSA 1998 heating values, Calculate, Save as gas90.prp in the data files folder.
    ''' </summary>
    Friend Shared Function MakeGasFile(Optional file As String = GAS_FILE, Optional fill As Action(Of CalcGasProp) = Nothing) As CalcGasProp
        Dim f = Ui.Open(Of CalcGasProp)(Function(m) m.mnu_gp_prop)
        Dim path = FNCT_GLOBAL.FILE_PATH & file
        Ui.Responder = Function(d, words) BaseConditions(d, words) OrElse Ui.ChooseFile(d, path)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Click(f.CMD_CLEAR)
                   Ui.Pick(f.LST_METHOD, "Gas Processors Suppliers Association 1998")
                   Ui.Pick(f.UNIT_LST_HVUS, "Btu/cf") : Ui.Pick(f.UNIT_LST_VISUS, "Centipoise")
                   If fill IsNot Nothing Then
                       fill(f)
                   Else
                       f.DAT_METHANE.Text = "90" : f.DAT_ETHANE.Text = "5" : f.DAT_PROPANE.Text = "2"
                       f.DAT_NITROGEN.Text = "2" : f.DAT_CDIOXIDE.Text = "1"
                   End If
                   Ui.Click(f.CMD_CALC)
                   Ui.Click(f.CMD_SAVE)
               End Sub)
        Ui.Responder = Nothing
        Return f
    End Function

    Friend Shared Function GasFile() As String
        If Not IO.File.Exists(FNCT_GLOBAL.FILE_PATH & GAS_FILE) Then MakeGasFile()
        Return GAS_FILE
    End Function

    ''' <summary>
    ''' The Base Conditions dialog filled like BaseConditions, then a gas properties file chosen (its
    ''' gravity, heat ratio, viscosity and heating value replace the typed ones) and a compressibility method.
    ''' </summary>
    Friend Shared Function BaseConditionsWith(file As String, zf As String) As Func(Of Form, String, Boolean)
        Return Function(f, words)
                   Dim b = TryCast(f, SetBaseCond)
                   If b Is Nothing Then Return False
                   Ui.Pick(b.LST_FILE, "None")
                   b.DAT_SG.Text = "0.6" : b.DAT_SHR.Text = "1.31" : b.DAT_VIS.Text = "0.0000069" : b.DAT_HV.Text = "1000"
                   b.DAT_P.Text = "14.73" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
                   b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(b.LST_FILE, file) : Ui.Pick(b.LST_PATM, "None - Entered Value") : Ui.Pick(b.LST_ZF, zf)
                   Ui.Click(b.CMD_APPLY)
                   Return True
               End Function
    End Function

    ''' <summary>The number in front of the unit a result box shows ("92.052 Psi").</summary>
    Private Shared Function Num(box As Control) As Double
        Return CDbl(Ui.Get(Function() box.Text.Trim().Split(" "c)(0)))
    End Function

    ''' <summary>
    ''' GPSA 1998: (0.90 x 1010.0 + 0.05 x 1769.6 + 0.02 x 2516.1) Btu/cf at 14.696 psia x 14.73 / 14.696
    ''' = 1050.226 Btu/cf; ideal gravity (0.9 x 16.043 + 0.05 x 30.07 + 0.02 x 44.097 + 0.02 x 28.0134
    ''' + 0.01 x 44.01) / 28.9625 = 0.615. The saved file starts with its tag and the methane percent, and
    ''' the printout gives the base pressure. An edit made after the save still asks to be saved on Close after the window has repainted.
    ''' </summary>
    <Fact>
    Public Sub PhysicalPropertiesComputesFromTheCompositionAndSavesAGasFile()
        Dim f = MakeGasFile()
        Assert.Equal(1050.226, Num(f.DAT_HV), 3)
        Assert.Equal(0.615, Num(f.DAT_SG), 3)
        Dim lines = IO.File.ReadAllLines(FNCT_GLOBAL.FILE_PATH & GAS_FILE)
        Assert.Equal("GC61_PRP", lines(0))
        Assert.Equal(90.0, CDbl(lines(2)))
        Assert.Matches("Base Pressure:\s+14\.730 Psi \(Abs\)", SharedFeatureTests.Printed(Function() f.CMD_PRINT))
        Dim n = Ui.Messages.Count
        Ui.Responder = Function(d, words) words.StartsWith("Save Changes") AndAlso Cancel(d) ' keeps the window and the file
        Ui.Run(Sub()
                   f.DAT_METHANE.Text = "91" : f.DAT_METHANE.Text = "90"
                   f.Refresh()
                   Ui.Click(f.CMD_CLOSE)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal("Save Changes To Calculation File Before Closing.", String.Join(" | ", Ui.Messages.Skip(n)))
    End Sub

    ''' <summary>
    ''' Physical Properties: a Save into a folder that does not exist is reported and the title does not
    ''' name the unwritten file; after an edit, Close answered Yes reports it again and keeps the window.
    ''' </summary>
    <Fact>
    Public Sub PhysicalPropertiesSaveThatCannotBeWrittenIsReported()
        Dim f = MakeGasFile()
        Assert.Equal("Physical Properties | Error Saving Calculation File gas.prp. | Save Changes To Calculation File Before Closing. | Error Saving Calculation File gas.prp. | open: True",
                     Ui.SaveAndCloseUnwritable(f, f.CMD_SAVE, f.CMD_CLOSE, "gas.prp", Sub() f.DAT_METHANE.Text = "91"))
    End Sub

    ''' <summary>Presses a message box's Cancel button.</summary>
    Private Shared Function Cancel(f As Form) As Boolean
        Dim buttons = DirectCast(f.GetType().GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Button())
        buttons.First(Function(b) b IsNot Nothing AndAlso b.Text.Contains("Cancel")).PerformClick()
        Return True
    End Function

    <Fact>
    Public Sub PhysicalPropertiesRefusesACompositionThatIsNot100Percent()
        Dim f = Ui.Open(Of CalcGasProp)(Function(m) m.mnu_gp_prop)
        Ui.Responder = AddressOf BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Click(f.CMD_CLEAR)
                   Ui.Pick(f.LST_METHOD, "Gas Processors Suppliers Association 1998")
                   f.DAT_METHANE.Text = "90" : f.DAT_ETHANE.Text = "9"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal("Composition Does Not Total 100 Percent (Total = 99.00).", Ui.LastMessages(1))
        Assert.Equal("", Ui.Get(Function() f.DAT_HV.Text))
    End Sub

    ''' <summary>
    ''' AGA 10 (the program's own code) real-gas Cp of gas90 at 500 psia and 60 F, the composition
    ''' loaded into the window's grid from the gas file: the program's AGA8-2017 detail equation gives
    ''' 2.3387 kJ/kg-K for the same state.
    ''' </summary>
    <Fact>
    Public Sub ThermodynamicAga10ComputesTheHeatCapacity()
        Dim gas = GasFile()
        Dim f = Ui.Open(Of CalcTherm)(Function(m) m.mnu_gp_thermo)
        Ui.Responder = AddressOf BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, "American Gas Association Report No 10 2003")
                   Ui.Pick(f.LST_CALCITEM, "Real Gas Constant Pressure Specific Heat Capacity")
                   Ui.Pick(f.UNIT_LST_CALC, "kJ/kg-K")
                   Ui.Pick(f.LST_PRP, gas)
                   Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   f.DAT_P.Text = "500" : f.DAT_T.Text = "60"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal("90", CStr(Ui.Get(Function() f.GRD.Rows(0).Cells(1).Value)))
        Assert.InRange(Num(f.DAT_CALC), 2.3357, 2.3417)
    End Sub

    ''' <summary>
    ''' Calc_Therm, which no window reaches with FNCT_THERM's method constants (the heater passes 1 for
    ''' AGA10), runs the method each constant names: for the gas90 mixture at 500 psia, 60 F (519.67 R),
    ''' Z 0.92, the AGA10 one gives Calc_AGA10_Therm's Cp and the GERG-2008 one Calc_GERG_08_Therm's.
    ''' </summary>
    <Fact>
    Public Sub ThermodynamicMethodConstantsSelectTheirMethod()
        ' A fresh composition for each call: the GERG-2008 routine clears the array it is given.
        Dim gas = Function()
                      Dim pp(23) As Single
                      pp(11) = 0.9 : pp(5) = 0.05 : pp(16) = 0.02 : pp(12) = 0.02 : pp(4) = 0.01
                      Return pp
                  End Function
        Dim hr, sr, cv, cp, jt, cpAga10, cpGerg As Single
        Ui.Run(Sub()
                   FNCT_AGA10_03.Calc_AGA10_Therm(4, 500, 519.67, 0.92, 1, 0, 14.73, gas(), hr, sr, cv, cpAga10, jt, "", "", 1)
                   FNCT_GERG_08.Calc_GERG_08_Therm(4, 500, 519.67, 0.92, 1, 0, 14.73, gas(), hr, sr, cv, cpGerg, jt, "", "")
               End Sub)
        For Each m In {(FNCT_THERM.aga10_2003_therm_calc_method, cpAga10), (FNCT_THERM.gerg_2008_therm_calc_method, cpGerg)}
            cp = 0
            Ui.Run(Sub() FNCT_THERM.Calc_Therm(m.Item1, FNCT_THERM.idx_therm_calc_item_cp, 500, 519.67, 0.92, 1, 0, 14.73, gas(), 14.73, 519.67, hr, sr, cv, cp, jt, "", "", ""))
            Assert.True(m.Item2 > 0)
            Assert.Equal(m.Item2, cp)
        Next
    End Sub

    ''' <summary>
    ''' AGA8-2017 and GERG-2008 call the licensed library's CalcTherm directly (no licence check in
    ''' front). The stand-in's CalcTherm refuses with -99 ("Module Not Enabled Or Licensed."), but Mono 6.8
    ''' cannot marshal the Declare's ByRef String (AnsiBStr) and throws before any result is shown.
    ''' </summary>
    <Fact>
    Public Sub ThermodynamicAga8AndGergCallTheLicensedLibraryDirectly()
        Dim gas = GasFile()
        Dim f = Ui.Open(Of CalcTherm)(Function(m) m.mnu_gp_thermo)
        Ui.Responder = AddressOf BaseConditions
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Ui.Responder = Nothing
        For Each method In {"American Gas Association Report No 8 2017 - Detail", "American Gas Association Report No 8 2017 - GERG 2008"}
            Ui.Run(Sub()
                       Ui.Pick(f.LST_METHOD, method)
                       Ui.Pick(f.LST_CALCITEM, "Isobaric Heat Capacity")
                       Ui.Pick(f.LST_PRP, gas)
                       Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                       f.DAT_P.Text = "500" : f.DAT_T.Text = "60"
                   End Sub)
            Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Ui.Run(Sub() Ui.Click(f.CMD_CALC)))
            Assert.IsType(Of Runtime.InteropServices.MarshalDirectiveException)(ex.GetBaseException())
            Assert.Equal("", Ui.Get(Function() f.DAT_CALC.Text))
        Next
    End Sub

    ''' <summary>
    ''' GPSA at 500 psia, 60 F, gravity 0.6: h = 1 + 500 x 344400 x 10^(1.785 x 0.6) / 519.67^3.825
    ''' = 1.0831, Z = 0.923; at base 14.73 psia h = 1 + 0.0002 x 14.73, Zb = 0.997; density
    ''' 500 x 0.6 x 28.96256 / 10.73164 / (519.67 x 0.9233) = 1.687 Lbm/cf. The base conditions are the
    ''' ones the window's shipped settings hold; none are typed.
    ''' </summary>
    <Fact>
    Public Sub CompressibilityGpsaComputesZAndDensity()
        Dim f = Ui.Open(Of CalcZFactor)(Function(m) m.mnu_gp_zfactor)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Gas Processors Suppliers Association")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_DUS, "Lbm/cf")
                   f.DAT_PAVE.Text = "500" : f.DAT_TAVE.Text = "60"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(0.923, Num(f.DAT_ZF), 3)
        Assert.Equal(0.997, Num(f.DAT_ZB), 3)
        Assert.Equal(1.687, Num(f.DAT_RHO), 3)
    End Sub

    ''' <summary>
    ''' Composition methods need a gas file; GERG-88 (the program's own code) gives gas90's Z at 500 psia
    ''' and 60 F (the program's AGA8-2017 detail equation: 0.9212); AGA8-92 goes to the licensed library
    ''' and stops at the program's licence message, showing its unity fallback.
    ''' </summary>
    <Fact>
    Public Sub CompressibilityCompositionMethodsNeedAGasFileAndLicensedOnesStopAtTheLicence()
        Dim gas = GasFile()
        Dim f = Ui.Open(Of CalcZFactor)(Function(m) m.mnu_gp_zfactor)
        Dim calc = Sub(method As String)
                       Ui.Run(Sub()
                                  Ui.Click(f.CMD_BCOND)
                                  Ui.Pick(f.LST_METHOD, method)
                                  Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                                  f.DAT_PAVE.Text = "500" : f.DAT_TAVE.Text = "60"
                                  Ui.Click(f.CMD_CALC)
                              End Sub)
                   End Sub
        Ui.Responder = BaseConditionsWith("None", "None")
        calc("Groupe Europeen de Recherches Gazieres (GERG) 1988")
        Assert.Equal("Selected Calculation Method Requires Gas Properties.", Ui.LastMessages(1))
        Ui.Responder = BaseConditionsWith(gas, "None")
        calc("Groupe Europeen de Recherches Gazieres (GERG) 1988")
        Assert.InRange(Num(f.DAT_ZF), 0.92, 0.9225)
        calc("American Gas Association Report No 8 1992 - Detailed")
        Ui.Responder = Nothing
        Assert.Contains("Requires The Use Of The LantaNia API - The API Is Not Currently Available.", Ui.LastMessages(1))
        Assert.Equal(1.0, Num(f.DAT_ZF))
    End Sub

    ''' <summary>
    ''' NX19 Standard on gas90 (1% CO2, 2% N2) at 2500 psia and 210 F: reduced pressure about 2.5 and
    ''' reduced temperature about 1.35 lie on the method's 2 to 5 / 1.32 to 1.4 range, so a Z is computed.
    ''' </summary>
    <Fact>
    Public Sub CompressibilityNx19CoversHighPressureAtReducedTemperatureUpTo1Point4()
        Dim gas = GasFile()
        Dim f = Ui.Open(Of CalcZFactor)(Function(m) m.mnu_gp_zfactor)
        Ui.Responder = BaseConditionsWith(gas, "None")
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BCOND)
                   Ui.Pick(f.LST_METHOD, "American Gas Association NX19 - Standard")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   f.DAT_PAVE.Text = "2500" : f.DAT_TAVE.Text = "210"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.InRange(Num(f.DAT_ZF), 0.85, 0.95)
    End Sub

    ''' <summary>GPSA: 223 x (1.31 x 519.67 / (0.6 x 28.96256))^0.5 = 1395.758 ft/s.</summary>
    <Fact>
    Public Sub SonicVelocityGpsaComputesFromTheBaseGravity()
        Dim f = Ui.Open(Of CalcSonic)(Function(m) m.mnu_gp_sos)
        Ui.Responder = AddressOf BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, "Gas Processors Suppliers Association")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
                   f.DAT_P.Text = "500" : f.DAT_T.Text = "60"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal(1395.758, Num(f.DAT_SONIC), 3)
    End Sub

    ''' <summary>
    ''' gas90 at 500 psia and 60 F: AGA 10 gives about 1323 ft/s (403 m/s), as AGA8-2017 and GERG-2008 do
    ''' (their own tests below pin them to published figures). AGA 10 takes the entered Z after the
    ''' user ignores its AGA8-92 warning; with AGA8-92 as the Z method it stops at the licence message.
    ''' </summary>
    <Fact>
    Public Sub SonicVelocityAga10ComputesFromTheComposition()
        Dim gas = GasFile()
        Dim f = Ui.Open(Of CalcSonic)(Function(m) m.mnu_gp_sos)
        Dim calc = Sub(method As String)
                       Ui.Run(Sub()
                                  Ui.Click(f.CMD_BASE)
                                  Ui.Pick(f.LST_METHOD, method)
                                  Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
                                  f.DAT_P.Text = "500" : f.DAT_T.Text = "60" : f.DAT_ZF.Text = "0.9212"
                                  Ui.Click(f.CMD_CALC)
                              End Sub)
                   End Sub
        Ui.Responder = BaseConditionsWith(gas, "None - Entered Values")
        calc("American Gas Association Report No 10 2003")
        Assert.InRange(Num(f.DAT_SONIC), 1320.0, 1326.0)
        Ui.Responder = BaseConditionsWith(gas, "AGA8-92-Detailed")
        calc("American Gas Association Report No 10 2003")
        Ui.Responder = Nothing
        Assert.Contains("Requires The Use Of The LantaNia API", Ui.LastMessages(2))
        Assert.Equal("Error Calculating Gas Density.", Ui.LastMessages(1))
        Assert.Equal("", Ui.Get(Function() f.DAT_SONIC.Text))
    End Sub

    ''' <summary>
    ''' The 21-component test mixture of NIST's public-domain AGA8 reference code (AGA8 2017 detail and
    ''' GERG-2008), typed in mole percent and saved as nist21.prp; with air, its 2% nitrogen is typed as air
    ''' (counted as nitrogen) and saved as nist21air.prp.
    ''' </summary>
    Private Shared Function NistGasFile(Optional air As Boolean = False) As String
        Dim NIST As String = If(air, "nist21air.prp", "nist21.prp")
        If IO.File.Exists(FNCT_GLOBAL.FILE_PATH & NIST) Then Return NIST
        MakeGasFile(NIST, Sub(f)
                              f.DAT_METHANE.Text = "77.824" : f.DAT_NITROGEN.Text = "2" : f.DAT_CDIOXIDE.Text = "6" : f.DAT_ETHANE.Text = "8"
                              f.DAT_PROPANE.Text = "3" : f.DAT_IBUTANE.Text = "0.15" : f.DAT_NBUTANE.Text = "0.3" : f.DAT_IPENTANE.Text = "0.05"
                              f.DAT_NPENTANE.Text = "0.165" : f.DAT_HEXANE.Text = "0.215" : f.DAT_HEPTANE.Text = "0.088" : f.DAT_OCTANE.Text = "0.024"
                              f.DAT_NONANE.Text = "0.015" : f.DAT_DECANE.Text = "0.009" : f.DAT_HYDROGEN.Text = "0.4" : f.DAT_OXYGEN.Text = "0.5"
                              f.DAT_CMONOXIDE.Text = "0.2" : f.DAT_WATER.Text = "0.01" : f.DAT_HSULFIDE.Text = "0.25" : f.DAT_HELIUM.Text = "0.7"
                              f.DAT_ARGON.Text = "0.1"
                              If air Then f.DAT_NITROGEN.Text = "0" : f.DAT_AIR.Text = "2"
                          End Sub)
        Return NIST
    End Function

    ''' <summary>Sonic Velocity of the NIST mixture at 400 K and 50000 kPa (Abs) in m/s by the given method.</summary>
    Private Shared Function SonicOfNistGas(method As String, Optional air As Boolean = False) As CalcSonic
        Dim gas = NistGasFile(air)
        Dim f = Ui.Open(Of CalcSonic)(Function(m) m.mnu_gp_sos)
        Ui.Responder = BaseConditionsWith(gas, "None")
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, method)
                   Ui.Pick(f.UNIT_LST_PUS, "kPa (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Kelvin") : Ui.Pick(f.UNIT_LST_VELUS, "Metres/sec")
                   f.DAT_P.Text = "50000" : f.DAT_T.Text = "400"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Return f
    End Function

    ''' <summary>
    ''' AGA8 2017 detail (the program's own FNCT_AGA8_17D): NIST AGA8 reference code, DETAIL example
    ''' output at 400 K, 50000 kPa: Z = 1.173801364147326, speed of sound 712.6393684057903 m/s. The
    ''' expanded-range questions (pressure, temperature, components) are answered Yes. With the nitrogen typed
    ''' as air (counted as nitrogen) the figure is the same.
    ''' </summary>
    <Fact>
    Public Sub SonicVelocityAga8DetailMatchesTheNistReference()
        Dim f = SonicOfNistGas("American Gas Association Report No 8 2017 - Detail")
        Assert.Equal(712.639, Num(f.DAT_SONIC), 2)
        Assert.Contains("Compressibility Factor = 1.173801", Ui.Get(Function() f.DAT_OTHER.Text))
        Assert.Equal(712.639, Num(SonicOfNistGas("American Gas Association Report No 8 2017 - Detail", True).DAT_SONIC), 2)
    End Sub

    ''' <summary>
    ''' GERG-2008 (the program's own FNCT_GERG_08): NIST AGA8 reference code, GERG-2008 example output
    ''' at 400 K, 50000 kPa: Z = 1.174690666383717, speed of sound 714.4248840596024 m/s.
    ''' With the nitrogen typed as air (counted as nitrogen) the figure is the same.
    ''' </summary>
    <Fact>
    Public Sub SonicVelocityGerg2008MatchesTheNistReference()
        Dim f = SonicOfNistGas("American Gas Association Report No 8 2017 - GERG 2008")
        Assert.Equal(714.425, Num(f.DAT_SONIC), 2)
        Assert.Contains("Compressibility Factor = 1.174690", Ui.Get(Function() f.DAT_OTHER.Text))
        Assert.Equal(714.425, Num(SonicOfNistGas("American Gas Association Report No 8 2017 - GERG 2008", True).DAT_SONIC), 2)
    End Sub

    ''' <summary>
    ''' Motiee at 1000 psia, gravity 0.6: T = -238.24469 + 78.996674 x 3 - 5.352544 x 9 + 349.473877 x 0.6
    ''' - 150.854675 x 0.36 - 27.604065 x 0.6 x 3 = 56.262 F; its pressure fit at 56.262 F gives
    ''' 10^(5.23479 - 0.004243 T + 0.000218 T^2 - 7.766945 x 0.6 + 3.500079 x 0.36 + 0.019957 x 0.6 T) = 911.35 psia.
    ''' </summary>
    <Fact>
    Public Sub HydratesMotieeComputesTemperatureAndPressure()
        Dim f = Ui.Open(Of CalcHydrate)(Function(m) m.mnu_gp_hydrate)
        Ui.Responder = AddressOf BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, "M. Motiee, 1991")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   f.DAT_P.Text = "1000"
                   Ui.Click(f.CALC_LBL_T)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(56.262, Num(f.DAT_T), 3)
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_P)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.InRange(Num(f.DAT_P), 911.33, 911.37)
    End Sub

    ''' <summary>Ameripour and Barrufet with gas90's composition: the temperature at 1000 psia gives 1000 psia back.</summary>
    <Fact>
    Public Sub HydratesAmeripourUsesTheGasFileComposition()
        Dim gas = GasFile()
        Dim f = Ui.Open(Of CalcHydrate)(Function(m) m.mnu_gp_hydrate)
        Ui.Responder = BaseConditionsWith(gas, "None")
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, "S. Ameripour & M. Barrufet, 2009")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   f.DAT_P.Text = "1000"
                   Ui.Click(f.CALC_LBL_T)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.InRange(Num(f.DAT_T), 55.0, 65.0)
        Ui.Run(Sub()
                   f.DAT_P.Text = ""
                   Ui.Click(f.CALC_LBL_P)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal(1000.0, Num(f.DAT_P), 0)
    End Sub

    ''' <summary>
    ''' Entered gases, 1000 Btu/cf at 0.6 and 1100 Btu/cf at 0.65: Wobbe 1000 / 0.6^0.5 = 1290.994 and
    ''' 1100 / 0.65^0.5 = 1364.382, difference -5.68 %, flow factor (0.6 / 0.65)^0.5 = 0.961; without gas
    ''' files the AGA-36 indices are not calculated. A missing gravity is refused.
    ''' </summary>
    <Fact>
    Public Sub InterchangeabilityComparesWobbeIndices()
        Dim f = Ui.Open(Of CalcInterchange)(Function(m) m.mnu_gp_interchange)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_PRP_A, "None") : Ui.Pick(f.UNIT_LST_HVUS_A, "Btu/cf") : f.DAT_HV_A.Text = "1000" : f.DAT_SG_A.Text = ""
                   Ui.Pick(f.LST_PRP_S, "Ignore - Use Adjustment Gas Only")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Adjustment Gas Specific Gravity Value.", Ui.LastMessages(1))
        Ui.Run(Sub()
                   f.DAT_SG_A.Text = "0.6"
                   Ui.Pick(f.LST_PRP_S, "None") : Ui.Pick(f.UNIT_LST_HVUS_S, "Btu/cf") : f.DAT_HV_S.Text = "1100" : f.DAT_SG_S.Text = "0.65"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("The AGA-36 Interchangeability Indices Have Not Been Calculated - A Gas Properties File Is Required.", Ui.LastMessages(1))
        Dim shown = Ui.Get(Function() f.DAT_CALC.Text)
        Assert.Contains("Wobbe Index = 1290.994 Btu/cf", shown)
        Assert.Contains("Wobbe Index = 1364.382 Btu/cf", shown)
        Assert.Contains("Wobbe Index Percent Difference = -5.68%", shown)
        Assert.Contains("Flow Rate Change Factor = 0.961", shown)
    End Sub

    ''' <summary>
    ''' The same gas file as adjustment and substitute gas: the AGA-36 and Weaver indices read "no
    ''' change", but for the flash-back index, which is then (1050.226 / 1000)^0.5 = 1.02481.
    ''' </summary>
    <Fact>
    Public Sub InterchangeabilityAga36IndicesFromGasFiles()
        Dim gas = GasFile()
        Dim f = Ui.Open(Of CalcInterchange)(Function(m) m.mnu_gp_interchange)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_PRP_A, gas) : Ui.Pick(f.LST_PRP_S, gas)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim shown = Ui.Get(Function() f.DAT_CALC.Text)
        Assert.Equal("1050.226", Ui.Get(Function() f.DAT_HV_A.Text))
        Assert.Contains("Wobbe Index Percent Difference = 0.00%", shown)
        Assert.Contains("AGA Lifting Index (I_L) = 1.00000000", shown)
        Assert.Contains("AGA Flash-Back Index (I_F) = 1.02480", shown)
        Assert.Contains("Weaver Index (J_H) = 1.00000000", shown)
        Assert.Contains("Weaver Flash-Back Index (J_F) = 0.00000000", shown)
    End Sub

    ''' <summary>Every atmospheric pressure method is in the licensed library: the program's licence message and N/A.</summary>
    <Fact>
    Public Sub AtmosphericPressureStopsAtTheLicenceCheck()
        Dim f = Ui.Open(Of CalcPatm)(Function(m) m.mnu_gp_patm)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_ZUS, "Feet") : Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)")
                   f.LST_METHOD.SelectedIndex = -1
                   f.DAT_Z.Text = "1000"
                   Ui.Click(f.CALC_LBL_P)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("No Calculation Method Selected.", Ui.LastMessages(1))
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "American Gas Association")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Contains("Requires The Use Of The LantaNia API - The API Is Not Currently Available.", Ui.LastMessages(1))
        Assert.Equal("N/A", Ui.Get(Function() f.DAT_P.Text))
    End Sub

    ''' <summary>
    ''' 100 and 50 psig with 14.73 psia entered at both points: 114.73 and 64.73 psia. Hydraulic
    ''' 2/3 (P1 + P2 - P1 P2 / (P1 + P2)) = 92.052 psia, 77.322 psig; linear (P1 + P2) / 2 = 89.73 psia.
    ''' </summary>
    <Fact>
    Public Sub AveragePressureHydraulicAndLinear()
        Dim f = Ui.Open(Of CalcPAve)(Function(m) m.mnu_gp_pave)
        Ui.Responder = AddressOf BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, "Hydraulic Average")
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi") : Ui.Pick(f.UNIT_LST_ZUS, "Psi")
                   f.DAT_Z1.Text = "14.73" : f.DAT_Z2.Text = "14.73" : f.DAT_P1.Text = "100" : f.DAT_P2.Text = "50"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal(92.052, Num(f.DAT_PAVE1), 3)
        Assert.Equal(77.322, Num(f.DAT_PAVE2), 3)
        Assert.Equal(14.73, Num(f.DAT_PATM), 3)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Linear (Arithmetic) Average")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(89.73, Num(f.DAT_PAVE1), 3)
    End Sub

    ''' <summary>40 F and 80 F average 60 F, 519.67 R; a temperature below absolute zero is refused.</summary>
    <Fact>
    Public Sub AverageTemperatureAveragesOnTheAbsoluteScale()
        Dim f = Ui.Open(Of CalcTave)(Function(m) m.mnu_gp_tave)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   f.DAT_T1.Text = "40" : f.DAT_T2.Text = "80"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("519.670 Rankine", Ui.Get(Function() f.DAT_TAVE1.Text))
        Assert.Equal("60.000 Fahrenheit", Ui.Get(Function() f.DAT_TAVE2.Text))
        Ui.Run(Sub()
                   f.DAT_T1.Text = "-500"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Temperature 1 Value.", Ui.LastMessages(1))
        Assert.Equal("", Ui.Get(Function() f.DAT_TAVE1.Text))
    End Sub

    ''' <summary>
    ''' Set Base Conditions: a Save into a folder that does not exist is reported and the title does not
    ''' name the unwritten file; the window stays open with the typed values.
    ''' </summary>
    <Fact>
    Public Sub SetBaseConditionsSaveThatCannotBeWrittenIsReported()
        Dim bsc = IO.Path.Combine(IO.Path.GetTempPath(), "missing-" & Guid.NewGuid().ToString("N"), "base.bsc")
        Dim titles As String() = Nothing
        Dim n = Ui.Messages.Count
        Ui.Responder = Function(f, words)
                           If Ui.ChooseFile(f, bsc) Then Return True
                           Dim b = TryCast(f, SetBaseCond)
                           If b Is Nothing Then Return False
                           Dim before = b.Text
                           b.DAT_P.Text = "14.65"
                           Ui.Click(b.CMD_SAVE)
                           titles = {before, b.Text, b.DAT_P.Text}
                           Ui.Click(b.CMD_CANCEL)
                           Return True
                       End Function
        Try
            Ui.Run(Sub() Ui.Main.mnu_gp_base.PerformClick())
        Finally
            Ui.Responder = Nothing
        End Try
        Assert.Contains("Error Saving Calculation File " & bsc & ".", Ui.Messages.Skip(n))
        Assert.Equal({titles(0), titles(0), "14.65"}, titles)
    End Sub

    ''' <summary>
    ''' The saved base conditions as a printout without its own base gets them (14.73 psia, gravity 0.6),
    ''' with the decimal places of the pressure and gravity settings, not rounded to 15 psia and 1.
    ''' </summary>
    <Fact>
    Public Sub SavedBaseConditionsPrintWithTheirDecimals()
        Dim shown = Ui.Get(Function()
                               Dim pb = "", tb = "", v = "", hv = "", sg = "", k = "", prp = "", pm = "", zm = ""
                               FNCT_BASE.Get_Base_Vars_For_Printing(pb, tb, v, hv, sg, k, prp, pm, zm)
                               Return {pb, sg}
                           End Function)
        Assert.Matches("^14\.730* Psi \(Abs\)$", shown(0))
        Assert.Matches("^0\.60*$", shown(1))
    End Sub

    ''' <summary>
    ''' Set Base Conditions from the Gas Properties menu: the gas info shows the file's composition; a
    ''' gas-file Z method without a file is refused; Save, Clear and Open bring the values back; Apply with
    ''' "Apply Conditions To All Calculations" sets PREF(9), so the menu reads "(All)" and a window opened
    ''' afterwards computes with the applied gravity (GPSA Z at 500 psia, 60 F, gravity 0.7: 0.889).
    ''' </summary>
    <Fact>
    Public Sub SetBaseConditionsSavesOpensAndAppliesToAllCalculations()
        Dim gas = GasFile()
        Dim bsc = FNCT_GLOBAL.FILE_PATH & "base07.bsc"
        Dim z = Ui.Open(Of CalcZFactor)(Function(m) m.mnu_gp_zfactor)
        Ui.Run(Sub() Ui.Click(z.CMD_CLOSE))
        Dim info = "", cleared = "x", opened = ""
        Dim applyAll = True
        Ui.Responder = Function(f, words)
                           If TypeOf f Is ShowDevice Then
                               info = CStr(DirectCast(f, ShowDevice).GRD.Rows(0).Cells(1).Value).Trim()
                               f.Close()
                               Return True
                           End If
                           If Ui.ChooseFile(f, bsc) Then Return True
                           Dim b = TryCast(f, SetBaseCond)
                           If b Is Nothing Then Return False
                           If Not applyAll Then
                               b.CK_APPLY.Checked = False
                               Ui.Click(b.CMD_APPLY)
                               Return True
                           End If
                           Ui.Pick(b.LST_FILE, gas)
                           Ui.Click(b.CMD_GP_INFO)
                           Ui.Pick(b.LST_FILE, "None")
                           b.DAT_P.Text = "14.73" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
                           b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
                           b.DAT_SG.Text = "0.7" : b.DAT_SHR.Text = "1.31" : b.DAT_VIS.Text = "0.0000069" : b.DAT_HV.Text = "1000"
                           Ui.Pick(b.LST_PATM, "None - Entered Value") : Ui.Pick(b.LST_ZF, "AGA8-92-Detailed")
                           Ui.Click(b.CMD_APPLY)
                           Ui.Pick(b.LST_ZF, "None")
                           Ui.Click(b.CMD_SAVE)
                           Ui.Click(b.CMD_CLEAR)
                           cleared = b.DAT_SG.Text
                           Ui.Click(b.CMD_OPEN)
                           opened = b.DAT_SG.Text
                           b.CK_APPLY.Checked = True
                           Ui.Click(b.CMD_APPLY)
                           Return True
                       End Function
        Try
            Ui.Run(Sub() Ui.Main.mnu_gp_base.PerformClick())
            Assert.Equal("90", info)
            Assert.Contains("The Selected Compressibility Factor Method Requires A Gas Properties File.", Ui.Messages)
            Assert.Equal("", cleared)
            Assert.Equal("0.7", opened)
            Assert.Equal("&Set Base Conditions (All)", Ui.Get(Function()
                                                                  Ui.Main.mnuProp.PerformClick()
                                                                  Ui.Main.mnuProp.HideDropDown()
                                                                  Return Ui.Main.mnu_gp_base.Text
                                                              End Function))
            z = Ui.Open(Of CalcZFactor)(Function(m) m.mnu_gp_zfactor)
            Ui.Run(Sub()
                       Ui.Pick(z.LST_METHOD, "Gas Processors Suppliers Association")
                       Ui.Pick(z.UNIT_LST_PUS, "Psi (Abs)") : Ui.Pick(z.UNIT_LST_TUS, "Fahrenheit")
                       z.DAT_PAVE.Text = "500" : z.DAT_TAVE.Text = "60"
                       Ui.Click(z.CMD_CALC)
                   End Sub)
            Assert.Equal(0.889, Num(z.DAT_ZF), 3)
            applyAll = False
            Ui.Run(Sub() Ui.Main.mnu_gp_base.PerformClick())
            Assert.Equal("&Set Base Conditions", Ui.Get(Function()
                                                            Ui.Main.mnuProp.PerformClick()
                                                            Ui.Main.mnuProp.HideDropDown()
                                                            Return Ui.Main.mnu_gp_base.Text
                                                        End Function))
        Finally
            Ui.Responder = Nothing
            FNCT_GLOBAL.PREF(9) = 0
        End Try
    End Sub
End Class
