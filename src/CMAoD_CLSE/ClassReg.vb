Namespace Global.CMAoD_CLSE
    ''' <summary>
    ''' Registers this host's licence through clsSerial, as the program keeps it in the registry.
    ''' </summary>
    Public Class ClassReg
        ''' <summary>
        ''' Where the host has no licence entry yet, writes the first-start date and the serial.
        ''' An entry that is already there is left as it is.
        ''' </summary>
        Public Sub NewLic2Host()
            Try
                Dim cSerial As New Global.CMAoD_2009.clsSerial
                If cSerial.ReadFirstStart(Global.CMAoD_2009.My.Application.Info.ProductName) = "" Then
                    cSerial.WritefirstStart(Global.CMAoD_2009.My.Application.Info.ProductName, Now)
                End If
                If cSerial.ReadSerial(Global.CMAoD_2009.My.Application.Info.ProductName) = "" Then
                    cSerial.WriteSerial(Global.CMAoD_2009.My.Application.Info.ProductName, "")
                End If
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
