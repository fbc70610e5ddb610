' Finds sound-scheme registry entries of the current user that point to files which no longer
' exist, and lists them in the regcleaner form's list. It also resets PRO settings once they
' expire. sounds opens the scheme root and passes it to ParseSoundKeys, which walks every nested
' subkey. Timer4 puts the settings and UI back to the free state once the stored expiry time has
' passed.
Imports Microsoft.Win32
Imports System.Management
Imports System.Security.Principal
Imports System.Threading
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Security
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Dim problems As String
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Timer4 As System.Windows.Forms.Timer

    Private Sub ParseSoundKeys(ByVal rk As RegistryKey)
        For Each item As String In rk.GetSubKeyNames
            ' The match ignores case. Only these two key names are read as sound entries. Any
            ' other key name is searched recursively as a nested scheme or event key.
            If String.Compare(item, ".Current", True) = 0 Or String.Compare(item, ".Modified", True) = 0 Then
                Dim cur As RegistryKey = rk.OpenSubKey(item)
                If cur IsNot Nothing Then
                    ' The path is in the unnamed default value. TryCast gives Nothing for a value
                    ' that is not a string, so such entries are skipped.
                    Dim val = TryCast(cur.GetValue(""), String)
                    If Not String.IsNullOrEmpty(val) AndAlso Not Utils.FileExists(val) Then
                        Dim lvi As New ListViewItem(val)
                        lvi.SubItems.Add("Sound Events")
                        lvi.SubItems.Add("16")
                        problems = problems + 1
                        ' Invoke adds the item on the form's UI thread, so the scan can run from
                        ' another thread.
                        Me.Invoke(Sub() regcleaner.List.Items.Add(lvi))
                    End If
                    cur.Close()
                End If
            Else
                If Not String.IsNullOrEmpty(item) Then
                    Dim sk As RegistryKey = rk.OpenSubKey(item)
                    If sk IsNot Nothing Then
                        ' The recursion follows the registry nesting, for example
                        ' Apps\.Default\SystemAsterisk\.Current. Each child key is closed once its
                        ' subtree is done.
                        ParseSoundKeys(sk)
                        sk.Close()
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub sounds()
        ' Only SecurityException is swallowed, so an unreadable root lists nothing. Other errors
        ' reach the caller.
        Try
            Using rk As RegistryKey = Registry.CurrentUser.OpenSubKey("AppEvents\Schemes\Apps")
                If rk IsNot Nothing Then
                    ParseSoundKeys(rk)
                End If
            End Using
        Catch ex As SecurityException
        End Try

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        regcleaner.Show()
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        Scandetails.Show()
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        Scandetails.Show()
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Try
            Dim PROstime As Date = My.Settings.protime
            Dim nowtime As Date = Date.Now

            ' Compare returns a negative number when the stored expiry is earlier than now.
            Dim diff As Integer = DateTime.Compare(PROstime, nowtime)

            If (diff < 0) Then

                ' Stopping first keeps later ticks from repeating the reset. If reading the stored
                ' time throws, the error is ignored and the check runs again on the next tick.
                Timer4.Stop()
                My.Settings.protime = ""
                My.Settings.pro = False
                My.Settings.autos = False
                My.Settings.shield = False
                My.Settings.autou = False
                My.Settings.Save()
                Timer3.Stop()
                Timer2.Stop()
                settings.CheckBox9.Enabled = False
                settings.CheckBox4.Checked = False
                settings.CheckBox5.Enabled = False
                Label20.Text = "You are using free version"
                Button3.Text = "Upgrade to PRO"
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' These handlers are empty and have no Handles clause.
    ''' </summary>
    Private Sub FormMenu_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub restoretab_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub settingstab_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
