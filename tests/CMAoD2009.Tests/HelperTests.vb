Imports System.Linq
Imports System.Reflection
Imports Microsoft.Win32

' The helper classes that the program offers its callers.
Public Class HelperTests
    Private ReadOnly Program As CMAoD_2009.My.MyApplication = CMAoD_2009.My.MyProject.Application

    Private Shared Function TempFile() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
    End Function

    <Fact>
    Public Sub ErrorLogLinesLandInTheDaysFile()
        Dim day As String = "\" & Format(Now, "yyyy_MM_dd") & ".log"
        ' clsIsoStorage logs its own failures, here the delete of a first-run marker that is not there.
        Dim isoLog As String = Program.Info.DirectoryPath & "\ErrorLogs" & day
        Dim lines As Integer = If(File.Exists(isoLog), File.ReadAllLines(isoLog).Length, 0)
        Dim iso As New clsIsoStorage
        iso.DeletefirstRun()
        Assert.Equal(lines + 1, File.ReadAllLines(isoLog).Length)
        Assert.Contains(vbTab & CMAoD_2009.My.MyProject.User.Name & vbTab, File.ReadAllLines(isoLog).Last)

        Dim form As New MainForm
        Dim message As String = "Testfehler " & Guid.NewGuid.ToString
        GetType(MainForm).GetField("ErrorMessage", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, message)
        form.WriteToErrorLogFile()
        Dim formLog As String = GetType(MainForm).GetField("lDir", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form) & day
        Assert.Equal(message, File.ReadAllLines(formLog).Last)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub RegistryHelpersReadDeleteAndKeepTheFormsPlace()
        Dim key As String = "SOFTWARE\CMAoD2009Tests\" & Guid.NewGuid.ToString("N")
        Dim roots() As RegistryKey = {Registry.LocalMachine, Registry.CurrentUser, Registry.ClassesRoot}
        For Each root As RegistryKey In roots
            root.CreateSubKey(key).SetValue("Name", "Wert")
        Next
        Assert.Equal("Wert", Program.GetLMRegistryLocalMachine(key)("Name"))
        Assert.Equal("Wert", Program.GetLMRegistryCurrentUser(key)("Name"))
        Assert.Equal("Wert", Program.GetLMRegistryClassesRoot(key)("Name"))
        Assert.Null(Program.GetLMRegistryLocalMachine(key & "\Missing"))

        Dim hklm As CMAoD_2009.My.MyApplication.HKEY_ROOTS = CMAoD_2009.My.MyApplication.HKEY_ROOTS.HKEY_LOCAL_MACHINE
        Assert.True(Program.RegDelValueName(hklm, key, "Name"))
        Assert.Equal(0, Program.GetLMRegistryLocalMachine(key).Count)
        Assert.False(Program.RegDelValueName(hklm, key, "Name"))

        Dim saved As New Form With {.StartPosition = FormStartPosition.Manual, .Left = 12, .Top = 34, .Width = 567, .Height = 321}
        Call New FormSettings(key & "\", "MainForm").SaveSettings(saved)
        Dim applied As New Form
        Call New FormSettings(key & "\", "MainForm").ApplySettings(applied)
        Assert.Equal(saved.Bounds, applied.Bounds)
        For Each root As RegistryKey In roots
            root.DeleteSubKeyTree(key)
        Next
    End Sub

    <Fact>
    Public Sub FirstRunMarkerIsWrittenReadBackAndDeleted()
        Dim iso As New clsIsoStorage
        iso.WriteFirstRunIsoStore("31.01.2009")
        Assert.Equal("31.01.2009", iso.ReadFirstRunIsoStore())
        iso.DeletefirstRun()
        Assert.Equal("", iso.ReadFirstRunIsoStore())
    End Sub

    <Fact>
    Public Sub EncodingRoundTripsAndTheKeyFileReadsBack()
        Assert.Equal("CMAoD 2009", clsEncryption.DecodeBase64(clsEncryption.EncodeBase64("CMAoD 2009")))
        Dim keyFile As String = TempFile()
        Dim mkey As New clsMKey
        mkey.PutKeyObjectAsFile(mkey.KeyMD5("Lizenz 4711"), keyFile)
        Assert.Equal("Lizenz 4711", mkey.ReKeyMD5(keyFile))
        File.Delete(keyFile)
    End Sub

    <Fact>
    Public Sub EachFileClassKeepsAnObjectInAFile()
        Dim fileName As String = TempFile()
        Dim kept As New List(Of String) From {"00-0C-29", "Adapter"}
        For Each keeper As Object In New Object() {New clsPutAndGetFiles, New clsSaveAndReadFromHDD, New clsWriteReadFromHDD}
            ' An object that cannot be written fails the call, and the file is closed again.
            Assert.ThrowsAny(Of Runtime.Serialization.SerializationException)(Sub() keeper.PutObjectAsFile(New Diagnostics.Stopwatch, fileName))
            keeper.PutObjectAsFile(kept, fileName)
            Assert.Equal(kept, CType(keeper.GetFileAsObject(fileName), List(Of String)))
            File.Delete(fileName)
        Next
    End Sub

    <Fact>
    Public Sub Crc32OfTheCheckString()
        Dim fileName As String = TempFile()
        File.WriteAllText(fileName, "123456789")
        Assert.Equal("CBF43926", New crc32Check().GetCRC32(fileName))
        File.Delete(fileName)
    End Sub

    <Fact>
    Public Sub GetMacAnswersFromTheArpTable()
        ' The complete entries of the ARP table: address, type, flags (0x2: complete), MAC, mask, device.
        Dim complete = Function() File.ReadAllLines("/proc/net/arp").Skip(1).Select(Function(l) l.Split(" "c).Where(Function(s) s <> "").ToArray).Where(Function(f) (Convert.ToInt32(f(2), 16) And 2) <> 0)
        Dim netns As Boolean = Not complete().Any
        If netns Then
            ' No complete entry: a host in a network namespace of our own, reached once so that the table holds it.
            Shell("sh -c ""ip netns add cmaodarp; ip link add vcmaod0 type veth peer name vcmaod1 netns cmaodarp; ip addr add 10.77.12.1/24 dev vcmaod0; ip link set vcmaod0 up; ip -n cmaodarp addr add 10.77.12.2/24 dev vcmaod1; ip -n cmaodarp link set vcmaod1 up""", AppWinStyle.Hide, True)
            Dim reply As New System.Net.NetworkInformation.Ping
            reply.Send("10.77.12.2", 3000)
        End If
        Dim entry() As String = complete().First
        Dim gm As New GetMac With {.Seperator = ":"}
        Assert.Equal(entry(3), gm.GetMACStringHex(gm.GetMacAddress(entry(0))))
        ' An address that the table does not hold gives six zero bytes.
        Assert.Equal("00:00:00:00:00:00", gm.GetMACStringHex(gm.GetMacAddress("127.0.0.1")))
        If netns Then Shell("ip netns del cmaodarp", AppWinStyle.Hide, True)
    End Sub

    <Fact>
    Public Sub ListviewItemComparerOrdersRowsByItsColumn()
        Dim rows() As ListViewItem = {New ListViewItem({"1", "c"}), New ListViewItem({"2", "a"}), New ListViewItem({"3", "b"})}
        Array.Sort(rows, New ListviewItemComparer(1))
        Assert.Equal({"2", "3", "1"}, rows.Select(Function(i) i.Text))
    End Sub
End Class
