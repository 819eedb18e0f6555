Imports System.Net
Imports System.Data.OleDb

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "ipScanner"
    Public Delegate Sub NetworkAvailabilityCallback(ByVal isNetworkAvailable As Boolean)
    Public Delegate Sub NetworkAddressChangedCallback()
    Public Delegate Sub AddPacket(ByVal lstItem As ListViewItem, ByVal PacketCount As Long, ByVal PacketSize As Double)

#Region "used for PING"

#End Region

    ''' <summary>
    ''' Reports through the Result field instead of a return value, and DoWork reads that field
    ''' right after the call. Any exception, such as an address that cannot be resolved, counts as
    ''' no reply. PingTimeOut is in milliseconds.
    ''' </summary>
    Public Function Ping(ByVal server As String)
        Application.DoEvents()
        Try
            If My.Computer.Network.Ping(server, PingTimeOut) = True Then
                Result = True
            Else
                Result = False
            End If
        Catch ex As Exception
            Result = False
        End Try
    End Function

    ''' <summary>
    ''' outomatically set focus to next text box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtIP1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
        ' Focus moves on after three characters, the most an octet can have.
        If txtIP1.Text.Length = 3 Then
            txtIP2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' outomatically set focus to next text box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtIP2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
        If txtIP2.Text.Length = 3 Then
            txtIP3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' start button click eventhandler
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ListViewPING.Items.Clear()

        If txtIP1.Text = "" Or txtIP2.Text = "" Or txtIP3.Text = "" Or txtPingTimeOut.Text = "" Then
            MessageBox.Show("Please enter an IP-Address", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' A field may start with 0 only when it is the single digit, so "0" passes and "010" is
        ' rejected.
        If (txtIP1.Text.StartsWith("0") = True And txtIP1.Text.Length > 1) Or (txtIP2.Text.StartsWith("0") = True And txtIP2.Text.Length > 1) Or (txtIP3.Text.StartsWith("0") = True And txtIP3.Text.Length > 1) Then
            MessageBox.Show("Please remove leading 0", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' A field that is not a number, or a timeout that does not fit in a Short, is refused
        ' before anything is disabled.
        If Not IsNumeric(txtIP1.Text) Or Not IsNumeric(txtIP2.Text) Or Not IsNumeric(txtIP3.Text) Then
            MessageBox.Show("Please enter an IP-Address", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Not Short.TryParse(txtPingTimeOut.Text, Nothing) Then
            MessageBox.Show("Please check Ping Timeout (max. 32767 ms)", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Each octet is checked on its own against 255.
        If (CInt(txtIP1.Text) > 255) Then
            MessageBox.Show("Please check IP-Address (Value > 255)", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If (CInt(txtIP2.Text) > 255) Then
            MessageBox.Show("Please check IP-Address (Value > 255)", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If (CInt(txtIP3.Text) > 255) Then
            MessageBox.Show("Please check IP-Address (Value > 255)", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        txtPingTimeOut.Enabled = False
        btnStart.Enabled = False
        btnStop.Enabled = True

        IpRangeStart = txtIP1.Text & "." & txtIP2.Text & "." & txtIP3.Text & "."
        ' The timeout must fit in a Short, so at most 32767.
        PingTimeOut = CShort(txtPingTimeOut.Text)
        pbPing.Value = 0
        'reset counter
        CurrentCount = 0
        Try
            bgwSCAN.WorkerReportsProgress = True
            bgwSCAN.WorkerSupportsCancellation = True
            ' Each pass runs the worker once for one address. DoWork advances CurrentCount, so the
            ' loop covers hosts 0 to 255.
            Do While CurrentCount < 256
                ' Stop is checked only between addresses, so the address already being pinged
                ' still finishes.
                If _Stop = True Then
                    bgwSCAN.CancelAsync()
                    ' Reset here, where no ping is running, not in Stop while the worker reads them.
                    CurrentCount = 0
                    IpRangeStart = String.Empty
                    Exit Try
                End If
                pbPing.Visible = True
                'do the pings
                bgwSCAN.RunWorkerAsync()
                'wait for ping completion
                Do While bgwSCAN.IsBusy = True
                    ' Pumping messages lets ProgressChanged and the Stop button run while the
                    ' worker is busy. RunWorkerAsync must not be called again until IsBusy is
                    ' False, because BackgroundWorker throws when started while busy.
                    Application.DoEvents()
                Loop
            Loop
            'reset
            CurrentCount = 0
            IpRangeStart = String.Empty
        Catch ex As Exception
            MsgBox("An error has occured in the ping routine" & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "ipScanner")
            txtPingTimeOut.Enabled = True
            btnStart.Enabled = True
            btnStop.Enabled = False
        End Try
        ' Clearing the flag lets the next Start run. The controls are restored both after a normal
        ' end and after an error.
        _Stop = False
        txtPingTimeOut.Enabled = True
        btnStart.Enabled = True
        btnStop.Enabled = False
        pbPing.Visible = False

    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        'stopping the ip scanner
        _Stop = True
        pbPing.Visible = False

    End Sub
    ''' <summary>
    ''' main bgw for doing the pings and so on
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bgwSCAN_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwSCAN.DoWork
        Try
            Dim lvItem As ListViewItem

            Dim ipaddr As IPAddress
            Dim DestIP As Integer
            Dim arpResult As Integer
            Dim straddr As String
            Dim byteAddr() As Byte
            Dim MacSTR As String
            Dim ip As String
            Dim subip As String


            lvItem = New ListViewItem
            ' A replying host always gets three subitems (status, MAC, host name), with " " as a
            ' placeholder, because the export reads SubItems(2) and (3) by index. A host with no
            ' reply gets only the status.
            lvItem.Text = IpRangeStart + CStr(CurrentCount)
            Call Ping(IpRangeStart + CStr(CurrentCount))
            If Result = False Then
                lvItem.SubItems.Add("FAIL - no reply")
                lvItem.ImageIndex = 1
            Else
                lvItem.SubItems.Add("SUCCESS - reply")
                lvItem.ImageIndex = 0
                'get mac address from ip
                If Me.cbGetMAC.Checked = True Then
                    Try
                        ' Six bytes, the length of a MAC address.
                        ReDim byteAddr(5)

                        straddr = ""
                        ip = (IpRangeStart + CStr(CurrentCount))
                        ' Each octet goes through CInt, so the address is rebuilt in plain
                        ' decimal. The Substring below drops the final dot.
                        For Each subip In ip.Split(".")
                            straddr = straddr & CInt(subip).ToString & "."
                        Next
                        straddr = straddr.Substring(0, straddr.Length - 1)
                        ipaddr = IPAddress.Parse(straddr)
                        ' GetAddressBytes returns network byte order, and ToInt32 keeps that byte
                        ' order in memory.
                        DestIP = BitConverter.ToInt32(ipaddr.GetAddressBytes(), 0)

                        arpResult = SendARP2(DestIP, 0, byteAddr, byteAddr.Length)
                        ' Formats as six hex pairs joined by hyphens, e.g. "00-1A-2B-3C-4D-5E".
                        MacSTR = BitConverter.ToString(byteAddr, 0, byteAddr.Length)
                        ' No ARP answer leaves the bytes empty.
                        If arpResult <> 0 Then MacSTR = "n.a."

                        lvItem.SubItems.Add(MacSTR)
                    Catch ex As SystemException
                        lvItem.SubItems.Add("n.a.")
                    End Try
                Else
                    lvItem.SubItems.Add(" ")
                End If


                'resolve host
                If Me.cbResolveHost.Checked = True Then
                    Try
                        Dim hostName As String
                        hostName = (IpRangeStart + CStr(CurrentCount))
                        lvItem.SubItems.Add(System.Net.Dns.GetHostEntry(hostName).HostName)
                    Catch ex As Exception
                        lvItem.SubItems.Add("n.a.")
                    End Try
                Else
                    lvItem.SubItems.Add(" ")
                End If


            End If


            lvItem.EnsureVisible()
            ' The finished item is handed to ProgressChanged, which runs on the UI thread and adds
            ' it to the list. The percentage stays 0 because the bar is stepped by one per item.
            bgwSCAN.ReportProgress(0, lvItem)


            ' Advancing here is what moves the Start loop on to the next address.
            CurrentCount = CurrentCount + 1
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bgwSCAN_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwSCAN.ProgressChanged
        Try
            Dim lvItem As ListViewItem

            lvItem = CType(e.UserState, ListViewItem)
            Me.pbPing.Value += 1
            ListViewPING.Items.Add(lvItem)
            lvItem.EnsureVisible()
            Me.Refresh()
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "ListViewPing"
    Private Sub ExportScanListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportScanListToolStripMenuItem.Click
        Try
            Dim FILE_NAME As String = String.Empty
            Dim miDlg As New SaveFileDialog
            Dim doExport As Boolean = False
            With miDlg
                .AddExtension = True
                .DefaultExt = "xls"
                .Filter = "Excel Files|*.xls"
                .FileName = Environment.MachineName
                If .ShowDialog() = DialogResult.OK Then
                    FILE_NAME = .FileName
                End If
            End With
            If FILE_NAME <> "" Then
                doExport = True
            End If
            If doExport = True Then
                ' Jet 4.0 with Excel 8.0 writes an .xls workbook, and HDR=YES makes the first row
                ' hold the column names.
                Dim connstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                "Data Source=" & FILE_NAME & ";" & _
                "Extended Properties=""Excel 8.0;HDR=YES"""

                Dim conn As OleDbConnection = New OleDbConnection
                conn.ConnectionString = connstring
                conn.Open()


                Dim objCmdSelect As System.Data.OleDb.OleDbCommand

                objCmdSelect = New OleDb.OleDbCommand
                objCmdSelect.Connection = conn
                ' If the workbook already has a MAC_Address sheet, this throws and the outer
                ' handler ends the export without writing rows.
                objCmdSelect.CommandText = "CREATE TABLE MAC_Address (IP char(255), reply char(255), MAC char(255), Host char(255))"
                objCmdSelect.ExecuteNonQuery()
                Dim reply, MAC, Host As String


                For Each lvitems As ListViewItem In ListViewPING.Items

                    '<write_to_table>
                    Try
                        ' "-" fills fields with no value. The reply column is set only for hosts
                        ' with no reply. A " " placeholder is not empty, so it is written as a
                        ' space.
                        reply = "-" : MAC = "-" : Host = "-"
                        If lvitems.SubItems(1).Text.EndsWith("no reply") = True Then
                            reply = lvitems.SubItems(1).Text
                        Else
                            If lvitems.SubItems(2).Text <> "" Then
                                MAC = lvitems.SubItems(2).Text
                            End If
                            If lvitems.SubItems(3).Text <> "" Then
                                Host = lvitems.SubItems(3).Text
                            End If
                        End If


                        objCmdSelect.CommandText = "INSERT INTO MAC_Address (IP, reply, MAC, Host) values (?, ?, ?, ?)"
                        ' The same command is reused for every row, so the old parameters are
                        ' cleared first. OleDb binds ? by position, so the order of the Add calls
                        ' must match the column list.
                        objCmdSelect.Parameters.Clear()
                        objCmdSelect.Parameters.AddWithValue("@IP", lvitems.Text)
                        objCmdSelect.Parameters.AddWithValue("@reply", reply)
                        objCmdSelect.Parameters.AddWithValue("@MAC", MAC)
                        objCmdSelect.Parameters.AddWithValue("@Host", Host)
                        objCmdSelect.ExecuteNonQuery()

                    Catch ex As Exception
                        ' A failing row is reported and the loop goes on with the next one.
                        MsgBox(ex.Message)

                    End Try


                    '</write_to_table>
                Next

                conn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The export item is enabled only if the list has rows when this menu is clicked.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Try
            If Me.ListViewPING.Items.Count > 0 Then
                Me.ExportScanListToolStripMenuItem.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub lvCapturedPackets_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCapturedPackets.SelectedIndexChanged
        ' The chosen packet's ports are named in the background.
        Try
            If lvCapturedPackets.SelectedItems.Count = 0 Then Exit Sub
            Dim Packet As GetTcpIpPackets = lvCapturedPackets.SelectedItems(0).Tag
            bgwSource.WorkerReportsProgress = True
            bgwDestination.WorkerReportsProgress = True
            If Not bgwSource.IsBusy Then bgwSource.RunWorkerAsync(Packet.SourcePort)
            If Not bgwDestination.IsBusy Then bgwDestination.RunWorkerAsync(Packet.DestinationPort)
        Catch ex As Exception
        End Try
    End Sub
End Class
