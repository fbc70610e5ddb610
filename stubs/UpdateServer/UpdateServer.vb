' Stand-in for the update server that the update check downloads from. It answers the HTTP GETs
' sent to it as a proxy (http_proxy) with the file that the URL's last segment names, from the
' folder given first, and listens on the port given second, on this machine only.
' Usage: mono UpdateServer.exe folder port
Imports System.Net
Imports System.Net.Sockets

Public Module UpdateServer
    Public Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(1)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Try
                    Dim reader As New StreamReader(stream)
                    ' GET http://host/cv.txt HTTP/1.1
                    Dim url As String = reader.ReadLine().Split(" "c)(1)
                    Do While Not String.IsNullOrEmpty(reader.ReadLine())
                    Loop
                    Dim file As String = Path.Combine(args(0), url.Substring(url.LastIndexOf("/"c) + 1))
                    Dim body As Byte() = {}
                    Dim status As String = "404 Not Found"
                    If IO.File.Exists(file) Then
                        body = IO.File.ReadAllBytes(file)
                        status = "200 OK"
                    End If
                    Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(body, 0, body.Length)
                Catch ex As Exception
                    Console.Error.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub
End Module
