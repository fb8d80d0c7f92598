Imports System.Reflection
Imports System.Threading
Imports Xunit.Runners

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs this assembly's tests in-process and ends with "N passed, N failed". The program reads its own
''' command line (Start_Up's Command()), so this exe is started with the launcher's demonstration
''' arguments: mono LantaNia.Tests.exe /NO_LIC DEMONSTRATION. TEST_FILTER, when set, keeps the tests
''' whose name contains it.
''' </summary>
Public Module Program
    Private ReadOnly Done As New ManualResetEvent(False)
    Private Passed, Failed As Integer

    Public Function Main(args As String()) As Integer
        Dim filter = Environment.GetEnvironmentVariable("TEST_FILTER")
        Using runner = AssemblyRunner.WithoutAppDomain(Assembly.GetExecutingAssembly().Location)
            If Not String.IsNullOrEmpty(filter) Then runner.TestCaseFilter = Function(tc) tc.DisplayName.Contains(filter)
            runner.OnTestPassed = Sub(i)
                                                Passed += 1
                                                Console.WriteLine("PASS " & i.TestDisplayName)
                                            End Sub
            runner.OnTestFailed = Sub(i)
                                                Failed += 1
                                                Console.WriteLine("FAIL " & i.TestDisplayName & ": " & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
                                            End Sub
            runner.OnExecutionComplete = Sub(i) Done.Set()
            runner.Start(parallel:=False)
            Done.WaitOne()
            While runner.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(50)
            End While
        End Using
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        Console.Out.Flush()
        Environment.Exit(If(Failed = 0 AndAlso Passed > 0, 0, 1))
        Return 0
    End Function
End Module
