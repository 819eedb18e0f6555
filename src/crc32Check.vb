Imports System.IO
Public Class crc32Check


    Public Function GetCRC32(ByVal sFileName As String) As String
        Try
            Dim fs As FileStream = New FileStream(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read, 8192)
            Dim CRC32Result As Integer = &HFFFFFFFF
            Dim Buffer(4096) As Byte
            Dim ReadSize As Integer = 4096
            Dim Count As Integer = fs.Read(Buffer, 0, ReadSize)
            Dim CRC32Table(256) As Integer
            Dim DWPolynomial As Integer = &HEDB88320
            Dim DWCrc As Integer
            Dim i, j As Integer
            Dim nTableIndex As Integer

            For i = 0 To 255
                DWCrc = i
                For j = 8 To 1 Step -1
                    If (DWCrc And 1) <> 0 Then
                        DWCrc = ((DWCrc And &HFFFFFFFE) \ 2&) And &H7FFFFFFF
                        DWCrc = DWCrc Xor DWPolynomial
                    Else
                        DWCrc = ((DWCrc And &HFFFFFFFE) \ 2&) And &H7FFFFFFF
                    End If
                Next j
                CRC32Table(i) = DWCrc
            Next i

            Do While (Count > 0)
                For i = 0 To Count - 1
                    nTableIndex = (CRC32Result And &HFF) Xor Buffer(i)
                    CRC32Result = ((CRC32Result And &HFFFFFF00) \ &H100) And &HFFFFFF
                    CRC32Result = CRC32Result Xor CRC32Table(nTableIndex)
                Next
                Count = fs.Read(Buffer, 0, ReadSize)
            Loop
            fs.Close()
            Return Hex(Not (CRC32Result))
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
