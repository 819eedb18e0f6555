Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Namespace Global.CMAoD_CLSE
    ''' <summary>
    ''' The network adapter keys that Windows keeps under HKEY_LOCAL_MACHINE, and MAC addresses as
    ''' their NetworkAddress value holds them.
    ''' </summary>
    Public Class MAC32
        Public Const AdapterClassKey As String = "SYSTEM\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002BE10318}"

        ''' <summary>
        ''' The path under HKEY_LOCAL_MACHINE of the adapter key whose DriverDesc is Adapter, or
        ''' Nothing when there is none.
        ''' </summary>
        Public Shared Function AdapterKey(ByVal Adapter As String) As String
            Dim classKey As RegistryKey = Registry.LocalMachine.OpenSubKey(AdapterClassKey)
            For Each subKeyName As String In classKey.GetSubKeyNames()
                If CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\" & AdapterClassKey & "\" & subKeyName, "DriverDesc", Nothing)) = Adapter Then
                    classKey.Close()
                    Return AdapterClassKey & "\" & subKeyName
                End If
            Next
            classKey.Close()
            Return Nothing
        End Function

        ''' <summary>
        ''' The 12 hex digits of a MAC address written as six pairs with ":" or "-" between them, or
        ''' nothing; Nothing for any other text.
        ''' </summary>
        Public Shared Function MacDigits(ByVal Address As String) As String
            If Not Regex.IsMatch(Address, "^[0-9A-Fa-f]{2}([:-]?[0-9A-Fa-f]{2}){5}$") Then Return Nothing
            Return Regex.Replace(Address, "[:-]", "").ToUpper
        End Function
    End Class
End Namespace
