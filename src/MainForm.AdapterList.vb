Imports System.Management
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the search order of the adapter whose cut Caption equals Adapter, joined with " / ",
    ''' so two servers give "a / b". Each call queries every adapter again. With no match the result
    ''' stays empty, and if several adapters share the cut Caption the last one wins because the
    ''' loop never exits early.
    ''' </summary>
    Private Function GetDNSServerSearchOrder(ByVal Adapter As String) As String

        Dim objMC As ManagementClass
        Dim objMO As ManagementObject
        Dim objectCollection As ManagementObjectCollection
        Dim AdapterTemp, result As String
        result = String.Empty
        ' Delegate an object link to the CIM repository class
        objMC = New ManagementClass("Win32_NetworkAdapterConfiguration")
        objectCollection = objMC.GetInstances()
        ' Browse through the object instances in the collection.
        ' Note: We're not dealing with the collection as with an array of objects,
        '       because the CIM interface does not guarantee random access to the collection.
        '       Thus, we use the collection's enumerator to browse through it.
        For Each objMO In objectCollection

            ' Caption is cut after its first 11 characters, and the rest is the key compared with
            ' Adapter. A Caption shorter than 11 characters throws ArgumentOutOfRangeException,
            ' and a missing Caption throws NullReferenceException. Every lookup must cut the
            ' Caption the same way, or no adapter will match.
            AdapterTemp = objMO("Caption").ToString.Substring(11)

            If AdapterTemp = Adapter Then
                ' Exceptions from Join here are not caught in this method; the caller turns them
                ' into "n.a.".
                result = Join(objMO("DNSServerSearchOrder"), " / ")
            End If
        Next
        Return result
    End Function
    Private Function GetTcpWindowSize(ByVal Adapter As String) As String

        Dim objMC As ManagementClass
        Dim objMO As ManagementObject
        Dim objectCollection As ManagementObjectCollection
        Dim AdapterTemp, result As String
        result = String.Empty
        ' Delegate an object link to the CIM repository class
        objMC = New ManagementClass("Win32_NetworkAdapterConfiguration")
        objectCollection = objMC.GetInstances()
        ' Browse through the object instances in the collection.
        ' Note: We're not dealing with the collection as with an array of objects,
        '       because the CIM interface does not guarantee random access to the collection.
        '       Thus, we use the collection's enumerator to browse through it.
        For Each objMO In objectCollection

            AdapterTemp = objMO("Caption").ToString.Substring(11)

            If AdapterTemp = Adapter Then
                ' The assignment relies on late conversion of the property value to String.
                result = objMO("TcpWindowSize")
            End If
        Next
        Return result
    End Function
    Private Function GetDNSEnabledForWINSResolution(ByVal Adapter As String) As String

        Dim objMC As ManagementClass
        Dim objMO As ManagementObject
        Dim objectCollection As ManagementObjectCollection
        Dim AdapterTemp, result As String
        result = String.Empty
        ' Delegate an object link to the CIM repository class
        objMC = New ManagementClass("Win32_NetworkAdapterConfiguration")
        objectCollection = objMC.GetInstances()
        ' Browse through the object instances in the collection.
        ' Note: We're not dealing with the collection as with an array of objects,
        '       because the CIM interface does not guarantee random access to the collection.
        '       Thus, we use the collection's enumerator to browse through it.
        For Each objMO In objectCollection

            AdapterTemp = objMO("Caption").ToString.Substring(11)

            If AdapterTemp = Adapter Then
                result = objMO("DNSEnabledForWINSResolution")
            End If
        Next
        Return result
    End Function
    Private Function GetDomainDNSRegistrationEnabled(ByVal Adapter As String) As String

        Dim objMC As ManagementClass
        Dim objMO As ManagementObject
        Dim objectCollection As ManagementObjectCollection
        Dim AdapterTemp, result As String
        result = String.Empty
        ' Delegate an object link to the CIM repository class
        objMC = New ManagementClass("Win32_NetworkAdapterConfiguration")
        objectCollection = objMC.GetInstances()
        ' Browse through the object instances in the collection.
        ' Note: We're not dealing with the collection as with an array of objects,
        '       because the CIM interface does not guarantee random access to the collection.
        '       Thus, we use the collection's enumerator to browse through it.
        For Each objMO In objectCollection

            AdapterTemp = objMO("Caption").ToString.Substring(11)

            If AdapterTemp = Adapter Then
                result = objMO("DomainDNSRegistrationEnabled")
            End If
        Next
        Return result
    End Function
    Private Function GetDNSDomain(ByVal Adapter As String) As String

        Dim objMC As ManagementClass
        Dim objMO As ManagementObject
        Dim objectCollection As ManagementObjectCollection
        Dim AdapterTemp, result As String
        result = String.Empty
        ' Delegate an object link to the CIM repository class
        objMC = New ManagementClass("Win32_NetworkAdapterConfiguration")
        objectCollection = objMC.GetInstances()
        ' Browse through the object instances in the collection.
        ' Note: We're not dealing with the collection as with an array of objects,
        '       because the CIM interface does not guarantee random access to the collection.
        '       Thus, we use the collection's enumerator to browse through it.
        For Each objMO In objectCollection

            AdapterTemp = objMO("Caption").ToString.Substring(11)

            If AdapterTemp = Adapter Then
                result = objMO("DNSDomain")
            End If
        Next

        Return result
    End Function
    ''' <summary>
    ''' Unlike the other helpers, this one catches its own errors.
    ''' </summary>
    Private Function GetForwardBufferMemory(ByVal Adapter As String) As String
        Try
            Dim objMC As ManagementClass
            Dim objMO As ManagementObject
            Dim objMOC As ManagementObjectCollection

            ' Delegate an object link to the CIM repository class
            objMC = New ManagementClass("Win32_NetworkAdapterConfiguration")
            objMOC = objMC.GetInstances()
            ' Browse through the object instances in the collection.
            ' Note: We're not dealing with the collection as with an array of objects,
            '       because the CIM interface does not guarantee random access to the collection.
            '       Thus, we use the collection's enumerator to browse through it.

            Dim Result As String = String.Empty
            For Each objMO In objMOC
                Dim AdapterTemp As String = objMO("Caption").ToString.Substring(11)

                If (AdapterTemp = Adapter) Then
                    Result = objMO("ForwardBufferMemory")
                End If
            Next
            Return Result


        Catch ex As Exception
            ' Errors become "n.a." rather than an exception, as the caller's Catch would give.
            Return "n.a."
        End Try
    End Function
    ''' <summary>
    ''' Adds one row per adapter configuration, whether IP is enabled or not. Every field comes from
    ''' a helper that queries all adapters again, so the work grows with the square of the adapter
    ''' count.
    ''' </summary>
    Private Sub FillAllNetworkAdapters()
        Dim objMC As ManagementClass
        Dim objMO As ManagementObject
        Dim objMOC As ManagementObjectCollection

        ' Delegate an object link to the CIM repository class
        objMC = New ManagementClass("Win32_NetworkAdapterConfiguration")
        objMOC = objMC.GetInstances()
        ' Browse through the object instances in the collection.
        ' Note: We're not dealing with the collection as with an array of objects,
        '       because the CIM interface does not guarantee random access to the collection.
        '       Thus, we use the collection's enumerator to browse through it.
        For Each objMO In objMOC
            ' This key must be built exactly as in the Get helpers, because each helper finds the
            ' adapter again by comparing the same cut Caption.
            Dim AdapterTemp As String = objMO("Caption").ToString.Substring(11)
            Dim BoxMACAddress, BoxIPAddress, BoxSubNet, BoxGateway As String
            Dim BoxDHCPEnabled, BoxDHCPServer, BoxPrimWINS, BoxSecWINs, BoxDNSServerSearchOrder, BoxTcpWindowSize As String
            Dim BoxDNSEnabledForWINSResolution, BoxDomainDNSRegistrationEnabled, BoxForwardBufferMemory As String

            Dim newLVI As New ListViewItem(AdapterTemp)

            ' Each value has its own Try, so one failing lookup writes "n.a." in its own cell and
            ' the rest of the row still fills.
            Try
                BoxMACAddress = GetMACAddress(AdapterTemp)
            Catch ex As Exception
                BoxMACAddress = "n.a."
            End Try

            Try
                BoxIPAddress = GetIPAddress(AdapterTemp)
            Catch ex As Exception
                BoxIPAddress = "n.a."
            End Try
            Try
                BoxSubNet = GetSubNet(AdapterTemp)
            Catch ex As Exception
                BoxSubNet = "n.a."
            End Try
            Try
                BoxGateway = GetGateway(AdapterTemp)
            Catch ex As Exception
                BoxGateway = "n.a."
            End Try
            Try
                BoxDHCPEnabled = GetDHCP(AdapterTemp)
            Catch ex As Exception
                BoxDHCPEnabled = "n.a."
            End Try
            Try
                BoxDHCPServer = GetDHCPServer(AdapterTemp)
            Catch ex As Exception
                BoxDHCPServer = "n.a."
            End Try
            Try
                BoxPrimWINS = GetPrimWins(AdapterTemp)
            Catch ex As Exception
                BoxPrimWINS = "n.a."
            End Try
            Try
                BoxSecWINs = GetSecWins(AdapterTemp)
            Catch ex As Exception
                BoxSecWINs = "n.a."
            End Try
            Try
                BoxDNSServerSearchOrder = GetDNSServerSearchOrder(AdapterTemp)
            Catch ex As Exception
                BoxDNSServerSearchOrder = "n.a."
            End Try
            Try
                BoxTcpWindowSize = GetTcpWindowSize(AdapterTemp)
            Catch ex As Exception
                BoxTcpWindowSize = "n.a."
            End Try
            Try
                BoxDNSEnabledForWINSResolution = GetDNSEnabledForWINSResolution(AdapterTemp)
            Catch ex As Exception
                BoxDNSEnabledForWINSResolution = "n.a."
            End Try
            Try
                BoxDomainDNSRegistrationEnabled = GetDomainDNSRegistrationEnabled(AdapterTemp)
            Catch ex As Exception
                BoxDomainDNSRegistrationEnabled = "n.a."
            End Try
            Try
                BoxForwardBufferMemory = GetForwardBufferMemory(AdapterTemp)
            Catch ex As Exception
                BoxForwardBufferMemory = "n.a."
            End Try

            ' The order of these subitems decides which column each value appears under. Add or
            ' move values only together with the ListView columns.
            newLVI.SubItems.Add(BoxMACAddress)
            newLVI.SubItems.Add(BoxIPAddress)
            newLVI.SubItems.Add(BoxSubNet)
            newLVI.SubItems.Add(BoxGateway)
            newLVI.SubItems.Add(BoxDHCPEnabled)
            newLVI.SubItems.Add(BoxDHCPServer)
            newLVI.SubItems.Add(BoxPrimWINS)
            newLVI.SubItems.Add(BoxSecWINs)
            newLVI.SubItems.Add(BoxDNSServerSearchOrder)
            newLVI.SubItems.Add(BoxTcpWindowSize)
            newLVI.SubItems.Add(BoxDNSEnabledForWINSResolution)
            newLVI.SubItems.Add(BoxDomainDNSRegistrationEnabled)
            newLVI.SubItems.Add(BoxForwardBufferMemory)
            ListView1.Items.Add(newLVI)
            ' The loop runs on the UI thread, so repainting after each row lets rows appear while
            ' the slow WMI lookups continue.
            Me.Refresh()
        Next
    End Sub
    Private Sub FillNetworkAdapters()
        Dim objMC As ManagementClass
        Dim objMO As ManagementObject
        Dim objMOC As ManagementObjectCollection

        ' Delegate an object link to the CIM repository class
        objMC = New ManagementClass("Win32_NetworkAdapterConfiguration")
        objMOC = objMC.GetInstances()

        ' Browse through the object instances in the collection and
        ' check if there is an active IP connection.
        ' Note: We're not dealing with the collection as with an array of objects,
        '       because the CIM interface does not guarantee random access to the collection.
        '       Thus, we use the collection's enumerator to browse through it.
        For Each objMO In objMOC
            ' Only adapters with IP enabled get a row; apart from that, this matches
            ' FillAllNetworkAdapters.
            If (objMO("IPEnabled") = True) Then
                Dim AdapterTemp As String = objMO("Caption").ToString.Substring(11)
                Dim BoxMACAddress, BoxIPAddress, BoxSubNet, BoxGateway As String
                Dim BoxDHCPEnabled, BoxDHCPServer, BoxPrimWINS, BoxSecWINs, BoxDNSServerSearchOrder, BoxTcpWindowSize As String
                Dim BoxDNSEnabledForWINSResolution, BoxDomainDNSRegistrationEnabled, BoxForwardBufferMemory As String

                Dim newLVI As New ListViewItem(AdapterTemp)

                Try
                    BoxMACAddress = GetMACAddress(AdapterTemp)
                Catch ex As Exception
                    BoxMACAddress = "n.a."
                End Try

                Try
                    BoxIPAddress = GetIPAddress(AdapterTemp)
                Catch ex As Exception
                    BoxIPAddress = "n.a."
                End Try
                Try
                    BoxSubNet = GetSubNet(AdapterTemp)
                Catch ex As Exception
                    BoxSubNet = "n.a."
                End Try
                Try
                    BoxGateway = GetGateway(AdapterTemp)
                Catch ex As Exception
                    BoxGateway = "n.a."
                End Try
                Try
                    BoxDHCPEnabled = GetDHCP(AdapterTemp)
                Catch ex As Exception
                    BoxDHCPEnabled = "n.a."
                End Try
                Try
                    BoxDHCPServer = GetDHCPServer(AdapterTemp)
                Catch ex As Exception
                    BoxDHCPServer = "n.a."
                End Try
                Try
                    BoxPrimWINS = GetPrimWins(AdapterTemp)
                Catch ex As Exception
                    BoxPrimWINS = "n.a."
                End Try
                Try
                    BoxSecWINs = GetSecWins(AdapterTemp)
                Catch ex As Exception
                    BoxSecWINs = "n.a."
                End Try
                Try
                    BoxDNSServerSearchOrder = GetDNSServerSearchOrder(AdapterTemp)
                Catch ex As Exception
                    BoxDNSServerSearchOrder = "n.a."
                End Try
                Try
                    BoxTcpWindowSize = GetTcpWindowSize(AdapterTemp)
                Catch ex As Exception
                    BoxTcpWindowSize = "n.a."
                End Try
                Try
                    BoxDNSEnabledForWINSResolution = GetDNSEnabledForWINSResolution(AdapterTemp)
                Catch ex As Exception
                    BoxDNSEnabledForWINSResolution = "n.a."
                End Try
                Try
                    BoxDomainDNSRegistrationEnabled = GetDomainDNSRegistrationEnabled(AdapterTemp)
                Catch ex As Exception
                    BoxDomainDNSRegistrationEnabled = "n.a."
                End Try
                Try
                    BoxForwardBufferMemory = GetForwardBufferMemory(AdapterTemp)
                Catch ex As Exception
                    BoxForwardBufferMemory = "n.a."
                End Try

                newLVI.SubItems.Add(BoxMACAddress)
                newLVI.SubItems.Add(BoxIPAddress)
                newLVI.SubItems.Add(BoxSubNet)
                newLVI.SubItems.Add(BoxGateway)
                newLVI.SubItems.Add(BoxDHCPEnabled)
                newLVI.SubItems.Add(BoxDHCPServer)
                newLVI.SubItems.Add(BoxPrimWINS)
                newLVI.SubItems.Add(BoxSecWINs)
                newLVI.SubItems.Add(BoxDNSServerSearchOrder)
                newLVI.SubItems.Add(BoxTcpWindowSize)
                newLVI.SubItems.Add(BoxDNSEnabledForWINSResolution)
                newLVI.SubItems.Add(BoxDomainDNSRegistrationEnabled)
                newLVI.SubItems.Add(BoxForwardBufferMemory)
                ListView1.Items.Add(newLVI)
                Me.Refresh()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds a text block of a header line, a blank line, then one address per line, so two
    ''' addresses give four lines. The late-bound calls on Object here need Option Strict Off.
    ''' </summary>
    Public Function ListAllIp4System() As String
        Dim strObjlist As Object, srvObj As Object
        Dim iLoop As Integer
        Dim lVarLoop As Object
        Dim strReturn As String

        Dim strComputer As String = System.Environment.MachineName
        'Connect to CIM with impersonationLevel=impersonate
        srvObj = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & strComputer & "\root\cimv2")
        'Query for all Ip-Enabled Network Adapters
        strObjlist = srvObj.ExecQuery("Select * from Win32_NetworkAdapterConfiguration Where IPEnabled=TRUE")

        'Header
        strReturn = "IP-Addresses for this System" + ControlChars.CrLf + ControlChars.CrLf

        'Iterate through all IP-Enabled network adapters and their IP-Addresses
        For Each lVarLoop In strObjlist

            ' LBound and UBound need IPAddress to be an array. If it is Nothing this throws, and
            ' with no Try here the exception reaches the caller.
            For iLoop = LBound(lVarLoop.IPAddress) To UBound(lVarLoop.IPAddress)
                strReturn = strReturn & lVarLoop.IPAddress(iLoop) & ControlChars.CrLf
            Next

        Next
        Return (strReturn)
    End Function
End Class
