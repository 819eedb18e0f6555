Imports System.Management

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The properties of the adapter chosen in the list (lv2i), as AdapterInfo gives them.
    ''' </summary>
    Public Function AdapterProperties() As String
        Return AdapterInfo(lv2i)
    End Function

    ''' <summary>
    ''' The available network adapters (Win32_NetworkAdapter) and their facts, one block each.
    ''' </summary>
    Public Function FillAdaptersInfos() As String
        Return WmiInstancesText("Win32_NetworkAdapter", "Available Network Adapters", _
            New String() {"Name:" & vbTab & vbTab & vbTab, "Connection ID:" & vbTab & vbTab, "Adapter Type:" & vbTab & vbTab, "MAC Address:" & vbTab & vbTab, _
                          "Enabled:" & vbTab & vbTab & vbTab, "Physical Adapter:" & vbTab & vbTab, "Service Name:" & vbTab & vbTab, "Device ID:" & vbTab & vbTab}, _
            New String() {"Name", "NetConnectionID", "AdapterType", "MACAddress", "NetEnabled", "PhysicalAdapter", "ServiceName", "DeviceID"})
    End Function

    ''' <summary>
    ''' The installed network protocols (Win32_NetworkProtocol), one block each.
    ''' </summary>
    Public Function ProtocollInfo() As String
        Return WmiInstancesText("Win32_NetworkProtocol", "Installed Network Protocols", _
            New String() {"Name:" & vbTab & vbTab & vbTab, "Description:" & vbTab & vbTab, "Connectionless Service:" & vbTab, "Guarantees Delivery:" & vbTab, "Guarantees Sequencing:" & vbTab, "Max. Message Size:" & vbTab, "Supports Broadcasting:" & vbTab}, _
            New String() {"Name", "Description", "ConnectionlessService", "GuaranteesDelivery", "GuaranteesSequencing", "MaximumMessageSize", "SupportsBroadcasting"})
    End Function

    ''' <summary>
    ''' A header, then for every instance of the WMI class one line per property (label and value)
    ''' and a separator. As in AdapterInfo, a property without a value drops only its own line.
    ''' </summary>
    Private Function WmiInstancesText(ByVal WmiClass As String, ByVal Header As String, ByVal Labels() As String, ByVal PropertyNames() As String) As String
        Dim mc As ManagementClass
        Dim mc_instance As ManagementObject
        Dim info As String = Header & vbNewLine & vbNewLine
        Dim i As Integer

        mc = New ManagementClass(WmiClass)
        For Each mc_instance In mc.GetInstances()
            For i = 0 To PropertyNames.Length - 1
                Try
                    info = info & Labels(i) & mc_instance(PropertyNames(i)).ToString() & vbNewLine
                Catch ex As Exception
                End Try
            Next
            info = info & "_______________________________________________________________________________" & vbNewLine & vbNewLine
        Next
        Return info
    End Function

    ''' <summary>
    ''' Remembers the chosen adapter (lv2i), enables Set new MAC and Restore Default for it, and shows
    ''' its address from the list and the driver facts of its adapter key.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click, ListView1.SelectedIndexChanged
        Dim adapterKey As Hashtable
        Try
            lv2i = ListView1.SelectedItems(0).Text
            btnChangeMAC.Enabled = True
            btnDefault.Enabled = True
            label_mactext.Text = ListView1.SelectedItems(0).SubItems(1).Text
            adapterKey = My.Application.GetLMRegistryLocalMachine(MAC32.AdapterKey(lv2i))
            If adapterKey Is Nothing Then adapterKey = New Hashtable
            Label_Driver.Text = adapterKey("DriverVersion")
            Label_DriverDesc.Text = adapterKey("DriverDesc")
            Label_Provider.Text = adapterKey("ProviderName")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' FillNetworkAdapters and FillAllNetworkAdapters add to ListView1 themselves, so the workers
    ''' hand the fill to the form's thread through ProgressChanged (Load lets them report).
    ''' </summary>
    Private Sub bgwListNic_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwListNic.DoWork, bgwListAllNic.DoWork
        Try
            DirectCast(sender, System.ComponentModel.BackgroundWorker).ReportProgress(0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bgwListNic_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwListNic.ProgressChanged
        Try
            ListView1.Items.Clear()
            FillNetworkAdapters()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bgwListAllNic_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwListAllNic.ProgressChanged
        Try
            ListView1.Items.Clear()
            FillAllNetworkAdapters()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnChangeMAC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeMAC.Click
        Dim newMAC As String = MAC32.MacDigits(mac_text.Text)

        If newMAC Is Nothing Then
            MessageBox.Show("Please enter a MAC address of 12 hex digits (e.g. 00:11:22:33:44:55)", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            Cursor = Cursors.AppStarting
            ' The driver takes the NetworkAddress value of its adapter key when it starts.
            Dim adapterKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey(MAC32.AdapterKey(lv2i), True)
            adapterKey.SetValue("NetworkAddress", newMAC)
            adapterKey.Close()
            RestartAdapter(lv2i)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Try
            'refresh listview
            btnRefresh.PerformClick()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        Try
            Cursor = Cursors.AppStarting
            My.Application.RegDelValueName(My.MyApplication.HKEY_ROOTS.HKEY_LOCAL_MACHINE, MAC32.AdapterKey(lv2i), "NetworkAddress")
            RestartAdapter(lv2i)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Try
            'refresh listview
            btnRefresh.PerformClick()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restarts the driver of the adapter whose description is Adapter (Disable, then Enable).
    ''' </summary>
    Private Sub RestartAdapter(ByVal Adapter As String)
        Dim mgtclass As ManagementClass
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapter")
        For Each ObjMgt In mgtclass.GetInstances
            If ObjMgt("Description") = Adapter Then
                ObjMgt.InvokeMethod("Disable", Nothing)
                ObjMgt.InvokeMethod("Enable", Nothing)
            End If
        Next ObjMgt
    End Sub
End Class
