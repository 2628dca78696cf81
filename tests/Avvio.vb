Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' Runs the tests in this process, started with no arguments: Form3_Load reads Command() as the
''' booklet to open, so a runner's own arguments would reach it.
''' </summary>
Module Avvio
    Function Main() As Integer
        Dim Passati As Integer, Falliti As Integer
        Dim Fine As New ManualResetEvent(False)
        ' Not disposed: its own thread may still wait on a handle that Dispose closes, and Mono then ends the run.
        Dim Esecutore = AssemblyRunner.WithoutAppDomain(GetType(Avvio).Assembly.Location)
        Esecutore.OnTestStarting = Sub(Info) Console.WriteLine("> " & Info.TestDisplayName)
        Esecutore.OnTestPassed = Sub(Info) Interlocked.Increment(Passati)
        Esecutore.OnTestFailed = Sub(Info)
                                     Interlocked.Increment(Falliti)
                                     Console.WriteLine("[FAIL] " & Info.TestDisplayName & vbLf & Info.ExceptionMessage & vbLf & Info.ExceptionStackTrace)
                                 End Sub
        Esecutore.OnExecutionComplete = Sub(Info) Fine.Set()
        Esecutore.Start()
        Fine.WaitOne()
        While Esecutore.Status <> AssemblyRunnerStatus.Idle
            Thread.Sleep(100)
        End While
        Console.WriteLine(Passati & " passed, " & Falliti & " failed")
        Return If(Falliti = 0 And Passati > 0, 0, 1)
    End Function
End Module
