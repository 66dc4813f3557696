' Stand-in for the program's web site, which can't be had here: a small web server on 127.0.0.1
' that answers each GET, whatever its host, with the file of the same path under the folder
' "site" beside it, or with 404. The program reaches it through http_proxy=http://127.0.0.1:PORT.
' Usage: mono SiteStandIn.exe PORT
Public Module Server
    Sub Main(ByVal args() As String)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Serve(listener)
    End Sub

    Public Sub Serve(ByVal listener As Net.Sockets.TcpListener)
        Dim root As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site")
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New IO.StreamReader(stream)
                Dim request() As String = reader.ReadLine().Split(" "c)
                Do While reader.ReadLine() <> "" 'the headers
                Loop
                Dim path As String = New Uri(New Uri("http://localhost"), request(1)).AbsolutePath
                Dim file As String = IO.Path.Combine(root, Uri.UnescapeDataString(path).TrimStart("/"c))
                Dim body() As Byte = {}
                Dim status As String = "404 Not Found"
                If request(0) = "GET" AndAlso IO.File.Exists(file) Then
                    body = IO.File.ReadAllBytes(file)
                    status = "200 OK"
                End If
                Dim head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
