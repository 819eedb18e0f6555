Imports System.Net
Imports System.Net.NetworkInformation

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The chosen interface's addresses with their types, its DNS suffix, counters, speed, status
    ''' and multicast support, read anew each time. ReportNetworkAddressChanged calls it again when
    ''' an address changes.
    ''' </summary>
    Private Sub networkInterfacesCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles networkInterfacesCombo.SelectedIndexChanged
        Try
            vsNetworkInterfaces = NetworkInterface.GetAllNetworkInterfaces()
            vsCurrentInterface = vsNetworkInterfaces(networkInterfacesCombo.SelectedIndex)
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            Dim ipProperties As IPInterfaceProperties = vsCurrentInterface.GetIPProperties()
            addressInfoListView.Items.Clear()
            For Each ua As UnicastIPAddressInformation In ipProperties.UnicastAddresses
                addressInfoListView.Items.Add(ua.Address.ToString).SubItems.Add("Unicast")
            Next
            For Each ma As MulticastIPAddressInformation In ipProperties.MulticastAddresses
                addressInfoListView.Items.Add(ma.Address.ToString).SubItems.Add("Multicast")
            Next
            For Each aa As IPAddressInformation In ipProperties.AnycastAddresses
                addressInfoListView.Items.Add(aa.Address.ToString).SubItems.Add("Anycast")
            Next
            For Each dns As IPAddress In ipProperties.DnsAddresses
                addressInfoListView.Items.Add(dns.ToString).SubItems.Add("DNS Server")
            Next
            For Each ga As GatewayIPAddressInformation In ipProperties.GatewayAddresses
                addressInfoListView.Items.Add(ga.Address.ToString).SubItems.Add("Gateway")
            Next
            dnsSuffixLabel.Text = ipProperties.DnsSuffix
        Catch ex As Exception
        End Try

        Try
            Dim statistics As IPv4InterfaceStatistics = vsCurrentInterface.GetIPv4Statistics()
            bytesSentText.Text = statistics.BytesSent.ToString("N0")
            bytesReceivedText.Text = statistics.BytesReceived.ToString("N0")
        Catch ex As Exception
        End Try

        Try
            speedText.Text = vsCurrentInterface.Speed.ToString("N0") & " bit/s"
            operationalStatusText.Text = vsCurrentInterface.OperationalStatus.ToString
            If vsCurrentInterface.SupportsMulticast = True Then
                supportsMulticastText.Text = "Yes"
            Else
                supportsMulticastText.Text = "No"
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks the chosen server for the public address and lists it beside this machine's own. The
    ''' designer's Text selects the first server while the form is built; nothing is asked before
    ''' the window exists.
    ''' </summary>
    Private Sub comboWhoAmIInfo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboWhoAmIInfo.SelectedIndexChanged
        If Not Me.IsHandleCreated Then Exit Sub
        Dim routerIp As IPAddress = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            lvPublicIP.Items.Clear()
            ' Nothing when the server cannot be reached, IPAddress.None when its page holds no address.
            routerIp = clsOBSATIA.GetRouterIpAddress(comboWhoAmIInfo.SelectedItem.ToString)
        Catch ex As Exception
        End Try

        Try
            If routerIp Is Nothing OrElse routerIp.Equals(IPAddress.None) Then
                lvPublicIP.Items.Add("Public IP-Address").SubItems.Add("no address received")
            Else
                lvPublicIP.Items.Add("Public IP-Address").SubItems.Add(routerIp.ToString)
            End If
            For Each machineIp As IPAddress In Dns.GetHostEntry(Environment.MachineName).AddressList
                If machineIp.AddressFamily = Sockets.AddressFamily.InterNetwork Then
                    lvPublicIP.Items.Add("Machine's IP-Address").SubItems.Add(machineIp.ToString)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
