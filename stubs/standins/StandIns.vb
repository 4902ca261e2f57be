' Stand-ins for what LiveBox AutoReboot talks to and that can't be had here, on 127.0.0.1 only:
'   StandIns.exe router                   the LiveBox: a telnet server on port 23 that prints
'                                         every line of every session (user, password, command)
'   StandIns.exe update-site FILE [PORT]  the update site: an HTTP server (default port 8123)
'                                         that answers any host's request for versions.xml with
'                                         FILE; the program reaches it through http_proxy
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module StandIns

    Sub Main(ByVal args As String())
        If args.Length >= 1 AndAlso args(0) = "router" Then
            Router()
        ElseIf args.Length >= 2 AndAlso args(0) = "update-site" Then
            UpdateSite(args(1), If(args.Length >= 3, CInt(args(2)), 8123))
        Else
            Console.Error.WriteLine("usage: StandIns router | StandIns update-site FILE [PORT]")
            Environment.Exit(2)
        End If
    End Sub

    Private Sub Router()
        ' The router never writes back. It sends no login prompt or telnet option negotiation,
        ' unlike a real telnet server, and only logs each line it receives.
        Dim listener As New TcpListener(IPAddress.Loopback, 23)
        listener.Start()
        Console.WriteLine("router: listening for telnet on 127.0.0.1:23")
        Dim session As Integer = 0
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            session += 1
            Dim number As Integer = session
            Dim worker As New Thread(Sub()
                                         Console.WriteLine("router: session " & number & " opened")
                                         Using reader As New StreamReader(client.GetStream())
                                             Dim line As String = reader.ReadLine()
                                             Do While line IsNot Nothing
                                                 Console.WriteLine("router: session " & number & " received: " & line)
                                                 line = reader.ReadLine()
                                             Loop
                                         End Using
                                         Console.WriteLine("router: session " & number & " closed")
                                     End Sub)
            worker.Start()
        Loop
    End Sub

    Private Sub UpdateSite(ByVal file As String, ByVal port As Integer)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("update-site: serving " & file & " as versions.xml on 127.0.0.1:" & port)
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream)
                Dim request As String = reader.ReadLine()
                Do While reader.ReadLine() <> ""
                Loop
                Console.WriteLine("update-site: " & request)
                Dim body As Byte() = New Byte() {}
                Dim status As String = "404 Not Found"
                ' Only the request path is checked and the Host is ignored, so a proxied request
                ' for any host whose path ends in /versions.xml gets FILE.
                If request IsNot Nothing AndAlso request.Split(" "c)(1).EndsWith("/versions.xml") Then
                    body = IO.File.ReadAllBytes(file)
                    status = "200 OK"
                End If
                Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Type: text/xml" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

End Module
