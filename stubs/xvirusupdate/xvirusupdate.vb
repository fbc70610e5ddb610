' Stand-in for the maker's updater, which the update check starts from the program's folder.
' It only notes that it ran, in xvirusupdate.log beside itself.
Module xvirusupdate
    Sub Main()
        ' The program starts it by a path with a backslash, which Mono's MONO_IOMAP resolves.
        Dim exe As String = Path.GetFullPath(Environment.GetCommandLineArgs()(0).Replace("\"c, "/"c))
        File.AppendAllText(Path.Combine(Path.GetDirectoryName(exe), "xvirusupdate.log"), "xvirusupdate ran at " & Date.Now & Environment.NewLine)
        Console.WriteLine("xvirusupdate ran")
    End Sub
End Module
