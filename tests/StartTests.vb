Imports LantaNia

Public Class StartTests
    Inherits UiTest
    <Fact>
    Public Sub DemonstrationStartRunsStartUpBehindTheLicenceRefusal()
        Ui.Start()
        Assert.True(Ui.Get(Function() Ui.Main.IsMdiContainer AndAlso Ui.Main.MainMenuStrip IsNot Nothing OrElse Ui.Main.Controls.OfType(Of MenuStrip).Any()))
        Assert.Contains(Ui.Messages, Function(m) m.Contains("API License Is Invalid"))
        ' The shipped settings and property tables resolve beside the program: no table or path warning.
        Assert.DoesNotContain(Ui.Messages.Take(Ui.StartMessages), Function(m) m.Contains("Not Found") OrElse m.Contains("Path"))
        Assert.Equal(CShort(-99), DLL_GCAPI.api_lic_ok)
        Assert.Equal(FNCT_MAIN.APP_DEMO, FNCT_GLOBAL.APP_STYLE)
        Assert.Equal(FNCT_MAIN.APP_OK, FNCT_GLOBAL.CODE_CK)
        ' The demonstration notice stays open beside the main window until Continue.
        Dim notice = Ui.Get(Function() Application.OpenForms.OfType(Of ShowDemoWords)().FirstOrDefault())
        Assert.NotNull(notice)
        ' View Demonstration Guide hands the guide shipped beside the program to the shell opener.
        Dim count = Ui.Messages.Count
        Assert.Equal(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "docs", "LantaNia_DemoGuide.pdf"), HelpTests.Opened(Sub() Ui.Click(notice.CMD_VIEW)))
        Assert.Equal(count, Ui.Messages.Count)
        Ui.Run(Sub() Ui.Click(notice.CMD_CONT))
        Assert.False(Ui.Get(Function() Application.OpenForms.OfType(Of ShowDemoWords)().Any()))
    End Sub
End Class
