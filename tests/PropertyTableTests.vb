Imports System.IO
Imports System.Reflection
Imports LantaNia

''' <summary>
''' The property table editor (ViewProp) for each table, the regulator capacity table editor
''' (Table_Reg), Preferences > Property Tables (SetProp) and File > Restore Sample Calculations.
''' The editor is modal: its menu click is posted, the responder keeps it open, and the test drives
''' it while the click waits. Tables the calculators read are put back as they shipped afterwards.
''' </summary>
Public Class PropertyTableTests
    Inherits UiTest
    Private Shared ReadOnly Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The last editor's menu click, which returns when that editor has closed.</summary>
    Private Shared Opening As IAsyncResult

    ''' <summary>
    ''' Clicks a table's menu item, once the last editor has closed, and returns the editor it opened once
    ''' the watcher has answered it (its caption is among the messages), so the next dialog is the test's.
    ''' </summary>
    Private Shared Function OpenTable(item As Func(Of Global.LantaNia.LantaNia, ToolStripItem)) As ViewProp
        Ui.Start()
        If Opening IsNot Nothing AndAlso Not Opening.AsyncWaitHandle.WaitOne(10000) Then Throw New TimeoutException("the last property table editor did not close")
        Dim count = Ui.Messages.Count
        Opening = Ui.Main.BeginInvoke(New Action(Sub() item(Ui.Main).PerformClick()))
        For k = 1 To 100
            Threading.Thread.Sleep(100)
            Dim v = Ui.Get(Function() Application.OpenForms.OfType(Of ViewProp)().FirstOrDefault(Function(x) x.Visible AndAlso Ui.Messages.Skip(count).Contains(x.Text)))
            If v IsNot Nothing Then Return v
        Next
        Throw New TimeoutException("the property table editor did not open")
    End Function

    ''' <summary>
    ''' Keeps the editor open; answers a file dialog with the given name, typed and accepted (with
    ''' Nothing the watcher accepts the name the dialog proposes).
    ''' </summary>
    Private Shared Function Keep(f As Form, fileName As String) As Boolean
        If TypeOf f Is ViewProp Then Return True
        Dim owner = TryCast(f.GetType().GetField("owner", Flags)?.GetValue(f), FileDialog)
        If owner Is Nothing OrElse fileName Is Nothing Then Return False
        DirectCast(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(owner), ComboBox).Text = fileName
        f.AcceptButton.PerformClick()
        Return True
    End Function

    ''' <summary>Clicks a grid cell as a user does (it becomes the current cell, then the click arrives).</summary>
    Private Shared Sub ClickCell(grid As DataGridView, row As Integer, column As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        GetType(DataGridView).GetMethod("OnCellClick", Flags).Invoke(grid, New Object() {New DataGridViewCellEventArgs(column, row)})
    End Sub

    Private Shared Sub ClickCell(v As ViewProp, row As Integer, column As String)
        ClickCell(v.GRD_PROP, row, v.GRD_PROP.Columns(column).Index)
    End Sub

    ''' <summary>Clicks a cell, types into the editor it shows and presses Enter.</summary>
    Private Shared Sub Type(v As ViewProp, row As Integer, column As String, text As String)
        ClickCell(v, row, column)
        Dim box As Control = If(v.DAT_PROP.Visible, CType(v.DAT_PROP, Control), v.LST_PROP)
        box.Text = text
        GetType(Control).GetMethod("OnKeyPress", Flags).Invoke(box, New Object() {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>
    ''' Runs an action with BROWSER set to a recorder script (the shell stand-in hands the file to
    ''' $BROWSER) and returns the path it was handed, or "" if none came.
    ''' </summary>
    Private Shared Function Handed(action As Action) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "props-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim script = Path.Combine(folder, "browser"), handedTo = Path.Combine(folder, "path")
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf %s ""$1"" >""" & handedTo & ".part"" && mv """ & handedTo & ".part"" """ & handedTo & """" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Dim before = Environment.GetEnvironmentVariable("BROWSER")
        Environment.SetEnvironmentVariable("BROWSER", script)
        Try
            Ui.Run(action)
            Dim limit = DateTime.Now.AddSeconds(10)
            While Not File.Exists(handedTo) AndAlso DateTime.Now < limit
                Threading.Thread.Sleep(50)
            End While
            Return If(File.Exists(handedTo), File.ReadAllText(handedTo), "")
        Finally
            Environment.SetEnvironmentVariable("BROWSER", before)
            Directory.Delete(folder, True)
        End Try
    End Function

    Private Shared Function Codes(v As ViewProp) As String()
        Return Ui.Get(Function() v.GRD_PROP.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("ST_CODE").Value)).ToArray())
    End Function

    Private Shared Function Items(c As ListControl) As String()
        Return Ui.Get(Function() CType(CObj(c).Items, IList).Cast(Of Object)().Select(Function(i) c.GetItemText(i)).ToArray())
    End Function

    Private Shared Function Editing(v As ViewProp, row As Integer, column As String) As Boolean
        Return Ui.Get(Function()
                          ClickCell(v, row, column)
                          Dim shown = v.DAT_PROP.Visible OrElse v.LST_PROP.Visible
                          v.Hide_Edit(0)
                          Return shown
                      End Function)
    End Function

    ''' <summary>
    ''' Pipe > Edit Pipe Properties shows the shipped table, and Spec hands the first
    ''' record's specification sheet to the desktop's opener; a record added at the end
    ''' (a copy of the last) gets a new code and a 2.5 in OD, whose ID the editor works out as
    ''' 2.5 - 2 x wall. Save over the table and its records reach Pipe > Hoop Stress's pipe list.
    ''' </summary>
    <Fact>
    Public Sub PipeRecordAddedAndSavedReachesHoopStress()
        Dim table = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH & FNCT_PROP.PIPE_PROP & ".ppf")
        Dim shipped = File.ReadAllBytes(table)
        Try
            Ui.Responder = Function(f, w) Keep(f, Nothing)
            Dim v = OpenTable(Function(m) m.mnu_pipe_props)
            Dim rows = Codes(v)
            Assert.Equal("3/4 STL S40", rows(0))
            Assert.Equal(Ui.Get(Function() FNCT_PROP.PID_CNT), rows.Length)
            Dim sheet = Handed(Sub() Ui.Click(v.IMG_SPEC))
            Assert.EndsWith("/specifications/pipe/api_5l.pdf", sheet)
            Assert.True(File.Exists(sheet))
            Ui.Run(Sub()
                       Ui.Click(v.IMG_ADD)
                       Type(v, rows.Length, "ST_CODE", "2-1/2 TEST PIPE")
                       Type(v, rows.Length, "OD", "2.5")
                   End Sub)
            Dim wall = CDbl(Ui.Get(Function() v.GRD_PROP.Rows(rows.Length).Cells("WALL_T").Value))
            Assert.Equal(2.5 - 2 * wall, CDbl(Ui.Get(Function() v.GRD_PROP.Rows(rows.Length).Cells("ID").Value)), 4)
            Assert.Equal(rows.Length + 1, CInt(Ui.Get(Function() v.GRD_PROP.Rows(rows.Length).Cells("REC").Value)))
            Ui.Run(Sub()
                       Ui.Click(v.IMG_SAVE)
                       Ui.Click(v.CMD_CLOSE)
                   End Sub)
            Ui.Responder = Nothing
            Dim h = Ui.Open(Of CalcHoopStress)(Function(m) m.mnu_pipe_hoop)
            Assert.Contains("2-1/2 TEST PIPE", Items(h.DAT_LST_OD))
            Ui.Run(Sub() h.Close())
        Finally
            Ui.Responder = Nothing
            File.WriteAllBytes(table, shipped)
            File.Delete(table & ".bak")
            Ui.Run(Sub() FNCT_PROP.Read_Pipe_Prop())
        End Try
    End Sub

    ''' <summary>
    ''' Valves &amp; Fittings > Edit Fitting Properties: a record inserted above the second (a copy of
    ''' the first) gets a new code, and Move takes it down to just above the fifth row picked; every
    ''' record is numbered again. Saved under a new name and opened again it reads back in that
    ''' order; Set As Current makes it the fitting table Fitting Values lists.
    ''' </summary>
    <Fact>
    Public Sub FittingRecordInsertedMovedSavedAsANewTableAndMadeCurrent()
        Dim copy = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH) & "fitting_moved.fpf"
        Dim v As ViewProp = Nothing
        Try
            Ui.Responder = Function(f, w)
                               If w = "Select The New Row Location." Then v.BeginInvoke(New Action(Sub() v.GRD_PROP.CurrentCell = v.GRD_PROP.Rows(4).Cells(2)))
                               Return Keep(f, "fitting_moved")
                           End Function
            v = OpenTable(Function(m) m.mnu_vf_fitprop)
            Dim rows = Codes(v)
            Ui.Run(Sub()
                       v.GRD_PROP.CurrentCell = v.GRD_PROP.Rows(1).Cells(2)
                       Ui.Click(v.IMG_INSERT)
                       Type(v, 1, "ST_CODE", "2 TEST ELL")
                   End Sub)
            Assert.Equal(Ui.Get(Function() v.GRD_PROP.Rows(0).Cells("DESC").Value), Ui.Get(Function() v.GRD_PROP.Rows(1).Cells("DESC").Value))
            Ui.Run(Sub()
                       v.GRD_PROP.CurrentCell = v.GRD_PROP.Rows(1).Cells(2)
                       Ui.Click(v.IMG_MOVE)
                   End Sub)
            Dim moved = Codes(v)
            Assert.Equal({rows(0), rows(1), rows(2), "2 TEST ELL", rows(3)}, moved.Take(5).ToArray())
            Assert.Equal(Enumerable.Range(1, rows.Length + 1).ToArray(), Ui.Get(Function() v.GRD_PROP.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("REC").Value)).ToArray()))
            Ui.Run(Sub()
                       Ui.Click(v.IMG_SAVE)
                       v.GRD_PROP.Rows.Clear()
                       Ui.Click(v.IMG_OPEN)
                   End Sub)
            Assert.Equal(moved, Codes(v))
            Ui.Run(Sub()
                       Ui.Click(v.IMG_CURRENT)
                       Ui.Click(v.CMD_CLOSE)
                   End Sub)
            Assert.Equal("fitting_moved Set As The Current Fitting Property Table.", Ui.LastMessages(1))
            Ui.Responder = Nothing
            Dim c = Ui.Open(Of CalcFitting)(Function(m) m.mnu_vf_fitting)
            Assert.Contains("2 TEST ELL", Items(c.LST_FITST))
            Ui.Run(Sub() Ui.Click(c.CMD_CANCEL)) ' leaves the window's shipped settings as they were
        Finally
            Ui.Responder = Nothing
            Ui.Run(Sub()
                       FNCT_PROP.FITTING_PROP = "fitting"
                       FNCT_PROP.Read_Fitting_Prop()
                   End Sub)
            File.Delete(copy)
        End Try
    End Sub

    ''' <summary>
    ''' Valves &amp; Fittings > Edit Valve Properties: the first record deleted, the table locked and
    ''' saved under a new name opens again locked, where a click on a cell opens no editor; unlocked
    ''' (after its question) a click edits again. Made current, Valve Values no longer offers the
    ''' deleted valve.
    ''' </summary>
    <Fact>
    Public Sub ValveTableWithARecordDeletedIsLockedSavedAndUnlocked()
        Dim copy = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH) & "valve_locked.vpf"
        Try
            Ui.Responder = Function(f, w) Keep(f, "valve_locked")
            Dim v = OpenTable(Function(m) m.mnu_vf_vlvprop)
            Dim rows = Codes(v)
            Ui.Run(Sub()
                       v.GRD_PROP.CurrentCell = v.GRD_PROP.Rows(0).Cells(2)
                       Ui.Click(v.IMG_DEL)
                       Ui.Click(v.IMG_UNLOCK)
                       Ui.Click(v.IMG_SAVE)
                       v.GRD_PROP.Rows.Clear()
                       Ui.Click(v.IMG_OPEN)
                   End Sub)
            Assert.Equal(rows.Skip(1).ToArray(), Codes(v))
            Assert.Equal(1, CInt(Ui.Get(Function() v.GRD_PROP.Rows(0).Cells("REC").Value)))
            Assert.True(Ui.Get(Function() v.IMG_LOCK.Visible AndAlso Not v.IMG_UNLOCK.Visible))
            Assert.False(Editing(v, 0, "DESC"))
            Ui.Run(Sub() Ui.Click(v.IMG_LOCK))
            Assert.Equal("Really Unlock The Table For Editing.", Ui.LastMessages(1))
            Assert.True(Ui.Get(Function() v.IMG_UNLOCK.Visible AndAlso Not v.IMG_LOCK.Visible))
            Assert.True(Editing(v, 0, "DESC"))
            Ui.Run(Sub()
                       Ui.Click(v.IMG_CURRENT)
                       Ui.Click(v.CMD_CLOSE)
                   End Sub)
            Ui.Responder = Nothing
            Dim c = Ui.Open(Of CalcValve)(Function(m) m.mnu_vf_valve)
            Dim offered = Items(c.DAT_LST_ST)
            Assert.DoesNotContain(rows(0), offered)
            Assert.Contains(rows(1), offered)
            Ui.Run(Sub() Ui.Click(c.CMD_CANCEL)) ' leaves the window's shipped settings as they were
        Finally
            Ui.Responder = Nothing
            Ui.Run(Sub()
                       FNCT_PROP.VALVE_PROP = "valve"
                       FNCT_PROP.Read_Valve_Prop()
                   End Sub)
            File.Delete(copy)
        End Try
    End Sub

    ''' <summary>Answers the Find dialog: types each text in turn and presses its button, noting the row found.</summary>
    Private Shared Function Find(f As Form, v As ViewProp, found As List(Of Integer), ParamArray steps As String()) As Boolean
        Dim d = TryCast(f, FindValue)
        If d Is Nothing Then Return False
        For Each s In steps
            Dim nextOne = s.StartsWith(">")
            d.DAT.Text = s.TrimStart(">"c)
            Ui.Click(If(nextOne, d.CMD_NEXT, d.CMD_FIRST))
            found.Add(v.GRD_PROP.CurrentRow.Index)
        Next
        d.CMD_CLOSE.PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' Valves &amp; Fittings > Edit Regulator Properties: the table opened while another program holds
    ''' it is reported as not read and the grid is kept. Find First finds the capacity-table regulator
    ''' by its code, "like 627" finds the first 627 and Find Next the one after it, and a code not
    ''' in the table is reported. The found record's Table (Control) cell offers the capacity
    ''' tables. Its code changed and kept at the close's question, Regulator Values offers it.
    ''' </summary>
    <Fact>
    Public Sub RegulatorFoundByCodeRenamedAndSavedOnClose()
        Dim table = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH & FNCT_PROP.REG_PROP & ".rpf")
        Dim shipped = File.ReadAllBytes(table)
        Dim v As ViewProp = Nothing
        Dim found As New List(Of Integer)
        Try
            Dim answer As Func(Of Form, String, Boolean) = Function(f, w) Find(f, v, found, "627 1in 3/8 TABLE", "like 627", ">like 627", "NO SUCH REGULATOR") OrElse Keep(f, Nothing)
            Ui.Responder = answer
            v = OpenTable(Function(m) m.mnu_vf_regprop)
            Dim rows = Codes(v)
            Using held As New FileStream(table, FileMode.Open, FileAccess.Read, FileShare.Read) ' the table held open by another program
                Assert.EndsWith("Open | Regulator Property Table File Could Not Be Read.", Ui.OpenFile(v.IMG_OPEN, table))
            End Using
            Assert.Equal(rows, Codes(v))
            Ui.Responder = answer
            Ui.Run(Sub() Ui.Click(v.IMG_FIND))
            Dim table627 = Array.IndexOf(rows, "627 1in 3/8 TABLE")
            Dim all627 = Enumerable.Range(0, rows.Length).Where(Function(i) rows(i).Contains("627")).ToArray()
            Assert.Equal({table627, all627(0), all627(1), all627(1)}, found.ToArray())
            Assert.Equal("No Matching Record Found.", Ui.LastMessages(1))
            Assert.Equal("f627_1in_38", Ui.Get(Function() CStr(v.GRD_PROP.Rows(table627).Cells("REG_TABLEC").Value)))
            Ui.Run(Sub()
                       ClickCell(v, table627, "REG_TABLEC")
                   End Sub)
            Assert.True(Ui.Get(Function() v.LST_PROP.Visible))
            Assert.Contains("f627_1in_38", Items(v.LST_PROP))
            Ui.Run(Sub()
                       v.Hide_Edit(0)
                       Type(v, table627, "ST_CODE", "627 1in 3/8 TABLE B")
                       Ui.Click(v.CMD_CLOSE)
                   End Sub)
            Assert.Equal("Save Changes To The Property Table.", Ui.LastMessages(1))
            Ui.Responder = Nothing
            Dim c = Ui.Open(Of CalcRegulator)(Function(m) m.mnu_vf_reg)
            Assert.Contains("627 1in 3/8 TABLE B", Items(c.DAT_LST_ST))
            Ui.Run(Sub() Ui.Click(c.CMD_CANCEL)) ' leaves the window's shipped settings as they were
        Finally
            Ui.Responder = Nothing
            File.WriteAllBytes(table, shipped)
            File.Delete(table & ".bak")
            Ui.Run(Sub() FNCT_PROP.Read_Reg_Prop())
        End Try
    End Sub

    ''' <summary>
    ''' Valves &amp; Fittings > Edit Relief Valve Properties: Copy puts the table on the clipboard, a
    ''' line per record with the record number first and tabs between cells. Pasted back whole its
    ''' items are one more than the data columns, and No to that warning pastes nothing; a record
    ''' edited as a spreadsheet line (without its number) pastes in above the current row; saved over
    ''' the table, Relief Valve Values offers it.
    ''' </summary>
    <Fact>
    Public Sub ReliefValveRecordsCopiedPastedAndSavedReachReliefValveValues()
        Dim table = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH & FNCT_PROP.RLF_PROP & ".lpf")
        Dim shipped = File.ReadAllBytes(table)
        Dim v As ViewProp = Nothing
        Try
            Ui.Responder = Function(f, w)
                               If w.StartsWith("The Number Of Data Items To Be Pasted") Then Return Press(f, 1)
                               Return Keep(f, Nothing)
                           End Function
            v = OpenTable(Function(m) m.mnu_prop_rlf)
            Dim rows = Codes(v)
            Ui.Run(Sub() Ui.Click(v.IMG_COPY))
            Assert.Equal("The Property Table Contents Have Been Saved To The Clipboard.", Ui.LastMessages(1))
            Dim copied = Ui.Get(Function() Clipboard.GetText()).Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal(rows.Length + 1, copied.Length)
            Assert.Equal({"1", "Yes", rows(0)}, copied(0).Split(vbTab(0)).Take(3).ToArray())
            Assert.Equal(Ui.Get(Function() v.GRD_PROP.ColumnCount), copied(0).Split(vbTab(0)).Length)
            Ui.Run(Sub()
                       v.GRD_PROP.CurrentCell = v.GRD_PROP.Rows(1).Cells(2)
                       Ui.Click(v.IMG_PASTE)
                   End Sub)
            Assert.StartsWith("The Number Of Data Items To Be Pasted (Inserted) Is Different", Ui.LastMessages(1))
            Assert.Equal(rows, Codes(v))
            Dim line = String.Join(vbTab, copied(1).Split(vbTab(0)).Skip(1)).Replace(rows(1), "289H TEST")
            Ui.Run(Sub()
                       Clipboard.SetText(line & vbCrLf)
                       Ui.Click(v.IMG_PASTE)
                   End Sub)
            Assert.Equal({rows(0), "289H TEST", rows(1)}, Codes(v).Take(3).ToArray())
            Assert.Equal(copied(1).Split(vbTab(0)).Skip(3).ToArray(), Ui.Get(Function() v.GRD_PROP.Rows(1).Cells.Cast(Of DataGridViewCell)().Skip(3).Select(Function(c) CStr(c.Value)).ToArray()))
            Assert.Equal(Enumerable.Range(1, rows.Length + 1).ToArray(), Ui.Get(Function() v.GRD_PROP.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("REC").Value)).ToArray()))
            Ui.Run(Sub()
                       Ui.Click(v.IMG_SAVE)
                       Ui.Click(v.CMD_CLOSE)
                   End Sub)
            Ui.Responder = Nothing
            Dim calc = Ui.Open(Of CalcRelief)(Function(m) m.mnu_vf_rlfvlv)
            Assert.Contains("289H TEST", Items(calc.LST_ST))
            Ui.Run(Sub() Ui.Click(calc.CMD_CANCEL)) ' leaves the window's shipped settings as they were
        Finally
            Ui.Responder = Nothing
            File.WriteAllBytes(table, shipped)
            File.Delete(table & ".bak")
            Ui.Run(Sub() FNCT_PROP.Read_Rlf_Prop())
        End Try
    End Sub

    ''' <summary>Answers Set Columns: unticks the named column and presses OK.</summary>
    Private Shared Function Untick(f As Form, header As String) As Boolean
        Dim d = TryCast(f, SetColumns)
        If d Is Nothing Then Return False
        d.LST_COLS.SetItemChecked(d.LST_COLS.Items.IndexOf(header), False)
        Ui.Click(d.CMD_OK)
        Return True
    End Function

    Private Shared Function Shown(v As ViewProp, column As String) As Boolean
        Return Ui.Get(Function() v.GRD_PROP.Columns(column).Visible)
    End Function

    ''' <summary>
    ''' Meters > Edit Meter Properties: Set Columns hides the Manufacturer column and Set Default
    ''' Widths shows it again; hidden once more it stays hidden when the table is opened again (the
    ''' editor keeps its columns at close). A rotary meter's Display flipped to No by a click and
    ''' saved is no longer offered by Rotary Meter.
    ''' </summary>
    <Fact>
    Public Sub MeterColumnsChosenAndAMeterHiddenFromRotaryMeter()
        Dim table = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH & FNCT_PROP.METER_PROP & ".mpf")
        Dim shipped = File.ReadAllBytes(table)
        Try
            Dim r = Ui.Open(Of CalcRotary)(Function(m) m.mnu_meter_rotary)
            Dim rotary = Items(r.DAT_LST_METER)
            Ui.Run(Sub() r.Close())
            Ui.Responder = Function(f, w) Untick(f, "Manufacturer") OrElse Keep(f, Nothing)
            Dim v = OpenTable(Function(m) m.mnu_meter_prop)
            Assert.True(Shown(v, "MAKE"))
            Ui.Run(Sub() Ui.Click(v.IMG_SETCOLS))
            Assert.False(Shown(v, "MAKE"))
            Assert.True(Shown(v, "MODEL"))
            Ui.Run(Sub() Ui.Click(v.IMG_SETDEFW))
            Assert.True(Shown(v, "MAKE"))
            Dim row = Array.IndexOf(Codes(v), rotary(0))
            Threading.Thread.Sleep(500) ' the watcher sees the Set Columns dialog (one instance) hidden before it shows again
            Ui.Run(Sub()
                       Ui.Click(v.IMG_SETCOLS)
                       ClickCell(v, row, "DISPLAY")
                   End Sub)
            Assert.Equal("No", Ui.Get(Function() CStr(v.GRD_PROP.Rows(row).Cells("DISPLAY").Value)))
            Ui.Run(Sub()
                       Ui.Click(v.IMG_SAVE)
                       Ui.Click(v.CMD_CLOSE)
                   End Sub)
            v = OpenTable(Function(m) m.mnu_prop_meter)
            Assert.False(Shown(v, "MAKE"))
            Assert.Equal("No", Ui.Get(Function() CStr(v.GRD_PROP.Rows(row).Cells("DISPLAY").Value)))
            Ui.Run(Sub() Ui.Click(v.CMD_CLOSE))
            Ui.Responder = Nothing
            r = Ui.Open(Of CalcRotary)(Function(m) m.mnu_meter_rotary)
            Assert.Equal(rotary.Skip(1).ToArray(), Items(r.DAT_LST_METER))
            Ui.Run(Sub() r.Close())
        Finally
            Ui.Responder = Nothing
            File.WriteAllBytes(table, shipped)
            File.Delete(table & ".bak")
            Ui.Run(Sub() FNCT_PROP.Read_Meter_Prop())
        End Try
    End Sub

    ''' <summary>
    ''' Utilities > Edit Property Table > Anodes: the Material cell offers the anode materials; the
    ''' second anode's weight typed as 20 and saved over the table is what Miscellaneous > Anodes
    ''' shows for it. A file with another header is refused as no anode table and leaves the grid.
    ''' </summary>
    <Fact>
    Public Sub AnodeWeightSavedReachesTheAnodeCalculation()
        Dim table = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH & FNCT_PROP.ANODE_PROP & ".apf")
        Dim other = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH) & "not_anodes.apf"
        Dim shipped = File.ReadAllBytes(table)
        Dim answer = table
        File.WriteAllText(other, "GC.9.9    0" & vbCrLf)
        Try
            Ui.Responder = Function(f, w) Keep(f, answer)
            Dim v = OpenTable(Function(m) m.mnu_prop_anode)
            Dim code = Codes(v)(1)
            Ui.Run(Sub() ClickCell(v, 1, "ANO_MTRL"))
            Assert.Contains("Zinc Type 1", Items(v.LST_PROP))
            Ui.Run(Sub()
                       v.Hide_Edit(0)
                       Type(v, 1, "WT", "20")
                       Ui.Click(v.IMG_SAVE)
                   End Sub)
            answer = other
            Ui.Run(Sub() Ui.Click(v.IMG_OPEN))
            Assert.Equal("Unsupported Anode Property Table Format.", Ui.LastMessages(1))
            Assert.Equal("20", Ui.Get(Function() CStr(v.GRD_PROP.Rows(1).Cells("WT").Value)))
            Assert.EndsWith("anode.apf", Ui.Get(Function() v.Text))
            Ui.Run(Sub() Ui.Click(v.CMD_CLOSE))
            Ui.Responder = Nothing
            Dim c = Ui.Open(Of CalcAnode)(Function(m) m.mnu_misc_anode)
            Ui.Run(Sub()
                       c.LST_TYPE.SelectedIndex = If(c.LST_TYPE.GetItemText(c.LST_TYPE.Items(0)) = code, 1, 0) ' a type left chosen earlier is not refilled when picked again
                       Ui.Pick(c.LST_TYPE, code)
                   End Sub)
            Assert.Equal("20", Ui.Get(Function() c.DAT_WEIGHT.Text))
            Ui.Run(Sub() Ui.Click(c.CMD_CANCEL)) ' leaves the window's shipped settings as they were
        Finally
            Ui.Responder = Nothing
            File.WriteAllBytes(table, shipped)
            File.Delete(table & ".bak")
            File.Delete(other)
            Ui.Run(Sub() FNCT_PROP.Read_Anode_Prop())
        End Try
    End Sub

    ''' <summary>Presses a message box's button (0 is the first) and tells the watcher it is answered.</summary>
    Private Shared Function Press(f As Form, button As Integer) As Boolean
        DirectCast(f.GetType().GetField("buttons", Flags).GetValue(f), Button())(button).PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' Utilities > Edit Property Table > EFVs: Merge adds a table's records at the end (No) or at the
    ''' selected row (Yes), numbered again, while the editor stays on its own table. Close asks to
    ''' save: Cancel stays, No closes without saving, so the table opens again as it shipped.
    ''' </summary>
    <Fact>
    Public Sub EfvTableMergedAtTheEndAndAtARowThenClosedWithoutSaving()
        Dim table = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH & FNCT_PROP.EFV_PROP & ".epf")
        Dim answers As New Queue(Of Integer)({1, 0, 2, 1})
        Ui.Responder = Function(f, w)
                           If w.StartsWith("Insert At Currently Selected Row") OrElse w = "Save Changes To The Property Table." Then Return Press(f, answers.Dequeue())
                           Return Keep(f, table)
                       End Function
        Dim v = OpenTable(Function(m) m.mnu_prop_efv)
        Dim rows = Codes(v)
        Ui.Run(Sub() Ui.Click(v.IMG_MERGE))
        Assert.Equal(rows.Concat(rows).ToArray(), Codes(v))
        Ui.Run(Sub()
                   v.GRD_PROP.CurrentCell = v.GRD_PROP.Rows(1).Cells(2)
                   Ui.Click(v.IMG_MERGE)
               End Sub)
        Assert.Equal({rows(0)}.Concat(rows).Concat(rows.Skip(1)).Concat(rows).ToArray(), Codes(v))
        Assert.Equal(Enumerable.Range(1, rows.Length * 3).ToArray(), Ui.Get(Function() v.GRD_PROP.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("REC").Value)).ToArray()))
        Assert.EndsWith("efv.epf", Ui.Get(Function() v.Text))
        Ui.Run(Sub() Ui.Click(v.CMD_CLOSE))
        Assert.True(Ui.Get(Function() v.Visible))
        Ui.Run(Sub() Ui.Click(v.CMD_CLOSE))
        Assert.Empty(answers)
        v = OpenTable(Function(m) m.mnu_prop_efv)
        Assert.Equal(rows, Codes(v))
        Ui.Run(Sub() Ui.Click(v.CMD_CLOSE))
        Ui.Responder = Nothing
    End Sub

    ''' <summary>Answers Print Settings with the PDF printer and Print, and Yes to a table wider than the page.</summary>
    Private Shared Function PrintToPdf(f As Form, w As String) As Boolean
        If w.Contains("Than Available Page Width") Then Return Press(f, 0)
        Dim p = TryCast(f, SetPrint)
        If p Is Nothing Then Return False
        Ui.Pick(p.LST_PRNT, "PDF") : p.DAT_COPY.Text = "1"
        Ui.Click(p.CMD_PRINT)
        Return True
    End Function

    ''' <summary>Runs a print and returns the text of the new PDF in the PDF printer's folder that holds the marker ("" if none comes).</summary>
    Private Shared Function PrintedPdf(print As Action, marker As String) As String
        Const folder = "/tmp/lantania-pdf"
        Dim before = Directory.GetFiles(folder)
        Ui.Run(print)
        Dim limit = DateTime.Now.AddSeconds(60)
        Do
            Threading.Thread.Sleep(1000)
            For Each pdf In Directory.GetFiles(folder).Except(before)
                Dim run = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False})
                Dim text = run.StandardOutput.ReadToEnd()
                run.WaitForExit()
                If text.Contains(marker) Then Return text
            Next
        Loop While DateTime.Now < limit
        Return ""
    End Function

    ''' <summary>
    ''' Utilities > Edit Property Table > EFVs: the second EFV's code changed and saved over the table
    ''' prints under the table's name, its columns split across sheets (page 1.1, 1.2...) since they are
    ''' wider than the page; Excess Flow Valve Sizing then offers the new code.
    ''' </summary>
    <Fact>
    Public Sub EfvRecordRenamedSavedPrintedAndOfferedByTheEfvCalculation()
        Dim table = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH & FNCT_PROP.EFV_PROP & ".epf")
        Dim shipped = File.ReadAllBytes(table)
        Try
            Ui.Responder = Function(f, w) PrintToPdf(f, w) OrElse Keep(f, Nothing)
            Dim v = OpenTable(Function(m) m.mnu_prop_efv)
            Ui.Run(Sub()
                       Type(v, 1, "ST_CODE", "UMAC 1/2 CTS 500 B")
                       Ui.Click(v.IMG_SAVE)
                   End Sub)
            Dim text = PrintedPdf(Sub() Ui.Click(v.IMG_PRINT), "efv.epf")
            Assert.Contains("Property Table Editor", text)
            Assert.Matches("2\s+Yes\s+UMAC 1/2 CTS 500 B", text)
            Assert.Contains("Page 1.2", text)
            Ui.Run(Sub() Ui.Click(v.CMD_CLOSE))
            Ui.Responder = Nothing
            Dim c = Ui.Open(Of CalcEFV)(Function(m) m.mnu_vf_efv)
            Assert.Contains("UMAC 1/2 CTS 500 B", Items(c.LST_EFV))
            Ui.Run(Sub() Ui.Click(c.CMD_CANCEL)) ' leaves the window's shipped settings as they were
        Finally
            Ui.Responder = Nothing
            File.WriteAllBytes(table, shipped)
            File.Delete(table & ".bak")
            Ui.Run(Sub() FNCT_PROP.Read_EFV_Prop())
        End Try
    End Sub

    ''' <summary>
    ''' Utilities > Edit Property Table > EFVs: a spreadsheet line of only a display flag and a code, pasted
    ''' in (Yes to the item-count warning), leaves the record's other cells empty; the whole table still
    ''' prints, the new record first.
    ''' </summary>
    <Fact>
    Public Sub EfvTableWithEmptyCellsPrints()
        Ui.Responder = Function(f, w)
                           If w.StartsWith("The Number Of Data Items To Be Pasted") Then Return Press(f, 0)
                           If w.StartsWith("Print Error") OrElse w = "Save Changes To The Property Table." Then Return Press(f, 1)
                           Return PrintToPdf(f, w) OrElse Keep(f, Nothing)
                       End Function
        Dim v = OpenTable(Function(m) m.mnu_prop_efv)
        Try
            Ui.Run(Sub()
                       Clipboard.SetText("Yes" & vbTab & "EFV BLANKS" & vbCrLf)
                       Ui.Click(v.IMG_PASTE)
                   End Sub)
            Assert.Null(Ui.Get(Function() v.GRD_PROP.Rows(0).Cells("DESC").Value))
            Dim text = PrintedPdf(Sub() Ui.Click(v.IMG_PRINT), "EFV BLANKS")
            Assert.Matches("1\s+Yes\s+EFV BLANKS", text)
            Assert.Contains("Page 1.2", text)
        Finally
            Ui.Run(Sub() Ui.Click(v.CMD_CLOSE)) ' No to saving the pasted record
            Ui.Responder = Nothing
        End Try
    End Sub

    Private Shared Function Rows(t As Table_Reg) As String()
        Return Ui.Get(Function() t.GRD.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value)))).ToArray())
    End Function

    ''' <summary>Clicks a capacity table cell, types into the editor it shows and presses Enter (the editor moves on).</summary>
    Private Shared Sub Type(t As Table_Reg, row As Integer, column As Integer, text As String)
        ClickCell(t.GRD, row, column)
        t.DAT_GRD.Text = text
        GetType(Control).GetMethod("OnKeyPress", Flags).Invoke(t.DAT_GRD, New Object() {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>
    ''' Utilities > Create/Edit Regulator Capacity Table opens the shipped 627 table (24 rows, psig
    ''' and Cfh). A row added at the end (a copy of the last) is typed as 600 psig / 61000 Cfh, and
    ''' Enter in its last cell adds a copy of it, which is deleted; a row inserted at the top copies
    ''' the first and is deleted again; Move takes the new row up
    ''' to just above the first 100 psig outlet row. Save refuses the 500 psig maximum inlet while
    ''' a 600 row is in the table (No stops it, and Close after Yes to saving then stays open); with
    ''' 600 typed it saves under a new name, and the cleared window, not saved, opens it again as saved.
    ''' </summary>
    <Fact>
    Public Sub CapacityTableRowsEditedAndSavedUnderANewName()
        Dim copy = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH) & "f627_test.rtb"
        Dim answer = "f627_1in_38.rtb"
        Dim save = 0
        Dim t As Table_Reg = Nothing
        Try
            Ui.Responder = Function(f, w)
                               If w = "Select The New Row Location." Then t.BeginInvoke(New Action(Sub() t.GRD.CurrentCell = t.GRD.Rows(19).Cells(0)))
                               If w.StartsWith("Invalid Maximum Inlet Pressure") Then Return Press(f, 1)
                               If w = "Save Changes To The Table Values." Then Return Press(f, save)
                               Return Keep(f, answer)
                           End Function
            t = Ui.Open(Of Table_Reg)(Function(m) m.mnu_util_regtbl)
            Ui.Run(Sub() Ui.Click(t.CMD_OPEN))
            Dim shipped = Rows(t)
            Assert.Equal(24, shipped.Length)
            Assert.Equal("100 35 11090", shipped(1))
            Assert.StartsWith("Fisher 627 1 in body", Ui.Get(Function() t.DAT_NAME.Text))
            Assert.Equal({"Inlet Pressure, Psi", "Outlet Pressure, Psi", "Capacity, Cfh"}, Ui.Get(Function() t.GRD.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText).ToArray()))
            Ui.Run(Sub()
                       Ui.Click(t.IMG_ADD)
                       Type(t, 24, 0, "600")
                       Type(t, 24, 2, "61000")
                   End Sub)
            Assert.Equal(shipped.Concat({"600 100 61000", "600 100 61000"}).ToArray(), Rows(t))
            Assert.Equal(25, Ui.Get(Function() t.GRD.CurrentRow.Index))
            Ui.Run(Sub()
                       Ui.Click(t.IMG_DELETE)
                       t.GRD.CurrentCell = t.GRD.Rows(0).Cells(0)
                       Ui.Click(t.IMG_INSERT)
                   End Sub)
            Assert.Equal({shipped(0), shipped(0), shipped(1)}, Rows(t).Take(3).ToArray())
            Ui.Run(Sub() Ui.Click(t.IMG_DELETE))
            Assert.Equal(shipped.Concat({"600 100 61000"}).ToArray(), Rows(t))
            Ui.Run(Sub()
                       t.GRD.CurrentCell = t.GRD.Rows(24).Cells(0)
                       Ui.Click(t.IMG_MOVE)
                   End Sub)
            Dim moved = shipped.Take(19).Concat({"600 100 61000"}).Concat(shipped.Skip(19)).ToArray()
            Assert.Equal(moved, Rows(t))
            answer = "f627_test"
            Ui.Run(Sub() Ui.Click(t.CMD_SAVE))
            Assert.Equal("Invalid Maximum Inlet Pressure Entered - Continue...", Ui.LastMessages(1))
            Assert.False(File.Exists(copy))
            Ui.Run(Sub() Ui.Click(t.CMD_CLOSE)) ' Yes to saving, No at the same refusal: the table stays open
            Assert.Equal("Invalid Maximum Inlet Pressure Entered - Continue...", Ui.LastMessages(1))
            Assert.False(Ui.Get(Function() t.IsDisposed))
            Ui.Run(Sub()
                       t.DAT_PIN_MAX.Text = "600"
                       Ui.Click(t.CMD_SAVE)
                   End Sub)
            Assert.Contains("P1_MAX" & vbTab & "600", File.ReadAllLines(copy))
            Assert.EndsWith("f627_test.rtb...", Ui.Get(Function() t.Text))
            Ui.Run(Sub() Ui.Click(t.CMD_CLEAR))
            Assert.Empty(Rows(t))
            answer = "f627_test.rtb" : save = 1 ' No: the cleared table is not kept
            Ui.Run(Sub() Ui.Click(t.CMD_OPEN))
            Assert.Equal(moved, Rows(t))
            Assert.Equal("600", Ui.Get(Function() t.DAT_PIN_MAX.Text))
            Ui.Run(Sub() Ui.Click(t.CMD_CANCEL))
        Finally
            Ui.Responder = Nothing
            File.Delete(copy)
        End Try
    End Sub
    ''' <summary>
    ''' The capacity table's menu button: Graph draws capacity against inlet pressure with a series
    ''' and one of its points per outlet pressure (35, 50, 75 and 100 psig: 7, 6, 6 and 5 points), and Copy puts the
    ''' column headings and the rows on the clipboard, tab separated; Print lands the table as a PDF.
    ''' </summary>
    <Fact>
    Public Sub CapacityTableGraphedCopiedAndPrinted()
        Ui.Responder = Function(f, w) Keep(f, "f627_1in_38.rtb")
        Dim t = Ui.Open(Of Table_Reg)(Function(m) m.mnu_util_regtbl)
        Ui.Run(Sub()
                   Ui.Click(t.CMD_OPEN)
                   Ui.Click(t.CMD_CON_MEN)
                   t.MENU_CALC_GRAPH.PerformClick()
               End Sub)
        Ui.Responder = Nothing
        Dim g = Ui.Get(Function() Application.OpenForms.OfType(Of ShowGraph)().Last())
        Assert.StartsWith("Graph Of Capacity Table For: Fisher 627", Ui.Get(Function() g.Text))
        Dim chart As Object = Ui.Get(Function() g.Controls.Find("CHART_GRAPH", True)(0)) ' the chart, late bound
        Assert.Equal({7, 7, 6, 6, 6, 6, 5, 5}, Ui.Get(Function() Enumerable.Range(0, CInt(chart.Series.Count)).Select(Function(i) CInt(chart.Series(i).Points.Count)).ToArray()))
        Ui.Run(Sub()
                   g.Close()
                   Ui.Click(t.CMD_CON_MEN)
                   t.MENU_CLIPBOARD.PerformClick()
               End Sub)
        Assert.Equal("The Regulator Capacity Table Contents Have Been Copied To The Clipboard.", Ui.LastMessages(1))
        Dim lines = Ui.Get(Function() Clipboard.GetText()).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({"Inlet Pressure, Psi" & vbTab & "Outlet Pressure, Psi" & vbTab & "Capacity, Cfh", "60" & vbTab & "35" & vbTab & "6380"}, lines.Take(2).ToArray())
        Assert.Equal(25, lines.Length)
        Ui.Responder = Function(f, w) PrintToPdf(f, w)
        Dim text = PrintedPdf(Sub() Ui.Click(t.CMD_PRINT), "Fisher 627")
        Ui.Responder = Nothing
        Assert.StartsWith("Regulator Capacity Table", text.TrimStart())
        Assert.Matches("60\s+35\s+6380", text)
        Ui.Run(Sub() Ui.Click(t.CMD_CANCEL))
    End Sub

    ''' <summary>
    ''' Valves &amp; Fittings > Regulator Values with "627 1in 3/8 TABLE", whose record names the
    ''' capacity table f627_1in_38, in normal operation: 125 psig in, 35 psig out, 60 F, entered
    ''' atmosphere 14.73 psia. The flow is the table's, between its 100 and 150 psig rows at 35 psig
    ''' (11090 and 16270 Cfh): 13680 Cfh; at 100 psig it is the row's 11090 Cfh.
    ''' </summary>
    <Fact>
    Public Sub RegulatorValuesTakeTheFlowFromTheCapacityTableTheRecordNames()
        Dim c = Ui.Open(Of CalcRegulator)(Function(m) m.mnu_vf_reg)
        Ui.Run(Sub()
                   c.OPT_NORMAL.Checked = True
                   Ui.Pick(c.DAT_LST_ST, "627 1in 3/8 TABLE")
                   Ui.Pick(c.UNIT_LST_PUS1, "Psi") : Ui.Pick(c.UNIT_LST_PUS2, "Psi") : Ui.Pick(c.UNIT_LST_QUS, "Cfh") : Ui.Pick(c.UNIT_LST_TUS, "Fahrenheit")
                   Ui.Pick(c.UNIT_LST_ZUS, "Psi (Abs)") : c.DAT_Z.Text = "14.73"
                   c.DAT_PIN.Text = "125" : c.DAT_PSET.Text = "35" : c.DAT_POUT.Text = "35" : c.DAT_TIN.Text = "60"
                   Ui.Click(c.CALC_LBL_Q)
                   Ui.Click(c.CMD_CALC)
               End Sub)
        Assert.Equal(13680, CDbl(Ui.Get(Function() c.DAT_Q.Text)), 1)
        Assert.Equal("35", Ui.Get(Function() c.DAT_POUT.Text))
        Ui.Run(Sub()
                   c.DAT_PIN.Text = "100"
                   Ui.Click(c.CMD_CALC)
               End Sub)
        Assert.Equal(11090, CDbl(Ui.Get(Function() c.DAT_Q.Text)), 1)
        Ui.Run(Sub() c.Close())
    End Sub

    ''' <summary>
    ''' File > Preferences > Property Tables: the pipe table is copied under a new name by the
    ''' editor's Save (with its first code changed); the Pipe list offers the copy, a name typed
    ''' that has no table is refused, and the copy chosen is kept in the settings file and is what
    ''' Hoop Stress's pipe Select screen lists and hands back.
    ''' </summary>
    <Fact>
    Public Sub PropertyTablesPreferencePutsAnotherPipeTableInUse()
        Dim copy = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH) & "pipe_alt.ppf"
        Dim settings = Ui.Get(Function() FNCT_GLOBAL.INI_DIR & FNCT_MAIN.APP_INI)
        Dim before = File.ReadAllBytes(settings)
        Dim offered As String() = Nothing
        Try
            Ui.Responder = Function(f, w) Keep(f, "pipe_alt")
            Dim v = OpenTable(Function(m) m.mnu_prop_pipe)
            Ui.Run(Sub()
                       Type(v, 0, "ST_CODE", "3/4 STL S40 ALT")
                       Ui.Click(v.IMG_SAVE)
                       Ui.Click(v.CMD_CLOSE)
                   End Sub)
            Ui.Responder = Function(f, w)
                               Dim d = TryCast(f, SetProp)
                               If d Is Nothing Then Return False
                               offered = Items(d.LST_PIPE)
                               d.LST_PIPE.Text = "no_such_pipe"
                               Ui.Click(d.CMD_CLOSE)
                               Ui.Pick(d.LST_PIPE, "pipe_alt")
                               Ui.Click(d.CMD_CLOSE)
                               Return True
                           End Function
            Ui.Run(Sub() Ui.Main.mnu_pref_prop.PerformClick())
            Assert.Contains("pipe_alt", offered)
            Assert.Contains("pipe", offered)
            Assert.Contains("Selected Pipe Property Table Does Not Exist.", Ui.LastMessages(2))
            Assert.Contains("pipe_alt", File.ReadAllLines(settings))
            Dim h = Ui.Open(Of CalcHoopStress)(Function(m) m.mnu_pipe_hoop)
            Ui.Responder = Function(f, w)
                               Dim d = TryCast(f, SelectPipe)
                               If d Is Nothing Then Return False
                               d.TB.SelectedIndex = 1
                               offered = Items(d.FULL_LIST)
                               d.FULL_LIST.SelectedIndex = d.FULL_LIST.FindStringExact("3/4 STL S40 ALT")
                               Ui.Click(d.CMD_APPLY)
                               Return True
                           End Function
            Ui.Run(Sub() Ui.Click(h.CMD_SEL_PIPE))
            Assert.Contains("3/4 STL S40 ALT", offered)
            Assert.DoesNotContain("3/4 STL S40", offered)
            Assert.Equal("3/4 STL S40 ALT", Ui.Get(Function() h.DAT_LST_OD.Text))
            Ui.Run(Sub() h.Close())
        Finally
            Ui.Responder = Nothing
            File.WriteAllBytes(settings, before)
            Ui.Run(Sub()
                       FNCT_PROP.PIPE_PROP = "pipe"
                       FNCT_PROP.Read_Pipe_Prop()
                   End Sub)
            File.Delete(copy)
        End Try
    End Sub

    ''' <summary>
    ''' File > Restore Sample Calculations copies every file of the samples folder into the files
    ''' folder and says how many it copied; a sample changed in the files folder is put back.
    ''' </summary>
    <Fact>
    Public Sub RestoreSampleCalculationsCopiesTheSamplesToTheFilesFolder()
        Ui.Start()
        Dim samples = Ui.Get(Function() FNCT_GLOBAL.root_path & "samples/")
        Dim files = Ui.Get(Function() FNCT_GLOBAL.FILE_PATH)
        Dim names = Directory.GetFiles(samples).Select(Function(p) Path.GetFileName(p)).ToArray()
        File.WriteAllText(files & names(0), "changed")
        Ui.Run(Sub() Ui.Main.mnu_file_restore.PerformClick())
        Assert.Equal("Original Sample Calculation Files Restored - " & names.Length & " Files Copied.", Ui.LastMessages(1))
        For Each n In names
            Assert.Equal(File.ReadAllBytes(samples & n), File.ReadAllBytes(files & n))
        Next
    End Sub
End Class
