Imports System.Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub mnAuthorizedApps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAuthorizedApps.Click
        Dim frmAuthorizedApps As New frmListAutoAppFW

        frmAuthorizedApps.Authorized_Applications()
        frmAuthorizedApps.Show()
    End Sub

    Private Sub mnAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAuto.Click
        Dim frmStandardProfileApps As New frmListAutoAppFW

        ' listApplicationAuthoriziesed lets the firewall's errors reach its caller.
        Try
            frmStandardProfileApps.listApplicationAuthoriziesed()
            frmStandardProfileApps.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Firewall", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The current profile's globally open ports: name, port, protocol (6 TCP, 17 UDP), enabled
    ''' and scope (0 all, 1 local subnet, 2 custom).
    ''' </summary>
    Private Sub mnGlobalOpenPorts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnGlobalOpenPorts.Click
        Dim info As New StringBuilder
        Dim frmInfoPorts As New frmInfo

        Try
            Dim mgr As Object = CreateObject("HNetCfg.FwMgr")
            For Each openPort As Object In mgr.LocalPolicy.CurrentProfile.GloballyOpenPorts
                info.Append("Name: " & openPort.Name & vbNewLine & "Port: " & openPort.Port & vbNewLine & _
                    "Protocol: " & openPort.Protocol & vbNewLine & "Enabled: " & openPort.Enabled & vbNewLine & _
                    "Scope: " & openPort.Scope & vbNewLine & vbNewLine)
            Next
        Catch ex As Exception
            info.Append(ex.Message)
        End Try
        frmInfoPorts.txtInfo.Text = info.ToString
        frmInfoPorts.Show()
    End Sub

    Private Sub mnListFWServiceProps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnListFWServiceProps.Click
        Dim info As New StringBuilder
        Dim frmInfoServices As New frmInfo

        Try
            Dim mgr As Object = CreateObject("HNetCfg.FwMgr")
            For Each service As Object In mgr.LocalPolicy.CurrentProfile.Services
                info.Append("Name: " & service.Name & vbNewLine & "Enabled: " & service.Enabled & vbNewLine & _
                    "Scope: " & service.Scope & vbNewLine & "Remote addresses: " & service.RemoteAddresses & vbNewLine & vbNewLine)
            Next
        Catch ex As Exception
            info.Append(ex.Message)
        End Try
        frmInfoServices.txtInfo.Text = info.ToString
        frmInfoServices.Show()
    End Sub
End Class
