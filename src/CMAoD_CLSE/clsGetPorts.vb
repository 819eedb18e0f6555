Namespace Global.CMAoD_CLSE
    ''' <summary>
    ''' Names the well-known service of a TCP or UDP port.
    ''' </summary>
    Public Class clsGetPorts
        Private Shared ReadOnly WellKnownPorts As String() = { _
            "7 echo", "20 ftp-data", "21 ftp", "22 ssh", "23 telnet", "25 smtp", "53 domain", "67 bootps", _
            "68 bootpc", "69 tftp", "80 http", "88 kerberos", "110 pop3", "119 nntp", "123 ntp", _
            "135 epmap", "137 netbios-ns", "138 netbios-dgm", "139 netbios-ssn", "143 imap", "161 snmp", _
            "162 snmptrap", "389 ldap", "443 https", "445 microsoft-ds", "500 isakmp", "514 syslog", _
            "993 imaps", "995 pop3s", "1433 ms-sql-s", "1900 ssdp", "3306 mysql", "3389 ms-wbt-server", _
            "5353 mdns", "8080 http-alt"}

        ''' <summary>
        ''' The service's name for a well-known port, else the port number itself.
        ''' </summary>
        Public Function IdentPort(ByVal Port As String) As String
            For Each entry As String In WellKnownPorts
                If entry.Split(" "c)(0) = Port Then Return entry.Split(" "c)(1)
            Next
            Return Port
        End Function
    End Class
End Namespace
