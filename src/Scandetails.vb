''' <summary>
''' Shows the figures of the last scan: its time, the privacy items with their total size, and
''' the registry problems.
''' </summary>
Public Class Scandetails
    Private Sub Scandetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim size As Long = 0
        For Each li As ListViewItem In Main.lvprivacyitems.Items
            size = size + CLng(li.SubItems(1).Text)
        Next
        Label1.Text = "Last scan: " & My.Settings.lasts
        Label2.Text = "Privacy items: " & Main.lvprivacyitems.Items.Count
        Label3.Text = "Total size: " & size & " bytes"
        Label4.Text = "Registry problems: " & regcleaner.List.Items.Count
    End Sub
End Class
