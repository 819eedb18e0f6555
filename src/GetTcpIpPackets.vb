''' <summary>
''' One captured IPv4 packet, read from its bytes: the fields of its IP header and, for TCP and
''' UDP, its ports (empty for other protocols).
''' </summary>
Public Class GetTcpIpPackets
    Public ReadOnly Time As Date = Now
    Public ReadOnly Version As Integer
    Public ReadOnly HeaderLength As Integer
    Public ReadOnly Precedence As Precedence
    Public ReadOnly Delay As Delay
    Public ReadOnly Throughput As Throughput
    Public ReadOnly Reliability As Reliability
    Public ReadOnly TotalLength As Integer
    Public ReadOnly Identification As Integer
    Public ReadOnly TimeToLive As Integer
    Public ReadOnly Protocol As Protocol
    Public ReadOnly Source As String
    Public ReadOnly Destination As String
    Public ReadOnly SourcePort As String = String.Empty
    Public ReadOnly DestinationPort As String = String.Empty
    Private ReadOnly Data As Byte()

    ''' <summary>
    ''' Reads the first Length bytes of Buffer, which start with the IP header.
    ''' </summary>
    Public Sub New(ByVal Buffer As Byte(), ByVal Length As Integer)
        Data = New Byte(Length - 1) {}
        Array.Copy(Buffer, Data, Length)
        Version = Data(0) >> 4
        HeaderLength = (Data(0) And &HF) * 4
        ' Type of service: precedence in the top three bits, then the delay, throughput and
        ' reliability bits.
        Precedence = Data(1) >> 5
        Delay = (Data(1) >> 4) And 1
        Throughput = (Data(1) >> 3) And 1
        Reliability = (Data(1) >> 2) And 1
        TotalLength = Data(2) * 256 + Data(3)
        Identification = Data(4) * 256 + Data(5)
        TimeToLive = Data(8)
        Protocol = Data(9)
        Source = String.Join(".", Data(12), Data(13), Data(14), Data(15))
        Destination = String.Join(".", Data(16), Data(17), Data(18), Data(19))
        If Protocol = Protocol.TCP OrElse Protocol = Protocol.UDP Then
            SourcePort = (Data(HeaderLength) * 256 + Data(HeaderLength + 1)).ToString
            DestinationPort = (Data(HeaderLength + 2) * 256 + Data(HeaderLength + 3)).ToString
        End If
    End Sub

    ''' <summary>
    ''' The packet's bytes as a hex dump: offset, 16 bytes in hex, the same bytes as text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim raw As New System.Text.StringBuilder
        For i As Integer = 0 To Data.Length - 1 Step 16
            Dim count As Integer = Math.Min(16, Data.Length - i)
            raw.Append(i.ToString("X4")).Append("  ").Append(BitConverter.ToString(Data, i, count).Replace("-", " ").PadRight(49))
            For j As Integer = i To i + count - 1
                If Data(j) >= 32 AndAlso Data(j) < 127 Then
                    raw.Append(ChrW(Data(j)))
                Else
                    raw.Append("."c)
                End If
            Next
            raw.AppendLine()
        Next
        Return raw.ToString
    End Function
End Class
