' Stand-in for the vendor's web server (http://vendor.example/), reached through http_proxy set to
' 127.0.0.1 and the port given as the first argument (default 8765). It serves /ips.txt from the
' ips.txt beside it and answers every other path with 404. It is the licence server too, so every
' program key lookup is refused.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module VendorServer

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8765)
        Dim ipsFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ips.txt")
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim requestLine As String = reader.ReadLine()
                While Not String.IsNullOrEmpty(reader.ReadLine())
                End While
                ' Through a proxy the request line holds the whole URL, otherwise only the path.
                Dim target As New Uri(New Uri("http://vendor.example/"), requestLine.Split(" "c)(1))
                Dim status As String = "404 Not Found"
                Dim body As Byte() = Encoding.ASCII.GetBytes("Not found")
                If target.AbsolutePath = "/ips.txt" Then
                    status = "200 OK"
                    body = File.ReadAllBytes(ipsFile)
                End If
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf &
                    "Content-Type: text/plain" & vbCrLf & "Content-Length: " & body.Length & vbCrLf &
                    "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

End Module
