Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Monitors one local IPv4 address: a raw IP socket bound to it in receive-all mode (SIO_RCVALL,
''' administrators only) receives every packet sent or received there, and each one is raised
''' as NewPacket on the monitor's own thread.
''' </summary>
Partial Public Class MonitorSelectedAdapters
    Public Event NewPacket(ByVal Monitor As MonitorSelectedAdapters, ByVal Packet As GetTcpIpPackets)
    Public ReadOnly IP As IPAddress
    Private mSocket As Socket

    Public Sub New(ByVal IP As IPAddress)
        Me.IP = IP
    End Sub

    ''' <summary>
    ''' Opens the socket and starts receiving; throws when the socket cannot be opened.
    ''' </summary>
    Public Sub Start()
        mSocket = New Socket(AddressFamily.InterNetwork, SocketType.Raw, ProtocolType.IP)
        mSocket.Bind(New IPEndPoint(IP, 0))
        mSocket.SetSocketOption(SocketOptionLevel.IP, SocketOptionName.HeaderIncluded, True)
        mSocket.IOControl(IOControlCode.ReceiveAll, BitConverter.GetBytes(1), New Byte(3) {})
        Dim receiver As New Thread(AddressOf Receive)
        receiver.IsBackground = True
        receiver.Start()
    End Sub

    ''' <summary>
    ''' Closing the socket ends the receiving thread.
    ''' </summary>
    Public Sub [Stop]()
        Try
            mSocket.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Receive()
        Dim buffer(65535) As Byte
        Dim length As Integer
        Do
            Try
                length = mSocket.Receive(buffer)
            Catch ex As Exception
                Exit Do
            End Try
            Try
                RaiseEvent NewPacket(Me, New GetTcpIpPackets(buffer, length))
            Catch ex As Exception
            End Try
        Loop
    End Sub
End Class
