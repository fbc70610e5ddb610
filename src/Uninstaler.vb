' Lists installed programs from the machine's Uninstall registry keys in a ListView and runs their
' uninstall commands. On load, and after each refresh or uninstall, the ListView and ImageList are
' cleared and ListPrograms and then ListWow6432Programs refill them. Each scan reads one Uninstall
' key's subkeys into shared fields and adds a row whose image key is the display name. The sixth
' column of each row holds the raw uninstall command. Button9 (checked items) and the context menu
' (selected item) split that command with CommandParts and run it, after trying to create a system
' restore point. Dragging FormMenu moves the window.
Imports Microsoft.Win32
Imports System.IO

Public Class Uninstaler

    ''' <summary>
    ''' The key currently open during a scan. Both scans reuse it, closing the previous key before
    ''' opening the next.
    ''' </summary>
    Dim RegKey As RegistryKey
    ''' <summary>
    ''' Native icon handle from ExtractIcon. It is destroyed right after its bitmap is added to the
    ''' ImageList.
    ''' </summary>
    Dim IconHandle As IntPtr
    ''' <summary>
    ''' Per-entry values are written into these fields by whichever scan is running, so they hold
    ''' the last entry read until the next one overwrites them.
    ''' </summary>
    Dim DisplayName As String
    Dim UninstallPath As String
    Dim Publisher As String
    Dim IconLocation As String
    Dim InstallDir As String
    Dim DisplayIcon As String
    Dim SystemComponent As String
    ''' <summary>
    ''' Read under HKEY_LOCAL_MACHINE by ListPrograms.
    ''' </summary>
    Dim RegPath As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall"
    ''' <summary>
    ''' Names the Wow6432Node branch explicitly, so ListWow6432Programs reads this list separately
    ''' from RegPath.
    ''' </summary>
    Dim Wow6432RegPath As String = "SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall"
    Dim ListVItem As ListViewItem
    ''' <summary>
    ''' An uninstall command's program and arguments: the program is a quoted path, or a path up to
    ''' its extension, or else the whole command.
    ''' </summary>
    Dim CommandParts As New Regex("^(?:""(?<file>[^""]*)""|(?<file>[^""]+?\.\w{3})(?=\s|$)|(?<file>.*))\s*(?<args>.*)$")
    ''' <summary>
    ''' The UninstallString exactly as stored. It goes in the row's last column and is what the
    ''' uninstall handlers run. UninstallPath, by contrast, may be cut down to a file for icons and
    ''' the publisher.
    ''' </summary>
    Dim UninstallCommand As String
    ''' <summary>
    ''' Text after the first dot of the uninstall path. Its first character decides which icon
    ''' branch a scan takes.
    ''' </summary>
    Dim AfterFirstDot As String

    ''' <summary>
    ''' True between MouseDown and MouseUp on FormMenu. The two integers hold the cursor's offset
    ''' from the form's top-left corner.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub FormMenu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FormMenu.MouseDown
        drag = True
        ' Keeping the grab offset lets MouseMove place the form so the cursor stays at the same
        ' spot on FormMenu instead of jumping to the corner.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub FormMenu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FormMenu.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub
    Private Sub FormMenu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FormMenu.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' The 64-bit list is loaded first, so its rows come before the Wow6432Node rows.
    ''' </summary>
    Private Sub Uninstaler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListPrograms()
        ListWow6432Programs()
    End Sub
    ''' <summary>
    ''' Uninstalls every checked row in turn. The restore point attempt runs once, before any
    ''' uninstaller, and any failure in it, including a missing WMI class, is swallowed so the
    ''' uninstalls still run.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If ListView1.CheckedItems.Count > 0 Then
            Try
                Dim obj = GetObject("winmgmts:\\.\root\default:Systemrestore")
                If Not obj Is Nothing Then
                    If obj.CreateRestorePoint("telvevik uninstaller point", 1, 100) = 0 Then
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Each uninstaller is waited for before the next starts, so only one runs at a time.
            For Each lvi As ListViewItem In ListView1.CheckedItems
                Dim uninstallProcess As New System.Diagnostics.Process
                Dim uninstallInfo As New ProcessStartInfo
                Dim command = CommandParts.Match(lvi.SubItems(5).Text)
                uninstallInfo.FileName = command.Groups("file").Value
                uninstallInfo.Arguments = command.Groups("args").Value
                uninstallProcess.StartInfo = uninstallInfo
                uninstallProcess.Start()
                uninstallProcess.WaitForExit()
            Next
            ' Both lists are cleared before rescanning. Otherwise the rows and the keyed images
            ' would be added a second time.
            ListView1.Items.Clear()
            ImageList1.Images.Clear()
            ListPrograms()
            ListWow6432Programs()
        End If
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Context-menu version of Button9 for the first selected row only, with the same restore point
    ''' attempt, command split, wait and reload.
    ''' </summary>
    Private Sub UninstallToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UninstallToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then
            Try
                Dim obj = GetObject("winmgmts:\\.\root\default:Systemrestore")
                If Not obj Is Nothing Then
                    If obj.CreateRestorePoint("telvevik uninstall", 1, 100) = 0 Then
                    End If
                End If
            Catch ex As Exception
            End Try
            Dim uninstallProcess As New System.Diagnostics.Process
            Dim uninstallInfo As New ProcessStartInfo
            Dim command = CommandParts.Match(ListView1.SelectedItems(0).SubItems(5).Text)
            uninstallInfo.FileName = command.Groups("file").Value
            uninstallInfo.Arguments = command.Groups("args").Value
            uninstallProcess.StartInfo = uninstallInfo
            uninstallProcess.Start()
            uninstallProcess.WaitForExit()
            ListView1.Items.Clear()
            ImageList1.Images.Clear()
            ListPrograms()
            ListWow6432Programs()
        End If
    End Sub
    ''' <summary>
    ''' A full reload. Clearing both collections keeps rows and images from doubling up.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ListView1.Items.Clear()
        ImageList1.Images.Clear()
        ListPrograms()
        ListWow6432Programs()
    End Sub
    Private Sub SearchOnlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchOnlineToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then
            ' The first column's text is escaped and appended to the query.
            Process.Start("https://www.google.pt/search?q=" & Uri.EscapeDataString(ListView1.SelectedItems(0).SubItems(0).Text))
        End If
    End Sub
    ''' <summary>
    ''' Fills ListView1 and ImageList1 from RegPath. Each subkey becomes one row unless it is an
    ''' update or service pack, lacks a name or uninstall command, has a SystemComponent value, or
    ''' its uninstall path contains "$".
    ''' </summary>
    Private Sub ListPrograms()
        ' Any failing statement is skipped and the next one runs. A missing file, a bad icon index
        ' or an absent value therefore loses only that step, not the whole scan.
        On Error Resume Next
        ListVItem = New ListViewItem
        RegKey = Registry.LocalMachine.OpenSubKey(RegPath, False)
        For Each sk As String In RegKey.GetSubKeyNames
            ' Closes the list's key on the first pass and the previous entry's key after it. A
            ' key that fails to open leaves no name, so the previous entry is not listed again.
            RegKey.Close()
            DisplayName = String.Empty
            RegKey = Registry.LocalMachine.OpenSubKey(RegPath & "\" & sk, False)
            DisplayName = RegKey.GetValue("DisplayName", String.Empty).ToString
            UninstallPath = RegKey.GetValue("UnInstallString", String.Empty).ToString
            ' Kept before UninstallPath is trimmed below, so the row stores the full command with
            ' its arguments.
            UninstallCommand = UninstallPath
            SystemComponent = RegKey.GetValue("SystemComponent", String.Empty).ToString
            If UninstallPath.Length > 0 Then
                ' Commands containing "{" keep the raw string as UninstallPath. Their icon comes
                ' from DisplayIcon, or from a guessed InstallLocation plus DisplayName plus
                ' ".exe".
                If Not UninstallPath.Contains("{") Then
                    If UninstallPath.StartsWith("Run") Then
                        ' Drops everything before the first quote. If there is no quote, Remove
                        ' gets a count of -1 and throws, and the path is left as read.
                        UninstallPath = UninstallPath.Remove(0, UninstallPath.IndexOf(""""))
                    End If
                    AfterFirstDot = UninstallPath.Remove(0, UninstallPath.IndexOf(".") + 1)
                    If UninstallPath.Contains("Microsoft.NET") Or Char.IsDigit(CChar(AfterFirstDot.Substring(0, 1))) Then
                        DisplayIcon = RegKey.GetValue("DisplayIcon", String.Empty).ToString
                        If DisplayIcon.Length > 0 Then
                            If File.Exists(DisplayIcon) Then
                                ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(DisplayIcon))
                            End If
                        Else
                            ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(UninstallPath))
                        End If
                    Else
                        ' Reduces the command to its program file. That file is used both for the
                        ' icon and, below, for the publisher fallback.
                        UninstallPath = CommandParts.Match(UninstallPath).Groups("file").Value
                        If File.Exists(UninstallPath) Then
                            ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(UninstallPath))
                        End If
                    End If
                Else
                    InstallDir = RegKey.GetValue("InstallLocation", String.Empty).ToString
                    ' Joined with no separator, so the guess only forms a real path when
                    ' InstallLocation ends in a backslash. For example, "C:\Tools\" and "My App"
                    ' give "C:\Tools\My App.exe", and then "C:\Tools\MyApp.exe" is tried.
                    Dim GetProg As String = InstallDir & DisplayName & ".exe"
                    DisplayIcon = RegKey.GetValue("DisplayIcon", String.Empty).ToString
                    If DisplayIcon.Length > 0 Then
                        If File.Exists(DisplayIcon) Then
                            ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(DisplayIcon))
                        End If
                    Else
                        If File.Exists(GetProg) Then
                            ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(GetProg))
                        Else
                            GetProg = InstallDir & DisplayName.Replace(" ", "") & ".exe"
                            If File.Exists(GetProg) Then
                                ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(GetProg))
                            End If
                        End If
                    End If
                End If
            End If
            ' With no Publisher value, the CompanyName of the uninstall file is used. This only
            ' works when UninstallPath was reduced to an existing file above.
            Publisher = RegKey.GetValue("Publisher", String.Empty).ToString
            If Publisher.Length = 0 Then
                If UninstallPath.Length > 0 Then
                    If File.Exists(UninstallPath) Then
                        Dim fileVersionInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(UninstallPath)
                        Publisher = fileVersionInfo.CompanyName  'File Company
                    End If
                End If
            End If
            ' This DisplayIcon pass runs for every entry, whichever uninstall-path branch ran
            ' above.
            IconLocation = RegKey.GetValue("DisplayIcon", String.Empty).ToString
            If IconLocation.Length > 0 Then
                If Not IconLocation.Contains(",") Then
                    If File.Exists(IconLocation) Then
                        ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(IconLocation))
                    End If
                Else
                    Dim iconIndex As Integer
                    ' For "C:\App\app.exe,2" the index is 2 and the file is C:\App\app.exe. The
                    ' quotes around the file part are trimmed afterwards.
                    iconIndex = CInt(IconLocation.Remove(0, IconLocation.IndexOf(",") + 1))
                    Dim iconFile As String
                    iconFile = IconLocation.Remove(IconLocation.IndexOf(","), IconLocation.Length - IconLocation.IndexOf(","))
                    iconFile = iconFile.Trim(""""c)
                    IconHandle = SafeNativeMethods.ExtractIcon(0, iconFile, iconIndex)
                    Dim programIcon As Icon = System.Drawing.Icon.FromHandle(IconHandle)
                    ' The bitmap is taken before DestroyIcon releases the handle that programIcon
                    ' wraps.
                    ImageList1.Images.Add(DisplayName, programIcon.ToBitmap)
                    SafeNativeMethods.DestroyIcon(IconHandle)
                End If
            End If
            Dim EstimatedSize As String
            ' When the value is absent, GetValue returns Nothing and ToString throws, so the
            ' assignment is skipped. The check below then yields "-". A stored 2048 shows as "2048
            ' Kb".
            EstimatedSize = RegKey.GetValue("EstimatedSize").ToString  'Size Program
            If Not RegKey.GetValue("EstimatedSize") Is Nothing Then
                ' In VB, comparing a String with = Nothing also matches "", so an empty value
                ' shows as "-".
                If EstimatedSize = Nothing Then
                    EstimatedSize = "-"
                Else
                    EstimatedSize = EstimatedSize & " Kb"
                End If
            Else
                EstimatedSize = "-"
            End If
            Dim DisplayVersion As String
            DisplayVersion = RegKey.GetValue("DisplayVersion", "-").ToString   'Version Program
            ' Any version beginning with "c" or "C" is shown as "-".
            If DisplayVersion.ToLower.StartsWith("c") Then
                DisplayVersion = "-"
            End If
            Dim InstallDate As String
            InstallDate = RegKey.GetValue("InstallDate", "-").ToString   'Install Date Program
            ' Reformatted only when the value exists and is non-empty. An empty or absent value
            ' shows as "-".
            If Not RegKey.GetValue("InstallDate") Is Nothing Then
                If InstallDate = "" Then
                    InstallDate = "-"
                Else
                    ' Reads the stored text as yyyyMMdd and shows it as dd-MM-yyyy. A shorter
                    ' value makes Substring throw, and the raw text is kept.
                    InstallDate = InstallDate.Substring(6, 2) & "-" & InstallDate.Substring(4, 2) & "-" & InstallDate.Substring(0, 4)
                End If
            End If
            If DisplayName.StartsWith("Security Update") Or DisplayName.StartsWith("Update for Microsoft") Or DisplayName.StartsWith("Service Pack") Then
                RegKey.Close()
            Else
                ' Any SystemComponent value, even "0", hides the entry. UninstallPath here is the
                ' trimmed path or, for "{" commands, the raw string.
                If DisplayName <> String.Empty And UninstallPath <> String.Empty And SystemComponent.Length = 0 Then
                    If Not UninstallPath.Contains("$") Then
                        ' The image key equals the item text, so the row shows whichever image was
                        ' added under that name. A row with no image added gets none.
                        ListVItem = ListView1.Items.Add(DisplayName, DisplayName)
                        ' Sub-items must stay in this order. The uninstall handlers read the
                        ' command from index 5.
                        ListVItem.SubItems.Add(Publisher)
                        ListVItem.SubItems.Add(EstimatedSize)
                        ListVItem.SubItems.Add(DisplayVersion)
                        ListVItem.SubItems.Add(InstallDate)
                        ListVItem.SubItems.Add(UninstallCommand)
                        RegKey.Close()
                    End If
                End If
            End If
        Next
        ' Closes the key left open by the last pass, or the list key if there were no subkeys.
        RegKey.Close()
    End Sub
    ''' <summary>
    ''' Same scan as ListPrograms but over Wow6432RegPath. Changes to one belong in both.
    ''' </summary>
    Private Sub ListWow6432Programs()
        On Error Resume Next
        ' Items from this scan are appended after ListPrograms' rows, since neither scan clears
        ' ListView1.
        ListVItem = New ListViewItem
        RegKey = Registry.LocalMachine.OpenSubKey(Wow6432RegPath, False)
        For Each sk As String In RegKey.GetSubKeyNames
            ' Closes the list's key on the first pass and the previous entry's key after it. A
            ' key that fails to open leaves no name, so the previous entry is not listed again.
            RegKey.Close()
            DisplayName = String.Empty
            RegKey = Registry.LocalMachine.OpenSubKey(Wow6432RegPath & "\" & sk, False)
            DisplayName = RegKey.GetValue("DisplayName", String.Empty).ToString
            UninstallPath = RegKey.GetValue("UnInstallString", String.Empty).ToString
            UninstallCommand = UninstallPath
            SystemComponent = RegKey.GetValue("SystemComponent", String.Empty).ToString
            If UninstallPath.Length > 0 Then
                If Not UninstallPath.Contains("{") Then
                    If UninstallPath.StartsWith("Run") Then
                        UninstallPath = UninstallPath.Remove(0, UninstallPath.IndexOf(""""))
                    End If
                    AfterFirstDot = UninstallPath.Remove(0, UninstallPath.IndexOf(".") + 1)
                    If UninstallPath.Contains("Microsoft.NET") Or Char.IsDigit(CChar(AfterFirstDot.Substring(0, 1))) Then
                        DisplayIcon = RegKey.GetValue("DisplayIcon", String.Empty).ToString
                        If DisplayIcon.Length > 0 Then
                            If File.Exists(DisplayIcon) Then
                                ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(DisplayIcon))
                            End If
                        Else
                            ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(UninstallPath))
                        End If
                    Else
                        ' As in ListPrograms, the trimmed file feeds both the icon and the
                        ' publisher fallback.
                        UninstallPath = CommandParts.Match(UninstallPath).Groups("file").Value
                        If File.Exists(UninstallPath) Then
                            ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(UninstallPath))
                        End If
                    End If
                Else
                    InstallDir = RegKey.GetValue("InstallLocation", String.Empty).ToString
                    Dim GetProg As String = InstallDir & DisplayName & ".exe"
                    DisplayIcon = RegKey.GetValue("DisplayIcon", String.Empty).ToString
                    If DisplayIcon.Length > 0 Then
                        If File.Exists(DisplayIcon) Then
                            ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(DisplayIcon))
                        End If
                    Else
                        If File.Exists(GetProg) Then
                            ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(GetProg))
                        Else
                            GetProg = InstallDir & DisplayName.Replace(" ", "") & ".exe"
                            If File.Exists(GetProg) Then
                                ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(GetProg))
                            End If
                        End If
                    End If
                End If
            End If
            Publisher = RegKey.GetValue("Publisher", String.Empty).ToString
            If Publisher.Length = 0 Then
                If UninstallPath.Length > 0 Then
                    If File.Exists(UninstallPath) Then
                        Dim fileVersionInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(UninstallPath)
                        Publisher = fileVersionInfo.CompanyName  'File Company
                    End If
                End If
            End If
            IconLocation = RegKey.GetValue("DisplayIcon", String.Empty).ToString
            If IconLocation.Length > 0 Then
                If Not IconLocation.Contains(",") Then
                    If File.Exists(IconLocation) Then
                        ImageList1.Images.Add(DisplayName, System.Drawing.Icon.ExtractAssociatedIcon(IconLocation))
                    End If
                Else
                    Dim iconIndex As Integer
                    iconIndex = CInt(IconLocation.Remove(0, IconLocation.IndexOf(",") + 1))
                    Dim iconFile As String
                    iconFile = IconLocation.Remove(IconLocation.IndexOf(","), IconLocation.Length - IconLocation.IndexOf(","))
                    iconFile = iconFile.Trim(""""c)
                    ' Icon index and file come from splitting DisplayIcon at its first comma.
                    IconHandle = SafeNativeMethods.ExtractIcon(0, iconFile, iconIndex)
                    Dim programIcon As Icon = System.Drawing.Icon.FromHandle(IconHandle)
                    ImageList1.Images.Add(DisplayName, programIcon.ToBitmap)
                    SafeNativeMethods.DestroyIcon(IconHandle)
                End If
            End If
            Dim EstimatedSize As String
            ' An absent EstimatedSize ends as "-" through the Nothing check below.
            EstimatedSize = RegKey.GetValue("EstimatedSize").ToString  'Size Program
            If Not RegKey.GetValue("EstimatedSize") Is Nothing Then
                If EstimatedSize = Nothing Then
                    EstimatedSize = "-"
                Else
                    EstimatedSize = EstimatedSize & " Kb"
                End If
            Else
                EstimatedSize = "-"
            End If
            Dim DisplayVersion As String
            DisplayVersion = RegKey.GetValue("DisplayVersion", "-").ToString   'Version Program
            If DisplayVersion.ToLower.StartsWith("c") Then
                DisplayVersion = "-"
            End If
            Dim InstallDate As String
            InstallDate = RegKey.GetValue("InstallDate", "-").ToString   'Install Date Program
            If Not RegKey.GetValue("InstallDate") Is Nothing Then
                If InstallDate = "" Then
                    InstallDate = "-"
                Else
                    InstallDate = InstallDate.Substring(6, 2) & "-" & InstallDate.Substring(4, 2) & "-" & InstallDate.Substring(0, 4)
                End If
            End If
            If DisplayName.StartsWith("Security Update") Or DisplayName.StartsWith("Update for Microsoft") Or DisplayName.StartsWith("Service Pack") Then
                RegKey.Close()
            Else
                If DisplayName <> String.Empty And UninstallPath <> String.Empty And SystemComponent.Length = 0 Then
                    If Not UninstallPath.Contains("$") Then
                        ListVItem = ListView1.Items.Add(DisplayName, DisplayName)
                        ListVItem.SubItems.Add(Publisher)
                        ListVItem.SubItems.Add(EstimatedSize)
                        ListVItem.SubItems.Add(DisplayVersion)
                        ListVItem.SubItems.Add(InstallDate)
                        ' The raw command goes last, so SubItems(5) in the uninstall handlers
                        ' reads it.
                        ListVItem.SubItems.Add(UninstallCommand)
                        RegKey.Close()
                    End If
                End If
            End If
        Next
        ' Releases the last key opened by the loop.
        RegKey.Close()
    End Sub

End Class
