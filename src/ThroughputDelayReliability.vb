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
