Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' Runs the tests inside the program's folder, with the arguments the suite starts the program with
''' (FrmEnderecamento reads the first one): "19832306 user" runs every test but those marked with an
''' Argumento trait; "A" or "P" runs the tests marked with that argument.
''' </summary>
Module Programa
    Function Main(args() As String) As Integer
        Dim modo = If(args.Length > 0 AndAlso (args(0) = "A" OrElse args(0) = "P"), args(0), "")
        Dim fim As New ManualResetEvent(False)
        Dim falhas = 0
        Using runner = AssemblyRunner.WithoutAppDomain(GetType(Programa).Assembly.Location)
            runner.TestCaseFilter = Function(t) If(t.Traits.ContainsKey("Argumento"), t.Traits("Argumento").Contains(modo), modo = "")
            runner.OnTestFailed = Sub(i) Console.WriteLine("[FAIL] " & i.TestDisplayName & vbLf & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
            runner.OnExecutionComplete = Sub(i)
                                             falhas = i.TestsFailed
                                             Console.WriteLine((i.TotalTests - i.TestsFailed - i.TestsSkipped) & " passed, " & i.TestsFailed & " failed")
                                             fim.Set()
                                         End Sub
            runner.Start(parallel:=False)
            fim.WaitOne()
            While runner.Status <> AssemblyRunnerStatus.Idle
                Thread.Sleep(100)
            End While
        End Using
        Return If(falhas = 0, 0, 1)
    End Function
End Module
