Imports System.Reflection
Imports TordaLor

Public Class UpdateTests
    ''' <summary>
    ''' This is the path of the served version file. The shared initializer starts the server once,
    ''' before the class is first used.
    ''' </summary>
    Private Shared ReadOnly served As String = StartServer()

    ''' <summary>
    ''' Starts the update server stand-in on the port of http_proxy, serving a folder of the test's.
    ''' </summary>
    Private Shared Function StartServer() As String
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "updates")
        Directory.CreateDirectory(folder)
        ' The server listens on the port named in http_proxy, so requests sent through that proxy
        ' reach it.
        Dim port = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port.ToString()
        ' It runs on a background thread, so the server neither blocks the test nor outlives the
        ' test run.
        Dim t As New Thread(Sub() UpdateServer.Main({folder, port}))
        t.IsBackground = True
        t.Start()
        Return Path.Combine(folder, "cv.txt")
    End Function

    <Fact>
    Public Sub UpdateCheckComparesTheServedVersionWithTheProgramsOwn()
        UI.Run(Sub()
                   Dim main = UI.Start()
                   File.WriteAllText(served, GetType(Main).Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion)
                   ' The reply is armed before the click, since nothing else answers the message
                   ' box the check shows.
                   Dim reply = UI.Answer(DialogResult.OK)
                   UI.Raise(main.Label36, "OnClick")
                   ' The check is still running when Raise returns. The label stays disabled until
                   ' reply() has pumped messages past the answered box.
                   Assert.False(main.Label36.Enabled)
                   Assert.Equal("Telvevik Personal Cleaner is Updated!", reply())
                   Assert.True(main.Label36.Enabled)

                   ' A version above the program's own offers an update, and answering No must
                   ' leave the main window open.
                   File.WriteAllText(served, "99.0.0.0")
                   reply = UI.Answer(DialogResult.No)
                   UI.Raise(main.Label36, "OnClick")
                   Assert.Equal("There is a new Telvevik Personal Cleaner update! Do you wish to update?", reply())
                   Assert.False(main.IsDisposed)

                   ' With no file to serve, the check fails, and the label is enabled again with
                   ' its usual text back.
                   File.Delete(served)
                   reply = UI.Answer(DialogResult.OK)
                   UI.Raise(main.Label36, "OnClick")
                   Assert.Equal("Check your internet connection!", reply())
                   Assert.True(main.Label36.Enabled)
                   Assert.Equal("Check for updates", main.Label36.Text)
               End Sub)
    End Sub
End Class
