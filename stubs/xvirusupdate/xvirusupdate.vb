' Stand-in for the maker's updater, which the update check starts from the program's folder.
' It only notes that it ran, in xvirusupdate.log beside itself.
Module xvirusupdate
    Sub Main()
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "xvirusupdate.log"), "xvirusupdate ran at " & Date.Now & Environment.NewLine)
        Console.WriteLine("xvirusupdate ran")
    End Sub
End Module
