Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Win32
Imports CMAoD_2009.iXMLDoc
Imports CMAoD_2009.CMAoD08.API
Imports System.Management

Namespace My
Partial Friend Class MyApplication
    'Sample of reading a specified registry key inside the HKEY_CLASSES_ROOT hive.
    Public Function GetLMRegistryClassesRoot(ByVal RegKeyString As String) As Hashtable

        'Collections, all of the SubKey's of RegKeyString.
        Dim hash_CursorName As Hashtable
        ' Any failure, including a missing key, makes this return Nothing rather than an empty or
        ' partial table, so callers must test for Nothing.
        Dim reg_strName As String()
        Dim reg_strValue As RegistryKey

        'Open a subKey as read-only
        Try

            ' OpenSubKey returns Nothing for a missing key, and the GetValueNames call on it then
            ' throws, which lands in the Catch.
            reg_strValue = Registry.ClassesRoot
            'Create a new Hashtable collection.
            hash_CursorName = New Hashtable
            'Make the reference point to regDword.
            reg_strValue = reg_strValue.OpenSubKey(RegKeyString, False)
            'Get all the values under that subKey.
            reg_strName = reg_strValue.GetValueNames()

            'Fill up the table with the Name and its Value.
            For Each s In reg_strName
                ' Value names are unique within a key, so Add never meets a duplicate. A set
                ' default value appears under the empty name "".
                hash_CursorName.Add(s.ToString, reg_strValue.GetValue(s))
            Next

            'Return all the collection values to the caller.
            Return hash_CursorName
        Catch ex As Exception
            Return Nothing
        Finally
            If reg_strValue IsNot Nothing Then reg_strValue.Close()
            'Close parent tree key. 
            My.Computer.Registry.ClassesRoot.Close()
        End Try
    End Function

    'Sample of reading a specified registry key inside the HKEY_Current_User hive.
    Public Function GetLMRegistryCurrentUser(ByVal RegKeyString As String) As Hashtable
        'Collections, all of the SubKey's of RegKeyString.
        Dim hash_COEMLAppInfo As Hashtable
        ' Same contract as the ClassesRoot reader: Nothing on any failure, an empty table for a
        ' key with no values.
        Dim reg_strName As String()
        Dim reg_strValue As RegistryKey

        'Open a subKey as read-only
        Try

            reg_strValue = Registry.CurrentUser
            'Create a new Hashtable collection.
            hash_COEMLAppInfo = New Hashtable
            'Make the reference point to regDword.
            reg_strValue = reg_strValue.OpenSubKey(RegKeyString, False)
            'Get all the values under that subKey.
            reg_strName = reg_strValue.GetValueNames()

            'Fill up the table with the Name and its Value.
            For Each s In reg_strName
                hash_COEMLAppInfo.Add(s.ToString, reg_strValue.GetValue(s))
            Next

            'Return all the collection values to the caller.
            Return hash_COEMLAppInfo
        Catch ex As Exception
            Return Nothing
        Finally
            If reg_strValue IsNot Nothing Then reg_strValue.Close()
            'Close parent tree key. 
            My.Computer.Registry.CurrentUser.Close()
        End Try

    End Function

    'Sample of reading a specified registry key inside the HKEY_Local_Machine hive.
    Public Function GetLMRegistryLocalMachine(ByVal RegKeyString As String) As Hashtable
        'Collections, all of the SubKey's of RegKeyString.
        Dim hash_COEMLAppInfo As Hashtable
        ' Same contract as the ClassesRoot reader. Reading under HKEY_LOCAL_MACHINE works without
        ' elevation, but a key whose ACL denies read access ends in Nothing.
        Dim reg_strName As String()
        Dim reg_strValue As RegistryKey

        'Open a subKey as read-only
        Try

            reg_strValue = Registry.LocalMachine
            'Create a new Hashtable collection.
            hash_COEMLAppInfo = New Hashtable
            'Make the reference point to regDword.
            reg_strValue = reg_strValue.OpenSubKey(RegKeyString, False)
            'Get all the values under that subKey.
            reg_strName = reg_strValue.GetValueNames()

            'Fill up the table with the Name and its Value.
            For Each s In reg_strName
                hash_COEMLAppInfo.Add(s.ToString, reg_strValue.GetValue(s))
            Next

            'Return all the collection values to the caller.
            Return hash_COEMLAppInfo
        Catch ex As Exception
            Return Nothing
        Finally
            If reg_strValue IsNot Nothing Then reg_strValue.Close()
            'Close parent tree key. 
            My.Computer.Registry.LocalMachine.Close()
        End Try
    End Function


#Region "Registry value deletion"
    ''' <summary>
    ''' Enumeration for the top level keys of the windows registry
    ''' </summary>
    Public Enum HKEY_ROOTS
        ''' <summary>
        ''' HKEY_CLASSES_ROOT
        ''' </summary>
        HKEY_CLASSES_ROOT
        ''' <summary>
        ''' HKEY_CURRENT_USER
        ''' </summary>
        HKEY_CURRENT_USER
        ''' <summary>
        ''' HKEY_LOCAL_MACHINE
        ''' </summary>
        HKEY_LOCAL_MACHINE
        ''' <summary>
        '''  HKEY_USERS
        ''' </summary>
        HKEY_USERS
        ''' <summary>
        ''' HKEY_CURRENT_CONFIG
        ''' </summary>
        HKEY_CURRENT_CONFIG
        ''' <summary>
        ''' The VB and VBA Program Settings is part of the HKEY_CURRENT_USER hive so this option
        ''' is simular to the HKEY_CURRENT_USER option. This enumeration automatically adds the
        ''' 'Software\VB and VBA Program Settings\' to the front of the path supplied when called
        ''' </summary>
        VB_AND_VBA_PROGRAM_SETTINGS
    End Enum

    ''' <summary>
    ''' Function to delete a value name from a given path in the registry
    ''' </summary>
    ''' <param name="Root">HKEY_ROOTS enumeration value for the base key</param>
    ''' <param name="Path">Path to and including the key that contains the ValueName to delete</param>
    ''' <param name="ValueName">ValueName to delete from the path supplied</param>
    ''' <returns><b>True</b> if the delete worked, <b>False</b> if not</returns>
    ''' <remarks>
    ''' Root: The root part of the path. This is one element of the HKEY_ROOTS enumeration
    ''' Path: The path from the node after the root. NEVER INCLUDE THE ROOT OR A FORWARD SLASH, '\', CHARACTER TO THIS STRING
    ''' When specifying paths with the SDK try to use '\\' as path seperators. If you try these but the value
    ''' cannot be deleted you might have an 'illegal' key name for the .NET framework. If so then try using
    ''' these illegal key names with the '\' as separator.
    ''' Example: HKEY_CURRENT_USER\SOFTWARE\Microsoft\VisualBasic\6.0
    ''' Note that SOFTWARE\Microsoft\VisualBasic\6.0 is relative to the starting root HKEY_ROOTS option
    ''' </remarks>
    Public Function RegDelValueName(ByVal Root As HKEY_ROOTS, ByVal Path As String, ByVal ValueName As String) As Boolean
        ' Every failure gives False: a missing key, a value that is already absent, or no write
        ' access. False alone cannot tell these apart.
        Try
            Select Case Root
                Case HKEY_ROOTS.HKEY_CLASSES_ROOT           'Delete from the HKEY_CLASSES_ROOT key
                    Registry.ClassesRoot.OpenSubKey(Path, True).DeleteValue(ValueName)
                Case HKEY_ROOTS.HKEY_CURRENT_USER          'Delete from the CURRENT_USER key
                    Registry.CurrentUser.OpenSubKey(Path, True).DeleteValue(ValueName)
                Case HKEY_ROOTS.HKEY_LOCAL_MACHINE         'Delete from the HKEY_LOCAL_MACHINE key
                    Registry.LocalMachine.OpenSubKey(Path, True).DeleteValue(ValueName)
                Case HKEY_ROOTS.HKEY_USERS                'Delete from the HKEY_USERS key
                    Registry.Users.OpenSubKey(Path, True).DeleteValue(ValueName)
                Case HKEY_ROOTS.HKEY_CURRENT_CONFIG       'Delete from the HKEY_CURRENT_CONFIG key
                    Registry.CurrentConfig.OpenSubKey(Path, True).DeleteValue(ValueName)
                ' Path is appended to the fixed prefix, so it must not start with a backslash.
                Case HKEY_ROOTS.VB_AND_VBA_PROGRAM_SETTINGS
                    'Delete from the VB_AND_VBA_PROGRAM_SETTINGS key
                    Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\" & Path, True).DeleteValue(ValueName)
            End Select
            'If no errors then...
            Return True
        Catch ex As Exception
            'Error so...
            Return False
        End Try
    End Function
#End Region

    Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean

        ' The main form is held back until the splash screen has shown for at least 5000 ms, even
        ' if startup finishes sooner.
        Me.MinimumSplashScreenDisplayTime = 5000   ' 5 seconds showing splash screen

        Return MyBase.OnInitialize(commandLineArgs)
    End Function


    ''' <summary>
    ''' The order is licence check, then appliance registry setup and the adapter dialog, then host
    ''' licence registration. Failures in each step are swallowed, so later steps still run.
    ''' </summary>
    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        ' prior to any other requirements, check if the user accepted the program license 


Status1:
        Try
            ' Any value other than 0 counts as accepted. Closing the dialog without accepting does
            ' not stop startup.
            If IsLicAccepted() = 0 Then
                Dim frm As New FormLicense
                frm.ShowDialog()
            End If

        Catch ex As Exception

        End Try
        'Check if firewlpc.dll control is there.

        Try
            ' A missing value gives the "" default. A missing key gives Nothing, which VB also
            ' treats as equal to "", so both take the creation branch.
            Dim _firewlpcInstalled As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML", "ApplianceSet", "")

            If _firewlpcInstalled = "" Then
                Dim _intVal As Integer
                ' The string "0" is converted implicitly to the Integer 0.
                _intVal = "0"
                ' SetValue creates the key if needed. Writing under HKEY_LOCAL_MACHINE needs write
                ' access there; if that fails, the Catch is reached and the GoTo is skipped.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML", "ApplianceSet", _intVal, RegistryValueKind.DWord)
                ' Jumping back repeats the licence check as well. On that pass the value reads
                ' "0", so the Else branch runs.
                GoTo Status1
            Else
                ' The string is compared numerically. A non-numeric value throws, and the Catch
                ' skips the adapter dialog.
                If _firewlpcInstalled = 0 Then

                    ' The result is ignored. False here may simply mean the value was already
                    ' absent.
                    RegDelValueName(HKEY_ROOTS.HKEY_LOCAL_MACHINE, "SOFTWARE\LANVITRO IT-Solutions\COEML", "ApplianceUsed")

                    'Still registry keys present inside the computer

                    Dim _isinstalled As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LANVITRO IT-Solutions\COEML", "ApplianceUsed", "")

                    ' The dialog shows whenever ApplianceSet is 0 and ApplianceUsed is now absent.
                    ' It is skipped only if the delete above could not remove the value.
                    If _isinstalled = "" Then

                        Dim Adapterenabledfrm As New Firewallfrm
                        Adapterenabledfrm.ShowDialog()
                    End If
                End If

            End If
        Catch ex As Exception
        Finally
            My.Computer.Registry.LocalMachine.Close()
        End Try


        Try

            ' This runs on every start, whatever the outcome of the licence and adapter steps.
            Dim clsref As New CMAoD_CLSE.ClassReg
            clsref.NewLic2Host()

        Catch ex As Exception
        Finally
            My.Computer.Registry.LocalMachine.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Returns 0 when the INI value is 0, or when reading or CInt conversion throws. The INI path
    ''' is relative to the application folder.
    ''' </summary>
    Public Function IsLicAccepted() As Integer

        Try
            Dim IniFileLic As New clsINI
            Dim accepted As Integer
            IniFileLic.Pfad = My.Application.Info.DirectoryPath & "\PreRequisites\PDB\main.ini"
            accepted = CInt(IniFileLic.WertLesen("LIC", "Accepted", _
                        CStr(0), 1024))

            Return accepted
        Catch ex As Exception
            Return 0
        End Try


    End Function

    ''' <summary>
    ''' e.ExitApplication is left unchanged, so the application still closes after the message box.
    ''' </summary>
    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

        Try

           MsgBox(e.Exception.ToString)

        Catch ex As Exception

        End Try

       

    End Sub
End Class
End Namespace
