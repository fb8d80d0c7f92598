Imports System.Reflection
Imports System.Threading
Imports Xunit.Runners

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs this assembly's tests in-process and ends with "N passed, N failed". The program reads its own
''' command line (Start_Up's Command()), so this exe is started with the launcher's demonstration
''' arguments: mono LantaNia.Tests.exe /NO_LIC DEMONSTRATION. TEST_FILTER, when set, keeps the tests
''' whose name contains it. Each result line gives the test's time; a test that hangs is reported and
''' ends the run, so the totals are still printed.
''' </summary>
Public Module Program
    Private ReadOnly Done As New ManualResetEvent(False)
    Private Passed, Failed As Integer
    ''' <summary>The test running now and when it started; a test still running after ten minutes ends the run.</summary>
    Private Running As String, Since As DateTime

    Public Function Main(args As String()) As Integer
        Dim filter = Environment.GetEnvironmentVariable("TEST_FILTER")
        Using runner = AssemblyRunner.WithoutAppDomain(Assembly.GetExecutingAssembly().Location)
            If Not String.IsNullOrEmpty(filter) Then runner.TestCaseFilter = Function(tc) tc.DisplayName.Contains(filter)
            runner.OnTestStarting = Sub(i)
                                                  Since = DateTime.Now
                                                  Running = i.TestDisplayName
                                              End Sub
            runner.OnTestPassed = Sub(i)
                                                Passed += 1
                                                Console.WriteLine("PASS " & i.TestDisplayName & " (" & i.ExecutionTime.ToString("0.0") & " s)")
                                            End Sub
            runner.OnTestFailed = Sub(i)
                                                Failed += 1
                                                Console.WriteLine("FAIL " & i.TestDisplayName & " (" & i.ExecutionTime.ToString("0.0") & " s): " & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
                                            End Sub
            Dim watchdog As New Thread(Sub()
                                           Do
                                               Thread.Sleep(5000)
                                               If Running IsNot Nothing AndAlso DateTime.Now - Since > TimeSpan.FromMinutes(10) Then
                                                   Console.WriteLine("FAIL " & Running & ": still running after ten minutes; last messages: " & Ui.LastMessages(5))
                                                   Console.WriteLine(Passed & " passed, " & (Failed + 1) & " failed")
                                                   Console.Out.Flush()
                                                   Environment.Exit(1)
                                               End If
                                           Loop
                                       End Sub) With {.IsBackground = True}
            watchdog.Start()
            runner.OnExecutionComplete = Sub(i) Done.Set()
            runner.Start(parallel:=False)
            Done.WaitOne()
            While runner.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(50)
            End While
        End Using
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        Console.Out.Flush()
        ExitNow(If(Failed = 0 AndAlso Passed > 0, 0, 1))
        Return 0
    End Function

    ''' <summary>
    ''' Ends the process at once, once the totals are out: Mono's own shutdown finalizes the program's
    ''' windows and fonts on the finalizer thread while the UI thread still runs, and has aborted there.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libc", EntryPoint:="_exit")>
    Private Sub ExitNow(status As Integer)
    End Sub
End Module
