Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization



Public Class clsPutAndGetFiles


    ''' <summary>
    ''' returns an Object from a filepath (=Filename)
    ''' </summary>
    ''' <param name="FileName"></param>
    ''' <returns>Object</returns>
    ''' <remarks></remarks>
    Public Function GetFileAsObject(ByVal FileName As String) As Object
        On Error Resume Next
        Dim Reader As IFormatter = New Formatters.Binary.BinaryFormatter
        Dim str As Stream = New FileStream(FileName, FileMode.Open, FileAccess.Read, FileShare.Read)
        GetFileAsObject = Reader.Deserialize(str)
        str.Close()
    End Function
    ''' <summary>
    ''' writes an Object to a file (path=filename)
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <param name="FileName"></param>
    ''' <remarks></remarks>
    Public Sub PutObjectAsFile(ByVal obj As Object, ByVal FileName As String)
        Dim Writer As IFormatter = New Formatters.Binary.BinaryFormatter
        Dim str As Stream = New FileStream(FileName, FileMode.Create, FileAccess.Write, FileShare.None)
        Try
            Writer.Serialize(str, obj)
        Finally
            str.Close()
        End Try
    End Sub

End Class

Public Class clsSaveAndReadFromHDD


    ''' <summary>
    ''' returns an Object from a filepath (=Filename)
    ''' </summary>
    ''' <param name="FileName"></param>
    ''' <returns>Object</returns>
    ''' <remarks></remarks>
    Public Function GetFileAsObject(ByVal FileName As String) As Object
        Dim Reader As IFormatter = New Formatters.Binary.BinaryFormatter
        Dim str As Stream = New FileStream(FileName, FileMode.Open, FileAccess.Read, FileShare.Read)
        Try
            GetFileAsObject = Reader.Deserialize(str)
        Finally
            str.Close()
        End Try
    End Function
    ''' <summary>
    ''' writes an Object to a file (path=filename)
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <param name="FileName"></param>
    ''' <remarks></remarks>
    Public Sub PutObjectAsFile(ByVal obj As Object, ByVal FileName As String)
        Dim Writer As IFormatter = New Formatters.Binary.BinaryFormatter
        Dim str As Stream = New FileStream(FileName, FileMode.Create, FileAccess.Write, FileShare.None)
        Try
            Writer.Serialize(str, obj)
        Finally
            str.Close()
        End Try
    End Sub

End Class

Public Class clsWriteReadFromHDD


    ''' <summary>
    ''' returns an Object from a filepath (=Filename)
    ''' </summary>
    ''' <param name="FileName"></param>
    ''' <returns>Object</returns>
    ''' <remarks></remarks>
    Public Function GetFileAsObject(ByVal FileName As String) As Object
        Dim Reader As IFormatter = New Formatters.Binary.BinaryFormatter
        Dim str As Stream = New FileStream(FileName, FileMode.Open, FileAccess.Read, FileShare.Read)
        Try
            GetFileAsObject = Reader.Deserialize(str)
        Finally
            str.Close()
        End Try
    End Function
    ''' <summary>
    ''' writes an Object to a file (path=filename)
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <param name="FileName"></param>
    ''' <remarks></remarks>
    Public Sub PutObjectAsFile(ByVal obj As Object, ByVal FileName As String)
        Dim Writer As IFormatter = New Formatters.Binary.BinaryFormatter
        Dim str As Stream = New FileStream(FileName, FileMode.Create, FileAccess.Write, FileShare.None)
        Try
            Writer.Serialize(str, obj)
        Finally
            str.Close()
        End Try
    End Sub

End Class
