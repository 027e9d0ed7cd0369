''' <summary>
''' The test exe's entry point: xunit's console runner, then a short wait. The runner starts a
''' thread-pool timer as it finishes, and Mono 6.8 aborts (SIGABRT, exit 134) when that timer is
''' first made while the process is already exiting.
''' </summary>
Friend Module Program

    Function Main(ByVal args As String()) As Integer
        Dim result = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Threading.Thread.Sleep(300)
        Return result
    End Function

End Module
