Imports System.Net
Imports System.Net.NetworkInformation

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Adapter list in the background: IP-enabled adapters only while cbIPEnabled is checked.
        Try
            bgwListNic.WorkerReportsProgress = True
            bgwListAllNic.WorkerReportsProgress = True
            If cbIPEnabled.Checked = True Then
                bgwListNic.RunWorkerAsync()
            Else
                bgwListAllNic.RunWorkerAsync()
            End If
        Catch ex As Exception
        End Try

        Try
            Label8.Visible = Not My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)
        Catch ex As Exception
        End Try

        ' Configuration Information: the interfaces, the first one chosen, and the network status.
        Try
            vsNetworkInterfaces = NetworkInterface.GetAllNetworkInterfaces()
            For Each ni As NetworkInterface In vsNetworkInterfaces
                networkInterfacesCombo.Items.Add(ni.Description)
            Next
            If networkInterfacesCombo.Items.Count > 0 Then networkInterfacesCombo.SelectedIndex = 0
        Catch ex As Exception
        End Try

        Try
            ReportNetworkAvailability(NetworkInterface.GetIsNetworkAvailable())
            AddHandler NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChange_NetworkAvailabilityChanged
            AddHandler NetworkChange.NetworkAddressChanged, AddressOf NetworkChange_NetworkAddressChanged
        Catch ex As Exception
        End Try

        ' Monitor Networktraffic: this machine's IPv4 addresses, each checked for monitoring.
        Try
            For Each ni As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                For Each ua As UnicastIPAddressInformation In ni.GetIPProperties.UnicastAddresses
                    If ua.Address.AddressFamily = Sockets.AddressFamily.InterNetwork Then
                        lvAdaptersPobs.Items.Add(ua.Address.ToString).Checked = True
                    End If
                Next
            Next
        Catch ex As Exception
        End Try

        ' Eventlogs: the names of this machine's logs.
        Try
            For Each log As EventLog In EventLog.GetEventLogs()
                lstEntryType.Items.Add(log.Log)
            Next
        Catch ex As Exception
        End Try

        ' NIC-Manufacturer: the manufacturer table.
        Try
            Me.NMACTableAdapter.Fill(Me.ManufacturerDataSet.nMAC)
        Catch ex As Exception
        End Try

        Try
            Dim fs As New FormSettings("SOFTWARE\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\", Me.Name)
            fs.ApplySettings(Me)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            btnStopMonitoring.PerformClick()
        Catch ex As Exception
        End Try

        Try
            RemoveHandler NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChange_NetworkAvailabilityChanged
            RemoveHandler NetworkChange.NetworkAddressChanged, AddressOf NetworkChange_NetworkAddressChanged
        Catch ex As Exception
        End Try

        Try
            Dim fs As New FormSettings("SOFTWARE\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName & "\", Me.Name)
            fs.SaveSettings(Me)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReportNetworkAvailability(ByVal isNetworkAvailable As Boolean)
        If isNetworkAvailable = True Then
            networkAvailabilityTextLabel.Text = "Network available"
        Else
            networkAvailabilityTextLabel.Text = "Network not available"
        End If
    End Sub

    Private Sub ReportNetworkAddressChanged()
        Try
            If vsCurrentInterface IsNot Nothing Then networkInterfacesCombo_SelectedIndexChanged(Me, EventArgs.Empty)
        Catch ex As Exception
        End Try
    End Sub

    ' NetworkChange raises its events on a pool thread: the status is set on the form's thread.
    Private Sub NetworkChange_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As NetworkAvailabilityEventArgs)
        Try
            Me.BeginInvoke(New NetworkAvailabilityCallback(AddressOf ReportNetworkAvailability), e.IsAvailable)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub NetworkChange_NetworkAddressChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Me.BeginInvoke(New NetworkAddressChangedCallback(AddressOf ReportNetworkAddressChanged))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub EndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        Dim frmInfoProgram As New frmInfo

        frmInfoProgram.txtInfo.Text = My.Application.Info.Title & vbNewLine & _
            "Version " & My.Application.Info.Version.ToString & vbNewLine & _
            My.Application.Info.Copyright
        frmInfoProgram.Show()
    End Sub

    Private Sub llDisclaimer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llDisclaimer.LinkClicked
        Dim frmInfoDisclaimer As New frmInfo

        frmInfoDisclaimer.txtInfo.Text = "Disclaimer" & vbNewLine & vbNewLine & _
            "This program changes the settings of your network adapters. Use it at your own risk." & vbNewLine & _
            "The author gives no warranty and takes no liability for any damage or loss of data that comes from its use."
        frmInfoDisclaimer.Show()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Try
            System.Diagnostics.Process.Start("http://www.activation.example/")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
