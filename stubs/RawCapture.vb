' Stand-in for Windows' receive-all raw IP socket (System.Net.Sockets.Socket with SIO_RCVALL),
' used by MonitorSelectedAdapters. Linux/Mono refuses receive-all, and a raw socket for "IP"
' receives nothing; raw sockets for TCP, UDP and ICMP (root only) each receive whole IPv4 packets,
' IP header included, of their protocol. This nested class is found inside MonitorSelectedAdapters
' before System.Net.Sockets.Socket, so the monitor's own file stays as on Windows.
' Unlike receive-all, it sees only packets addressed to the bound address (on 127.0.0.1 that is
' both ends of the traffic). Mono's Windows Forms wakes its X11 message loop through a TCP connection
' on 127.0.0.1 that Windows does not have; its packets are left out, or every packet shown would wake
' the loop and bring another one.
Imports System.Net
Imports System.Net.Sockets

Partial Public Class MonitorSelectedAdapters
    Private Class Socket
        Private ReadOnly mSockets As New List(Of Global.System.Net.Sockets.Socket)
        Private ReadOnly mWakePorts As New List(Of Integer)

        Public Sub New(ByVal Family As AddressFamily, ByVal Type As SocketType, ByVal Protocol As ProtocolType)
            For Each p As ProtocolType In New ProtocolType() {ProtocolType.Tcp, ProtocolType.Udp, ProtocolType.Icmp}
                mSockets.Add(New Global.System.Net.Sockets.Socket(Family, Type, p))
            Next
            Try
                Dim wake As Global.System.Net.Sockets.Socket = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("wake", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
                mWakePorts.Add(CType(wake.LocalEndPoint, IPEndPoint).Port)
                mWakePorts.Add(CType(wake.RemoteEndPoint, IPEndPoint).Port)
            Catch ex As Exception
            End Try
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
                If ready.Count > 0 Then
                    Dim length As Integer = ready(0).Receive(Buffer)
                    Dim ihl As Integer = (Buffer(0) And 15) * 4
                    If Buffer(9) <> Protocol.TCP OrElse Not mWakePorts.Contains(Buffer(ihl) * 256 + Buffer(ihl + 1)) OrElse Not mWakePorts.Contains(Buffer(ihl + 2) * 256 + Buffer(ihl + 3)) Then Return length
                End If
            Loop
        End Function

        Public Sub Close()
            For Each s As Global.System.Net.Sockets.Socket In mSockets
                s.Close()
            Next
        End Sub
    End Class
End Class
