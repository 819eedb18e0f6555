Imports System.Net
Imports System.Reflection

Public Class MonitorTests
    ' An IPv4 packet: IHL 5 (or 6 with four option bytes), the type of service, the protocol, the
    ' addresses, then the payload (the TCP or UDP ports first).
    Private Shared Function BuildPacket(ByVal tos As Byte, ByVal protocol As Byte, ByVal src As String, ByVal dst As String, ByVal options As Integer, ByVal payload As Byte()) As Byte()
        Dim p(20 + options + payload.Length - 1) As Byte
        p(0) = &H40 Or (5 + options \ 4) : p(1) = tos : p(2) = p.Length >> 8 : p(3) = p.Length And 255
        p(4) = &H12 : p(5) = &H34 : p(8) = 64 : p(9) = protocol
        IPAddress.Parse(src).GetAddressBytes.CopyTo(p, 12)
        IPAddress.Parse(dst).GetAddressBytes.CopyTo(p, 16)
        payload.CopyTo(p, 20 + options)
        Return p
    End Function

    Private Shared Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Return target.GetType.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ' The form is not shown (its Load is not this area's), so the handles that the tab's and the
    ' list's events need are made here.
    Private Shared Function NewMainForm() As MainForm
        Dim form As New MainForm
        Dim handle As IntPtr = form.Handle
        handle = form.TabControl1.Handle
        handle = form.lvCapturedPackets.Handle
        Return form
    End Function

    Private Shared Function Row(ByVal form As MainForm, ByVal protocol As String, ByVal destinationPort As String) As ListViewItem
        For Each item As ListViewItem In form.lvCapturedPackets.Items
            If item.SubItems(1).Text = protocol AndAlso item.SubItems(6).Text = destinationPort Then Return item
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub MonitorTabCapturesLoopbackTrafficUntilStopped()
        ' Shown, so that Load lists this machine's addresses (127.0.0.1 checked) and Stop clicks.
        Using form As New MainForm
            form.Show()
            form.TabControl1.SelectedTab = form.Traffic
            Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
            listener.Start()
            Dim tcpPort As String = CType(listener.LocalEndpoint, IPEndPoint).Port.ToString
            Dim port As Integer = New Random().Next(40000, 60000)
            Using udp As New Sockets.UdpClient, tcp As New Sockets.TcpClient, raw As New Sockets.Socket(Sockets.AddressFamily.InterNetwork, Sockets.SocketType.Raw, Sockets.ProtocolType.Udp)
                tcp.Connect(IPAddress.Loopback, tcpPort)
                ' A closed port: the UDP datagram brings an ICMP "port unreachable" back.
                udp.Send(New Byte() {1, 2, 3}, 3, "127.0.0.1", port)
                ' A UDP packet with type-of-service bits and a 24-byte header: its ports follow the options.
                raw.SetSocketOption(Sockets.SocketOptionLevel.IP, Sockets.SocketOptionName.HeaderIncluded, True)
                raw.SendTo(BuildPacket(&HA4, 17, "127.0.0.1", "127.0.0.1", 4, New Byte() {&H1F, &H90, (port + 2) >> 8, (port + 2) And 255, 0, 8, 0, 0}), New IPEndPoint(IPAddress.Loopback, 0))
                Assert.True(WaitFor(Function() Row(form, "UDP", port.ToString) IsNot Nothing AndAlso Row(form, "ICMP", "") IsNot Nothing AndAlso Row(form, "TCP", tcpPort) IsNot Nothing AndAlso Row(form, "UDP", (port + 2).ToString) IsNot Nothing, 5))
                Dim tosRow As ListViewItem = Row(form, "UDP", (port + 2).ToString)
                Assert.Equal({"32", "8080", "HighReliability", "CriticECP"}, {tosRow.SubItems(4).Text, tosRow.SubItems(5).Text, tosRow.SubItems(7).Text, tosRow.SubItems(8).Text})
                listener.Stop()
                Dim udpRow As ListViewItem = Row(form, "UDP", port.ToString)
                Assert.Equal("127.0.0.1", udpRow.SubItems(2).Text)
                Assert.Equal("127.0.0.1", udpRow.SubItems(3).Text)
                Assert.Equal("31", udpRow.SubItems(4).Text)
                Assert.Equal(CType(udp.Client.LocalEndPoint, IPEndPoint).Port.ToString, udpRow.SubItems(5).Text)
                Assert.Equal("NormalReliability", udpRow.SubItems(7).Text)
                Assert.Equal("Routine", udpRow.SubItems(8).Text)
                Assert.Equal(CType(tcp.Client.LocalEndPoint, IPEndPoint).Port.ToString, Row(form, "TCP", tcpPort).SubItems(5).Text)
                Assert.Equal("127.0.0.1", Row(form, "ICMP", "").SubItems(2).Text)
                Assert.NotEqual("0", form.bytesSentTextLabel1.Text)
                Assert.Equal(form.bytesSentTextLabel1.Text, form.bytesReceivedTextLabel1.Text)

                ' A double-click shows the packet's fields.
                udpRow.Selected = True
                CallPrivate(form, "lvCapturedPackets_DoubleClick", form.lvCapturedPackets, EventArgs.Empty)
                Dim details As CapturedData = Application.OpenForms.OfType(Of CapturedData).Last
                Dim fields As New List(Of String)
                For Each item As ListViewItem In details.lvPacketInformation.Items
                    fields.Add(item.Text & "=" & If(item.SubItems.Count > 1, item.SubItems(1).Text, ""))
                Next
                details.Close()
                Assert.Contains("Destination=127.0.0.1", fields)
                Assert.Contains("Port=" & port, fields)
                Assert.Contains("Protocol=UDP", fields)
                Assert.Contains("Total Length=31", fields)

                form.btnStopMonitoring.PerformClick()
                WaitFor(Function() False, 1)
                Dim rows As Integer = form.lvCapturedPackets.Items.Count
                udp.Send(New Byte() {1}, 1, "127.0.0.1", port + 1)
                WaitFor(Function() False, 1)
                Assert.Equal(rows, form.lvCapturedPackets.Items.Count)
                Assert.Null(Row(form, "UDP", (port + 1).ToString))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PacketsOfTheAddressNotToBeMonitoredAreLeftOut()
        Using form As MainForm = NewMainForm()
            form.TabControl1.SelectedTab = form.Traffic
            GetType(MainForm).GetField("IPNotToBeMonitored", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, "10.9.9.9")
            Dim monitor As New MonitorSelectedAdapters(IPAddress.Parse("10.1.1.1"))
            For Each other As String In New String() {"10.9.9.9", "10.2.2.2"}
                CallPrivate(form, "OnNewPacket", monitor, New GetTcpIpPackets(BuildPacket(0, 1, other, "10.1.1.1", 0, New Byte(9) {}), 30))
                CallPrivate(form, "OnNewPacket", monitor, New GetTcpIpPackets(BuildPacket(0, 1, "10.1.1.1", other, 0, New Byte(3) {}), 24))
            Next
            Assert.True(WaitFor(Function() form.lvCapturedPackets.Items.Count = 2, 5))
            Assert.Equal(2, form.lvCapturedPackets.Items.Count)
            For Each item As ListViewItem In form.lvCapturedPackets.Items
                Assert.Contains("10.2.2.2", item.SubItems(2).Text & item.SubItems(3).Text)
            Next
            Assert.Equal("24", form.bytesSentTextLabel1.Text)
            Assert.Equal("30", form.bytesReceivedTextLabel1.Text)
            Assert.StartsWith("2 ", form.StatusLabelPOBS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExportAppendsWhenCheckedElseReplaces()
        Dim csvFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".csv")
        CMAoD_2009.My.MySettings.Default.csvFile = csvFile
        Using form As New MainForm
            form.lvCapturedPackets.Items.Add(New ListViewItem(New String() {"12:00:00", "TCP", "127.0.0.1", "127.0.0.1", "60", "5000", "80", "NormalReliability", "Routine"}))
            form.lvCapturedPackets.Items.Add(New ListViewItem(New String() {"12:00:01", "ICMP", "127.0.0.1", "127.0.0.1", "84", "", "", "NormalReliability", "Routine"}))
            Dim export As Action = Sub() CallPrivate(form, "llExportPOBS_LinkClicked", form.llExportPOBS, Nothing)
            export()
            Assert.Equal(New String() {"12:00:00,TCP,127.0.0.1,127.0.0.1,60,5000,80,NormalReliability,Routine", "12:00:01,ICMP,127.0.0.1,127.0.0.1,84,,,NormalReliability,Routine"}, File.ReadAllLines(csvFile))
            Assert.Equal(csvFile, form.llCSVFileports.Text)
            form.cbAppend.Checked = True
            export()
            Assert.Equal(4, File.ReadAllLines(csvFile).Length)
            form.cbAppend.Checked = False
            export()
            Assert.Equal(2, File.ReadAllLines(csvFile).Length)
        End Using
        File.Delete(csvFile)
        ' Saved (as at every End) and read back: the chosen file stays, and so do the port links' defaults.
        CMAoD_2009.My.MySettings.Default.Save()
        CMAoD_2009.My.MySettings.Default.Reload()
        Assert.Equal(csvFile, CMAoD_2009.My.MySettings.Default.csvFile)
        Assert.Equal("http://www.auditmypc.com/port/tcp-port-", CMAoD_2009.My.MySettings.Default.PortInformation)
        Assert.Equal("http://www.auditmypc.com/port/udp-port-", CMAoD_2009.My.MySettings.Default.PortInformationUDP)
    End Sub

    <Fact>
    Public Sub ChosenPacketsPortsAreNamedByService()
        Using form As MainForm = NewMainForm()
            Dim item As New ListViewItem("12:00:00")
            item.Tag = New GetTcpIpPackets(BuildPacket(0, 17, "127.0.0.1", "127.0.0.1", 0, New Byte() {0, 53, &HD4, &H31, 0, 8, 0, 0}), 28)
            form.lvCapturedPackets.Items.Add(item)
            item.Selected = True
            Assert.True(WaitFor(Function() form.LabelSourcePortObs.Text = "domain" AndAlso form.labelDestinationPortObs.Text = "54321", 5))
        End Using
    End Sub
End Class
