' Handles the network adapter part of MainForm: the refresh button rebuilds ListView1 through one
' of two fill routines, link labels open info windows filled by text-building helpers, and two
' menu items release or renew DHCP leases through late-bound WMI scripting calls and then trigger
' a refresh. The Get* helpers each run a fresh Win32_NetworkAdapterConfiguration query and match
' an adapter by its Caption with the first 11 characters removed. WriteToErrorLogFile writes the
' shared ErrorMessage field into a daily file under the lDir folder, so callers must set
' ErrorMessage before calling it.
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Text
Imports System.Management
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends ErrorMessage plus a line break to a log file in lDir named from today's date in the
    ''' yyyy_MM_dd pattern, so each day gets its own file. Any failure is swallowed and nothing is
    ''' reported.
    ''' </summary>
    Public Sub WriteToErrorLogFile()
        Try
            ' If the folder cannot be created, the error is ignored here, and the write below
            ' fails and is swallowed too.
            If IO.Directory.Exists(lDir) = False Then
                IO.Directory.CreateDirectory(lDir)
            End If
        Catch ex As Exception
        End Try

        Try
            ' A new builder is made on each call, so only the current message is written; the True
            ' append flag keeps earlier lines in the file.
            myErrorLogstring = New System.Text.StringBuilder
            myErrorLogstring.Append(ErrorMessage & ControlChars.CrLf)
            My.Computer.FileSystem.WriteAllText(lDir & "\" & Format(Now, "yyyy_MM_dd") & ".log", myErrorLogstring.ToString, True, System.Text.Encoding.Default)
        Catch ex As Exception
        End Try

    End Sub

    '********NETWORK ADAPTER*************************
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Any exception from the fill routines is discarded, and the catch only restores the
        ' status text and cursor.
        Try
            Cursor = Cursors.AppStarting
            Statusbar1.Text = "Loading....."
            ' Repaints now so the cursor and "Loading" text show before the blocking fill starts.
            Me.Refresh()
            ListView1.Items.Clear()
            ' Checked runs FillNetworkAdapters and unchecked runs FillAllNetworkAdapters. The list
            ' is cleared first either way.
            If cbIPEnabled.CheckState = CheckState.Checked Then
                FillNetworkAdapters()
            Else
                FillAllNetworkAdapters()

            End If

            Statusbar1.Text = ""
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Statusbar1.Text = ""
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim info As String
        Dim frmInfoAdapter As frmInfo

        ' Each link handler builds its text first and then opens a new frmInfo without blocking,
        ' so several windows can be open at once.
        info = AdapterProperties()
        frmInfoAdapter = New frmInfo
        frmInfoAdapter.txtInfo.Text = info
        frmInfoAdapter.Show()
    End Sub

    Private Sub llAllIp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAllIp.LinkClicked
        Dim info As String
        Dim frmInfoIP As frmInfo

        info = ListAllIp4System()
        frmInfoIP = New frmInfo
        frmInfoIP.txtInfo.Text = info
        frmInfoIP.Show()
    End Sub

    Private Sub llIP4RouteTable_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llIP4RouteTable.LinkClicked
        Dim frmIPTable As New frmIP4Table

        ' The table is filled and then formatted before the window is shown.
        frmIPTable.IP4RouteTable()
        frmIPTable.FormatListview()
        frmIPTable.Show()
    End Sub

    Private Sub llProtocoll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llProtocoll.LinkClicked
        Dim info As String
        Dim frmInfoProtocoll As frmInfo

        info = ProtocollInfo()
        frmInfoProtocoll = New frmInfo
        frmInfoProtocoll.txtInfo.Text = info
        frmInfoProtocoll.Show()
    End Sub

    Private Sub llAdapterInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAdapterInfo.LinkClicked
        Dim frmInfoAdapterInfo As New frmInfo

        frmInfoAdapterInfo.txtInfo.Text = FillAdaptersInfos()
        frmInfoAdapterInfo.Show()

    End Sub

    Private Sub mnRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRelease.Click
        Dim objWMIService As Object
        Dim colNetCardObj As Object
        Dim strComputer As String
        Dim Itemcard As Object
        Try
            strComputer = System.Environment.MachineName
            ' Late-bound COM access through a WMI moniker to the local machine with impersonation.
            ' The calls on Object variables rely on late binding.
            objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & _
                                     strComputer & "\root\cimv2")
            ' Only adapters with IPEnabled true are released.
            colNetCardObj = objWMIService.ExecQuery("Select * From Win32_NetworkAdapterConfiguration " & _
                                              "Where IPEnabled = True")

            For Each Itemcard In colNetCardObj
                ' An exception on one adapter ends the loop, so the adapters after it are not
                ' released.
                Itemcard.ReleaseDHCPLease()
            Next

            ' Shown only when no call threw. An error is shown instead.
            MessageBox.Show("IP-Address released", "", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Kept in its own Try so the list is refreshed even when the release failed.
        Try
            'refresh listview
            btnRefresh.PerformClick()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnRenew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRenew.Click
        Dim objWMIService As Object
        Dim colNETCardObj As Object
        Dim StrComputer As String
        Try
            Cursor = Cursors.AppStarting
            StrComputer = System.Environment.MachineName
            objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & _
                                     StrComputer & "\root\cimv2")

            ' Gets the class object rather than its instances, because RenewDHCPLeaseAll is called
            ' on the class and renews every adapter in one call.
            colNETCardObj = objWMIService.Get("Win32_NetworkAdapterConfiguration")
            colNETCardObj.RenewDHCPLeaseAll()
            ' The cursor is reset on both paths before the message box opens, so the wait cursor
            ' does not stay up behind the dialog.
            Me.Cursor = Cursors.Default
            MessageBox.Show("IP-Address renewed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
    ''' Returns the MAC address of the IP-enabled adapter whose trimmed Caption equals Adapter.
    ''' Without a match it returns String.Empty.
    ''' </summary>
    Private Function GetMACAddress(ByVal Adapter As String) As String
        Dim strAdapterDescription As String
        Dim strReturn As String = String.Empty
        Dim mgtclass As ManagementClass
        Dim colUEnum As ManagementObjectCollection
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapterConfiguration")

        colUEnum = mgtclass.GetInstances

        ' The loop does not stop at a match, so if two adapters share a description the last one
        ' enumerated wins.
        For Each ObjMgt In colUEnum

            If ObjMgt("IPEnabled") = True Then
                ' Drops the first 11 characters of Caption, so Adapter must be the text after
                ' them. A Caption shorter than 11 characters throws ArgumentOutOfRangeException.
                strAdapterDescription = ObjMgt("Caption").ToString.Substring(11)
                If strAdapterDescription = Adapter Then
                    strReturn = ObjMgt("MacAddress").ToString
                End If
            End If
        Next ObjMgt

        Return strReturn

    End Function
    Private Function GetIPAddress(ByVal Adapter As String) As String
        Dim strAdapterDescription As String
        Dim strReturn As String = String.Empty
        Dim mgtclass As ManagementClass
        Dim colUEnum As ManagementObjectCollection
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapterConfiguration")

        colUEnum = mgtclass.GetInstances

        For Each ObjMgt In colUEnum
            ' Unlike GetMACAddress there is no IPEnabled check here, so adapters without IP are
            ' matched too.
            strAdapterDescription = ObjMgt("Caption").ToString.Substring(11)
            If strAdapterDescription = Adapter Then
                ' IPAddress is an array, so every address of the adapter ends up in one string
                ' with " / " between entries.
                strReturn = Join(ObjMgt("IPAddress"), " / ")
            End If
        Next ObjMgt

        Return strReturn

    End Function
    Private Function GetSubNet(ByVal Adapter As String) As String
        Dim strAdapterDescription As String
        Dim strReturn As String = String.Empty
        Dim mgtclass As ManagementClass
        Dim colUEnum As ManagementObjectCollection
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapterConfiguration")

        colUEnum = mgtclass.GetInstances

        For Each ObjMgt In colUEnum
            strAdapterDescription = ObjMgt("Caption").ToString.Substring(11)
            If strAdapterDescription = Adapter Then
                ' Uses the same " / " joining as GetIPAddress, so two masks come back as "mask1 /
                ' mask2".
                strReturn = Join(ObjMgt("IPSubnet"), " / ")
            End If
        Next ObjMgt

        Return strReturn
    End Function
    Private Function GetGateway(ByVal Adapter As String) As String
        Dim strAdapterDescription As String
        Dim strReturn As String = String.Empty
        Dim mgtclass As ManagementClass
        Dim colUEnum As ManagementObjectCollection
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapterConfiguration")

        colUEnum = mgtclass.GetInstances

        For Each ObjMgt In colUEnum
            ' Same Caption matching as GetIPAddress, with the last match winning.
            strAdapterDescription = ObjMgt("Caption").ToString.Substring(11)
            If strAdapterDescription = Adapter Then
                strReturn = Join(ObjMgt("DefaultIPGateway"), " / ")
            End If
        Next ObjMgt

        Return strReturn
    End Function
    Private Function GetDHCP(ByVal Adapter As String) As String
        Dim strAdapterDescription As String
        Dim strReturn As String = String.Empty
        Dim mgtclass As ManagementClass
        Dim colUEnum As ManagementObjectCollection
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapterConfiguration")

        colUEnum = mgtclass.GetInstances

        For Each ObjMgt In colUEnum
            strAdapterDescription = ObjMgt("Caption").ToString.Substring(11)
            If strAdapterDescription = Adapter Then
                ' DHCPEnabled is a boolean that is converted to a string on assignment, so the
                ' result is "True" or "False", or empty when no adapter matches.
                strReturn = ObjMgt("DHCPEnabled")
            End If
        Next ObjMgt

        Return strReturn
    End Function

    Private Function GetDHCPServer(ByVal Adapter As String) As String
        Dim strAdapterDescription As String
        Dim strReturn As String = String.Empty
        Dim mgtclass As ManagementClass
        Dim colUEnum As ManagementObjectCollection
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapterConfiguration")

        colUEnum = mgtclass.GetInstances

        For Each ObjMgt In colUEnum
            strAdapterDescription = ObjMgt("Caption").ToString.Substring(11)
            If strAdapterDescription = Adapter Then
                ' The property is assigned directly, so a matching adapter with no value gives
                ' Nothing rather than String.Empty.
                strReturn = ObjMgt("DHCPServer")
            End If
        Next ObjMgt

        Return strReturn
    End Function
    Private Function GetSecWins(ByVal Adapter As String) As String
        Dim strAdapterDescription As String
        Dim strReturn As String = String.Empty
        Dim mgtclass As ManagementClass
        Dim colUEnum As ManagementObjectCollection
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapterConfiguration")

        colUEnum = mgtclass.GetInstances

        For Each ObjMgt In colUEnum
            strAdapterDescription = ObjMgt("Caption").ToString.Substring(11)
            If strAdapterDescription = Adapter Then
                ' Same direct assignment as GetDHCPServer: a match with no secondary WINS server
                ' gives Nothing.
                strReturn = ObjMgt("WINSSecondaryServer")
            End If
        Next ObjMgt

        Return strReturn
    End Function
    Private Function GetPrimWins(ByVal Adapter As String) As String
        Dim strAdapterDescription As String
        Dim strReturn As String = String.Empty
        Dim mgtclass As ManagementClass
        Dim colUEnum As ManagementObjectCollection
        Dim ObjMgt As ManagementObject

        mgtclass = New ManagementClass("Win32_NetworkAdapterConfiguration")

        colUEnum = mgtclass.GetInstances

        For Each ObjMgt In colUEnum
            strAdapterDescription = ObjMgt("Caption").ToString.Substring(11)
            If strAdapterDescription = Adapter Then
                ' Returns the primary WINS server of the last matching adapter. An empty property
                ' value gives Nothing.
                strReturn = ObjMgt("WINSPrimaryServer")
            End If
        Next ObjMgt

        Return strReturn
    End Function
End Class
