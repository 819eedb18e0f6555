' Stand-in for the Windows Firewall's COM object "HNetCfg.FwMgr" (CreateObject in frmListAutoAppFW and
' MainForm.Firewall.vb), which Mono does not have. It reads the policy where Windows XP kept it, in the
' registry under HKLM\SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\
' StandardProfile:
'   AuthorizedApplications\List   value <path>       = "path:scope:enabled:name"
'   GloballyOpenPorts\List        value <port:proto> = "port:proto:scope:enabled:name"
'   Services\List                 value <name>       = "scope:enabled:name"
' where scope is "*", "LocalSubnet" or a list of addresses, and enabled is "Enabled" or "Disabled".
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

<ProgId("HNetCfg.FwMgr")> _
Public Class FirewallManager
    Public ReadOnly Property LocalPolicy() As FirewallPolicy
        Get
            Return New FirewallPolicy
        End Get
    End Property
End Class

Public Class FirewallPolicy
    ''' <summary>A machine outside a domain: the standard profile is the current one.</summary>
    Public ReadOnly Property CurrentProfile() As FirewallProfile
        Get
            Return GetProfileByType(1)
        End Get
    End Property

    ''' <summary>1 is the standard profile (NET_FW_PROFILE_TYPE), the one its caller asks for.</summary>
    Public Function GetProfileByType(ByVal profileType As Integer) As FirewallProfile
        Return New FirewallProfile("StandardProfile")
    End Function
End Class

Public Class FirewallProfile
    Private profileKey As String

    Public Sub New(ByVal profileName As String)
        profileKey = "SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\" & profileName & "\"
    End Sub

    Public ReadOnly Property AuthorizedApplications() As List(Of FirewallRule)
        Get
            Dim rules As New List(Of FirewallRule)
            For Each entry As KeyValuePair(Of String, String) In ReadList("AuthorizedApplications")
                ' The path (with its drive's colon) is the value's name; scope, enabled and name follow it.
                Dim fields As String() = entry.Value.Substring(entry.Key.Length + 1).Split(New Char() {":"c}, 3)
                rules.Add(New FirewallRule(fields(2), fields(0), fields(1) = "Enabled") With {.ProcessImageFileName = entry.Key})
            Next
            Return rules
        End Get
    End Property

    Public ReadOnly Property GloballyOpenPorts() As List(Of FirewallRule)
        Get
            Dim rules As New List(Of FirewallRule)
            For Each entry As KeyValuePair(Of String, String) In ReadList("GloballyOpenPorts")
                Dim fields As String() = entry.Value.Split(New Char() {":"c}, 5)
                ' Protocol as NET_FW_IP_PROTOCOL: 6 TCP, 17 UDP.
                rules.Add(New FirewallRule(fields(4), fields(2), fields(3) = "Enabled") With {.Port = CInt(fields(0)), .Protocol = IIf(fields(1).ToUpper = "UDP", 17, 6)})
            Next
            Return rules
        End Get
    End Property

    Public ReadOnly Property Services() As List(Of FirewallRule)
        Get
            Dim rules As New List(Of FirewallRule)
            For Each entry As KeyValuePair(Of String, String) In ReadList("Services")
                Dim fields As String() = entry.Value.Split(New Char() {":"c}, 3)
                rules.Add(New FirewallRule(fields(2), fields(0), fields(1) = "Enabled"))
            Next
            Return rules
        End Get
    End Property

    ' The values of the profile's <listName>\List key (name and data), none where the key is missing.
    Private Function ReadList(ByVal listName As String) As Dictionary(Of String, String)
        ReadList = New Dictionary(Of String, String)
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(profileKey & listName & "\List")
            If key Is Nothing Then Exit Function
            For Each valueName As String In key.GetValueNames
                ReadList.Add(valueName, key.GetValue(valueName).ToString)
            Next
        End Using
    End Function
End Class

''' <summary>An authorized application, open port or service, with the members of INetFwAuthorizedApplication,
''' INetFwOpenPort and INetFwService that the callers read.</summary>
Public Class FirewallRule
    Public Name As String
    Public ProcessImageFileName As String = ""
    Public Port As Integer
    Public Protocol As Integer
    Public RemoteAddresses As String
    Public Enabled As Boolean
    ''' <summary>NET_FW_IP_VERSION_ANY: XP kept no IP version.</summary>
    Public IpVersion As Integer = 2

    Public Sub New(ByVal ruleName As String, ByVal scope As String, ByVal ruleEnabled As Boolean)
        Name = ruleName
        RemoteAddresses = scope
        Enabled = ruleEnabled
    End Sub

    ''' <summary>NET_FW_SCOPE: 0 all, 1 local subnet, 2 custom.</summary>
    Public ReadOnly Property Scope() As Integer
        Get
            If RemoteAddresses = "*" Then Return 0
            If RemoteAddresses = "LocalSubnet" Then Return 1
            Return 2
        End Get
    End Property
End Class
