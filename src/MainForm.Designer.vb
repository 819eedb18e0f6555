Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "CMAoD Main Form Designer"

    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon

    Public WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Public WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Public WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Public WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Public WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Public WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Public WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Public WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents NMACBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim HerstellerLabel As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim MACLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Statusbar1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.IP2I = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.networkAvailabilityTextLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DHCPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRelease = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRenew = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitoringNetworkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IPNotToBeMonitoredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnGlobalOpenPorts = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnAuthorizedApps = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnListFWServiceProps = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnICMPSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRemSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnDisableFW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEnableFirewall = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnFileAndPrinter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRemoteAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnDefaultFireWall = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenNetworkscanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportScanListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.GP3 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.llAllIp = New System.Windows.Forms.LinkLabel()
        Me.llIP4RouteTable = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.llAdapterInfo = New System.Windows.Forms.LinkLabel()
        Me.llProtocoll = New System.Windows.Forms.LinkLabel()
        Me.llDisclaimer = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mac_text = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cbIPEnabled = New System.Windows.Forms.CheckBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnDefault = New System.Windows.Forms.Button()
        Me.btnChangeMAC = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label_Provider = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_DriverDesc = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_Driver = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.label_mactext = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.NicInfo = New System.Windows.Forms.TabPage()
        Me.ConfigInfo = New System.Windows.Forms.TabPage()
        Me.bytesReceivedText = New System.Windows.Forms.Label()
        Me.bytesSentLabel = New System.Windows.Forms.Label()
        Me.bytesReceivedLabel = New System.Windows.Forms.Label()
        Me.bytesSentText = New System.Windows.Forms.Label()
        Me.speedText = New System.Windows.Forms.Label()
        Me.speedLabel = New System.Windows.Forms.Label()
        Me.operationalStatusLabel = New System.Windows.Forms.Label()
        Me.supportsMulticastLabel = New System.Windows.Forms.Label()
        Me.operationalStatusText = New System.Windows.Forms.Label()
        Me.supportsMulticastText = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.comboWhoAmIInfo = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lvPublicIP = New System.Windows.Forms.ListView()
        Me.ColumnHeader67 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader68 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.dnsSuffixLabel = New System.Windows.Forms.Label()
        Me.addressInfoListView = New System.Windows.Forms.ListView()
        Me.addressColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.addressTypeColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.networkInterfacesCombo = New System.Windows.Forms.ComboBox()
        Me.ScanNetwork = New System.Windows.Forms.TabPage()
        Me.cbResolveHost = New System.Windows.Forms.CheckBox()
        Me.ListViewPING = New System.Windows.Forms.ListView()
        Me.colIPAddress = New System.Windows.Forms.ColumnHeader()
        Me.colReply = New System.Windows.Forms.ColumnHeader()
        Me.colMAC = New System.Windows.Forms.ColumnHeader()
        Me.colHostname = New System.Windows.Forms.ColumnHeader()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pbPing = New System.Windows.Forms.ProgressBar()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPingTimeOut = New System.Windows.Forms.TextBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.txtIP3 = New System.Windows.Forms.TextBox()
        Me.txtIP2 = New System.Windows.Forms.TextBox()
        Me.txtIP1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbGetMAC = New System.Windows.Forms.CheckBox()
        Me.Manufacturer = New System.Windows.Forms.TabPage()
        Me.txtIdentifiy = New System.Windows.Forms.TextBox()
        Me.HerstellerTextBox = New System.Windows.Forms.TextBox()
        Me.NMACBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ManufacturerDataSet = New CMAoD_2009.ManufacturerDataSet()
        Me.NMACBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NMACBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.MACTextBox = New System.Windows.Forms.TextBox()
        Me.Traffic = New System.Windows.Forms.TabPage()
        Me.SPMain = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.SplitContainer10 = New System.Windows.Forms.SplitContainer()
        Me.btnStopMonitoring = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.bytesSentTextLabel1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bytesReceivedTextLabel1 = New System.Windows.Forms.Label()
        Me.lvAdaptersPobs = New System.Windows.Forms.ListView()
        Me.ColumnHeader71 = New System.Windows.Forms.ColumnHeader()
        Me.cbExternalInformation = New System.Windows.Forms.CheckBox()
        Me.cbTracking = New System.Windows.Forms.CheckBox()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.cbAppend = New System.Windows.Forms.CheckBox()
        Me.StatusLabelPOBS = New System.Windows.Forms.Label()
        Me.llExportPOBS = New System.Windows.Forms.LinkLabel()
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer()
        Me.lvCapturedPackets = New System.Windows.Forms.ListView()
        Me.TimeHeader = New System.Windows.Forms.ColumnHeader()
        Me.ProtocolHeader = New System.Windows.Forms.ColumnHeader()
        Me.SourceHeader = New System.Windows.Forms.ColumnHeader()
        Me.DestinationHeader = New System.Windows.Forms.ColumnHeader()
        Me.LengthHeader = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader70 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader69 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelExtInfosDestinationPorts = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelExtInfosSource = New System.Windows.Forms.LinkLabel()
        Me.llCSVFileports = New System.Windows.Forms.LinkLabel()
        Me.LabelSourcePortObs = New System.Windows.Forms.Label()
        Me.labelDestinationPortObs = New System.Windows.Forms.Label()
        Me.EventlogTab = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtTotalEntryCount = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblEntryType = New System.Windows.Forms.Label()
        Me.btnViewLogEntries = New System.Windows.Forms.Button()
        Me.rchEventLogOutput = New System.Windows.Forms.RichTextBox()
        Me.lstEntryType = New System.Windows.Forms.ListBox()
        Me.bgwDestination = New System.ComponentModel.BackgroundWorker()
        Me.bgwSource = New System.ComponentModel.BackgroundWorker()
        Me.bgwAdd = New System.ComponentModel.BackgroundWorker()
        Me.updateInfoTimerTracker = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.bgwListNic = New System.ComponentModel.BackgroundWorker()
        Me.bgwListAllNic = New System.ComponentModel.BackgroundWorker()
        Me.updateInfoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.NMACTableAdapter = New CMAoD_2009.ManufacturerDataSetTableAdapters.nMACTableAdapter()
        Me.TableAdapterManager = New CMAoD_2009.ManufacturerDataSetTableAdapters.TableAdapterManager()
        Me.bgwSCAN = New System.ComponentModel.BackgroundWorker()
        MACLabel = New System.Windows.Forms.Label()
        HerstellerLabel = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GP3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.NicInfo.SuspendLayout()
        Me.ConfigInfo.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.ScanNetwork.SuspendLayout()
        Me.Manufacturer.SuspendLayout()
        CType(Me.NMACBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManufacturerDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NMACBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NMACBindingNavigator.SuspendLayout()
        Me.Traffic.SuspendLayout()
        Me.SPMain.Panel1.SuspendLayout()
        Me.SPMain.Panel2.SuspendLayout()
        Me.SPMain.SuspendLayout()
        Me.SplitContainer8.Panel1.SuspendLayout()
        Me.SplitContainer8.Panel2.SuspendLayout()
        Me.SplitContainer8.SuspendLayout()
        Me.SplitContainer10.Panel1.SuspendLayout()
        Me.SplitContainer10.Panel2.SuspendLayout()
        Me.SplitContainer10.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        Me.SplitContainer7.Panel1.SuspendLayout()
        Me.SplitContainer7.Panel2.SuspendLayout()
        Me.SplitContainer7.SuspendLayout()
        Me.EventlogTab.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MACLabel
        '
        MACLabel.AutoSize = True
        MACLabel.Enabled = False
        MACLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MACLabel.Location = New System.Drawing.Point(10, 81)
        MACLabel.Name = "MACLabel"
        MACLabel.Size = New System.Drawing.Size(86, 13)
        MACLabel.TabIndex = 0
        MACLabel.Text = "MAC-Address:"
        '
        'HerstellerLabel
        '
        HerstellerLabel.AutoSize = True
        HerstellerLabel.Enabled = False
        HerstellerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        HerstellerLabel.Location = New System.Drawing.Point(10, 109)
        HerstellerLabel.Name = "HerstellerLabel"
        HerstellerLabel.Size = New System.Drawing.Size(86, 13)
        HerstellerLabel.TabIndex = 10
        HerstellerLabel.Text = "Manufacturer:"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(10, 32)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(242, 13)
        Label12.TabIndex = 13
        Label12.Text = "Please enter the firtst 6 digits of the MAC-Address:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Statusbar1, Me.ToolStripStatusLabel1, Me.IP2I, Me.ToolStripStatusLabel2, Me.networkAvailabilityTextLabel, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 591)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(840, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Statusbar1
        '
        Me.Statusbar1.Name = "Statusbar1"
        Me.Statusbar1.Size = New System.Drawing.Size(12, 17)
        Me.Statusbar1.Text = "-"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(132, 17)
        Me.ToolStripStatusLabel1.Text = "       IP (not monitored): "
        '
        'IP2I
        '
        Me.IP2I.Name = "IP2I"
        Me.IP2I.Size = New System.Drawing.Size(12, 17)
        Me.IP2I.Text = "-"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(25, 17)
        Me.ToolStripStatusLabel2.Text = "      "
        '
        'networkAvailabilityTextLabel
        '
        Me.networkAvailabilityTextLabel.Name = "networkAvailabilityTextLabel"
        Me.networkAvailabilityTextLabel.Size = New System.Drawing.Size(12, 17)
        Me.networkAvailabilityTextLabel.Text = "-"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel3.Text = "            "
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(589, 17)
        Me.ToolStripStatusLabel4.Spring = True
        Me.ToolStripStatusLabel4.Text = "Beta Release - ready for user evaluation, but still undergoing testing"
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramToolStripMenuItem, Me.DHCPToolStripMenuItem, Me.MonitoringNetworkToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem10, Me.ToolStripMenuItem9})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(840, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ProgramToolStripMenuItem
        '
        Me.ProgramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchForUpdatesToolStripMenuItem, Me.EndToolStripMenuItem})
        Me.ProgramToolStripMenuItem.Name = "ProgramToolStripMenuItem"
        Me.ProgramToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ProgramToolStripMenuItem.Text = "Program"
        '
        'SearchForUpdatesToolStripMenuItem
        '
        Me.SearchForUpdatesToolStripMenuItem.Enabled = False
        Me.SearchForUpdatesToolStripMenuItem.Name = "SearchForUpdatesToolStripMenuItem"
        Me.SearchForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SearchForUpdatesToolStripMenuItem.Text = "Search for Updates"
        '
        'EndToolStripMenuItem
        '
        Me.EndToolStripMenuItem.Name = "EndToolStripMenuItem"
        Me.EndToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.EndToolStripMenuItem.Text = "End"
        '
        'DHCPToolStripMenuItem
        '
        Me.DHCPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnRelease, Me.mnRenew})
        Me.DHCPToolStripMenuItem.Name = "DHCPToolStripMenuItem"
        Me.DHCPToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.DHCPToolStripMenuItem.Text = "DHCP"
        '
        'mnRelease
        '
        Me.mnRelease.Name = "mnRelease"
        Me.mnRelease.Size = New System.Drawing.Size(200, 22)
        Me.mnRelease.Text = "Release all DHCP Leases"
        '
        'mnRenew
        '
        Me.mnRenew.Name = "mnRenew"
        Me.mnRenew.Size = New System.Drawing.Size(200, 22)
        Me.mnRenew.Text = "Renew all DHP Leases"
        '
        'MonitoringNetworkToolStripMenuItem
        '
        Me.MonitoringNetworkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IPNotToBeMonitoredToolStripMenuItem})
        Me.MonitoringNetworkToolStripMenuItem.Name = "MonitoringNetworkToolStripMenuItem"
        Me.MonitoringNetworkToolStripMenuItem.Size = New System.Drawing.Size(127, 20)
        Me.MonitoringNetworkToolStripMenuItem.Text = "Monitoring Network"
        '
        'IPNotToBeMonitoredToolStripMenuItem
        '
        Me.IPNotToBeMonitoredToolStripMenuItem.Name = "IPNotToBeMonitoredToolStripMenuItem"
        Me.IPNotToBeMonitoredToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.IPNotToBeMonitoredToolStripMenuItem.Text = "IP not to be monitored"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnGlobalOpenPorts, Me.ToolStripMenuItem2, Me.mnAuthorizedApps, Me.mnAuto, Me.ToolStripMenuItem3, Me.mnListFWServiceProps, Me.ToolStripMenuItem4, Me.mnICMPSettings, Me.mnRemSettings, Me.ToolStripMenuItem5, Me.mnDisableFW, Me.mnEnableFirewall, Me.ToolStripMenuItem6, Me.mnFileAndPrinter, Me.ToolStripMenuItem7, Me.MenuItem15, Me.mnRemoteAdmin, Me.ToolStripMenuItem8, Me.mnDefaultFireWall})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(59, 20)
        Me.ToolStripMenuItem1.Text = "Firewall"
        '
        'mnGlobalOpenPorts
        '
        Me.mnGlobalOpenPorts.Name = "mnGlobalOpenPorts"
        Me.mnGlobalOpenPorts.Size = New System.Drawing.Size(378, 22)
        Me.mnGlobalOpenPorts.Text = "Display Global Open Ports (only XP)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(375, 6)
        '
        'mnAuthorizedApps
        '
        Me.mnAuthorizedApps.Name = "mnAuthorizedApps"
        Me.mnAuthorizedApps.Size = New System.Drawing.Size(378, 22)
        Me.mnAuthorizedApps.Text = "List Authorized Applications"
        '
        'mnAuto
        '
        Me.mnAuto.Name = "mnAuto"
        Me.mnAuto.Size = New System.Drawing.Size(378, 22)
        Me.mnAuto.Text = "List Authorized Applications in the Standard Profile"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(375, 6)
        '
        'mnListFWServiceProps
        '
        Me.mnListFWServiceProps.Name = "mnListFWServiceProps"
        Me.mnListFWServiceProps.Size = New System.Drawing.Size(378, 22)
        Me.mnListFWServiceProps.Text = "List Firewall Serive Properties"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(375, 6)
        '
        'mnICMPSettings
        '
        Me.mnICMPSettings.Name = "mnICMPSettings"
        Me.mnICMPSettings.Size = New System.Drawing.Size(378, 22)
        Me.mnICMPSettings.Text = "List ICMP Settings"
        '
        'mnRemSettings
        '
        Me.mnRemSettings.Name = "mnRemSettings"
        Me.mnRemSettings.Size = New System.Drawing.Size(378, 22)
        Me.mnRemSettings.Text = "List Remote Settings"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(375, 6)
        '
        'mnDisableFW
        '
        Me.mnDisableFW.Name = "mnDisableFW"
        Me.mnDisableFW.Size = New System.Drawing.Size(378, 22)
        Me.mnDisableFW.Text = "Disable Firewall"
        '
        'mnEnableFirewall
        '
        Me.mnEnableFirewall.Name = "mnEnableFirewall"
        Me.mnEnableFirewall.Size = New System.Drawing.Size(378, 22)
        Me.mnEnableFirewall.Text = "Enable Firewall"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(375, 6)
        '
        'mnFileAndPrinter
        '
        Me.mnFileAndPrinter.Name = "mnFileAndPrinter"
        Me.mnFileAndPrinter.Size = New System.Drawing.Size(378, 22)
        Me.mnFileAndPrinter.Text = "Enable File and Printer Sharing Through Windows Firewall"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(375, 6)
        '
        'MenuItem15
        '
        Me.MenuItem15.Name = "MenuItem15"
        Me.MenuItem15.Size = New System.Drawing.Size(378, 22)
        Me.MenuItem15.Text = "Disable Remote-Administration (only XP)"
        '
        'mnRemoteAdmin
        '
        Me.mnRemoteAdmin.Name = "mnRemoteAdmin"
        Me.mnRemoteAdmin.Size = New System.Drawing.Size(378, 22)
        Me.mnRemoteAdmin.Text = "Enable Remote-Administration (only XP)"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(375, 6)
        '
        'mnDefaultFireWall
        '
        Me.mnDefaultFireWall.Name = "mnDefaultFireWall"
        Me.mnDefaultFireWall.Size = New System.Drawing.Size(378, 22)
        Me.mnDefaultFireWall.Text = "Restore Default Settings"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenNetworkscanToolStripMenuItem, Me.ToolStripMenuItem11, Me.ExportScanListToolStripMenuItem})
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(92, 20)
        Me.ToolStripMenuItem10.Text = "Network Scan"
        '
        'OpenNetworkscanToolStripMenuItem
        '
        Me.OpenNetworkscanToolStripMenuItem.Enabled = False
        Me.OpenNetworkscanToolStripMenuItem.Name = "OpenNetworkscanToolStripMenuItem"
        Me.OpenNetworkscanToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.OpenNetworkscanToolStripMenuItem.Text = "Open Networkscan"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(172, 6)
        '
        'ExportScanListToolStripMenuItem
        '
        Me.ExportScanListToolStripMenuItem.Enabled = False
        Me.ExportScanListToolStripMenuItem.Name = "ExportScanListToolStripMenuItem"
        Me.ExportScanListToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ExportScanListToolStripMenuItem.Text = "Export Scan List"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem})
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem9.Text = "?"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(95, 22)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListView1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(3, 3)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(826, 292)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "NIC (Network Interface Card)"
        Me.ColumnHeader1.Width = 275
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "MAC-Address"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "IP-Address"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Subnet"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Gateway"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "DHCP"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "DHCP-Server"
        Me.ColumnHeader7.Width = 120
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Prim.-WINS"
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Sec.-WINS"
        Me.ColumnHeader9.Width = 80
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "DNS-Search Order"
        Me.ColumnHeader10.Width = 200
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "TCP Window Size"
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "DNS enabled for WINS Res."
        Me.ColumnHeader12.Width = 140
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Domain DNS-Registration enabled"
        Me.ColumnHeader13.Width = 180
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Forward Buffer Memory"
        '
        'GP3
        '
        Me.GP3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GP3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GP3.Controls.Add(Me.Button1)
        Me.GP3.Controls.Add(Me.llAllIp)
        Me.GP3.Controls.Add(Me.llIP4RouteTable)
        Me.GP3.Controls.Add(Me.LinkLabel2)
        Me.GP3.Controls.Add(Me.llAdapterInfo)
        Me.GP3.Controls.Add(Me.llProtocoll)
        Me.GP3.Controls.Add(Me.llDisclaimer)
        Me.GP3.Controls.Add(Me.Label7)
        Me.GP3.Controls.Add(Me.mac_text)
        Me.GP3.Controls.Add(Me.PictureBox1)
        Me.GP3.Controls.Add(Me.cbIPEnabled)
        Me.GP3.Controls.Add(Me.btnRefresh)
        Me.GP3.Controls.Add(Me.btnEnd)
        Me.GP3.Controls.Add(Me.btnDefault)
        Me.GP3.Controls.Add(Me.btnChangeMAC)
        Me.GP3.Controls.Add(Me.Label2)
        Me.GP3.Controls.Add(Me.Label8)
        Me.GP3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GP3.Location = New System.Drawing.Point(3, 392)
        Me.GP3.Name = "GP3"
        Me.GP3.Size = New System.Drawing.Size(826, 145)
        Me.GP3.TabIndex = 7
        Me.GP3.TabStop = False
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(258, 119)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 20)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "Search for MAC´s in use"
        '
        'llAllIp
        '
        Me.llAllIp.Location = New System.Drawing.Point(16, 56)
        Me.llAllIp.Name = "llAllIp"
        Me.llAllIp.Size = New System.Drawing.Size(144, 16)
        Me.llAllIp.TabIndex = 59
        Me.llAllIp.TabStop = True
        Me.llAllIp.Text = "Display all IP Addresses"
        '
        'llIP4RouteTable
        '
        Me.llIP4RouteTable.Location = New System.Drawing.Point(16, 72)
        Me.llIP4RouteTable.Name = "llIP4RouteTable"
        Me.llIP4RouteTable.Size = New System.Drawing.Size(152, 16)
        Me.llIP4RouteTable.TabIndex = 58
        Me.llIP4RouteTable.TabStop = True
        Me.llIP4RouteTable.Text = "Display IP4 Route-Table"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(16, 40)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(152, 16)
        Me.LinkLabel2.TabIndex = 57
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Display Adapter Properties"
        '
        'llAdapterInfo
        '
        Me.llAdapterInfo.Location = New System.Drawing.Point(16, 104)
        Me.llAdapterInfo.Name = "llAdapterInfo"
        Me.llAdapterInfo.Size = New System.Drawing.Size(152, 16)
        Me.llAdapterInfo.TabIndex = 56
        Me.llAdapterInfo.TabStop = True
        Me.llAdapterInfo.Text = "Display  avail.  Adapter-Infos"
        '
        'llProtocoll
        '
        Me.llProtocoll.Location = New System.Drawing.Point(16, 88)
        Me.llProtocoll.Name = "llProtocoll"
        Me.llProtocoll.Size = New System.Drawing.Size(152, 16)
        Me.llProtocoll.TabIndex = 55
        Me.llProtocoll.TabStop = True
        Me.llProtocoll.Text = "Display installed Protocols"
        '
        'llDisclaimer
        '
        Me.llDisclaimer.Location = New System.Drawing.Point(432, 64)
        Me.llDisclaimer.Name = "llDisclaimer"
        Me.llDisclaimer.Size = New System.Drawing.Size(152, 16)
        Me.llDisclaimer.TabIndex = 53
        Me.llDisclaimer.TabStop = True
        Me.llDisclaimer.Text = "Disclaimer - read before use"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(416, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 16)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Select one of  the list or type in a new one"
        '
        'mac_text
        '
        Me.mac_text.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.mac_text.Items.AddRange(New Object() {"00:00:09:EC:B7:94", "00:00:29:E0:B8:09", "00:00:4D:51:2F:36", "00:00:BE:55:3E:22", "00:01:17:EF:81:40", "00:01:F3:21:F3:02", "00:02:17:02:F8:81", "00-02-9C:00:C5:10"})
        Me.mac_text.Location = New System.Drawing.Point(416, 16)
        Me.mac_text.Name = "mac_text"
        Me.mac_text.Size = New System.Drawing.Size(176, 21)
        Me.mac_text.TabIndex = 50
        Me.mac_text.Text = "00:E0:95:EC:B7:93"
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(725, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 49
        Me.PictureBox1.TabStop = False
        '
        'cbIPEnabled
        '
        Me.cbIPEnabled.Checked = True
        Me.cbIPEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIPEnabled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbIPEnabled.Location = New System.Drawing.Point(16, 16)
        Me.cbIPEnabled.Name = "cbIPEnabled"
        Me.cbIPEnabled.Size = New System.Drawing.Size(184, 16)
        Me.cbIPEnabled.TabIndex = 6
        Me.cbIPEnabled.Text = "Show only IP-enabled Adapters"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(418, 119)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(72, 20)
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.Text = "Refresh"
        '
        'btnEnd
        '
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Location = New System.Drawing.Point(748, 119)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(72, 20)
        Me.btnEnd.TabIndex = 4
        Me.btnEnd.Text = "Close"
        '
        'btnDefault
        '
        Me.btnDefault.Enabled = False
        Me.btnDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDefault.Location = New System.Drawing.Point(498, 119)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(86, 20)
        Me.btnDefault.TabIndex = 3
        Me.btnDefault.Text = "Restore Default"
        '
        'btnChangeMAC
        '
        Me.btnChangeMAC.Enabled = False
        Me.btnChangeMAC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeMAC.Location = New System.Drawing.Point(586, 119)
        Me.btnChangeMAC.Name = "btnChangeMAC"
        Me.btnChangeMAC.Size = New System.Drawing.Size(86, 20)
        Me.btnChangeMAC.TabIndex = 2
        Me.btnChangeMAC.Text = "Set new  MAC"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(296, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 21)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "New Physical Address:"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(415, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 16)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "You´re not an  Administrator !"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Controls.Add(Me.Label_Provider)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label_DriverDesc)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label_Driver)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.label_mactext)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(3, 298)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(826, 92)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'Label_Provider
        '
        Me.Label_Provider.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label_Provider.Location = New System.Drawing.Point(336, 69)
        Me.Label_Provider.Name = "Label_Provider"
        Me.Label_Provider.Size = New System.Drawing.Size(296, 16)
        Me.Label_Provider.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(72, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(248, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Treiber Hersteller / Driver-Provider:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_DriverDesc
        '
        Me.Label_DriverDesc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label_DriverDesc.Location = New System.Drawing.Point(336, 50)
        Me.Label_DriverDesc.Name = "Label_DriverDesc"
        Me.Label_DriverDesc.Size = New System.Drawing.Size(296, 16)
        Me.Label_DriverDesc.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(72, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(248, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Beschreibung / Description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Driver
        '
        Me.Label_Driver.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label_Driver.Location = New System.Drawing.Point(336, 31)
        Me.Label_Driver.Name = "Label_Driver"
        Me.Label_Driver.Size = New System.Drawing.Size(296, 16)
        Me.Label_Driver.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(72, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Treiberversion / installed Driver:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label_mactext
        '
        Me.label_mactext.ForeColor = System.Drawing.SystemColors.Highlight
        Me.label_mactext.Location = New System.Drawing.Point(336, 13)
        Me.label_mactext.Name = "label_mactext"
        Me.label_mactext.Size = New System.Drawing.Size(296, 16)
        Me.label_mactext.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(72, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Physicalische MAC-Addresse/physical Address:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.NicInfo)
        Me.TabControl1.Controls.Add(Me.ConfigInfo)
        Me.TabControl1.Controls.Add(Me.ScanNetwork)
        Me.TabControl1.Controls.Add(Me.Manufacturer)
        Me.TabControl1.Controls.Add(Me.Traffic)
        Me.TabControl1.Controls.Add(Me.EventlogTab)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(840, 567)
        Me.TabControl1.TabIndex = 9
        '
        'NicInfo
        '
        Me.NicInfo.Controls.Add(Me.ListView1)
        Me.NicInfo.Controls.Add(Me.GP3)
        Me.NicInfo.Controls.Add(Me.GroupBox1)
        Me.NicInfo.Location = New System.Drawing.Point(4, 22)
        Me.NicInfo.Name = "NicInfo"
        Me.NicInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.NicInfo.Size = New System.Drawing.Size(832, 541)
        Me.NicInfo.TabIndex = 0
        Me.NicInfo.Text = "          Adapter-Info          "
        Me.NicInfo.UseVisualStyleBackColor = True
        '
        'ConfigInfo
        '
        Me.ConfigInfo.Controls.Add(Me.bytesReceivedText)
        Me.ConfigInfo.Controls.Add(Me.bytesSentLabel)
        Me.ConfigInfo.Controls.Add(Me.bytesReceivedLabel)
        Me.ConfigInfo.Controls.Add(Me.bytesSentText)
        Me.ConfigInfo.Controls.Add(Me.speedText)
        Me.ConfigInfo.Controls.Add(Me.speedLabel)
        Me.ConfigInfo.Controls.Add(Me.operationalStatusLabel)
        Me.ConfigInfo.Controls.Add(Me.supportsMulticastLabel)
        Me.ConfigInfo.Controls.Add(Me.operationalStatusText)
        Me.ConfigInfo.Controls.Add(Me.supportsMulticastText)
        Me.ConfigInfo.Controls.Add(Me.GroupBox17)
        Me.ConfigInfo.Controls.Add(Me.GroupBox9)
        Me.ConfigInfo.Location = New System.Drawing.Point(4, 22)
        Me.ConfigInfo.Name = "ConfigInfo"
        Me.ConfigInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.ConfigInfo.Size = New System.Drawing.Size(832, 541)
        Me.ConfigInfo.TabIndex = 2
        Me.ConfigInfo.Text = "     Configuration Information    "
        Me.ConfigInfo.UseVisualStyleBackColor = True
        '
        'bytesReceivedText
        '
        Me.bytesReceivedText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bytesReceivedText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bytesReceivedText.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.bytesReceivedText.Location = New System.Drawing.Point(540, 489)
        Me.bytesReceivedText.Name = "bytesReceivedText"
        Me.bytesReceivedText.Size = New System.Drawing.Size(109, 17)
        Me.bytesReceivedText.TabIndex = 56
        Me.bytesReceivedText.Text = "0"
        Me.bytesReceivedText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bytesSentLabel
        '
        Me.bytesSentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bytesSentLabel.Enabled = False
        Me.bytesSentLabel.Location = New System.Drawing.Point(429, 464)
        Me.bytesSentLabel.Name = "bytesSentLabel"
        Me.bytesSentLabel.Size = New System.Drawing.Size(89, 18)
        Me.bytesSentLabel.TabIndex = 53
        Me.bytesSentLabel.Text = "Bytes Sent:"
        '
        'bytesReceivedLabel
        '
        Me.bytesReceivedLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bytesReceivedLabel.Enabled = False
        Me.bytesReceivedLabel.Location = New System.Drawing.Point(429, 489)
        Me.bytesReceivedLabel.Name = "bytesReceivedLabel"
        Me.bytesReceivedLabel.Size = New System.Drawing.Size(88, 17)
        Me.bytesReceivedLabel.TabIndex = 55
        Me.bytesReceivedLabel.Text = "Bytes Received:"
        '
        'bytesSentText
        '
        Me.bytesSentText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bytesSentText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bytesSentText.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.bytesSentText.Location = New System.Drawing.Point(540, 464)
        Me.bytesSentText.Name = "bytesSentText"
        Me.bytesSentText.Size = New System.Drawing.Size(109, 17)
        Me.bytesSentText.TabIndex = 54
        Me.bytesSentText.Text = "0"
        Me.bytesSentText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'speedText
        '
        Me.speedText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.speedText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.speedText.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.speedText.Location = New System.Drawing.Point(139, 514)
        Me.speedText.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.speedText.Name = "speedText"
        Me.speedText.Size = New System.Drawing.Size(119, 17)
        Me.speedText.TabIndex = 58
        Me.speedText.Text = "100"
        Me.speedText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'speedLabel
        '
        Me.speedLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.speedLabel.Enabled = False
        Me.speedLabel.Location = New System.Drawing.Point(15, 514)
        Me.speedLabel.Name = "speedLabel"
        Me.speedLabel.Size = New System.Drawing.Size(88, 18)
        Me.speedLabel.TabIndex = 57
        Me.speedLabel.Text = "Speed:"
        '
        'operationalStatusLabel
        '
        Me.operationalStatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.operationalStatusLabel.Enabled = False
        Me.operationalStatusLabel.Location = New System.Drawing.Point(15, 489)
        Me.operationalStatusLabel.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.operationalStatusLabel.Name = "operationalStatusLabel"
        Me.operationalStatusLabel.Size = New System.Drawing.Size(104, 15)
        Me.operationalStatusLabel.TabIndex = 49
        Me.operationalStatusLabel.Text = "Operational Status:"
        '
        'supportsMulticastLabel
        '
        Me.supportsMulticastLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.supportsMulticastLabel.Enabled = False
        Me.supportsMulticastLabel.Location = New System.Drawing.Point(15, 464)
        Me.supportsMulticastLabel.Name = "supportsMulticastLabel"
        Me.supportsMulticastLabel.Size = New System.Drawing.Size(104, 21)
        Me.supportsMulticastLabel.TabIndex = 51
        Me.supportsMulticastLabel.Text = "Supports Multicast:"
        '
        'operationalStatusText
        '
        Me.operationalStatusText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.operationalStatusText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.operationalStatusText.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.operationalStatusText.Location = New System.Drawing.Point(139, 489)
        Me.operationalStatusText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.operationalStatusText.Name = "operationalStatusText"
        Me.operationalStatusText.Size = New System.Drawing.Size(119, 17)
        Me.operationalStatusText.TabIndex = 50
        Me.operationalStatusText.Text = "Up"
        Me.operationalStatusText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'supportsMulticastText
        '
        Me.supportsMulticastText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.supportsMulticastText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.supportsMulticastText.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.supportsMulticastText.Location = New System.Drawing.Point(139, 464)
        Me.supportsMulticastText.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.supportsMulticastText.Name = "supportsMulticastText"
        Me.supportsMulticastText.Size = New System.Drawing.Size(119, 22)
        Me.supportsMulticastText.TabIndex = 52
        Me.supportsMulticastText.Text = "Yes"
        Me.supportsMulticastText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox17
        '
        Me.GroupBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox17.Controls.Add(Me.comboWhoAmIInfo)
        Me.GroupBox17.Controls.Add(Me.Label55)
        Me.GroupBox17.Controls.Add(Me.lvPublicIP)
        Me.GroupBox17.Location = New System.Drawing.Point(9, 327)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(814, 121)
        Me.GroupBox17.TabIndex = 48
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "WWW Connection Options"
        '
        'comboWhoAmIInfo
        '
        Me.comboWhoAmIInfo.FormattingEnabled = True
        Me.comboWhoAmIInfo.Items.AddRange(New Object() {"http://web.uni-marburg.de/cgi-bin/whoami", "http://myip.bdsw.de", "http://service.myip-lookup.example/myip.ashx", "http://user-support.de", "http://wieistmeineip.de", "http://www.ip-adresse.net"})
        Me.comboWhoAmIInfo.Location = New System.Drawing.Point(245, 25)
        Me.comboWhoAmIInfo.Name = "comboWhoAmIInfo"
        Me.comboWhoAmIInfo.Size = New System.Drawing.Size(563, 21)
        Me.comboWhoAmIInfo.TabIndex = 4
        Me.comboWhoAmIInfo.Text = "http://web.uni-marburg.de/cgi-bin/whoami"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Enabled = False
        Me.Label55.Location = New System.Drawing.Point(6, 28)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(173, 13)
        Me.Label55.TabIndex = 3
        Me.Label55.Text = "Server to query for pulic IP-Address"
        '
        'lvPublicIP
        '
        Me.lvPublicIP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPublicIP.BackColor = System.Drawing.Color.White
        Me.lvPublicIP.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader67, Me.ColumnHeader68})
        Me.lvPublicIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPublicIP.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lvPublicIP.Location = New System.Drawing.Point(6, 52)
        Me.lvPublicIP.Name = "lvPublicIP"
        Me.lvPublicIP.Size = New System.Drawing.Size(802, 59)
        Me.lvPublicIP.TabIndex = 0
        Me.lvPublicIP.UseCompatibleStateImageBehavior = False
        Me.lvPublicIP.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader67
        '
        Me.ColumnHeader67.Text = ""
        Me.ColumnHeader67.Width = 237
        '
        'ColumnHeader68
        '
        Me.ColumnHeader68.Text = ""
        Me.ColumnHeader68.Width = 233
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.dnsSuffixLabel)
        Me.GroupBox9.Controls.Add(Me.addressInfoListView)
        Me.GroupBox9.Controls.Add(Me.networkInterfacesCombo)
        Me.GroupBox9.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(814, 316)
        Me.GroupBox9.TabIndex = 45
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "DNS-Suffix"
        '
        'dnsSuffixLabel
        '
        Me.dnsSuffixLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dnsSuffixLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dnsSuffixLabel.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.dnsSuffixLabel.Location = New System.Drawing.Point(6, 47)
        Me.dnsSuffixLabel.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.dnsSuffixLabel.Name = "dnsSuffixLabel"
        Me.dnsSuffixLabel.Size = New System.Drawing.Size(789, 17)
        Me.dnsSuffixLabel.TabIndex = 33
        Me.dnsSuffixLabel.Text = "n/a"
        Me.dnsSuffixLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'addressInfoListView
        '
        Me.addressInfoListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.addressInfoListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.addressColumnHeader, Me.addressTypeColumnHeader})
        Me.addressInfoListView.FullRowSelect = True
        Me.addressInfoListView.GridLines = True
        Me.addressInfoListView.Location = New System.Drawing.Point(6, 68)
        Me.addressInfoListView.Name = "addressInfoListView"
        Me.addressInfoListView.Size = New System.Drawing.Size(802, 242)
        Me.addressInfoListView.TabIndex = 19
        Me.addressInfoListView.UseCompatibleStateImageBehavior = False
        Me.addressInfoListView.View = System.Windows.Forms.View.Details
        '
        'addressColumnHeader
        '
        Me.addressColumnHeader.Text = "Address"
        Me.addressColumnHeader.Width = 236
        '
        'addressTypeColumnHeader
        '
        Me.addressTypeColumnHeader.Text = "Type"
        Me.addressTypeColumnHeader.Width = 237
        '
        'networkInterfacesCombo
        '
        Me.networkInterfacesCombo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.networkInterfacesCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.networkInterfacesCombo.DropDownWidth = 431
        Me.networkInterfacesCombo.FormattingEnabled = True
        Me.networkInterfacesCombo.Location = New System.Drawing.Point(6, 18)
        Me.networkInterfacesCombo.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.networkInterfacesCombo.Name = "networkInterfacesCombo"
        Me.networkInterfacesCombo.Size = New System.Drawing.Size(802, 21)
        Me.networkInterfacesCombo.TabIndex = 17
        '
        'ScanNetwork
        '
        Me.ScanNetwork.Controls.Add(Me.cbResolveHost)
        Me.ScanNetwork.Controls.Add(Me.ListViewPING)
        Me.ScanNetwork.Controls.Add(Me.pbPing)
        Me.ScanNetwork.Controls.Add(Me.btnStop)
        Me.ScanNetwork.Controls.Add(Me.Label17)
        Me.ScanNetwork.Controls.Add(Me.txtPingTimeOut)
        Me.ScanNetwork.Controls.Add(Me.btnStart)
        Me.ScanNetwork.Controls.Add(Me.Label16)
        Me.ScanNetwork.Controls.Add(Me.TextBox4)
        Me.ScanNetwork.Controls.Add(Me.txtIP3)
        Me.ScanNetwork.Controls.Add(Me.txtIP2)
        Me.ScanNetwork.Controls.Add(Me.txtIP1)
        Me.ScanNetwork.Controls.Add(Me.Label13)
        Me.ScanNetwork.Controls.Add(Me.Label14)
        Me.ScanNetwork.Controls.Add(Me.Label15)
        Me.ScanNetwork.Controls.Add(Me.cbGetMAC)
        Me.ScanNetwork.Location = New System.Drawing.Point(4, 22)
        Me.ScanNetwork.Name = "ScanNetwork"
        Me.ScanNetwork.Size = New System.Drawing.Size(832, 541)
        Me.ScanNetwork.TabIndex = 5
        Me.ScanNetwork.Text = "       Scan-Network        "
        Me.ScanNetwork.UseVisualStyleBackColor = True
        '
        'cbResolveHost
        '
        Me.cbResolveHost.AutoSize = True
        Me.cbResolveHost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbResolveHost.Location = New System.Drawing.Point(390, 19)
        Me.cbResolveHost.Name = "cbResolveHost"
        Me.cbResolveHost.Size = New System.Drawing.Size(85, 17)
        Me.cbResolveHost.TabIndex = 23
        Me.cbResolveHost.Text = "resolve Host"
        Me.cbResolveHost.UseVisualStyleBackColor = True
        '
        'ListViewPING
        '
        Me.ListViewPING.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListViewPING.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colIPAddress, Me.colReply, Me.colMAC, Me.colHostname})
        Me.ListViewPING.FullRowSelect = True
        Me.ListViewPING.LargeImageList = Me.ImageList1
        Me.ListViewPING.Location = New System.Drawing.Point(8, 55)
        Me.ListViewPING.MultiSelect = False
        Me.ListViewPING.Name = "ListViewPING"
        Me.ListViewPING.Size = New System.Drawing.Size(811, 456)
        Me.ListViewPING.SmallImageList = Me.ImageList1
        Me.ListViewPING.StateImageList = Me.ImageList1
        Me.ListViewPING.TabIndex = 21
        Me.ListViewPING.UseCompatibleStateImageBehavior = False
        Me.ListViewPING.View = System.Windows.Forms.View.Details
        '
        'colIPAddress
        '
        Me.colIPAddress.Text = "IP-Address"
        Me.colIPAddress.Width = 170
        '
        'colReply
        '
        Me.colReply.Text = "Reply"
        Me.colReply.Width = 179
        '
        'colMAC
        '
        Me.colMAC.Text = "MAC-Address"
        Me.colMAC.Width = 195
        '
        'colHostname
        '
        Me.colHostname.Text = "Host"
        Me.colHostname.Width = 235
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Computer-Ok.ico")
        Me.ImageList1.Images.SetKeyName(1, "Computer-Cancel.ico")
        Me.ImageList1.Images.SetKeyName(2, "Computer-Info.ico")
        '
        'pbPing
        '
        Me.pbPing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPing.Location = New System.Drawing.Point(8, 517)
        Me.pbPing.Maximum = 256
        Me.pbPing.Name = "pbPing"
        Me.pbPing.Size = New System.Drawing.Size(811, 16)
        Me.pbPing.Step = 1
        Me.pbPing.TabIndex = 20
        Me.pbPing.Visible = False
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(749, 16)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(70, 20)
        Me.btnStop.TabIndex = 19
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(490, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Ping Timeout (ms)"
        '
        'txtPingTimeOut
        '
        Me.txtPingTimeOut.Location = New System.Drawing.Point(587, 17)
        Me.txtPingTimeOut.Name = "txtPingTimeOut"
        Me.txtPingTimeOut.Size = New System.Drawing.Size(59, 20)
        Me.txtPingTimeOut.TabIndex = 17
        Me.txtPingTimeOut.Text = "500"
        Me.txtPingTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(673, 16)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(70, 20)
        Me.btnStart.TabIndex = 16
        Me.btnStart.Text = "Scan"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Enter IP-Address"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(239, 17)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(34, 20)
        Me.TextBox4.TabIndex = 14
        '
        'txtIP3
        '
        Me.txtIP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP3.Location = New System.Drawing.Point(193, 16)
        Me.txtIP3.MaxLength = 3
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(34, 20)
        Me.txtIP3.TabIndex = 10
        Me.txtIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP2
        '
        Me.txtIP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP2.Location = New System.Drawing.Point(150, 16)
        Me.txtIP2.MaxLength = 3
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(34, 20)
        Me.txtIP2.TabIndex = 9
        Me.txtIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP1
        '
        Me.txtIP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP1.Location = New System.Drawing.Point(108, 16)
        Me.txtIP1.MaxLength = 3
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(34, 20)
        Me.txtIP1.TabIndex = 8
        Me.txtIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(225, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 24)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(182, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 24)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(139, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 24)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "."
        '
        'cbGetMAC
        '
        Me.cbGetMAC.AutoSize = True
        Me.cbGetMAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGetMAC.Location = New System.Drawing.Point(298, 19)
        Me.cbGetMAC.Name = "cbGetMAC"
        Me.cbGetMAC.Size = New System.Drawing.Size(86, 17)
        Me.cbGetMAC.TabIndex = 22
        Me.cbGetMAC.Text = "resolve MAC"
        Me.cbGetMAC.UseVisualStyleBackColor = True
        '
        'Manufacturer
        '
        Me.Manufacturer.Controls.Add(Label12)
        Me.Manufacturer.Controls.Add(Me.txtIdentifiy)
        Me.Manufacturer.Controls.Add(HerstellerLabel)
        Me.Manufacturer.Controls.Add(Me.HerstellerTextBox)
        Me.Manufacturer.Controls.Add(Me.NMACBindingNavigator)
        Me.Manufacturer.Controls.Add(MACLabel)
        Me.Manufacturer.Controls.Add(Me.MACTextBox)
        Me.Manufacturer.Location = New System.Drawing.Point(4, 22)
        Me.Manufacturer.Name = "Manufacturer"
        Me.Manufacturer.Size = New System.Drawing.Size(832, 541)
        Me.Manufacturer.TabIndex = 4
        Me.Manufacturer.Text = "          NIC-Manufacturer         "
        Me.Manufacturer.UseVisualStyleBackColor = True
        '
        'txtIdentifiy
        '
        Me.txtIdentifiy.Location = New System.Drawing.Point(278, 29)
        Me.txtIdentifiy.Name = "txtIdentifiy"
        Me.txtIdentifiy.Size = New System.Drawing.Size(340, 20)
        Me.txtIdentifiy.TabIndex = 12
        '
        'HerstellerTextBox
        '
        Me.HerstellerTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NMACBindingSource, "Hersteller", True))
        Me.HerstellerTextBox.Enabled = False
        Me.HerstellerTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HerstellerTextBox.Location = New System.Drawing.Point(278, 109)
        Me.HerstellerTextBox.Name = "HerstellerTextBox"
        Me.HerstellerTextBox.Size = New System.Drawing.Size(340, 20)
        Me.HerstellerTextBox.TabIndex = 11
        '
        'NMACBindingSource
        '
        Me.NMACBindingSource.DataMember = "nMAC"
        Me.NMACBindingSource.DataSource = Me.ManufacturerDataSet
        '
        'ManufacturerDataSet
        '
        Me.ManufacturerDataSet.DataSetName = "ManufacturerDataSet"
        Me.ManufacturerDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'NMACBindingNavigator
        '
        Me.NMACBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.NMACBindingNavigator.BindingSource = Me.NMACBindingSource
        Me.NMACBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.NMACBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.NMACBindingNavigator.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NMACBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.NMACBindingNavigatorSaveItem})
        Me.NMACBindingNavigator.Location = New System.Drawing.Point(0, 516)
        Me.NMACBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.NMACBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.NMACBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.NMACBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.NMACBindingNavigator.Name = "NMACBindingNavigator"
        Me.NMACBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.NMACBindingNavigator.Size = New System.Drawing.Size(832, 25)
        Me.NMACBindingNavigator.TabIndex = 10
        Me.NMACBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(44, 22)
        Me.BindingNavigatorCountItem.Text = "von {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Erste verschieben"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Vorherige verschieben"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Aktuelle Position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Nächste verschieben"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Letzte verschieben"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'NMACBindingNavigatorSaveItem
        '
        Me.NMACBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NMACBindingNavigatorSaveItem.Image = CType(resources.GetObject("NMACBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.NMACBindingNavigatorSaveItem.Name = "NMACBindingNavigatorSaveItem"
        Me.NMACBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.NMACBindingNavigatorSaveItem.Text = "Daten speichern"
        '
        'MACTextBox
        '
        Me.MACTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NMACBindingSource, "MAC", True))
        Me.MACTextBox.Enabled = False
        Me.MACTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MACTextBox.Location = New System.Drawing.Point(278, 81)
        Me.MACTextBox.Name = "MACTextBox"
        Me.MACTextBox.Size = New System.Drawing.Size(340, 20)
        Me.MACTextBox.TabIndex = 1
        '
        'Traffic
        '
        Me.Traffic.Controls.Add(Me.SPMain)
        Me.Traffic.Location = New System.Drawing.Point(4, 22)
        Me.Traffic.Name = "Traffic"
        Me.Traffic.Padding = New System.Windows.Forms.Padding(3)
        Me.Traffic.Size = New System.Drawing.Size(832, 541)
        Me.Traffic.TabIndex = 1
        Me.Traffic.Text = "      Monitor Networktraffic     "
        Me.Traffic.UseVisualStyleBackColor = True
        '
        'SPMain
        '
        Me.SPMain.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SPMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SPMain.Location = New System.Drawing.Point(3, 3)
        Me.SPMain.Name = "SPMain"
        '
        'SPMain.Panel1
        '
        Me.SPMain.Panel1.Controls.Add(Me.SplitContainer8)
        '
        'SPMain.Panel2
        '
        Me.SPMain.Panel2.Controls.Add(Me.SplitContainer6)
        Me.SPMain.Size = New System.Drawing.Size(826, 535)
        Me.SPMain.SplitterDistance = 169
        Me.SPMain.TabIndex = 3
        Me.SPMain.TabStop = False
        '
        'SplitContainer8
        '
        Me.SplitContainer8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer8.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer8.Name = "SplitContainer8"
        Me.SplitContainer8.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer8.Panel1
        '
        Me.SplitContainer8.Panel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SplitContainer8.Panel1.Controls.Add(Me.Label66)
        '
        'SplitContainer8.Panel2
        '
        Me.SplitContainer8.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SplitContainer8.Panel2.Controls.Add(Me.SplitContainer10)
        Me.SplitContainer8.Size = New System.Drawing.Size(169, 535)
        Me.SplitContainer8.SplitterDistance = 30
        Me.SplitContainer8.TabIndex = 2
        Me.SplitContainer8.TabStop = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(12, 9)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(95, 13)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "Available Adapters"
        '
        'SplitContainer10
        '
        Me.SplitContainer10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer10.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer10.Name = "SplitContainer10"
        Me.SplitContainer10.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer10.Panel1
        '
        Me.SplitContainer10.Panel1.Controls.Add(Me.btnStopMonitoring)
        Me.SplitContainer10.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer10.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer10.Panel1.Controls.Add(Me.lvAdaptersPobs)
        '
        'SplitContainer10.Panel2
        '
        Me.SplitContainer10.Panel2.Controls.Add(Me.cbExternalInformation)
        Me.SplitContainer10.Panel2.Controls.Add(Me.cbTracking)
        Me.SplitContainer10.Size = New System.Drawing.Size(169, 501)
        Me.SplitContainer10.SplitterDistance = 387
        Me.SplitContainer10.TabIndex = 0
        '
        'btnStopMonitoring
        '
        Me.btnStopMonitoring.Location = New System.Drawing.Point(0, 180)
        Me.btnStopMonitoring.Name = "btnStopMonitoring"
        Me.btnStopMonitoring.Size = New System.Drawing.Size(169, 21)
        Me.btnStopMonitoring.TabIndex = 62
        Me.btnStopMonitoring.Text = "Stop Monitoring"
        Me.btnStopMonitoring.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.bytesSentTextLabel1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Location = New System.Drawing.Point(0, 262)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(169, 63)
        Me.GroupBox3.TabIndex = 61
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bytes Sent:"
        '
        'bytesSentTextLabel1
        '
        Me.bytesSentTextLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bytesSentTextLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bytesSentTextLabel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.bytesSentTextLabel1.Location = New System.Drawing.Point(18, 28)
        Me.bytesSentTextLabel1.Name = "bytesSentTextLabel1"
        Me.bytesSentTextLabel1.Size = New System.Drawing.Size(138, 17)
        Me.bytesSentTextLabel1.TabIndex = 58
        Me.bytesSentTextLabel1.Text = "0"
        Me.bytesSentTextLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bytesReceivedTextLabel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 325)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(169, 62)
        Me.GroupBox2.TabIndex = 60
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bytes Received:"
        '
        'bytesReceivedTextLabel1
        '
        Me.bytesReceivedTextLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bytesReceivedTextLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bytesReceivedTextLabel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.bytesReceivedTextLabel1.Location = New System.Drawing.Point(18, 29)
        Me.bytesReceivedTextLabel1.Name = "bytesReceivedTextLabel1"
        Me.bytesReceivedTextLabel1.Size = New System.Drawing.Size(138, 17)
        Me.bytesReceivedTextLabel1.TabIndex = 59
        Me.bytesReceivedTextLabel1.Text = "0"
        Me.bytesReceivedTextLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lvAdaptersPobs
        '
        Me.lvAdaptersPobs.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lvAdaptersPobs.CheckBoxes = True
        Me.lvAdaptersPobs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader71})
        Me.lvAdaptersPobs.Dock = System.Windows.Forms.DockStyle.Top
        Me.lvAdaptersPobs.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAdaptersPobs.Location = New System.Drawing.Point(0, 0)
        Me.lvAdaptersPobs.Name = "lvAdaptersPobs"
        Me.lvAdaptersPobs.Size = New System.Drawing.Size(169, 174)
        Me.lvAdaptersPobs.TabIndex = 0
        Me.lvAdaptersPobs.UseCompatibleStateImageBehavior = False
        Me.lvAdaptersPobs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader71
        '
        Me.ColumnHeader71.Text = "   "
        Me.ColumnHeader71.Width = 160
        '
        'cbExternalInformation
        '
        Me.cbExternalInformation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbExternalInformation.AutoSize = True
        Me.cbExternalInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbExternalInformation.Location = New System.Drawing.Point(13, 72)
        Me.cbExternalInformation.Name = "cbExternalInformation"
        Me.cbExternalInformation.Size = New System.Drawing.Size(141, 16)
        Me.cbExternalInformation.TabIndex = 15
        Me.cbExternalInformation.Text = "Display ext. Port Information"
        Me.cbExternalInformation.UseVisualStyleBackColor = True
        '
        'cbTracking
        '
        Me.cbTracking.AutoSize = True
        Me.cbTracking.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTracking.Location = New System.Drawing.Point(13, 42)
        Me.cbTracking.Name = "cbTracking"
        Me.cbTracking.Size = New System.Drawing.Size(94, 16)
        Me.cbTracking.TabIndex = 16
        Me.cbTracking.Text = "Tracking Enabled"
        Me.cbTracking.UseVisualStyleBackColor = True
        '
        'SplitContainer6
        '
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer6.Name = "SplitContainer6"
        Me.SplitContainer6.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SplitContainer6.Panel1.Controls.Add(Me.cbAppend)
        Me.SplitContainer6.Panel1.Controls.Add(Me.StatusLabelPOBS)
        Me.SplitContainer6.Panel1.Controls.Add(Me.llExportPOBS)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.Controls.Add(Me.SplitContainer7)
        Me.SplitContainer6.Size = New System.Drawing.Size(653, 535)
        Me.SplitContainer6.SplitterDistance = 30
        Me.SplitContainer6.TabIndex = 1
        Me.SplitContainer6.TabStop = False
        '
        'cbAppend
        '
        Me.cbAppend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAppend.AutoSize = True
        Me.cbAppend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbAppend.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAppend.Location = New System.Drawing.Point(565, 8)
        Me.cbAppend.Name = "cbAppend"
        Me.cbAppend.Size = New System.Drawing.Size(78, 16)
        Me.cbAppend.TabIndex = 16
        Me.cbAppend.Text = "Append Data"
        Me.cbAppend.UseVisualStyleBackColor = True
        '
        'StatusLabelPOBS
        '
        Me.StatusLabelPOBS.AutoSize = True
        Me.StatusLabelPOBS.Location = New System.Drawing.Point(3, 9)
        Me.StatusLabelPOBS.Name = "StatusLabelPOBS"
        Me.StatusLabelPOBS.Size = New System.Drawing.Size(10, 13)
        Me.StatusLabelPOBS.TabIndex = 0
        Me.StatusLabelPOBS.Text = "-"
        '
        'llExportPOBS
        '
        Me.llExportPOBS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llExportPOBS.AutoSize = True
        Me.llExportPOBS.Location = New System.Drawing.Point(440, 8)
        Me.llExportPOBS.Name = "llExportPOBS"
        Me.llExportPOBS.Size = New System.Drawing.Size(75, 13)
        Me.llExportPOBS.TabIndex = 11
        Me.llExportPOBS.TabStop = True
        Me.llExportPOBS.Text = "... Export Data"
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer7.Name = "SplitContainer7"
        Me.SplitContainer7.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.lvCapturedPackets)
        Me.SplitContainer7.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SplitContainer7.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer7.Panel2.Controls.Add(Me.LabelExtInfosDestinationPorts)
        Me.SplitContainer7.Panel2.Controls.Add(Me.LinkLabelExtInfosSource)
        Me.SplitContainer7.Panel2.Controls.Add(Me.llCSVFileports)
        Me.SplitContainer7.Panel2.Controls.Add(Me.LabelSourcePortObs)
        Me.SplitContainer7.Panel2.Controls.Add(Me.labelDestinationPortObs)
        Me.SplitContainer7.Size = New System.Drawing.Size(653, 501)
        Me.SplitContainer7.SplitterDistance = 387
        Me.SplitContainer7.TabIndex = 9
        Me.SplitContainer7.TabStop = False
        '
        'lvCapturedPackets
        '
        Me.lvCapturedPackets.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lvCapturedPackets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TimeHeader, Me.ProtocolHeader, Me.SourceHeader, Me.DestinationHeader, Me.LengthHeader, Me.ColumnHeader70, Me.ColumnHeader69, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.lvCapturedPackets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCapturedPackets.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCapturedPackets.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lvCapturedPackets.FullRowSelect = True
        Me.lvCapturedPackets.GridLines = True
        Me.lvCapturedPackets.Location = New System.Drawing.Point(0, 0)
        Me.lvCapturedPackets.MultiSelect = False
        Me.lvCapturedPackets.Name = "lvCapturedPackets"
        Me.lvCapturedPackets.Size = New System.Drawing.Size(643, 387)
        Me.lvCapturedPackets.TabIndex = 8
        Me.lvCapturedPackets.UseCompatibleStateImageBehavior = False
        Me.lvCapturedPackets.View = System.Windows.Forms.View.Details
        '
        'TimeHeader
        '
        Me.TimeHeader.Text = "Time"
        Me.TimeHeader.Width = 100
        '
        'ProtocolHeader
        '
        Me.ProtocolHeader.Text = "Protocol"
        Me.ProtocolHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProtocolHeader.Width = 50
        '
        'SourceHeader
        '
        Me.SourceHeader.Text = "Source"
        Me.SourceHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SourceHeader.Width = 75
        '
        'DestinationHeader
        '
        Me.DestinationHeader.Text = "Destination"
        Me.DestinationHeader.Width = 76
        '
        'LengthHeader
        '
        Me.LengthHeader.Text = "Length"
        Me.LengthHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LengthHeader.Width = 40
        '
        'ColumnHeader70
        '
        Me.ColumnHeader70.Text = "Source Port"
        Me.ColumnHeader70.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader69
        '
        Me.ColumnHeader69.Text = "Destination Port"
        Me.ColumnHeader69.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader69.Width = 78
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Reliability"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 90
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Precedence"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader16.Width = 120
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(643, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 387)
        Me.Panel3.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(127, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(388, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Please doubleclick Item in Listview for more Information about captured Package"
        '
        'LabelExtInfosDestinationPorts
        '
        Me.LabelExtInfosDestinationPorts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelExtInfosDestinationPorts.AutoSize = True
        Me.LabelExtInfosDestinationPorts.Enabled = False
        Me.LabelExtInfosDestinationPorts.Location = New System.Drawing.Point(464, 48)
        Me.LabelExtInfosDestinationPorts.Name = "LabelExtInfosDestinationPorts"
        Me.LabelExtInfosDestinationPorts.Size = New System.Drawing.Size(179, 13)
        Me.LabelExtInfosDestinationPorts.TabIndex = 14
        Me.LabelExtInfosDestinationPorts.TabStop = True
        Me.LabelExtInfosDestinationPorts.Text = "... Information about Destination Port"
        '
        'LinkLabelExtInfosSource
        '
        Me.LinkLabelExtInfosSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabelExtInfosSource.AutoSize = True
        Me.LinkLabelExtInfosSource.Enabled = False
        Me.LinkLabelExtInfosSource.Location = New System.Drawing.Point(483, 70)
        Me.LinkLabelExtInfosSource.Name = "LinkLabelExtInfosSource"
        Me.LinkLabelExtInfosSource.Size = New System.Drawing.Size(160, 13)
        Me.LinkLabelExtInfosSource.TabIndex = 13
        Me.LinkLabelExtInfosSource.TabStop = True
        Me.LinkLabelExtInfosSource.Text = "... Information about Source Port"
        '
        'llCSVFileports
        '
        Me.llCSVFileports.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.llCSVFileports.AutoSize = True
        Me.llCSVFileports.Location = New System.Drawing.Point(5, 126)
        Me.llCSVFileports.Name = "llCSVFileports"
        Me.llCSVFileports.Size = New System.Drawing.Size(10, 13)
        Me.llCSVFileports.TabIndex = 12
        Me.llCSVFileports.TabStop = True
        Me.llCSVFileports.Text = "-"
        '
        'LabelSourcePortObs
        '
        Me.LabelSourcePortObs.AutoSize = True
        Me.LabelSourcePortObs.Location = New System.Drawing.Point(5, 64)
        Me.LabelSourcePortObs.Name = "LabelSourcePortObs"
        Me.LabelSourcePortObs.Size = New System.Drawing.Size(10, 13)
        Me.LabelSourcePortObs.TabIndex = 1
        Me.LabelSourcePortObs.Text = "-"
        '
        'labelDestinationPortObs
        '
        Me.labelDestinationPortObs.AutoSize = True
        Me.labelDestinationPortObs.Location = New System.Drawing.Point(5, 42)
        Me.labelDestinationPortObs.Name = "labelDestinationPortObs"
        Me.labelDestinationPortObs.Size = New System.Drawing.Size(10, 13)
        Me.labelDestinationPortObs.TabIndex = 0
        Me.labelDestinationPortObs.Text = "-"
        '
        'EventlogTab
        '
        Me.EventlogTab.Controls.Add(Me.GroupBox4)
        Me.EventlogTab.Controls.Add(Me.Label4)
        Me.EventlogTab.Controls.Add(Me.lblEntryType)
        Me.EventlogTab.Controls.Add(Me.btnViewLogEntries)
        Me.EventlogTab.Controls.Add(Me.rchEventLogOutput)
        Me.EventlogTab.Controls.Add(Me.lstEntryType)
        Me.EventlogTab.Location = New System.Drawing.Point(4, 22)
        Me.EventlogTab.Name = "EventlogTab"
        Me.EventlogTab.Size = New System.Drawing.Size(832, 541)
        Me.EventlogTab.TabIndex = 3
        Me.EventlogTab.Text = "          Eventlogs           "
        Me.EventlogTab.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtTotalEntryCount)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox4.Location = New System.Drawing.Point(8, 350)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(184, 116)
        Me.GroupBox4.TabIndex = 29
        Me.GroupBox4.TabStop = False
        '
        'txtTotalEntryCount
        '
        Me.txtTotalEntryCount.Location = New System.Drawing.Point(106, 28)
        Me.txtTotalEntryCount.Name = "txtTotalEntryCount"
        Me.txtTotalEntryCount.Size = New System.Drawing.Size(72, 20)
        Me.txtTotalEntryCount.TabIndex = 30
        Me.txtTotalEntryCount.Text = "0"
        Me.txtTotalEntryCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = "Choose a log label"
        Me.Label10.AccessibleName = "log label"
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(6, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 32)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Count of entries " & vbCrLf & "for selected Log :"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(106, 71)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(72, 20)
        Me.NumericUpDown1.TabIndex = 0
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = "Choose a log label"
        Me.Label9.AccessibleName = "log label"
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(6, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 32)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Number of entries " & vbCrLf & "to be displayed :"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = "Choose a log label"
        Me.Label4.AccessibleName = "log label"
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(198, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 17)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "&Entries"
        '
        'lblEntryType
        '
        Me.lblEntryType.AccessibleDescription = "Choose a log label"
        Me.lblEntryType.AccessibleName = "log label"
        Me.lblEntryType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEntryType.Location = New System.Drawing.Point(8, 8)
        Me.lblEntryType.Name = "lblEntryType"
        Me.lblEntryType.Size = New System.Drawing.Size(184, 17)
        Me.lblEntryType.TabIndex = 27
        Me.lblEntryType.Text = "&Choose a Log:"
        '
        'btnViewLogEntries
        '
        Me.btnViewLogEntries.AccessibleDescription = "View Button"
        Me.btnViewLogEntries.AccessibleName = "View Button"
        Me.btnViewLogEntries.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnViewLogEntries.Location = New System.Drawing.Point(8, 472)
        Me.btnViewLogEntries.Name = "btnViewLogEntries"
        Me.btnViewLogEntries.Size = New System.Drawing.Size(184, 23)
        Me.btnViewLogEntries.TabIndex = 26
        Me.btnViewLogEntries.Text = "&Refresh Event-Log Entries"
        '
        'rchEventLogOutput
        '
        Me.rchEventLogOutput.AccessibleDescription = "Contents of log"
        Me.rchEventLogOutput.AccessibleName = "Log Contents"
        Me.rchEventLogOutput.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rchEventLogOutput.Location = New System.Drawing.Point(198, 28)
        Me.rchEventLogOutput.Name = "rchEventLogOutput"
        Me.rchEventLogOutput.ReadOnly = True
        Me.rchEventLogOutput.Size = New System.Drawing.Size(626, 467)
        Me.rchEventLogOutput.TabIndex = 25
        Me.rchEventLogOutput.Text = ""
        '
        'lstEntryType
        '
        Me.lstEntryType.AccessibleDescription = "List of logs"
        Me.lstEntryType.AccessibleName = "Log List"
        Me.lstEntryType.FormattingEnabled = True
        Me.lstEntryType.Location = New System.Drawing.Point(8, 28)
        Me.lstEntryType.Name = "lstEntryType"
        Me.lstEntryType.Size = New System.Drawing.Size(184, 316)
        Me.lstEntryType.TabIndex = 23
        '
        'updateInfoTimerTracker
        '
        Me.updateInfoTimerTracker.Enabled = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "LANVITRO® CMAoD 2008"
        Me.NotifyIcon1.Visible = True
        '
        'updateInfoTimer
        '
        Me.updateInfoTimer.Enabled = True
        '
        'NMACTableAdapter
        '
        Me.NMACTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.nMACTableAdapter = Me.NMACTableAdapter
        Me.TableAdapterManager.UpdateOrder = CMAoD_2009.ManufacturerDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 613)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CMAoD 2009       Copyright© 2005-2009 LANVITRO® IT-Solutions"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GP3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.NicInfo.ResumeLayout(False)
        Me.ConfigInfo.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.ScanNetwork.ResumeLayout(False)
        Me.ScanNetwork.PerformLayout()
        Me.Manufacturer.ResumeLayout(False)
        Me.Manufacturer.PerformLayout()
        CType(Me.NMACBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManufacturerDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NMACBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NMACBindingNavigator.ResumeLayout(False)
        Me.NMACBindingNavigator.PerformLayout()
        Me.Traffic.ResumeLayout(False)
        Me.SPMain.Panel1.ResumeLayout(False)
        Me.SPMain.Panel2.ResumeLayout(False)
        Me.SPMain.ResumeLayout(False)
        Me.SplitContainer8.Panel1.ResumeLayout(False)
        Me.SplitContainer8.Panel1.PerformLayout()
        Me.SplitContainer8.Panel2.ResumeLayout(False)
        Me.SplitContainer8.ResumeLayout(False)
        Me.SplitContainer10.Panel1.ResumeLayout(False)
        Me.SplitContainer10.Panel2.ResumeLayout(False)
        Me.SplitContainer10.Panel2.PerformLayout()
        Me.SplitContainer10.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel1.PerformLayout()
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        Me.SplitContainer6.ResumeLayout(False)
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        Me.SplitContainer7.Panel2.PerformLayout()
        Me.SplitContainer7.ResumeLayout(False)
        Me.EventlogTab.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
