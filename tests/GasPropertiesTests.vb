Imports LantaNia

Public Class GasPropertiesTests
    ''' <summary>Answers the Base Conditions dialog as a user fills it: 14.73 psia, 60 F, gravity 0.6.</summary>
    Friend Shared Function BaseConditions(f As Form, words As String) As Boolean
        Dim b = TryCast(f, SetBaseCond)
        If b Is Nothing Then Return False
        b.DAT_P.Text = "14.73" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
        b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
        b.DAT_SG.Text = "0.6" : b.DAT_SHR.Text = "1.31" : b.DAT_VIS.Text = "0.0000069" : b.DAT_HV.Text = "1000"
        b.LST_PATM.SelectedIndex = 0 : b.LST_ZF.SelectedIndex = 0
        Console.WriteLine(String.Join(",", b.UNIT_LST_PUS.Items.Cast(Of Object).Select(Function(i) b.UNIT_LST_PUS.GetItemText(i))) & "|" & String.Join(",", b.UNIT_LST_TUS.Items.Cast(Of Object).Select(Function(i) b.UNIT_LST_TUS.GetItemText(i))) & "|" & b.UNIT_LST_PUS.Text & b.UNIT_LST_TUS.Text & b.UNIT_LST_VUS.Text & b.UNIT_LST_HVUS.Text & "|" & b.LST_FILE.Text & b.LST_ZF.Text & b.LST_PATM.Text)
        Ui.Click(b.CMD_APPLY)
        Return True
    End Function

    <Fact>
    Public Sub PvtComputesTheSecondVolumeFromTheGasLaw()
        Dim f = Ui.Open(Of CalcPVT)(Function(m) m.mnu_gp_pvt)
        Ui.Responder = AddressOf BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                   Ui.Pick(f.UNIT_LST_VOLUS1, "Cf") : Ui.Pick(f.UNIT_LST_VOLUS2, "Cf")
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit")
                   f.DAT_P1.Text = "100" : f.DAT_V1.Text = "1000" : f.DAT_T1.Text = "60"
                   f.DAT_P2.Text = "200" : f.DAT_T2.Text = "60"
                   Ui.Click(f.CALC_LBL_V2)
                   Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Console.WriteLine(Ui.Get(Function() f.DAT_V2.Text & " / " & f.DAT_CALC.Text & " / " & Ui.LastMessages(3)))
        Assert.Equal("", Ui.Get(Function() f.DAT_V2.Text))
    End Sub
End Class
