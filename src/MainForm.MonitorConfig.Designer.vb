Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer7 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvCapturedPackets As System.Windows.Forms.ListView
    Friend WithEvents TimeHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProtocolHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents SourceHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents DestinationHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents LengthHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader70 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader69 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cbTracking As System.Windows.Forms.CheckBox
    Friend WithEvents cbExternalInformation As System.Windows.Forms.CheckBox
    Friend WithEvents LabelExtInfosDestinationPorts As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelExtInfosSource As System.Windows.Forms.LinkLabel
    Friend WithEvents llCSVFileports As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelSourcePortObs As System.Windows.Forms.Label
    Friend WithEvents labelDestinationPortObs As System.Windows.Forms.Label
    Friend WithEvents bgwDestination As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwSource As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwAdd As System.ComponentModel.BackgroundWorker
    Friend WithEvents updateInfoTimerTracker As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents IP2I As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents MonitoringNetworkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IPNotToBeMonitoredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwListNic As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwListAllNic As System.ComponentModel.BackgroundWorker
    Friend WithEvents ConfigInfo As System.Windows.Forms.TabPage
    Friend WithEvents bytesReceivedText As System.Windows.Forms.Label
    Friend WithEvents bytesSentLabel As System.Windows.Forms.Label
    Friend WithEvents bytesReceivedLabel As System.Windows.Forms.Label
    Friend WithEvents bytesSentText As System.Windows.Forms.Label
    Friend WithEvents speedText As System.Windows.Forms.Label
    Friend WithEvents speedLabel As System.Windows.Forms.Label
    Friend WithEvents operationalStatusLabel As System.Windows.Forms.Label
    Friend WithEvents supportsMulticastLabel As System.Windows.Forms.Label
    Friend WithEvents operationalStatusText As System.Windows.Forms.Label
    Friend WithEvents supportsMulticastText As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents comboWhoAmIInfo As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents lvPublicIP As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader67 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader68 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents dnsSuffixLabel As System.Windows.Forms.Label
    Friend WithEvents addressInfoListView As System.Windows.Forms.ListView
    Friend WithEvents addressColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents addressTypeColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents networkInterfacesCombo As System.Windows.Forms.ComboBox
    Friend WithEvents updateInfoTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents networkAvailabilityTextLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents bytesReceivedTextLabel1 As System.Windows.Forms.Label
    Friend WithEvents bytesSentTextLabel1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox


    Friend WithEvents EventlogTab As System.Windows.Forms.TabPage
End Class
