' Stand-in for the Windows programs tzutil.exe and msiexec.exe (not to be had off Windows).
' It changes nothing: it records the arguments of each call, one line a call, in <its name>.log beside it.
Module Program
    Sub Main(args As String())
        Dim exe As String = Reflection.Assembly.GetEntryAssembly().Location
        IO.File.AppendAllText(IO.Path.ChangeExtension(exe, ".log"), String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
