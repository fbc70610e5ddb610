Imports Microsoft.Win32
Imports TordaLor

Public Class ScanTests
    ''' <summary>
    ''' Per-user folders; the constructor deletes the test-created subfolders inside them before
    ''' each test.
    ''' </summary>
    Private ReadOnly local As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
    Private ReadOnly roaming As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this wipe runs before every test and no file
    ''' or sound key from one scan leaks into the next.
    ''' </summary>
    Public Sub New()
        For Each folder In {Path.Combine(local, "Google"), Path.Combine(local, "Microsoft"), Path.Combine(roaming, "Microsoft"), Path.Combine(local, "Mozilla")}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
        ' Passing False means a missing AppEvents key is not an error.
        Registry.CurrentUser.DeleteSubKeyTree("AppEvents", False)
    End Sub

    Private Function Scan(ByVal main As Main) As Main
        ' Button4 starts the scan; the helper then waits for Label4 to leave Scanning... so that
        ' all results are in place before the asserts.
        main.Button4.PerformClick()
        Assert.True(UI.WaitFor(Function() main.Label4.Text <> "Scanning..."))
        Return main
    End Function

    Private Function ScanWithFiles() As Main
        ' Files of 5 and 3 bytes give distinct sizes that add up to 8 in the scan details.
        UI.Touch(Path.Combine(local, "Google", "Chrome", "User Data", "Default", "Cache", "data_1"), 5)
        UI.Touch(Path.Combine(local, "Microsoft", "Windows", "History", "index.dat"), 3)
        ' The cookies folder exists but is empty. Without it the scan stops before history, as the
        ' last test shows.
        Directory.CreateDirectory(Path.Combine(roaming, "Microsoft", "Windows", "Cookies"))
        Dim wav = UI.Touch(Path.Combine(local, "ding.wav"))
        Using apps = Registry.CurrentUser.CreateSubKey("AppEvents\Schemes\Apps\.Default")
            ' One .Current entry points to a missing file and the other to a file that exists, so
            ' only the first becomes a registry problem.
            apps.CreateSubKey("SystemAsterisk\.Current").SetValue("", Path.Combine(local, "missing.wav"))
            apps.CreateSubKey("SystemHand\.Current").SetValue("", wav)
        End Using
        ' Among the browsers only chrome is turned on, so Chrome's cache is scanned and the
        ' Firefox folder is not.
        Return UI.Start(Sub() UI.Settings.chrome = True)
    End Function

    <Fact>
    Public Sub ScanListsPrivacyFilesAndMissingSoundFiles()
        UI.Run(Sub()
                   Dim main = ScanWithFiles()
                   main.Button4.PerformClick()
                   ' While the scan runs, the Scan tab shows the scanner.
                   UI.Raise(main.Label9, "OnClick")
                   UI.Raise(main.Label12, "OnClick")
                   Assert.Equal(0, main.Controls.GetChildIndex(main.scannertab))
                   Assert.True(UI.WaitFor(Function() main.Label4.Text <> "Scanning..."))

                   Dim items = main.lvprivacyitems.Items.Cast(Of ListViewItem).ToArray()
                   ' Backslashes become slashes before GetFileName so the name splits out on any
                   ' platform. The order is Chrome first, then history.
                   Assert.Equal({"data_1", "index.dat"}, items.Select(Function(li) Path.GetFileName(li.Text.Replace("\", "/"))))
                   Assert.Equal({"5", "3"}, items.Select(Function(li) li.SubItems(1).Text))
                   Assert.All(items, Sub(li) Assert.True(li.Checked))
                   Assert.Equal("2 privacy items found", main.Label4.Text)
                   Assert.Equal("1 registry problems", main.Label6.Text)
                   Dim problem = UI.Forms.regcleaner.List.Items.Cast(Of ListViewItem).Single()
                   ' The row holds the missing path, the section Sound Events and the code 16,
                   ' just as ParseSoundKeys adds them.
                   Assert.Equal({Path.Combine(local, "missing.wav"), "Sound Events", "16"}, problem.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                   ' lasts no longer holds never, so the scan recorded its time.
                   Assert.NotEqual("never", UI.Settings.lasts)
               End Sub)
    End Sub

    <Fact>
    Public Sub CleanDeletesTheCheckedItemsOnly()
        UI.Run(Sub()
                   Dim main = Scan(ScanWithFiles())
                   Dim history = main.lvprivacyitems.Items(1)
                   ' Unchecking history keeps it out of Button6's clean. Afterwards the list holds
                   ' only the item that was not cleaned, and the count label follows.
                   history.Checked = False
                   main.Button6.PerformClick()
                   Assert.False(File.Exists(Path.Combine(local, "Google", "Chrome", "User Data", "Default", "Cache", "data_1")))
                   Assert.True(File.Exists(Path.Combine(local, "Microsoft", "Windows", "History", "index.dat")))
                   Assert.Equal({history}, main.lvprivacyitems.Items.Cast(Of ListViewItem))
                   Assert.Equal("1 privacy items found", main.Label4.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ScanDetailsAndRegistryWindowShowTheLastScan()
        UI.Run(Sub()
                   Dim main = Scan(ScanWithFiles())
                   UI.Raise(main.Label5, "OnClick")
                   Assert.True(UI.Forms.Scandetails.Visible)
                   Assert.Equal("Last scan: " & UI.Settings.lasts, UI.Forms.Scandetails.Label1.Text)
                   Assert.Equal("Privacy items: 2", UI.Forms.Scandetails.Label2.Text)
                   ' 5 + 3 = 8, the sum of the size column as Scandetails adds it up.
                   Assert.Equal("Total size: 8 bytes", UI.Forms.Scandetails.Label3.Text)
                   Assert.Equal("Registry problems: 1", UI.Forms.Scandetails.Label4.Text)
                   UI.Raise(main.Label6, "OnClick")
                   Assert.True(UI.Forms.regcleaner.Visible)
                   Assert.Equal(1, UI.Forms.regcleaner.List.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub AMissingChosenFolderEndsTheScanWithWhatItFound()
        UI.Run(Sub()
                   UI.Touch(Path.Combine(local, "Google", "Chrome", "User Data", "Default", "Cache", "data_1"))
                   UI.Touch(Path.Combine(local, "Microsoft", "Windows", "History", "index.dat"))
                   ' The cookies folder is missing, so the history after it is never reached.
                   Dim main = Scan(UI.Start(Sub() UI.Settings.chrome = True))
                   Assert.Equal("1 privacy items found", main.Label4.Text)
                   UI.Raise(main.Label12, "OnClick")
                   Assert.Equal(0, main.Controls.GetChildIndex(main.scantab))
               End Sub)
    End Sub
End Class
