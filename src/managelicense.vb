''' <summary>
''' Shows the saved serial and protime settings in two labels and lets the user drag the form by
''' FormMenu, minimize it or close it; MouseDown records the cursor offset, MouseMove applies it
''' while drag is set, and MouseUp clears it.
''' </summary>
Public Class managelicense
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub FormMenu_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles FormMenu.MouseDown
        drag = True
        ' With the cursor at X=500 and Left=300 this stores 200, which keeps the grab point fixed
        ' under the cursor while the form moves.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub FormMenu_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles FormMenu.MouseMove
        ' Until the first MouseDown, drag is False, so MouseMove does nothing.
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub
    Private Sub FormMenu_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles FormMenu.MouseUp
        drag = False
    End Sub

    Private Sub managelicense_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Settings.serial
        Label3.Text = My.Settings.protime
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
