''' <summary>
''' Lists the facts of this computer.
''' </summary>
Public Class Sysinfo
    ''' <summary>
    ''' Runs once, when the window loads, so the figures are those of that moment and are not
    ''' refreshed while the window stays open.
    ''' </summary>
    Private Sub Sysinfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListBox1.Items.Add("Operating system: " & My.Computer.Info.OSFullName & " " & My.Computer.Info.OSVersion)
        ListBox1.Items.Add("Computer name: " & My.Computer.Name)
        ListBox1.Items.Add("User name: " & Environment.UserName)
        ListBox1.Items.Add("Processors: " & Environment.ProcessorCount)
        ' Integer division by 1048576 (1024 × 1024) truncates bytes to whole megabytes, so
        ' 3,221,225,472 bytes shows as 3072 MB.
        ListBox1.Items.Add("Total physical memory: " & My.Computer.Info.TotalPhysicalMemory \ 1048576 & " MB")
        ListBox1.Items.Add("Available physical memory: " & My.Computer.Info.AvailablePhysicalMemory \ 1048576 & " MB")
        ListBox1.Items.Add(".NET runtime: " & Environment.Version.ToString())
    End Sub
End Class
