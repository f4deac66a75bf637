Imports System.Reflection
Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' The test command's runner. Under Mono the program's window loop must run on the process's main
''' thread (on another thread its file requests inside the loop stall), so the main thread runs the
''' program through its own start, again whenever a test has closed the home window, while xunit
''' runs the tests on a worker thread. Prints each failure and a closing "N passed, N failed" line;
''' the exit code is the number of failures.
''' </summary>
Public Module Program
    Private passed, failed As Integer
    Private ReadOnly finished As New ManualResetEvent(False)

    Public Function Main(args As String()) As Integer
        Dim runner = AssemblyRunner.WithoutAppDomain(Assembly.GetExecutingAssembly().Location)
        runner.OnTestStarting = Sub(info) Console.WriteLine("[RUN] " & info.TestDisplayName)
        runner.OnTestPassed = Sub(info) Interlocked.Increment(passed)
        runner.OnTestFailed =
            Sub(info)
                Interlocked.Increment(failed)
                Console.WriteLine("[FAIL] " & info.TestDisplayName & vbLf & info.ExceptionMessage & vbLf & info.ExceptionStackTrace)
            End Sub
        runner.OnExecutionComplete = Sub(info) finished.Set()
        runner.Start(If(args.Length > 0, args(0), Nothing), parallel:=False)
        Do Until finished.WaitOne(0)
            BiliPlayer.My.MyApplication.Main(New String() {})
        Loop
        Console.WriteLine("Tests: " & passed & " passed, " & failed & " failed")
        Return failed
    End Function

    ''' <summary>
    ''' Closes the program's windows, the home window last, once the tests are done, so that the
    ''' program's run ends (a home window that a test has closed already is left alone).
    ''' </summary>
    Public Sub CloseWhenFinished(home As Form)
        ThreadPool.QueueUserWorkItem(
            Sub(state)
                finished.WaitOne()
                If home.IsDisposed Then Return
                home.BeginInvoke(New MethodInvoker(
                    Sub()
                        For Each window In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                            window.Close()
                        Next
                    End Sub))
            End Sub)
    End Sub
End Module
