Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports LantaNia

''' <summary>
''' File > Preferences, Applications, Window and Exit, driven through the main window's menus. The tests
''' that make the program save its settings file put the file back as it was, so the next run starts alike.
''' </summary>
Public Class MenuTests
    Private Shared Function SettingsFile() As String
        Ui.Start()
        Return FNCT_GLOBAL.INI_DIR & FNCT_MAIN.APP_INI
    End Function

    Private Shared Sub KeepSettings(test As Action)
        Dim file = SettingsFile()
        Dim before = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
        Try
            test()
        Finally
            Ui.Responder = Nothing
            If before Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllBytes(file, before)
        End Try
    End Sub

    Private Shared Function NewFolder(name As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "lantania_menus_" & name & "_" & Guid.NewGuid().ToString("N").Substring(0, 8)) & "/"
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    <Fact>
    Public Sub PathsAreAppliedAndSavedAndCancelKeepsThem()
        Dim saved = Ui.Get(Function() New String() {FILE_PATH, INI_PATH, PROP_PATH, SPEC_PATH})
        Dim files = NewFolder("files"), ini = NewFolder("ini"), props = NewFolder("props"), specs = NewFolder("specs")
        KeepSettings(Sub()
                         Try
                             Ui.Responder = Function(f, words)
                                                Dim p = TryCast(f, SetPath)
                                                If p Is Nothing Then Return False
                                                p.DAT_CALC.Text = files : p.DAT_INI.Text = ini : p.DAT_PROP.Text = props : p.DAT_SPEC.Text = specs
                                                Ui.Click(p.CMD_CLOSE)
                                                Ui.Forget(p)
                                                Return True
                                            End Function
                             Dim seen = Ui.Messages.Count
                             Ui.Run(Sub() Ui.Main.mnu_pref_paths.PerformClick())
                             Assert.Equal(New String() {files, ini, props, specs}, Ui.Get(Function() New String() {FILE_PATH, INI_PATH, PROP_PATH, SPEC_PATH}))
                             ' The new property folder is read at once (it holds no tables), and window placements
                             ' now go to the new settings folder.
                             Assert.Contains(Ui.Messages.Skip(seen), Function(m) m.Contains("Pipe Property Table") AndAlso m.Contains("Not Found"))
                             Ui.Run(Sub()
                                        Ui.Main.mnu_pref_opt.PerformClick()
                                        Ui.Click(Ui.Main.MdiChildren.OfType(Of SetPref)().Single().CMD_CANCEL)
                                    End Sub)
                             Assert.True(IO.File.Exists(ini & "setpref_frm.ini"))
                             Dim lines = IO.File.ReadAllLines(SettingsFile())
                             Assert.Equal(New String() {files, ini, props, specs}, lines.Skip(3).Take(4).ToArray())
                             ' Cancel drops what was typed.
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
        Dim kept = Ui.Get(Function() New Object() {VELOCITY_NORM, VEL_CK_UNITS, DEC(14).CNT, DEC(14).FORMAT_STR, PREF(9)})
        KeepSettings(Sub()
                         Try
                             ' Each menu item opens the one window on its own page.
                             Dim pages = Ui.Get(Function()
                                                    Dim shown As New List(Of Integer)
                                                    For Each item In {Ui.Main.mnu_pref_limits, Ui.Main.mnu_pref_dec, Ui.Main.mnu_pref_opt}
                                                        item.PerformClick()
                                                        shown.Add(Ui.Main.MdiChildren.OfType(Of SetPref)().Single().TB.SelectedIndex)
                                                    Next
                                                    Return shown
                                                End Function)
                             Assert.Equal({0, 1, 2}, pages)
                             Dim f = Ui.Get(Function() Ui.Main.MdiChildren.OfType(Of SetPref)().Single())
                             Ui.Run(Sub()
                                        f.DAT_VELNORM.Text = "150"
                                        Ui.Pick(f.LST_VELUS, "Metres/sec")
                                        ' Decimals: click the Velocity Values setting and pick 1 in the list that opens over it.
                                        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.GRD_DEC, New Object() {New DataGridViewCellEventArgs(1, 13)})
                                        Ui.Pick(f.LST_DEC, "1")
                                        Dim options = f.PREF_LST.Items.Cast(Of Object)().Select(Function(i) f.PREF_LST.GetItemText(i)).ToList()
                                        f.PREF_LST.SetItemChecked(options.IndexOf("Apply Base Conditions To All Calculations"), True)
                                        Ui.Click(f.CMD_CLOSE)
                                    End Sub)
                             ' The calculations' velocity limit is now 150 m/s, velocities show one decimal,
                             ' and Set Base Conditions applies to all calculations.
                             Assert.Equal(150 * Calc_Fact("VELUS", "Metres/sec", 0), Ui.Get(Function() Calc_Velocity_Limit(0, 0, 0)), 3)
                             Dim shownLimit = Ui.Get(Function()
                                                         Ui.Main.mnu_pref_limits.PerformClick()
                                                         Dim again = Ui.Main.MdiChildren.OfType(Of SetPref)().Single()
                                                         Dim text = again.DAT_VELNORM.Text & " " & again.LST_VELUS.Text
                                                         Ui.Click(again.CMD_CANCEL)
                                                         Return text
                                                     End Function)
                             Assert.Equal("150.0 Metres/sec", shownLimit)
                             Ui.Run(Sub() Ui.Main.mnuProp.PerformClick())
                             Assert.Equal("&Set Base Conditions (All)", Ui.Get(Function() Ui.Main.mnu_gp_base.Text))
                             ' Close saved them: clear them and read the settings file back.
                             Ui.Run(Sub()
                                        VELOCITY_NORM = 0 : VEL_CK_UNITS = "" : DEC(14).CNT = 0 : PREF(9) = 0
                                        Ini_IO(APP_READ, 0, 0, 0, 0, 0)
                                    End Sub)
                             Assert.Equal(New Object() {150.0!, "Metres/sec", CShort(1), "0.0", CShort(1)}, Ui.Get(Function() New Object() {VELOCITY_NORM, VEL_CK_UNITS, DEC(14).CNT, DEC(14).FORMAT_STR, PREF(9)}))
                         Finally
                             Ui.Run(Sub()
                                        VELOCITY_NORM = kept(0) : VEL_CK_UNITS = kept(1) : DEC(14).CNT = kept(2) : DEC(14).FORMAT_STR = kept(3) : PREF(9) = kept(4)
                                    End Sub)
                         End Try
                     End Sub)
    End Sub
End Class
