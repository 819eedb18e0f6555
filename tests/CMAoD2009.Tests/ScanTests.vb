' Scan-Network tab: pings 127.0.0.x only, with MAC (ARP stand-in) and host name.
Public Class ScanTests
    Private Shared Function ScanForm(ByVal ip1 As String, ByVal ip2 As String, ByVal ip3 As String) As MainForm
        Dim frm As New MainForm
        frm.Show()
        ' Buttons of a hidden tab do not click.
        frm.TabControl1.SelectedTab = frm.ScanNetwork
        frm.txtIP1.Text = ip1
        frm.txtIP2.Text = ip2
        frm.txtIP3.Text = ip3
        Return frm
    End Function

    <Fact>
    Public Sub ScanListsRepliesWithMacAndHostUntilStopped()
        Dim frm As MainForm = ScanForm("127", "0", "0")
        frm.cbGetMAC.Checked = True
        frm.cbResolveHost.Checked = True
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick, Sub()
                                       If frm.ListViewPING.Items.Count >= 3 AndAlso frm.btnStop.Enabled Then frm.btnStop.PerformClick()
                                   End Sub
            timer.Start()
            frm.btnStart.PerformClick()
        End Using
        Dim rows = frm.ListViewPING.Items.Cast(Of ListViewItem).ToArray
        Assert.InRange(rows.Length, 3, 255)
        Assert.True(frm.btnStart.Enabled)
        Dim local As ListViewItem = rows.Single(Function(r) r.Text = "127.0.0.1")
        Assert.Equal("SUCCESS - reply", local.SubItems(1).Text)
        ' Not in the ARP table: SendARP gives no answer.
        Assert.Equal("n.a.", local.SubItems(2).Text)
        Assert.Equal(Net.Dns.GetHostEntry("127.0.0.1").HostName, local.SubItems(3).Text)
        Assert.False(frm.ExportScanListToolStripMenuItem.Enabled)
        frm.ToolStripMenuItem10.PerformClick()
        Assert.True(frm.ExportScanListToolStripMenuItem.Enabled)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ScanRefusesEmptyLeadingZeroTooLargeAndNonNumberFields()
        For Each c As String() In {New String() {"127", "", "0", "Please enter an IP-Address"}, New String() {"127", "010", "0", "Please remove leading 0"}, New String() {"127", "0", "300", "Value > 255"}, _
                                   New String() {"127", "0", "1a", "Please enter an IP-Address"}, New String() {"127", "0", "0", "Ping Timeout", "40000"}}
            Dim frm As MainForm = ScanForm(c(0), c(1), c(2))
            If c.Length > 4 Then frm.txtPingTimeOut.Text = c(4)
            Assert.Contains(c(3), Assert.Single(AdapterInfoTests.Messages(Sub() frm.btnStart.PerformClick())))
            Assert.Empty(frm.ListViewPING.Items)
            Assert.True(frm.btnStart.Enabled And frm.txtPingTimeOut.Enabled)
            frm.Close()
        Next
    End Sub
End Class
