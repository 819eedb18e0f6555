Imports System.Runtime.InteropServices
Public Class GetMac
    <StructLayout(LayoutKind.Explicit)> _
    Structure IntegerTypes
        <FieldOffset(0)> Dim Long0 As Long
        <FieldOffset(0)> Dim Integer0 As Integer
        <FieldOffset(0)> Dim Byte0 As Byte
        <FieldOffset(1)> Dim Byte1 As Byte
        <FieldOffset(2)> Dim Byte2 As Byte
        <FieldOffset(3)> Dim Byte3 As Byte
        <FieldOffset(4)> Dim Byte4 As Byte
        <FieldOffset(5)> Dim Byte5 As Byte
        <FieldOffset(6)> Dim Byte6 As Byte
        <FieldOffset(7)> Dim Byte7 As Byte
    End Structure
    Public Seperator As String
    Private Declare Function SendARP Lib "iphlpapi.dll" (ByVal DestIP As Integer, ByVal SrcIP As Integer, ByRef pMacAddr As Long, ByRef PhyAddrLen As Integer) As Integer
    Private Declare Function inet_addr Lib "wsock32.dll" (ByVal s As String) As Integer

    Public Function GetMacAddress(ByVal IP As String) As Byte()
        Dim DestIP As Integer = inet_addr(IP)
        Dim pMacAddr As Long '48 bit integer 6 bytes
        Dim PhyAddrLen As Integer = 6 'defaut to length of 6 (bytes)
        Dim SrcIP As Integer = 0 'default for current machine
        Try
            Dim arrbytReturn(5) As Byte 'six bytes
            Dim IntReturnType As IntegerTypes

            If SendARP(DestIP, SrcIP, pMacAddr, PhyAddrLen) = 0 Then
                If (PhyAddrLen <> 0) And (Not (IsNothing(pMacAddr))) Then
                    IntReturnType = New IntegerTypes
                    IntReturnType.Long0 = pMacAddr
                    arrbytReturn(0) = IntReturnType.Byte0
                    arrbytReturn(1) = IntReturnType.Byte1
                    arrbytReturn(2) = IntReturnType.Byte2
                    arrbytReturn(3) = IntReturnType.Byte3
                    arrbytReturn(4) = IntReturnType.Byte4
                    arrbytReturn(5) = IntReturnType.Byte5
                End If
            End If
            Return arrbytReturn
        Catch
            Return Nothing
        End Try
    End Function

    Public Function GetMACStringHex(ByVal tab() As Byte) As String
        Dim i As Integer
        Dim strReturn As String = String.Empty
        If IsNothing(tab) Then Return ""
        For i = 0 To 5
            strReturn = strReturn & customformat(tab(i)) & Seperator
        Next
        Return Left(strReturn, Len(strReturn) - 1)
    End Function

    Public Function customformat(ByVal c As Byte) As String
        customformat = Format(c, "x")
        Select Case Len(customformat)
            Case 0 : customformat = "00"
            Case 1 : customformat = "0" + customformat
        End Select
    End Function

End Class
