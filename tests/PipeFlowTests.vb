Imports LantaNia

''' <summary>
''' The Pipe menu's flow windows: Pipe Flow, Service Line Sizing, Blowdown Time, Volume, Fill Time,
''' Vent Time and Purging &amp; Clearing, with the shipped base conditions (14.73 psia, 60 F, SG 0.6,
''' atmospheric pressure entered in the window, Z = 1) and the shipped pipe, fitting and EFV tables.
''' Pipe 4 STL S40 has an inside diameter of 4.026 in, 2 STL S40 of 2.067 in.
''' </summary>
Public Class PipeFlowTests
    Inherits UiTest
    Private Const TB As Double = 519.67, PB As Double = 14.73, SG As Double = 0.6

    ''' <summary>The code's Weymouth equation: Q (scfh) = 1312.5 Tb/Pb ((P1² - P2²) / (L G Tf Z))^0.5 D^2.667, L in ft, D in in.</summary>
    Private Shared Function Weymouth(d As Double, l As Double, p1 As Double, p2 As Double) As Double
        Return 1312.5 * TB / PB * Math.Sqrt((p1 * p1 - p2 * p2) / (l * SG * TB)) * d ^ 2.667
    End Function

    ''' <summary>Volume of a pipe in cubic feet at base conditions: pi/4 (D/12)² L Pa/Pb (60 F).</summary>
    Private Shared Function Volume(d As Double, l As Double, pa As Double) As Double
        Return Math.PI / 4 * (d / 12) ^ 2 * l * pa / PB
    End Function

    ''' <summary>Answers the Piping Components dialog as a user adds a pipe: size/type, length, length units, Add.</summary>
    Private Shared Function Piping(code As String, length As String, units As String) As Func(Of Form, String, Boolean)
        Return Function(f, words)
                   Dim s = TryCast(f, SetComponent)
                   If s Is Nothing Then Return False
                   s.TB.SelectedIndex = 0
                   Ui.Pick(s.LST_CODE_PIPE, code) : s.DAT_LENGTH.Text = length : Ui.Pick(s.LST_LUS, units)
                   Ui.Click(s.CMD_ADD)
                   Return True
               End Function
    End Function

    ''' <summary>Pipe Fill of miles of 4 STL S40 from 0 to 90 psig through feet of the service from a 100 psig
    ''' supply at 60 F, Weymouth, solved for the time in seconds.</summary>
    Private Shared Function FillFor90Psig(miles As String, service As String, feet As String) As CalcPipeFill
        Dim f = Ui.Open(Of CalcPipeFill)(Function(m) m.mnu_pipe_fill)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CLR1) : Ui.Click(f.CMD_CLR2)
                   f.CK_ATMOP.Checked = False : f.CK_SUPP.Checked = False
               End Sub)
        AddPiping(f.CMD_ADD1, "4 STL S40", miles, "Miles")
        AddPiping(f.CMD_ADD2, service, feet, "Feet")
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "100" : f.DAT_PI.Text = "0" : f.DAT_PF.Text = "90"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
                   Ui.Pick(f.LST_EQ, "Weymouth") : Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_EFF.Text = "1"
                   Ui.Pick(f.UNIT_LST_TIMEUS, "Seconds") : Ui.Pick(f.UNIT_LST_VOLUS, "Cf")
                   Ui.Click(f.CALC_LBL_TIME)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Return f
    End Function

    Private Shared Sub AddPiping(add As Button, code As String, length As String, units As String)
        Ui.Responder = Piping(code, length, units)
        Ui.Run(Sub() Ui.Click(add))
        Ui.Responder = Nothing
    End Sub

    Private Shared Function Num(c As Control) As Double
        Return CDbl(Ui.Get(Function() c.Text).Split(" "c)(0))
    End Function

    Private Shared Sub FillPipeFlow(f As CalcPipeFlow)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CLR)
                   Ui.Pick(f.LST_METHOD, "Weymouth") : Ui.Pick(f.LST_H_METHOD, "None") : f.CK_JT.Checked = False
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_D.Text = "4.026"
                   Ui.Pick(f.UNIT_LST_LUS, "Miles") : f.DAT_L.Text = "1"
                   Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_E.Text = "1"
                   Ui.Pick(f.UNIT_LST_QUS, "Mcfd")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P1.Text = "100" : f.DAT_P2.Text = "90"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z1.Text = "14.73" : f.DAT_Z2.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T1.Text = "60" : f.DAT_T2.Text = "60"
                   Ui.Click(f.CALC_LBL_Q)
               End Sub)
    End Sub

    ''' <summary>4.026 in, 1 mile, 100 to 90 psig: Weymouth Q = 1665.16 Mcfd.</summary>
    <Fact>
    Public Sub PipeFlowGivesTheWeymouthFlowForATypedDiameter()
        Dim f = Ui.Open(Of CalcPipeFlow)(Function(m) m.mnu_pipe_flow)
        FillPipeFlow(f)
        Ui.Run(Sub() Ui.Click(f.CMD_CALC))
        Assert.Equal(Weymouth(4.026, 5280, 114.73, 104.73) * 24 / 1000, Num(f.DAT_Q), 0)
        Assert.Equal("10.000 Psi", Ui.Get(Function() f.DAT_DP.Text))
    End Sub

    ''' <summary>
    ''' 100 ft of 2 STL S40 added to 4.026 in pipe shows its equivalent length 100 (4.026/2.067)^5 ft =
    ''' 0.531 mi; the calculation then runs at 2.067 in over 5280 (2.067/4.026)^5 + 100 ft. Insert puts
    ''' a component above the selected one, Delete removes the selected one, Clear empties the list,
    ''' and Swap exchanges the inlet and outlet conditions.
    ''' </summary>
    <Fact>
    Public Sub PipeFlowComponentListAddsInsertsDeletesClearsAndSwapExchangesTheEnds()
        Dim f = Ui.Open(Of CalcPipeFlow)(Function(m) m.mnu_pipe_flow)
        FillPipeFlow(f)
        AddPiping(f.CMD_ADD, "2 STL S40", "100", "Feet")
        Assert.Equal(0.5309, Num(f.DAT_L_ADD), 3)
        Assert.Equal("Other Data (1)", Ui.Get(Function() f.TB_OTHER.Text))
        Ui.Run(Sub() Ui.Click(f.CMD_CALC))
        Assert.Equal(Weymouth(2.067, 5280 * (2.067 / 4.026) ^ 5 + 100, 114.73, 104.73) * 24 / 1000, Num(f.DAT_Q), 0)

        Ui.Run(Sub() f.COMP.SelectedIndex = 0)
        Ui.Responder = Piping("3 STL S40", "10", "Feet")
        Ui.Run(Sub() Ui.Click(f.CMD_INS))
        Ui.Responder = Nothing
        Assert.Equal({"P: 3 STL S40  L: 10 Feet", "P: 2 STL S40  L: 100 Feet"}, Ui.Get(Function() f.COMP.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()))
        Assert.Equal("Other Data (2)", Ui.Get(Function() f.TB_OTHER.Text))
        Ui.Run(Sub()
                   f.COMP.SelectedIndex = 1
                   Ui.Click(f.CMD_DEL)
               End Sub)
        Assert.Equal({"P: 3 STL S40  L: 10 Feet"}, Ui.Get(Function() f.COMP.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()))
        Assert.Equal("Other Data (1)", Ui.Get(Function() f.TB_OTHER.Text))
        Ui.Run(Sub() Ui.Click(f.CMD_CLR))
        Assert.Equal(0, Ui.Get(Function() f.COMP.Items.Count))
        Assert.Equal("Other Data", Ui.Get(Function() f.TB_OTHER.Text))

        Ui.Run(Sub()
                   f.DAT_T2.Text = "50"
                   Ui.Click(f.CMD_SWAP)
               End Sub)
        Assert.Equal({"90", "100", "50", "60"}, Ui.Get(Function() {f.DAT_P1.Text, f.DAT_P2.Text, f.DAT_T1.Text, f.DAT_T2.Text}))
    End Sub

    ''' <summary>Pipe Flow's own checks: an empty length, an outlet above the inlet, equal pressures.</summary>
    <Fact>
    Public Sub PipeFlowRefusesAMissingLengthAndOutOfOrderPressures()
        Dim f = Ui.Open(Of CalcPipeFlow)(Function(m) m.mnu_pipe_flow)
        FillPipeFlow(f)
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   f.DAT_L.Text = ""
                   Ui.Click(f.CMD_CALC)
                   f.DAT_L.Text = "1" : f.DAT_P2.Text = "110"
                   Ui.Click(f.CMD_CALC)
                   f.DAT_P2.Text = "100"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal({"Unacceptable Length Value.", "Inlet Pressure Must Be Greater Than Outlet Pressure.", "Pressure Cannot Be Equal."}, Ui.Messages.Skip(n).ToArray())
        Assert.Equal("", Ui.Get(Function() f.DAT_DP.Text))
    End Sub

    Private Shared Sub FillService(f As CalcService)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CLR)
                   Ui.Pick(f.DAT_LST_EQ, "Weymouth")
                   Ui.Pick(f.DAT_LST_TAP, "None") : Ui.Pick(f.DAT_LST_EFV, "None") : Ui.Pick(f.DAT_LST_RISER, "None")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_PS.Text = "60" : f.DAT_PD.Text = "50"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_ZS.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
                   Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_E.Text = "1"
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_D.Text = "1.049"
                   Ui.Pick(f.UNIT_LST_LUS, "Feet") : f.DAT_L.Text = "100"
                   Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec") : f.DAT_VEL.Text = "100"
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
               End Sub)
    End Sub

    ''' <summary>1.049 in, 100 ft, 60 to 50 psig, no tap, EFV or riser: Weymouth load = 11125.5 cfh.</summary>
    <Fact>
    Public Sub ServiceLineGivesTheWeymouthLoadForATypedDiameter()
        Dim f = Ui.Open(Of CalcService)(Function(m) m.mnu_pipe_service)
        FillService(f)
        Ui.Run(Sub() Ui.Click(f.CMD_CALC))
        Assert.Equal(Weymouth(1.049, 100, 74.73, 64.73), Num(f.DAT_Q), 0)
        Assert.Equal("*Not Calculated*", Ui.Get(Function() f.DAT_MINTRIP.Text))
    End Sub

    ''' <summary>
    ''' Solved for the diameter (sized by the 100 ft/s velocity) over a 0.5 in left in its box, the
    ''' minimum severed-line load is the one of the sized line, as when that size is typed and the
    ''' load solved.
    ''' </summary>
    <Fact>
    Public Sub ServiceLineSolvedForTheDiameterGivesTheSeveredLoadOfTheSizedLine()
        Dim f = Ui.Open(Of CalcService)(Function(m) m.mnu_pipe_service)
        FillService(f)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CALC)
                   Ui.Click(f.CALC_LBL_D) : f.DAT_LST_D.Text = "0.5"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim sized = Ui.Get(Function() f.DAT_LST_D.Text), severed = Num(f.DAT_QMIN_SEV)
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_Q) : f.DAT_LST_D.Text = sized
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim load = Num(f.DAT_QMIN_SEV)
        Assert.Equal(load, severed, load * 0.005)
    End Sub

    ''' <summary>
    ''' A tap, an EFV (UMAC 1 CTS 1000, whose table trips between 750 and 3200 cfh), a riser and two
    ''' elbows from the fittings list add equivalent length and lower the load, and the EFV's trip
    ''' points, reset time and protected length are shown.
    ''' </summary>
    <Fact>
    Public Sub ServiceLineTapEfvRiserAndFittingsAddLengthAndShowTheEfvValues()
        Dim f = Ui.Open(Of CalcService)(Function(m) m.mnu_pipe_service)
        FillService(f)
        Ui.Responder = Function(d, words)
                           Dim s = TryCast(d, SetComponent)
                           If s Is Nothing Then Return False
                           s.TB.SelectedIndex = 1
                           Ui.Pick(s.LST_FIT, "3/4 PE ELL 90") : s.DAT_LST_QUANT.Text = "2"
                           Ui.Click(s.CMD_ADD)
                           Return True
                       End Function
        Ui.Run(Sub() Ui.Click(f.CMD_ADD))
        Ui.Responder = Nothing
        Ui.Run(Sub()
                   Ui.Pick(f.DAT_LST_TAP, "1 PE TAPPING TEE") : Ui.Pick(f.DAT_LST_EFV, "UMAC 1 CTS 1000")
                   Ui.Pick(f.DAT_LST_RISER, "1 PE ANODELESS RISER")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal({"F: 3/4 PE ELL 90  Qty: 2"}, Ui.Get(Function() f.COMP_FIT.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()))
        Assert.True(Num(f.DAT_EQL) > 0)
        Assert.True(Num(f.DAT_Q) < Weymouth(1.049, 100, 74.73, 64.73))
        Dim minTrip = Num(f.DAT_MINTRIP), maxTrip = Num(f.DAT_MAXTRIP)
        Assert.InRange(minTrip, 750, 3200)
        Assert.True(maxTrip > minTrip)
        Assert.EndsWith(" Seconds", Ui.Get(Function() f.DAT_RESET_EFV.Text))
        Assert.True(Num(f.DAT_LMAX) > 0)
    End Sub

    ''' <summary>
    ''' 1 mile of 4.026 in pipe blown down from 100 to 0 psig through a 2.067 in stack, choke factor 1:
    ''' Walworth t = 0.0588 (100^(1/3) - 0) 4.026² 0.6^0.5 1 / 2.067² = 0.80202 min = 48.12 s; vented
    ''' 3168.88 cf, remaining 466.78 cf.
    ''' </summary>
    <Fact>
    Public Sub BlowdownTimeFollowsWalworth()
        Dim f = Ui.Open(Of CalcBlowDown)(Function(m) m.mnu_pipe_blowdown)
        Ui.Run(Sub() Ui.Click(f.CMD_CLRSEG))
        AddPiping(f.CMD_ADD, "4 STL S40", "1", "Miles")
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_PI.Text = "100" : f.DAT_PF.Text = "0"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.DAT_LST_DIN, "2 STL S40") : f.CK_D2.Checked = False
                   Ui.Pick(f.DAT_LST_CHOKE, "1.0 - Full Port Ball Valve")
                   Ui.Pick(f.UNIT_LST_TIMEUS, "Seconds") : Ui.Pick(f.UNIT_LST_VOLUS, "Cf")
                   Ui.Click(f.CALC_LBL_TIME)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(0.0588 * 100 ^ (1 / 3) * 4.026 ^ 2 * Math.Sqrt(SG) / 2.067 ^ 2 * 60, Num(f.DAT_TIME), 1)
        Assert.Equal(Volume(4.026, 5280, 114.73) - Volume(4.026, 5280, 14.73), Num(f.DAT_VOLOUT), 0)
        Assert.Equal(Volume(4.026, 5280, 14.73), Num(f.DAT_VOLREM), 0)
    End Sub

    ''' <summary>
    ''' A calculation solved for the final pressure, as saved and kept in the older GC50 layout (the same fields after
    ''' two skip counts), opens with the final pressure marked as the solved field (its label underlined) and the
    ''' initial one open for entry.
    ''' </summary>
    <Fact>
    Public Sub BlowdownOlderLayoutFileOpensWithItsSolvedField()
        Dim f = Ui.Open(Of CalcBlowDown)(Function(m) m.mnu_pipe_blowdown)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_PI.Text = "100" : f.DAT_TIME.Text = "30"
                   Ui.Click(f.CALC_LBL_PF)
               End Sub)
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "blowdown-" & Guid.NewGuid().ToString("N") & ".bld")
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
        Ui.Run(Sub() Ui.Click(f.CMD_SAVE))
        Dim lines = IO.File.ReadAllLines(file).ToList()
        For Each header In {"GC61_BLD", "GC50_BLD"}
            If header = "GC50_BLD" Then
                lines(0) = "GC50_BLD"
                lines.InsertRange(2, {"99", "-1"})
                IO.File.WriteAllLines(file, lines)
            End If
            Dim g = Ui.Open(Of CalcBlowDown)(Function(m) m.mnu_pipe_blowdown)
            Assert.Equal("Open", Ui.OpenFile(g.CMD_OPEN, file))
            Assert.Equal({"100", "30", "True", "False", "True", "False"}, Ui.Get(Function() {g.DAT_PI.Text, g.DAT_TIME.Text, CStr(g.DAT_PF.ReadOnly), CStr(g.DAT_PI.ReadOnly),
                                                                                     CStr(g.CALC_LBL_PF.Font.Underline), CStr(g.CALC_LBL_PI.Font.Underline)}))
        Next
    End Sub

    ''' <summary>
    ''' 1 mile of 4.026 in pipe at 100 psig: empty 466.78 cf, filled 466.78 x 114.73/14.73 = 3635.66 cf.
    ''' The gas in it weighs its physical volume times its density, 0.6 x 0.07653 lb/cf (air at 14.73
    ''' psia, 60 F) x 114.73/14.73 = 0.35764 lb/cf: 466.78 x 0.35764 = 166.94 lb = 166.94/2.2046 = 75.72 kg.
    ''' With GPSA in Base Conditions it weighs ZB/ZF more: Zb = 1/(1 + 0.0002 x 14.73) = 0.99706 and
    ''' 1/Z = 1 + 114.73 x 344400 x 10^(1.785 x 0.6) / 519.67^3.825 = 1.019004, so 76.93 kg.
    ''' </summary>
    <Fact>
    Public Sub VolumeGivesTheSegmentVolumeEmptyAndPacked()
        Dim f = Ui.Open(Of CalcPipeVolume)(Function(m) m.mnu_pipe_volume)
        Ui.Run(Sub() Ui.Click(f.CMD_CLR))
        AddPiping(f.CMD_ADD, "4 STL S40", "1", "Miles")
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_LUS, "Feet") : Ui.Pick(f.UNIT_LST_VOLUS, "Cf")
                   Ui.Pick(f.UNIT_LST_WTUS, "Lb - Pounds")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(Volume(4.026, 5280, 14.73), Num(f.DAT_EMPTYVOL), 1)
        Assert.Equal(Volume(4.026, 5280, 114.73), Num(f.DAT_FULLVOL), 0)
        Assert.Equal("5280.000 Feet of 4.026 Inches Diameter Pipe", Ui.Get(Function() f.DAT_PIPE.Text))
        Assert.Equal(Volume(4.026, 5280, 114.73) * SG * 0.07653, Num(f.DAT_WEIGHT), 1)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_WTUS, "Kilograms")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(Volume(4.026, 5280, 114.73) * SG * 0.07653 / 2.2046, Num(f.DAT_WEIGHT), 1)
        Ui.Responder = GasPropertiesTests.BaseConditionsWith("None", "GPSA")
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Ui.Responder = Nothing
        Ui.Run(Sub() Ui.Click(f.CMD_CALC))
        Assert.Equal(Volume(4.026, 5280, 114.73) * SG * 0.07653 / 2.2046 * 0.99706 * 1.019004, Num(f.DAT_WEIGHT), 1)
    End Sub

    ''' <summary>
    ''' Pipe Volume: a Save into a folder that does not exist is reported and the title does not name the
    ''' unwritten file; after an edit, Close answered Yes reports it again and keeps the window.
    ''' </summary>
    <Fact>
    Public Sub VolumeSaveThatCannotBeWrittenIsReported()
        Dim f = Ui.Open(Of CalcPipeVolume)(Function(m) m.mnu_pipe_volume)
        Assert.Equal("Pipe Volume | Error Saving Calculation File volume.pvl. | Save Changes To Calculation File Before Closing. | Error Saving Calculation File volume.pvl. | open: True",
                     Ui.SaveAndCloseUnwritable(f, f.CMD_SAVE, f.CMD_CLOSE, "volume.pvl", Sub() Ui.Click(f.CMD_CLR)))
    End Sub

    Private Shared Function ProfileShown() As Boolean
        Return Ui.Get(Function()
                          Dim p = Application.OpenForms.OfType(Of View_Profile)().FirstOrDefault()
                          Dim shown = p IsNot Nothing AndAlso p.Visible
                          If p IsNot Nothing Then p.Close()
                          Return shown
                      End Function)
    End Function

    ''' <summary>
    ''' 1 mile of 4.026 in pipe filled from 0 to 90 psig through 10 ft of 2.067 in from a 100 psig
    ''' supply: the volume goes from 466.78 to 466.78 x 104.73/14.73 = 3318.77 cf; solving the final
    ''' pressure for the time found gives back 90 psig; the results plot opens.
    ''' </summary>
    <Fact>
    Public Sub FillTimeFillsTheSegmentAndPlotsIt()
        Dim f = FillFor90Psig("1", "2 STL S40", "10")
        Assert.Equal(Volume(4.026, 5280, 14.73), Num(f.DAT_VI), 0)
        Assert.Equal(Volume(4.026, 5280, 104.73), Num(f.DAT_VF), 0)
        Assert.True(Num(f.DAT_TIME) > 0)
        Ui.Run(Sub() Ui.Click(f.CMD_PLOT))
        Assert.True(ProfileShown())
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_PF)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(90, Num(f.DAT_PF), 0)
    End Sub

    ''' <summary>
    ''' 20 miles of 4.026 in pipe filled from 0 to 90 psig through 100 ft of 0.824 in (3/4 STL S40) takes
    ''' more than 10000 one-second steps: the plot still covers the whole fill, up to the time found, in
    ''' seconds and psi.
    ''' </summary>
    <Fact>
    Public Sub FillTimePlotCoversAFillOfMoreThanTenThousandSteps()
        Dim f = FillFor90Psig("20", "3/4 STL S40", "100")
        Ui.Run(Sub() Ui.Click(f.CMD_PLOT))
        Assert.True(Num(f.DAT_TIME) > 10000)
        Dim plot = Ui.Get(Function()
                              Dim p = Application.OpenForms.OfType(Of View_Profile)().First()
                              Dim shown = Function(name As String) Convert.ToString(GetType(View_Profile).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p))
                              Dim axes = {shown("X_MAX"), shown("TXT_XUS"), shown("TXT_PUS")}
                              p.Close()
                              Return axes
                          End Function)
        Assert.Equal({Num(f.DAT_TIME).ToString(), "Seconds", "Psi"}, plot)
    End Sub

    ''' <summary>
    ''' 1 mile of 4.026 in pipe vented from 100 to 0 psig through 10 ft of 2.067 in: 3635.66 cf down to
    ''' 466.78 cf; solving the final pressure for the time found gives back 0 psig; the plot opens.
    ''' </summary>
    <Fact>
    Public Sub VentTimeVentsTheSegmentAndPlotsIt()
        Dim f = Ui.Open(Of CalcPipeVent)(Function(m) m.mnu_pipe_vent)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CLR1) : Ui.Click(f.CMD_CLR2)
                   f.CK_POUT.Checked = False : f.CK_PF.Checked = False
               End Sub)
        AddPiping(f.CMD_ADD1, "4 STL S40", "1", "Miles")
        AddPiping(f.CMD_ADD2, "2 STL S40", "10", "Feet")
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_PIN.Text = "100" : f.DAT_PF.Text = "0" : f.DAT_POUT.Text = "0"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
                   Ui.Pick(f.DAT_LST_EQ, "Weymouth") : Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_E.Text = "1" : f.DAT_N.Text = "1"
                   Ui.Pick(f.UNIT_LST_TIMEUS, "Seconds") : Ui.Pick(f.UNIT_LST_VOLUS, "Cf")
                   Ui.Click(f.CALC_LBL_TIME)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(Volume(4.026, 5280, 114.73), Num(f.DAT_VOLIN), 0)
        Assert.Equal(Volume(4.026, 5280, 14.73), Num(f.DAT_VOLF), 0)
        Assert.True(Num(f.DAT_TIME) > 0)
        Ui.Run(Sub() Ui.Click(f.CMD_PLOT))
        Assert.True(ProfileShown())
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_PF)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(0, Num(f.DAT_PF), 0)
    End Sub

    ''' <summary>
    ''' Purging 1 mile of 4.026 in pipe of air with gas at the stratification velocity, one volume
    ''' exchange, 100 % displacement efficiency, venting through 10 ft of 2.067 in to atmosphere: the
    ''' initial content is 466.8 cf, the purge time is the length over the minimum pipe velocity.
    ''' Purging with nitrogen shows no flame speed; the print shows the extended time entered.
    ''' </summary>
    <Fact>
    Public Sub PurgeGivesTheInitialContentVelocityAndTime()
        Dim f = Ui.Open(Of CalcPipePurge)(Function(m) m.mnu_pipe_purge)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CLR1) : Ui.Click(f.CMD_CLR2)
               End Sub)
        AddPiping(f.CMD_ADD1, "4 STL S40", "1", "Miles")
        AddPiping(f.CMD_ADD2, "2 STL S40", "10", "Feet")
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Minimum Purge Velocity Based On Stratification Velocity")
                   f.CK_ATMOP.Checked = False : Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_POUT.Text = "0"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_T.Text = "60"
                   Ui.Pick(f.LST_EQ, "Weymouth") : Ui.Pick(f.UNIT_LST_EUS, "Decimal") : f.DAT_EPIPE.Text = "1" : f.DAT_EVENT.Text = "1"
                   f.DAT_NUM.Text = "1" : f.DAT_DEFF.Text = "100" : f.DAT_VSF.Text = "1" : f.DAT_SLUG.Text = "0"
                   f.OPT_AIRI.Checked = True : f.OPT_GASP.Checked = True : f.OPT_VOLEX.Checked = True : f.DAT_VOLEX.Text = "1"
                   Ui.Pick(f.UNIT_LST_TIMEUS, "Minutes") : Ui.Pick(f.UNIT_LST_VOLUS, "Cf") : Ui.Pick(f.UNIT_LST_QUS, "Mcfh")
                   Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec") : Ui.Pick(f.UNIT_LST_LUS, "Feet")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim lines = Ui.Get(Function() f.DAT_CALC.Text).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).ToList()
        Dim value = Function(label As String) CDbl(lines.First(Function(l) l.StartsWith(label & " = ")).Substring(label.Length + 3).Split(" "c)(0))
        Assert.Equal(Volume(4.026, 5280, 14.73), value("Volume Of Initial Content In The Pipe Segment"), 0)
        Dim velocity = value("Calculated Minimum Pipe Velocity")
        Assert.Equal(value("Desired Minimum Pipe Velocity"), velocity, 2)
        Assert.Equal(5280 / velocity / 60, value("Minimum Purge Time"), 0)
        ' Gas burns, nitrogen (gravity 0.967) purging air does not: no flame speed is estimated.
        Assert.True(value("Estimated Flame Speed") > 0)
        Ui.Run(Sub()
                   f.OPT_NP.Checked = True
                   Ui.Click(f.CMD_CALC)
               End Sub)
        lines = Ui.Get(Function() f.DAT_CALC.Text).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).ToList()
        Assert.Equal(0.0, value("Estimated Flame Speed"))
        ' The printed margin is the extended time the user entered when that option is chosen.
        Ui.Run(Sub()
                   f.OPT_TIME.Checked = True : f.DAT_TIME.Text = "150"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim printed = SharedFeatureTests.Printed(Function() f.CMD_PRINT)
        Assert.Matches("Extended Time Duration: +150 %", printed)
        ' The results print whole, line by line.
        Assert.Matches("Minimum Purge Time = [\d.]+ Minutes", printed)
    End Sub

    ''' <summary>
    ''' The velocity search, which the method list no longer offers, purging air from 100 ft of 4.026 in
    ''' pipe with nitrogen at 2 minutes per mile: the report gives the 44 ft/sec it aimed at.
    ''' </summary>
    <Fact>
    Public Sub PurgeVelocitySearchReportsTheVelocityAimedAt()
        Dim f = Ui.Open(Of CalcPipePurge)(Function(m) m.mnu_pipe_purge)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CLR1) : Ui.Click(f.CMD_CLR2)
               End Sub)
        AddPiping(f.CMD_ADD1, "4 STL S40", "100", "Feet")
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
                   f.Calc_Purge_Bean_Vel(2S, 4S, 4.026F, 100.0F, 1.0F, 0.0018F, 519.67F, 0.0F, 2.067F, 10.0F, 1.0F, 0.0018F, 14.73F, 519.67F,
                                         0.967F, 0.000012F, 1.4F, 1.0F, 0.000012F, 1.4F, 14.73F, 0S, "", 0.0F, 0.0R, 0.0R, 0.0F, 0S, 1S, 1.0F, 1.0F, 0.0F, 1.0F, 0.0F)
               End Sub)
        Assert.Equal("Minimum Allowed Velocity = 44.0 Feet/sec", Ui.Get(Function() f.DAT_CALC.Text).Split({vbCrLf}, StringSplitOptions.None).Single(Function(l) l.Contains("Allowed")).Trim())
    End Sub

    ''' <summary>
    ''' The older search, which no window calls, with the inlet given (style 3) at 500 psig into 100 ft of
    ''' 4.026 in pipe venting through a 2 in stack: both velocities pass the sonic velocity, so each is
    ''' limited to it and marked, and the result says so.
    ''' </summary>
    <Fact>
    Public Sub PurgeOldSearchLimitsPipeAndStackToSonic()
        Dim f = Ui.Open(Of CalcPipePurge)(Function(m) m.mnu_pipe_purge)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_CLR1) : Ui.Click(f.CMD_CLR2)
               End Sub)
        AddPiping(f.CMD_ADD1, "4 STL S40", "100", "Feet")
        AddPiping(f.CMD_ADD2, "2 STL S40", "10", "Feet")
        Dim status = Ui.Get(Function()
                                Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec")
                                Return f.Calc_Purge_Bean_OLD(3S, 4S, 4.026F, 100.0F, 1.0F, 0.0018F, 519.67F, 0.0F, 2.067F, 10.0F, 1.0F, 0.0018F, 14.73F, 519.67F,
                                         0.967F, 0.000012F, 1.4F, 1.0F, 0.000012F, 1.4F, 14.73F, 0S, "", 0.0F, 0.0R, 0.0R, 0.0F, 0S, 1S, 1.0F, 1.0F, 0.0F, 1.0F, 500.0F)
                            End Function)
        Dim lines = Ui.Get(Function() f.DAT_CALC.Text).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).ToList()
        Dim sonic = lines.Single(Function(l) l.StartsWith("Estimated Sonic Velocity")).Split("="c)(1)
        Assert.Equal(sonic, lines.Single(Function(l) l.StartsWith("Maximum Pipe Velocity")).Split("="c)(1))
        Assert.Equal(sonic, lines.Single(Function(l) l.StartsWith("Maximum Stack Velocity")).Split("="c)(1))
        Assert.Contains("*** Pipe Velocity Limited To Sonic Velocity", lines)
        Assert.Contains("*** Stack Velocity Limited To Sonic Velocity", lines)
        Assert.Equal(-6S, status)
    End Sub

    ''' <summary>
    ''' Purging: a Save into a folder that does not exist is reported and the title does not name the
    ''' unwritten file; Close after an edit, answered Yes to saving, reports the failed write and stays open.
    ''' </summary>
    <Fact>
    Public Sub PurgeSaveThatCannotBeWrittenIsReported()
        Dim f = Ui.Open(Of CalcPipePurge)(Function(m) m.mnu_pipe_purge)
        Assert.Equal("Pipe Purging & Clearing | Error Saving Calculation File x.prg. | Save Changes To Calculation File Before Closing. | Error Saving Calculation File x.prg. | open: True",
                     Ui.SaveAndCloseUnwritable(f, f.CMD_SAVE, f.CMD_CLOSE, "x.prg", Sub() f.CK_ATMOP.Checked = Not f.CK_ATMOP.Checked))
    End Sub

    ''' <summary>The segment windows' own checks: a final pressure above the initial one, no segments, no vents.</summary>
    <Fact>
    Public Sub SegmentWindowsRefuseRisingPressureMissingSegmentsAndNoVents()
        Dim b = Ui.Open(Of CalcBlowDown)(Function(m) m.mnu_pipe_blowdown)
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(b.CMD_CLRSEG)
                   Ui.Pick(b.UNIT_LST_PUS, "Psi") : b.DAT_PI.Text = "100" : b.DAT_PF.Text = "150"
                   Ui.Pick(b.UNIT_LST_ZUS, "Psi (Abs)") : b.DAT_Z.Text = "14.73" : b.DAT_T.Text = "60"
                   Ui.Pick(b.UNIT_LST_DUS, "Inches") : Ui.Pick(b.DAT_LST_DIN, "2 STL S40") : b.CK_D2.Checked = False
                   Ui.Pick(b.DAT_LST_CHOKE, "1.0 - Full Port Ball Valve")
                   Ui.Click(b.CALC_LBL_TIME)
                   Ui.Click(b.CMD_CALC)
                   b.DAT_PF.Text = "0"
                   Ui.Click(b.CMD_CALC)
               End Sub)
        Dim v = Ui.Open(Of CalcPipeVent)(Function(m) m.mnu_pipe_vent)
        Ui.Run(Sub()
                   Ui.Click(v.CALC_LBL_TIME)
                   v.DAT_N.Text = "0"
                   Ui.Click(v.CMD_CALC)
               End Sub)
        Assert.Equal({"Final Pressure Must Be Less Than Initial Pressure.", "Unacceptable Segment Diameter Value.", "Unacceptable Vent Count Value."}, Ui.Messages.Skip(n).ToArray())
        Assert.Equal("", Ui.Get(Function() b.DAT_VOLOUT.Text))
    End Sub

    ''' <summary>
    ''' Each window keeps its entries in its settings file when closed with its Close button and shows
    ''' them again when reopened: Blowdown its units, stack and choke texts; Vent (whose Close button
    ''' closes it); Purge even with no option chosen in its option groups.
    ''' </summary>
    <Fact>
    Public Sub WindowsKeepTheirEntriesWhenClosedAndReopened()
        Dim b = Ui.Open(Of CalcBlowDown)(Function(m) m.mnu_pipe_blowdown)
        Ui.Run(Sub()
                   Ui.Pick(b.UNIT_LST_PUS, "Psi") : Ui.Pick(b.UNIT_LST_DUS, "Inches") : Ui.Pick(b.UNIT_LST_TIMEUS, "Minutes")
                   Ui.Pick(b.UNIT_LST_VOLUS, "Mcf") : Ui.Pick(b.DAT_LST_DIN, "2 STL S40") : Ui.Pick(b.DAT_LST_CHOKE, "1.6 - Full Port Gate Valve")
                   Ui.Click(b.CMD_CLOSE)
               End Sub)
        b = Ui.Open(Of CalcBlowDown)(Function(m) m.mnu_pipe_blowdown)
        Assert.Equal({"Psi", "Inches", "Minutes", "Mcf", "2 STL S40", "1.6 - Full Port Gate Valve"},
                     Ui.Get(Function() {b.UNIT_LST_PUS.Text, b.UNIT_LST_DUS.Text, b.UNIT_LST_TIMEUS.Text, b.UNIT_LST_VOLUS.Text, b.DAT_LST_DIN.Text, b.DAT_LST_CHOKE.Text}))

        Dim v = Ui.Open(Of CalcPipeVent)(Function(m) m.mnu_pipe_vent)
        Ui.Run(Sub()
                   v.DAT_N.Text = "3" : Ui.Pick(v.UNIT_LST_TIMEUS, "Hours")
                   Ui.Click(v.CMD_CLOSE)
               End Sub)
        Assert.False(Ui.Get(Function() Ui.Main.MdiChildren.Contains(v)))
        v = Ui.Open(Of CalcPipeVent)(Function(m) m.mnu_pipe_vent)
        Assert.Equal(3, Num(v.DAT_N))
        Assert.Equal("Hours", Ui.Get(Function() v.UNIT_LST_TIMEUS.Text))

        Dim p = Ui.Open(Of CalcPipePurge)(Function(m) m.mnu_pipe_purge)
        Ui.Run(Sub() Ui.Click(p.CMD_CLR1))
        AddPiping(p.CMD_ADD1, "4 STL S40", "1", "Miles")
        Ui.Run(Sub()
                   For Each o In {p.OPT_AIRI, p.OPT_GASI, p.OPT_NI, p.OPT_AIRP, p.OPT_GASP, p.OPT_NP, p.OPT_VOLEX, p.OPT_TIME}
                       o.Checked = False
                   Next
                   p.DAT_T.Text = "55"
                   Ui.Click(p.CMD_CLOSE)
               End Sub)
        p = Ui.Open(Of CalcPipePurge)(Function(m) m.mnu_pipe_purge)
        Assert.Equal({"P: 4 STL S40  L: 1 Miles"}, Ui.Get(Function() p.COMP_SEG.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()))
        Assert.Equal(0, Ui.Get(Function() p.COMP_VENT.Items.Count))
        Assert.Equal("55", Ui.Get(Function() p.DAT_T.Text))
    End Sub
End Class
