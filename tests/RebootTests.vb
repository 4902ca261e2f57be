Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>clReboot as frmMain uses it: Begin calls, answered by End events.</summary>
Public Class RebootTests

    ''' <summary>
    ''' The handler is attached before BeginReboot so a result raised at once, on any thread, is not
    ''' missed. WaitFor returns the success flag, or fails after 30 s.
    ''' </summary>
    Private Function Reboot(ByVal host As String) As Boolean
        Dim watch As New LiveBox_AutoReboot.clReboot(5, 5)
        Return WaitFor(Of Boolean)(Sub(report)
                                       AddHandler watch.OnEndReboot, Sub(success) report(success)
                                       watch.BeginReboot(host, "root", "1234")
                                   End Sub)
    End Function

    Private Function Ping(ByVal site1 As String, ByVal site2 As String, ByVal site3 As String) As Boolean
        Dim watch As New LiveBox_AutoReboot.clReboot(5, 5)
        Return WaitFor(Of Boolean)(Sub(report)
                                       AddHandler watch.OnEndPing, Sub(connected) report(connected)
                                       watch.BeginPing(site1, site2, site3)
                                   End Sub)
    End Function

    <Fact>
    Public Sub RebootSendsTheRootCredentialsThenRebootToTheRouter()
        ' The test itself plays the router on loopback port 23. Starting the listener fails if
        ' another server, such as StandIns router, already holds the port.
        Dim router As New TcpListener(IPAddress.Loopback, 23)
        router.Start()
        Try
            ' ReadToEnd returns only when the client closes the connection, so reading Result also
            ' requires the reboot to end its session.
            Dim received = Task.Run(Function()
                                        Using client As TcpClient = router.AcceptTcpClient(), reader As New StreamReader(client.GetStream())
                                            Return reader.ReadToEnd()
                                        End Using
                                    End Function)
            Assert.True(Reboot("127.0.0.1"))
            ' Each of the three lines must end in CRLF, and nothing else may be sent.
            Assert.Equal("root" & vbCrLf & "1234" & vbCrLf & "reboot" & vbCrLf, received.Result)
        Finally
            router.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ARouterThatCannotBeReachedFailsTheReboot()
        ' Names under .invalid never resolve, so the connection fails and OnEndReboot reports
        ' False.
        Assert.False(Reboot("router.invalid"))
    End Sub

    <Fact>
    Public Sub TheLinkIsDownOnlyWhenNoSiteAnswers()
        ' One answering site among the three is enough to count the link as up.
        Assert.True(Ping("a.invalid", "b.invalid", "127.0.0.1"))
        Assert.False(Ping("a.invalid", "b.invalid", "c.invalid"))
    End Sub

End Class
