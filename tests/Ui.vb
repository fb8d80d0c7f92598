Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program once, on its own UI thread, through its own entry point (the application
''' framework with the LantaNia default instance as main window), and answers the modal boxes it
''' shows the way a user would, keeping their text in Messages.
''' </summary>
Friend Module Ui
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>How many of Messages the start itself showed.</summary>
    Public StartMessages As Integer
    ''' <summary>Called on the UI thread for each modal window; returns True when it handled it.</summary>
    Public Responder As Func(Of Form, String, Boolean)
    Private UiThread As Thread
    Private ReadOnly Answered As New HashSet(Of Form)
    ''' <summary>The ini folder and its files as the start left them (windows save their entries there on closing).</summary>
    Private IniFolder As String, IniFiles As Dictionary(Of String, Byte())

    Public ReadOnly Property Main As Global.LantaNia.LantaNia
        Get
            Return Application.OpenForms.OfType(Of Global.LantaNia.LantaNia)().FirstOrDefault()
        End Get
    End Property

    Public Sub Start()
        If UiThread IsNot Nothing Then Return
        UiThread = New Thread(Sub() GetType(Global.LantaNia.LantaNia).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Dim watcher As New Thread(AddressOf Watch) With {.IsBackground = True}
        watcher.Start()
        Dim limit = DateTime.Now.AddSeconds(60)
        While (Main Is Nothing OrElse Global.LantaNia.FNCT_GLOBAL.CODE_CK = 0) AndAlso DateTime.Now < limit ' CODE_CK is Start_Up's last step
            Thread.Sleep(100)
        End While
        If Main Is Nothing Then Throw New TimeoutException("the main window did not come up")
        Thread.Sleep(500)
        StartMessages = Messages.Count
        IniFolder = Global.LantaNia.FNCT_GLOBAL.INI_PATH
        IniFiles = IO.Directory.GetFiles(IniFolder).ToDictionary(Function(f) f, Function(f) IO.File.ReadAllBytes(f))
    End Sub

    ''' <summary>Runs an action on the UI thread and waits for it.</summary>
    Public Sub Run(action As Action)
        Start()
        Main.Invoke(action)
    End Sub

    Public Function [Get](Of T)(fn As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = fn())
        Return result
    End Function

    ''' <summary>Clicks a menu item and returns the calculation window it opened.</summary>
    Public Function Open(Of T As Form)(item As Func(Of Global.LantaNia.LantaNia, ToolStripItem)) As T
        Return [Get](Function()
                         item(Main).PerformClick()
                         Return Main.MdiChildren.OfType(Of T)().Last()
                     End Function)
    End Function

    ''' <summary>Clicks a control the way a user does (labels and pictures have no PerformClick).</summary>
    Public Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Chooses a list entry by its text, as a user picks it.</summary>
    Public Sub Pick(list As ComboBox, entry As String)
        list.SelectedIndex = list.Items.Cast(Of Object)().ToList().FindIndex(Function(i) list.GetItemText(i) = entry)
    End Sub

    Public Function Text(form As Form) As String
        Dim f = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If f IsNot Nothing Then Return CStr(f.GetValue(form))
        Return form.Text
    End Function

    Private Sub Watch()
        Do
            Thread.Sleep(100)
            Try
                ' A default-instance dialog (SetBaseCond) is hidden, not disposed, and shown again later.
                SyncLock Answered
                    Answered.RemoveWhere(Function(a) Not a.Visible)
                    For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                        If f.Modal AndAlso f.Visible AndAlso f.IsHandleCreated AndAlso Not Answered.Contains(f) Then
                            Answered.Add(f)
                            AddHandler f.VisibleChanged, AddressOf Forget
                            f.BeginInvoke(New Action(Sub() Answer(f)))
                        End If
                    Next
                End SyncLock
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' True while the dialog's own Load is running: a Load that pumps messages (DoEvents) must not have
    ''' its dialog answered before a user could see it filled.
    ''' </summary>
    Private Function Loading(f As Form) As Boolean
        Return New StackTrace().GetFrames().Any(Function(s) s.GetMethod() IsNot Nothing AndAlso s.GetMethod().DeclaringType Is f.GetType() AndAlso s.GetMethod().Name.EndsWith("_Load"))
    End Function

    ''' <summary>Forgets a dialog once it is hidden, so it is answered again even when shown again at once.</summary>
    Private Sub Forget(sender As Object, e As EventArgs)
        Dim f = DirectCast(sender, Form)
        If f.Visible Then Return
        RemoveHandler f.VisibleChanged, AddressOf Forget
        SyncLock Answered
            Answered.Remove(f)
        End SyncLock
    End Sub

    Private Sub Answer(f As Form)
        If Loading(f) Then ' answered again on the watcher's next look, once Load is done
            SyncLock Answered
                Answered.Remove(f)
            End SyncLock
            Return
        End If
        Dim words = Text(f)
        SyncLock Messages
            Messages.Add(words)
        End SyncLock
        If Responder IsNot Nothing AndAlso Responder(f, words) Then Return
        Dim buttons = f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
        If buttons IsNot Nothing Then
            DirectCast(buttons.GetValue(f), Button())(0).PerformClick()
        ElseIf f.AcceptButton IsNot Nothing Then
            f.AcceptButton.PerformClick()
        Else
            f.Close()
        End If
    End Sub

    ''' <summary>Puts the ini folder back as the start left it.</summary>
    Public Sub RestoreIni()
        For Each f In IO.Directory.GetFiles(IniFolder).Where(Function(n) Not IniFiles.ContainsKey(n))
            IO.File.Delete(f)
        Next
        For Each kept In IniFiles
            If Not IO.File.Exists(kept.Key) OrElse Not IO.File.ReadAllBytes(kept.Key).SequenceEqual(kept.Value) Then IO.File.WriteAllBytes(kept.Key, kept.Value)
        Next
    End Sub

    Public Function LastMessages(count As Integer) As String
        SyncLock Messages
            Return String.Join(" | ", Messages.Skip(Math.Max(0, Messages.Count - count)))
        End SyncLock
    End Function

    ''' <summary>
    ''' Answers a file dialog (Mono draws its own Open/Save form) as a user does: types the full path
    ''' in the file name box and presses Open or Save. Returns False for any other window.
    ''' </summary>
    Public Function ChooseFile(f As Form, path As String) As Boolean
        If f.GetType().DeclaringType IsNot GetType(CommonDialog) Then Return False
        Dim boxes As New List(Of ComboBox)
        Dim walk As Action(Of Control) = Nothing
        walk = Sub(c)
                   For Each k As Control In c.Controls
                       If k.GetType() Is GetType(ComboBox) Then boxes.Add(DirectCast(k, ComboBox))
                       walk(k)
                   Next
               End Sub
        walk(f)
        Dim name = boxes.FirstOrDefault(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown)
        If name Is Nothing OrElse f.AcceptButton Is Nothing Then Return False
        name.Text = path
        f.AcceptButton.PerformClick()
        Return True
    End Function
    ''' <summary>
    ''' Presses a window's Open button and chooses path; a file dialog asked again after a refused file is
    ''' cancelled. Returns the messages shown meanwhile.
    ''' </summary>
    Public Function OpenFile(open As Control, path As String) As String
        Dim count = Messages.Count, chosen = 0
        Responder = Function(d, words)
                        chosen += 1
                        If chosen = 1 Then Return ChooseFile(d, path)
                        If d.GetType().DeclaringType IsNot GetType(CommonDialog) Then Return False
                        d.Close()
                        Return True
                    End Function
        Run(Sub() Click(open))
        Responder = Nothing
        Return String.Join(" | ", Messages.Skip(count))
    End Function
    ''' <summary>
    ''' Saves f under FILE_PATH and name, makes change, repaints f and presses Close; returns the last
    ''' message shown, after deleting the saved files.
    ''' </summary>
    Public Function CloseAfterSaveAndRepaint(f As Form, save As Control, close As Control, name As String, change As Action) As String
        Dim path = FNCT_GLOBAL.FILE_PATH & name
        Responder = Function(d, words) ChooseFile(d, path)
        Run(Sub() Click(save))
        Responder = Nothing
        Run(Sub()
                change()
                f.Refresh()
                Click(close)
            End Sub)
        Dim last = LastMessages(1)
        For Each saved In IO.Directory.GetFiles(FNCT_GLOBAL.FILE_PATH, name & "*")
            IO.File.Delete(saved)
        Next
        Return last
    End Function
    ''' <summary>
    ''' Saves f as name in a folder that does not exist, makes change and presses Close (its save
    ''' question answered Yes); returns the messages shown, then whether f is still open under its title.
    ''' </summary>
    Public Function SaveAndCloseUnwritable(f As Form, save As Control, close As Control, name As String, change As Action) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "missing-" & Guid.NewGuid().ToString("N"), name)
        Dim title = [Get](Function() f.Text), count = Messages.Count
        Responder = Function(d, words) ChooseFile(d, path)
        Run(Sub() Click(save))
        Responder = Nothing
        Run(Sub()
                change()
                Click(close)
            End Sub)
        Return String.Join(" | ", Messages.Skip(count)).Replace(path, name) & " | open: " & [Get](Function() Not f.IsDisposed AndAlso f.Text = title)
    End Function
End Module

''' <summary>
''' The test classes' base: after each test the calculation windows it left open are closed, as a
''' user closes them, and the entries they saved are put back, so each test starts on an empty desktop
''' with the shipped entries whatever order the tests run in. The demonstration notice stays.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        If Ui.Main Is Nothing Then Return
        Ui.Run(Sub()
                   For Each f In Ui.Main.MdiChildren.Where(Function(c) TypeOf c IsNot Global.LantaNia.ShowDemoWords)
                       f.Close()
                   Next
               End Sub)
        Ui.RestoreIni()
        ' The closed windows' fonts and forms are finalized here, while the UI thread waits: Mono's finalizer
        ' thread frees their libgdiplus and fontconfig memory, and doing so while the UI thread draws has
        ' corrupted the native heap in long runs.
        Ui.Run(Sub()
                   GC.Collect()
                   GC.WaitForPendingFinalizers()
               End Sub)
    End Sub
End Class
