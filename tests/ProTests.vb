Imports TordaLor

Public Class ProTests
    ''' <summary>
    ''' Opens Main in the PRO state with a serial and the given protime, stored as text in the form
    ''' Timer4 reads back. A past moment gives a license that has already expired.
    ''' </summary>
    Private Shared Function StartPro(ByVal protime As Date) As Main
        Return UI.Start(Sub()
                            UI.Settings.pro = True
                            UI.Settings.serial = "TEST-SERIAL"
                            UI.Settings.protime = protime.ToString()
                        End Sub)
    End Function

    <Fact>
    Public Sub SettingsShowChangeAndSaveWhatTheCodeReads()
        UI.Run(Sub()
                   ' Only opera is set before start, so the other boxes show their stored
                   ' defaults: firefox off and history on.
                   Dim main = UI.Start(Sub() UI.Settings.opera = True)
                   UI.Raise(main.Label14, "OnClick")
                   Dim window = UI.Forms.settings
                   Assert.True(window.CheckBox3.Checked)
                   Assert.False(window.CheckBox1.Checked)
                   Assert.True(window.CheckBox7.Checked)
                   ' Not PRO here, so the shield and update-at-start boxes stay greyed out.
                   Assert.False(window.CheckBox5.Enabled)
                   Assert.False(window.CheckBox9.Enabled)
                   window.CheckBox1.Checked = True
                   window.CheckBox3.Checked = False
                   window.CheckBox4.Checked = True
                   ' Closing the window saves the settings, and Reload then reads the stored
                   ' values back. This proves the changes were persisted, not just held in memory.
                   window.Close()
                   UI.Settings.Reload()
                   Assert.True(UI.Settings.firefox)
                   Assert.False(UI.Settings.opera)
                   Assert.True(UI.Settings.autos)

                   ' In the PRO state the shield can be turned on, and it starts at once.
                   main = StartPro(Date.Now.AddMinutes(1))
                   UI.Raise(main.Label14, "OnClick")
                   Assert.True(UI.Forms.settings.CheckBox5.Enabled)
                   ' One CheckedChanged handler writes shield and enables Timer3, so both hold
                   ' right after the click.
                   UI.Forms.settings.CheckBox5.Checked = True
                   Assert.True(UI.Settings.shield)
                   Assert.True(main.Timer3.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExpiryTurnsPROOffOnlyOnceProtimeHasPassed()
        UI.Run(Sub()
                   ' With protime one minute ahead, DateTime.Compare is positive and the tick
                   ' changes nothing.
                   Dim main = StartPro(Date.Now.AddMinutes(1))
                   UI.Raise(main.Timer4, "OnTick")
                   Assert.True(UI.Settings.pro)
                   Assert.Equal("You are using PRO version", main.Label20.Text)

                   ' With protime one minute back, Compare is negative. The tick stops Timer4,
                   ' empties protime, turns PRO off, and resets the labels.
                   main = StartPro(Date.Now.AddMinutes(-1))
                   UI.Raise(main.Timer4, "OnTick")
                   Assert.False(UI.Settings.pro)
                   Assert.Equal("", UI.Settings.protime)
                   Assert.False(main.Timer4.Enabled)
                   Assert.Equal("You are using free version", main.Label20.Text)
                   Assert.Equal("Upgrade to PRO", main.Button3.Text)
                   ' The tick sets these on the settings window's default instance, so they hold
                   ' even though that window was not opened in this test.
                   Assert.False(UI.Forms.settings.CheckBox5.Enabled)
                   Assert.False(UI.Forms.settings.CheckBox9.Enabled)
                   ' In the free state Button3 offers the upgrade and does not open the license
                   ' window.
                   main.Button3.PerformClick()
                   Assert.False(UI.Forms.managelicense.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShieldDeletesTheChosenAreasAndLeavesTheOthers()
        UI.Run(Sub()
                   Dim local = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
                   Dim roaming = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
                   ' These files must be gone after one shield pass: history, recent, cookies,
                   ' Firefox and Opera. Each is created by UI.Touch, which returns its path.
                   Dim gone = {UI.Touch(Path.Combine(local, "Microsoft", "Windows", "History", "a", "h.dat")),
                               UI.Touch(Path.Combine(roaming, "Microsoft", "Windows", "Recent", "r.lnk")),
                               UI.Touch(Path.Combine(roaming, "Microsoft", "Windows", "Cookies", "c.txt")),
                               UI.Touch(Path.Combine(local, "Mozilla", "Firefox", "Profiles", "p", "places.sqlite")),
                               UI.Touch(Path.Combine(local, "Opera Software", "Opera Stable", "History"))}
                   ' The Chrome cache must survive, because the chrome setting is not turned on in
                   ' this test.
                   Dim chrome = UI.Touch(Path.Combine(local, "Google", "Chrome", "User Data", "Default", "Cache", "data_2"))
                   Dim main = StartPro(Date.Now.AddMinutes(1))
                   ' These are set after the window starts, so they only take effect because the
                   ' shield reads them when it ticks.
                   UI.Settings.firefox = True
                   UI.Settings.opera = True
                   ' A single Timer3 tick runs the whole cleaning pass before returning, so the
                   ' checks can follow straight away.
                   UI.Raise(main.Timer3, "OnTick")
                   Assert.All(gone, Sub(f) Assert.False(File.Exists(f), f))
                   ' Unlike DelAll, which keeps folders, Opera's profile folder goes as a whole.
                   Assert.False(Directory.Exists(Path.Combine(local, "Opera Software", "Opera Stable")))
                   Assert.True(File.Exists(chrome))
               End Sub)
    End Sub

    <Fact>
    Public Sub ManageLicenseShowsTheSerialAndItsDate()
        UI.Run(Sub()
                   ' A fixed future protime lets the license window's date text be compared
                   ' exactly with its ToString form.
                   Dim main = StartPro(New Date(2030, 1, 31))
                   main.Button3.PerformClick()
                   Dim window = UI.Forms.managelicense
                   Assert.True(window.Visible)
                   Assert.Equal("TEST-SERIAL", window.Label1.Text)
                   Assert.Equal(New Date(2030, 1, 31).ToString(), window.Label3.Text)

                   ' The header drags the window by the cursor's moves.
                   Dim left = window.Left
                   ' The cursor moves 40 pixels right while the button is held, so the window
                   ' follows by 40. After mouse up, a further 60-pixel move is ignored, which
                   ' leaves Left at left + 40.
                   Cursor.Position = New Drawing.Point(300, 300)
                   UI.Raise(window.FormMenu, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Cursor.Position = New Drawing.Point(340, 300)
                   UI.Raise(window.FormMenu, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
                   UI.Raise(window.FormMenu, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Cursor.Position = New Drawing.Point(400, 300)
                   UI.Raise(window.FormMenu, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
                   Assert.Equal(left + 40, window.Left)

                   ' Button1 closes the license window and disposes it.
                   window.Button1.PerformClick()
                   Assert.True(window.IsDisposed)
               End Sub)
    End Sub
End Class
