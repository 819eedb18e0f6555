Imports System.Security.Cryptography

Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.IsolatedStorage
Imports System.Text
Imports System.Xml

Public Class clsEncryption
    Public Shared Function EncodeBase64(ByVal Data As String) As String
        Try
            Dim encData_byte() As Byte = System.Text.Encoding.ASCII.GetBytes(Data)
            Return Convert.ToBase64String(encData_byte)
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    Public Shared Function DecodeBase64(ByVal Data As String) As String
        Try
            Dim todecode_byte() As Byte = Convert.FromBase64String(Trim(Data))
            Return System.Text.Encoding.ASCII.GetString(todecode_byte)
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
End Class


Public Class clsIsoStorage
    Dim lDir As String = String.Empty
    Private ErrorMessage As String = String.Empty
    Private myErrorLogstring As System.Text.StringBuilder
    Private WriteErrorLogfile As Boolean

    Public Sub WriteToErrorLogFile()
        Try
            lDir = My.Application.Info.DirectoryPath + "\" + "ErrorLogs"
            Try
                If Not System.IO.Directory.Exists(lDir) Then
                    System.IO.Directory.CreateDirectory(lDir)
                End If
            Catch ex As Exception
            End Try

            myErrorLogstring = New System.Text.StringBuilder
            myErrorLogstring.Append(ErrorMessage + vbNewLine)
            My.Computer.FileSystem.WriteAllText(lDir + "\" + Format(Now, "yyyy_MM_dd") + ".log", myErrorLogstring.ToString(), True, System.Text.Encoding.Default)
        Catch ex As Exception
        End Try
    End Sub


    Public Function ReadFirstRunIsoStore() As String
        Dim Result As String = String.Empty
        Try

            Dim UserStore As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForDomain
            Dim UserStoreFiles() As String
            UserStoreFiles = UserStore.GetFileNames("FirstRunXML.xml")
            Dim UserFileName As String
            For Each UserFileName In UserStoreFiles
                If UserFileName = "FirstRunXML.xml" Then

                    Dim isoStream As New IsolatedStorageFileStream("FirstRunXML.xml", System.IO.FileMode.Open, UserStore)
                    Dim reader As New StreamReader(isoStream)
                    Dim xmlReader As New XmlTextReader(reader)
                    Do While xmlReader.Read()
                        Select Case xmlReader.Name
                            Case "Data"
                                Result = xmlReader.ReadString
                        End Select
                    Loop
                    xmlReader.Close()
                    reader.Close()

                End If


            Next
            UserStore.Close()
            Return Result
        Catch ex As Exception
            Return "ERRROR"
        End Try
    End Function

    Public Function WriteFirstRunIsoStore(ByVal TextToWrite As String) As Boolean
        Try

            'Get user store for domain
            Dim UserStore As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForDomain
            Dim isoStream1 As New IsolatedStorageFileStream("FirstRunXML.xml", FileMode.Create, UserStore)
            Dim writer As New XmlTextWriter(isoStream1, System.Text.Encoding.UTF8)
            writer.Formatting = Formatting.Indented

            ' Begin writing XML data
            writer.WriteStartDocument()
            writer.WriteStartElement("UserSettings")

            writer.WriteStartElement("Data")
            writer.WriteString(TextToWrite)
            writer.WriteEndElement() ' Data

            writer.WriteEndElement() ' UserSettings
            writer.Flush() ' Flush the XML stream to disk
            writer.Close() ' Close the writer
            isoStream1.Close()
            UserStore.Close()

        Catch ex As Exception
            ErrorMessage = Now() + vbTab + My.User.Name + vbTab + ex.Message
            WriteToErrorLogFile()
            ErrorMessage = String.Empty
        End Try
    End Function
    Public Function DeletefirstRun() As Boolean
        Try
            'Get user store for domain
            Dim UserStore As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForDomain

            UserStore.DeleteFile("FirstRunXML.xml")
            UserStore.Close()

        Catch ex As Exception
            ErrorMessage = Now() + vbTab + My.User.Name + vbTab + ex.Message
            WriteToErrorLogFile()
            ErrorMessage = String.Empty
        End Try
    End Function
End Class

Public Class clsMKey
    'Så krypterer vi den og laver det til en string
    Public Function KeyMD5(ByVal txt As String) As String
        Try
            Dim aes As New System.Security.Cryptography.RijndaelManaged
            '***Key things******************************************************
            Dim hash As New System.Security.Cryptography.MD5CryptoServiceProvider
            Dim encrypted() As Byte 'the encrypted text
            Dim output() As Byte 'binary data to be written to file
            Dim IV() As Byte 'the random IV
            Dim encryptor As System.Security.Cryptography.ICryptoTransform 'the actual encryption object
            Dim estream As System.Security.Cryptography.CryptoStream 'a cryptostream which actually handles the encrypting
            Dim ms As System.IO.MemoryStream  'a memstream to write to
            'Get the key from the shared secret...
            Dim key() As Byte = hash.ComputeHash(System.Text.ASCIIEncoding.UTF8.GetBytes(My.Settings.Serialkey))
            hash.Clear() 'doesn't seem to be hurting the test code, no telling if it really needs it or not.
            'set the encryption key
            aes.Key = key
            'generate an IV we'll use quasi-random so we can verify later...
            aes.GenerateIV()
            IV = aes.IV
            ms = New System.IO.MemoryStream
            ms.Write(IV, 0, IV.Length) 'stores IV in the stream
            encryptor = aes.CreateEncryptor
            estream = New System.Security.Cryptography.CryptoStream(ms, encryptor, Security.Cryptography.CryptoStreamMode.Write)
            encrypted = System.Text.UTF8Encoding.UTF8.GetBytes(txt) 'works, no need for unicode version...
            estream.Write(encrypted, 0, encrypted.Length)
            estream.FlushFinalBlock() 'make sure everything gets out of the buffer stream
            '**DO NOT MESS WITH THE ORDER OF THE STREAM WRITES!!!**
            output = ms.ToArray 'now we have the data that matters as well

            Return Convert.ToBase64String(output)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function



    Public Function ReKeyMD5(ByVal txt As String) As String
        Try
            Dim UserID As New clsSaveAndReadFromHDD
            Dim aes As New System.Security.Cryptography.RijndaelManaged
            '****************************************************************************
            '**************************************MYKEY*********************************
            '****************************************************************************
            Dim decrypted() As Byte 'the decrypted text
            Dim decryptsize As Integer
            Dim inputbytes() As Byte 'binary data to be processed
            Dim IV() As Byte 'the random IV
            Dim decryptor As System.Security.Cryptography.ICryptoTransform
            Dim estream As System.Security.Cryptography.CryptoStream
            Dim ms As System.IO.MemoryStream
            Dim IVLen As Integer = 16 'seperate so we can read test files for closed form secrets...
            'Get the key from the shared secret...
            Dim hash As New System.Security.Cryptography.MD5CryptoServiceProvider
            'Our key is a MD5 hash of the shared secret
            Dim key() As Byte = hash.ComputeHash(System.Text.ASCIIEncoding.UTF8.GetBytes(My.Settings.Serialkey))

            hash.Clear()
            'the -unicode version throws a type error when we try to use it.

            inputbytes = Convert.FromBase64String(CStr(GetKeyFileAsObject(txt))) ' into a stream
            ms = New System.IO.MemoryStream(inputbytes) ' read the data in
            Dim IVBuf(15) As Byte
            ms.Read(IVBuf, 0, IVLen) ' read in the IV to memory
            IV = IVBuf
            aes.IV = IV 'use the IV from the ms 
            aes.Key = key
            decryptor = aes.CreateDecryptor
            estream = New System.Security.Cryptography.CryptoStream(ms, decryptor, Security.Cryptography.CryptoStreamMode.Read)
            Dim decbuf(ms.Length - IVLen) As Byte
            decryptsize = estream.Read(decbuf, 0, decbuf.Length)
            decrypted = decbuf

            Return System.Text.UTF8Encoding.UTF8.GetString(decrypted, 0, decryptsize)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetKeyFileAsObject(ByVal FileName As String) As Object
        On Error Resume Next
        Dim strem As Stream
        Dim readKeyobj As Object
        strem = New FileStream(FileName, FileMode.Open, FileAccess.Read, FileShare.Read)
        readKeyobj = ReadSerializedString(strem)
        strem.Close()
        Return readKeyobj
    End Function

    'Reads a string written by PutKeyObjectAsFile (BinaryFormatter layout: header record, then a string record)
    Private Function ReadSerializedString(ByVal strem As Stream) As String
        Dim reader As New BinaryReader(strem, Encoding.UTF8)
        If reader.ReadByte() <> 0 Then Return Nothing 'serialization header record
        reader.ReadBytes(16) 'root id, header id, major and minor version
        If reader.ReadByte() <> 6 Then Return Nothing 'string object record
        reader.ReadInt32() 'object id
        Return reader.ReadString()
    End Function

    Public Sub PutKeyObjectAsFile(ByVal obj As Object, ByVal FileName As String)
        On Error Resume Next
        Dim saver As IFormatter
        Dim strem As Stream
        saver = New BinaryFormatter
        strem = New FileStream(FileName, FileMode.Create, FileAccess.Write, FileShare.None)
        saver.Serialize(strem, obj)
        strem.Close()
    End Sub
End Class

Public Class clsSerial

    Public Function ReadSerial(ByVal ProductName As String) As String
        Try

            Dim rval As String
            rval = My.Computer.Registry.GetValue _
        ("HKEY_LOCAL_MACHINE\Software\" + My.Application.Info.CompanyName + "\" + ProductName + _
            "\IParameter", "UserString", "")
            Return rval
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function WriteSerial(ByVal ProductName As String, ByVal FSD As String) As Boolean
        Try
            My.Computer.Registry.SetValue _
         ("HKEY_LOCAL_MACHINE\Software\" + My.Application.Info.CompanyName + "\" + ProductName + _
             "\IParameter", "UserString", "DEMO")
        Catch ex As Exception

        End Try
    End Function



    Public Function ReadFirstStart(ByVal ProductName As String) As String
        Dim rval As String
        Try

            rval = My.Computer.Registry.GetValue _
             ("HKEY_LOCAL_MACHINE\Software\" + My.Application.Info.CompanyName + "\" + ProductName + _
                 "\IParameter", "FS", "")
            Return rval
        Catch ex As Exception
            Return Nothing

        End Try

    End Function

    Public Function WritefirstStart(ByVal ProductName As String, ByVal FSD As Date) As Boolean
        Try
            My.Computer.Registry.SetValue _
                ("HKEY_LOCAL_MACHINE\Software\" + My.Application.Info.CompanyName + "\" + ProductName + _
                    "\IParameter", "FS", FSD)
        Catch ex As Exception

        End Try
    End Function


End Class
