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

    ''' <summary>
    ''' The Base Conditions dialog filled as in GasPropertiesTests, with the viscosity in lbm/ft-sec and
    ''' the compressibility factors entered in the window (no gas properties file ships).
    ''' </summary>
    Friend Shared Function Base(f As Form, words As String) As Boolean
        Dim b = TryCast(f, SetBaseCond)
        If b Is Nothing Then Return False
        b.DAT_P.Text = "14.73" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
        b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
        b.DAT_SG.Text = "0.6" : b.DAT_SHR.Text = "1.31" : b.DAT_VIS.Text = "0.0000069" : Ui.Pick(b.UNIT_LST_VUS, "Lbm/ft-sec") : b.DAT_HV.Text = "1000"
        Ui.Pick(b.LST_PATM, "None - Entered Value") : Ui.Pick(b.LST_ZF, "None - Entered Values")
        Ui.Click(b.CMD_APPLY)
        Return True
    End Function

    <Fact>
    Public Sub OrificeScratch()
        Dim f = Ui.Open(Of CalcOrifice)(Function(m) m.mnu_meter_orifice)
        Ui.Responder = AddressOf Base
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Dim q As New List(Of String)
        For Each m In {"American Gas Association Report No 3 1985", "American Gas Association Report No 3 1992", "American Gas Association Report No 3 2013"}
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, m)
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_TUBE.Text = "4.026" : f.DAT_ORF.Text = "2"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "50"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   Ui.Pick(f.UNIT_LST_TRUS, "Fahrenheit") : f.DAT_RT_ORF.Text = "60" : f.DAT_RT_TUBE.Text = "60"
                   Ui.Pick(f.UNIT_LST_XUS, "In/in-F") : f.DAT_XORF.Text = "0.0000093" : f.DAT_XTUBE.Text = "0.0000062"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1" : f.DAT_ZS.Text = "1"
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
    <Fact>
    Public Sub ConeScratch()
        Dim f = Ui.Open(Of CalcCone)(Function(m) m.mnu_meter_cone)
        Ui.Responder = AddressOf Base
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Dim q As New List(Of String)
        For Each dp In {"150", "50"}
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, "McCrometer - V-Cone Flowmeters")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_TUBE.Text = "4.026" : f.DAT_CONE.Text = "2.8"
                   f.DAT_METER.Text = "0.8" : f.DAT_MFACTOR.Text = "1"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = dp
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   Ui.Pick(f.UNIT_LST_TRUS, "Fahrenheit") : f.DAT_TR_CONE.Text = "60" : f.DAT_TR_TUBE.Text = "60"
                   Ui.Pick(f.UNIT_LST_XUS, "In/in-F") : f.DAT_XCONE.Text = "0.0000093" : f.DAT_XTUBE.Text = "0.0000062"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1"
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Scratch.Dump(f, "cone" & q.Count) : q.Add(Ui.Get(Function() f.DAT_Q.Text & vbLf & f.DAT_OTHER.Text))
        If q.Count = 1 Then Shots.Shot("cone")
        Next
        Ui.Responder = Nothing
        System.IO.File.WriteAllText("/tmp/meters/coneq.txt", String.Join(vbLf & "=====" & vbLf, q))
    End Sub
    <Fact>
    Public Sub ConeDirect()
        Dim r As Short
        Dim n0 = Ui.Messages.Count
        Ui.Run(Sub()
                   Dim m As Short = 2, ci As Short = 3, d As Single = 4.026F, o As Single = 2.8F, dp As Single = 5.414F, q As Double = 0, pf As Single = 114.73F, tf As Single = 519.67F, pb As Single = 14.73F, tb As Single = 519.67F
                   Dim sg As Single = 0.6F, sgr As Short = 0, mu As Single = 0.0000069F, zb As Single = 1, zf As Single = 1, k As Single = 1.31F, zm As Short = 11, prp = "", tro As Single = 519.67F, trt As Single = 519.67F, xo As Single = 0, xt As Single = 0, cf As Single = 0.8F, vp As Single, vt As Single, mf As Single = 1, ig As Short, pa As Single = 14.73F, roe As Single, det = "", v As Short = 1
                   r = FNCT_METER.Calc_Cone(m, ci, d, o, dp, q, pf, tf, pb, tb, sg, sgr, mu, zb, zf, k, zm, prp, tro, trt, xo, xt, cf, vp, vt, mf, ig, pa, roe, det, v)
               End Sub)
        System.IO.File.WriteAllText("/tmp/meters/conedirect.txt", r & vbLf & String.Join(vbLf, Ui.Messages.Skip(n0)))
    End Sub
    <Fact>
    Public Sub PulseScratch()
        Dim f = Ui.Open(Of CalcPulse)(Function(m) m.mnu_meter_pulse)
        Ui.Responder = AddressOf Base
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)

                   Ui.Pick(f.LST_METHOD, "American Gas Association Report No 7 (K-Factor Method)")
                   Ui.Pick(f.UNIT_LST_VOLUS1, "Cf") : f.DAT_MF.Text = "10"
                   f.DAT_CNT.Text = "1000"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "5"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1"
                   Ui.Pick(f.UNIT_LST_VOLUS2, "Cf")
                   Ui.Click(f.CALC_LBL_VOL)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Scratch.Dump(f, "pulse") : Shots.Shot("pulse")
    End Sub
    <Fact>
    Public Sub FlowLimitScratch()
        Dim f = Ui.Open(Of CalcFlowLimit)(Function(m) m.mnu_meter_flowlimit)
        Ui.Responder = AddressOf Base
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, "Sonic Nozzle")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_ORF.Text = "0.5"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_SP.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1"
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Scratch.Dump(f, "flim") : Shots.Shot("flim")
    End Sub
    <Fact>
    Public Sub SonicScratch()
        Dim f = Ui.Open(Of CalcUltraSonic)(Function(m) m.mnu_meter_sos)
        Ui.Responder = AddressOf Base
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_METHOD, "Generic Ultrasonic Meter Flow")
                   Ui.Pick(f.UNIT_LST_DUS, "Inches") : f.DAT_LST_D.Text = "4.026"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec") : f.DAT_VEL.Text = "20"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1"
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Scratch.Dump(f, "sonic") : Shots.Shot("sonic")
    End Sub
    <Fact>
    Public Sub MeterTableDump()
        Dim sb As New System.Text.StringBuilder
        Ui.Run(Sub()
                   sb.AppendLine("CNT " & FNCT_PROP.METER_CNT)
                   For i = 0 To FNCT_PROP.METER_CNT
                       Dim m As Object = FNCT_PROP.METER(i)
                       For Each fi In m.GetType().GetFields()
                           Dim v = fi.GetValue(m)
                           If TypeOf v Is Char() Then v = New String(DirectCast(v, Char())).Trim()
                           sb.Append(fi.Name & "=" & CStr(If(v, "")) & "; ")
                       Next
                       sb.AppendLine()
                   Next
               End Sub)
        System.IO.File.WriteAllText("/tmp/meters/metertable.txt", sb.ToString())
    End Sub
    <Fact>
    Public Sub DiaphragmScratch()
        Dim f = Ui.Open(Of CalcDiaphragm)(Function(m) m.mnu_meter_dia)
        Ui.Responder = AddressOf Base
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Dim q As New List(Of String)
        For Each m In {"Rockwell Diaphragm Meter Sizing", "Sprague Diaphragm Meter Sizing", "GRI/SWRI Diaphragm Meter Sizing"}
        Ui.Run(Sub()
                   Ui.Pick(f.LST_METHOD, m)
                   Ui.Pick(f.DAT_LST_METER, "AL-425")
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "0.25"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "0.5"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Pick(f.UNIT_LST_TUS, "Fahrenheit") : f.DAT_TF.Text = "60"
                   f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1"
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh")
                   Ui.Click(f.CALC_LBL_Q)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Scratch.Dump(f, "dia" & q.Count) : q.Add(Ui.Get(Function() f.DAT_Q.Text & " " & f.DAT_CALC.Text))
        If q.Count = 1 Then Shots.Shot("dia")
        Next
        Ui.Responder = Nothing
        System.IO.File.WriteAllText("/tmp/meters/diaq.txt", String.Join(vbLf, q))
    End Sub
    <Fact>
    Public Sub RotTurbScratch()
        Dim r = Ui.Open(Of CalcRotary)(Function(m) m.mnu_meter_rotary)
        Ui.Responder = AddressOf Base
        Ui.Run(Sub()
                   Ui.Click(r.CMD_BASE)
                   Ui.Pick(r.LST_METHOD, "Generic Rotary Meter Flow")
                   Ui.Pick(r.DAT_LST_METER, "3M175")
                   Ui.Pick(r.UNIT_LST_PUS, "Psi") : r.DAT_P.Text = "5"
                   Ui.Pick(r.UNIT_LST_ZUS, "Psi (Abs)") : r.DAT_Z.Text = "14.73"
                   Ui.Pick(r.UNIT_LST_TUS, "Fahrenheit") : r.DAT_TF.Text = "60"
                   r.DAT_ZF.Text = "1" : r.DAT_ZB.Text = "1"
                   Ui.Pick(r.UNIT_LST_QUS, "Cfh")
                   Ui.Click(r.CALC_LBL_Q)
                   Ui.Click(r.CMD_CALC)
               End Sub)
        Scratch.Dump(r, "rot") : Shots.Shot("rot")
        Dim t = Ui.Open(Of CalcTurbine)(Function(m) m.mnu_meter_turbine)
        Ui.Run(Sub()
                   Ui.Click(t.CMD_BASE)
                   Ui.Pick(t.LST_METHOD, "Generic Turbine Meter Flow")
                   Ui.Pick(t.DAT_LST_METER, "T-18 4in")
                   Ui.Pick(t.UNIT_LST_PUS, "Psi") : t.DAT_P.Text = "100"
                   Ui.Pick(t.UNIT_LST_ZUS, "Psi (Abs)") : t.DAT_Z.Text = "14.73"
                   Ui.Pick(t.UNIT_LST_TUS, "Fahrenheit") : t.DAT_TF.Text = "60"
                   Ui.Pick(t.UNIT_LST_DPUS, "Inches H2O")
                   t.DAT_ZF.Text = "1" : t.DAT_ZB.Text = "1"
                   Ui.Pick(t.UNIT_LST_QUS, "Cfh")
                   Ui.Click(t.CALC_LBL_Q)
                   Ui.Click(t.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Scratch.Dump(t, "turb") : Shots.Shot("turb")
    End Sub
    <Fact>
    Public Sub MatchScratch()
        Dim f = Ui.Open(Of MatchMeter)(Function(m) m.mnu_meter_match)
        Ui.Responder = AddressOf Base
        Dim rows As New List(Of String)
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.LST_TYPE, "Rotary")
                   Ui.Pick(f.UNIT_LST_QUS, "Cfh") : f.DAT_MAXQ.Text = "5000"
                   Ui.Pick(f.UNIT_LST_PUS, "Psi") : f.DAT_P.Text = "5"
                   Ui.Pick(f.UNIT_LST_DPUS, "Inches H2O") : f.DAT_DP.Text = "1"
                   f.DAT_LOWER.Text = "10" : f.DAT_UPPER.Text = "90"
                   Ui.Pick(f.UNIT_LST_VELUS, "Feet/sec") : f.DAT_MAXVEL.Text = "100"
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                   Ui.Click(f.CMD_MATCH)
                   For Each r As DataGridViewRow In f.GRD.Rows
                       rows.Add(String.Join(" | ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(If(c.Value, "")))))
                   Next
                   rows.Add("----- ALL")
                   Ui.Pick(f.LST_TYPE, "Any/All")
                   Ui.Click(f.CMD_ALL)
                   For Each r As DataGridViewRow In f.GRD.Rows
                       rows.Add(String.Join(" | ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(If(c.Value, "")))))
                   Next
               End Sub)
        Ui.Responder = Nothing
        Scratch.Dump(f, "match") : Shots.Shot("match")
        System.IO.File.WriteAllText("/tmp/meters/matchrows.txt", String.Join(vbLf, rows))
    End Sub
End Class
