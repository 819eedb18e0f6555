' Stand-in for WMI: System.Management (ManagementClass, ManagementObjectCollection, ManagementObject)
' and GetObject("winmgmts:..."), which Mono lacks. Compiled only when the build is not on Windows.
' It answers the classes the program reads (Win32_NetworkAdapterConfiguration, Win32_NetworkAdapter,
' Win32_IP4RouteTable, Win32_NetworkProtocol) from this machine's state: System.Net.NetworkInformation,
' /proc/net/route, /proc/net/protocols, /sys/class/net (resolv.conf through NetworkInformation). A value
' the machine does not have is Nothing, as WMI gives it. It writes the adapter keys that Windows keeps
' under HKLM\SYSTEM\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002BE10318}\000N
' (N: the interface index) into Mono's registry. Win32_NetworkAdapter's Disable/Enable play the driver
' in this process only: after Enable the adapter's MACAddress is its NetworkAddress value where set,
' else its physical address. The machine's interfaces are never changed. The DHCP methods have no
' lease to act on here: they report success (0) and change nothing.
Option Compare Text

Imports System.Dynamic
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Public Class ManagementObject
    Inherits DynamicObject
    Private ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Public Sub New()
    End Sub

    Friend Sub New(ByVal className As String)
        Item("__CLASS") = className
    End Sub

    Default Public Property Item(ByVal propertyName As String) As Object
        Get
            Dim value As Object = Nothing
            Properties.TryGetValue(propertyName, value)
            Return value
        End Get
        Set(ByVal value As Object)
            Properties(propertyName) = value
        End Set
    End Property

    Public Function InvokeMethod(ByVal methodName As String, ByVal args() As Object) As Object
        Select Case Item("__CLASS") & "." & methodName
            Case "Win32_NetworkAdapterConfiguration.ReleaseDHCPLease", "Win32_NetworkAdapterConfiguration.RenewDHCPLeaseAll"
            Case "Win32_NetworkAdapter.Disable"
                WmiMachine.SetDisabled(Item("Description"), True)
            Case "Win32_NetworkAdapter.Enable"
                WmiMachine.SetDisabled(Item("Description"), False)
            Case Else
                Throw New MissingMemberException(Item("__CLASS"), methodName)
        End Select
        Return 0UI
    End Function

    ' Late-bound reads (obj.IPAddress, obj.IPAddress(i), obj.Age) and method calls (obj.ReleaseDHCPLease()).
    Public Overrides Function TryInvokeMember(ByVal binder As InvokeMemberBinder, ByVal args() As Object, ByRef result As Object) As Boolean
        If Properties.ContainsKey(binder.Name) OrElse Not WmiMachine.Methods.Contains(binder.Name, StringComparer.OrdinalIgnoreCase) Then
            result = Item(binder.Name)
            If args.Length > 0 Then result = result(args(0))
        Else
            result = InvokeMethod(binder.Name, args)
        End If
        Return True
    End Function
End Class

Public Class ManagementClass
    Inherits ManagementObject

    Public Sub New(ByVal path As String)
        MyBase.New(path)
    End Sub

    Public Function GetInstances() As ManagementObjectCollection
        Return WmiMachine.Instances(Item("__CLASS"))
    End Function
End Class

Public Class ManagementObjectCollection
    Inherits List(Of ManagementObject)
End Class

' What GetObject("winmgmts:...") gives: ExecQuery("Select * from Class [Where Property = Value]") and Get(Class).
Public Class SWbemServices
    Public Function ExecQuery(ByVal wql As String) As ManagementObjectCollection
        Dim query As Match = Regex.Match(wql, "from\s+(\w+)(\s+where\s+(\w+)\s*=\s*'?([^']*?)'?\s*)?$", RegexOptions.IgnoreCase)
        Dim result As New ManagementObjectCollection
        For Each instance As ManagementObject In WmiMachine.Instances(query.Groups(1).Value)
            If Not query.Groups(2).Success OrElse CStr(instance(query.Groups(3).Value)) = query.Groups(4).Value Then result.Add(instance)
        Next
        Return result
    End Function

    Public Function [Get](ByVal className As String) As ManagementClass
        Return New ManagementClass(className)
    End Function
End Class

Public Module WmiMoniker
    Public Function GetObject(ByVal moniker As String) As Object
        If Not moniker.StartsWith("winmgmts:") Then Throw New Exception("Cannot create ActiveX component.")
        Return New SWbemServices
    End Function
End Module

Friend NotInheritable Class WmiMachine
    Friend Shared ReadOnly Methods As String() = {"ReleaseDHCPLease", "RenewDHCPLeaseAll", "Disable", "Enable"}
    Private Const ClassKey As String = "SYSTEM\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002BE10318}\"
    ' The address each adapter's driver took when it was loaded ("" for none), and the adapters disabled.
    Private Shared ReadOnly LoadedMac As New Dictionary(Of String, String)
    Private Shared ReadOnly Disabled As New HashSet(Of String)

    Friend Shared Sub SetDisabled(ByVal description As String, ByVal disable As Boolean)
        SyncLock LoadedMac
            If disable Then
                Disabled.Add(description)
            Else
                Disabled.Remove(description)
                LoadedMac.Remove(description)
            End If
        End SyncLock
    End Sub

    Friend Shared Function Instances(ByVal className As String) As ManagementObjectCollection
        Dim result As New ManagementObjectCollection
        Select Case className
            Case "Win32_NetworkAdapterConfiguration", "Win32_NetworkAdapter"
                For Each ni As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                    result.Add(Adapter(className, ni))
                Next
            Case "Win32_IP4RouteTable"
                For Each route As String() In Routes()
                    Dim instance As New ManagementObject(className)
                    instance("Destination") = route(1)
                    instance("Caption") = route(1)
                    instance("Name") = route(1)
                    instance("Mask") = route(7)
                    instance("NextHop") = route(2)
                    instance("Description") = route(1) & " - " & route(7) & " - " & route(2)
                    instance("InterfaceIndex") = IfIndex(route(0))
                    instance("Metric1") = CInt(route(6))
                    For metric As Integer = 2 To 5
                        instance("Metric" & metric) = -1
                    Next
                    ' RTF_GATEWAY: an indirect route (4), else a direct one (3).
                    instance("Type") = If((Convert.ToInt32(route(3), 16) And 2) = 2, 4, 3)
                    result.Add(instance)
                Next
            Case "Win32_NetworkProtocol"
                For Each line As String In File.ReadAllLines("/proc/net/protocols").Skip(1)
                    Dim instance As New ManagementObject(className)
                    instance("Name") = line.Split(" "c)(0)
                    instance("Description") = instance("Name")
                    result.Add(instance)
                Next
            Case Else
                Throw New ArgumentException("Invalid class " & className)
        End Select
        Return result
    End Function

    ' The IPv4 routes of /proc/net/route: Iface, Destination, Gateway, Flags, RefCnt, Use, Metric, Mask, ...
    ' with the addresses made dotted.
    Private Shared Function Routes() As List(Of String())
        Dim result As New List(Of String())
        For Each line As String In File.ReadAllLines("/proc/net/route").Skip(1)
            Dim fields As String() = line.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            For Each i As Integer In {1, 2, 7}
                fields(i) = New IPAddress(Convert.ToInt64(fields(i), 16)).ToString
            Next
            result.Add(fields)
        Next
        Return result
    End Function

    Private Shared Function IfIndex(ByVal name As String) As Integer
        Return CInt(File.ReadAllText("/sys/class/net/" & name & "/ifindex").Trim)
    End Function

    Private Shared Function Adapter(ByVal className As String, ByVal ni As NetworkInterface) As ManagementObject
        Dim instance As New ManagementObject(className)
        Dim ipProperties As IPInterfaceProperties = ni.GetIPProperties()
        Dim index As Integer = IfIndex(ni.Name)
        Dim uevent As String = "/sys/class/net/" & ni.Name & "/device/uevent"
        Dim driver As String = If(File.Exists(uevent), Regex.Match(File.ReadAllText(uevent), "DRIVER=(\S+)").Groups(1).Value, Nothing)
        Dim key As String = ClassKey & index.ToString("D4")
        Dim ipv4 = ipProperties.UnicastAddresses.Where(Function(a) a.Address.AddressFamily = Sockets.AddressFamily.InterNetwork).ToArray
        Dim gateways = Routes().Where(Function(r) r(0) = ni.Name AndAlso r(1) = "0.0.0.0" AndAlso r(2) <> "0.0.0.0").ToArray
        Dim mac As String
        Dim isDisabled As Boolean

        ' The adapter key, as Windows holds it; one left from an adapter of the same index is replaced.
        Try
            Using adapterKey As RegistryKey = Registry.LocalMachine.CreateSubKey(key)
                If CStr(adapterKey.GetValue("DriverDesc")) <> ni.Description Then
                    For Each valueName As String In adapterKey.GetValueNames()
                        adapterKey.DeleteValue(valueName)
                    Next
                    adapterKey.SetValue("DriverDesc", ni.Description)
                    adapterKey.SetValue("DriverVersion", File.ReadAllText(If(File.Exists("/sys/module/" & driver & "/version"), "/sys/module/" & driver & "/version", "/proc/sys/kernel/osrelease")).Trim)
                    adapterKey.SetValue("ProviderName", File.ReadAllText("/proc/sys/kernel/ostype").Trim)
                End If
            End Using
        Catch ex As Exception
            ' HKEY_LOCAL_MACHINE is writable only as root.
        End Try

        SyncLock LoadedMac
            If Not LoadedMac.ContainsKey(ni.Description) Then
                LoadedMac(ni.Description) = If(CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\" & key, "NetworkAddress", Nothing)), ni.GetPhysicalAddress.ToString)
            End If
            isDisabled = Disabled.Contains(ni.Description)
            mac = If(isDisabled OrElse LoadedMac(ni.Description) = "", Nothing, Regex.Replace(LoadedMac(ni.Description).ToUpper, "(..)(?=.)", "$1:"))
        End SyncLock

        instance("Caption") = "[" & index.ToString("D8") & "] " & ni.Description
        instance("Description") = ni.Description
        instance("MACAddress") = mac
        instance("ServiceName") = driver
        If className = "Win32_NetworkAdapter" Then
            instance("DeviceID") = index.ToString
            instance("Name") = ni.Description
            instance("NetConnectionID") = ni.Name
            instance("NetEnabled") = Not isDisabled
            instance("AdapterType") = If(ni.NetworkInterfaceType = NetworkInterfaceType.Ethernet, "Ethernet 802.3", Nothing)
            instance("PhysicalAdapter") = driver IsNot Nothing
        Else
            instance("DHCPEnabled") = ipProperties.GetIPv4Properties.IsDhcpEnabled
            instance("IPEnabled") = ipv4.Length > 0 AndAlso Not isDisabled
            If instance("IPEnabled") Then
                instance("IPAddress") = ipv4.Select(Function(a) a.Address.ToString).ToArray
                instance("IPSubnet") = ipv4.Select(Function(a) a.IPv4Mask.ToString).ToArray
                instance("DefaultIPGateway") = If(gateways.Length > 0, gateways.Select(Function(r) r(2)).ToArray, Nothing)
                instance("GatewayCostMetric") = If(gateways.Length > 0, gateways.Select(Function(r) CUShort(r(6))).ToArray, Nothing)
                instance("DNSServerSearchOrder") = ipProperties.DnsAddresses.Select(Function(a) a.ToString).ToArray
                instance("DNSDomain") = If(ipProperties.DnsSuffix = "", Nothing, ipProperties.DnsSuffix)
                instance("DNSHostName") = Dns.GetHostName
                instance("MTU") = CUInt(ipProperties.GetIPv4Properties.Mtu)
            End If
        End If
        Return instance
    End Function
End Class
