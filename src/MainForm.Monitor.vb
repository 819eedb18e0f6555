Imports System.Net

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Dim IPNotToBeMonitored As String = String.Empty
    Dim MonitoredBytesSent As Long = 0
    Dim MonitoredBytesReceived As Long = 0

    ''' <summary>
    ''' Opening the Monitor tab starts one monitor per checked address of lvAdaptersPobs, unless
    ''' monitors are running already.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab IsNot Traffic OrElse interceptedPacketMonitors IsNot Nothing Then Exit Sub
        Try
            cbExternalInformation.Checked = My.Settings.DisplayExternalPortInformation
            If interceptedPackets Is Nothing Then interceptedPackets = New ArrayList
            Dim monitors As New List(Of MonitorSelectedAdapters)
            For Each item As ListViewItem In lvAdaptersPobs.CheckedItems
                Try
                    Dim monitor As New MonitorSelectedAdapters(IPAddress.Parse(item.Text))
                    AddHandler monitor.NewPacket, AddressOf OnNewPacket
                    monitor.Start()
                    monitors.Add(monitor)
                Catch ex As Exception
                    StatusLabelPOBS.Text = item.Text & ": " & ex.Message
                End Try
            Next
            interceptedPacketMonitors = monitors.ToArray
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnStopMonitoring_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopMonitoring.Click
        Try
            If interceptedPacketMonitors Is Nothing Then Exit Sub
            For Each monitor As MonitorSelectedAdapters In interceptedPacketMonitors
                RemoveHandler monitor.NewPacket, AddressOf OnNewPacket
                monitor.Stop()
            Next
            interceptedPacketMonitors = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a monitor's thread: keeps the packet (unless it is from or to the address not to
    ''' be monitored) and hands its row to the form's thread.
    ''' </summary>
    Private Sub OnNewPacket(ByVal Monitor As MonitorSelectedAdapters, ByVal Packet As GetTcpIpPackets)
        Try
            If Packet.Source = IPNotToBeMonitored OrElse Packet.Destination = IPNotToBeMonitored Then Exit Sub
            Dim lstItem As New ListViewItem(New String() {Packet.Time.ToLongTimeString, Packet.Protocol.ToString, Packet.Source, Packet.Destination, Packet.TotalLength.ToString, Packet.SourcePort, Packet.DestinationPort, Packet.Reliability.ToString, Packet.Precedence.ToString})
            lstItem.Tag = Packet
            Dim PacketCount As Long
            SyncLock interceptedPackets
                interceptedPackets.Add(Packet)
                PacketCount = interceptedPackets.Count
                iPacketsSize += Packet.TotalLength
                If Packet.Source = Monitor.IP.ToString Then MonitoredBytesSent += Packet.TotalLength
                If Packet.Destination = Monitor.IP.ToString Then MonitoredBytesReceived += Packet.TotalLength
            End SyncLock
            Me.BeginInvoke(New AddPacket(AddressOf ShowPacket), lstItem, PacketCount, CDbl(iPacketsSize))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowPacket(ByVal lstItem As ListViewItem, ByVal PacketCount As Long, ByVal PacketSize As Double)
        Try
            lvCapturedPackets.Items.Add(lstItem)
            StatusLabelPOBS.Text = PacketCount & " packets, " & Format(PacketSize / 1024, "0.00") & " KB"
            bytesSentTextLabel1.Text = MonitoredBytesSent.ToString
            bytesReceivedTextLabel1.Text = MonitoredBytesReceived.ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub IPNotToBeMonitoredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPNotToBeMonitoredToolStripMenuItem.Click
        Try
            IPNotToBeMonitored = InputBox("Packets from or to this IP address are not monitored:", "IP not to be monitored", IPNotToBeMonitored).Trim
            If IPNotToBeMonitored = String.Empty Then
                IP2I.Text = "-"
            Else
                IP2I.Text = IPNotToBeMonitored
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lvCapturedPackets_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCapturedPackets.DoubleClick
        Try
            Dim frmPacket As New CapturedData(lvCapturedPackets.SelectedItems(0).Tag)
            frmPacket.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Names the port that lvCapturedPackets_SelectedIndexChanged hands to either worker.
    ''' </summary>
    Private Sub bgwSource_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwSource.DoWork, bgwDestination.DoWork
        Try
            Dim port As clsGetPorts
            port = New clsGetPorts
            DirectCast(sender, System.ComponentModel.BackgroundWorker).ReportProgress(100, port.IdentPort(e.Argument))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bgwSource_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwSource.ProgressChanged
        Try
            LabelSourcePortObs.Text = e.UserState
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bgwDestination_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwDestination.ProgressChanged
        Try
            labelDestinationPortObs.Text = e.UserState
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Click comes from the user only: it keeps the choice; CheckedChanged also follows the
    ''' setting applied when the tab opens.
    ''' </summary>
    Private Sub cbExternalInformation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbExternalInformation.Click
        Try
            My.Settings.DisplayExternalPortInformation = cbExternalInformation.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbExternalInformation_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbExternalInformation.CheckedChanged
        Try
            LinkLabelExtInfosSource.Enabled = cbExternalInformation.Checked
            LabelExtInfosDestinationPorts.Enabled = cbExternalInformation.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LinkLabelExtInfosSource_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelExtInfosSource.LinkClicked
        OpenPortInformation(True)
    End Sub

    Private Sub LabelExtInfosDestinationPorts_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LabelExtInfosDestinationPorts.LinkClicked
        OpenPortInformation(False)
    End Sub

    ''' <summary>
    ''' Opens the port information page (TCP or UDP) for the chosen packet's source or destination port.
    ''' </summary>
    Private Sub OpenPortInformation(ByVal SourcePort As Boolean)
        Try
            If lvCapturedPackets.SelectedItems.Count = 0 Then Exit Sub
            Dim Packet As GetTcpIpPackets = lvCapturedPackets.SelectedItems(0).Tag
            Dim url As String = My.Settings.PortInformation
            If Packet.Protocol = Protocol.UDP Then url = My.Settings.PortInformationUDP
            If SourcePort = True Then
                Process.Start(url & Packet.SourcePort)
            Else
                Process.Start(url & Packet.DestinationPort)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the captured list as CSV to My.Settings.csvFile (asked for once), appended when
    ''' cbAppend is checked, else replacing the file.
    ''' </summary>
    Private Sub llExportPOBS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llExportPOBS.LinkClicked
        Try
            If My.Settings.csvFile = String.Empty Then
                Dim sfdCSV As New SaveFileDialog
                sfdCSV.Filter = "CSV (*.csv)|*.csv"
                If sfdCSV.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                My.Settings.csvFile = sfdCSV.FileName
            End If
            llCSVFileports.Text = My.Settings.csvFile
            Dim csv As New System.Text.StringBuilder
            For Each lstItem As ListViewItem In lvCapturedPackets.Items
                Dim fields As New List(Of String)
                For Each subItem As ListViewItem.ListViewSubItem In lstItem.SubItems
                    fields.Add(subItem.Text)
                Next
                csv.AppendLine(String.Join(",", fields.ToArray))
            Next
            My.Computer.FileSystem.WriteAllText(My.Settings.csvFile, csv.ToString, cbAppend.Checked, System.Text.Encoding.Default)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
