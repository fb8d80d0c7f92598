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
    Private Shared ReadOnly Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>Clicks a table's menu item and returns the editor it opened.</summary>
    Private Shared Function OpenTable(item As Func(Of Global.LantaNia.LantaNia, ToolStripItem)) As ViewProp
        Ui.Start()
        Ui.Main.BeginInvoke(New Action(Sub() item(Ui.Main).PerformClick()))
        For k = 1 To 100
            Threading.Thread.Sleep(100)
            Dim v = Ui.Get(Function() Application.OpenForms.OfType(Of ViewProp)().FirstOrDefault(Function(x) x.Visible))
            If v IsNot Nothing Then Return v
        Next
        Throw New TimeoutException("the property table editor did not open")
    End Function

    ''' <summary>Keeps the editor open; answers a file dialog with the given name, as typed and accepted.</summary>
    Private Shared Function Keep(f As Form, fileName As String) As Boolean
        If TypeOf f Is ViewProp Then Return True
        Dim owner = TryCast(f.GetType().GetField("owner", Flags)?.GetValue(f), FileDialog)
        If owner Is Nothing OrElse fileName Is Nothing Then Return False
        DirectCast(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(owner), ComboBox).Text = fileName
        f.AcceptButton.PerformClick()
        Return True
    End Function

    ''' <summary>Clicks a cell, types into the editor it shows and presses Enter.</summary>
    Private Shared Sub Type(v As ViewProp, row As Integer, column As String, text As String)
        Dim c = v.GRD_PROP.Rows(row).Cells(column)
        v.GRD_PROP.CurrentCell = c
        GetType(DataGridView).GetMethod("OnCellClick", Flags).Invoke(v.GRD_PROP, New Object() {New DataGridViewCellEventArgs(c.ColumnIndex, row)})
        Dim box As Control = If(v.DAT_PROP.Visible, CType(v.DAT_PROP, Control), v.LST_PROP)
        box.Text = text
        GetType(Control).GetMethod("OnKeyPress", Flags).Invoke(box, New Object() {New KeyPressEventArgs(ChrW(13))})
    End Sub

    Private Shared Function Codes(v As ViewProp) As String()
        Return Ui.Get(Function() v.GRD_PROP.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("ST_CODE").Value)).ToArray())
    End Function

    ''' <summary>
    ''' Utilities > Edit Property Table > Pipe shows the shipped table; a record added at the end
    ''' (a copy of the last) gets a new code and a 2.5 in OD, whose ID the editor works out as
    ''' 2.5 - 2 x wall. Save over the table and its records reach Pipe > Hoop Stress's pipe list.
    ''' </summary>
    <Fact>
    Public Sub PipeRecordAddedAndSavedReachesHoopStress()
        Dim table = Ui.Get(Function() FNCT_GLOBAL.PROP_PATH & FNCT_PROP.PIPE_PROP & ".ppf")
        Dim shipped = File.ReadAllBytes(table)
        Try
            Ui.Responder = Function(f, w) Keep(f, table)
            Dim v = OpenTable(Function(m) m.mnu_prop_pipe)
            Dim rows = Codes(v)
            Assert.Equal("3/4 STL S40", rows(0))
            Assert.Equal(Ui.Get(Function() FNCT_PROP.PID_CNT), rows.Length)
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
            Assert.Contains("2-1/2 TEST PIPE", Ui.Get(Function() h.DAT_LST_OD.Items.Cast(Of Object)().Select(Function(i) h.DAT_LST_OD.GetItemText(i)).ToArray()))
            Ui.Run(Sub() h.Close())
        Finally
            Ui.Responder = Nothing
            File.WriteAllBytes(table, shipped)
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
            Assert.Contains("2 TEST ELL", Ui.Get(Function() c.LST_FITST.Items.Cast(Of Object)().Select(Function(i) c.LST_FITST.GetItemText(i)).ToArray()))
            Ui.Run(Sub() c.Close())
        Finally
            Ui.Responder = Nothing
            Ui.Run(Sub()
                       FNCT_PROP.FITTING_PROP = "fitting"
                       FNCT_PROP.Read_Fitting_Prop()
                   End Sub)
            File.Delete(copy)
        End Try
    End Sub
End Class
