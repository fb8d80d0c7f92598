' Drives the main window's File, Applications and Window menus and the calculation menus through
' Ui, then checks the program's globals, menus, windows and settings file. Each test raises menu
' clicks with Ui.Run, reads state back with Ui.Get, and answers modal dialogs with a Ui.Responder.
' The responder takes the dialog's form and returns False for forms it does not handle. Messages
' shown are collected in Ui.Messages: a test records the count first and then looks only at what
' came after. Globals a test changes are captured first and put back in a Finally block, and
' KeepSettings restores the settings file the same way.
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports LantaNia

''' <summary>
''' File > Preferences, Applications, Window and Exit, driven through the main window's menus, and the
''' calculation menus' windows opened on the shipped data. The tests that make the program save its
''' settings file put the file back as it was, so the next run starts alike.
''' </summary>
Public Class MenuTests
    Inherits UiTest
    ''' <summary>
    ''' Ui.Start runs before the path is built, so this can be called before any other Ui call.
    ''' </summary>
    Private Shared Function SettingsFile() As String
        Ui.Start()
        Return FNCT_GLOBAL.INI_DIR & FNCT_MAIN.APP_INI
    End Function

    ''' <summary>
    ''' Runs the test and then puts the settings file back byte for byte, or deletes it if it did
    ''' not exist. The responder is cleared in the same Finally, so a failing test cannot leave it
    ''' answering the next test's dialogs.
    ''' </summary>
    Private Shared Sub KeepSettings(test As Action)
        Dim file = SettingsFile()
        ' Nothing means the file was absent. That is kept apart from an existing empty file, which
        ' gets written back empty.
        Dim before = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
        Try
            test()
        Finally
            Ui.Responder = Nothing
            If before Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllBytes(file, before)
        End Try
    End Sub

    ''' <summary>
    ''' Makes a uniquely named folder under the temp folder, for example "lantania_menus_ini_" plus
    ''' eight GUID hex digits. A trailing "/" is added because the program joins file names straight
    ''' onto its folder paths.
    ''' </summary>
    Private Shared Function NewFolder(name As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "lantania_menus_" & name & "_" & Guid.NewGuid().ToString("N").Substring(0, 8)) & "/"
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    <Fact>
    Public Sub PathsAreAppliedAndSavedAndCancelKeepsThem()
        ' The four folder paths are kept so the Finally can restore them and reload the property
        ' tables.
        Dim saved = Ui.Get(Function() New String() {FILE_PATH, INI_PATH, PROP_PATH, SPEC_PATH})
        Dim files = NewFolder("files"), ini = NewFolder("ini"), props = NewFolder("props"), specs = NewFolder("specs")
        KeepSettings(Sub()
                         Try
                             ' Fills all four boxes of the paths dialog and closes it. Returning
                             ' True tells Ui the dialog was handled.
                             Ui.Responder = Function(f, words)
                                                Dim p = TryCast(f, SetPath)
                                                If p Is Nothing Then Return False
                                                p.DAT_CALC.Text = files : p.DAT_INI.Text = ini : p.DAT_PROP.Text = props : p.DAT_SPEC.Text = specs
                                                Ui.Click(p.CMD_CLOSE)
                                                Return True
                                            End Function
                             Dim seen = Ui.Messages.Count
                             Ui.Run(Sub() Ui.Main.mnu_pref_paths.PerformClick())
                             ' The new paths are in the globals as soon as the dialog closes, in
                             ' the order calculation, settings, property, specification.
                             Assert.Equal(New String() {files, ini, props, specs}, Ui.Get(Function() New String() {FILE_PATH, INI_PATH, PROP_PATH, SPEC_PATH}))
                             ' The new property folder is read at once (it holds no tables), and window placements
                             ' now go to the new settings folder.
                             Assert.Contains(Ui.Messages.Skip(seen), Function(m) m.Contains("Pipe Property Table") AndAlso m.Contains("Not Found"))
                             ' Opening Preferences and cancelling it makes the window write its
                             ' placement file, which must now land in the new settings folder.
                             Ui.Run(Sub()
                                        Ui.Main.mnu_pref_opt.PerformClick()
                                        Ui.Click(Ui.Main.MdiChildren.OfType(Of SetPref)().Single().CMD_CANCEL)
                                    End Sub)
                             Assert.True(IO.File.Exists(ini & "setpref_frm.ini"))
                             ' Lines four to seven of the settings file hold the four paths in the
                             ' same order as the dialog.
                             Dim lines = IO.File.ReadAllLines(SettingsFile())
                             Assert.Equal(New String() {files, ini, props, specs}, lines.Skip(3).Take(4).ToArray())
                             ' Cancel drops what was typed (the same dialog shown again: Ui answers it once it has seen it hidden).
                             Thread.Sleep(300)
                             ' This time a path is typed but Cancel is clicked, so FILE_PATH must
                             ' keep the folder set before.
                             Ui.Responder = Function(f, words)
                                                Dim p = TryCast(f, SetPath)
                                                If p Is Nothing Then Return False
                                                p.DAT_CALC.Text = "/nowhere/"
                                                Ui.Click(p.CMD_CANCEL)
                                                Return True
                                            End Function
                             Ui.Run(Sub() Ui.Main.mnu_pref_paths.PerformClick())
                             Assert.Equal(files, Ui.Get(Function() FILE_PATH))
                         Finally
                             ' Read_Prop reloads the property tables from the restored property
                             ' folder, since the empty one read during the test held none.
                             Ui.Run(Sub()
                                        FILE_PATH = saved(0) : INI_PATH = saved(1) : PROP_PATH = saved(2) : SPEC_PATH = saved(3)
                                        Read_Prop()
                                    End Sub)
                             For Each folder In {files, ini, props, specs}
                                 Directory.Delete(folder, True)
                             Next
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub LimitsDecimalsAndOptionsAreAppliedAndSaved()
        ' Kept are the velocity limit, its units, the count and format of DEC(14), and option
        ' PREF(9), all of which the test changes.
        Dim kept = Ui.Get(Function() New Object() {VELOCITY_NORM, VEL_CK_UNITS, DEC(14).CNT, DEC(14).FORMAT_STR, PREF(9)})
        KeepSettings(Sub()
                         Try
                             ' Each menu item opens the one window on its own page.
                             Dim pages = Ui.Get(Function()
                                                    Dim shown As New List(Of Integer)
                                                    ' The three items open the same single SetPref
                                                    ' window. Each one moves it to its own tab, so the
                                                    ' tab indexes come back as 0, 1 and 2.
                                                    For Each item In {Ui.Main.mnu_pref_limits, Ui.Main.mnu_pref_dec, Ui.Main.mnu_pref_opt}
                                                        item.PerformClick()
                                                        shown.Add(Ui.Main.MdiChildren.OfType(Of SetPref)().Single().TB.SelectedIndex)
                                                    Next
                                                    Return shown
                                                End Function)
                             Assert.Equal({0, 1, 2}, pages)
                             ' After the loop the window is still open, on the options page.
                             Dim f = Ui.Get(Function() Ui.Main.MdiChildren.OfType(Of SetPref)().Single())
                             Ui.Run(Sub()
                                        f.DAT_VELNORM.Text = "150"
                                        Ui.Pick(f.LST_VELUS, "Metres/sec")
                                        ' Decimals: click the Velocity Values setting and pick 1 in the list that opens over it.
                                        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.GRD_DEC, New Object() {New DataGridViewCellEventArgs(1, 13)})
                                        Ui.Pick(f.LST_DEC, "1")
                                        ' The option is found by its shown text rather than its
                                        ' position. If that text is missing, IndexOf gives -1 and
                                        ' SetItemChecked throws.
                                        Dim options = f.PREF_LST.Items.Cast(Of Object)().Select(Function(i) f.PREF_LST.GetItemText(i)).ToList()
                                        f.PREF_LST.SetItemChecked(options.IndexOf("Apply Base Conditions To All Calculations"), True)
                                        Ui.Click(f.CMD_CLOSE)
                                    End Sub)
                             ' The calculations' velocity limit is now 150 m/s, velocities show one decimal,
                             ' and Set Base Conditions applies to all calculations.
                             Assert.Equal(150 * Calc_Fact("VELUS", "Metres/sec", 0), Ui.Get(Function() Calc_Velocity_Limit(0, 0, 0)), 3)
                             ' Reopening the limits page shows the stored limit with the one
                             ' decimal chosen, so a typed 150 reads "150.0".
                             Dim shownLimit = Ui.Get(Function()
                                                         Ui.Main.mnu_pref_limits.PerformClick()
                                                         Dim again = Ui.Main.MdiChildren.OfType(Of SetPref)().Single()
                                                         Dim text = again.DAT_VELNORM.Text & " " & again.LST_VELUS.Text
                                                         Ui.Click(again.CMD_CANCEL)
                                                         Return text
                                                     End Function)
                             Assert.Equal("150.0 Metres/sec", shownLimit)
                             ' Opening the Properties menu is what refreshes the base-conditions
                             ' item's text to the "(All)" form.
                             Ui.Run(Sub() Ui.Main.mnuProp.PerformClick())
                             Assert.Equal("&Set Base Conditions (All)", Ui.Get(Function() Ui.Main.mnu_gp_base.Text))
                             ' Close saved them: clear them and read the settings file back.
                             Ui.Run(Sub()
                                        ' The values are zeroed so that the file read can be the
                                        ' only source of the expected values.
                                        VELOCITY_NORM = 0 : VEL_CK_UNITS = "" : DEC(14).CNT = 0 : PREF(9) = 0
                                        Ini_IO(APP_READ, 0, 0, 0, 0, 0)
                                    End Sub)
                             ' The boxed types matter here: Single, String, Short, String, Short.
                             ' A Double 150 would not equal the stored Single 150.
                             Assert.Equal(New Object() {150.0!, "Metres/sec", CShort(1), "0.0", CShort(1)}, Ui.Get(Function() New Object() {VELOCITY_NORM, VEL_CK_UNITS, DEC(14).CNT, DEC(14).FORMAT_STR, PREF(9)}))
                         Finally
                             Ui.Run(Sub()
                                        VELOCITY_NORM = kept(0) : VEL_CK_UNITS = kept(1) : DEC(14).CNT = kept(2) : DEC(14).FORMAT_STR = kept(3) : PREF(9) = kept(4)
                                    End Sub)
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub AddedApplicationIsOnTheMenuLaunchesAndIsDeleted()
        ' A shell script that creates a file named "ran" in this folder. Its appearance shows the
        ' menu item really launched the program.
        Dim folder = NewFolder("app")
        Dim program = folder & "launch"
        IO.File.WriteAllText(program, "#!/bin/sh" & vbLf & "touch """ & folder & "ran""" & vbLf)
        ' The wait makes sure the execute bit is set before the program is added and launched.
        Process.Start("chmod", "+x " & program).WaitForExit()
        ' New application items are appended after the existing ones, so the added item is found
        ' at this index.
        Dim fixedItems = Ui.Get(Function() Ui.Main.mnuApp.DropDownItems.Count)
        Try
            ' A description is required; then the named program goes on the menu.
            Ui.Responder = Function(f, words)
                               Dim a = TryCast(f, AppAdd)
                               If a Is Nothing Then Return False
                               ' The first Close with an empty description raises the description
                               ' error and leaves the dialog open. The second Close, with a
                               ' description, adds the item.
                               a.DAT_DESC.Text = "" : a.DAT_PATH.Text = program
                               Ui.Click(a.CMD_CLOSE)
                               a.DAT_DESC.Text = "Marker Program"
                               Ui.Click(a.CMD_CLOSE)
                               Return True
                           End Function
            Dim seen = Ui.Messages.Count
            Ui.Run(Sub() Ui.Main.mnu_app_add.PerformClick())
            Assert.Contains("Unacceptable Description Value.", Ui.Messages.Skip(seen))
            Dim item = Ui.Get(Function() Ui.Main.mnuApp.DropDownItems(fixedItems))
            Assert.Equal("Marker Program", item.Text)
            seen = Ui.Messages.Count
            Ui.Run(Sub() item.PerformClick())
            ' The launched program runs on its own, so the test polls for its marker file for up
            ' to ten seconds.
            Dim limit = DateTime.Now.AddSeconds(10)
            While Not IO.File.Exists(folder & "ran") AndAlso DateTime.Now < limit
                Thread.Sleep(100)
            End While
            Assert.True(IO.File.Exists(folder & "ran"))
            ' Once its program is gone, the item says so; the launch above said nothing.
            IO.File.Delete(program)
            Ui.Run(Sub() item.PerformClick())
            ' Only the launch of the deleted program produced a message, which shows that the
            ' first launch raised none.
            Assert.Equal({"An Error Occurred While Trying To Execute The Selected File (" & program & ")."}, Ui.Messages.Skip(seen))
            ' Delete refuses without a selection, then asks and takes it off the menu.
            Ui.Responder = Function(f, words)
                               Dim d = TryCast(f, AppDel)
                               If d Is Nothing Then Return False
                               ' The first Delete, with nothing selected, is refused. The
                               ' selection is then made and Delete asks for confirmation.
                               Ui.Click(d.CMD_DELETE)
                               d.LST_APPS.SelectedIndex = d.LST_APPS.Items.IndexOf("Marker Program")
                               Ui.Click(d.CMD_DELETE)
                               Return True
                           End Function
            seen = Ui.Messages.Count
            Ui.Run(Sub() Ui.Main.mnu_app_del.PerformClick())
            ' One message comes before these two and is passed over.
            Assert.Equal({"No Application Selected (Highlighted).", "Really Delete The Marker Program Application."}, Ui.Messages.Skip(seen + 1).Take(2))
            Assert.Equal(fixedItems, Ui.Get(Function() Ui.Main.mnuApp.DropDownItems.Count))
            Assert.DoesNotContain("Marker Program", Ui.Get(Function() XAPP_D.ToList()))
            ' Opened again, Delete lists only the applications there are now.
            Dim listed As New List(Of String)
            Ui.Responder = Function(f, words)
                               Dim d = TryCast(f, AppDel)
                               If d Is Nothing Then Return False
                               listed.AddRange(d.LST_APPS.Items.Cast(Of String)())
                               Ui.Click(d.CMD_CANCEL)
                               Return True
                           End Function
            Ui.Run(Sub() Ui.Main.mnu_app_del.PerformClick())
            ' XAPP_D is read from slot 1 to XAPP_COUNT, and the delete list must match exactly
            ' those entries.
            Assert.Equal(Ui.Get(Function() XAPP_D.Skip(1).Take(XAPP_COUNT).ToList()), listed)
        Finally
            Ui.Responder = Nothing
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>The xcalc processes on this test run's display (calc.exe execs xcalc).</summary>
    Private Shared Function Calculators() As List(Of Integer)
        ' Finds calculator processes by scanning /proc. A process counts when its comm is "xcalc"
        ' and its NUL-separated environment holds this run's DISPLAY entry, so calculators on
        ' other displays are ignored.
        Dim display = "DISPLAY=" & Environment.GetEnvironmentVariable("DISPLAY")
        Dim found As New List(Of Integer)
        ' Only all-digit directory names under /proc are process IDs.
        For Each proc In Directory.GetDirectories("/proc").Select(Function(d) Path.GetFileName(d)).Where(Function(n) n.All(AddressOf Char.IsDigit))
            Try
                ' A process can exit, or be unreadable, between being listed and being read; such
                ' failures are skipped.
                If IO.File.ReadAllText("/proc/" & proc & "/comm").Trim() = "xcalc" AndAlso IO.File.ReadAllText("/proc/" & proc & "/environ").Split(ChrW(0)).Contains(display) Then found.Add(CInt(proc))
            Catch ex As Exception
            End Try
        Next
        Return found
    End Function

    <Fact>
    Public Sub CalculatorStartsTheDesktopCalculator()
        ' The calculators already running are taken away from each later scan, so only the one
        ' this click started is counted.
        Dim before = Calculators()
        Ui.Run(Sub() Ui.Main.mnu_app_calc.PerformClick())
        Dim started As New List(Of Integer)
        Dim limit = DateTime.Now.AddSeconds(10)
        ' The new process may take a moment to appear, so the scan is repeated every 200 ms for up
        ' to ten seconds.
        While started.Count = 0 AndAlso DateTime.Now < limit
            Thread.Sleep(200)
            started = Calculators().Except(before).ToList()
        End While
        Assert.Single(started)
        Process.GetProcessById(started(0)).Kill()
    End Sub

    <Fact>
    Public Sub WindowMenuArrangesSwitchesAndClosesTheCalculationScreens()
        Dim pvt = Ui.Open(Of CalcPVT)(Function(m) m.mnu_gp_pvt)
        Dim tave = Ui.Open(Of CalcTave)(Function(m) m.mnu_gp_tave)
        ' Arrange Screens cascades the windows down the diagonal.
        Ui.Run(Sub()
                   ' Both windows are put at the same spot, so arranging them has to move them
                   ' apart.
                   pvt.Location = New Point(200, 150) : tave.Location = New Point(200, 150)
                   Ui.Main.mnu_win_screens.PerformClick()
               End Sub)
        Dim places = Ui.Get(Function() {pvt.Location, tave.Location})
        ' Each window lands at equal X and Y, and no two share a place.
        Assert.All(places, Sub(p) Assert.Equal(p.X, p.Y))
        Assert.NotEqual(places(0), places(1))
        ' The window list switches to the window picked.
        Assert.Same(tave, Ui.Get(Function() Ui.Main.ActiveMdiChild))
        ' The window-list entry is found by its text ending with a space and the window's title.
        Ui.Run(Sub() Ui.Main.menuWin.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text.EndsWith(" " & pvt.Text)).PerformClick())
        Assert.Same(pvt, Ui.Get(Function() Ui.Main.ActiveMdiChild))
        ' Recorded before Close All, which also closes the demonstration notice.
        Dim notice = Ui.Get(Function() Application.OpenForms.OfType(Of ShowDemoWords)().Any())
        Ui.Run(Sub() Ui.Main.mnu_win_closeall.PerformClick())
        Assert.Empty(Ui.Get(Function() Ui.Main.MdiChildren))
        ' Close All closed the demonstration notice too; it stays open for the start test.
        If notice Then Ui.Run(Sub() Global.LantaNia.My.MyProject.Forms.ShowDemoWords.Show())
    End Sub

    ''' <summary>
    ''' Every window on the calculation menus, opened from its item as a user opens it on the shipped
    ''' data, finds its settings file: no "Missing Initialization File" message. Hidden and greyed
    ''' items, the property-table editors (Edit ...) and Set Base Conditions, which are dialogs, are
    ''' left out.
    ''' </summary>
    <Fact>
    Public Sub EveryCalculationWindowOpensOnItsShippedSettings()
        ' Started here because the first Ui.Get below reaches into the main window.
        Ui.Start()
        Dim seen = Ui.Messages.Count
        Dim opened = Ui.Get(Function()
                                Dim names As New List(Of String)
                                For Each menu In {Ui.Main.mnuProp, Ui.Main.mnuMeter, Ui.Main.mnuPipe, Ui.Main.mnuFitting, Ui.Main.mnuMiscellaneous, Ui.Main.mnuUTIL}
                                    For Each item In menu.DropDownItems.OfType(Of ToolStripMenuItem)()
                                        Dim words = item.Text.Replace("&", "")
                                        ' The "&" mnemonic marker is removed before matching text.
                                        ' Items that are hidden, disabled or open submenus are
                                        ' skipped, as are the Edit and Set dialogs.
                                        If Not item.Available OrElse Not item.Enabled OrElse item.HasDropDownItems OrElse words.StartsWith("Edit ") OrElse words.StartsWith("Set ") Then Continue For
                                        ' The children present before the click are subtracted to
                                        ' find the windows it opened. Each one is closed before
                                        ' the next item is clicked.
                                        Dim before = Ui.Main.MdiChildren
                                        item.PerformClick()
                                        For Each f In Ui.Main.MdiChildren.Except(before)
                                            names.Add(f.Name)
                                            f.Close()
                                        Next
                                    Next
                                Next
                                Return names
                            End Function)
        ' The three window names must be among those opened; other names may be there too.
        Assert.Subset(New HashSet(Of String)(opened), New HashSet(Of String) From {"CalcZFactor", "CalcLowering", "CalcHDD"})
        Assert.DoesNotContain(Ui.Messages.Skip(seen), Function(m) m.Contains("Missing Initialization File"))
    End Sub

    ''' <summary>
    ''' Fixed Pressure Factor: 5 psig + 14.73 psia over a 14.73 psia base gives 19.73 / 14.73 = 1.339443; a
    ''' double-click on the factor asks for its decimals (zero to ten) and shows it again with them.
    ''' </summary>
    <Fact>
    Public Sub FactorDecimalsAreChosenUpToTenAndShown()
        Dim kept = Ui.Get(Function() DEC(DEC_IDX_FPM))
        Dim f = Ui.Open(Of CalcPFactor)(Function(m) m.mnu_meter_fpf)
        ' Forms other than the decimals dialog go to GasPropertiesTests.BaseConditions, which
        ' answers the Base Conditions button. The dialog gets 11, which is above the maximum, then
        ' -1, which is below the minimum, and then an accepted 5.
        Ui.Responder = Function(form, words)
                           Dim d = TryCast(form, SetDecimals)
                           If d Is Nothing Then Return GasPropertiesTests.BaseConditions(form, words)
                           d.LST.Text = "11"
                           Ui.Click(d.CMD_APPLY)
                           d.LST.Text = "-1"
                           Ui.Click(d.CMD_APPLY)
                           d.LST.Text = "5"
                           Ui.Click(d.CMD_APPLY)
                           Return True
                       End Function
        Try
            Ui.Run(Sub()
                       Ui.Click(f.CMD_BASE)
                       Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_P1.Text = "5"
                       Ui.Pick(f.UNIT_LST_VUS1, "Cf") : f.DAT_V.Text = "1000"
                       Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                       Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB.Text = "14.73" : Ui.Pick(f.UNIT_LST_VUS2, "Cf")
                       Ui.Click(f.CALC_LBL_VB)
                       Ui.Click(f.CMD_CALC)
                   End Sub)
            Assert.Equal("1.339", Ui.Get(Function() f.DAT_FPM.Text))
            Dim seen = Ui.Messages.Count
            ' OnDoubleClick is protected, so reflection raises the double-click on the factor box.
            Ui.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.DAT_FPM, New Object() {EventArgs.Empty}))
            Assert.Contains("The Maximum Number Of Decimals Is Ten (10) - Try Again.", Ui.Messages.Skip(seen))
            Assert.Contains("The Minimum Number Of Decimals Is Zero (0) - Try Again.", Ui.Messages.Skip(seen))
            ' 1.339443 shown with the five decimals chosen reads 1.33944.
            Assert.Equal("1.33944", Ui.Get(Function() f.DAT_FPM.Text))
        Finally
            Ui.Responder = Nothing
            Ui.Run(Sub()
                       DEC(DEC_IDX_FPM) = kept
                       f.Close()
                   End Sub)
        End Try
    End Sub

    ''' <summary>
    ''' Exit (the demonstration edition hides the two licence exits; Exit itself returns the licence):
    ''' FormClosing lists the open calculation windows and FormClosed saves the settings with Ini_IO before
    ''' it ends the process, so here the same two steps run without the end; the next start's Ini_IO read
    ''' and Show_GC bring the window bounds, the paths, the windows to reopen and the added applications back.
    ''' </summary>
    <Fact>
    Public Sub ExitSavesWhatTheNextStartRestores()
        ' In this edition both licence exits on the quit menu are hidden.
        Assert.False(Ui.Get(Function() Ui.Main.mnu_quit_rtrn.Available OrElse Ui.Main.mnu_quit_ckout.Available))
        ' The slot after the last application is kept because the test writes an added application
        ' there.
        Dim kept = Ui.Get(Function() New Object() {Ui.Main.Bounds, XAPP_COUNT, XAPP_D(XAPP_COUNT + 1), XAPP_P(XAPP_COUNT + 1), FILE_PATH})
        ' The calculation folder is given ending in a backslash, and that text must come back
        ' unchanged from the settings file.
        Dim files = NewFolder("files").TrimEnd("/"c) & "\"
        ' An open calculation window, so FormClosing has one to record for reopening.
        Dim pvt = Ui.Open(Of CalcPVT)(Function(m) m.mnu_gp_pvt)
        KeepSettings(Sub()
                         Try
                             Ui.Run(Sub()
                                        Ui.Main.Bounds = New Rectangle(40, 30, 1100, 800)
                                        XAPP_COUNT += 1 : XAPP_D(XAPP_COUNT) = "Editor" : XAPP_P(XAPP_COUNT) = "/usr/bin/editor"
                                        FILE_PATH = files
                                        ' OnFormClosing is raised through reflection, so the open
                                        ' calculation windows are recorded without the main window
                                        ' closing.
                                        GetType(Form).GetMethod("OnFormClosing", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ui.Main, New Object() {New FormClosingEventArgs(CloseReason.UserClosing, False)})
                                        Ini_IO(APP_SAVE, 0, 0, 0, 0, 0)
                                        ' What the program holds before the next start reads the file.
                                        Ui.Main.Bounds = New Rectangle(80, 162, 700, 300)
                                        ' The bounds, open-window count, applications and path are
                                        ' cleared, so that the values checked afterwards can only
                                        ' come from the file.
                                        OPEN_CNT = 0 : XAPP_COUNT = 0 : FILE_PATH = ""
                                        Dim state As Short, left, top, width, height As Integer
                                        ' Ini_IO's read returns the window state and bounds in
                                        ' these variables, and Show_GC applies them to the main
                                        ' window.
                                        Ini_IO(APP_READ, state, left, top, width, height)
                                        Show_GC(state, left, top, width, height)
                                    End Sub)
                             Assert.Equal(New Rectangle(40, 30, 1100, 800), Ui.Get(Function() Ui.Main.Bounds))
                             ' OPEN_FRM is read from slot 1 to OPEN_CNT.
                             Assert.Contains(FORM_CALCPVT, Ui.Get(Function() OPEN_FRM.Skip(1).Take(OPEN_CNT).ToList()))
                             Assert.Equal({"Editor", "/usr/bin/editor", files}, Ui.Get(Function() {XAPP_D(XAPP_COUNT), XAPP_P(XAPP_COUNT), FILE_PATH}))
                         Finally
                             Ui.Run(Sub()
                                        Ui.Main.Bounds = kept(0)
                                        ' Setting XAPP_COUNT back first drops the added
                                        ' application, and the slot after it gets its old contents
                                        ' again.
                                        XAPP_COUNT = kept(1) : XAPP_D(XAPP_COUNT + 1) = kept(2) : XAPP_P(XAPP_COUNT + 1) = kept(3) : FILE_PATH = kept(4)
                                        pvt.Close()
                                    End Sub)
                             Directory.Delete(files, True)
                         End Try
                     End Sub)
    End Sub
End Class
