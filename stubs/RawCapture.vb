' Stand-in for Windows' receive-all raw IP socket (System.Net.Sockets.Socket with SIO_RCVALL),
' used by MonitorSelectedAdapters. Linux/Mono refuses receive-all, and a raw socket for "IP"
' receives nothing; raw sockets for TCP, UDP and ICMP (root only) each receive whole IPv4 packets,
' IP header included, of their protocol. This nested class is found inside MonitorSelectedAdapters
' before System.Net.Sockets.Socket, so the monitor's own file stays as on Windows.
' Unlike receive-all, it sees only packets addressed to the bound address (on 127.0.0.1 that is
' both ends of the traffic).
Imports System.Net
Imports System.Net.Sockets

Partial Public Class MonitorSelectedAdapters
    Private Class Socket
        Private ReadOnly mSockets As New List(Of Global.System.Net.Sockets.Socket)

        Public Sub New(ByVal Family As AddressFamily, ByVal Type As SocketType, ByVal Protocol As ProtocolType)
            For Each p As ProtocolType In New ProtocolType() {ProtocolType.Tcp, ProtocolType.Udp, ProtocolType.Icmp}
                mSockets.Add(New Global.System.Net.Sockets.Socket(Family, Type, p))
            Next
        End Sub

        Public Sub Bind(ByVal LocalEP As EndPoint)
            For Each s As Global.System.Net.Sockets.Socket In mSockets
                s.Bind(LocalEP)
            Next
        End Sub

        ' IP_HDRINCL concerns sending only; these sockets receive the IP header anyway.
        Public Sub SetSocketOption(ByVal Level As SocketOptionLevel, ByVal Name As SocketOptionName, ByVal Value As Boolean)
        End Sub

        ' Receive-all: the three sockets together receive what it would.
        Public Function IOControl(ByVal Code As IOControlCode, ByVal InValue As Byte(), ByVal OutValue As Byte()) As Integer
            Return 0
        End Function

        ' The next packet of any of the three; waits in short steps so that Close ends it.
        Public Function Receive(ByVal Buffer As Byte()) As Integer
            Do
                Dim ready As New List(Of Global.System.Net.Sockets.Socket)(mSockets)
                Global.System.Net.Sockets.Socket.Select(ready, Nothing, Nothing, 200000)
                If ready.Count > 0 Then Return ready(0).Receive(Buffer)
            Loop
        End Function

        Public Sub Close()
            For Each s As Global.System.Net.Sockets.Socket In mSockets
                s.Close()
            Next
        End Sub
    End Class
End Class
