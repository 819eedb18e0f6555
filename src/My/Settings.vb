' Exposes typed, persisted user and application settings through one shared, synchronized
' ApplicationSettingsBase instance, which callers reach as My.Settings. Each property reads or
' writes the base class indexer under its own key string, and gets the attribute's default value
' until a value has been stored. In Windows Forms builds, the first read of Default attaches a
' Shutdown handler. That handler saves user-scoped values on exit when the application allows it.
' The application-scoped connection strings have no setter and can only be read.
Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGenerated(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the instance so that access to its values from several threads is
        ''' serialized. The instance is built once, when the class is first used.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        ''' <summary>
        ''' Becomes True once the Shutdown handler is attached and is never reset, so the handler is
        ''' added at most once.
        ''' </summary>
        Private Shared addedHandler As Boolean

        ''' <summary>
        ''' Used only to guard the check and set of addedHandler in Default.
        ''' </summary>
        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Saves only when the application's SaveMySettingsOnExit flag is on. Otherwise,
            ' user-scoped changes made during the run are not written at shutdown.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        ''' <summary>
        ''' Registers the auto-save handler lazily, on the first access to Default, rather than when
        ''' defaultInstance is created.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   ' Double-checked locking: this outer test skips the lock on every later access.
                   ' The inner test stops a thread that waited on the lock from adding a second
                   ' handler, which would call Save twice.
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' User-scoped, so a value written through the setter is kept per user by Save. The default
        ''' string applies until a value is stored.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("C9H13NO3")> _
        Public Property Serialkey() As String
            Get
                ' The key string must match the setting's name exactly, since the indexer looks
                ' the value up by it.
                Return CType(Me("Serialkey"), String)
            End Get
            Set(ByVal value As String)
                Me("Serialkey") = value
            End Set
        End Property

        ''' <summary>
        ''' With an empty default, csvFile reads as an empty string rather than Nothing until it is
        ''' set.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property csvFile() As String
            Get
                Return CType(Me("csvFile"), String)
            End Get
            Set(ByVal value As String)
                Me("csvFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://www.auditmypc.com/port/udp-port-")> _
        Public Property PortInformationUDP() As String
            Get
                Return CType(Me("PortInformationUDP"), String)
            End Get
            Set(ByVal value As String)
                Me("PortInformationUDP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://www.auditmypc.com/port/tcp-port-")> _
        Public Property PortInformation() As String
            Get
                Return CType(Me("PortInformation"), String)
            End Get
            Set(ByVal value As String)
                Me("PortInformation") = value
            End Set
        End Property

        ''' <summary>
        ''' The default is given as the string "False" and is converted to Boolean by the settings
        ''' infrastructure.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DisplayExternalPortInformation() As Boolean
            Get
                ' CType unboxes the stored Object to Boolean.
                Return CType(Me("DisplayExternalPortInformation"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DisplayExternalPortInformation") = value
            End Set
        End Property

        ''' <summary>
        ''' Application-scoped, so this property has no setter. The |DataDirectory| token in the
        ''' default is resolved by ADO.NET when a connection opens.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Databases\Manu.mdb;Pe" & _
            "rsist Security Info=True")> _
        Public ReadOnly Property ManuConnectionString() As String
            Get
                Return CType(Me("ManuConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Databases\Manufactur" & _
            "er.mdb;Persist Security Info=True"), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)> _
        Public ReadOnly Property ManufacturerConnectionString() As String
            Get
                Return CType(Me("ManufacturerConnectionString"), String)
            End Get
        End Property

    End Class
End Namespace

Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGenerated()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.CMAoD_2009.My.MySettings
            Get
                ' Goes through Default rather than the private field, so the Windows Forms
                ' auto-save handler is registered on first use.
                Return Global.CMAoD_2009.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
