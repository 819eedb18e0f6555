' Holds the form's shared fields, its constructor and its cleanup. The error log path is built
' under the common application data folder from the application's company and assembly names.
Imports System.Reflection
Imports System.Management

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    'Required by the Windows Form Designer

    Public ErrorLogDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\" + My.Application.Info.CompanyName + "\" + My.Application.Info.AssemblyName + "\Logfiles\ErrorLogs"
    ''' <summary>
    ''' Field initializers run in declaration order, so ErrorLogDir is already set when this copy is
    ''' taken.
    ''' </summary>
    Dim lDir As String = ErrorLogDir
    Dim ErrorMessage As String = String.Empty
    Dim iPacketsSize As Integer = 0
    Dim mAdapter As String = String.Empty
    Dim SumInterceptedPackage As String = String.Empty
    Public lv2i As String = String.Empty
    Dim logType As String = ""
    Dim EntriesToDisplay As Integer = 20
    Dim SearchMac As String = String.Empty
    Public _Stop As Boolean = False
    Public CurrentCount As Int16 = 0
    Public IpRangeStart As String = String.Empty
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
