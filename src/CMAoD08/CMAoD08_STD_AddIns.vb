' Declares the Win32 pieces for listing network resources and resizing list view columns.
' ListViewMsg holds the message and width values that SendMessage passes to a list view. API
' declares the resource records and the mpr.dll enumeration calls. A handle from WNetOpenEnum is
' passed to WNetEnumResource and then released with WNetCloseEnum. No enumeration logic lives
' here, only constants and declarations.
Imports System.Management
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Namespace CMAoD08
Public Class ListViewMsg
    Public Const LVM_FIRST As Integer = 4096
    ''' <summary>
    ''' The message offset from LVM_FIRST gives 4096 + 30 = 4126, the value sent through SendMessage
    ''' as wMsg.
    ''' </summary>
    Public Const LVM_SETCOLUMNWIDTH As Integer = (LVM_FIRST + 30)
    ''' <summary>
    ''' Passing -2 as the column width makes the list view fit the column to both its header text
    ''' and its contents.
    ''' </summary>
    Public Const LVSCW_AUTOSIZE_USEHEADER As Integer = -2
End Class

Public Class API
    'Use this API to display a listing of all computers in a domain.
    Public Structure NETRESOURCE
        ''' <summary>
        ''' The string fields are Integers here because WNetEnumResource fills the buffer with
        ''' pointers, not .NET strings.
        ''' </summary>
        Public dwScope, dwType, dwDisplayType, dwUsage, pLocalName, pRemoteName, pComment, pProvider As Integer
    End Structure

    ''' <summary>
    ''' This variant marshals its name fields as strings, and it is the record WNetOpenEnum takes as
    ''' its starting container.
    ''' </summary>
    Public Structure NETRESOURCE_REAL
        Public dwScope, dwType, dwDisplayType, dwUsage As Integer
        Public sLocalName, sRemoteName, sComment, sProvider As String
    End Structure


    ' MessageCracker function (based on VB API API files in VS7)
    Declare Auto Function SendMessage Lib "user32" _
       (ByVal hwnd As IntPtr, ByVal wMsg As Integer, _
       ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Const RESOURCE_CONNECTED As Integer = &H1
    Public Const RESOURCE_GLOBALNET As Integer = &H2 'Should be used to enumerate machines in the domain
    Public Const RESOURCE_REMEMBERED As Integer = &H3


    ''' <summary>
    ''' These constants are declared as Long, so comparing one with the Integer dwDisplayType field
    ''' widens that field.
    ''' </summary>
    Public Const RESOURCEDISPLAYTYPE_DIRECTORY As Long = &H9
    Public Const RESOURCEDISPLAYTYPE_DOMAIN As Long = &H1
    Public Const RESOURCEDISPLAYTYPE_FILE As Long = &H4
    Public Const RESOURCEDISPLAYTYPE_GENERIC As Long = &H0
    Public Const RESOURCEDISPLAYTYPE_GROUP As Long = &H5
    Public Const RESOURCEDISPLAYTYPE_NETWORK As Long = &H6
    Public Const RESOURCEDISPLAYTYPE_ROOT As Long = &H7
    Public Const RESOURCEDISPLAYTYPE_SERVER As Long = &H2
    Public Const RESOURCEDISPLAYTYPE_SHARE As Long = &H3
    Public Const RESOURCEDISPLAYTYPE_SHAREADMIN As Long = &H8

    Public Const RESOURCETYPE_ANY As Integer = &H0
    Public Const RESOURCETYPE_DISK As Integer = &H1
    Public Const RESOURCETYPE_PRINT As Integer = &H2
    Public Const RESOURCETYPE_UNKNOWN As Integer = &HFFFF

    Public Const RESOURCEUSAGE_ALL As Integer = &H0
    Public Const RESOURCEUSAGE_CONNECTABLE As Integer = &H1
    Public Const RESOURCEUSAGE_CONTAINER As Integer = &H2
    Public Const RESOURCEUSAGE_RESERVED As Integer = &H80000000

    Public Const NO_ERROR As Integer = 0

    Public Const ERROR_MORE_DATA As Integer = 234
    ''' <summary>
    ''' Written as &amp;HFFFFFFFF, this literal is the Integer -1.
    ''' </summary>
    Public Const RESOURCE_ENUM_ALL As Integer = &HFFFFFFFF

    Public Declare Function WNetOpenEnum Lib "mpr.dll" Alias "WNetOpenEnumA" (ByVal dwScope As Integer, ByVal dwType As Integer, ByVal dwUsage As Integer, ByRef lpNetResource As NETRESOURCE_REAL, ByRef lphEnum As Integer) As Integer

    Public Declare Function WNetEnumResource Lib "mpr.dll" Alias "WNetEnumResourceA" (ByVal hEnum As Integer, ByRef lpcCount As Integer, ByRef lpBuffer As NETRESOURCE, ByRef lpBufferSize As Integer) As Integer

    Public Declare Function WNetCloseEnum Lib "mpr.dll" (ByVal hEnum As Integer) As Integer
End Class
End Namespace
