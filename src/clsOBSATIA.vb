Imports System.Net
Imports System.Text
Imports System.Management
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Public Class clsOBSATIA

    Public SoftwareName As String = String.Empty
    Public SoftwarePath As String = String.Empty
    Private Computername As String = String.Empty
    Private ComputerIP As String = String.Empty
    Public CU As String = String.Empty
    Private Const obsatiaIPCall As String = "http://web.uni-marburg.de/cgi-bin/whoami"

    Public Shared Function GetRouterIpAddress(ByVal obsatiaIPCall As String) As IPAddress
        Try
            Dim wc As New WebClient
            Dim bytes As Byte() = wc.DownloadData(obsatiaIPCall)
            Dim html As String = Encoding.Default.GetString(bytes)
            Dim patt As String = "\b(?:\d{1,3}\.){3}\d{1,3}\b"
            Dim r As New Regex(patt)
            If Not r.Matches(html).Count >= 1 Then Return IPAddress.None
            Return IPAddress.Parse(r.Matches(html)(0).Value)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function readRegOrg() As String

        Try
            Return CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", ""))
        Catch
            Return "n.a."
        End Try

    End Function

    Public Function readRegOwner() As String

        Try
            Return CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", ""))
        Catch
            Return "n.a."
        End Try

    End Function

    Public Function pubip() As String
        Try
            Dim hostName As String = System.Net.Dns.GetHostName()
            Dim allTheStuff As New System.Text.StringBuilder
            SoftwareName = My.Application.Info.AssemblyName
            SoftwarePath = My.Application.Info.DirectoryPath
            Computername = My.Computer.Name
            ComputerIP = System.Net.Dns.GetHostEntry(hostName).AddressList(0).ToString()
            CU = My.User.Name.ToString
            allTheStuff.Append(Now & "%0A")
            allTheStuff.Append("Computersystem      " & ComputerIP + "%0A")
            allTheStuff.Append("Current User        " & CU + "%0A")
            allTheStuff.Append("Reg. Owner          " & readRegOwner() + "%0A")
            allTheStuff.Append("Reg. Company        " & readRegOrg() + "%0A%0A")
            allTheStuff.Append("Op. System Fullname " & My.Computer.Info.OSFullName.ToString & " %0A")
            allTheStuff.Append("Avail. Phys. Memory " & My.Computer.Info.AvailablePhysicalMemory.ToString & " %0A")
            allTheStuff.Append("Avail. virt. Memory " & My.Computer.Info.AvailableVirtualMemory.ToString & " %0A")
            allTheStuff.Append("Op. System Fullname " & My.Computer.Info.OSFullName.ToString & " %0A")
            allTheStuff.Append("Op. System Paltform " & My.Computer.Info.OSPlatform.ToString & " %0A")

            Dim routerIp As IPAddress = clsOBSATIA.GetRouterIpAddress(obsatiaIPCall)
            ' No answer is reported as no address, as a page without one is.
            If routerIp Is Nothing Then routerIp = IPAddress.None
            Dim machineIp As IPAddress = Net.Dns.GetHostEntry(Environment.MachineName).AddressList(0)
            If routerIp.Equals(machineIp) Then
                allTheStuff.Append("Machine is directly connected to the internet%0A")
                allTheStuff.Append("Static IP Address : " & machineIp.ToString & "%0A")
            Else
                allTheStuff.Append("Your machine is configured behind a router%0A")
                allTheStuff.Append("Machine's static IP Address : " & machineIp.ToString & "%0A")
                allTheStuff.Append("Router's  public IP Address : " & routerIp.ToString & "%0A")
            End If
            Return allTheStuff.ToString()

        Catch ex As Exception
            Return ""
        End Try

    End Function

End Class
