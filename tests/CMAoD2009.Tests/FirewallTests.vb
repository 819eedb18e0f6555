Imports Microsoft.Win32

' Firewall menu: the policy as Windows XP kept it in the registry, read through the stand-in.
Public Class FirewallTests
    Private Const Policy As String = "SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy"

    Private Shared Function Apps(ByVal item As ToolStripMenuItem) As String()
        item.PerformClick()
        Using list As frmListAutoAppFW = Application.OpenForms.OfType(Of frmListAutoAppFW).Last
            Return list.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray
        End Using
    End Function

    Private Shared Function Info(ByVal item As ToolStripMenuItem) As String
        item.PerformClick()
        Using window As frmInfo = Application.OpenForms.OfType(Of frmInfo).Last
            Return window.txtInfo.Text
        End Using
    End Function

    <Fact>
    Public Sub MenuItemsListTheStandardProfile()
        Registry.LocalMachine.DeleteSubKeyTree(Policy, False)
        Dim standard As RegistryKey = Registry.LocalMachine.CreateSubKey(Policy & "\StandardProfile")
        standard.CreateSubKey("AuthorizedApplications\List").SetValue("C:\Program Files\Mail\mail.exe", "C:\Program Files\Mail\mail.exe:*:Enabled:Mail Client")
        standard.CreateSubKey("GloballyOpenPorts\List").SetValue("3389:TCP", "3389:TCP:192.168.1.0/255.255.255.0:Enabled:Remote Desktop")
        standard.CreateSubKey("Services\List").SetValue("File and Printer Sharing", "LocalSubnet:Enabled:File and Printer Sharing")

        Using frm As New MainForm
            frm.Show()
            Dim expected As String() = {"Mail Client|True|2|C:\Program Files\Mail\mail.exe|*|0"}
            Assert.Equal(expected, Apps(frm.mnAuthorizedApps))
            Assert.Equal(expected, Apps(frm.mnAuto))
            Assert.Equal("Name: Remote Desktop" & vbNewLine & "Port: 3389" & vbNewLine & "Protocol: 6" & vbNewLine & "Enabled: True" & vbNewLine & "Scope: 2", Info(frm.mnGlobalOpenPorts).Trim)
            Assert.Equal("Name: File and Printer Sharing" & vbNewLine & "Enabled: True" & vbNewLine & "Scope: 1" & vbNewLine & "Remote addresses: LocalSubnet", Info(frm.mnListFWServiceProps).Trim)
        End Using
        Registry.LocalMachine.DeleteSubKeyTree(Policy, False)
    End Sub
End Class
