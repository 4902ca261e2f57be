''' <summary>
''' Reboots a remote device over telnet and checks connectivity by pinging three hosts, each on a
''' thread-pool worker, and reports outcomes through events. BeginReboot raises OnStartReboot, then
''' runs startReboot through a delegate's BeginInvoke, and its completion callback EndReboot raises
''' OnEndReboot with TelnetSuccess. BeginPing runs startPing the same way, and EndPing raises
''' OnEndPing with Connected. Results pass from worker to callback only through the shared Connected
''' and TelnetSuccess fields, and both end events fire on the worker thread rather than the
''' caller's.
''' </summary>
Public Class clReboot

    ''' <summary>
    ''' Connected starts True in the constructor, so it reads as reachable until a ping pass finds
    ''' all three hosts down.
    ''' </summary>
    Dim Connected, TelnetSuccess As Boolean

    Private mySettings As New HCAppConfig.AppConfig
    Private telnet As New nsoftware.IPWorks.Telnet
    Private Ping1 As New nsoftware.IPWorks.Ping
    Private Ping2 As New nsoftware.IPWorks.Ping
    Private Ping3 As New nsoftware.IPWorks.Ping

    Public Event OnEndPing(ByVal Connected As Boolean)
    Public Event OnStartPing()
    Public Event OnEndReboot(ByVal telnetsuccess As Boolean)
    Public Event OnStartReboot()

    Public Sub New(ByVal pingTimeOut As Integer, ByVal telnetTimeOut As Integer)

        Ping1.Timeout = pingTimeOut
        Ping2.Timeout = pingTimeOut
        Ping3.Timeout = pingTimeOut
        telnet.Timeout = telnetTimeOut
        Connected = True

    End Sub


    'reboot

    Private Delegate Sub DStartReboot(ByVal remoteHost As String, ByVal user As String, ByVal password As String)

    Private Sub startReboot(ByVal remoteHost As String, ByVal user As String, ByVal password As String)
        Try
            ' When a session is already open, this call only closes it and leaves TelnetSuccess
            ' unchanged, so OnEndReboot repeats the previous outcome.
            If Not telnet.Connected Then

                telnet.RemoteHost = remoteHost
                telnet.Connected = True
                ' User, password and reboot go out one second apart, each as a line ended by CR LF,
                ' so a session holds its worker thread about four seconds.
                Threading.Thread.Sleep(1000)
                telnet.DataToSend = user & vbCrLf
                Threading.Thread.Sleep(1000)
                telnet.DataToSend = password & vbCrLf
                Threading.Thread.Sleep(1000)
                telnet.DataToSend = "reboot" & vbCrLf
                Threading.Thread.Sleep(1000)
                telnet.Connected = False
                TelnetSuccess = True

            Else
                telnet.Connected = False
            End If
        Catch
            ' Any exception while connecting or sending reports failure, and closes the session so
            ' that the next reboot connects again.
            TelnetSuccess = False
            telnet.Connected = False
        End Try
    End Sub

    Public Sub BeginReboot(ByVal remoteHost As String, ByVal user As String, ByVal password As String)
        Dim d As New DStartReboot(AddressOf startReboot)
        RaiseEvent OnStartReboot()
        ' startReboot catches its own exceptions, so EndReboot runs after every attempt.
        d.BeginInvoke(remoteHost, user, password, AddressOf EndReboot, Nothing)
    End Sub

    Private Sub EndReboot(ByVal ar As IAsyncResult)
        RaiseEvent OnEndReboot(TelnetSuccess)
    End Sub

    'ping

    Private Delegate Sub DStartPing(ByVal site1 As String, ByVal site2 As String, ByVal site3 As String)

    ''' <summary>
    ''' Connected is cleared only when all three hosts fail. For example, if site1 fails, site2
    ''' answers and site3 fails, Connected stays True. Each try overwrites the initial True values.
    ''' </summary>
    Private Sub startPing(ByVal site1 As String, ByVal site2 As String, ByVal site3 As String)
        Dim Success1, Success2, Success3 As Boolean
        Success1 = True
        Success2 = True
        Success3 = True

        Try
            Ping1.RemoteHost = site1
            ' A failed or timed-out ping throws, which marks that host unreachable without
            ' stopping the checks on the other hosts.
            Ping1.PingHost(Ping1.RemoteHost)
            Success1 = True
        Catch ex As Exception
            Success1 = False
        End Try

        Try
            Ping2.RemoteHost = site2
            Ping2.PingHost(Ping2.RemoteHost)
            Success2 = True
        Catch ex As Exception
            Success2 = False
        End Try

        Try
            Ping3.RemoteHost = site3
            Ping3.PingHost(Ping3.RemoteHost)
            Success3 = True
        Catch ex As Exception
            Success3 = False
        End Try

        If Success1 = False And Success2 = False And Success3 = False Then
            Connected = False
        Else
            Connected = True
        End If
    End Sub

    Public Sub BeginPing(ByVal site1 As String, ByVal site2 As String, ByVal site3 As String)
        Dim d As New DStartPing(AddressOf startPing)
        d.BeginInvoke(site1, site2, site3, AddressOf EndPing, Nothing)
    End Sub

    Private Sub EndPing(ByVal ar As IAsyncResult)
        RaiseEvent OnEndPing(Connected)
    End Sub

End Class
