Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

' Configuration Information tab: interface details and the public IP query.
Public Class ConfigTests
    Private Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ' Answers every request on 127.0.0.1 with the given page, in the background.
    Private Shared Function Serve(ByVal page As Func(Of HttpListenerRequest, String)) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & FreePort() & "/")
        listener.Start()
        Threading.Tasks.Task.Run(Sub()
                                     Try
                                         Do
                                             Dim context As HttpListenerContext = listener.GetContext()
                                             Dim answer As Byte() = Text.Encoding.ASCII.GetBytes(page(context.Request))
                                             context.Response.OutputStream.Write(answer, 0, answer.Length)
                                             context.Response.Close()
                                         Loop
                                     Catch ex As Exception
                                     End Try
                                 End Sub)
        Return listener
    End Function

    Private Shared Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text).ToArray
    End Function

    <Fact>
    Public Sub ChosenInterfaceShowsItsAddressesAndCounters()
        Using frm As New MainForm
            ' Counted from before Load: lo may be the interface that Load already shows.
            Dim lo As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces.First(Function(n) n.Description = "lo")
            Dim sentBefore As Long = lo.GetIPv4Statistics.BytesSent
            frm.Show()
            frm.networkInterfacesCombo.SelectedIndex = frm.networkInterfacesCombo.Items.IndexOf("lo")
            Dim sentAfter As Long = lo.GetIPv4Statistics.BytesSent
            Dim shown As String() = Rows(frm.addressInfoListView)
            Assert.Contains("127.0.0.1=Unicast", shown)
            For Each dns As IPAddress In lo.GetIPProperties.DnsAddresses
                Assert.Contains(dns.ToString & "=DNS Server", shown)
            Next
            Dim sent As Long = Long.Parse(frm.bytesSentText.Text, Globalization.NumberStyles.AllowThousands)
            Assert.InRange(sent, sentBefore, sentAfter)
            Assert.Equal(lo.OperationalStatus.ToString, frm.operationalStatusText.Text)
            Assert.Equal(IIf(lo.SupportsMulticast, "Yes", "No"), frm.supportsMulticastText.Text)
            Assert.StartsWith(lo.Speed.ToString("N0"), frm.speedText.Text)

            ' Another interface replaces the list instead of adding to it.
            Dim other As Integer = IIf(frm.networkInterfacesCombo.SelectedIndex = 0, 1, 0)
            frm.networkInterfacesCombo.SelectedIndex = other
            Assert.DoesNotContain("127.0.0.1=Unicast", Rows(frm.addressInfoListView))

            ' An address added since Load shows when the interface is chosen again.
            Shell("ip addr add 127.0.0.77/8 dev lo", AppWinStyle.Hide, True)
            frm.networkInterfacesCombo.SelectedIndex = frm.networkInterfacesCombo.Items.IndexOf("lo")
            Shell("ip addr del 127.0.0.77/8 dev lo", AppWinStyle.Hide, True)
            Assert.Contains("127.0.0.77=Unicast", Rows(frm.addressInfoListView))
        End Using
    End Sub

    <Fact>
    Public Sub ChosenServerListsThePublicAddressBesideTheMachines()
        Dim whoami As HttpListener = Serve(Function(request) "<html>Your IP: " & request.RemoteEndPoint.Address.ToString & "</html>")
        Using frm As New MainForm
            ' The designer selects the first (internet) server while the form is built: nothing is asked then.
            Assert.Equal(0, frm.comboWhoAmIInfo.SelectedIndex)
            Assert.Empty(frm.lvPublicIP.Items)
            frm.Show()
            frm.comboWhoAmIInfo.Items.Add(whoami.Prefixes.First & "cgi-bin/whoami")
            frm.comboWhoAmIInfo.SelectedIndex = frm.comboWhoAmIInfo.Items.Count - 1
            Dim shown As String() = Rows(frm.lvPublicIP)
            Assert.Equal("Public IP-Address=127.0.0.1", shown(0))
            Dim machineIp As IPAddress = Dns.GetHostEntry(Environment.MachineName).AddressList.First(Function(a) a.AddressFamily = AddressFamily.InterNetwork)
            Assert.Equal("Machine's IP-Address=" & machineIp.ToString, shown(1))
            Assert.Equal(2, shown.Length)
        End Using
        whoami.Close()
    End Sub

    <Fact>
    Public Sub ServerWithoutAnAddressShowsThatNoneCameBack()
        Dim noAddress As HttpListener = Serve(Function(request) "<html>Service closed</html>")
        Using frm As New MainForm
            frm.Show()
            ' A page without an address, then a port where nothing answers.
            frm.comboWhoAmIInfo.Items.Add(noAddress.Prefixes.First)
            frm.comboWhoAmIInfo.Items.Add("http://127.0.0.1:" & FreePort() & "/")
            For index As Integer = frm.comboWhoAmIInfo.Items.Count - 2 To frm.comboWhoAmIInfo.Items.Count - 1
                frm.comboWhoAmIInfo.SelectedIndex = index
                Assert.Equal("Public IP-Address=no address received", Rows(frm.lvPublicIP)(0))
                Assert.Equal(2, frm.lvPublicIP.Items.Count)
            Next
        End Using
        noAddress.Close()
    End Sub
End Class
