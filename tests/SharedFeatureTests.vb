Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading
Imports LantaNia

''' <summary>
''' Features every calculation window shares (save and open, duplicate window, print, notes, help,
''' calculation table, base conditions, property-table selection, clear, cancel and input checks),
''' each through a window's own buttons and menus. The printer is the CUPS PDF queue that
''' stubs/services.sh sets up: a printed page lands as a PDF in LANTANIA_PDF_DIR.
''' </summary>
Public Class SharedFeatureTests
    Inherits UiTest
    Private Shared ReadOnly PdfDir As String = Environment.GetEnvironmentVariable("LANTANIA_PDF_DIR")

    ''' <summary>A new lower-case file name in the temporary folder (the window title shows it lower-cased).</summary>
    Private Shared Function NewFile(ext As String) As String
        Return Path.Combine(Path.GetTempPath(), "shared-" & Guid.NewGuid().ToString("N") & "." & ext)
    End Function

    ''' <summary>
    ''' P, V, T with its base conditions applied (14.73 psia, 60 F, no compressibility), 100 and 200 psig
    ''' with 14.73 psia atmosphere entered, 1000 cf, 60 F at both states and the second volume marked.
    ''' </summary>
    Private Shared Function Pvt(Optional calculate As Boolean = True) As CalcPVT
        Dim f = Ui.Open(Of CalcPVT)(Function(m) m.mnu_gp_pvt)
        Ui.Responder = AddressOf GasPropertiesTests.BaseConditions
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Pick(f.UNIT_LST_PUS1, "Psi") : Ui.Pick(f.UNIT_LST_PUS2, "Psi")
                   Ui.Pick(f.UNIT_LST_VOLUS1, "Cf") : Ui.Pick(f.UNIT_LST_VOLUS2, "Cf")
                   Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit")
                   Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z1.Text = "14.73" : f.DAT_Z2.Text = "14.73"
                   f.DAT_P1.Text = "100" : f.DAT_V1.Text = "1000" : f.DAT_T1.Text = "60"
                   f.DAT_P2.Text = "200" : f.DAT_T2.Text = "60"
                   Ui.Click(f.CALC_LBL_V2)
                   If calculate Then Ui.Click(f.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Return f
    End Function

    Private Shared Function Inputs(f As CalcPVT) As String()
        Return Ui.Get(Function() {f.DAT_P1.Text, f.DAT_V1.Text, f.DAT_T1.Text, f.DAT_Z1.Text, f.DAT_P2.Text, f.DAT_T2.Text, f.DAT_Z2.Text,
                                  f.UNIT_LST_PUS1.Text, f.UNIT_LST_VOLUS1.Text, f.UNIT_LST_TUS1.Text, f.UNIT_LST_ZUS.Text, f.UNIT_LST_PUS2.Text, f.UNIT_LST_TUS2.Text})
    End Function

    Private Shared Function MessagesSince(count As Integer) As String
        SyncLock Ui.Messages
            Return String.Join(" | ", Ui.Messages.Skip(count))
        End SyncLock
    End Function

    ''' <summary>Answers Print Settings with the PDF printer, one copy, 1 inch margins and portrait (or landscape), then Print (or Cancel).</summary>
    Private Shared Function PrintSettings(d As Form, Optional cancel As Boolean = False, Optional landscape As Boolean = False) As Boolean
        Dim p = TryCast(d, SetPrint)
        If p Is Nothing Then Return False
        Ui.Pick(p.LST_PRNT, "PDF") : p.DAT_COPY.Text = "1" : p.CK_LAND.Checked = landscape
        p.DAT_TM.Text = "1" : p.DAT_BM.Text = "1" : p.DAT_LM.Text = "1" : p.DAT_RM.Text = "1"
        Ui.Click(If(cancel, p.CMD_CANCEL, p.CMD_PRINT))
        Return True
    End Function

    ''' <summary>The text of the first PDF to land in the printer's folder that is not in before, or "" when none comes in time.</summary>
    Private Shared Function PdfText(before As String(), seconds As Integer) As String
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do
            Dim pdf = Directory.GetFiles(PdfDir).Except(before).FirstOrDefault()
            If pdf IsNot Nothing Then
                Thread.Sleep(500)
                Dim run = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False})
                Dim text = run.StandardOutput.ReadToEnd()
                run.WaitForExit()
                Return text
            End If
            Thread.Sleep(200)
        Loop While DateTime.Now < limit
        Return ""
    End Function

    ''' <summary>
    ''' Clicks a window's print button, answers Print Settings (and any other dialog with <paramref name="other"/>)
    ''' and returns the text of the PDF the print lands as.
    ''' </summary>
    Friend Shared Function Printed(button As Func(Of Control), Optional cancel As Boolean = False, Optional other As Func(Of Form, Boolean) = Nothing, Optional landscape As Boolean = False) As String
        Dim before = Directory.GetFiles(PdfDir)
        Ui.Responder = Function(d, words) PrintSettings(d, cancel, landscape) OrElse (other IsNot Nothing AndAlso other(d))
        Ui.Run(Sub() Ui.Click(button()))
        Ui.Responder = Nothing
        Return PdfText(before, If(cancel, 5, 40))
    End Function

    ''' <summary>Clicks a button with BROWSER set to a recorder script and returns the URL the shell stand-in handed it.</summary>
    Private Shared Function Browsed(button As Func(Of Control)) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "shared-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim script = Path.Combine(folder, "browser"), url = Path.Combine(folder, "url")
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf %s ""$1"" >""" & url & ".part"" && mv """ & url & ".part"" """ & url & """" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Dim before = Environment.GetEnvironmentVariable("BROWSER")
        Environment.SetEnvironmentVariable("BROWSER", script)
        Try
            Ui.Run(Sub() Ui.Click(button()))
            Dim limit = DateTime.Now.AddSeconds(10)
            While Not File.Exists(url) AndAlso DateTime.Now < limit
                Thread.Sleep(50)
            End While
            Return If(File.Exists(url), File.ReadAllText(url), "")
        Finally
            Environment.SetEnvironmentVariable("BROWSER", before)
            Directory.Delete(folder, True)
        End Try
    End Function

    ''' <summary>J1: Save writes the calculation; Open in a fresh window brings back every input, unit and the solved item.</summary>
    <Fact>
    Public Sub SavedCalculationOpensWithEveryInputInAFreshWindow()
        Dim f = Pvt()
        Dim file = NewFile("pvt")
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
        Ui.Run(Sub() Ui.Click(f.CMD_SAVE))
        Dim g = Ui.Open(Of CalcPVT)(Function(m) m.mnu_gp_pvt)
        Ui.Run(Sub() Ui.Click(g.CMD_OPEN))
        Ui.Responder = Nothing
        Assert.Equal({"100", "1000", "60", "14.73", "200", "60", "14.73", "Psi", "Cf", "Fahrenheit", "Psi (Abs)", "Psi", "Fahrenheit"}, Inputs(g))
        Assert.Contains(file, Ui.Get(Function() g.Text))
        Ui.Run(Sub()
                   g.DAT_V2.Text = ""
                   Ui.Click(g.CMD_CALC)
               End Sub)
        Assert.Equal(534.2989, CDbl(Ui.Get(Function() g.DAT_V2.Text)), 2)
    End Sub

    ''' <summary>J6: the context menu's Open Duplicate Calculation opens a second window with the same inputs.</summary>
    <Fact>
    Public Sub DuplicateWindowOpensACopyOfTheCalculation()
        Dim f = Pvt()
        Dim g = Ui.Get(Function()
                           f.MENU_OPEN_DUP.PerformClick()
                           Return Ui.Main.MdiChildren.OfType(Of CalcPVT)().Last()
                       End Function)
        Assert.NotSame(f, g)
        Assert.Equal(Inputs(f), Inputs(g))
        Assert.False(File.Exists(FNCT_GLOBAL.INI_PATH.Replace("\", "/") & "CalcPVT.tmp"))
    End Sub

    ''' <summary>
    ''' J2: Print lays out the report and the PDF printer receives it: title, inputs, the result
    ''' (1000 cf * 114.73 / 214.73 = 534.299 cf) and the one-page footer; Cancel in Print Settings prints nothing.
    ''' </summary>
    <Fact>
    Public Sub PrintedCalculationLandsOnThePrinterAndCancelPrintsNothing()
        Dim f = Pvt()
        Dim text = Printed(Function() f.CMD_PRINT)
        Assert.Contains("Pressure, Volume, Temperature Calculation", text)
        Assert.Matches("Pressure:\s+100 Psi\s+200 Psi", text)
        Assert.Matches("Volume:\s+1000 Cf\s+534\.299 Cf", text)
        Assert.Contains("Page No 1 (Only)", text)
        Assert.Equal("", Printed(Function() f.CMD_PRINT, cancel:=True))
    End Sub

    ''' <summary>
    ''' J3: notes typed for a calculation (lines ended by LF, as Mono's text box gives them) are saved and
    ''' opened with it, and printed whole under Calculation Notes; sixty lines run the landscape report on to a
    ''' second and third page, each upright with its footer.
    ''' </summary>
    <Fact>
    Public Sub NotesTravelWithTheCalculationAndArePrinted()
        Dim f = Pvt()
        Dim lines = String.Join(vbLf, Enumerable.Range(1, 60).Select(Function(i) "note line " & i))
        Ui.Responder = Function(d, words)
                           Dim n = TryCast(d, CalcNotes)
                           If n Is Nothing Then Return False
                           n.DAT_TITLE.Text = "Station 12" : n.DAT_PROJECT.Text = "P-7" : n.NOTES.Text = lines
                           Ui.Click(n.CMD_CLOSE)
                           Return True
                       End Function
        Ui.Run(Sub() Ui.Click(f.CMD_NOTE))
        Dim file = NewFile("pvt")
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
        Ui.Run(Sub() Ui.Click(f.CMD_SAVE))
        Dim g = Ui.Open(Of CalcPVT)(Function(m) m.mnu_gp_pvt)
        Ui.Run(Sub() Ui.Click(g.CMD_OPEN))
        Dim shown As String() = Nothing
        Ui.Responder = Function(d, words)
                           Dim n = TryCast(d, CalcNotes)
                           If n Is Nothing Then Return False
                           shown = {n.DAT_TITLE.Text, n.DAT_PROJECT.Text, n.NOTES.Text}
                           Ui.Click(n.CMD_CANCEL)
                           Return True
                       End Function
        Ui.Run(Sub() Ui.Click(g.CMD_NOTE))
        Ui.Responder = Nothing
        Assert.Equal({"Station 12", "P-7", lines.Replace(vbLf, vbCrLf)}, shown)
        Dim text = Printed(Function() f.CMD_PRINT, landscape:=True)
        Assert.Contains("Calculation: Station 12", text)
        Assert.Matches("Calculation Notes:\s+note line 1\s", text)
        Assert.Contains("note line 60", text)
        Assert.Contains("Page No 1,", text)
        Assert.Contains("Page No 2,", text)
        Assert.Contains("Page No 3 (Last)", text)
    End Sub

    ''' <summary>J3: a notes paragraph typed without a linefeed and too long for the first page wraps on to a second page.</summary>
    <Fact>
    Public Sub LongNotesParagraphWrapsOnToTheNextPage()
        Dim f = Pvt()
        Dim words = String.Join(" ", Enumerable.Range(1, 300).Select(Function(i) "word" & i))
        Ui.Responder = Function(d, w)
                           Dim n = TryCast(d, CalcNotes)
                           If n Is Nothing Then Return False
                           n.NOTES.Text = words
                           Ui.Click(n.CMD_CLOSE)
                           Return True
                       End Function
        Ui.Run(Sub() Ui.Click(f.CMD_NOTE))
        Dim text = Printed(Function() f.CMD_PRINT)
        Assert.Contains("word300", text)
        Assert.Contains("Page No 2", text)
    End Sub

    ''' <summary>J4: each window's Help button hands its own page on the web site to the browser.</summary>
    <Fact>
    Public Sub HelpButtonOpensTheWindowsOwnPage()
        Dim site = Environment.GetEnvironmentVariable("LANTANIA_WWW")
        Dim windows As Form() = {Ui.Open(Of CalcPVT)(Function(m) m.mnu_gp_pvt), Ui.Open(Of CalcQstd)(Function(m) m.mnu_meter_qstd),
                                 Ui.Open(Of CalcPipeVolume)(Function(m) m.mnu_pipe_volume)}
        For Each f In windows
            Assert.Equal(site & "/app_docs/gc60/" & f.Name & ".pdf", Browsed(Function() f.Controls.Find("CMD_HELP", True)(0)))
        Next
    End Sub

    ''' <summary>
    ''' J5: the calculation table over flowing pressure 5-50 psig by 15 and temperature 40-80 F by 20 fills
    ''' its grid from the Standard Volume window's own calculation: twelve rows, each equal to the
    ''' window's single result (5 psig, 40 F: 1000 * 19.73 * 519.67 / (14.73 * 499.67) = 1393.056 cf).
    ''' </summary>
    <Fact>
    Public Sub CalculationTableRepeatsTheWindowsOwnCalculation()
        Dim f = Qstd()
        Dim hot = QstdVolume(f, "50", "80")
        Assert.Equal(1393.056, QstdVolume(f, "5", "40"), 2)
        Dim t = QstdTable(f)
        Dim rows = Ui.Get(Function() t.GRD.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CDbl(c.Value)).ToArray()).ToArray())
        Assert.Equal(12, rows.Length)
        Assert.Equal({5.0, 40.0, 1393.056}, rows(0))
        Assert.Equal({50.0, 80.0}, rows(11).Take(2))
        Assert.Equal(hot, rows(11)(2), 2)
    End Sub

    ''' <summary>J5's Standard Volume window with its base conditions applied (14.73 psia, 60 F, entered atmosphere, Z = 1).</summary>
    Private Shared Function Qstd() As CalcQstd
        Dim f = Ui.Open(Of CalcQstd)(Function(m) m.mnu_meter_qstd)
        Ui.Responder = Function(d, words)
                           Dim b = TryCast(d, SetBaseCond)
                           If b Is Nothing Then Return False
                           b.DAT_P.Text = "14.73" : Ui.Pick(b.UNIT_LST_PUS, "Psi (Abs)")
                           b.DAT_T.Text = "60" : Ui.Pick(b.UNIT_LST_TUS, "Fahrenheit")
                           b.DAT_SG.Text = "0.6" : b.DAT_SHR.Text = "1.31" : b.DAT_VIS.Text = "0.0000069" : b.DAT_HV.Text = "1000"
                           Ui.Pick(b.LST_PATM, "None - Entered Value") : Ui.Pick(b.LST_ZF, "None - Entered Values")
                           Ui.Click(b.CMD_APPLY)
                           Return True
                       End Function
        Ui.Run(Sub() Ui.Click(f.CMD_BASE))
        Ui.Responder = Nothing
        Return f
    End Function

    ''' <summary>The volume at base conditions the window calculates for 1000 cf at a flowing pressure (psig) and temperature (F).</summary>
    Private Shared Function QstdVolume(f As CalcQstd, pf As String, tf As String) As Double
        Return CDbl(Ui.Get(Function()
                               Ui.Pick(f.UNIT_LST_PUS1, "Psi") : f.DAT_PF.Text = pf
                               Ui.Pick(f.UNIT_LST_QUS1, "Cf") : f.DAT_VF.Text = "1000"
                               Ui.Pick(f.UNIT_LST_TUS1, "Fahrenheit") : f.DAT_TF.Text = tf
                               Ui.Pick(f.UNIT_LST_ZUS, "Psi (Abs)") : f.DAT_Z.Text = "14.73"
                               f.DAT_ZF.Text = "1" : f.DAT_ZB.Text = "1"
                               Ui.Pick(f.UNIT_LST_PUS2, "Psi (Abs)") : f.DAT_PB.Text = "14.73"
                               Ui.Pick(f.UNIT_LST_TUS2, "Fahrenheit") : f.DAT_TB.Text = "60" : Ui.Pick(f.UNIT_LST_QUS2, "Cf")
                               Ui.Click(f.CALC_LBL_VB)
                               Ui.Click(f.CMD_CALC)
                               Return f.DAT_VB.Text
                           End Function))
    End Function

    ''' <summary>The window's calculation table over flowing pressure 5-50 psig by 15 and temperature 40-80 F by 20, calculated.</summary>
    Private Shared Function QstdTable(f As CalcQstd) As CalcTable
        Return Ui.Get(Function()
                          f.MENU_CALC_TABLE.PerformClick()
                          Dim t = Ui.Main.MdiChildren.OfType(Of CalcTable)().Last()
                          Ui.Pick(t.UNIT_LST_XUS, "Psi") : Ui.Pick(t.UNIT_LST_SUS, "Fahrenheit") : Ui.Pick(t.UNIT_LST_YUS, "Cf")
                          t.DAT_X_MIN.Text = "5" : t.DAT_X_MAX.Text = "50" : t.DAT_X_INC.Text = "15"
                          t.DAT_S_MIN.Text = "40" : t.DAT_S_MAX.Text = "80" : t.DAT_S_INC.Text = "20"
                          Ui.Click(t.CMD_CALC)
                          Return t
                      End Function)
    End Function

    ''' <summary>
    ''' J5: the table's graph draws one line per temperature through that temperature's grid rows, with
    ''' the save (an image file), the copy (an image on the clipboard) and the print (a PDF) it offers.
    ''' </summary>
    <Fact>
    Public Sub TableGraphDrawsEachTemperatureAndSavesCopiesAndPrints()
        Dim f = Qstd()
        QstdVolume(f, "5", "40")
        Dim t = QstdTable(f)
        Dim g = Ui.Get(Function()
                           t.MENU_CALC_GRAPH.PerformClick()
                           Return Ui.Main.MdiChildren.OfType(Of ShowGraph)().Last()
                       End Function)
        Assert.True(Ui.Get(Function() g.CMD_CON_MEN.Right <= g.ClientSize.Width)) ' the button to Save and Copy is in reach
        ' Each line as "temperature: pressure/volume ...", read from the points' tags and from the grid.
        Dim drawn = Ui.Get(Function() g.CHART_GRAPH.Series.Where(Function(s) s.ChartType = DataVisualization.Charting.SeriesChartType.Line).Select(Function(s) s.Name & ": " & String.Join(" ", s.Points.Select(Function(p) String.Join("/", Regex.Matches(CStr(p.Tag), "= (\S+)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value))))).ToArray())
        Dim grid = Ui.Get(Function() t.GRD.Rows.Cast(Of DataGridViewRow)().GroupBy(Function(r) CDbl(r.Cells(1).Value)).Select(Function(s) Format(s.Key, "0.000") & ": " & String.Join(" ", s.Select(Function(r) Format(CDbl(r.Cells(0).Value), "0.000") & "/" & Format(CDbl(r.Cells(2).Value), "0.000")))).ToArray())
        Assert.Equal(3, drawn.Length)
        Assert.Equal(grid, drawn)
        ' A click on a point shows its values.
        Dim count = Ui.Messages.Count
        Ui.Run(Sub()
                   Dim c = g.CHART_GRAPH
                   c.Refresh()
                   Dim at = (From x In Enumerable.Range(0, c.Width) From y In Enumerable.Range(0, c.Height) Where c.HitTest(x, y).PointIndex <> -1 Select New Drawing.Point(x, y)).First()
                   GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0)})
               End Sub)
        Assert.Matches("^Flowing Pressure, Psi = [\d.]+\r\nBase Volume, Cf = [\d.]+\r\nRecord: \d+$", MessagesSince(count))
        ' Save writes the image file the window then names.
        Dim file = NewFile("wmf")
        Ui.Responder = Function(d, words) Ui.ChooseFile(d, file)
        Ui.Run(Sub() g.MENU_SAVE.PerformClick())
        Ui.Responder = Nothing
        Dim identify = Process.Start(New ProcessStartInfo("identify", "-format %m """ & file & """") With {.RedirectStandardOutput = True, .UseShellExecute = False})
        Assert.Equal("WMF", identify.StandardOutput.ReadToEnd()) ' ImageMagick reads it as a Windows metafile
        Assert.Equal("Graph - " & file & "...", Ui.Get(Function() g.Text))
        count = Ui.Messages.Count
        Ui.Run(Sub() g.MENU_CLIPBOARD.PerformClick()) ' Mono's X11 clipboard hands on no images, so only the program's word is checked
        Assert.Equal("The Graph Has Been Copied To The Clipboard.", MessagesSince(count))
        Dim text = Printed(Function() g.CMD_PRINT)
        Assert.Contains("Graph - " & file & "...", text)
        Assert.Contains("Page No 1 (Only)", text)
    End Sub

    ''' <summary>
    ''' J7: the Base Conditions button sets that window's base: the volume at base conditions is
    ''' 1000 * 114.73 / 14.73 = 7788.866 cf and 1000 * 114.73 / 14.65 = 7831.399 cf at 14.65 psia, while
    ''' a second P, V, T window keeps its own 14.73 psia.
    ''' </summary>
    <Fact>
    Public Sub BaseConditionsButtonChangesOnlyThatWindowsResult()
        Dim other = Pvt()
        Dim f = Pvt()
        Assert.Equal(7788.866, CDbl(Ui.Get(Function() f.DAT_CALC.Text).Split(" "c)(0)), 2)
        Ui.Responder = Function(d, words)
                           Dim b = TryCast(d, SetBaseCond)
                           If b Is Nothing Then Return False
                           b.DAT_P.Text = "14.65"
                           Ui.Click(b.CMD_APPLY)
                           Return True
                       End Function
        Ui.Run(Sub()
                   Ui.Click(f.CMD_BASE)
                   Ui.Click(f.CMD_CALC)
                   Ui.Click(other.CMD_CALC)
               End Sub)
        Ui.Responder = Nothing
        Assert.Equal(7831.399, CDbl(Ui.Get(Function() f.DAT_CALC.Text).Split(" "c)(0)), 2)
        Assert.Equal(7788.866, CDbl(Ui.Get(Function() other.DAT_CALC.Text).Split(" "c)(0)), 2)
    End Sub

    ''' <summary>
    ''' J8: Select Pipe fills the window's pipe code from the pipe table (material, size, code as picked),
    ''' and the info button shows that pipe's record, which prints from its first row.
    ''' </summary>
    <Fact>
    Public Sub SelectedPipeFillsTheWindowAndItsDataIsShown()
        Dim f = Ui.Open(Of CalcPId)(Function(m) m.mnu_pipe_pid)
        Ui.Responder = Function(d, words)
                           Dim s = TryCast(d, SelectPipe)
                           If s Is Nothing Then Return False
                           s.TB.SelectedIndex = 0 : Ui.Pick(s.LST_MATERIAL, "Steel - Carbon") : Ui.Pick(s.LST_SIZE, "2") : Ui.Pick(s.LST_CODE, "2 STL S40")
                           Ui.Click(s.CMD_APPLY)
                           Return True
                       End Function
        Ui.Run(Sub() Ui.Click(f.CMD_SEL_PIPE))
        Assert.Equal("2 STL S40", Ui.Get(Function() f.DAT_LST_OD.Text))
        Dim record As String() = Nothing
        Dim before = Directory.GetFiles(PdfDir)
        Ui.Responder = Function(d, words)
                           Dim s = TryCast(d, ShowDevice)
                           If s Is Nothing Then Return PrintSettings(d)
                           record = {s.Text, Trim(CStr(s.GRD.Rows(0).Cells(1).Value))}
                           Ui.Click(s.CMD_PRINT)
                           Ui.Click(s.CMD_CLOSE)
                           Return True
                       End Function
        Ui.Run(Sub() Ui.Click(f.CMD_INFO))
        Ui.Responder = Nothing
        Assert.Equal({"Pipe Data - 2 STL S40...", "2 STL S40"}, record)
        Dim printed = PdfText(before, 40)
        Assert.Contains("2 STL S40", printed)
        Assert.Contains("Size/Type Code", printed)
    End Sub

    ''' <summary>
    ''' Set Base Conditions' gas info for a mixture file that does not load shows an empty table; a
    ''' double-click on it does nothing.
    ''' </summary>
    <Fact>
    Public Sub EmptyDeviceTableTakesADoubleClick()
        Dim rows = -1, thrown = ""
        Ui.Responder = Function(d, words)
                           Dim s = TryCast(d, ShowDevice)
                           If s IsNot Nothing Then
                               rows = s.GRD.RowCount
                               Try
                                   GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.GRD, {EventArgs.Empty})
                               Catch ex As TargetInvocationException
                                   thrown = ex.InnerException.GetType().Name
                               End Try
                               Ui.Click(s.CMD_CLOSE)
                               Return True
                           End If
                           Dim b = TryCast(d, SetBaseCond)
                           If b Is Nothing Then Return False
                           b.LST_FILE.Text = "no-such-mixture.gas"
                           Ui.Click(b.CMD_GP_INFO)
                           Ui.Click(b.CMD_CANCEL)
                           Return True
                       End Function
        Try
            Ui.Run(Sub() Ui.Main.mnu_gp_base.PerformClick())
        Finally
            Ui.Responder = Nothing
        End Try
        Assert.Equal({"0", ""}, {CStr(rows), thrown})
    End Sub

    ''' <summary>
    ''' J10: an empty or non-numeric volume is refused by the window's own check, Clear empties the
    ''' inputs and the file name, and Cancel closes the window without keeping its entries.
    ''' </summary>
    <Fact>
    Public Sub WindowChecksClearAndCancel()
        Dim f = Pvt(calculate:=False)
        For Each typed In {"", "abc"}
            Dim count = Ui.Messages.Count
            Ui.Run(Sub()
                       f.DAT_V1.Text = typed
                       Ui.Click(f.CMD_CALC)
                   End Sub)
            Assert.Equal("Unacceptable Volume 1 Value.", MessagesSince(count))
        Next
        Ui.Run(Sub() Ui.Click(f.CMD_CLEAR))
        Assert.All(Inputs(f).Take(7), Sub(v) Assert.Equal("", v))
        Assert.Equal("Pressure, Volume, Temperature...", Ui.Get(Function() f.Text))
        Dim ini = FNCT_GLOBAL.INI_PATH.Replace("\", "/") & "CalcPVT.ini"
        Dim kept = File.ReadAllText(ini)
        Ui.Run(Sub() Ui.Click(f.CMD_CANCEL))
        Assert.False(Ui.Get(Function() Ui.Main.MdiChildren.Contains(f)))
        Assert.Equal(kept, File.ReadAllText(ini))
    End Sub
End Class
