' The test runner's entry point, as xunit.v3 generates it, but for one wait: the runner queues a
' watchdog on the thread pool as it returns, and Mono 6.8 aborts (SIGABRT) when it shuts down while
' that watchdog is starting. Letting it start first keeps the exit code the runner's own.
Module Program
    Function Main(args As String()) As Integer
        Dim code = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Threading.Thread.Sleep(500)
        Return code
    End Function
End Module
