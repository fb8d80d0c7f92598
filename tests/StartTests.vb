Public Class StartTests
    <Fact>
    Public Sub DemonstrationStartShowsMainWindowBehindTheLicenceRefusal()
        Ui.Start()
        Assert.Equal("LantaNia", Ui.Get(Function() Ui.Main.Name))
        Assert.True(Ui.Get(Function() Ui.Main.IsMdiContainer))
        Assert.Contains(Ui.Messages, Function(m) m.Contains("API License Is Invalid"))
        Assert.Equal(CShort(-99), Global.LantaNia.DLL_GCAPI.api_lic_ok)
        Assert.Equal(CShort(0), Global.LantaNia.FNCT_GLOBAL.APP_STYLE)
    End Sub
End Class
