Imports System.Reflection
Imports Microsoft.Win32

' Adapter-Info tab: the adapter list, choosing an adapter, set MAC / restore default,
' the information windows and DHCP, through the program's handlers; expected values from this machine.
Public Class AdapterInfoTests
    Private Const ClassKey As String = "SYSTEM\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002BE10318}"

    ' Lines of a local command (ip), no traffic.
    Private Shared Function Run(ByVal args As String) As String()
        Dim p As Process = Process.Start(New ProcessStartInfo("ip", args) With {.RedirectStandardOutput = True, .UseShellExecute = False})
        Dim lines As String() = p.StandardOutput.ReadToEnd.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        p.WaitForExit()
        Return lines
    End Function

    ' `ip -o -4 addr`: interface name and address of each IPv4 address.
    Private Shared Function Ip4Addresses() As String()()
        Return Run("-o -4 addr").Select(Function(l) l.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)).Select(Function(f) New String() {f(1), f(3).Split("/"c)(0)}).ToArray
    End Function

    ' The dotted mask of a prefix length from 1 to 32.
    Private Shared Function Mask(ByVal prefix As Integer) As String
        Return New Net.IPAddress(BitConverter.GetBytes(Net.IPAddress.HostToNetworkOrder(-1 << (32 - prefix)))).ToString
    End Function

    Private Shared Function Lines(ByVal text As String) As String()
        Return text.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Shared Function PhysicalMac(ByVal name As String) As String
        Return File.ReadAllText("/sys/class/net/" & name & "/address").Trim.ToUpper
    End Function

    Private Shared Function Rows(ByVal frm As MainForm) As String()
        Return frm.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray
    End Function

    Private Shared Function Row(ByVal frm As MainForm, ByVal adapter As String) As ListViewItem
        Return frm.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = adapter)
    End Function

    Private Shared Sub Handler(ByVal frm As Object, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        frm.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {frm, e})
    End Sub

    ' The main window as the README starts it, once its background adapter list is in.
    Private Shared Function OpenMainForm() As MainForm
        Dim frm As New MainForm
        frm.Show()
        Dim until As Date = Now.AddSeconds(60)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While (frm.bgwListNic.IsBusy OrElse frm.ListView1.Items.Count = 0) AndAlso Now < until
        Return frm
    End Function

    ' The texts of the message boxes that action shows; each is answered with OK.
    Friend Shared Function Messages(ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToArray
                                           shown.Add(CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return shown
    End Function

    ' The adapter with an IPv4 address and a driver (eth0 here), chosen in the list.
    Private Shared Function ChooseAdapter(ByVal frm As MainForm) As String
        Dim adapter As String = Ip4Addresses().Select(Function(a) a(0)).First(Function(n) File.Exists("/sys/class/net/" & n & "/device/uevent"))
        frm.ListView1.SelectedItems.Clear()
        Row(frm, adapter).Selected = True
        Return adapter
    End Function

    Private Shared Function NetworkAddress(ByVal adapter As String) As Object
        Return Registry.GetValue("HKEY_LOCAL_MACHINE\" & MAC32.AdapterKey(adapter), "NetworkAddress", Nothing)
    End Function

    <Fact>
    Public Sub AdapterListFillsOnOpenAndOnRefreshInBothModes()
        Dim frm As MainForm = OpenMainForm()
        Dim ipEnabled As String() = Ip4Addresses().Select(Function(a) a(0)).Distinct.OrderBy(Function(t) t).ToArray
        Dim all As String() = Directory.GetDirectories("/sys/class/net").Select(Function(d) Path.GetFileName(d)).OrderBy(Function(t) t).ToArray
        Assert.Equal(ipEnabled, Rows(frm))
        For Each address As String() In Ip4Addresses().Where(Function(a) PhysicalMac(a(0)) <> "00:00:00:00:00:00")
            Assert.Contains(address(1), Row(frm, address(0)).SubItems(2).Text)
            Assert.Equal(PhysicalMac(address(0)), Row(frm, address(0)).SubItems(1).Text)
        Next
        frm.cbIPEnabled.Checked = False
        frm.btnRefresh.PerformClick()
        Assert.Equal(all, Rows(frm))
        frm.ListView1.Items.Clear()
        frm.bgwListAllNic.RunWorkerAsync()
        Do While frm.bgwListAllNic.IsBusy
            Application.DoEvents()
        Loop
        Assert.Equal(all, Rows(frm))
        frm.cbIPEnabled.Checked = True
        ' Two addresses of one adapter stay apart, and so do their masks.
        Shell("ip addr add 127.0.0.77/8 dev lo", AppWinStyle.Hide, True)
        frm.btnRefresh.PerformClick()
        Shell("ip addr del 127.0.0.77/8 dev lo", AppWinStyle.Hide, True)
        Assert.Equal(ipEnabled, Rows(frm))
        Assert.Equal("127.0.0.1 / 127.0.0.77", Row(frm, "lo").SubItems(2).Text)
        Assert.Equal("255.0.0.0 / 255.0.0.0", Row(frm, "lo").SubItems(3).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ChoosingAnAdapterShowsItsAddressAndDriverFromItsKey()
        Dim frm As MainForm = OpenMainForm()
        Dim adapter As String = ChooseAdapter(frm)
        Assert.Equal(adapter, frm.lv2i)
        Assert.Equal(Row(frm, adapter).SubItems(1).Text, frm.label_mactext.Text)
        Assert.Equal(adapter, frm.Label_DriverDesc.Text)
        Dim adapterKey As RegistryKey = Registry.LocalMachine.OpenSubKey(MAC32.AdapterKey(adapter))
        Assert.NotEqual("", frm.Label_Driver.Text)
        Assert.Equal(adapterKey.GetValue("DriverVersion"), frm.Label_Driver.Text)
        Assert.NotEqual("", frm.Label_Provider.Text)
        Assert.Equal(adapterKey.GetValue("ProviderName"), frm.Label_Provider.Text)
        frm.ListView1.SelectedItems.Clear()
        Assert.Equal(adapter, frm.lv2i)
        frm.Close()
    End Sub

    <Fact>
    Public Sub InformationWindowsShowThisMachinesValues()
        Dim frm As MainForm = OpenMainForm()
        Dim adapter As String = ChooseAdapter(frm)
        Dim gateway As String = Run("-4 route").First(Function(l) l.StartsWith("default")).Split(" "c)(2)
        Dim window As Func(Of String, String()) = Function(link)
                                                    Handler(frm, link, Nothing)
                                                    Dim info As frmInfo = Application.OpenForms.OfType(Of frmInfo).Last
                                                    Dim text As String = info.txtInfo.Text
                                                    info.Close()
                                                    Return Lines(text)
                                                End Function

        Dim properties As String() = window("LinkLabel2_LinkClicked")
        Assert.Contains("MAC Address:" & vbTab & vbTab & vbTab & PhysicalMac(adapter), properties)
        Assert.Contains("IP-Address:" & vbTab & vbTab & vbTab & Ip4Addresses().First(Function(a) a(0) = adapter)(1), properties)
        Assert.Contains("Default IP Gateway:" & vbTab & vbTab & vbTab & gateway, properties)
        Assert.Equal(Ip4Addresses().Select(Function(a) a(1)).OrderBy(Function(a) a), _
                     window("llAllIp_LinkClicked").Skip(1).OrderBy(Function(a) a))
        Dim adapters As String() = window("llAdapterInfo_LinkClicked")
        For Each name As String In Directory.GetDirectories("/sys/class/net").Select(Function(d) Path.GetFileName(d))
            Assert.Contains("Name:" & vbTab & vbTab & vbTab & name, adapters)
        Next
        Dim protocols As String() = window("llProtocoll_LinkClicked")
        For Each line As String In File.ReadAllLines("/proc/net/protocols").Skip(1)
            Assert.Contains("Name:" & vbTab & vbTab & vbTab & line.Split(" "c)(0), protocols)
        Next

        Handler(frm, "llIP4RouteTable_LinkClicked", Nothing)
        Dim table As frmIP4Table = Application.OpenForms.OfType(Of frmIP4Table).Last
        ' Destination, Mask, Next Hop, Type of each row, against `ip -4 route`.
        Dim shown As String() = table.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(4).Text & " " & i.SubItems(7).Text & " " & i.SubItems(14).Text & " " & i.SubItems(16).Text).OrderBy(Function(r) r).ToArray
        Dim expected As String() = Run("-4 route").Select(Function(l) l.Split(" "c)).Select(Function(f) If(f(0) = "default", "0.0.0.0 0.0.0.0 " & f(2) & " Indirect", _
            f(0).Split("/"c)(0) & " " & Mask(CInt(f(0).Split("/"c)(1))) & " 0.0.0.0 Direct")).OrderBy(Function(r) r).ToArray
        table.Close()
        Assert.Equal(expected, shown)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DhcpReleaseAndRenewShowTheirMessageAndRefreshTheList()
        Dim frm As MainForm = OpenMainForm()
        frm.ListView1.Items.Clear()
        Assert.Equal(New String() {"IP-Address released"}, Messages(Sub() frm.mnRelease.PerformClick()))
        Assert.NotEmpty(frm.ListView1.Items)
        frm.ListView1.Items.Clear()
        Assert.Equal(New String() {"IP-Address renewed"}, Messages(Sub() frm.mnRenew.PerformClick()))
        Assert.NotEmpty(frm.ListView1.Items)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SetNewMacThenRestoreDefault()
        Dim frm As MainForm = OpenMainForm()
        Dim adapter As String = ChooseAdapter(frm)
        frm.mac_text.Text = "00-02-9C:00:C5:10"
        Assert.Empty(Messages(Sub() frm.btnChangeMAC.PerformClick()))
        Assert.Equal("00029C00C510", NetworkAddress(adapter))
        Assert.Equal("00:02:9C:00:C5:10", Row(frm, adapter).SubItems(1).Text)
        frm.btnDefault.PerformClick()
        Assert.Null(NetworkAddress(adapter))
        Assert.Equal(PhysicalMac(adapter), Row(frm, adapter).SubItems(1).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SetNewMacRefusesABadAddressAndShowsTheErrorOfAnAdapterWithoutKey()
        Dim frm As MainForm = OpenMainForm()
        Dim adapter As String = ChooseAdapter(frm)
        frm.mac_text.Text = "00:11:22"
        Assert.Contains("12 hex digits", Assert.Single(Messages(Sub() frm.btnChangeMAC.PerformClick())))
        Assert.Null(NetworkAddress(adapter))
        Assert.Equal(PhysicalMac(adapter), Row(frm, adapter).SubItems(1).Text)
        ' An adapter without an adapter key: the error is shown and nothing is written.
        frm.lv2i = "no such adapter"
        frm.mac_text.Text = "00:11:22:33:44:55"
        Assert.Single(Messages(Sub() frm.btnChangeMAC.PerformClick()))
        Assert.DoesNotContain(Registry.LocalMachine.OpenSubKey(ClassKey).GetSubKeyNames, Function(k) Registry.LocalMachine.OpenSubKey(ClassKey & "\" & k).GetValue("NetworkAddress") IsNot Nothing)
        frm.Close()
    End Sub
End Class
