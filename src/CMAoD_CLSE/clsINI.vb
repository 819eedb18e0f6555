Imports System.IO
Imports System.Text

Namespace Global.CMAoD_CLSE
    ''' <summary>
    ''' Reads and writes values of an INI file ([Section], Key=Value lines), in managed code.
    ''' </summary>
    Public Class clsINI
        Public Pfad As String = String.Empty

        ''' <summary>
        ''' Gives the value of Key in Section, or Standard when the file, section or key is missing.
        ''' </summary>
        Public Function WertLesen(ByVal Sektion As String, ByVal Key As String, ByVal Standard As String, ByVal BufferSize As Integer) As String
            Try
                If Not File.Exists(Pfad) Then Return Standard
                Dim inSection As Boolean = False
                For Each line As String In File.ReadAllLines(Pfad, Encoding.Default)
                    Dim t As String = line.Trim
                    If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                        inSection = String.Equals(t.Substring(1, t.Length - 2).Trim, Sektion, StringComparison.OrdinalIgnoreCase)
                    ElseIf inSection AndAlso t.Contains("=") Then
                        If String.Equals(t.Substring(0, t.IndexOf("=")).Trim, Key, StringComparison.OrdinalIgnoreCase) Then
                            Return t.Substring(t.IndexOf("=") + 1).Trim
                        End If
                    End If
                Next
                Return Standard
            Catch ex As Exception
                Return Standard
            End Try
        End Function

        ''' <summary>
        ''' Writes Key=Value into Section, making the file, the section and the key as needed.
        ''' </summary>
        Public Function WertSchreiben(ByVal Sektion As String, ByVal Key As String, ByVal Wert As String) As Boolean
            Try
                Dim lines As New List(Of String)
                If File.Exists(Pfad) Then
                    lines.AddRange(File.ReadAllLines(Pfad, Encoding.Default))
                ElseIf Path.GetDirectoryName(Pfad) <> "" Then
                    Directory.CreateDirectory(Path.GetDirectoryName(Pfad))
                End If
                Dim sectionLine As Integer = -1
                Dim insertAt As Integer = lines.Count
                For i As Integer = 0 To lines.Count - 1
                    Dim t As String = lines(i).Trim
                    If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                        If sectionLine >= 0 Then Exit For
                        If String.Equals(t.Substring(1, t.Length - 2).Trim, Sektion, StringComparison.OrdinalIgnoreCase) Then sectionLine = i
                    ElseIf sectionLine >= 0 AndAlso t.Contains("=") Then
                        If String.Equals(t.Substring(0, t.IndexOf("=")).Trim, Key, StringComparison.OrdinalIgnoreCase) Then
                            lines(i) = Key & "=" & Wert
                            File.WriteAllLines(Pfad, lines.ToArray, Encoding.Default)
                            Return True
                        End If
                    End If
                    If sectionLine >= 0 AndAlso t <> "" Then insertAt = i + 1
                Next
                If sectionLine < 0 Then
                    lines.Add("[" & Sektion & "]")
                    insertAt = lines.Count
                End If
                lines.Insert(insertAt, Key & "=" & Wert)
                File.WriteAllLines(Pfad, lines.ToArray, Encoding.Default)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace
