Imports LantaNia

Public Class GasPropertiesTests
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
End Class
