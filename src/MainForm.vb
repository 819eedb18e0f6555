' Declares the form's designer-managed controls and the fields the rest of the partial class
' shares: an error-log buffer with its on/off flag, packet monitors and captured packets, the
' known network interfaces and the selected one, a result flag and a ping timeout. Two P/Invoke
' signatures bind the same SendARP export of iphlpapi.dll. That function sends an ARP request for
' an IPv4 address and writes the hardware address that answers into a byte buffer the caller
' supplies. Option Strict On means every narrowing conversion in the class must be written out
' explicitly, such as reading text box input into these fields.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading
Imports System.Security.AccessControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each control field lets methods elsewhere in the partial class attach to its
    ''' events with Handles clauses, and assigning a new instance to the field moves those handlers
    ''' to it.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GP3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents llAllIp As System.Windows.Forms.LinkLabel
    Friend WithEvents llIP4RouteTable As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents llAdapterInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents llProtocoll As System.Windows.Forms.LinkLabel
    Friend WithEvents llDisclaimer As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents mac_text As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cbIPEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents btnChangeMAC As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Provider As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_DriverDesc As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_Driver As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents label_mactext As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Statusbar1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DHCPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRelease As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRenew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents NicInfo As System.Windows.Forms.TabPage
    Friend WithEvents Traffic As System.Windows.Forms.TabPage
    Friend WithEvents SPMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer8 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer10 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvAdaptersPobs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader71 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SplitContainer6 As System.Windows.Forms.SplitContainer
    Friend WithEvents cbAppend As System.Windows.Forms.CheckBox
    Friend WithEvents StatusLabelPOBS As System.Windows.Forms.Label
    Friend WithEvents llExportPOBS As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtIP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPingTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents pbPing As System.Windows.Forms.ProgressBar
    Friend WithEvents ListViewPING As System.Windows.Forms.ListView
    Friend WithEvents colIPAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents colReply As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMAC As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread, so that handler must not
    ''' touch controls directly. ProgressChanged and RunWorkerCompleted are raised back on the UI
    ''' thread when the worker is started from it.
    ''' </summary>
    Friend WithEvents bgwSCAN As System.ComponentModel.BackgroundWorker
    Friend WithEvents cbGetMAC As System.Windows.Forms.CheckBox
    Friend WithEvents cbResolveHost As System.Windows.Forms.CheckBox
    Friend WithEvents colHostname As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenNetworkscanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportScanListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes this Private. It stays Nothing until a builder is created, so
    ''' appending to it before that throws NullReferenceException.
    ''' </summary>
    Dim myErrorLogstring As StringBuilder
    ''' <summary>
    ''' Defaults to False until set.
    ''' </summary>
    Dim WriteErrorLogfile As Boolean
#Region "Declarations"
    ''' <summary>
    ''' The array variable starts as Nothing, so it has to be created or sized with ReDim before any
    ''' element is stored.
    ''' </summary>
    Private interceptedPacketMonitors() As MonitorSelectedAdapters 'Monitors network adapters, collecting packets
    ''' <summary>
    ''' ArrayList stores Object items, so under Option Strict each packet read back must be cast to
    ''' its type explicitly.
    ''' </summary>
    Private interceptedPackets As ArrayList 'Holds captured packets

    ''' <summary>
    ''' Stays Nothing until assigned, so any loop over it needs that assignment to have happened
    ''' first.
    ''' </summary>
    Private vsNetworkInterfaces As NetworkInterface() 'Holds the list of available network interfaces 
    ''' <summary>
    ''' A single interface reference, Nothing until one is assigned.
    ''' </summary>
    Private vsCurrentInterface As NetworkInterface

#End Region
#Region "Network Card Properties"
    ''' <summary>
    ''' Public field, so code outside the form can read or change it too.
    ''' </summary>
    Public Result As Boolean
    ''' <summary>
    ''' A Short holds -32768 to 32767. Converting a larger entry such as 40000 with CShort raises
    ''' OverflowException.
    ''' </summary>
    Public PingTimeOut As Short

#Region "P/Invoke Declarations"
    ''' <summary>
    ''' SetLastError lets Marshal.GetLastWin32Error be read after the call. DestIP and SrcIP are
    ''' IPv4 addresses packed into an Integer in network byte order, and SrcIP may be 0 to let the
    ''' system pick the source. On entry PhyAddrLen gives the buffer size in bytes, for example 6
    ''' for an Ethernet address, and on return it holds the number of bytes written. A return of 0
    ''' means success, and any other value is a Win32 error code.
    ''' </summary>
    <DllImport("iphlpapi.dll", EntryPoint:="SendARP", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function SendARP1(ByVal DestIP As Integer, ByVal SrcIP As Integer, _
                                    ByVal pMacAddr() As Byte, _
                                    ByRef PhyAddrLen As Integer) As Integer
    End Function
    ''' <summary>
    ''' Binds the same native export as SendARP1 but without SetLastError, ExactSpelling or an
    ''' explicit CharSet, so the last Win32 error is not captured for later reading. The parameters
    ''' and return value follow the same rules as SendARP1.
    ''' </summary>
    <DllImport("iphlpapi.dll", EntryPoint:="SendARP")> _
    Public Shared Function SendARP2(ByVal DestIP As Integer, ByVal ScrIP As Integer, _
                                    ByVal MacAdrBuf As Byte(), _
                                    ByRef PhyAdrLen As Integer) As Integer
    End Function

#End Region
#End Region
End Class
