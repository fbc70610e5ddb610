' Runs the main window of a cleaning tool: it scans browser, cookie and history files into a
' checked list, deletes the checked files, and lists, creates and removes Windows restore points.
' Three labels act as tabs, each bringing a panel to the front and marking itself with a dark-gray
' color that its MouseLeave handler checks to stay bold. The scan and the update check run on
' background threads and send every control change back through Invoke. The isscanning field tells
' the scan tab which panel to show. Closing by the user hides the form to the tray, and only
' Application.Exit ends the program.
Imports System.Management
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net
Imports System.ServiceProcess
Imports Microsoft.Win32
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True when Button4 starts a scan and back to False in the completion callback on the
    ''' UI thread; Label12_Click reads it to reopen the progress panel instead of the start panel
    ''' while a scan is running.
    ''' </summary>
    Dim isscanning As Boolean

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents scantab As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents restoretab As System.Windows.Forms.Panel
    Friend WithEvents toolboxtab As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lvSystemRestorePoints As System.Windows.Forms.ListView
    Friend WithEvents scannertab As System.Windows.Forms.Panel

#Region "DLL Imports"
    ''' <summary>
    ''' Removes the restore point with the given sequence number; Button5 treats any nonzero return
    ''' as a Win32 error code.
    ''' </summary>
    Declare Function SRRemoveRestorePoint Lib "Srclient.dll" (ByVal index As Integer) As Integer
#End Region

#Region "Privacy Cleaner"
    ''' <summary>
    ''' Runs on the scan thread, so each list change goes through Invoke. Categories are handled in
    ''' a fixed order (Firefox, Chrome, Opera, cookies, history), and each is skipped unless its
    ''' setting is True. An exception from GetFiles or FileInfo stops the remaining categories,
    ''' because the caller wraps the whole call in one Try. Each found file becomes a checked row:
    ''' the full path is the text and the byte length is the second column.
    ''' </summary>
    Private Sub privacyclean()
        If My.Settings.firefox = True Then
            ' Searches every subfolder under the folder that cleanerengine gives for Firefox.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(cleanerengine.GetFirefoxFiles, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories)
                Dim inf As New IO.FileInfo(foundFile)
                ' The size is stored as plain text, with no unit, in the second column.
                Dim size As String = CType(Convert.ToInt32(inf.Length), String)

                Dim li As New ListViewItem(foundFile)
                ' The item is built off the UI thread, but it is filled and added only inside
                ' Invoke calls, so the ListView is changed only on the UI thread.
                Invoke(Sub() li.Text = foundFile)
                Invoke(Sub() li.SubItems.Add(size))
                Invoke(Sub() li.Checked = True)
                Invoke(Sub() lvprivacyitems.Items.Add(li))
            Next
        End If

        If My.Settings.chrome = True Then
            For Each foundfile As String In My.Computer.FileSystem.GetFiles(cleanerengine.GetGoogleChromeFiles, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories)
                Dim inf As New IO.FileInfo(foundfile)
                Dim size As String = CType(Convert.ToInt32(inf.Length), String)

                Dim li As New ListViewItem(foundfile)
                Invoke(Sub() li.Text = foundfile)
                Invoke(Sub() li.SubItems.Add(size))
                Invoke(Sub() li.Checked = True)
                Invoke(Sub() lvprivacyitems.Items.Add(li))
            Next
        End If

        If My.Settings.opera = True Then
            ' Only files directly in the Opera profile folder are looked at, not its subfolders.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Opera Software\Opera Stable", Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly)
                ' The test is case-insensitive because of ToLower. A path matches when any part of
                ' it, folder names included, contains one of the listed words.
                If foundFile.ToLower.Contains("cookies") Or foundFile.ToLower.Contains("history") Or foundFile.ToLower.Contains("visited links") Or foundFile.ToLower.Contains("cookies") Then
                    Dim inf As New IO.FileInfo(foundFile)
                    Dim size As String = CType(Convert.ToInt32(inf.Length), String)

                    Dim li As New ListViewItem(foundFile)
                    Invoke(Sub() li.Text = foundFile)
                    Invoke(Sub() li.SubItems.Add(size))
                    Invoke(Sub() li.Checked = True)
                    Invoke(Sub() lvprivacyitems.Items.Add(li))
                End If
            Next
        End If

        If My.Settings.cookies = True Then
            ' Cookies and history come from cleanerengine folders and are searched recursively,
            ' like the browser folders.
            For Each foundfile As String In My.Computer.FileSystem.GetFiles(cleanerengine.GetCookiesFiles, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories)
                Dim inf As New IO.FileInfo(foundfile)
                Dim size As String = CType(Convert.ToInt32(inf.Length), String)

                Dim li As New ListViewItem(foundfile)
                Invoke(Sub() li.Text = foundfile)
                Invoke(Sub() li.SubItems.Add(size))
                Invoke(Sub() li.Checked = True)
                Invoke(Sub() lvprivacyitems.Items.Add(li))
            Next
        End If

        If My.Settings.history = True Then
            For Each foundfile As String In My.Computer.FileSystem.GetFiles(cleanerengine.GetHistoryFiles, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories)
                Dim inf As New IO.FileInfo(foundfile)
                Dim size As String = CType(Convert.ToInt32(inf.Length), String)

                Dim li As New ListViewItem(foundfile)
                Invoke(Sub() li.Text = foundfile)
                Invoke(Sub() li.SubItems.Add(size))
                Invoke(Sub() li.Checked = True)
                Invoke(Sub() lvprivacyitems.Items.Add(li))
            Next
        End If



    End Sub
#End Region

    ''' <summary>
    ''' The tray menu's Close asks for confirmation and then calls Application.Exit.
    ''' Main_FormClosing does not cancel this, so the program really ends.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Dim reply As MsgBoxResult
        reply = MsgBox("Are you Sure?", MsgBoxStyle.YesNo, "Are you Sure?")
        If reply = MsgBoxResult.Yes Then
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Shows the form again and puts it back in the taskbar after Main_FormClosing hid it.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Me.ShowInTaskbar = True
        Me.Show()
    End Sub

#Region "Tab Buttons"
    ''' <summary>
    ''' Runs on a background thread started by Label36_Click. Every path puts Label36 back to
    ''' enabled and to its normal text, except when the updater starts and the program exits.
    ''' </summary>
    Private Sub checkupdate()
        Try
            Dim cv As New WebClient
            Dim v As String
            ' A failed download, for example with no network, goes to the outer Catch, which
            ' reports a connection problem.
            v = cv.DownloadString("http://updates.example/cv.txt")
            ' This is an exact string comparison with the downloaded text. Any difference at all,
            ' not only a newer version, leads to the update prompt.
            If Application.ProductVersion = v Then
                Invoke(Sub() Label36.Enabled = True)
                Invoke(Sub() Label36.Text = "Check for updates")
                MsgBox("Telvevik Personal Cleaner is Updated!", MsgBoxStyle.Information)
            Else
                Invoke(Sub() Label36.Enabled = True)
                Invoke(Sub() Label36.Text = "Check for updates")
                Dim reply As MsgBoxResult
                reply = MsgBox("There is a new Telvevik Personal Cleaner update! Do you wish to update?", MsgBoxStyle.YesNo, "New program update!")
                If reply = MsgBoxResult.Yes Then
                    Try
                        ' The updater is expected next to the executable. If Process.Start fails,
                        ' the inner Catch shows the error and the program stays open.
                        Process.Start(Application.StartupPath & "\xvirusupdate.exe")
                        ' Settings are saved before exiting so that changes made in this session
                        ' are kept while the updater runs.
                        My.Settings.Save()
                        ' Exit is sent to the UI thread. Its close reason is not UserClosing, so
                        ' Main_FormClosing lets the form close.
                        Invoke(Sub() Application.Exit())
                    Catch ex As Exception
                        Invoke(Sub() Label36.Enabled = True)
                        Invoke(Sub() Label36.Text = "Check for updates")
                        MsgBox("Error! " + ex.Message, MsgBoxStyle.Critical)
                    End Try
                End If
            End If
        Catch ex As Exception
            ' This resets the same label state as the success paths, so the user can try again.
            Invoke(Sub() Label36.Enabled = True)
            Invoke(Sub() Label36.Text = "Check for updates")
            MsgBox("Check your internet connection!", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Disabling the label stops a second check from starting while one is running. Main_Load also
    ''' calls this directly when automatic updates are on.
    ''' </summary>
    Private Sub Label36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label36.Click
        Label36.Text = "Checking"
        Label36.Enabled = False
        ' The check runs as a background thread so the window stays responsive. As a background
        ' thread, it does not keep the process alive if the form exits.
        Dim t = New System.Threading.Thread(AddressOf checkupdate)
        t.IsBackground = True
        t.Start()
    End Sub

    ''' <summary>
    ''' Clicking the scan tab marks it dark gray and gives its green indicator panel the highlight
    ''' while clearing the other two. Its own font is not set here, so it keeps the bold font from
    ''' MouseEnter.
    ''' </summary>
    Private Sub Label12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label12.Click
        Label12.ForeColor = Color.DarkGray
        Label9.ForeColor = Color.WhiteSmoke
        Label2.ForeColor = Color.WhiteSmoke

        Label9.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        Label2.Font = New Font("Segoe UI", 12, FontStyle.Regular)

        Panel18.BackColor = Color.FromArgb(34, 194, 84)
        Panel4.BackColor = Color.Transparent
        Panel1.BackColor = Color.Transparent

        ' While a scan runs, the progress panel is shown so returning to this tab does not hide an
        ' active scan.
        If isscanning = True Then
            scannertab.BringToFront()
        Else
            scantab.BringToFront()
        End If
    End Sub

    Private Sub Label12_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label12.MouseEnter
        Label12.Font = New Font("Segoe UI", 12, FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Dark gray marks the selected tab, so the selected one keeps its bold font when the mouse
    ''' leaves.
    ''' </summary>
    Private Sub Label12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label12.MouseLeave
        If Label12.ForeColor = Color.DarkGray Then
            Exit Sub
        Else
            Label12.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        End If

    End Sub

    ''' <summary>
    ''' Selects the toolbox tab. It uses the same pattern as Label12_Click: dark gray text, a green
    ''' indicator, and the others reset to white and regular.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.Click
        Label12.ForeColor = Color.WhiteSmoke
        Label9.ForeColor = Color.DarkGray
        Label2.ForeColor = Color.WhiteSmoke

        Label12.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        Label2.Font = New Font("Segoe UI", 12, FontStyle.Regular)

        Panel4.BackColor = Color.FromArgb(34, 194, 84)
        Panel18.BackColor = Color.Transparent
        Panel1.BackColor = Color.Transparent

        toolboxtab.BringToFront()
    End Sub

    Private Sub Label9_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.MouseEnter
        Label9.Font = New Font("Segoe UI", 12, FontStyle.Bold)
    End Sub

    Private Sub Label9_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.MouseLeave
        If Label9.ForeColor = Color.DarkGray Then
            Exit Sub
        Else
            Label9.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Selects the restore tab, following the same three-tab pattern.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        Label12.ForeColor = Color.WhiteSmoke
        Label9.ForeColor = Color.WhiteSmoke
        Label2.ForeColor = Color.DarkGray

        Label9.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        Label12.Font = New Font("Segoe UI", 12, FontStyle.Regular)

        Panel1.BackColor = Color.FromArgb(34, 194, 84)
        Panel18.BackColor = Color.Transparent
        Panel4.BackColor = Color.Transparent

        restoretab.BringToFront()
    End Sub

    Private Sub Label2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseEnter
        Label2.Font = New Font("Segoe UI", 12, FontStyle.Bold)
    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        If Label2.ForeColor = Color.DarkGray Then
            Exit Sub
        Else
            Label2.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Opens the settings form; Label14 and Label36 only change color on hover.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label14.Click
        settings.Show()
    End Sub

    Private Sub Label14_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label14.MouseEnter
        Label14.ForeColor = Color.FromArgb(28, 147, 64)
    End Sub
    Private Sub Label14_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label14.MouseLeave
        Label14.ForeColor = Color.WhiteSmoke
    End Sub

    Private Sub Label36_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label36.MouseEnter
        Label36.ForeColor = Color.FromArgb(28, 147, 64)
    End Sub

    Private Sub Label36_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label36.MouseLeave
        Label36.ForeColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Double-clicking the tray icon shows the form again, the same as the tray menu's Open.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.ShowInTaskbar = True
        Me.Show()
    End Sub

    ''' <summary>
    ''' Me.Close gives a UserClosing reason, so this button hides the form to the tray instead of
    ''' exiting.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
#End Region


#Region "Restore Point"

    ''' <summary>
    ''' Rebuilds the restore point list from the WMI SystemRestore class in root/default. Callers
    ''' wrap it in Try, because the WMI query fails where System Restore is not available. Column 0
    ''' holds the sequence number, which Button5 reads back as the key for removal.
    ''' </summary>
    Public Sub ListPoints()
        lvSystemRestorePoints.Items.Clear()
        ' The objects are late-bound COM objects, so the properties below are looked up at run
        ' time.
        Dim restorePoints = GetObject("winmgmts:root/default").InstancesOf("SystemRestore")
        Dim row(4) As String

        For Each restorePoint In restorePoints
            ' CreationTime is a WMI datetime string (YYYYMMDDhhmm...). Mid counts from 1, so
            ' positions 1–4, 5–6, 7–8, 9–10 and 11–12 give year, month, day, hour and minutes.
            Dim year = Mid(restorePoint.CreationTime, 1, 4)
            Dim month = Mid(restorePoint.CreationTime, 5, 2)
            Dim day = Mid(restorePoint.CreationTime, 7, 2)
            Dim hour = Mid(restorePoint.CreationTime, 9, 2)
            Dim minutes = Mid(restorePoint.CreationTime, 11, 2)
            ' The date is rebuilt as day/month/year hour:minutes, and seconds are dropped.
            Dim created = day & "/" & month & "/" & year & " " & hour & ":" & minutes
            Dim pointType As String
            ' Only the codes 0, 1, 7, 16 and 18 get names; any other code is shown as Unknown.
            If restorePoint.RestorePointType = "0" Then
                pointType = "Application Install"
            ElseIf restorePoint.RestorePointType = "1" Then
                pointType = "Application Uninstall"
            ElseIf restorePoint.RestorePointType = "7" Then
                pointType = "System"
            ElseIf restorePoint.RestorePointType = "16" Then
                pointType = "Manual"
            ElseIf restorePoint.RestorePointType = "18" Then
                pointType = "Windows Update"
            Else
                pointType = "Unknown"
            End If

            ' The same row array is refilled for each restore point before a new ListViewItem is
            ' built from it. Slot 4 is never set.
            row(0) = restorePoint.SequenceNumber()
            row(1) = restorePoint.Description
            row(2) = pointType
            row(3) = created
            Dim listitem As New ListViewItem(row)
            lvSystemRestorePoints.Items.Add(listitem)
        Next

    End Sub

    ''' <summary>
    ''' Runs only when Main_Load started this timer (the pro and shield settings). On each tick it
    ''' deletes history, recent items, cookies, and then each browser that is enabled in settings.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' These three share one Try, so if DelHistory throws, DelRecent and DelCookies are skipped
        ' for that tick.
        Try
            cleanerengine.DelHistory()
            cleanerengine.DelRecent()
            cleanerengine.DelCookies()
        Catch ex As Exception

        End Try
        ' Each browser has its own Try, so a failure in one browser does not stop the others.
        If My.Settings.firefox = True Then
            Try
                cleanerengine.DelFirefox()
            Catch ex As Exception

            End Try
        End If
        If My.Settings.chrome = True Then
            Try
                cleanerengine.DelGoogleChrome()
            Catch ex As Exception

            End Try
        End If
        If My.Settings.opera = True Then
            Try
                ' Deletes the whole folder tree recursively, not only the files the scan listed.
                Directory.Delete(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\Opera Software\Opera Stable", True)
            Catch ex As Exception

            End Try
        End If

    End Sub


    ''' <summary>
    ''' Removes every selected restore point, showing one message per item. After the loop, the list
    ''' is always reloaded, so removed points disappear and failed ones stay.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If lvSystemRestorePoints.SelectedItems.Count > 0 Then
            For Each item As ListViewItem In lvSystemRestorePoints.SelectedItems
                Try
                    Dim rp As Integer
                    ' Item.Text is column 0, which ListPoints fills with the sequence number.
                    rp = CInt(item.Text)
                    Dim result As Integer = SRRemoveRestorePoint(rp)
                    ' Turning the nonzero code into a Win32Exception lets the Catch show the
                    ' system's text for that error.
                    If result <> 0 Then Throw New ComponentModel.Win32Exception(result)
                    MsgBox("Selected Restore Point was removed!", MsgBoxStyle.Information)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            Next
        Else
            MsgBox("Please select a restore point!", MsgBoxStyle.Information)
        End If
        ' The list is refreshed even when nothing was selected. A WMI failure here is ignored.
        Try
            ListPoints()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a selected point opens the Windows System Restore wizard; the selected point
    ''' itself is not passed to it.
    ''' </summary>
    Private Sub lvSystemRestorePoints_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvSystemRestorePoints.MouseDoubleClick
        If lvSystemRestorePoints.SelectedItems.Count > 0 Then
            Process.Start("rstrui.exe")
        End If
    End Sub

    ''' <summary>
    ''' Creates a restore point through the WMI SystemRestore class and then reloads the list so it
    ''' shows up.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            Dim myObject
            myObject = GetObject("winmgmts:{impersonationLevel=impersonate}!root/default:SystemRestore")
            ' The call is late-bound. Its errors, such as missing rights, appear in a message box.
            myObject.CreateRestorePoint("Telvevik Cleaner Restore Point", 12, 100)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Try
            ListPoints()
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "sysinfo"

    ''' <summary>
    ''' Label33, PictureBox15 and Panel20 all open Sysinfo and share the same hover darkening of
    ''' Panel20, so the three act as one button.
    ''' </summary>
    Private Sub Label33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label33.Click
        Sysinfo.Show()
    End Sub

    Private Sub PictureBox15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        Sysinfo.Show()
    End Sub

    ''' <summary>
    ''' Entering any part of the group darkens Panel20, and leaving restores it. Moving between the
    ''' child controls can raise leave and enter events in a row.
    ''' </summary>
    Private Sub Label33_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label33.MouseEnter
        Panel20.BackColor = Color.FromArgb(10, 10, 10)
    End Sub

    Private Sub Label33_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label33.MouseLeave
        Panel20.BackColor = Color.FromArgb(30, 30, 30)
    End Sub

    Private Sub PictureBox15_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox15.MouseEnter
        Panel20.BackColor = Color.FromArgb(10, 10, 10)
    End Sub

    Private Sub PictureBox15_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox15.MouseLeave
        Panel20.BackColor = Color.FromArgb(30, 30, 30)
    End Sub

    Private Sub Panel20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel20.Click
        Sysinfo.Show()
    End Sub

    Private Sub Panel20_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel20.MouseEnter
        Panel20.BackColor = Color.FromArgb(10, 10, 10)
    End Sub

    Private Sub Panel20_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel20.MouseLeave
        Panel20.BackColor = Color.FromArgb(30, 30, 30)
    End Sub

#End Region

#Region "shortcleaner"
    ''' <summary>
    ''' Label27, PictureBox8 and Panel13 form one button for shortcleaner in the same way. Each
    ''' wraps Show in Try and shows only a generic error.
    ''' </summary>
    Private Sub Label27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label27.Click
        Try
            shortcleaner.Show()
        Catch ex As Exception
            MsgBox("Error!", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        Try
            shortcleaner.Show()
        Catch ex As Exception
            MsgBox("Error!", MsgBoxStyle.Critical)
        End Try
    End Sub
    'mah labelz
    Private Sub Label27_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label27.MouseEnter
        Panel13.BackColor = Color.FromArgb(10, 10, 10)
    End Sub

    Private Sub Label27_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label27.MouseLeave
        Panel13.BackColor = Color.FromArgb(30, 30, 30)
    End Sub

    Private Sub PictureBox8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.MouseEnter
        Panel13.BackColor = Color.FromArgb(10, 10, 10)
    End Sub

    Private Sub PictureBox8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.MouseLeave
        Panel13.BackColor = Color.FromArgb(30, 30, 30)
    End Sub
    'mah panel
    Private Sub panel13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel13.Click
        Try
            shortcleaner.Show()
        Catch ex As Exception
            MsgBox("Error!", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Panel13 uses the same hover colors as its child label and picture.
    ''' </summary>
    Private Sub panel13_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel13.MouseEnter
        Panel13.BackColor = Color.FromArgb(10, 10, 10)
    End Sub

    Private Sub panel13_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel13.MouseLeave
        Panel13.BackColor = Color.FromArgb(30, 30, 30)
    End Sub
#End Region

#Region "Start and scan"
    ''' <summary>
    ''' Loads the restore points first and ignores errors. Pro-only features follow, and then an
    ''' optional automatic scan, which does not depend on pro.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Without System Restore, ListPoints throws. The error is ignored so that the form
            ' still opens.
            ListPoints()
        Catch ex As Exception

        End Try
        ' Timer4, the shield timer and automatic update checks start only with the pro setting;
        ' Timer3 also needs the shield setting.
        If My.Settings.pro = True Then
            Label20.Text = "You are using PRO version"
            Button3.Text = "Manage License"
            Timer4.Start()
            If My.Settings.shield = True Then
                Timer3.Start()
            End If
            If My.Settings.autou = True Then
                Label36_Click(Me, EventArgs.Empty)
            End If
        End If
        ' Calls the scan handler directly, as if Button4 were clicked, when automatic scanning is
        ' on.
        If My.Settings.autos = True Then
            Button4_Click(Me, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Closing the window by the user puts it in the tray; Application.Exit still closes it.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Other close reasons, such as Application.Exit or Windows shutting down, are not
        ' canceled.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.ShowInTaskbar = False
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' The button opens the license form only in pro mode. Otherwise, clicking does nothing here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If My.Settings.pro = True Then
            managelicense.Show()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both Panel14 and Label28, so either opens the uninstaller.
    ''' </summary>
    Private Sub Panel14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel14.Click, Label28.Click
        Uninstaler.Show()
    End Sub

    ''' <summary>
    ''' The scan runs on a background thread; privacyclean and sounds share one Try, so an
    ''' exception ends the whole scan with what was found so far.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' These steps run on the UI thread before the worker starts: the progress panel is shown,
        ' both result lists are cleared and the problem counter is reset.
        isscanning = True
        scannertab.BringToFront()
        Label4.Text = "Scanning..."
        Label6.Text = ""
        lvprivacyitems.Items.Clear()
        regcleaner.List.Items.Clear()
        ' The shared problems counter is reset so that the summary shows only this run's count.
        problems = 0
        Dim t = New System.Threading.Thread(
            Sub()
                Try
                    privacyclean()
                    sounds()
                Catch ex As Exception

                End Try
                ' The summary runs on the UI thread whether the scan finished or stopped early. It
                ' reads the list count after all queued Invoke additions have run.
                Invoke(Sub()
                           isscanning = False
                           Label4.Text = lvprivacyitems.Items.Count & " privacy items found"
                           Label6.Text = problems & " registry problems"
                           ' The last-scan time is stored in settings but is not saved here. It is
                           ' kept when settings are saved later, for example in checkupdate.
                           My.Settings.lasts = Date.Now.ToString()
                       End Sub)
            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The checked items are copied to an array first, because removing items from the ListView
        ' while looping over CheckedItems directly would change the collection being looped over.
        For Each li As ListViewItem In lvprivacyitems.CheckedItems.Cast(Of ListViewItem).ToArray()
            Try
                ' A row is removed only after its file is deleted. A file that cannot be deleted,
                ' for example because it is locked, stays in the list, and the error is ignored.
                File.Delete(li.Text)
                lvprivacyitems.Items.Remove(li)
            Catch ex As Exception

            End Try
        Next
        ' The count shows what is left in the list, checked or unchecked.
        Label4.Text = lvprivacyitems.Items.Count & " privacy items found"
    End Sub
#End Region
End Class
