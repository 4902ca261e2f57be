' Stand-in for the nsoftware.IPWorks library (Telnet and Ping components), which no registry
' serves here. Only the members that LiveBox AutoReboot calls; the work is done for real by
' System.Net.
Imports System.ComponentModel
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Namespace nsoftware.IPWorks

    Public Enum TelnetFirewallTypes
        ftNone
    End Enum

    Public Class Telnet
        Inherits Component

        Private client As TcpClient

        ''' <summary>Time-out of the connection, in seconds.</summary>
        Public Property Timeout As Integer
        Public Property RemoteHost As String
        Public Property About As String
        Public Property FirewallPort As Integer
        Public Property FirewallType As TelnetFirewallTypes

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' True opens a connection to RemoteHost on the telnet port 23 within Timeout seconds, and
        ''' throws when it can't; False closes it.
        ''' </summary>
        Public Property Connected As Boolean
            Get
                Return client IsNot Nothing AndAlso client.Connected
            End Get
            Set(ByVal value As Boolean)
                If client IsNot Nothing Then client.Close()
                client = Nothing
                If value Then
                    Dim newClient As New TcpClient
                    If Not newClient.ConnectAsync(RemoteHost, 23).Wait(Timeout * 1000) Then
                        newClient.Close()
                        Throw New SocketException(CInt(SocketError.TimedOut))
                    End If
                    client = newClient
                End If
            End Set
        End Property

        ''' <summary>Sends its text as it is on the open connection; the caller ends its lines.</summary>
        Public WriteOnly Property DataToSend As String
            Set(ByVal value As String)
                Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(value)
                client.GetStream().Write(bytes, 0, bytes.Length)
            End Set
        End Property

    End Class

    Public Class Ping

        ''' <summary>Time-out of one echo, in seconds.</summary>
        Public Property Timeout As Integer
        Public Property RemoteHost As String

        ''' <summary>Sends one ICMP echo to host; throws when no reply comes.</summary>
        Public Sub PingHost(ByVal host As String)
            Using sender As New System.Net.NetworkInformation.Ping
                Dim reply As PingReply = sender.Send(host, Timeout * 1000)
                If reply.Status <> IPStatus.Success Then
                    Throw New PingException("No reply from " & host & ": " & reply.Status.ToString())
                End If
            End Using
        End Sub

    End Class

End Namespace
