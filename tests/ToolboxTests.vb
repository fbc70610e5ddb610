Imports Microsoft.Win32
Imports TordaLor

Public Class ToolboxTests
    Private Const Uninstall As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall"
    Private Const Wow6432Node As String = "SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall"

    ''' <summary>
    ''' Clicking Label33 opens the Sysinfo window, whose ListBox1 holds one "name: value" line per
    ''' fact.
    ''' </summary>
    <Fact>
    Public Sub SysinfoShowsThisComputer()
        UI.Run(Sub()
                   Dim main = UI.Start()
                   UI.Raise(main.Label33, "OnClick")
                   Dim facts = UI.Forms.Sysinfo.ListBox1.Items.Cast(Of String).ToArray()
                   Assert.Contains("Computer name: " & Environment.MachineName, facts)
                   Assert.Contains("Processors: " & Environment.ProcessorCount, facts)
                   Assert.Contains(".NET runtime: " & Environment.Version.ToString(), facts)
                   ' The memory line is only checked for a nonzero amount, because the exact
                   ' figure depends on the machine.
                   Assert.Contains(facts, Function(f) f.StartsWith("Total physical memory: ") AndAlso Not f.StartsWith("Total physical memory: 0 "))
               End Sub)
    End Sub

    ''' <summary>
    ''' A shell link whose LinkInfo holds the target as its local base path, on a volume labelled
    ''' "Windows", as Windows writes it.
    ''' </summary>
    Private Shared Sub Link(ByVal path As String, ByVal target As String)
        Dim info As New List(Of Byte)
        Dim basePath = Text.Encoding.Default.GetBytes(target & vbNullChar)
        Dim label = Text.Encoding.Default.GetBytes("Windows" & vbNullChar)
        ' VolumeID is a 16-byte block of four 32-bit fields followed by the label. "Windows" plus
        ' its null is 8 bytes here, so this comes to 24.
        Dim volumeId = 16 + label.Length
        ' The eleven 4-byte fields are LinkInfo's seven, then VolumeID's four. LinkInfo's are
        ' size, header size 28, flags 1 (volume and local path) and the offsets of VolumeID, local
        ' base path, network part 0 and common suffix. VolumeID's are size, drive type 3, serial 0
        ' and label offset 16. With a 10-byte base path, the path starts at 52, the suffix at 62
        ' and the total is 63.
        For Each field In {28 + volumeId + basePath.Length + 1, 28, 1, 28, 28 + volumeId, 0, 28 + volumeId + basePath.Length, volumeId, 3, 0, 16}
            info.AddRange(BitConverter.GetBytes(field))
        Next
        info.AddRange(label)
        info.AddRange(basePath)
        ' This is the empty common path suffix, the single byte the total size counts after the
        ' base path.
        info.Add(0)
        ' The header is 76 bytes. Byte 0 holds its size and byte 20 sets the HasLinkInfo flag, so
        ' LinkInfo follows at once with no item list.
        Dim header(75) As Byte
        header(0) = 76
        header(20) = 2
        ' The folder is made first, so a link inside a subfolder such as sub\old.lnk can be
        ' written.
        Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        File.WriteAllBytes(path, header.Concat(info).ToArray())
    End Sub

    <Fact>
    Public Sub ShortcutCleanerListsAndDeletesBrokenShortcuts()
        UI.Run(Sub()
                   Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                   Dim good = UI.Touch(Path.Combine(desktop, "app", "app.exe"))
                   Link(Path.Combine(desktop, "good.lnk"), good)
                   ' This links to the existing Desktop folder itself, which must not count as
                   ' broken.
                   Link(Path.Combine(desktop, "folder.lnk"), desktop)
                   Link(Path.Combine(desktop, "gone.lnk"), Path.Combine(desktop, "gone.exe"))
                   ' The link sits in a subfolder, so the scan has to look below the Desktop's top
                   ' level.
                   Link(Path.Combine(desktop, "sub", "old.lnk"), Path.Combine(desktop, "old", "old.exe"))
                   Dim main = UI.Start()
                   UI.Raise(main.Label27, "OnClick")
                   Dim window = UI.Forms.shortcleaner
                   ' Column 1 of each row holds the missing target, and only gone.exe and
                   ' old\old.exe are missing. Both sides are sorted, so scan order does not
                   ' matter.
                   Assert.Equal({Path.Combine(desktop, "old", "old.exe"), Path.Combine(desktop, "gone.exe")}.OrderBy(Function(s) s),
                                window.ListView1.Items.Cast(Of ListViewItem).Select(Function(li) li.SubItems(1).Text).OrderBy(Function(s) s))
                   ' Button1 deletes the listed links, while the working link must survive.
                   window.Button1.PerformClick()
                   Assert.Empty(window.ListView1.Items)
                   Assert.False(File.Exists(Path.Combine(desktop, "gone.lnk")))
                   Assert.True(File.Exists(Path.Combine(desktop, "good.lnk")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Writes an uninstall key; Mono's value names are case-sensitive, so they are named as the
    ''' uninstaller reads them.
    ''' </summary>
    Private Shared Sub Program(ByVal view As String, ByVal name As String, ParamArray values As Object())
        ' Values come as name/value pairs, and an odd count makes values(i + 1) go out of range.
        ' An Integer is stored as a DWORD and a String as a string.
        Using key = Registry.LocalMachine.CreateSubKey(view & "\" & name)
            For i = 0 To values.Length - 1 Step 2
                key.SetValue(CStr(values(i)), values(i + 1))
            Next
            key.Flush()
        End Using
    End Sub

    <Fact>
    Public Sub UninstallerListsBothViewsAndRunsTheUninstallCommand()
        UI.Run(Sub()
                   ' This wipes the whole Software key, with no error if it is absent, so entries
                   ' from earlier tests never show up.
                   Registry.LocalMachine.DeleteSubKeyTree("Software", False)
                   Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "programs", "my.tools")
                   Dim script = Path.Combine(folder, "uninstall.cmd")
                   ' Mono keeps its registry as folders under MONO_REGISTRY_PATH, and the script
                   ' deletes entries there directly by lowercase path.
                   Dim keys = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") & "/LocalMachine/software/"
                   Directory.CreateDirectory(folder)
                   ' The uninstaller removes the key that its argument names, as a real one does.
                   File.WriteAllText(script, "#!/bin/sh" & vbLf & "rm -rf """ & keys & "microsoft/windows/currentversion/uninstall/${1#/X}"" """ & keys & "wow6432node/microsoft/windows/currentversion/uninstall/$1""" & vbLf)
                   ' The script is made executable so that the uninstall command can run it.
                   Process.Start("chmod", "+x " & script).WaitForExit()
                   ' Alpha and Gamma go in the 64-bit view, Beta and Delta in Wow6432Node. The
                   ' script strips a leading /X from Alpha's argument to name its key, while
                   ' Beta's command quotes the script path before its argument.
                   Program(Uninstall, "{a1}", "DisplayName", "Alpha App", "UnInstallString", script & " /X{a1}", "Publisher", "Alpha Corp",
                           "EstimatedSize", 2048, "DisplayVersion", "1.2", "InstallDate", "20240131")
                   ' Gamma and Delta carry only a name and a command, so every other value is
                   ' missing.
                   Program(Uninstall, "Gamma", "DisplayName", "Gamma App", "UnInstallString", Path.Combine(folder, "gamma.cmd"))
                   Program(Wow6432Node, "Beta", "DisplayName", "Beta App",
                           "UnInstallString", """" & script & """ beta", "Publisher", "Beta Ltd", "EstimatedSize", 10, "DisplayVersion", "3.0", "InstallDate", "20231105")
                   Program(Wow6432Node, "Delta", "DisplayName", "Delta App", "UnInstallString", Path.Combine(folder, "delta.cmd"))
                   Dim main = UI.Start()
                   UI.Raise(main.Label28, "OnClick")
                   Dim list = UI.Forms.Uninstaler.ListView1
                   ' Rows are keyed by display name and hold every column's text, name first. A
                   ' duplicated name would make ToDictionary throw.
                   Dim rows = list.Items.Cast(Of ListViewItem).ToDictionary(Function(li) li.Text, Function(li) li.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                   ' The size is shown as stored with " Kb" added, and the yyyymmdd InstallDate is
                   ' turned day-first, so 20240131 becomes 31-01-2024.
                   Assert.Equal({"Alpha App", "Alpha Corp", "2048 Kb", "1.2", "31-01-2024", script & " /X{a1}"}, rows("Alpha App"))
                   Assert.Equal({"Beta App", "Beta Ltd", "10 Kb", "3.0", "05-11-2023", """" & script & """ beta"}, rows("Beta App"))
                   ' A missing version or date is not taken from the entry before.
                   Assert.Equal({"Gamma App", "", "-", "-", "-"}, rows("Gamma App").Take(5))
                   ' Take(5) leaves out the command column. A missing publisher shows empty, while
                   ' missing size, version and date show "-".
                   Assert.Equal({"Delta App", "", "-", "-", "-"}, rows("Delta App").Take(5))

                   ' Checking Alpha and pressing Button9 runs its command, which removes the {a1}
                   ' key.
                   list.Items.Cast(Of ListViewItem).First(Function(li) li.Text = "Alpha App").Checked = True
                   UI.Forms.Uninstaler.Button9.PerformClick()
                   ' Selecting Beta and using the context menu item runs Beta's command, which
                   ' removes its key in the Wow6432Node view.
                   list.Items.Cast(Of ListViewItem).First(Function(li) li.Text = "Beta App").Selected = True
                   UI.Forms.Uninstaler.UninstallToolStripMenuItem.PerformClick()
                   ' Only the two untouched entries remain listed, compared in name order.
                   Assert.Equal({"Delta App", "Gamma App"}, list.Items.Cast(Of ListViewItem).Select(Function(li) li.Text).OrderBy(Function(t) t))
               End Sub)
    End Sub

    <Fact>
    Public Sub UninstallerLeavesOutComponentsUpdatesAndDollarCommands()
        UI.Run(Sub()
                   Registry.LocalMachine.DeleteSubKeyTree("Software", False)
                   Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "programs")
                   ' Both views stand, as on 64-bit Windows.
                   Registry.LocalMachine.CreateSubKey(Wow6432Node).Flush()
                   Program(Uninstall, "Kept", "DisplayName", "Kept App", "UnInstallString", Path.Combine(folder, "kept.cmd"))
                   ' This entry is expected to be left out even though its SystemComponent value
                   ' is 0.
                   Program(Uninstall, "Component", "DisplayName", "Component", "UnInstallString", Path.Combine(folder, "comp.cmd"), "SystemComponent", 0)
                   ' This entry's display name is a Windows security update, and it is expected to
                   ' be left out.
                   Program(Uninstall, "Update", "DisplayName", "Security Update for Windows", "UnInstallString", Path.Combine(folder, "kb.cmd"))
                   ' The command path contains a dollar sign, which is expected to keep this entry
                   ' out of the list.
                   Program(Uninstall, "Dollar", "DisplayName", "Dollar App", "UnInstallString", Path.Combine(folder, "un$.cmd"))
                   Dim main = UI.Start()
                   UI.Raise(main.Label28, "OnClick")
                   ' Of the four entries, only Kept App is listed.
                   Assert.Equal({"Kept App"}, UI.Forms.Uninstaler.ListView1.Items.Cast(Of ListViewItem).Select(Function(li) li.Text))
               End Sub)
    End Sub
End Class
