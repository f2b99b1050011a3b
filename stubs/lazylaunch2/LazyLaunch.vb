'Stand-in for lazylaunch2.exe, the outside game launcher: appends its whole command line as one line
'to lazylaunch2.log beside it, then exits.
Module LazyLaunch
    Sub Main()
        IO.File.AppendAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lazylaunch2.log"), Environment.CommandLine & Environment.NewLine)
    End Sub
End Module
