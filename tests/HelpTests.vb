Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports LantaNia

''' <summary>
''' Help menu and Technical Support: guides, update notes, terms, web site and contact page handed to
''' the shell stand-in, About, the property-table update from the web stand-in, and the help request
''' sent to the mail stand-in.
''' </summary>
Public Class HelpTests
    Inherits UiTest
    Private Shared ReadOnly Site As String = Environment.GetEnvironmentVariable("LANTANIA_WWW")

    Private Shared Function MessagesSince(count As Integer) As String
        SyncLock Ui.Messages
            Return String.Join(" | ", Ui.Messages.Skip(count))
        End SyncLock
    End Function

    ''' <summary>
    ''' Clicks a menu item with BROWSER set to a recorder script (the shell stand-in hands its URL to
    ''' $BROWSER in a child process) and returns the URL it was handed, or "" if none came.
    ''' </summary>
    Private Shared Function Opened(item As Func(Of Global.LantaNia.LantaNia, ToolStripItem), Optional seconds As Integer = 10) As String
        Return Opened(Sub() item(Ui.Main).PerformClick(), seconds)
    End Function

    ''' <summary>Runs a click on the UI thread the same way and returns what the shell stand-in was handed.</summary>
    Friend Shared Function Opened(click As Action, Optional seconds As Integer = 10) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "help-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim script = Path.Combine(folder, "browser"), url = Path.Combine(folder, "url")
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf %s ""$1"" >""" & url & ".part"" && mv """ & url & ".part"" """ & url & """" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Dim before = Environment.GetEnvironmentVariable("BROWSER")
        Environment.SetEnvironmentVariable("BROWSER", script)
        Try
            Ui.Run(click)
            Dim limit = DateTime.Now.AddSeconds(seconds)
            While Not File.Exists(url) AndAlso DateTime.Now < limit
                Thread.Sleep(50)
            End While
            Return If(File.Exists(url), File.ReadAllText(url), "")
        Finally
            Environment.SetEnvironmentVariable("BROWSER", before)
            Directory.Delete(folder, True)
        End Try
    End Function

    Private Shared Sub AssertOpens(item As Func(Of Global.LantaNia.LantaNia, ToolStripItem), page As String)
        Ui.Start()
        Dim count = Ui.Messages.Count
        Assert.Equal(Site & page, Opened(item))
        Assert.Equal("", MessagesSince(count))
    End Sub

    <Fact>
    Public Sub DemonstrationGuideOpensFromTheSite()
        AssertOpens(Function(m) m.mnu_help_demo, "/app_docs/gc60/LantaNia_DemoGuide.pdf")
    End Sub

    <Fact>
    Public Sub GettingStartedGuideOpensFromTheSite()
        AssertOpens(Function(m) m.mnu_help_start, "/app_docs/gc60/LantaNia_GettingStarted.pdf")
    End Sub

    <Fact>
    Public Sub UpdateNotesOpenFromTheSite()
        AssertOpens(Function(m) m.mnu_help_notes, "/docs/LantaNia_UpdateNotes.pdf")
    End Sub

    <Fact>
    Public Sub TermsOfUseOpenFromTheSite()
        AssertOpens(Function(m) m.mnu_help_terms, "/app_docs/gc60/LantaNia_TermsOfUse.pdf")
    End Sub

    <Fact>
    Public Sub GoToWebsiteOpensTheHomePage()
        AssertOpens(Function(m) m.mnu_tech_b3pecom, "")
    End Sub

    <Fact>
    Public Sub ContactInformationOpensTheContactPage()
        AssertOpens(Function(m) m.mnu_tech_contact, "/contact.html")
    End Sub

    ''' <summary>
    ''' With the site on a closed port the guide and the update check say there is no connection,
    ''' the contact item shows the desk's details instead, and nothing is handed to the shell.
    ''' </summary>
    <Fact>
    Public Sub WithoutTheSiteGuidesAndUpdatesSayNoConnectionAndContactShowsTheDesk()
        Dim closed = New TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        Dim port = DirectCast(closed.LocalEndpoint, IPEndPoint).Port
        closed.Stop()
        Environment.SetEnvironmentVariable("LANTANIA_WWW", "http://127.0.0.1:" & port)
        Try
            Ui.Run(Sub() FNCT_MAIN.Set_Globals())
            Dim count = Ui.Messages.Count
            Assert.Equal("", Opened(Function(m) m.mnu_help_demo, 1))
            Assert.Equal("", Opened(Function(m) m.mnu_tech_contact, 1))
            Ui.Run(Sub() Ui.Main.mnu_help_update.PerformClick())
            Assert.Equal("No Internet Connection - Online Documentation Is Not Available. | " &
                         "CALRITEC LLC" & vbCr & vbCr & "Telephone Number: 555-0100" & vbCr & "Email: help@calritec.example" & vbCr & "Website: www.calritec.example | " &
                         "No Internet Connection - Online Updates Are Not Available.", MessagesSince(count))
        Finally
            Environment.SetEnvironmentVariable("LANTANIA_WWW", Site)
            Ui.Run(Sub() FNCT_MAIN.Set_Globals())
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheDemonstrationPathsFileDatesAndSeparators()
        Dim count = Ui.Messages.Count
        Ui.Run(Sub() Ui.Main.mnu_help_about.PerformClick())
        Dim about = MessagesSince(count)
        Dim app = FNCT_GLOBAL.APP_PATH
        Assert.StartsWith(FNCT_GLOBAL.COPYRIGHT_STR & vbCr & "Revision: 6.1.34 - January 30, 2023" & vbCr, about)
        Assert.Contains(vbCr & "This Is A Demonstration Version." & vbCr, about)
        Assert.Contains("Application Path: " & app & vbCr & "Property Tables Path: " & FNCT_GLOBAL.PROP_PATH & vbCr &
                        "Specifications Path: " & FNCT_GLOBAL.SPEC_PATH & vbCr & "Initialization Files Path: " & FNCT_GLOBAL.INI_PATH & vbCr &
                        "Default File Path: " & FNCT_GLOBAL.FILE_PATH & vbCr, about)
        Assert.Contains("LantaNia EXE Date: " & File.GetLastWriteTime(app & "LantaNia.exe") & vbCr, about)
        Assert.Contains("LantaNia API Date: " & File.GetLastWriteTime(app & "gcapi.dll") & vbCr, about)
        Assert.DoesNotContain("Startup EXE Date", about) ' no gc_startup.exe beside the program: the line is left out
        Assert.EndsWith("Detected Decimal Symbol: ." & vbCr & "Detected Digit Grouping Symbol: ," & vbCr & vbCr, about)
    End Sub

    ''' <summary>Clicks Check For Property Table Update and waits for its closing message.</summary>
    Private Shared Function CheckForUpdate() As String
        Dim count = Ui.Messages.Count
        Ui.Run(Sub() Ui.Main.mnu_help_update.PerformClick())
        Dim limit = DateTime.Now.AddSeconds(60)
        While Not MessagesSince(count).EndsWith("Up To Date.") AndAlso Not MessagesSince(count).EndsWith("Try Again Later.") AndAlso DateTime.Now < limit
            Thread.Sleep(100)
        End While
        Return MessagesSince(count)
    End Function

    ''' <summary>
    ''' The site's archives are newer than the shipped last update (09/30/2020): the update is offered,
    ''' each existing table of prop_ask.zip is asked about before it is overwritten, prop_over.zip's are
    ''' overwritten unasked, and the last update becomes today; a second check then finds nothing newer.
    ''' </summary>
    <Fact>
    Public Sub PropertyTableUpdateUnpacksNewerTablesThenFindsNone()
        Ui.Start()
        Dim props = FNCT_GLOBAL.PROP_PATH, saved = FNCT_GLOBAL.last_update, updates = FNCT_GLOBAL.update_path
        Dim pipe = File.ReadAllBytes(props & "pipe.ppf"), started = DateTime.Now
        Try
            Dim first = CheckForUpdate()
            Assert.StartsWith("An Update For The Property Tables Is Available", first)
            Assert.Contains("Do You Wish To Overwrite The pipe.ppf Property Table File...", first)
            Assert.Contains("Do You Wish To Overwrite The f627_1in_38.rtb Property Table File...", first)
            Assert.DoesNotContain(".efv", first)
            Assert.EndsWith("Your Files Are Up To Date.", first)
            Assert.True(File.GetLastWriteTime(props & "pipe.ppf") >= started)
            Assert.Equal(pipe, File.ReadAllBytes(props & "pipe.ppf"))
            Assert.True(File.GetLastWriteTime(props & "umac_efv500.efv") >= started)
            Assert.False(File.Exists(props & "prop_ask.zip") OrElse File.Exists(props & "prop_over.zip"))
            Dim limit = DateTime.Now.AddSeconds(5) ' the date is set once the closing message is answered
            While FNCT_GLOBAL.last_update = saved AndAlso DateTime.Now < limit
                Thread.Sleep(50)
            End While
            Assert.Equal(DateTime.Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture), FNCT_GLOBAL.last_update)

            Assert.Equal("Your Files Are Up To Date.", CheckForUpdate())
            ' Archives older than the last update are not newer; archives the site cannot date are an error.
            FNCT_GLOBAL.last_update = DateTime.Today.AddDays(2).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
            Assert.Equal("Your Files Are Up To Date.", CheckForUpdate())
            FNCT_GLOBAL.update_path = "/app_support/gc60/none/"
            Assert.Equal("An Error Occurred During The Update Process - Try Again Later.", CheckForUpdate())
        Finally
            FNCT_GLOBAL.last_update = saved
            FNCT_GLOBAL.update_path = updates
        End Try
    End Sub

    ''' <summary>Whole days from the last update to the file's Last-Modified date, or the failing step.</summary>
    <Fact>
    Public Sub HttpDateCountsDaysFromTheLastUpdateOrGivesTheFailingStep()
        Ui.Start()
        Dim updates = Site & "/app_support/gc60/updates/properties/"
        Dim saved = FNCT_GLOBAL.last_update
        Try
            FNCT_GLOBAL.last_update = "09/30/2020"
            Dim days = FNCT_HTTP.Ck_HTTP_Date(updates & "prop_ask.zip").Result
            Assert.True(days > 0, days.ToString())
            Assert.Equal(-2L, FNCT_HTTP.Ck_HTTP_Date(updates & "prop_none.zip").Result) ' no such file: no date
            FNCT_GLOBAL.last_update = DateTime.Today.AddDays(1).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
            days = FNCT_HTTP.Ck_HTTP_Date(updates & "prop_ask.zip").Result
            Assert.True(days <= 0, days.ToString()) ' whole days (Fix of the time span): a day ahead is not newer
            FNCT_GLOBAL.last_update = ""
            Assert.Equal(-3L, FNCT_HTTP.Ck_HTTP_Date(updates & "prop_ask.zip").Result) ' unreadable last update
            Dim closed = New TcpListener(IPAddress.Loopback, 0)
            closed.Start()
            Dim port = DirectCast(closed.LocalEndpoint, IPEndPoint).Port
            closed.Stop()
            Assert.Equal(-1L, FNCT_HTTP.Ck_HTTP_Date("http://127.0.0.1:" & port & "/prop_ask.zip").Result) ' no answer
        Finally
            FNCT_GLOBAL.last_update = saved
        End Try
    End Sub

    ''' <summary>Opens Send Help Request and lets fill act on the dialog, as a user does, before it closes.</summary>
    Private Shared Sub HelpRequest(fill As Action(Of SendEmail))
        Ui.Responder = Function(f, words)
                           Dim mail = TryCast(f, SendEmail)
                           If mail Is Nothing Then Return False
                           fill(mail)
                           Return True
                       End Function
        Try
            Ui.Run(Sub() Ui.Main.mnu_tech_email.PerformClick())
        Finally
            Ui.Responder = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' A request with an attachment reaches the help desk's mailbox with the user's subject, the message
    ''' followed by the details block, the user's address to reply to, and the attached file.
    ''' </summary>
    <Fact>
    Public Sub HelpRequestIsSentWithTheDetailsAndTheAttachment()
        Dim subject = "Meter sizing " & Guid.NewGuid().ToString("N")
        Dim attached = Path.Combine(Path.GetTempPath(), "help-notes.txt")
        File.WriteAllText(attached, "Station 12 readings")
        Dim count = Ui.Messages.Count
        HelpRequest(Sub(m)
                        m.DAT_NAME.Text = "Ann Tester" : m.DAT_EMAIL.Text = "Ann@Example.com"
                        m.DAT_SUBJECT.Text = subject : m.DAT_MSG.Text = "How do I size a rotary meter?"
                        m.DAT_FILE.Text = attached
                        Ui.Click(m.CMD_SEND)
                    End Sub)
        File.Delete(attached)
        Assert.Equal("Help Request... | Help Request Sent - A Customer Support Representative Will Respond As Soon As Possible.", MessagesSince(count))
        Dim box = Path.Combine(Environment.GetEnvironmentVariable("LANTANIA_MAILDIR"), "new")
        Dim sent = Directory.GetFiles(box).Select(Function(f) File.ReadAllText(f)).Single(Function(t) t.Contains("Subject: " & subject))
        Assert.Contains("From: ""Ann Tester"" <help@helpdesk.example>", sent)
        Assert.Contains("Reply-To: ann@example.com", sent)
        Assert.Contains("How do I size a rotary meter?" & vbLf & vbLf & "User Name: Ann Tester" & vbLf & "Email Address: ann@example.com" & vbLf &
                        "Licensed To: DEMONSTRATION" & vbLf & "LantaNia Revision: 6.1.34 - January 30, 2023", sent.Replace(vbCrLf, vbLf))
        Assert.Contains("content-disposition: attachment; filename=help-notes.txt", sent, StringComparison.OrdinalIgnoreCase)
        Assert.Contains(Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes("Station 12 readings")), sent)
    End Sub

    ''' <summary>Each missing or bad field is refused with its own message, in the dialog's order, and nothing is sent.</summary>
    <Fact>
    Public Sub HelpRequestRefusesEachMissingOrBadField()
        Dim count = Ui.Messages.Count
        HelpRequest(Sub(m)
                        m.DAT_NAME.Text = "" : m.DAT_EMAIL.Text = "" : m.DAT_SUBJECT.Text = "" : m.DAT_MSG.Text = "" : m.DAT_FILE.Text = ""
                        Ui.Click(m.CMD_SEND)
                        m.DAT_NAME.Text = "Ann Tester" : m.DAT_EMAIL.Text = "ann@example"
                        Ui.Click(m.CMD_SEND)
                        m.DAT_EMAIL.Text = "ann@example.com"
                        Ui.Click(m.CMD_SEND)
                        m.DAT_SUBJECT.Text = "Meter sizing"
                        Ui.Click(m.CMD_SEND)
                        m.DAT_MSG.Text = "How do I size a rotary meter?" : m.DAT_FILE.Text = "/nonexistent/notes.txt"
                        Ui.Click(m.CMD_SEND)
                        Ui.Click(m.CMD_CANCEL)
                    End Sub)
        Assert.Equal("Help Request... | Enter A Name. | A Valid Email Address Is Required. | Enter The Subject Of The Help Request. | " &
                     "Type The Details Of The Help Request In The Message Field. | " &
                     "Invalid File Name - Type The Full File Path Or Use The 'Browse' Button To Select A File.", MessagesSince(count))
    End Sub

    <Fact>
    Public Sub ValidEmailAcceptsAddressesAndRefusesOthers()
        Dim results = Ui.Get(Function()
                                 Using m As New SendEmail()
                                     Return {"ann@example.com", "ann.b-c_d@mail.example.org", "ANN@EXAMPLE.COM", "ann@[192.168.0.1]", "ann+help@example.travel",
                                             "", "ann", "ann@example", "ann@.com", "ann smith@example.com", "ann@example.c"}.
                                             Select(Function(a) a & "=" & m.Valid_Email(a)).ToArray()
                                 End Using
                             End Function)
        Assert.Equal({"ann@example.com=True", "ann.b-c_d@mail.example.org=True", "ANN@EXAMPLE.COM=True", "ann@[192.168.0.1]=True", "ann+help@example.travel=True",
                      "=False", "ann=False", "ann@example=False", "ann@.com=False", "ann smith@example.com=False", "ann@example.c=False"}, results)
    End Sub
End Class
