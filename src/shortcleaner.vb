''' <summary>
''' The shortcut cleaner: lists the shortcuts on the desktop and in the Start menu whose target
''' is gone, and deletes the checked ones.
''' </summary>
Public Class shortcleaner
    Private Sub shortcleaner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListShortcuts()
    End Sub

    Private Sub ListShortcuts()
        ' The list is rebuilt from scratch, so after a delete only the shortcuts that are still
        ' broken reappear.
        ListView1.Items.Clear()
        Dim shell = CreateObject("WScript.Shell")
        For Each folder As String In {Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)}
            ' A special folder with no path comes back as an empty string; it is skipped, just
            ' like one that is not on disk.
            If folder <> "" AndAlso Directory.Exists(folder) Then
                For Each lnk As String In Directory.GetFiles(folder, "*.lnk", SearchOption.AllDirectories)
                    Dim target As String = shell.CreateShortcut(lnk).TargetPath
                    ' An empty target, as for a link with no local path, is never listed. A target
                    ' counts as present when it is either a file or a folder.
                    If target <> "" AndAlso Not File.Exists(target) AndAlso Not Directory.Exists(target) Then
                        Dim li As ListViewItem = ListView1.Items.Add(lnk)
                        li.SubItems.Add(target)
                        li.Checked = True
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For Each li As ListViewItem In ListView1.CheckedItems
            ' This removes the .lnk file itself, never its target. A failing delete throws before
            ' the list can be rebuilt.
            File.Delete(li.Text)
        Next
        ListShortcuts()
    End Sub
End Class
