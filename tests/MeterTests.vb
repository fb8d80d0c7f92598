Imports LantaNia

Public Class MeterTests
    ''' <summary>
    ''' 5 psig with 14.73 psia atmosphere, 1000 cf metered, base 14.73 psia, Z = 1:
    ''' VB = 1000 * 19.73 / 14.73 = 1339.443 cf; the factor is VB / V = 1.339443.
    ''' </summary>
    <Fact>
    Public Sub PFactorGivesTheBaseVolumeAndFactor()
        Dim f = Ui.Open(Of CalcPFactor)(Function(m) m.mnu_meter_fpf)
        Ui.Responder = AddressOf GasPropertiesTests.BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_P1.Text = "5"
                   Ui.Pick(f.UNIT_LST_VUS1, "Cf") : f.DAT_V.Text = "1000"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_VUS2, "Cf")
                   Ui.Click(f.CALC_LBL_VB)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Scratch.Dump(f, "pf") : Shots.Shot("pf")
        Assert.Equal(1339.443, CDbl(Ui.Get(Function() f.DAT_VB.Text)), 2)
        Assert.Equal(1.339443, CDbl(Ui.Get(Function() f.DAT_FPM.Text)), 3)
    End Sub

    <Fact>
    Public Sub QstdScratch()
        Dim f = Ui.Open(Of CalcQstd)(Function(m) m.mnu_meter_qstd)
        Ui.Responder = AddressOf GasPropertiesTests.BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_PF.Text = "5"
                   Ui.Pick(f.UNIT_LST_QUS1, "Cf") : f.DAT_VF.Text = "1000"
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : f.DAT_TF.Text = "40"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit") : f.DAT_TB.Text = "60"
                   Ui.Pick(f.UNIT_LST_QUS2, "Cf")
                   Ui.Click(f.CALC_LBL_VB)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Scratch.Dump(f, "qstd") : Shots.Shot("qstd")
    End Sub

    <Fact>
    Public Sub QBaseScratch()
        Dim f = Ui.Open(Of CalcQBase)(Function(m) m.mnu_meter_qbase)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi (Abs)") : f.DAT_PB1.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_QUS1, "Cf") : f.DAT_VB1.Text = "1000"
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : f.DAT_TB1.Text = "60"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB2.Text = "14.65"
                   Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit") : f.DAT_TB2.Text = "60"
                   Ui.Pick(f.UNIT_LST_QUS2, "Cf")
                   Ui.Click(f.CALC_LBL_VB2)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Scratch.Dump(f, "qbase") : Shots.Shot("qbase")
        Ui.Run(Sub()
                   Ui.Click(f.CALC_LBL_TB2)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Scratch.Dump(f, "qbase2")
    End Sub

    <Fact>
    Public Sub QCompareScratch()
        Dim f = Ui.Open(Of CalcQCompare)(Function(m) m.mnu_meter_qcompare)
        Ui.Run(Sub()
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi (Abs)") : f.DAT_PB1.Text = "14.65"
                   Ui.Pick(f.UNIT_LST_VOLUS1, "Cf") : f.DAT_VB1.Text = "1000"
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : f.DAT_TB1.Text = "60"
                   Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB2.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit") : f.DAT_TB2.Text = "60"
                   Ui.Pick(f.UNIT_LST_VOLUS2, "Cf") : f.DAT_VB2.Text = "1000"
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Scratch.Dump(f, "qcmp") : Shots.Shot("qcmp")
    End Sub

    Friend Shared Function Base(f As Form, words As String) As Boolean
        Dim b = TryCast(f, SetBaseCond)
        If b IsNot Nothing Then Ui.Pick(b.UNIT_LST_VUS, "Lbm/ft-sec")
        Return GasPropertiesTests.BaseConditions(f, words)
    End Function

    <Fact>
    Public Sub OrificeScratch()
        Dim f = Ui.Open(Of CalcOrifice)(Function(m) m.mnu_meter_orifice)
        Ui.Responder = AddressOf Base
        Dim q As New List(Of String)
        For Each m In {"American Gas Association Report No 3 1985", "American Gas Association Report No 3 1992", "American Gas Association Report No 3 2013"}
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, m)
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_TUBE.Text = "4.026" : f.DAT_ORF.Text = "2"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "50"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   Ui.Pick(f.UNIT_LST_TRUS, "Fahrenheit") : f.DAT_RT_ORF.Text = "68" : f.DAT_RT_TUBE.Text = "68"
                   Ui.Pick(f.UNIT_LST_XUS, "In/in-F") : f.DAT_XORF.Text = "0.0000093" : f.DAT_XTUBE.Text = "0.0000062"
                   f.OPT_FLANGE.Checked = True
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Scratch.Dump(f, "orf" & q.Count) : q.Add(Ui.Get(Function() f.DAT_Q.Text & vbLf & f.DAT_OTHER.Text))
        If q.Count = 1 Then Shots.Shot("orf")
        Next
        Ui.Responder = Nothing
        System.IO.File.WriteAllText("/tmp/meters/orfq.txt", String.Join(vbLf & "=====" & vbLf, q))
    End Sub
End Class
