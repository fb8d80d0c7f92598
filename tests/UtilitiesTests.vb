' Drives the Utilities and Miscellaneous calculator windows from the main form's menu items and
' compares the text they display with values worked out by hand. Windows that need base conditions
' are opened through OpenWithBase, which installs the BaseConditions filler on Ui.Responder,
' clicks the window's CMD_BASE button, then clears the responder. Each test types and clicks
' inside Ui.Get or Ui.Run lambdas and reads its results back as text, and Num turns a shown number
' with trailing unit words into a Double. Error paths record Ui.Messages.Count before acting, and
' MessagesSince joins only the messages added after that count.
Imports LantaNia

''' <summary>
''' Utilities menu (unit and energy conversions, interpolation, extrapolation) and the Miscellaneous
''' pipe tap, velocity, Reynolds number and container volume windows, each driven from its menu item.
''' </summary>
Public Class UtilitiesTests
    Inherits UiTest
    ''' <summary>
    ''' Base Conditions as a user fills them: 14.73 psia, 60 F, gravity 0.6, 0.0103 cP, no gas file and no
    ''' compressibility method, with the given atmospheric pressure method.
    ''' </summary>
    Private Shared Function BaseConditions(atm As String) As Func(Of Form, String, Boolean)
        ' The lambda answers one form at a time and returns whether it handled it, so it can be
        ' left on Ui.Responder while dialogs of other kinds come and go.
        Return Function(f, words)
                   ' Any form that is not the base-conditions dialog is declined with False and
                   ' left untouched.
                   Dim b = TryCast(f, SetBaseCond)
                   If b Is Nothing Then Return False
                   b.DAT_P.Text = "14.73" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
                   b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
                   ' Beyond the summary's values, DAT_SHR gets 1.31 and DAT_HV gets 1000; the pipe
                   ' tap and velocity expectations below rely on k = 1.31.
                   b.DAT_SG.Text = "0.6" : b.DAT_SHR.Text = "1.31" : b.DAT_HV.Text = "1000"
                   b.DAT_VIS.Text = "0.0103" : Ui.Pick(b.UNIT_LST_VUS, "Centipoise")
                   ' LST_PATM takes the caller's choice, so the same filler serves both the
                   ' entered-value default and the plain "None" method used by the gauge-pressure
                   ' test.
                   Ui.Pick(b.LST_FILE, "None") : Ui.Pick(b.LST_PATM, atm) : Ui.Pick(b.LST_ZF, "None")
                   ' Apply is clicked last, after every field and list is set, so the dialog is
                   ' applied with the complete set of inputs.
                   Ui.Click(b.CMD_APPLY)
                   Return True
               End Function
    End Function

    ''' <summary>Opens a calculator from its menu item and applies the base conditions through its button.</summary>
    Private Shared Function OpenWithBase(Of T As Form)(item As Func(Of Global.LantaNia.LantaNia, ToolStripItem), Optional atm As String = "None - Entered Value") As T
        ' The window is opened first, because the base button is found on this instance.
        Dim f = Ui.Open(Of T)(item)
        ' The responder is installed before the click, so it is in place when the click brings up
        ' the base-conditions dialog.
        Ui.Responder = BaseConditions(atm)
        ' Controls.Find searches all nested children for a control named CMD_BASE, and (0) takes
        ' the first match; a window without one throws here instead of silently skipping the base
        ' conditions.
        Ui.Run(Sub() Ui.Click(f.Controls.Find("CMD_BASE", True)(0)))
        ' Cleared as soon as the click returns, so the filler is not left installed for the rest
        ' of the test.
        Ui.Responder = Nothing
        Return f
    End Function

    ''' <summary>
    ''' Shown results may carry unit or status words after the number, as in "5833.524
    ''' Sub-Critical", so only the text before the first space is parsed.
    ''' </summary>
    Private Shared Function Num(s As String) As Double
        ' The invariant culture keeps "." as the decimal point whatever the machine's locale; a
        ' blank string, or text starting with a space, gives an empty first token and Double.Parse
        ' throws.
        Return Double.Parse(s.Split(" "c)(0), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Pair this with a count taken before the action, so earlier messages from opening windows or
    ''' setting base conditions are left out.
    ''' </summary>
    Private Shared Function MessagesSince(count As Integer) As String
        ' The list is read while holding a lock on the same list object, so the Skip and Join walk
        ' one consistent set of entries.
        SyncLock Ui.Messages
            Return String.Join(" | ", Ui.Messages.Skip(count))
        End SyncLock
    End Function

    <Fact>
    Public Sub UnitConversionsConvertEachGroupBothWays()
        ' The same window is reused for every row, so each conversion also checks that a change of
        ' units replaces the previous result.
        Dim f = Ui.Open(Of CalcUnits)(Function(m) m.mnu_util_units)
        ' known unit, typed value, target unit, value by hand
        Dim table = {
            ({"Feet", "100.000", "Metres", "30.48"}), ({"Psi", "100.00", "kPa", "689.4757"}),
            ({"Mcfh", "10.000", "m3/hr", "283.1685"}), ({"Fahrenheit", "212.00", "Celsius", "100"}),
            ({"Kelvin", "300.00", "Fahrenheit", "80.33"}), ({"Btu/cf", "1000.000", "MJoules/m3", "37.2589"}),
            ({"Cf", "1000.000", "m3", "28.3168"}), ({"Pascal-sec", "1.000", "Centipoise", "1000"}),
            ({"Feet/sec", "10.000", "Metres/sec", "3.048"}), ({"Acres", "1.000", "Feet sq", "43560"}),
            ({"gm/cc", "1.000", "Lbm/cf", "62.428"}), ({"Kilograms", "100.000", "Lbf", "220.46"}),
            ({"kN/m", "1.000", "Lbf/ft", "68.5218"}), ({"kgf/m", "10.000", "Lbf/ft", "6.7197"}),
            ({"N/m3", "1000.000", "Lbf/cf", "6.3659"}), ({"Hours", "2.000", "Seconds", "7200"}),
            ({"cm/cm-C", "1.000", "In/in-F", "0.5556"}), ({"N-m", "100.000", "Ft-Lbf", "73.7562"})}
        ' Each row converts one way, then types the shown result back in with the units swapped,
        ' so a wrong factor in either direction fails.
        For Each row In table
            Dim there = Ui.Get(Function()
                                   ' Both unit lists are set before the value is typed, so the
                                   ' result read back is for the intended pair.
                                   Ui.Pick(f.UNIT_LST_KNOWN, row(0)) : Ui.Pick(f.UNIT_LST_CONV, row(2))
                                   f.DAT_KNOWN.Text = row(1)
                                   Return f.DAT_CONV.Text
                               End Function)
            ' A relative test that allows 0.1 percent: Kelvin 300 must show between 80.25 and
            ' 80.41 Fahrenheit.
            Assert.True(Math.Abs(Num(there) / Num(row(3)) - 1) < 0.001, row(0) & " -> " & row(2) & ": " & there)
            Dim back = Ui.Get(Function()
                                  Ui.Pick(f.UNIT_LST_KNOWN, row(2)) : Ui.Pick(f.UNIT_LST_CONV, row(0))
                                  ' The displayed, already rounded text is fed back rather than
                                  ' the exact value, so the round trip carries the display
                                  ' rounding with it.
                                  f.DAT_KNOWN.Text = there
                                  Return f.DAT_CONV.Text
                              End Function)
            ' A tolerance of 0.2 percent of the typed value: 300 Kelvin must come back within
            ' 299.4 to 300.6.
            Assert.True(Math.Abs(Num(back) - Num(row(1))) <= 0.002 * Num(row(1)), row(2) & " -> " & row(0) & ": " & back)
        Next
    End Sub

    <Fact>
    Public Sub UnitConversionShowsAsManyDecimalsAsTyped()
        Dim f = Ui.Open(Of CalcUnits)(Function(m) m.mnu_util_units)
        ' Both readings are taken in one lambda, so the only change between them is the typed
        ' precision of the same 100 psi.
        Dim shown = Ui.Get(Function()
                               Ui.Pick(f.UNIT_LST_KNOWN, "Psi") : Ui.Pick(f.UNIT_LST_CONV, "kPa")
                               f.DAT_KNOWN.Text = "100"
                               Dim whole = f.DAT_CONV.Text
                               f.DAT_KNOWN.Text = "100.0"
                               Return whole & " " & f.DAT_CONV.Text
                           End Function)
        ' 689.4757 kPa is shown as 689 for a whole-number input and as 689.5 for one decimal.
        Assert.Equal("689 689.5", shown)
    End Sub

    <Fact>
    Public Sub EnergyConversionConvertsBetweenFuelsBothWays()
        Dim f = Ui.Open(Of CalcEnergy)(Function(m) m.mnu_util_energy)
        ' 100 gal of liquid propane at 685789 Btu/cf (0.1337 cf/gal) = 9.169e6 Btu = 9.169 Mcf of 1000 Btu/cf gas
        Dim there = Ui.Get(Function()
                               ' Fuels and units are picked on both sides before the quantity is
                               ' typed.
                               Ui.Pick(f.FUEL_LST_KNOWN, "Propane - Liquid") : Ui.Pick(f.UNIT_LST_KNOWN, "Gallons")
                               Ui.Pick(f.FUEL_LST_CONV, "Natural Gas - 1000 Btu/cf") : Ui.Pick(f.UNIT_LST_CONV, "Mcf")
                               f.DAT_KNOWN.Text = "100.000"
                               Return f.DAT_CONV.Text
                           End Function)
        ' An exact string match, which also pins the three decimals the display uses for this
        ' input.
        Assert.Equal("9.169", there)
        Dim back = Ui.Get(Function()
                              Ui.Pick(f.FUEL_LST_KNOWN, "Natural Gas - 1000 Btu/cf") : Ui.Pick(f.UNIT_LST_KNOWN, "Mcf")
                              Ui.Pick(f.FUEL_LST_CONV, "Propane - Liquid") : Ui.Pick(f.UNIT_LST_CONV, "Gallons")
                              ' The shown "9.169" goes back in, so the small loss from display
                              ' rounding is part of the round trip.
                              f.DAT_KNOWN.Text = there
                              Return f.DAT_CONV.Text
                          End Function)
        ' xUnit's precision argument rounds both values to one decimal before comparing, which
        ' absorbs that rounding loss.
        Assert.Equal(100.0, Num(back), 1)
    End Sub

    <Fact>
    Public Sub EnergyConversionWoodFuelsOfferChordAndKeepAValidUnit()
        Dim f = Ui.Open(Of CalcEnergy)(Function(m) m.mnu_util_energy)
        ' The target side is fixed at MMBtu of generic energy, so every reading below is the
        ' energy of one unit of the known fuel.
        Dim shown = Ui.Get(Function()
                               Ui.Pick(f.FUEL_LST_CONV, "Generic Energy") : Ui.Pick(f.UNIT_LST_CONV, "MMBtu")
                               Ui.Pick(f.FUEL_LST_KNOWN, "Wood - Oak (12% moisture)") : Ui.Pick(f.UNIT_LST_KNOWN, "Chord")
                               f.DAT_KNOWN.Text = "1.0"
                               Dim oak = f.DAT_CONV.Text
                               ' Changing oak to pine with Chord selected must keep Chord, because
                               ' pine also offers it; the unit text is read along with the result
                               ' to prove this.
                               Ui.Pick(f.FUEL_LST_KNOWN, "Wood - Yellow Pine (12%)")
                               Dim pine = f.UNIT_LST_KNOWN.Text & " " & f.DAT_CONV.Text
                               ' Tons is chosen first, so the Charcoal switch is tested from a
                               ' weight unit rather than from Chord.
                               Ui.Pick(f.UNIT_LST_KNOWN, "Tons")
                               Ui.Pick(f.FUEL_LST_KNOWN, "Charcoal") ' a weight fuel keeps the weight unit
                               Return oak & " / " & pine & " / " & f.UNIT_LST_KNOWN.Text & " " & f.DAT_CONV.Text
                           End Function)
        ' Oak reads 22.8 MMBtu per chord and pine 22.0, and charcoal keeps Tons and shows 22.0.
        Assert.Equal("22.8 / Chord 22.0 / Tons 22.0", shown)
    End Sub

    <Fact>
    Public Sub InterpolationFillsTheGridBetweenTheKnownPoints()
        Dim f = Ui.Open(Of CalcInterpolate)(Function(m) m.mnu_util_interpolate)
        Dim shown = Ui.Get(Function()
                               ' The double method fills the whole grid: both rows at X and both
                               ' columns at Y from the four corners.
                               Ui.Pick(f.LST_METHOD, "Double Value Interpolation - Calculate X & Y Values")
                               f.DAT_X1.Text = "100" : f.DAT_X.Text = "150" : f.DAT_X2.Text = "200"
                               f.DAT_Y1.Text = "40" : f.DAT_Y.Text = "50" : f.DAT_Y2.Text = "60"
                               f.DAT_X1Y1.Text = "0.95" : f.DAT_X2Y1.Text = "0.90" : f.DAT_X1Y2.Text = "0.97" : f.DAT_X2Y2.Text = "0.93"
                               Ui.Click(f.CMD_CALC)
                               ' In join order: XY1 = (0.95 + 0.90)/2, X1Y = (0.95 + 0.97)/2, XY =
                               ' 0.9375 shown as 0.938, X2Y = (0.90 + 0.93)/2, XY2 = (0.97 +
                               ' 0.93)/2.
                               Dim both = String.Join(" ", f.DAT_XY1.Text, f.DAT_X1Y.Text, f.DAT_XY.Text, f.DAT_X2Y.Text, f.DAT_XY2.Text)
                               ' The single method reuses the same corner values, and only Y moves
                               ' to 45, a quarter of the way from 40 to 60.
                               Ui.Pick(f.LST_METHOD, "Single Value Interpolation - Calculate Y Value")
                               f.DAT_Y.Text = "45"
                               Ui.Click(f.CMD_CALC)
                               ' X1Y becomes 0.95 + 0.25 × (0.97 − 0.95) = 0.955.
                               Return both & " / " & f.DAT_X1Y.Text
                           End Function)
        ' rows: 0.95..0.90 and 0.97..0.93 at X = 150; columns at Y = 50; centre = mean of 0.960 and 0.915
        Assert.Equal("0.925 0.960 0.938 0.915 0.950 / 0.955", shown)
        ' A saved point with nine significant digits opens again unrounded.
        Dim path = FNCT_GLOBAL.FILE_PATH & "interpolation"
        ' The responder picks the same path in both the save and the open file dialogs.
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, path)
        Ui.Run(Sub()
                   f.DAT_X1.Text = "100.123456"
                   Ui.Click(f.CMD_SAVE)
                   ' X1 is overwritten before opening, so the assertion can only pass if the value
                   ' came back from the saved file.
                   f.DAT_X1.Text = "1"
                   Ui.Click(f.CMD_OPEN)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal("100.123456", Ui.Get(Function() f.DAT_X1.Text))
        ' The wildcard removes the saved file whatever extension the window added to the chosen
        ' name.
        For Each saved In IO.Directory.GetFiles(FNCT_GLOBAL.FILE_PATH, "interpolation*")
            IO.File.Delete(saved)
        Next
    End Sub

    <Fact>
    Public Sub ExtrapolationExtendsTheLinesBeyondTheKnownPoints()
        Dim f = Ui.Open(Of CalcExtrapolate)(Function(m) m.mnu_util_extrapolate)
        Dim shown = Ui.Get(Function()
                               ' X = 300 and Y = 80 both lie two intervals beyond X1 and Y1, so
                               ' each line is carried a full step past its second point.
                               Ui.Pick(f.LST_METHOD, "Double Value Extrapolation - Calculate X & Y Values")
                               f.DAT_X1.Text = "100" : f.DAT_X2.Text = "200" : f.DAT_X.Text = "300"
                               f.DAT_Y1.Text = "40" : f.DAT_Y2.Text = "60" : f.DAT_Y.Text = "80"
                               f.DAT_X1Y1.Text = "0.95" : f.DAT_X2Y1.Text = "0.90" : f.DAT_X1Y2.Text = "0.97" : f.DAT_X2Y2.Text = "0.93"
                               Ui.Click(f.CMD_CALC)
                               ' XY1 = 0.95 − 2 × 0.05 = 0.850, XY2 = 0.97 − 2 × 0.04 = 0.890, X1Y
                               ' = 0.95 + 2 × 0.02 = 0.990, X2Y = 0.90 + 2 × 0.03 = 0.960, and XY
                               ' = 0.85 + 2 × 0.04 = 0.930.
                               Dim both = String.Join(" ", f.DAT_XY1.Text, f.DAT_XY2.Text, f.DAT_X1Y.Text, f.DAT_X2Y.Text, f.DAT_XY.Text)
                               ' a falling X axis extrapolates below X2
                               Ui.Pick(f.LST_METHOD, f.LST_METHOD.Items(0).ToString())
                               ' The axis now runs from 200 down to 100, so X = 50 lies past X2 on
                               ' the falling side.
                               f.DAT_X1.Text = "200" : f.DAT_X2.Text = "100" : f.DAT_X.Text = "50"
                               f.DAT_X1Y1.Text = "0.90" : f.DAT_X2Y1.Text = "0.95"
                               Ui.Click(f.CMD_CALC)
                               Return both & " / " & f.DAT_XY1.Text
                           End Function)
        ' The falling case: 0.90 + (50 − 200) × (0.95 − 0.90)/(100 − 200) = 0.975 in XY1.
        Assert.Equal("0.850 0.890 0.990 0.960 0.930 / 0.975", shown)
    End Sub

    <Fact>
    Public Sub InterpolationAndExtrapolationRefusePointsOnTheWrongSide()
        Dim i = Ui.Open(Of CalcInterpolate)(Function(m) m.mnu_util_interpolate)
        Dim x = Ui.Open(Of CalcExtrapolate)(Function(m) m.mnu_util_extrapolate)
        Dim n = Ui.Messages.Count
        Dim results = Ui.Get(Function()
                                 ' X = 250 is outside 100 to 200, which interpolation must refuse.
                                 Ui.Pick(i.LST_METHOD, "Single Value Interpolation - Calculate X Value")
                                 i.DAT_X1.Text = "100" : i.DAT_X2.Text = "200" : i.DAT_X.Text = "250" : i.DAT_X1Y1.Text = "1" : i.DAT_X2Y1.Text = "2"
                                 Ui.Click(i.CMD_CALC)
                                 ' Extrapolation is given X = 150, which lies between its points,
                                 ' and then X1 equal to X2; each Calculate must produce its own
                                 ' message.
                                 Ui.Pick(x.LST_METHOD, x.LST_METHOD.Items(0).ToString())
                                 x.DAT_X1.Text = "100" : x.DAT_X2.Text = "200" : x.DAT_X.Text = "150" : x.DAT_X1Y1.Text = "1" : x.DAT_X2Y1.Text = "2"
                                 Ui.Click(x.CMD_CALC)
                                 x.DAT_X2.Text = "100"
                                 Ui.Click(x.CMD_CALC)
                                 ' Nothing may appear before the button captions, so both DAT_XY1
                                 ' boxes must be empty after the refusals.
                                 Return i.DAT_XY1.Text & x.DAT_XY1.Text & i.CMD_CALC.Text & " " & x.CMD_CALC.Text
                             End Function)
        Assert.Equal("*** Ca&lculate *** *** Ca&lculate ***", results)
        ' One message for each refused Calculate, in the order the three clicks were made.
        Assert.Equal("Unacceptable X Value - X Must Be Between X1 And X2. | Unacceptable X Value - X Must Be Greater Than X2. | Unacceptable X1 Or X2 Value - The Values Cannot Be Equal.", MessagesSince(n))
    End Sub

    ''' <summary>
    ''' A 0.5 inch tap at 74.73 psia with a 5 psi drop; the flow box is blanked, so the window has a
    ''' flow to solve for.
    ''' </summary>
    Private Shared Sub FillTap(f As CalcTap)
        Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_D.Text = "0.5"
        Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_Q.Text = ""
        Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : f.DAT_P.Text = "74.73" : f.DAT_DP.Text = "5"
        Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
        Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_SHAPE.Text = "0.9"
        Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
    End Sub

    <Fact>
    Public Sub PipeTapFlowThroughTheTapAndTheTapForAFlow()
        ' The tap window needs base conditions for its Tb, Pb and gravity, so it is opened through
        ' the base button.
        Dim f = OpenWithBase(Of CalcTap)(Function(m) m.mnu_misc_tap)
        Dim shown = Ui.Get(Function()
                               ' The label chooses which quantity is solved; here it is the flow,
                               ' from the filled diameter.
                               Ui.Click(f.CALC_LBL_Q)
                               FillTap(f)
                               Ui.Click(f.CMD_CALC)
                               Dim q = f.DAT_Q.Text & " " & f.DAT_FLOW.Text & " " & f.DAT_VEL.Text
                               ' Solving for diameter next keeps the same pressures, and a typed
                               ' flow of 20000 cfh replaces the result just computed.
                               Ui.Click(f.CALC_LBL_D)
                               ' The diameter is blanked, so the shown diameter can only be the
                               ' newly solved one; flow goes as D², so D goes as √Q.
                               f.DAT_D.Text = "" : f.DAT_Q.Text = "20000"
                               Ui.Click(f.CMD_CALC)
                               Return q & " / " & f.DAT_D.Text & " " & f.DAT_FLOW.Text
                           End Function)
        ' Eq_Bean: Q = 685.68 D² Tb/(Pb √(G Tf)) · Y · √(P1² − P1 P2) · shape with Y = 1 − 0.41 ΔP/(P1 k): 5833.5 cfh;
        ' velocity = Q · Pb/P2 over the tap area = 251.0 ft/s; 20000 cfh needs √(20000/5833.5) · 0.5 in
        Assert.Equal("5833.524 Sub-Critical / Non-Choked 251.041 / 0.926 Sub-Critical / Non-Choked", shown)
        ' the typed inputs stay readable: an input box has the window background (it came out black)
        Assert.Equal(Drawing.SystemColors.Window.ToArgb(), Ui.Get(Function() f.DAT_Q.BackColor.ToArgb()))
    End Sub

    <Fact>
    Public Sub PipeTapChecksItsInputsAndStopsAtTheApiForGaugePressure()
        Dim f = OpenWithBase(Of CalcTap)(Function(m) m.mnu_misc_tap)
        ' The count is taken after opening, so only messages from this Calculate are compared.
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_Q)
                   FillTap(f)
                   ' A zero pressure drop must be refused before any flow is computed.
                   f.DAT_DP.Text = "0"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        ' An exact match, so the zero drop produces this one message and nothing else.
        Assert.Equal("Unacceptable Pressure Drop Value.", MessagesSince(n))
        ' With the base conditions' atmospheric method "None" a gauge pressure needs the licensed API.
        f = OpenWithBase(Of CalcTap)(Function(m) m.mnu_misc_tap, "None")
        n = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_Q)
                   FillTap(f)
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "60"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        ' EndsWith tolerates any earlier messages but requires these two to be the last ones, in
        ' this order.
        Assert.EndsWith("One Or More Portions Of The Selected Calculation Requires The Use Of The LantaNia API - The API Is Not Currently Available. | Unacceptable Atmospheric Pressure Value.", MessagesSince(n))
        ' Both the flow box and the flow-regime box must stay empty when the calculation stops.
        Assert.Equal("", Ui.Get(Function() f.DAT_Q.Text & f.DAT_FLOW.Text))
    End Sub

    Private Shared Sub FillVelocity(f As CalcVelocity)
        ' Diameter mode reads DAT_LST_D; the same 2.067 inch pipe is used for the Reynolds test as
        ' well.
        Ui.Pick(f.LST_METHOD, "Diameter Based")
        Ui.Pick(f.UNIT_LST_SUS, "Inches") : f.DAT_LST_D.Text = "2.067"
        Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_Q.Text = "10000"
        Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : f.DAT_P.Text = "64.73"
        Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
        Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
    End Sub

    <Fact>
    Public Sub VelocityFromTheFlowAndTheFlowFromTheVelocity()
        Dim f = OpenWithBase(Of CalcVelocity)(Function(m) m.mnu_misc_velocity)
        Dim shown = Ui.Get(Function()
                               ' Velocity is solved from the filled 10000 cfh flow.
                               Ui.Click(f.CALC_LBL_VEL)
                               FillVelocity(f)
                               Ui.Click(f.CMD_CALC)
                               Dim v = f.DAT_VEL.Text & " " & f.DAT_SONIC.Text & " " & f.DAT_FLOW.Text
                               Ui.Click(f.CALC_LBL_Q)
                               ' Solving for flow from 50 ft/s reuses the pipe, pressure and
                               ' temperature already filled.
                               f.DAT_VEL.Text = "50"
                               Ui.Click(f.CMD_CALC)
                               Return v & " | " & f.DAT_Q.Text
                           End Function)
        ' 10000 cfh at 14.73/64.73 through π/4 (2.067/12)² ft² = 27.126 ft/s; sonic √(k g R T/M) = 1395.8 ft/s;
        ' 50 ft/s carries 10000 · 50/27.126 cfh
        Assert.Equal("27.126 1395.758 Feet/sec Sub-Sonic Flow / Non-Choked / Sub-Critical", shown.Split("|"c)(0).Trim())
        ' Both numbers are rounded to whole units before comparing, so only the integer part of
        ' the flow is checked.
        Assert.Equal(18432.5, Num(shown.Split("|"c)(1).Trim()), 0)
        ' 1000000 cfh would run 2712.6 ft/s, so the velocity is held at sonic, here shown in metres/sec
        Dim choked = Ui.Get(Function()
                                Ui.Click(f.CALC_LBL_VEL)
                                f.DAT_Q.Text = "1000000" : Ui.Pick(f.UNIT_LST_VELUS, "Metres/sec")
                                Ui.Click(f.CMD_CALC)
                                Return f.DAT_VEL.Text & " " & f.DAT_FLOW.Text
                            End Function)
        ' 1395.758 ft/s × 0.3048 = 425.427 m/s, so the held sonic speed is shown in the newly
        ' chosen unit.
        Assert.Equal("425.427 Sonic / Choked / Critical", choked)
        ' Switched to area after Calculate, the same pipe's 21.649 cm sq (first area unit) solves again alike
        Dim area = Ui.Get(Function()
                              ' The area is typed before the method changes, so the switch has an
                              ' area ready in the first area unit; π/4 × (2.067 × 2.54)² = 21.649
                              ' cm².
                              f.DAT_A.Text = "21.649"
                              ' No Calculate follows, so the unchanged velocity and regime show
                              ' that the switch alone solved again.
                              Ui.Pick(f.LST_METHOD, "Area Based")
                              Return f.UNIT_LST_SUS.Text & " " & f.DAT_VEL.Text & " " & f.DAT_FLOW.Text
                          End Function)
        Assert.Equal("cm sq 425.427 Sonic / Choked / Critical", area)
    End Sub

    ''' <summary>
    ''' Velocity: a Save into a folder that does not exist is reported and the title does not name the
    ''' unwritten file; Close after an edit, answered Yes to saving, reports the failed write and stays open.
    ''' </summary>
    <Fact>
    Public Sub VelocitySaveThatCannotBeWrittenIsReported()
        Dim f = Ui.Open(Of CalcVelocity)(Function(m) m.mnu_misc_velocity)
        ' The lambda's Fahrenheit pick is the edit that gives Close something unsaved to ask
        ' about; the expected string is the window title, the three messages and whether the
        ' window is still open.
        Assert.Equal("Velocity | Error Saving Calculation File flow.vel. | Save Changes To Calculation File Before Closing. | Error Saving Calculation File flow.vel. | open: True",
                     Ui.SaveAndCloseUnwritable(f, f.CMD_SAVE, f.CMD_CLOSE, "flow.vel", Sub() Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")))
    End Sub

    <Fact>
    Public Sub ReynoldsNumberFromTheFlowAndTheDiameterFromTheNumber()
        Dim f = OpenWithBase(Of CalcReynolds)(Function(m) m.mnu_misc_reynolds)
        Dim shown = Ui.Get(Function()
                               Ui.Click(f.CALC_LBL_RE)
                               ' Same pipe, flow and state as the velocity test, so the 27.126
                               ' ft/s velocity must match there too.
                               Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_D.Text = "2.067"
                               Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_Q.Text = "10000"
                               Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : f.DAT_P.Text = "64.73"
                               Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
                               Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
                               Ui.Click(f.CMD_CALC)
                               Dim re = f.DAT_RE.Text & " " & f.DAT_VEL.Text
                               Ui.Click(f.CALC_LBL_D)
                               ' At a fixed flow Re goes as 1/D, so Re 100000 needs 2.067 ×
                               ' 136227/100000 = 2.816 in.
                               f.DAT_RE.Text = "100000"
                               Ui.Click(f.CMD_CALC)
                               Return re & " / " & f.DAT_LST_D.Text
                           End Function)
        ' Re = 0.01146 G Pb Q/(μ D Tb) with μ = 0.0103 cP · 0.000672 lbm/ft-s per cP: 136227; D for Re 100000 = 2.067 · 1.36227
        Assert.Equal("136227 27.126 / 2.816", shown)
    End Sub

    <Fact>
    Public Sub ReynoldsAndVelocityRefuseAMissingInput()
        ' Both windows are open at once, and their messages arrive in the order of the clicks.
        Dim r = OpenWithBase(Of CalcReynolds)(Function(m) m.mnu_misc_reynolds)
        Dim v = OpenWithBase(Of CalcVelocity)(Function(m) m.mnu_misc_velocity)
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(r.CALC_LBL_Q)
                   Ui.Pick(r.UNIT_LST_DUS, "Inches") : r.DAT_LST_D.Text = "2.067"
                   Ui.Pick(r.UNIT_LST_PUS, "Psi (Abs)") : r.DAT_P.Text = "64.73"
                   Ui.Pick(r.UNIT_LST_TUS, "Fahrenheit") : r.DAT_T.Text = "60"
                   ' The Reynolds number is blank while the flow is the quantity solved for, so
                   ' the window has no Re to work from.
                   r.DAT_RE.Text = ""
                   Ui.Click(r.CMD_CALC)
                   Ui.Click(v.CALC_LBL_VEL)
                   FillVelocity(v)
                   ' FillVelocity supplies a flow, and it is blanked afterwards so that flow is
                   ' the only missing input.
                   v.DAT_Q.Text = ""
                   Ui.Click(v.CMD_CALC)
               End Sub)
        ' One message from each window, Reynolds first, following the click order.
        Assert.Equal("Unacceptable Reynolds Number Value. | Unacceptable Flow Rate Value.", MessagesSince(n))
        ' No result is computed: the fields keep the blank or 0 they opened with.
        Assert.All(Ui.Get(Function() {r.DAT_Q.Text, r.DAT_VEL.Text, v.DAT_VEL.Text, v.DAT_FLOW.Text}), Sub(t) Assert.Equal(0.0, Val(t)))
    End Sub

    ''' <summary>
    ''' Inches and feet are chosen so the hand values work in feet: a 12 inch width is 1 ft and 120
    ''' inches is 10 ft.
    ''' </summary>
    Private Shared Sub FillVolume(f As CalcVolume, shape As String, diameter As String, length As String)
        Ui.Pick(f.LST_SHAPE, shape)
        Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_WIDTH.Text = diameter
        Ui.Pick(f.UNIT_LST_LUS, "Feet") : f.DAT_LENGTH.Text = length
        Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
        ' DAT_Z gets 14.73 psia, the same figure as the base pressure.
        Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
        Ui.Pick(f.UNIT_LST_VOLUS, "Cf")
    End Sub

    <Fact>
    Public Sub ContainerVolumeOfAPipeAndOfASphere()
        Dim f = OpenWithBase(Of CalcVolume)(Function(m) m.mnu_misc_volume)
        Dim shown = Ui.Get(Function()
                               ' A gauge fill pressure of 50 psi has 14.73 added for atmosphere,
                               ' so the filled volume is 78.540 × 64.73/14.73.
                               FillVolume(f, "Circular Pipe/Tube/Duct", "12", "100")
                               Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "50"
                               Ui.Click(f.CMD_CALC)
                               Dim pipe = f.DAT_VEMPTY.Text & " " & f.DAT_VFULL.Text
                               ' an absolute filled pressure takes no atmospheric pressure on top
                               FillVolume(f, "Spherical Tank", "120", "")
                               ' Given as 64.73 psia, the sphere's fill matches the pipe's ratio
                               ' without any addition.
                               Ui.Pick(f.UNIT_LST_PUS, "Psi (Abs)") : f.DAT_P.Text = "64.73"
                               Ui.Click(f.CMD_CALC)
                               Return pipe & " / " & f.DAT_VEMPTY.Text & " " & f.DAT_VFULL.Text
                           End Function)
        ' π/4 · 1² · 100 = 78.540 cf, filled at (50 + 14.73)/14.73; sphere π/6 · 10³ = 523.599 cf at 64.73/14.73
        Assert.Equal("78.540 345.138 Cf / 523.599 2300.920 Cf", shown)
    End Sub

    <Fact>
    Public Sub ContainerVolumeRefusesAMissingLength()
        Dim f = OpenWithBase(Of CalcVolume)(Function(m) m.mnu_misc_volume)
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   ' A flat-ended cylinder needs a length, which is left blank here.
                   FillVolume(f, "Cylindrical Tank With Flat Ends", "48", "")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "50"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        ' Exactly one message is added, naming the missing length.
        Assert.Equal("Unacceptable Length/Height Value.", MessagesSince(n))
        ' Neither volume box may be filled when the length is refused.
        Assert.Equal("", Ui.Get(Function() f.DAT_VEMPTY.Text & f.DAT_VFULL.Text))
    End Sub
End Class
