Imports LantaNia

Public Class PipeDesignTests
    Inherits UiTest
    ''' <summary>Customary method: inside diameter = OD - 2 t = 4.5 - 2 * 0.237 = 4.026 in.</summary>
    <Fact>
    Public Sub HydraulicDiameterGivesTheInsideDiameterFromWallAndOutsideDiameter()
        Dim f = Ui.Open(Of CalcPId)(Function(m) m.mnu_pipe_pid)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Outside Diameter & Wall Thickness - Customary")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches")
                   f.DAT_LST_OD.Text = "4.5" : f.DAT_THICK.Text = "0.237"
                   Ui.Click(f.CALC_LBL_ID)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(4.026, CDbl(Ui.Get(Function() f.DAT_ID.Text)), 3)
    End Sub

    ''' <summary>
    ''' Flow area = pi (OD - 2 t)^2 / 4 = pi * 4.026^2 / 4 = 12.7303 sq in. Saved, then a unit
    ''' changed and the window repainted: Close still offers to save the change.
    ''' </summary>
    <Fact>
    Public Sub FlowAreaComesFromTheInsideDiameter()
        Dim f = Ui.Open(Of CalcPArea)(Function(m) m.mnu_pipe_parea)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_AUS, "Inches sq")
                   f.DAT_LST_OD.Text = "4.5" : f.DAT_THICK.Text = "0.237"
                   Ui.Click(f.CALC_LBL_AREA)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(12.7303, CDbl(Ui.Get(Function() f.DAT_AREA.Text)), 3)
        Assert.Equal("Save Changes To Calculation File Before Closing.",
                     Ui.CloseAfterSaveAndRepaint(f, f.CMD_SAVE, f.CMD_CLOSE, "flowarea", Sub() Ui.Pick(f.UNIT_LST_DUS, "Millimetres")))
    End Sub

    ''' <summary>
    ''' Outside diameter method: S = P D / 2 t = 1000 * 12.75 / 2 / 0.25 = 25500 psi; longitudinal
    ''' 0.3 S = 7650 restrained and 0.5 S = 12750 unrestrained; radial = P = 1000.
    ''' </summary>
    <Fact>
    Public Sub HoopStressFollowsBarlow()
        Dim f = Ui.Open(Of CalcHoopStress)(Function(m) m.mnu_pipe_hoop)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Based On Outside Diameter Value (Traditional Industry)")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_SUS, "Psi") : Ui.Pick(f.UNIT_LST_SMYSUS, "Psi")
                   f.DAT_LST_OD.Text = "12.75" : f.DAT_THICK.Text = "0.25" : f.DAT_P.Text = "1000"
                   f.DAT_SMYS.Text = "52000" : f.DAT_PSMYS.Text = "72"
                   Ui.Click(f.CALC_LBL_HOOP)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(25500, CDbl(Ui.Get(Function() f.DAT_HOOP.Text)), 0)
        Assert.Equal(7650, CDbl(Ui.Get(Function() f.DAT_RES.Text)), 0)
        Assert.Equal(12750, CDbl(Ui.Get(Function() f.DAT_UNRES.Text)), 0)
        Assert.Equal(1000, CDbl(Ui.Get(Function() f.DAT_RAD.Text)), 0)
    End Sub

    ''' <summary>
    ''' Hoop Stress: a Save into a folder that does not exist is reported and the title does not name the
    ''' unwritten file; after an edit, Close answered Yes reports it again and keeps the window.
    ''' </summary>
    <Fact>
    Public Sub HoopStressSaveThatCannotBeWrittenIsReported()
        Dim f = Ui.Open(Of CalcHoopStress)(Function(m) m.mnu_pipe_hoop)
        Assert.Equal("Hoop Stress | Error Saving Calculation File hoop.hop. | Save Changes To Calculation File Before Closing. | Error Saving Calculation File hoop.hop. | open: True",
                     Ui.SaveAndCloseUnwritable(f, f.CMD_SAVE, f.CMD_CLOSE, "hoop.hop", Sub() Ui.Click(f.CALC_LBL_HOOP)))
    End Sub

    ''' <summary>
    ''' With data sharing on, Hoop Stress (1000 psi, hoop stress in kPa) hands the next windows each
    ''' value with its own unit: Steel Design gets 1000 Psi, Total Pipe Stress the hoop stress in kPa.
    ''' </summary>
    <Fact>
    Public Sub HoopStressSharesItsPressureAndHoopStressEachInItsOwnUnit()
        Dim kept = Ui.Get(Function() PREF(PREF_IDX_SHARE_DATA))
        Try
            Ui.Run(Sub() PREF(PREF_IDX_SHARE_DATA) = 1)
            Dim f = Ui.Open(Of CalcHoopStress)(Function(m) m.mnu_pipe_hoop)
            Ui.Run(Sub()
                       Ui.Pick(f.LST_METHOD, "Based On Outside Diameter Value (Traditional Industry)")
                       Ui.Pick(f.UNIT_LST_DUS, "Inches")
                       Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_SUS, "kPa") : Ui.Pick(f.UNIT_LST_SMYSUS, "Psi")
                       f.DAT_LST_OD.Text = "12.75" : f.DAT_THICK.Text = "0.25" : f.DAT_P.Text = "1000"
                       f.DAT_SMYS.Text = "52000" : f.DAT_PSMYS.Text = "72"
                       Ui.Click(f.CALC_LBL_HOOP)
                       Ui.Click(f.CMD_CALC)
                   End Sub)
            Dim hoop = Ui.Get(Function() f.DAT_HOOP.Text)
            Dim s = Ui.Open(Of CalcSDesign)(Function(m) m.mnu_pipe_sdesign)
            Assert.Equal("1000 Psi", Ui.Get(Function()
                                                 s.Refresh()
                                                 Return s.DAT_P.Text & " " & s.UNIT_LST_PUS.Text
                                             End Function))
            Dim t = Ui.Open(Of CalcTotalStress)(Function(m) m.mnu_pipe_totalstress)
            Assert.Equal(hoop & " kPa", Ui.Get(Function()
                                                   t.Refresh()
                                                   Return t.DAT_HOOP.Text & " " & t.UNIT_LST_SUS.Text
                                               End Function))
        Finally
            Ui.Run(Sub() PREF(PREF_IDX_SHARE_DATA) = kept)
        End Try
    End Sub

    ''' <summary>
    ''' US DOT 192.105, class 1 (F 0.72), seamless API 5L (E 1), 250 F or less (T 1):
    ''' P = 2 S t / D * F E T = 2 * 52000 * 0.25 / 12.75 * 0.72 = 1468.24 psi.
    ''' </summary>
    <Fact>
    Public Sub SteelDesignPressureFollowsDot192105()
        Dim f = Ui.Open(Of CalcSDesign)(Function(m) m.mnu_pipe_sdesign)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "US DOT 192.105 - 2011")
                   Ui.Pick(f.LST_LOC, "Class 1") : Ui.Pick(f.LST_JOINT, "API 5L - Seamless")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_SUS, "Psi") : Ui.Pick(f.UNIT_LST_PUS, "Psi")
                   f.DAT_LST_OD.Text = "12.75" : f.DAT_THICK.Text = "0.25" : f.DAT_SMYS.Text = "52000"
                   Ui.Click(f.CALC_LBL_P)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(0.72, CDbl(Ui.Get(Function() f.DAT_DF.Text)), 3)
        Assert.Equal(1468.24, CDbl(Ui.Get(Function() f.DAT_P.Text)), 1)
        ' Saved, a road crossing then checked, and the saved file opened again in the same window: the
        ' file's exceptions replace the checked ones, so the factor is 0.72 again.
        Dim file = FNCT_GLOBAL.FILE_PATH & "sdesign_test.spd"
        Try
            Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
            Ui.Run(Sub() Ui.Click(f.CMD_SAVE))
            Ui.Run(Sub() f.CK_LST_EXCEP.SetItemChecked(f.CK_LST_EXCEP.Items.Cast(Of Object)().ToList().FindIndex(Function(i) i.ToString().Trim() = "Uncased Crossing - Hard Surfaced Road"), True))
            Ui.Run(Sub() Ui.Click(f.CMD_OPEN))
        Finally
            Ui.Responder = Nothing
            IO.File.Delete(file.Replace("\", "/"))
        End Try
        Ui.Run(Sub() Ui.Click(f.CMD_CALC))
        Assert.Equal(0.72, CDbl(Ui.Get(Function() f.DAT_DF.Text)), 3)
    End Sub

    ''' <summary>
    ''' US DOT 192.121 (2011) wall thickness method, polyethylene (DF 0.32): P = 2 S / (D/t - 1) * DF
    ''' = 2 * 1250 / (4.5 / 0.45 - 1) * 0.32 = 88.889 psi.
    ''' API 15LE wall thickness method, diameter solved from a blank box: D = t (2 S F / P + 1)
    ''' = 0.45 * (2 * 1250 * 1.0 / 250 + 1) = 4.95 in.
    ''' ASME B31.8 thermoplastic, t = D / (2 S 0.32 / P + 1) = 4.5 / (2 * 1600 * 0.32 / 60 + 1)
    ''' = 0.249 in, below the 0.281 in minimum wall for 4.5 in pipe, so 0.281 in is shown.
    ''' </summary>
    <Fact>
    Public Sub PlasticDesignPressureFollowsDot192121()
        Dim f = Ui.Open(Of CalcPDesign)(Function(m) m.mnu_pipe_pdesign)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "US DOT 192.121 - 2011 - Wall Thickness Method")
                   Ui.Pick(f.DAT_LST_DF, "0.32 - Polyethylene")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_DPUS, "Psi")
                   f.DAT_LST_OD.Text = "4.5" : f.DAT_THICK.Text = "0.45" : f.DAT_HDS.Text = "1250"
                   Ui.Click(f.CALC_LBL_DP)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(88.889, CDbl(Ui.Get(Function() f.DAT_DP.Text)), 2)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "API 15LE - Wall Thickness Method")
                   Ui.Pick(f.DAT_LST_TSF, "1.00 <= 80F / 27C") : f.DAT_LST_DF.Text = "1.0"
                   f.DAT_LST_OD.Text = "" : f.DAT_THICK.Text = "0.45" : f.DAT_HDS.Text = "1250" : f.DAT_DP.Text = "250"
                   Ui.Click(f.CALC_LBL_OD)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(4.95, CDbl(Ui.Get(Function() f.DAT_LST_OD.Text)), 2)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "ASME B31.8 - 2007")
                   Ui.Pick(f.DAT_LST_DF, "Thermoplastic")
                   f.DAT_LST_OD.Text = "4.5" : f.DAT_HDS.Text = "1600" : f.DAT_DP.Text = "60"
                   Ui.Click(f.CALC_LBL_THICK)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(0.281, CDbl(Ui.Get(Function() f.DAT_THICK.Text)), 3)
    End Sub

    ''' <summary>
    ''' ASME B31.8 845, steel main without services in class 3, picked as the first method of a new
    ''' window: the test pressure divided by the class factor 1.4, 1000 / 1.4 = 714.286 psi, lies
    ''' below the 800 psi design pressure, so it is the MAOP, on the basis of 845.213(b).
    ''' US DOT 192.619 (2020), same pipe: 1000 / 1.5 = 666.667 psi; marked an onshore gathering line
    ''' first subject to Part 192 after April 13, 2006, its test of January 2000 is more than five years
    ''' before March 15, 2006, so the highest actual operating pressure is asked for instead.
    ''' </summary>
    <Fact>
    Public Sub MaopIsTheTestPressureOverTheClassFactor()
        Dim f = Ui.Open(Of CalcMAOP)(Function(m) m.mnu_pipe_maop)
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "ASME B31.8.845 - 2007 - Control And Limiting Of Gas Pressure")
                   Ui.Pick(f.LST_FAC, "Non-Distribution Main or Pipeline Without Services")
                   Ui.Pick(f.LST_MTRL, "Steel") : Ui.Pick(f.LST_CLASS, "Class 3")
                   For Each u In {f.UNIT_LST_PUS1, f.UNIT_LST_PUS4, f.UNIT_LST_PUS5, f.UNIT_LST_PUS6}
                       Ui.Pick(u, "Psi")
                   Next
                   f.DAT_DP.Text = "800" : f.DAT_TP.Text = "1000" : f.DAT_MAXIOP.Text = "700"
                   f.DAT_IDATE.Text = "01/01/2000" : f.DAT_TDATE.Text = "01/02/2000"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(714.286, CDbl(Ui.Get(Function() f.DAT_MAOP.Text)), 2)
        Assert.Equal(1.4, CDbl(Ui.Get(Function() f.DAT_ADJF.Text)), 3)
        Assert.Contains("845.213(b)", Ui.Get(Function() f.DAT_BASIS.Text))
        Assert.Empty(Ui.Messages.Skip(n))
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "US DOT 192.619 - 2020 - Maximum Allowable Operating Pressure: Steel Or Plastic Pipelines")
                   Ui.Pick(f.LST_FAC, "Non-Distribution Pipeline") : Ui.Pick(f.LST_MTRL, "Steel") : Ui.Pick(f.LST_CLASS, "Class 3")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(666.667, CDbl(Ui.Get(Function() f.DAT_MAOP.Text)), 2)
        Assert.Empty(Ui.Messages.Skip(n))
        Ui.Run(Sub()
                   f.CK_LST_OTHER.SetItemChecked(f.CK_LST_OTHER.Items.Cast(Of Object).ToList().FindIndex(Function(i) f.CK_LST_OTHER.GetItemText(i) = "Onshore Gathering Line First Subject To Part 192 After April 13, 2006"), True)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Calculation Not Performed - Highest Actual Operating Pressure Required.", Ui.Messages.Skip(n).Single())
        Assert.Equal("N/A", Ui.Get(Function() f.DAT_MAOP.Text))
    End Sub

    ''' <summary>
    ''' US DOT 192.619 (2011), which the method list no longer offers: steel main in class 1 to run
    ''' below 100 psi, tested at 150 psi with a 200 psi design pressure, takes the test pressure
    ''' unreduced but no more than 100 psi.
    ''' </summary>
    <Fact>
    Public Sub MaopOfLowPressureSteelIsTheTestPressureUpTo100()
        Dim f = Ui.Open(Of CalcMAOP)(Function(m) m.mnu_pipe_maop)
        Dim args As Object() = {0S, 0S, 2S, 1S, 150.0F, 200.0F, 0.0F, 4.5F, 60.0F, 0.0F, 0.0F,
                                CInt(#1/2/2000#.ToOADate), CInt(#1/1/2000#.ToOADate), 1S, 0S, 1S, 0S, 0S, 0S, 1S, 0.0F, 0S}
        Dim maop = Ui.Get(Function() CSng(GetType(CalcMAOP).GetMethod("Calc_MAOP_DOT_2011", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, args)))
        Assert.Equal(100.0F, maop)
    End Sub

    ''' <summary>
    ''' A 40 ft span of 12.75 x 0.375 in steel (490 lbf/cf) pinned at both ends under its own weight:
    ''' w = 490 * pi (12.75^2 - 12^2) / 4 / 144 = 49.609 lbf/ft, M = w L^2 / 8 = 9921.8 ft-lbf,
    ''' S = M / Z with Z = pi (12.75^4 - 12^4) / (32 * 12.75) = 43.817 in^3, so 2717 psi; each
    ''' reaction w L / 2 = 992.18 lbf, or 4.4135 kN with the load unit kN/m, or 450.05 kgf and
    ''' 9921.8 x 0.13826 = 1371.7 kgf-m with kgf/m. Deflection 5 w L^4 / (384 E I), I = 279.33 in^4:
    ''' 0.353 in. Solved for the uniform load that a stress of 8194.6 psi allows (149.61 lbf/ft in all,
    ''' M = w L^2 / 8 = 29922 ft-lbf): the pipe's own 49.61 lbf/ft is taken back out, 100 lbf/ft.
    ''' Fixed at both ends with 1000 lbf 10 ft from end A: R1 = P b^2 (3 a + b) / L^3 + w L / 2 =
    ''' 1000 x 30^2 x 60 / 40^3 + 992.18 = 1835.93 lbf, R2 = 1000 + 1984.36 - 1835.93 = 1148.43 lbf
    ''' (not the simple-beam share P b / L). Free at both ends is refused.
    ''' </summary>
    <Fact>
    Public Sub BendingStressOfAPinnedSpanUnderItsOwnWeight()
        Dim f = Ui.Open(Of CalcBendStress)(Function(m) m.mnu_pipe_bending)
        Ui.Run(Sub()
                   Ui.Pick(f.DAT_LST_ENDA, "Pinned - No Movement With Rotation") : Ui.Pick(f.DAT_LST_ENDB, "Pinned - No Movement With Rotation")
                   Ui.Pick(f.LST_CONTENT, "Gas")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_LUS, "Feet") : Ui.Pick(f.UNIT_LST_WTLUS, "Lbf/ft")
                   Ui.Pick(f.UNIT_LST_MUS, "Psi") : Ui.Pick(f.UNIT_LST_SUS, "Psi") : Ui.Pick(f.UNIT_LST_DENUS, "Lbf/cf")
                   f.DAT_LST_OD.Text = "12.75" : f.DAT_THICK.Text = "0.375" : f.DAT_L.Text = "40"
                   f.DAT_LOAD.Text = "0" : f.DAT_PTLD.Text = "0" : f.DAT_LOC.Text = "0"
                   f.DAT_DEN.Text = "490" : f.DAT_MOD.Text = "29000000" : f.DAT_SMYS.Text = "52000" : f.DAT_PSMYS.Text = "72"
                   Ui.Click(f.CALC_LBL_BSTRESS)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(2717, CDbl(Ui.Get(Function() f.DAT_BSTRESS.Text)), 0)
        Assert.Equal(992.18, CDbl(Ui.Get(Function() f.DAT_RA.Text)), 1)
        Assert.StartsWith("9921.", Ui.Get(Function() f.DAT_MAXMOM.Text))
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_WTLUS, "kN/m")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(2717, CDbl(Ui.Get(Function() f.DAT_BSTRESS.Text)), 0)
        Assert.Equal(4.4134, CDbl(Ui.Get(Function() f.DAT_RA.Text)), 2)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_WTLUS, "kgf/m")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(450.05, CDbl(Ui.Get(Function() f.DAT_RA.Text)), 1)
        Assert.StartsWith("1371.", Ui.Get(Function() f.DAT_MAXMOM.Text))
        Assert.EndsWith("Kgf-m", Ui.Get(Function() f.DAT_MAXMOM.Text))
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_WTLUS, "Lbf/ft") : Ui.Pick(f.UNIT_LST_MAXUS, "Inches")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(0.353, CDbl(Ui.Get(Function() f.DAT_MAXDEF.Text)), 2)
        Ui.Run(Sub()
                   f.DAT_BSTRESS.Text = "8194.6"
                   Ui.Click(f.CALC_LBL_LOAD)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(100, CDbl(Ui.Get(Function() f.DAT_LOAD.Text)), 0)
        Ui.Run(Sub()
                   Ui.Pick(f.DAT_LST_ENDA, "Fixed - Anchored With No Movement") : Ui.Pick(f.DAT_LST_ENDB, "Fixed - Anchored With No Movement")
                   f.DAT_LOAD.Text = "0" : f.DAT_PTLD.Text = "1000" : f.DAT_LOC.Text = "10"
                   Ui.Click(f.CALC_LBL_BSTRESS)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(1835.93, CDbl(Ui.Get(Function() f.DAT_RA.Text)), 1)
        Assert.Equal(1148.43, CDbl(Ui.Get(Function() f.DAT_RB.Text)), 1)
        Ui.Run(Sub()
                   Ui.Pick(f.DAT_LST_ENDA, "Free - No Restraint") : Ui.Pick(f.DAT_LST_ENDB, "Free - No Restraint")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable End Conditions. One End Must Be Fixed Or Both Ends Must Be Supported.", Ui.LastMessages(1))
    End Sub

    ''' <summary>Answers the Data Box Selection dialog by clicking its third row and Apply.</summary>
    Private Shared Function PickThirdRow(f As Form, words As String) As Boolean
        Dim d = TryCast(f, SelectData)
        If d Is Nothing Then Return False
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.GRD, New Object() {New DataGridViewCellEventArgs(1, 2)})
        d.CMD_APPLY.PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' GPTC Z380.1 G-192-15, through the Next pages, with the backfill density (third row, 135 lbf/cf
    ''' shown as 2 gmf/cc) and the wheel load (third row, AASHTO H-20, 16000 lbf) taken from their
    ''' selection screens: clay backfill, 2 ft trench, 4 ft cover, open trench support (E 0.108,
    ''' F 0.235), impact 2.0. Hoop P D / 2 t = 12750 psi; external 3 F M 3E7 D t / (3E7 t^3 + 3 E P D^3)
    ''' with M = 0.0833 Cd w B^2 + 0.0104 L D I / (pi H^2) = 12510.9 psi; combined 25260.86 psi,
    ''' 48.58 % of SMYS. PPI soil moduli give the same deflection in kPa as in psi.
    ''' </summary>
    <Fact>
    Public Sub ExternalLoadingGivesTheCombinedStressOfAGptcCrossing()
        Dim f = Ui.Open(Of CalcExternal)(Function(m) m.mnu_pipe_external)
        Ui.Responder = AddressOf PickThirdRow
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Gas Piping Technology Committee Z380.1 Appendix G-192-15")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_SMYS, "Psi")
                   f.DAT_LST_OD.Text = "12.75" : f.DAT_THICK.Text = "0.25" : f.DAT_P.Text = "500" : f.DAT_SMYS.Text = "52000"
                   Ui.Click(f.CMD_NEXT1)
                   Ui.Pick(f.UNIT_LST_WIDTH, "Feet") : Ui.Pick(f.UNIT_LST_DEPTH, "Feet")
                   f.DAT_WIDTH.Text = "2" : f.DAT_DEPTH.Text = "4"
                   Ui.Pick(f.LST_FILL, "Clay - Ordinary Filling")
                   Ui.Click(f.CMD_FILL2)
                   Ui.Click(f.CMD_NEXT2)
                   Ui.Pick(f.UNIT_LST_LOAD, "Lbf")
                   Ui.Click(f.CMD_LOAD)
                   Ui.Click(f.CALC_LBL_STRESS)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal(2, Ui.Get(Function() f.TB.SelectedIndex))
        Assert.Equal("2 gmf/cc", Ui.Get(Function() f.DAT_FILL2.Text & " " & f.UNIT_LST_FILL2.Text))
        Assert.Equal(16000, CDbl(Ui.Get(Function() f.DAT_LOAD.Text)))
        Assert.Equal(25260.86, CDbl(Ui.Get(Function() f.DAT_COMBINE.Text)), 0)
        Assert.Equal(48.58, CDbl(Ui.Get(Function() f.DAT_PSMYS.Text)), 2)
        ' PPI Method B: backfill and native soil moduli of 1000 psi typed as 6894.757 kPa give the
        ' same deflection.
        Dim deflection = Function(unit As String, modulus As String) Ui.Get(Function()
                                                                                Ui.Pick(f.LST_METHOD, "Plastics Pipe Institute - Roadway, Method B (Highway/High Pressure Tire Load)")
                                                                                Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_OD.Text = "4.5" : f.DAT_THICK.Text = "0.409"
                                                                                Ui.Pick(f.UNIT_LST_SMYS, "Psi") : f.DAT_SMYS.Text = "1600" : f.DAT_MOE.Text = "28250" : f.DAT_CYS.Text = "1150" : f.DAT_PSMYS.Text = "2"
                                                                                Ui.Pick(f.UNIT_LST_WIDTH, "Feet") : f.DAT_WIDTH.Text = "2" : Ui.Pick(f.UNIT_LST_DEPTH, "Feet") : f.DAT_DEPTH.Text = "4" : f.DAT_WATER.Text = "0"
                                                                                Ui.Pick(f.UNIT_LST_FILL1, "Lbf/cf") : f.DAT_FILL1.Text = "120"
                                                                                Ui.Pick(f.UNIT_LST_FILL2, unit) : f.DAT_FILL2.Text = modulus : f.DAT_NSM.Text = modulus
                                                                                Ui.Pick(f.UNIT_LST_LOAD, "Lbf") : f.DAT_LOAD.Text = "16000"
                                                                                Ui.Click(f.CMD_CALC)
                                                                                Return CStr(f.GRD.Rows(7).Cells(1).Value)
                                                                            End Function)
        Dim inPsi = deflection("Psi", "1000")
        Assert.False(String.IsNullOrEmpty(inPsi))
        Assert.Equal(inPsi, deflection("kPa", "6894.757"))
    End Sub

    ''' <summary>
    ''' 1000 ft installed at 60 F, alpha 6.5E-6 /F: at 40 F dL = alpha (40 - 60) L = -0.13 ft = -1.56 in,
    ''' at 120 F +4.68 in, 6.24 in in all; stress E dL / L = 3770 and 11310 psi. A maximum check
    ''' temperature below the minimum is refused, and so is one equal to it when the length is solved.
    ''' </summary>
    <Fact>
    Public Sub ThermalExpansionOfARestrainedLength()
        Dim f = Ui.Open(Of CalcThermal)(Function(m) m.mnu_pipe_thermal)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_LUS1, "Feet") : Ui.Pick(f.UNIT_LST_LUS2, "Inches") : Ui.Pick(f.UNIT_LST_XUS, "In/in-F") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(f.UNIT_LST_SUS1, "Psi") : Ui.Pick(f.UNIT_LST_SUS2, "Psi")
                   f.DAT_OL.Text = "1000" : f.DAT_XCOEFF.Text = "0.0000065" : f.DAT_TI.Text = "60" : f.DAT_TMIN.Text = "40" : f.DAT_TMAX.Text = "120"
                   f.DAT_SMYS.Text = "52000" : f.DAT_PSMYS.Text = "72" : f.DAT_MOE.Text = "29000000"
                   Ui.Click(f.CALC_LBL_DL)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(-1.56, CDbl(Ui.Get(Function() f.DAT_DLMIN.Text)), 3)
        Assert.Equal(4.68, CDbl(Ui.Get(Function() f.DAT_DLMAX.Text)), 3)
        Assert.Equal("6.240 Inches", Ui.Get(Function() f.DAT_DLMINCALC.Text))
        Assert.Equal("3770 Psi", Ui.Get(Function() f.DAT_STRESSMIN.Text))
        Assert.Equal("11310 Psi", Ui.Get(Function() f.DAT_STRESSMAX.Text))
        Ui.Run(Sub()
                   f.DAT_TMAX.Text = "30"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Maximum Check Temperature Must Be Greater Than Minimum Temperature.", Ui.LastMessages(1))
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_OL)
                   f.DAT_TMAX.Text = "40" : f.DAT_DLMIN.Text = "1" : f.DAT_DLMAX.Text = "1"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal({"Maximum Check Temperature Must Be Greater Than Minimum Temperature."}, Ui.Messages.Skip(n).ToArray())
        Assert.Equal("1000", Ui.Get(Function() f.DAT_OL.Text))
    End Sub

    ''' <summary>
    ''' Waits for a calculation window that another window opened and is waiting on, until no
    ''' message box is open over it.
    ''' </summary>
    Private Shared Function Opened(Of T As Form)() As T
        For k = 1 To 100
            Dim w = Ui.Get(Function() If(Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Modal), Nothing, Application.OpenForms.OfType(Of T)().LastOrDefault(Function(x) x.Visible)))
            Threading.Thread.Sleep(300)
            If w IsNot Nothing AndAlso Not Ui.Get(Function() Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Modal)) Then Return w
        Next
        Throw New TimeoutException(GetType(T).Name & " did not open")
    End Function

    ''' <summary>
    ''' B31.8 833 restrained pipe. The Hoop button opens Hoop Stress, whose Apply hands back
    ''' S = 1000 * 12.75 / 2 / 0.25 = 25500 psi and the restrained longitudinal 0.3 S = 7650 psi;
    ''' with bending 2717 and thermal 11310 psi typed: SL = 7650 + 11310 + 2717 = 21677 psi and
    ''' combined sqrt(SL^2 - SL SH + SH^2) = 23820 psi, both allowed 0.9 * 52000 = 46800 psi.
    ''' </summary>
    <Fact>
    Public Sub TotalStressTakesTheHoopStressFromItsHoopButton()
        Dim f = Ui.Open(Of CalcTotalStress)(Function(m) m.mnu_pipe_totalstress)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "ASME B31.8.833 - 2007 - Design For Longitudinal Stress, Restrained Pipe")
                   Ui.Pick(f.UNIT_LST_SUS, "Psi") : Ui.Pick(f.UNIT_LST_SMYSUS, "Psi") : Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(f.LST_DUR, "Long Duration")
                   f.DAT_SMYS.Text = "52000" : f.DAT_TOP.Text = "60" : f.DAT_AXIAL.Text = "0" : f.DAT_BEND.Text = "2717" : f.DAT_THERM.Text = "11310"
               End Sub)
        Dim waiting = Ui.Main.BeginInvoke(New Action(Sub() Ui.Click(f.CMD_HOOP)))
        Dim h = Opened(Of CalcHoopStress)()
        Ui.Run(Sub()
                   Ui.Pick(h.LST_METHOD, "Based On Outside Diameter Value (Traditional Industry)")
                   Ui.Pick(h.UNIT_LST_DUS, "Inches") : Ui.Pick(h.UNIT_LST_PUS, "Psi") : Ui.Pick(h.UNIT_LST_SUS, "Psi") : Ui.Pick(h.UNIT_LST_SMYSUS, "Psi")
                   h.DAT_LST_OD.Text = "12.75" : h.DAT_THICK.Text = "0.25" : h.DAT_P.Text = "1000" : h.DAT_SMYS.Text = "52000" : h.DAT_PSMYS.Text = "72"
                   h.OPT_RES.Checked = True
                   Ui.Click(h.CMD_CALC)
                   Ui.Click(h.CMD_CLOSE)
               End Sub)
        Assert.True(waiting.AsyncWaitHandle.WaitOne(5000))
        Assert.Equal("25500", Ui.Get(Function() f.DAT_HOOP.Text))
        Assert.Equal("7650", Ui.Get(Function() f.DAT_PI.Text))
        Ui.Run(Sub() Ui.Click(f.CMD_CALC))
        Assert.Equal("21677", Ui.Get(Function() f.DAT_LONG.Text))
        Assert.Equal("23820", Ui.Get(Function() f.DAT_COMB.Text))
        Assert.Equal("46800", Ui.Get(Function() f.DAT_LALLOW.Text))
        Assert.Equal("46800", Ui.Get(Function() f.DAT_CALLOW.Text))
    End Sub

    ''' <summary>
    ''' Cancel in the Hoop, Bend or Thermal window opened from Total Pipe Stress hands control back
    ''' to it without a value.
    ''' </summary>
    <Fact>
    Public Sub TotalStressGetsControlBackWhenItsHelperWindowIsCancelled()
        Dim f = Ui.Open(Of CalcTotalStress)(Function(m) m.mnu_pipe_totalstress)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "ASME B31.8.833 - 2007 - Design For Longitudinal Stress, Restrained Pipe")
                   f.DAT_HOOP.Text = "1" : f.DAT_BEND.Text = "2" : f.DAT_THERM.Text = "3"
               End Sub)
        Dim waiting = Ui.Main.BeginInvoke(New Action(Sub() Ui.Click(f.CMD_HOOP)))
        Ui.Run(Sub() Ui.Click(Opened(Of CalcHoopStress)().CMD_CANCEL))
        Assert.True(waiting.AsyncWaitHandle.WaitOne(5000))
        waiting = Ui.Main.BeginInvoke(New Action(Sub() Ui.Click(f.CMD_BEND)))
        Ui.Run(Sub() Ui.Click(Opened(Of CalcBendStress)().CMD_CANCEL))
        Assert.True(waiting.AsyncWaitHandle.WaitOne(5000))
        waiting = Ui.Main.BeginInvoke(New Action(Sub() Ui.Click(f.CMD_THERMAL)))
        Ui.Run(Sub() Ui.Click(Opened(Of CalcThermal)().CMD_CANCEL))
        Assert.True(waiting.AsyncWaitHandle.WaitOne(5000))
        Assert.Equal("1 2 3", Ui.Get(Function() f.DAT_HOOP.Text & " " & f.DAT_BEND.Text & " " & f.DAT_THERM.Text))
    End Sub

    ''' <summary>
    ''' 12.75 x 0.375 in steel (490 lbf/cf) in fresh water: weight 490 pi (12.75^2 - 12^2) / 576 =
    ''' 49.609 lbf/ft, displaced water 62.5 pi 12.75^2 / 576 = 55.415 lbf/ft, so it floats with
    ''' 5.806 lbf/ft, 11.348 and 16.889 lbf/ft with 10 and 20 % more lift. In Kip/ft, 5.806 / 1000 =
    ''' 0.005806, shown to the window's 3 decimals as 0.006 (the table's Lbf/ft over Kip/ft factor,
    ''' (1 / 12 / 1000) / (1 / 12)); weight 0.050, lifts 0.011 and 0.017 Kip/ft.
    ''' </summary>
    <Fact>
    Public Sub BuoyancyOfAnEmptySteelPipeInFreshWater()
        Dim f = Ui.Open(Of CalcBuoyancy)(Function(m) m.mnu_pipe_buoy)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_DENUS, "Lbf/cf") : Ui.Pick(f.UNIT_LST_WTUS, "Lbf/ft")
                   Ui.Pick(f.DAT_LST_SG, "1.00 - Fresh Water")
                   f.DAT_LST_OD.Text = "12.75" : f.DAT_THICK.Text = "0.375" : f.DAT_DEN.Text = "490"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal(49.609, CDbl(Ui.Get(Function() f.DAT_PWT.Text)), 2)
        Assert.Equal("5.806 Lbf/ft (floats)", Ui.Get(Function() f.DAT_NETB.Text))
        Assert.StartsWith("11.34", Ui.Get(Function() f.DAT_10B.Text))
        Assert.StartsWith("16.88", Ui.Get(Function() f.DAT_20B.Text))
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_WTUS, "Kip/ft")
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("0.050", Ui.Get(Function() f.DAT_PWT.Text))
        Assert.Equal("0.006 Kip/ft (floats)", Ui.Get(Function() f.DAT_NETB.Text))
        Assert.Equal("0.011 Kip/ft (in fluid)", Ui.Get(Function() f.DAT_10B.Text))
        Assert.Equal("0.017 Kip/ft (in fluid)", Ui.Get(Function() f.DAT_20B.Text))
    End Sub

    ''' <summary>Fills base conditions, and adds 1000 ft of 2 in IPS PE SDR 11 in the Piping Components dialog.</summary>
    Private Shared Function BaseAndPePipe(f As Form, words As String) As Boolean
        If GasPropertiesTests.BaseConditions(f, words) Then Return True
        Dim d = TryCast(f, SetComponent)
        If d Is Nothing Then Return False
        Ui.Pick(d.LST_CODE_PIPE, "2 IPS PE SDR11") : Ui.Pick(d.LST_LUS, "Feet") : d.DAT_LENGTH.Text = "1000"
        Ui.Click(d.CMD_ADD)
        Return True
    End Function

    ''' <summary>
    ''' 1000 ft of 2 in IPS PE SDR 11 (2.375 x 0.216 in) at 60 psi, permeability 0.5 ft3-mil/ft2-day-atm,
    ''' base 14.73 psia and 60 F: Q = (D L / t) K P with K = 1.780948E-5 (14.73 / 519.67) (532.67 / 14.73)
    ''' for the 73 F reference, = 10995.4 * 1.82550E-5 * 0.5 * 60 = 6.022 cf/day. No segment is refused.
    ''' </summary>
    <Fact>
    Public Sub PermeationThroughAPolyethyleneSegment()
        Dim f = Ui.Open(Of CalcPipePerm)(Function(m) m.mnu_pipe_perm)
        Ui.Responder = AddressOf BaseAndPePipe
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_PERMUS, "Ft3-mil/ft2-day-atm") : Ui.Pick(f.UNIT_LST_VOLUS, "Cf") : Ui.Pick(f.UNIT_LST_TIMEUS1, "Day")
                   f.DAT_P.Text = "60" : f.DAT_PERM.Text = "0.5"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("Unacceptable Segment Area Value.", Ui.LastMessages(1))
        Ui.Run(Sub()
                   Ui.Click(f.CMD_ADD)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal("P: 2 IPS PE SDR11  L: 1000 Feet", Ui.Get(Function() f.COMP_SEG.Items(0).ToString()))
        Assert.Equal(6.022, CDbl(Ui.Get(Function() f.DAT_VOL.Text)), 2)
    End Sub

    ''' <summary>Picks 12 STL STD X42 on the Full List page of the pipe selection dialog.</summary>
    Private Shared Function PickTwelveInchSteel(f As Form, words As String) As Boolean
        Dim d = TryCast(f, SelectPipe)
        If d Is Nothing Then Return False
        d.TB.SelectedIndex = 1
        d.FULL_LIST.SelectedIndex = d.FULL_LIST.FindStringExact("12 STL STD X42")
        Ui.Click(d.CMD_APPLY)
        Return True
    End Function

    ''' <summary>
    ''' The pipe Select button puts the table's code in the diameter box, and the table's
    ''' 12.75 x 0.375 in walls give S = 1000 * 12.75 / 2 / 0.375 = 17000 psi.
    ''' </summary>
    <Fact>
    Public Sub HoopStressOfAPipeChosenFromThePipeTable()
        Dim f = Ui.Open(Of CalcHoopStress)(Function(m) m.mnu_pipe_hoop)
        Ui.Responder = AddressOf PickTwelveInchSteel
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Based On Outside Diameter Value (Traditional Industry)")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_SUS, "Psi") : Ui.Pick(f.UNIT_LST_SMYSUS, "Psi")
                   f.DAT_P.Text = "1000" : f.DAT_SMYS.Text = "42000" : f.DAT_PSMYS.Text = "72"
                   Ui.Click(f.CALC_LBL_HOOP)
                   Ui.Click(f.CMD_SEL_PIPE)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal("12 STL STD X42", Ui.Get(Function() f.DAT_LST_OD.Text))
        Assert.Equal(17000, CDbl(Ui.Get(Function() f.DAT_HOOP.Text)), 0)
    End Sub

    ''' <summary>
    ''' API RP 1117, 12.75 x 0.375 in steel at 500 psi lowered 2 ft under a 10 ft obstruction, its
    ''' existing profile typed into the profile grid (0/100, 100/99, 200/98 ft): available stress
    ''' 0.72 * 52000 - 0.3 * 500 * 12.75 / (2 * 0.375) = 34890 psi; L = sqrt(E 24 (16 D + 2.67 * 24) / Sa) / 12
    ''' = 192.71 ft, so the trench is 202.71 ft; elongation 2.67 E (2 / L)^2 = 8340 psi. The mid
    ''' point lies 2 ft below the profile (97.000 ft) and the profile view plots the lowered pipe,
    ''' the 3 existing points and their best fit line. The same profile surveyed from station 1000
    ''' lowers the pipe midway along it, with the same 97.000 ft mid point.
    ''' </summary>
    <Fact>
    Public Sub PipeLoweringUnderAnObstructionFromATypedProfile()
        Dim f = Ui.Open(Of CalcLowering)(Function(m) m.mnu_pipe_lower)
        Assert.Equal("", Ui.Get(Function() f.DAT_LST_OD.Text))
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "American Petroleum Institute Recommended Practice 1117 - In-Service Pipe Movement")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_PUS, "Psi") : Ui.Pick(f.UNIT_LST_SMYS, "Psi") : Ui.Pick(f.UNIT_LST_MODUS, "Psi") : Ui.Pick(f.UNIT_LST_SUS, "Psi")
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : Ui.Pick(f.UNIT_LST_XUS, "In/in-F") : Ui.Pick(f.UNIT_LST_ZUS, "Feet") : Ui.Pick(f.UNIT_LST_STAUS, "Feet") : Ui.Pick(f.UNIT_LST_RHOUS, "Lbf/cf")
                   f.DAT_LST_OD.Text = "12.75" : f.DAT_THICK.Text = "0.375" : f.DAT_P.Text = "500" : f.DAT_SMYS.Text = "52000" : f.DAT_DFACT.Text = "0.72"
                   f.DAT_EMOD.Text = "29000000" : f.DAT_XCOEFF.Text = "0.0000065" : f.DAT_POISSON.Text = "0.3" : f.DAT_TI.Text = "60" : f.DAT_TO.Text = "60"
                   Ui.Click(f.CMD_NEXT1)
                   f.CK_HORIZONTAL.Checked = False : f.OPT_DEPTH.Checked = True
                   f.DAT_ZPIPE.Text = "2" : f.DAT_INTERVAL.Text = "10" : f.DAT_PIPE_OBST.Text = "10" : f.DAT_RHOMTRL.Text = "490" : f.DAT_DSTRESS.Text = "0"
                   Ui.Click(f.CMD_NEXT2)
                   ' The grid's editor opens on a clicked cell; Enter saves it and moves on.
                   Dim cellClick = GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Dim keyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Ui.Click(f.IMG_ADD)
                   For Each v In {"0", "100", "100", "99", "200", "98"}
                       If Not f.DAT_EXPROF.Visible Then cellClick.Invoke(f.GRD_EXPROFILE, New Object() {New DataGridViewCellEventArgs(f.GRD_EXPROFILE.CurrentCell.ColumnIndex, f.GRD_EXPROFILE.CurrentCell.RowIndex)})
                       f.DAT_EXPROF.Text = v
                       keyPress.Invoke(f.DAT_EXPROF, New Object() {New KeyPressEventArgs(ChrW(13))})
                   Next
                   f.CMD_CALC.Focus()
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Equal("34890", Ui.Get(Function() f.DAT_STRESSAVAIL.Text))
        Assert.Equal(202.71, CDbl(Ui.Get(Function() f.DAT_LTRENCH.Text)), 2)
        Assert.Contains("Longitudinal Stress Due To Elongation From Lowering=8340 Psi", Ui.Get(Function() String.Join(";", f.GRD_OTHER.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value) & "=" & CStr(r.Cells(1).Value)))))
        Assert.Equal("97.000", Ui.Get(Function() f.GRD_LOPROFILE.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value).EndsWith("Mid Point")).Cells(1).Value))
        Dim view As Object = Ui.Get(Function() f.Controls.Find("GRF_PIPE_PROFILE", True)(0)) ' the chart, late bound
        Assert.True(Ui.Get(Function() CInt(view.Series(0).Points.Count) > 20))
        Assert.Equal(3, Ui.Get(Function() CInt(view.Series(1).Points.Count)))
        Assert.Equal(3, Ui.Get(Function() CInt(view.Series(2).Points.Count)))
        ' The same profile surveyed from station 1000 (1000/100, 1100/99, 1200/98 ft): with no station
        ' given, the lowering lies midway along the profile, not midway from station 0.
        Dim n = Ui.Messages.Count
        Ui.Run(Sub()
                   For r = 0 To 2
                       f.GRD_EXPROFILE.Rows(r).Cells(0).Value = CStr(1000 + 100 * r)
                   Next
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Assert.Empty(Ui.Messages.Skip(n))
        Assert.Equal("97.000", Ui.Get(Function() f.GRD_LOPROFILE.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value).EndsWith("Mid Point")).Cells(1).Value))
        ' Saved and opened again in a new window, the calculation comes back.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "lowering-" & Guid.NewGuid().ToString("N") & ".lwr")
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
        Ui.Run(Sub() Ui.Click(f.CMD_SAVE))
        Dim g = Ui.Open(Of CalcLowering)(Function(m) m.mnu_pipe_lower)
        Assert.Equal("Open", Ui.OpenFile(g.CMD_OPEN, file))
        Assert.Equal({"12.75", "0.375", "500"}, Ui.Get(Function() {g.DAT_LST_OD.Text, g.DAT_THICK.Text, g.DAT_P.Text}))
    End Sub

    ''' <summary>
    ''' PPI HDD pull of 4.5 x 0.409 in PE (DR 11) entering at 12 and leaving at 8 degrees under a 100 ft
    ''' obstruction 10 ft deep: the horizontal lengths add up (95.144 + 100 + 143.007 = 338.150 ft),
    ''' the allowed pullback is pi D^2 S (1/DR - 1/DR^2) with the 509 psi stress limit shown, and the
    ''' bore graph marks its four key points.
    ''' </summary>
    <Fact>
    Public Sub HorizontalDirectionalDrillingPullback()
        Dim f = Ui.Open(Of CalcHDD)(Function(m) m.mnu_pipe_hdd)
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "Plastics Pipe Institute - Horizontal Directional Drilling For PE Pipe")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : Ui.Pick(f.UNIT_LST_SUS, "Psi") : Ui.Pick(f.UNIT_LST_LUS, "Feet") : Ui.Pick(f.UNIT_LST_RADIUS, "Feet") : Ui.Pick(f.UNIT_LST_ZUS, "Feet")
                   Ui.Pick(f.UNIT_LST_DENUS, "Lbf/cf") : Ui.Pick(f.UNIT_LST_DENUS2, "Lbf/cf") : Ui.Pick(f.UNIT_LST_FORCEUS, "Lbf") : Ui.Pick(f.UNIT_LST_ANGLEUS, "Degrees")
                   f.DAT_LST_OD.Text = "4.5" : f.DAT_THICK.Text = "0.409" : f.DAT_ENTRY_ANGLE.Text = "12" : f.DAT_EXIT_ANGLE.Text = "8"
                   f.DAT_MODULUS.Text = "28250" : f.DAT_POISSON.Text = "0.45" : f.DAT_PIPE_DENSITY.Text = "59.6" : f.DAT_ENTRY_LENGTH.Text = "20"
                   Ui.Click(f.CMD_NEXT1)
                   f.DAT_OBST_LENGTH.Text = "100" : f.DAT_DEPTH.Text = "10" : f.DAT_INTERVAL.Text = "10" : f.DAT_SLURRY_DENSITY.Text = "75"
                   f.DAT_SLURRY_COEFF.Text = "0.025" : f.DAT_SOIL_COEFF.Text = "0.3" : f.DAT_RADIUS.Text = "100" : f.DAT_OBST_LOW_ELV.Text = "0"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Dim rows = Ui.Get(Function() f.GRD.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells(0).Value), Function(r) CStr(r.Cells(1).Value) & "|" & CStr(r.Cells(2).Value)))
        Dim feet = Function(k As String) CDbl(rows(k).Split(" "c)(0))
        Assert.Equal(feet("Total Horizontal Length"), feet("Horizontal Length From Entry To First Tangent") + 100 + feet("Horizontal Length From Second Tangent To Exit"), 2)
        Dim limit = CDbl(rows("Stress At Point Of Entry").Split("|"c)(1).Split(" "c)(0))
        Dim dr = 4.5 / 0.409
        Dim allowed = Math.PI * 4.5 ^ 2 * limit * (1 / dr - 1 / dr ^ 2) ' the limit is shown rounded to 1 psi
        Assert.InRange(CDbl(Ui.Get(Function() f.DAT_PULLALLOW.Text)), allowed * (1 - 1 / limit), allowed * (1 + 1 / limit))
        Assert.True(CDbl(Ui.Get(Function() f.DAT_MAXPULL.Text)) > 0)
        Dim graph As Object = Ui.Get(Function() f.Controls.Find("GRF_BORE", True)(0)) ' the chart, late bound
        Assert.Equal({"Point Of Exit", "2nd Tangent", "1st Tangent", "Point Of Entry"}, Ui.Get(Function() Enumerable.Range(0, CInt(graph.Series(1).Points.Count)).Select(Function(i) CStr(graph.Series(1).Points(i).Label)).ToArray()))
        Assert.True(Ui.Get(Function() CInt(graph.Series(0).Points.Count) > 100))
    End Sub
End Class
