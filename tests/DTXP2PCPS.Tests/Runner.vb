Imports Xunit.Runners

''' <summary>
''' Starts the radio stand-in, then the program the way a user does, in an application domain
''' whose entry assembly is DTXP2PCPS.exe (its title and company come from there), and runs this
''' assembly's tests on a thread of that domain beside it. The process is started with no arguments, since
''' frmMain_Load takes the first command-line argument as a COM port.
''' </summary>
Public Module Runner
    Private ReadOnly Done As New ManualResetEvent(False)
    Private Passed, Failed, Skipped As Integer

    Public Function Main() As Integer
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Directory.CreateDirectory(Path.Combine(Work, "config"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Work, "config"))
        Environment.CurrentDirectory = Work
        Dim program As AppDomain = AppDomain.CreateDomain("DTXP2PCPS", Nothing, New AppDomainSetup With {.ApplicationBase = dir})
        program.DoCallBack(AddressOf StartTests)
        program.ExecuteAssembly(Path.Combine(dir, "DTXP2PCPS.exe"))
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    Private Sub StartTests()
        StartRadio()
        Dim t As New Thread(AddressOf RunTests)
        t.Start()
    End Sub

    Private Sub RunTests()
        Using r = AssemblyRunner.WithoutAppDomain(GetType(Runner).Assembly.Location)
            r.OnTestPassed = Sub(i)
                                 Interlocked.Increment(Passed)
                                 Console.WriteLine("PASS " & i.TestDisplayName)
                             End Sub
            r.OnTestSkipped = Sub(i) Interlocked.Increment(Skipped)
            r.OnTestFailed = Sub(i)
                                 Interlocked.Increment(Failed)
                                 Console.WriteLine("FAIL " & i.TestDisplayName & ": " & i.ExceptionMessage & vbLf & i.ExceptionStackTrace)
                             End Sub
            r.OnExecutionComplete = Sub(i) Done.Set()
            ' One class at a time, in the order of their names: they share the running program.
            For Each t As Type In GetType(Runner).Assembly.GetTypes().Where(Function(x) x.GetMethods().Any(Function(m) m.IsDefined(GetType(FactAttribute), False))).OrderBy(Function(x) x.Name, StringComparer.Ordinal)
                Done.Reset()
                r.Start(typeName:=t.FullName, parallel:=False)
                Done.WaitOne()
                While r.Status <> AssemblyRunnerStatus.Idle
                    Thread.Sleep(100)
                End While
            Next
        End Using
        StopRadio()
        Console.WriteLine("Total: " & (Passed + Failed + Skipped) & ", Errors: 0, Failed: " & Failed & ", Skipped: " & Skipped)
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        Console.Out.Flush()
        Environment.Exit(If(Failed = 0 AndAlso Passed > 0, 0, 1))
    End Sub
End Module
