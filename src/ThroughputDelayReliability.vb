''' <summary>
''' The first members are zero, so unset values read as Normal.
''' </summary>
Public Enum Delay
    NormalDelay
    LowDelay
End Enum

Public Enum Throughput
    NormalThroughput
    HighThroughput
End Enum

Public Enum Reliability
    NormalReliability
    HighReliability
End Enum

''' <summary>
''' The three precedence bits of the IP header's type of service.
''' </summary>
Public Enum Precedence
    Routine
    Priority
    Immediate
    Flash
    FlashOverride
    CriticECP
    InternetworkControl
    NetworkControl
End Enum

''' <summary>
''' The IP header's protocol numbers of the packets the monitor names; others show their number.
''' </summary>
Public Enum Protocol
    ICMP = 1
    TCP = 6
    UDP = 17
End Enum
