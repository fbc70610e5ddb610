''' <summary>
''' A check box for each setting that the program reads. Each shows its setting when the window
''' opens and writes it back when changed; the settings are saved when the window closes.
''' </summary>
Public Class settings
    ''' <summary>
    ''' Setting Checked raises CheckedChanged only for a box whose value actually changes, and that
    ''' handler writes the same value back. For CheckBox5, the handler also sets Main.Timer3.Enabled
    ''' to the stored shield value.
    ''' </summary>
    Private Sub settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox1.Checked = My.Settings.firefox
        CheckBox2.Checked = My.Settings.chrome
        CheckBox3.Checked = My.Settings.opera
        CheckBox6.Checked = My.Settings.cookies
        CheckBox7.Checked = My.Settings.history
        CheckBox4.Checked = My.Settings.autos
        CheckBox5.Checked = My.Settings.shield
        CheckBox9.Checked = My.Settings.autou
        ' The shield and the update check at start are PRO features.
        CheckBox5.Enabled = My.Settings.pro
        CheckBox9.Enabled = My.Settings.pro
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Each handler writes only to the in-memory settings. Nothing persists until the save in
        ' FormClosed or another call to My.Settings.Save.
        My.Settings.firefox = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        My.Settings.chrome = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        My.Settings.opera = CheckBox3.Checked
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        My.Settings.cookies = CheckBox6.Checked
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        My.Settings.history = CheckBox7.Checked
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        My.Settings.autos = CheckBox4.Checked
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ' The shield's setting and its timer change together.
        My.Settings.shield = CheckBox5.Checked
        ' Turning the shield on starts Timer3 at once, with no restart needed, and turning it off
        ' stops the timer.
        Main.Timer3.Enabled = CheckBox5.Checked
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        My.Settings.autou = CheckBox9.Checked
    End Sub

    Private Sub settings_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' All box changes made while the window was open are persisted here together; closing the
        ' window is what commits them.
        My.Settings.Save()
    End Sub
End Class
